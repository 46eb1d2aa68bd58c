Option Strict On
Option Explicit On

Namespace CSVKonverter.Resources
Partial Public Class ResourceCSVConverter

    Public Shared ReadOnly Property ENUM_FILTER_PCDFEATURETYPE() As String
        Get
            Return ResourceManager.GetString("ENUM_FILTER_PCDFEATURETYPE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_FILTER_REGION() As String
        Get
            Return ResourceManager.GetString("ENUM_FILTER_REGION", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_FILTER_SEKTION() As String
        Get
            Return ResourceManager.GetString("ENUM_FILTER_SEKTION", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_FILTER_SET() As String
        Get
            Return ResourceManager.GetString("ENUM_FILTER_SET", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_FILTER_TEIL() As String
        Get
            Return ResourceManager.GetString("ENUM_FILTER_TEIL", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_FILTER_TEILENUMMER() As String
        Get
            Return ResourceManager.GetString("ENUM_FILTER_TEILENUMMER", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_FILTER_TYP() As String
        Get
            Return ResourceManager.GetString("ENUM_FILTER_TYP", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_FILTER_VIER() As String
        Get
            Return ResourceManager.GetString("ENUM_FILTER_VIER", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_FIXTURING_CASE_ALWAYS() As String
        Get
            Return ResourceManager.GetString("ENUM_FIXTURING_CASE.ALWAYS", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_FIXTURING_CASE_YES_NO() As String
        Get
            Return ResourceManager.GetString("ENUM_FIXTURING_CASE.YES_NO", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_FX() As String
        Get
            Return ResourceManager.GetString("ENUM_FX", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_FY() As String
        Get
            Return ResourceManager.GetString("ENUM_FY", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_FZ() As String
        Get
            Return ResourceManager.GetString("ENUM_FZ", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_GROUPINGOPTION_SECTIONCUTPLANE() As String
        Get
            Return ResourceManager.GetString("ENUM_GROUPINGOPTION_SECTIONCUTPLANE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_INSERTATMODE_CURSOR() As String
        Get
            Return ResourceManager.GetString("ENUM_INSERTATMODE.CURSOR", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_INSERTATMODE_END_OF_PARTPROGRAM() As String
        Get
            Return ResourceManager.GetString("ENUM_INSERTATMODE.END_OF_PARTPROGRAM", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_INSERTATMODE_ID() As String
        Get
            Return ResourceManager.GetString("ENUM_INSERTATMODE.ID", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_INSPECTIONFEATURES_FILTER_CHANGES() As String
        Get
            Return ResourceManager.GetString("ENUM_INSPECTIONFEATURES_FILTER_CHANGES", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_INSPECTIONFEATURES_SORTBY_FEATURE_ID() As String
        Get
            Return ResourceManager.GetString("ENUM_INSPECTIONFEATURES_SORTBY_FEATURE_ID", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_INSPECTIONFEATURES_SORTBY_INDEX_IN_FILE() As String
        Get
            Return ResourceManager.GetString("ENUM_INSPECTIONFEATURES_SORTBY_INDEX_IN_FILE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_JANEIN_JA() As String
        Get
            Return ResourceManager.GetString("ENUM_JANEIN.JA", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_JANEIN_NEIN() As String
        Get
            Return ResourceManager.GetString("ENUM_JANEIN.NEIN", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_KLEIN_FX() As String
        Get
            Return ResourceManager.GetString("ENUM_KLEIN_FX", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_KLEIN_FY() As String
        Get
            Return ResourceManager.GetString("ENUM_KLEIN_FY", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_KLEIN_FZ() As String
        Get
            Return ResourceManager.GetString("ENUM_KLEIN_FZ", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALACHSE_D2XY() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALACHSE_D2XY", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALACHSE_D2YZ() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALACHSE_D2YZ", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALACHSE_D2ZX() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALACHSE_D2ZX", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALACHSE_D3() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALACHSE_D3", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALART_DISTANZ() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALART_DISTANZ", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALART_DISTANZMAX() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALART_DISTANZMAX", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALART_DISTANZMIN() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALART_DISTANZMIN", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALART_LAGE() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALART_LAGE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALART_POSITION() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALART_POSITION", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALART_PUNKT_EBENE() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALART_PUNKT_EBENE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALART_PUNKT_GERADE() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALART_PUNKT_GERADE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALART_SYMMETRIE() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALART_SYMMETRIE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALART_TMAX() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALART_TMAX", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_MERKMALART_UNKNOWN() As String
        Get
            Return ResourceManager.GetString("ENUM_MERKMALART_UNKNOWN", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_NONE() As String
        Get
            Return ResourceManager.GetString("ENUM_NONE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_OUTPUT_BOTH() As String
        Get
            Return ResourceManager.GetString("ENUM_OUTPUT.BOTH", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_OUTPUT_NONE() As String
        Get
            Return ResourceManager.GetString("ENUM_OUTPUT.NONE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_OUTPUT_REPORT() As String
        Get
            Return ResourceManager.GetString("ENUM_OUTPUT.REPORT", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_OUTPUT_STATISTICS() As String
        Get
            Return ResourceManager.GetString("ENUM_OUTPUT.STATISTICS", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_POINTTYP_SURFACE() As String
        Get
            Return ResourceManager.GetString("ENUM_POINTTYP.SURFACE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_POINTTYP_VECTOR() As String
        Get
            Return ResourceManager.GetString("ENUM_POINTTYP.VECTOR", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_STANDARDPART_CONE() As String
        Get
            Return ResourceManager.GetString("ENUM_STANDARDPART.CONE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_STANDARDPART_CYLINDER() As String
        Get
            Return ResourceManager.GetString("ENUM_STANDARDPART.CYLINDER", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_STANDARDPART_HUTMUTTER() As String
        Get
            Return ResourceManager.GetString("ENUM_STANDARDPART.HUTMUTTER", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_STANDARDPART_MST_PARAMETER() As String
        Get
            Return ResourceManager.GetString("ENUM_STANDARDPART.MST_PARAMETER", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_STANDARDPART_SHPERE() As String
        Get
            Return ResourceManager.GetString("ENUM_STANDARDPART.SHPERE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_STANDARDPART_TBOLT() As String
        Get
            Return ResourceManager.GetString("ENUM_STANDARDPART.TBOLT", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_STANDARDPART_THREADEDHOLE() As String
        Get
            Return ResourceManager.GetString("ENUM_STANDARDPART.THREADEDHOLE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_STANDARDPART_THREADEDPIN() As String
        Get
            Return ResourceManager.GetString("ENUM_STANDARDPART.THREADEDPIN", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_STANDARDPART_UNKOWN() As String
        Get
            Return ResourceManager.GetString("ENUM_STANDARDPART.UNKOWN", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_UPDATECOLOR_NORMTEIL_MISSING() As String
        Get
            Return ResourceManager.GetString("ENUM_UPDATECOLOR.NORMTEIL_MISSING", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_WRITE_FEATUREMODE_ESF_FEATURE() As String
        Get
            Return ResourceManager.GetString("ENUM_WRITE_FEATUREMODE.ESF_FEATURE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_WRITE_FEATUREMODE_PCDMIS_FEATURE() As String
        Get
            Return ResourceManager.GetString("ENUM_WRITE_FEATUREMODE.PCDMIS_FEATURE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ENUM_WRITE_FEATUREMODE_VW_NORM_FEATURE() As String
        Get
            Return ResourceManager.GetString("ENUM_WRITE_FEATUREMODE.VW_NORM_FEATURE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Error_FeatureCannotBeWritten() As String
        Get
            Return ResourceManager.GetString("Error_FeatureCannotBeWritten", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Error_FeatureExistsMoreThanOnce() As String
        Get
            Return ResourceManager.GetString("Error_FeatureExistsMoreThanOnce", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Error_StandardpartIsMissing() As String
        Get
            Return ResourceManager.GetString("Error_StandardpartIsMissing", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErrorAndWarnings_Title() As String
        Get
            Return ResourceManager.GetString("ErrorAndWarnings.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ESFMatchCAD_NumberOfHits_ToolTip() As String
        Get
            Return ResourceManager.GetString("ESFMatchCAD_NumberOfHits.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ESFMatchCAD_SearchDistance_ToolTip() As String
        Get
            Return ResourceManager.GetString("ESFMatchCAD_SearchDistance.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ESFMatchCAD_StepWidth_ToolTip() As String
        Get
            Return ResourceManager.GetString("ESFMatchCAD_StepWidth.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Every_View__X_Y_Z_() As String
        Get
            Return ResourceManager.GetString("Every View (X/Y/Z)", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Exception_VWG_CSVFILEHEADER_E_LabelIsMissing() As String
        Get
            Return ResourceManager.GetString("Exception_VWG_CSVFILEHEADER_E_LabelIsMissing", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Exception_VWG_CSVFILEHEADER_S_LabelIsMissing() As String
        Get
            Return ResourceManager.GetString("Exception_VWG_CSVFILEHEADER_S_LabelIsMissing", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Exception_VWG_CSVFILEHEADER_TooManyCommands() As String
        Get
            Return ResourceManager.GetString("Exception_VWG_CSVFILEHEADER_TooManyCommands", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Expander_Alignment_Header() As String
        Get
            Return ResourceManager.GetString("Expander_Alignment.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Expander_FeatureAttributes_Header() As String
        Get
            Return ResourceManager.GetString("Expander_FeatureAttributes.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Expander_FeatureDescription_Header() As String
        Get
            Return ResourceManager.GetString("Expander_FeatureDescription.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Expander_MeasurementStrategy_Header() As String
        Get
            Return ResourceManager.GetString("Expander_MeasurementStrategy.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Expander_QualityCriteria_Header() As String
        Get
            Return ResourceManager.GetString("Expander_QualityCriteria.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Expander_ToolbarAlignment_Header() As String
        Get
            Return ResourceManager.GetString("Expander_ToolbarAlignment.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Expander_ToolbarFeature_Header() As String
        Get
            Return ResourceManager.GetString("Expander_ToolbarFeature.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ExportToBMWIpp_ToolTip() As String
        Get
            Return ResourceManager.GetString("ExportToBMWIpp.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ExportToCoreView_ToolTip() As String
        Get
            Return ResourceManager.GetString("ExportToCoreView.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ExportToCSVFile_ToolTip() As String
        Get
            Return ResourceManager.GetString("ExportToCSVFile.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ExportToDCA3Plus_ToolTip() As String
        Get
            Return ResourceManager.GetString("ExportToDCA3Plus.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ExportToFumFile_ToolTip() As String
        Get
            Return ResourceManager.GetString("ExportToFumFile.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ExportToIP_ToolTip() As String
        Get
            Return ResourceManager.GetString("ExportToIP.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ExportToIXVIVANIpp_ToolTip() As String
        Get
            Return ResourceManager.GetString("ExportToIXVIVANIpp.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ExportToXYZFiles_ToolTip() As String
        Get
            Return ResourceManager.GetString("ExportToXYZFiles.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FailedToImport_Title() As String
        Get
            Return ResourceManager.GetString("FailedToImport.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FailedToIPExport_Title() As String
        Get
            Return ResourceManager.GetString("FailedToIPExport.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FeatureID_ToolTip() As String
        Get
            Return ResourceManager.GetString("FeatureID.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FeatureIsAlreadyPresentPartially_ToolTip() As String
        Get
            Return ResourceManager.GetString("FeatureIsAlreadyPresentPartially.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FeatureIsIncompletelyDefined_ToolTip() As String
        Get
            Return ResourceManager.GetString("FeatureIsIncompletelyDefined.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FeatureIsNotSupported_ToolTip() As String
        Get
            Return ResourceManager.GetString("FeatureIsNotSupported.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FeatureSequenceLetter() As String
        Get
            Return ResourceManager.GetString("FeatureSequenceLetter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FeatureType_ToolTip() As String
        Get
            Return ResourceManager.GetString("FeatureType.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Fehler_BeimEinlesenDesMessprogramms() As String
        Get
            Return ResourceManager.GetString("Fehler_BeimEinlesenDesMessprogramms", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Fehler_DerVorgangWirdAbgebrochen() As String
        Get
            Return ResourceManager.GetString("Fehler_DerVorgangWirdAbgebrochen", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_ChangeFeaturesAll_ToolTip() As String
        Get
            Return ResourceManager.GetString("Filter_ChangeFeaturesAll.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_ChangeFeaturesMissingFidesLine_ToolTip() As String
        Get
            Return ResourceManager.GetString("Filter_ChangeFeaturesMissingFidesLine.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_ChangeFeaturesNoXYZ_ToolTip() As String
        Get
            Return ResourceManager.GetString("Filter_ChangeFeaturesNoXYZ.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_ChangeFeaturesXYZ_ToolTip() As String
        Get
            Return ResourceManager.GetString("Filter_ChangeFeaturesXYZ.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_Content() As String
        Get
            Return ResourceManager.GetString("Filter.Content", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_Fahrzeugstrukturkennzeichen_ToolTip() As String
        Get
            Return ResourceManager.GetString("Filter_Fahrzeugstrukturkennzeichen.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_FeatureAndOperationByLevel_ToolTip() As String
        Get
            Return ResourceManager.GetString("Filter_FeatureAndOperationByLevel.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_FeatureAndOperationsInExecutionOrder_ToolTip() As String
        Get
            Return ResourceManager.GetString("Filter_FeatureAndOperationsInExecutionOrder.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_GruppiereFunktionsmasseMTA_ToolTip() As String
        Get
            Return ResourceManager.GetString("Filter_GruppiereFunktionsmasseMTA.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_KFieldChangeDetected_ToolTip() As String
        Get
            Return ResourceManager.GetString("Filter_KFieldChangeDetected.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_ReportVectorChangeDetected_ToolTip() As String
        Get
            Return ResourceManager.GetString("Filter_ReportVectorChangeDetected.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_ToleranceChangeDetected_ToolTip() As String
        Get
            Return ResourceManager.GetString("Filter_ToleranceChangeDetected.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filter_Typ() As String
        Get
            Return ResourceManager.GetString("Filter_Typ", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filtern_ToolTip() As String
        Get
            Return ResourceManager.GetString("Filtern.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Filtername_Content() As String
        Get
            Return ResourceManager.GetString("Filtername.Content", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Fore_After_Check() As String
        Get
            Return ResourceManager.GetString("Fore/After Check", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property frmMainText() As String
        Get
            Return ResourceManager.GetString("frmMainText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property frmSelectPMPFeaturesText() As String
        Get
            Return ResourceManager.GetString("frmSelectPMPFeaturesText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FzStrukturKz_Off() As String
        Get
            Return ResourceManager.GetString("FzStrukturKz_Off", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FzStrukturKz_On() As String
        Get
            Return ResourceManager.GetString("FzStrukturKz_On", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GridViewColumn_Feature_Header() As String
        Get
            Return ResourceManager.GetString("GridViewColumn_Feature.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GridViewColumn_File_Header() As String
        Get
            Return ResourceManager.GetString("GridViewColumn_File.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GridViewColumn_Image_Header() As String
        Get
            Return ResourceManager.GetString("GridViewColumn_Image.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GridViewColumn_Reason_Header() As String
        Get
            Return ResourceManager.GetString("GridViewColumn_Reason.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GridViewColumn_Set_Header() As String
        Get
            Return ResourceManager.GetString("GridViewColumn_Set.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GridViewColumn_VWMP_Header() As String
        Get
            Return ResourceManager.GetString("GridViewColumn_VWMP.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Groupbox_SelectProbeFile_Header() As String
        Get
            Return ResourceManager.GetString("Groupbox_SelectProbeFile.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Grouping_SectionCutPlaneNone_Header() As String
        Get
            Return ResourceManager.GetString("Grouping_SectionCutPlaneNone.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GruppierenAus_ToolStripDropDownButton_ToolTipText() As String
        Get
            Return ResourceManager.GetString("GruppierenAus_ToolStripDropDownButton.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GruppierenAus_ToolStripMenuItem_Text() As String
        Get
            Return ResourceManager.GetString("GruppierenAus_ToolStripMenuItem.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GruppierenEin_ToolStripDropDownButton_ToolTipText() As String
        Get
            Return ResourceManager.GetString("GruppierenEin_ToolStripDropDownButton.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GruppierenEin_ToolStripMenuItem_Text() As String
        Get
            Return ResourceManager.GetString("GruppierenEin_ToolStripMenuItem.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GruppiertNach_Content() As String
        Get
            Return ResourceManager.GetString("GruppiertNach.Content", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property HemmedEdge() As String
        Get
            Return ResourceManager.GetString("HemmedEdge", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property HEX() As String
        Get
            Return ResourceManager.GetString("HEX", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Hi_Low_Check() As String
        Get
            Return ResourceManager.GetString("Hi/Low Check", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ImportBFCFile_ToolTip() As String
        Get
            Return ResourceManager.GetString("ImportBFCFile.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ImportXYZFile_ToolTip() As String
        Get
            Return ResourceManager.GetString("ImportXYZFile.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property In_Out_Check() As String
        Get
            Return ResourceManager.GetString("In/Out Check", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IndexInCSV_ToolTip() As String
        Get
            Return ResourceManager.GetString("IndexInCSV.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IndexInMarkedItems_ToolTip() As String
        Get
            Return ResourceManager.GetString("IndexInMarkedItems.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IndexInPP_ColumnHeader() As String
        Get
            Return ResourceManager.GetString("IndexInPP.ColumnHeader", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IndexInPP_ToolTip() As String
        Get
            Return ResourceManager.GetString("IndexInPP.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IndexInSelectedItems_ToolTip() As String
        Get
            Return ResourceManager.GetString("IndexInSelectedItems.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IP_Datei_Filter() As String
        Get
            Return ResourceManager.GetString("IP_Datei.Filter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IP_Datei_Title() As String
        Get
            Return ResourceManager.GetString("IP_Datei.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IPD_Datei_Filter() As String
        Get
            Return ResourceManager.GetString("IPD_Datei.Filter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IPD_Datei_ToolTip() As String
        Get
            Return ResourceManager.GetString("IPD_Datei.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IPD_ToolStripButton_ToolTipText() As String
        Get
            Return ResourceManager.GetString("IPD_ToolStripButton.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IppDmsFileOpen_Filter() As String
        Get
            Return ResourceManager.GetString("IppDmsFileOpen.Filter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IppDmsFileOpen_Title() As String
        Get
            Return ResourceManager.GetString("IppDmsFileOpen.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IsMarkedToMap_ToolTip() As String
        Get
            Return ResourceManager.GetString("IsMarkedToMap.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IsMarkedToWrite_ToolTip() As String
        Get
            Return ResourceManager.GetString("IsMarkedToWrite.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IsNormteilMissing_ToolTip() As String
        Get
            Return ResourceManager.GetString("IsNormteilMissing.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IsReadyToByMarkedToMap_ToolTip() As String
        Get
            Return ResourceManager.GetString("IsReadyToByMarkedToMap.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property KommentareInVollbildAnzeigenAus_ToolTip() As String
        Get
            Return ResourceManager.GetString("KommentareInVollbildAnzeigenAus.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property KommentareInVollbildAnzeigenEin_ToolTip() As String
        Get
            Return ResourceManager.GetString("KommentareInVollbildAnzeigenEin.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Kopfdaten_Title() As String
        Get
            Return ResourceManager.GetString("Kopfdaten.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Label_Pitch_Content() As String
        Get
            Return ResourceManager.GetString("Label_Pitch.Content", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Laden_Text() As String
        Get
            Return ResourceManager.GetString("Laden.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LayoutDocument_CSVFeatures_Title() As String
        Get
            Return ResourceManager.GetString("LayoutDocument_CSVFeatures.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LayoutDocument_MissingReferenceFeaturesOnOPR_Title() As String
        Get
            Return ResourceManager.GetString("LayoutDocument_MissingReferenceFeaturesOnOPR.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LayoutDocument_OrderedByLayer_Title() As String
        Get
            Return ResourceManager.GetString("LayoutDocument_OrderedByLayer.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property lbl_InsertAt_Text() As String
        Get
            Return ResourceManager.GetString("lbl_InsertAt.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Lbl_SearchFor_Text() As String
        Get
            Return ResourceManager.GetString("Lbl_SearchFor_Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Lbl_SearchForLike_ToolTipText() As String
        Get
            Return ResourceManager.GetString("Lbl_SearchForLike_ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Left() As String
        Get
            Return ResourceManager.GetString("Left", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Length_of_as_Slot() As String
        Get
            Return ResourceManager.GetString("Length of as Slot", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LizenzInformationen_Header() As String
        Get
            Return ResourceManager.GetString("LizenzInformationen.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LMV() As String
        Get
            Return ResourceManager.GetString("LMV", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LN() As String
        Get
            Return ResourceManager.GetString("LN", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LN_C() As String
        Get
            Return ResourceManager.GetString("LN-C", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Localize_TaskDialog_ExportXYZ_CommandButtonFirst() As String
        Get
            Return ResourceManager.GetString("Localize_TaskDialog_ExportXYZ.CommandButtonFirst", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Localize_TaskDialog_ExportXYZ_Content() As String
        Get
            Return ResourceManager.GetString("Localize_TaskDialog_ExportXYZ.Content", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Localize_TaskDialog_ExportXYZ_ExpandedInfo() As String
        Get
            Return ResourceManager.GetString("Localize_TaskDialog_ExportXYZ.ExpandedInfo", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Localize_TaskDialog_ExportXYZ_FooterText() As String
        Get
            Return ResourceManager.GetString("Localize_TaskDialog_ExportXYZ.FooterText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Localize_TaskDialog_ExportXYZ_HideDetails() As String
        Get
            Return ResourceManager.GetString("Localize_TaskDialog_ExportXYZ.HideDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Localize_TaskDialog_ExportXYZ_MainInstruction() As String
        Get
            Return ResourceManager.GetString("Localize_TaskDialog_ExportXYZ.MainInstruction", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Localize_TaskDialog_ExportXYZ_ShowDetails() As String
        Get
            Return ResourceManager.GetString("Localize_TaskDialog_ExportXYZ.ShowDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Localize_TaskDialog_ExportXYZ_VerificationText() As String
        Get
            Return ResourceManager.GetString("Localize_TaskDialog_ExportXYZ.VerificationText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LocalizeShowTheNotSupportedCSVCommands_Text() As String
        Get
            Return ResourceManager.GetString("LocalizeShowTheNotSupportedCSVCommands.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Mappen_ByMultipleKoordinate_ToolTip() As String
        Get
            Return ResourceManager.GetString("Mappen_ByMultipleKoordinate.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Mappen_ByMultiplePointID_ToolTip() As String
        Get
            Return ResourceManager.GetString("Mappen_ByMultiplePointID.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Mappen_ByUniqueKoordinate_ToolTip() As String
        Get
            Return ResourceManager.GetString("Mappen_ByUniqueKoordinate.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Mappen_ByUniquePointID_ToolTip() As String
        Get
            Return ResourceManager.GetString("Mappen_ByUniquePointID.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Mappen_NotMapped_ToolTip() As String
        Get
            Return ResourceManager.GetString("Mappen_NotMapped.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Mappen_Title() As String
        Get
            Return ResourceManager.GetString("Mappen.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MarkByColor_ToolTip() As String
        Get
            Return ResourceManager.GetString("MarkByColor.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MarkCurrentGroupExclusive_Header() As String
        Get
            Return ResourceManager.GetString("MarkCurrentGroupExclusive.Header", resourceCulture)
        End Get
    End Property

End Class
End Namespace
