Namespace CSVKonverter.Resources
Partial Public Class ResourceCSVConverter

    Public Shared ReadOnly Property Button_VerifyAll_ToolTipText() As String
        Get
            Return ResourceManager.GetString("Button_VerifyAll.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Button_VerifyTheSelectedFeatures_ToolTip() As String
        Get
            Return ResourceManager.GetString("Button_VerifyTheSelectedFeatures.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Button_WriteAlignmentAsPOVectorPoints_ToolTip() As String
        Get
            Return ResourceManager.GetString("Button_WriteAlignmentAsPOVectorPoints.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Button_WriteEinstellpunkteAsPOVectorPoints_ToolTip() As String
        Get
            Return ResourceManager.GetString("Button_WriteEinstellpunkteAsPOVectorPoints.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Button_WriteIP_ToolTipText() As String
        Get
            Return ResourceManager.GetString("Button_WriteIP.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Button_WritePCDCommands_ToolTipText() As String
        Get
            Return ResourceManager.GetString("Button_WritePCDCommands.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Button_WriteSortedFeatures_ToolTipText() As String
        Get
            Return ResourceManager.GetString("Button_WriteSortedFeatures.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Button_WriteXML_ToolTipText() As String
        Get
            Return ResourceManager.GetString("Button_WriteXML.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ButtonReset_ToolTip() As String
        Get
            Return ResourceManager.GetString("ButtonReset.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CADInfo_ToolTip() As String
        Get
            Return ResourceManager.GetString("CADInfo.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CADInfoPlungedHole_ToolTip() As String
        Get
            Return ResourceManager.GetString("CADInfoPlungedHole.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Caption_ErrorDuringImport() As String
        Get
            Return ResourceManager.GetString("Caption_ErrorDuringImport", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_Alignment() As String
        Get
            Return ResourceManager.GetString("Category_Alignment", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_Änderungsmanager() As String
        Get
            Return ResourceManager.GetString("Category_Änderungsmanager", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_Ausrichtung() As String
        Get
            Return ResourceManager.GetString("Category_Ausrichtung", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_AvailableTKFeatures() As String
        Get
            Return ResourceManager.GetString("Category_AvailableTKFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_Bereich() As String
        Get
            Return ResourceManager.GetString("Category_Bereich", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_CSVExport() As String
        Get
            Return ResourceManager.GetString("Category_CSVExport", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_Dimensions() As String
        Get
            Return ResourceManager.GetString("Category_Dimensions", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_Einstellen() As String
        Get
            Return ResourceManager.GetString("Category_Einstellen", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_Einstellpunkte() As String
        Get
            Return ResourceManager.GetString("Category_Einstellpunkte", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_Elemente() As String
        Get
            Return ResourceManager.GetString("Category_Elemente", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_ESFMatchCAD() As String
        Get
            Return ResourceManager.GetString("Category_ESFMatchCAD", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_ExportIXVIVANIpp() As String
        Get
            Return ResourceManager.GetString("Category_ExportIXVIVANIpp", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_MultiThreading() As String
        Get
            Return ResourceManager.GetString("Category_MultiThreading", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_Others() As String
        Get
            Return ResourceManager.GetString("Category_Others", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_ProbeFile() As String
        Get
            Return ResourceManager.GetString("Category_ProbeFile", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_SearchFeatures() As String
        Get
            Return ResourceManager.GetString("Category_SearchFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_Sonstige() As String
        Get
            Return ResourceManager.GetString("Category_Sonstige", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_Standardpart() As String
        Get
            Return ResourceManager.GetString("Category_Standardpart", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Category_WriteOptions() As String
        Get
            Return ResourceManager.GetString("Category_WriteOptions", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CategoryAttribute_Dimension() As String
        Get
            Return ResourceManager.GetString("CategoryAttribute_Dimension", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CategoryAttribute_ElementtypErkennung() As String
        Get
            Return ResourceManager.GetString("CategoryAttribute_ElementtypErkennung", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Centerline() As String
        Get
            Return ResourceManager.GetString("Centerline", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeFeaturesAll_Text() As String
        Get
            Return ResourceManager.GetString("ChangeFeaturesAll.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeFeaturesKField_Text() As String
        Get
            Return ResourceManager.GetString("ChangeFeaturesKField.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeFeaturesMissingFidesLine_Text() As String
        Get
            Return ResourceManager.GetString("ChangeFeaturesMissingFidesLine.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeFeaturesNoXYZ_Text() As String
        Get
            Return ResourceManager.GetString("ChangeFeaturesNoXYZ.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeFeaturesReportVector_Text() As String
        Get
            Return ResourceManager.GetString("ChangeFeaturesReportVector.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeFeaturesTolerance_Text() As String
        Get
            Return ResourceManager.GetString("ChangeFeaturesTolerance.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeFeaturesXYZ_Text() As String
        Get
            Return ResourceManager.GetString("ChangeFeaturesXYZ.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_Alignment_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_Alignment.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_Axis_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_Axis.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_AxisIsMissing_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_AxisIsMissing.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_IXVIVANIppFeatureCommentIsMissing_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_IXVIVANIppFeatureCommentIsMissing.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_IXVIVANIppFeatureLabelIsMissing_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_IXVIVANIppFeatureLabelIsMissing.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_CommentIsMissing_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_CommentIsMissing.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_Current_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_Current.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_Dimension_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_Dimension.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_DimensionIDDoesNotMatch_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_DimensionIDDoesNotMatch.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_DimensionIsMissing_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_DimensionIsMissing.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_Feature_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_Feature.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_FidesCommentIsMissing_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_FidesCommentIsMissing.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_KantenVector_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_KantenVector.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_KFieldIsMissing_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_KFieldIsMissing.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_Nennwert_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_Nennwert.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_Nominal_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_Nominal.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_NotSupportedFeature_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_NotSupportedFeature.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_PlaneVector_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_PlaneVector.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_ReportVector_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_ReportVector.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_RTAxisIsMandatory_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_RTAxisIsMandatory.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_SlotVector_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_SlotVector.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_SurfaceVector_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_SurfaceVector.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_TargCoord_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_TargCoord.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_TargSuffix_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_TargSuffix.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_TargVector_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_TargVector.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_TheoSuffix_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_TheoSuffix.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_TheoVector_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_TheoVector.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_Thickness_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_Thickness.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_ThicknessType_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_ThicknessType.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ChangeManager_WrongFeatureIDInTracefieldCommand_ToolTip() As String
        Get
            Return ResourceManager.GetString("ChangeManager_WrongFeatureIDInTracefieldCommand.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CheckAll_ToolStripMenuItem_Text() As String
        Get
            Return ResourceManager.GetString("CheckAll_ToolStripMenuItem.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CheckAllExecptTheAlignmentFeatuers_ToolStripMenuItem_Text() As String
        Get
            Return ResourceManager.GetString("CheckAllExecptTheAlignmentFeatuers_ToolStripMenuItem.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Checkbox_IsBasePlane_Content() As String
        Get
            Return ResourceManager.GetString("Checkbox_IsBasePlane.Content", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CheckOnlyAlignmentFeatures_ToolStripMenuItem_Text() As String
        Get
            Return ResourceManager.GetString("CheckOnlyAlignmentFeatures_ToolStripMenuItem.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CheckSelected_ToolStripMenuItem_Text() As String
        Get
            Return ResourceManager.GetString("CheckSelected_ToolStripMenuItem.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CIR() As String
        Get
            Return ResourceManager.GetString("CIR", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CIR_C() As String
        Get
            Return ResourceManager.GetString("CIR-C", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CloseApplication_Caption() As String
        Get
            Return ResourceManager.GetString("CloseApplication.Caption", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CloseApplication_Message() As String
        Get
            Return ResourceManager.GetString("CloseApplication.Message", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Column_FileName_Header() As String
        Get
            Return ResourceManager.GetString("Column_FileName.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Column_LineNumber_Header() As String
        Get
            Return ResourceManager.GetString("Column_LineNumber.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Column_OPRStatement_Header() As String
        Get
            Return ResourceManager.GetString("Column_OPRStatement.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Column_Type_Header() As String
        Get
            Return ResourceManager.GetString("Column_Type.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBox_SelectBitOnLayerFilter_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBox_SelectBitOnLayerFilter.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBox_ShowByCarSide_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBox_ShowByCarSide.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBox_ShowBySide_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBox_ShowBySide.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBoxItem_ShowAll_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBoxItem_ShowAll.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBoxItem_ShowBothCarSides_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBoxItem_ShowBothCarSides_ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBoxItem_ShowCenterCarSide_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBoxItem_ShowCenterCarSide.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBoxItem_ShowLeft_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBoxItem_ShowLeft.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBoxItem_ShowLeftCarSide_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBoxItem_ShowLeftCarSide_ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBoxItem_ShowRight_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBoxItem_ShowRight.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBoxItem_ShowRightCarSide_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBoxItem_ShowRightCarSide_ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBoxItem_ShowTypeFourFeatures_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBoxItem_ShowTypeFourFeatures.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBoxItem_ShowTypeThreeFeatures_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBoxItem_ShowTypeThreeFeatures.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboBoxItem_ShowUniqueFeatures_ToolTip() As String
        Get
            Return ResourceManager.GetString("ComboBoxItem_ShowUniqueFeatures.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ComboPCDLabelsItem1AmProgrammende() As String
        Get
            Return ResourceManager.GetString("ComboPCDLabelsItem1AmProgrammende", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Comment_BitteEinstellen() As String
        Get
            Return ResourceManager.GetString("Comment_BitteEinstellen", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Comment_EinstellpunktDeviation() As String
        Get
            Return ResourceManager.GetString("Comment_EinstellpunktDeviation", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Comment_FehlerInRPSAusrichtung() As String
        Get
            Return ResourceManager.GetString("Comment_FehlerInRPSAusrichtung", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CommonDialog_CSV_Filter() As String
        Get
            Return ResourceManager.GetString("CommonDialog_CSV_Filter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CommonDialog_Normteil_Filter() As String
        Get
            Return ResourceManager.GetString("CommonDialog_Normteil_Filter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CommonDialog_OpenINSFile() As String
        Get
            Return ResourceManager.GetString("CommonDialog_OpenINSFile", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CommonDialog_OpenNormteil() As String
        Get
            Return ResourceManager.GetString("CommonDialog_OpenNormteil", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CommonDialog_SaveNormteil() As String
        Get
            Return ResourceManager.GetString("CommonDialog_SaveNormteil", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CompareFiles_Text() As String
        Get
            Return ResourceManager.GetString("CompareFiles.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CompareInternalWithExternalInspectionFile_ToolTip() As String
        Get
            Return ResourceManager.GetString("CompareInternalWithExternalInspectionFile.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CompareTwoExternalInspectionFiles_ToolTip() As String
        Get
            Return ResourceManager.GetString("CompareTwoExternalInspectionFiles.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CompareTwoInspectionFiles_ToolTip() As String
        Get
            Return ResourceManager.GetString("CompareTwoInspectionFiles.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CON() As String
        Get
            Return ResourceManager.GetString("CON", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CoreView_Datei_Filter() As String
        Get
            Return ResourceManager.GetString("CoreView_Datei.Filter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CoreView_Datei_Title() As String
        Get
            Return ResourceManager.GetString("CoreView_Datei.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CreateMeasurementRoutineWithSectionCutPlanes_Header() As String
        Get
            Return ResourceManager.GetString("CreateMeasurementRoutineWithSectionCutPlanes.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CreateSets_ToolTip() As String
        Get
            Return ResourceManager.GetString("CreateSets.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CSVDateiKopfdaten_Title() As String
        Get
            Return ResourceManager.GetString("CSVDateiKopfdaten.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CSVDateiUndefiniertesSet_Title() As String
        Get
            Return ResourceManager.GetString("CSVDateiUndefiniertesSet.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CurrentFilter_Content() As String
        Get
            Return ResourceManager.GetString("CurrentFilter.Content", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CYL() As String
        Get
            Return ResourceManager.GetString("CYL", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataGridCell_PosNr_ToolTip() As String
        Get
            Return ResourceManager.GetString("DataGridCell_PosNr.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataGridTemplateColumn_Description_Header() As String
        Get
            Return ResourceManager.GetString("DataGridTemplateColumn_Description.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataGridTemplateColumn_Feature_Header() As String
        Get
            Return ResourceManager.GetString("DataGridTemplateColumn_Feature.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataGridTemplateColumn_Filename_Header() As String
        Get
            Return ResourceManager.GetString("DataGridTemplateColumn_Filename.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataGridTemplateColumn_Line_Header() As String
        Get
            Return ResourceManager.GetString("DataGridTemplateColumn_Line.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataGridTemplateColumn_RPSElementKommentar_Header() As String
        Get
            Return ResourceManager.GetString("DataGridTemplateColumn_RPSElementKommentar.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_0() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_0", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_1() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_16() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_16", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_17() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_17", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_32() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_32", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_33() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_33", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_36() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_36", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_37() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_37", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_48() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_48", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_49() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_49", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_52() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_52", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_53() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_53", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_56() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_56", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_57() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_57", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_60() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_60", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_61() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_61", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_64() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_64", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_65() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_65", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_68() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_68", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_69() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_69", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_72() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_72", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_73() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_73", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_76() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_76", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataTemplate_Layer_77() As String
        Get
            Return ResourceManager.GetString("DataTemplate_Layer_77", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DefaultStandardPartFileAsWritten_Caption() As String
        Get
            Return ResourceManager.GetString("DefaultStandardPartFileAsWritten.Caption", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DefaultStandardPartFileAsWritten_Message() As String
        Get
            Return ResourceManager.GetString("DefaultStandardPartFileAsWritten.Message", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DefaultStandardPartFileUpdate_Caption() As String
        Get
            Return ResourceManager.GetString("DefaultStandardPartFileUpdate.Caption", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DefaultStandardPartFileUpdate_Message() As String
        Get
            Return ResourceManager.GetString("DefaultStandardPartFileUpdate.Message", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DeleteAlignmentBlock_ToolTip() As String
        Get
            Return ResourceManager.GetString("DeleteAlignmentBlock.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DeleteExistingFilter_Caption() As String
        Get
            Return ResourceManager.GetString("DeleteExistingFilter.Caption", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DeleteExistingFilter_Message() As String
        Get
            Return ResourceManager.GetString("DeleteExistingFilter.Message", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DeleteFeatureBlock_ToolTip() As String
        Get
            Return ResourceManager.GetString("DeleteFeatureBlock.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DeleteMarkedFeatures_Caption() As String
        Get
            Return ResourceManager.GetString("DeleteMarkedFeatures.Caption", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DeleteMarkedFeatures_Message() As String
        Get
            Return ResourceManager.GetString("DeleteMarkedFeatures.Message", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DeletePartialAlignmentBlock_ToolTip() As String
        Get
            Return ResourceManager.GetString("DeletePartialAlignmentBlock.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DeletePartialFeatureBlock_ToolTip() As String
        Get
            Return ResourceManager.GetString("DeletePartialFeatureBlock.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DeleteVectorPointAlignmentBlock_ToolTip() As String
        Get
            Return ResourceManager.GetString("DeleteVectorPointAlignmentBlock.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_10StelligeNamenJaNein() As String
        Get
            Return ResourceManager.GetString("Description_10StelligeNamenJaNein", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_AddTips() As String
        Get
            Return ResourceManager.GetString("Description_AddTips", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_AutoAssignArms() As String
        Get
            Return ResourceManager.GetString("Description_AutoAssignArms", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_BTAAusrichtungJaNein() As String
        Get
            Return ResourceManager.GetString("Description_BTAAusrichtungJaNein", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_Company() As String
        Get
            Return ResourceManager.GetString("Description_Company", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_CreateDimensions() As String
        Get
            Return ResourceManager.GetString("Description_CreateDimensions", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_DimensionAxisForSurfaceVector() As String
        Get
            Return ResourceManager.GetString("Description_DimensionAxisForSurfaceVector", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_DimensionTolerance() As String
        Get
            Return ResourceManager.GetString("Description_DimensionTolerance", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_Einstellpunkte() As String
        Get
            Return ResourceManager.GetString("Description_Einstellpunkte", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_Elementerkennung_LIKE() As String
        Get
            Return ResourceManager.GetString("Description_Elementerkennung_LIKE", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_EnableMultiThreading() As String
        Get
            Return ResourceManager.GetString("Description_EnableMultiThreading", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_ERuleJaNein() As String
        Get
            Return ResourceManager.GetString("Description_ERuleJaNein", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_InsertAtLabel() As String
        Get
            Return ResourceManager.GetString("Description_InsertAtLabel", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_InsertAtMode() As String
        Get
            Return ResourceManager.GetString("Description_InsertAtMode", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IPDFile() As String
        Get
            Return ResourceManager.GetString("Description_IPDFile", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IsAttachedPPVisible() As String
        Get
            Return ResourceManager.GetString("Description_IsAttachedPPVisible", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IsAutoCreateRMEASFeatures() As String
        Get
            Return ResourceManager.GetString("Description_IsAutoCreateRMEASFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IsAutoLoadCSV() As String
        Get
            Return ResourceManager.GetString("Description_IsAutoLoadCSV", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IsAutoLoadMR() As String
        Get
            Return ResourceManager.GetString("Description_IsAutoLoadMR", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IsBitOnLayerFilterEnabled() As String
        Get
            Return ResourceManager.GetString("Description_IsBitOnLayerFilterEnabled", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IsChangemanagerSupportEnabledFor_Alignments() As String
        Get
            Return ResourceManager.GetString("Description_IsChangemanagerSupportEnabledFor_Alignments", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IsChangemanagerSupportEnabledFor_Comments() As String
        Get
            Return ResourceManager.GetString("Description_IsChangemanagerSupportEnabledFor_Comments", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IsEnableEvents() As String
        Get
            Return ResourceManager.GetString("Description_IsEnableEvents", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IsFullScreenComment() As String
        Get
            Return ResourceManager.GetString("Description_IsFullScreenComment", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IsLoadStandardpartFromDALSARIXFolder() As String
        Get
            Return ResourceManager.GetString("Description_IsLoadStandardpartFromDALSARIXFolder", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IsRemoveMPCommentDuringCSVExport() As String
        Get
            Return ResourceManager.GetString("Description_IsRemoveMPCommentDuringCSVExport", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Description_IsRTInApproachDirection() As String
        Get
            Return ResourceManager.GetString("Description_IsRTInApproachDirection", resourceCulture)
        End Get
    End Property

End Class
End Namespace
