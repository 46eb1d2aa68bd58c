Option Strict On
Option Explicit On

Imports System

Namespace CSVKonverter.Resources

    Partial Public Class ResourceCSVConverter

        Public Shared ReadOnly Property MessprogrammWurdeGeöffnet_Caption() As String
            Get
                Return ResourceManager.GetString("MessprogrammWurdeGeöffnet.Caption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property MessprogrammWurdeGeöffnet_Message() As String
            Get
                Return ResourceManager.GetString("MessprogrammWurdeGeöffnet.Message", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property MissingFeature_Header() As String
            Get
                Return ResourceManager.GetString("MissingFeature.Header", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property MoveCursorToFeature_ToolTipText() As String
            Get
                Return ResourceManager.GetString("MoveCursorToFeature.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgCaptionDMISUseVolkswagenConvention() As String
            Get
                Return ResourceManager.GetString("msgCaptionDMISUseVolkswagenConvention", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgDongleOptionMTAIsMissing() As String
            Get
                Return ResourceManager.GetString("msgDongleOptionMTAIsMissing", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property MsgMismatchInNumbersOfMSTParameters_Text1() As String
            Get
                Return ResourceManager.GetString("MsgMismatchInNumbersOfMSTParameters_Text1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property MsgMismatchInNumbersOfMSTParameters_Text2() As String
            Get
                Return ResourceManager.GetString("MsgMismatchInNumbersOfMSTParameters_Text2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgOperationNotAllowedWithoutMTALicense() As String
            Get
                Return ResourceManager.GetString("msgOperationNotAllowedWithoutMTALicense", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgParameterMissingfor() As String
            Get
                Return ResourceManager.GetString("msgParameterMissingfor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgPCDMISCannotConnect() As String
            Get
                Return ResourceManager.GetString("msgPCDMISCannotConnect", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgPCDMISCannotConnect_PCDIs32Bit_PRTIs64Bit() As String
            Get
                Return ResourceManager.GetString("msgPCDMISCannotConnect_PCDIs32Bit_PRTIs64Bit", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgPCDMISCannotConnect_PCDIs64Bit_PRTIs32Bit() As String
            Get
                Return ResourceManager.GetString("msgPCDMISCannotConnect_PCDIs64Bit_PRTIs32Bit", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgPCDMISCaption() As String
            Get
                Return ResourceManager.GetString("msgPCDMISCaption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgPCDMISIsNotRunning() As String
            Get
                Return ResourceManager.GetString("msgPCDMISIsNotRunning", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgPCDMISIsRunningButHandleNotAccessible() As String
            Get
                Return ResourceManager.GetString("msgPCDMISIsRunningButHandleNotAccessible", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgPCDMISNoActivePP() As String
            Get
                Return ResourceManager.GetString("msgPCDMISNoActivePP", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property MsgPleaseAddParameterOrSelectAnotherStandardpart() As String
            Get
                Return ResourceManager.GetString("MsgPleaseAddParameterOrSelectAnotherStandardpart", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgPowerpointCannotConnect() As String
            Get
                Return ResourceManager.GetString("msgPowerpointCannotConnect", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgPowerpointCannotConnect_PowerpointIs32Bit_CSVIs64Bit() As String
            Get
                Return ResourceManager.GetString("msgPowerpointCannotConnect_PowerpointIs32Bit_CSVIs64Bit", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgPowerpointCannotConnect_PowerpointIs64Bit_CSVIs32Bit() As String
            Get
                Return ResourceManager.GetString("msgPowerpointCannotConnect_PowerpointIs64Bit_CSVIs32Bit", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgPowerpointCaption() As String
            Get
                Return ResourceManager.GetString("msgPowerpointCaption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgPowerpointIsRunningButHandleNotAccessible() As String
            Get
                Return ResourceManager.GetString("msgPowerpointIsRunningButHandleNotAccessible", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property msgTextDMISUseVolkswagenConvention() As String
            Get
                Return ResourceManager.GetString("msgTextDMISUseVolkswagenConvention", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property MsgTheseParametersAreMissing() As String
            Get
                Return ResourceManager.GetString("MsgTheseParametersAreMissing", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property MsgToMeasureStandardpart() As String
            Get
                Return ResourceManager.GetString("MsgToMeasureStandardpart", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property MTALicenseIsMissing_Caption() As String
            Get
                Return ResourceManager.GetString("MTALicenseIsMissing.Caption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property MTALicenseIsMissing_Message() As String
            Get
                Return ResourceManager.GetString("MTALicenseIsMissing.Message", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Name_Text() As String
            Get
                Return ResourceManager.GetString("Name.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property NewerFileStatus_Text() As String
            Get
                Return ResourceManager.GetString("NewerFileStatus.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Normteil_Datei_Filter() As String
            Get
                Return ResourceManager.GetString("Normteil_Datei.Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Normteil_Datei_ToolTip() As String
            Get
                Return ResourceManager.GetString("Normteil_Datei.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Normteil_StandardDatei_ToolTip() As String
            Get
                Return ResourceManager.GetString("Normteil_StandardDatei.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Normteil_Title() As String
            Get
                Return ResourceManager.GetString("Normteil.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Normteile_Title() As String
            Get
                Return ResourceManager.GetString("Normteile.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property NumberOfReferencedByFeatures_ToolTip() As String
            Get
                Return ResourceManager.GetString("NumberOfReferencedByFeatures.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportBFC_Filter() As String
            Get
                Return ResourceManager.GetString("odlgImportBFC_Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportBFC_Title() As String
            Get
                Return ResourceManager.GetString("odlgImportBFC_Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportEBM_Filter() As String
            Get
                Return ResourceManager.GetString("odlgImportEBM_Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportEBM_Title() As String
            Get
                Return ResourceManager.GetString("odlgImportEBM_Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportFUM_Filter() As String
            Get
                Return ResourceManager.GetString("odlgImportFUM_Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportFUM_Title() As String
            Get
                Return ResourceManager.GetString("odlgImportFUM_Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportINS_Filter() As String
            Get
                Return ResourceManager.GetString("odlgImportINS_Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportPPT_Filter() As String
            Get
                Return ResourceManager.GetString("odlgImportPPT_Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportPPT_Title() As String
            Get
                Return ResourceManager.GetString("odlgImportPPT_Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportSOL_Filter() As String
            Get
                Return ResourceManager.GetString("odlgImportSOL_Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportSOL_Title() As String
            Get
                Return ResourceManager.GetString("odlgImportSOL_Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportXLSX_Filter() As String
            Get
                Return ResourceManager.GetString("odlgImportXLSX_Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportXLSX_Title() As String
            Get
                Return ResourceManager.GetString("odlgImportXLSX_Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportXYZ_Filter() As String
            Get
                Return ResourceManager.GetString("odlgImportXYZ_Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property odlgImportXYZ_Title() As String
            Get
                Return ResourceManager.GetString("odlgImportXYZ_Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Öffnen_AlterDatenstand_Text() As String
            Get
                Return ResourceManager.GetString("Öffnen_AlterDatenstand_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Öffnen_NeuerDatenstand_Text() As String
            Get
                Return ResourceManager.GetString("Öffnen_NeuerDatenstand_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Öffnen_ToolStripButton_Text() As String
            Get
                Return ResourceManager.GetString("Öffnen_ToolStripButton_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Öffnen_ToolStripButton_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Öffnen_ToolStripButton_ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Öffnen_XLSX_Files_Title() As String
            Get
                Return ResourceManager.GetString("Öffnen_XLSX_Files.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property OlderFileStatus_Text() As String
            Get
                Return ResourceManager.GetString("OlderFileStatus.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property OpenCSVFile_BMWIPP_Title() As String
            Get
                Return ResourceManager.GetString("OpenCSVFile_BMWIPP.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property OpenCSVFile_DCA3_Title() As String
            Get
                Return ResourceManager.GetString("OpenCSVFile_DCA3.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property OpenFeatureDialog_ToolTipText() As String
            Get
                Return ResourceManager.GetString("OpenFeatureDialog.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property OpenFilterDatei_Title() As String
            Get
                Return ResourceManager.GetString("OpenFilterDatei.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property OpenLogfile_ToolTip() As String
            Get
                Return ResourceManager.GetString("OpenLogfile.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property PCDMISMussGestartetWerden_Caption() As String
            Get
                Return ResourceManager.GetString("PCDMISMussGestartetWerden.Caption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property PCDMISMussGestartetWerden_Message() As String
            Get
                Return ResourceManager.GetString("PCDMISMussGestartetWerden.Message", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Pickup() As String
            Get
                Return ResourceManager.GetString("Pickup", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Plan_View__X_Y_() As String
            Get
                Return ResourceManager.GetString("Plan View (X/Y)", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Plan_View__X_Z_() As String
            Get
                Return ResourceManager.GetString("Plan View (X/Z)", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Plan_View__Y_Z_() As String
            Get
                Return ResourceManager.GetString("Plan View (Y/Z)", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property PLN() As String
            Get
                Return ResourceManager.GetString("PLN", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property PLN_C() As String
            Get
                Return ResourceManager.GetString("PLN-C", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ProductStructureFileIsMissing_Caption() As String
            Get
                Return ResourceManager.GetString("ProductStructureFileIsMissing.Caption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ProductStructureFileIsMissing_Message() As String
            Get
                Return ResourceManager.GetString("ProductStructureFileIsMissing.Message", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property PropertiesStatusTest_Vorher() As String
            Get
                Return ResourceManager.GetString("PropertiesStatusTest_Vorher", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property PropertiesStatusTest_Wert() As String
            Get
                Return ResourceManager.GetString("PropertiesStatusTest_Wert", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property PT() As String
            Get
                Return ResourceManager.GetString("PT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property PT_C() As String
            Get
                Return ResourceManager.GetString("PT-C", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property QDASKField_ToolTip() As String
            Get
                Return ResourceManager.GetString("QDASKField.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Question_DoYouWantToContinue() As String
            Get
                Return ResourceManager.GetString("Question_DoYouWantToContinue", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property RadioButton_AppendToActiveMeasurementRoutine_Text() As String
            Get
                Return ResourceManager.GetString("RadioButton_AppendToActiveMeasurementRoutine.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property RadioButton_CreateNewMeasurementRoutine_Text() As String
            Get
                Return ResourceManager.GetString("RadioButton_CreateNewMeasurementRoutine.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ReferencedFeaturesNotFound_Text() As String
            Get
                Return ResourceManager.GetString("ReferencedFeaturesNotFound.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property RemoveAllSets_ToolTip() As String
            Get
                Return ResourceManager.GetString("RemoveAllSets.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ReplaceMarkedFeatures_Header() As String
            Get
                Return ResourceManager.GetString("ReplaceMarkedFeatures.Header", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ReplaceSinglePOVectorPoint_ToolTip() As String
            Get
                Return ResourceManager.GetString("ReplaceSinglePOVectorPoint.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Right() As String
            Get
                Return ResourceManager.GetString("Right", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property RoundSlot() As String
            Get
                Return ResourceManager.GetString("RoundSlot", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property RunCollisionDetectionOnFeatureBlock_ToolTip() As String
            Get
                Return ResourceManager.GetString("RunCollisionDetectionOnFeatureBlock.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property RunCollisionDetectionOnPartialFeatureBlock_ToolTip() As String
            Get
                Return ResourceManager.GetString("RunCollisionDetectionOnPartialFeatureBlock.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SAV() As String
            Get
                Return ResourceManager.GetString("SAV", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialog_BMWIppDatei_Filter() As String
            Get
                Return ResourceManager.GetString("SaveAsDialog_BMWIppDatei.Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialog_BMWIppDatei_Title() As String
            Get
                Return ResourceManager.GetString("SaveAsDialog_BMWIppDatei.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialog_BMWIppDMSDatei_Filter() As String
            Get
                Return ResourceManager.GetString("SaveAsDialog_BMWIppDMSDatei.Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialog_BMWIppDMSDatei_Title() As String
            Get
                Return ResourceManager.GetString("SaveAsDialog_BMWIppDMSDatei.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialog_DCA3Plus_Filter() As String
            Get
                Return ResourceManager.GetString("SaveAsDialog_DCA3Plus.Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialog_DCA3Plus_Title() As String
            Get
                Return ResourceManager.GetString("SaveAsDialog_DCA3Plus.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialog_IXVIVANIppDatei_Filter() As String
            Get
                Return ResourceManager.GetString("SaveAsDialog_IXVIVANIppDatei.Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialog_IXVIVANIppDatei_Title() As String
            Get
                Return ResourceManager.GetString("SaveAsDialog_IXVIVANIppDatei.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialog_IXVIVANIppDMSDatei_Filter() As String
            Get
                Return ResourceManager.GetString("SaveAsDialog_IXVIVANIppDMSDatei.Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialog_IXVIVANIppDMSDatei_Title() As String
            Get
                Return ResourceManager.GetString("SaveAsDialog_IXVIVANIppDMSDatei.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialog_SelectFUMFile_Filter() As String
            Get
                Return ResourceManager.GetString("SaveAsDialog_SelectFUMFile.Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialog_SelectFUMFile_Title() As String
            Get
                Return ResourceManager.GetString("SaveAsDialog_SelectFUMFile.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialogWriteCSVFile_CSVFilter() As String
            Get
                Return ResourceManager.GetString("SaveAsDialogWriteCSVFile_CSVFilter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SaveAsDialogWriteCSVFile_Title() As String
            Get
                Return ResourceManager.GetString("SaveAsDialogWriteCSVFile_Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Schreibe_Funktionsmasse_ToolTip() As String
            Get
                Return ResourceManager.GetString("Schreibe_Funktionsmasse.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SearchFeature_ToolTip() As String
            Get
                Return ResourceManager.GetString("SearchFeature.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SearchOnComments_ToolTip() As String
            Get
                Return ResourceManager.GetString("SearchOnComments.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SEC() As String
            Get
                Return ResourceManager.GetString("SEC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SectionCutPrgFileOpenFilter_Filter() As String
            Get
                Return ResourceManager.GetString("SectionCutPrgFileOpenFilter.Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Select_Language_ToolTip() As String
            Get
                Return ResourceManager.GetString("Select_Language.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SelectAlignmentBlock_ToolTip() As String
            Get
                Return ResourceManager.GetString("SelectAlignmentBlock.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SelectedFileDoesNotMatchGenericSpecifications_Message() As String
            Get
                Return ResourceManager.GetString("SelectedFileDoesNotMatchGenericSpecifications.Message", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SelectFeatureBlock_ToolTip() As String
            Get
                Return ResourceManager.GetString("SelectFeatureBlock.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SelectFileToPrint_Title() As String
            Get
                Return ResourceManager.GetString("SelectFileToPrint.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SelectPartialAlignmentBlock_ToolTip() As String
            Get
                Return ResourceManager.GetString("SelectPartialAlignmentBlock.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SelectPartialFeatureBlock_ToolTip() As String
            Get
                Return ResourceManager.GetString("SelectPartialFeatureBlock.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SelectVectorPointAlignmentBlock_ToolTip() As String
            Get
                Return ResourceManager.GetString("SelectVectorPointAlignmentBlock.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ShowESFMatchCAD_ToolTip() As String
            Get
                Return ResourceManager.GetString("ShowESFMatchCAD.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ShowTheCSVCommandsThatFailedToImport_DGV_Columns_CSVFeatureName__HeaderCell_ToolTipText() As String
            Get
                Return ResourceManager.GetString("ShowTheCSVCommandsThatFailedToImport.DGV.Columns(CSVFeatureName).HeaderCell.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ShowTheCSVCommandsThatFailedToImport_DGV_Columns_CSVFeatureName__HeaderCell_Value() As String
            Get
                Return ResourceManager.GetString("ShowTheCSVCommandsThatFailedToImport.DGV.Columns(CSVFeatureName).HeaderCell.Value", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ShowTheCSVCommandsThatFailedToImport_DGV_Columns_CSVLineNumber__HeaderCell_ToolTipText() As String
            Get
                Return ResourceManager.GetString("ShowTheCSVCommandsThatFailedToImport.DGV.Columns(CSVLineNumber).HeaderCell.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ShowTheCSVCommandsThatFailedToImport_DGV_Columns_CSVReasonWhyItFailedToImport__HeaderCell_Value() As String
            Get
                Return ResourceManager.GetString("ShowTheCSVCommandsThatFailedToImport.DGV.Columns(CSVReasonWhyItFailedToImport).HeaderCell.Value", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ShowTheCSVCommandsThatFailedToImport_Text() As String
            Get
                Return ResourceManager.GetString("ShowTheCSVCommandsThatFailedToImport.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Sichtbar_ToolStripMenuItem_Text() As String
            Get
                Return ResourceManager.GetString("Sichtbar_ToolStripMenuItem_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Sichtbar_ToolStripMenuItem_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Sichtbar_ToolStripMenuItem_ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SLT() As String
            Get
                Return ResourceManager.GetString("SLT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SLT_C() As String
            Get
                Return ResourceManager.GetString("SLT-C", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Sortieren_ToolTip() As String
            Get
                Return ResourceManager.GetString("Sortieren.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SPH() As String
            Get
                Return ResourceManager.GetString("SPH", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Sprache_Auswählen_ToolTip() As String
            Get
                Return ResourceManager.GetString("Sprache_Auswählen.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SquareSlot() As String
            Get
                Return ResourceManager.GetString("SquareSlot", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Stamping() As String
            Get
                Return ResourceManager.GetString("Stamping", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SternIstKeinGültigesZeichen_ErrorMessage() As String
            Get
                Return ResourceManager.GetString("SternIstKeinGültigesZeichen.ErrorMessage", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SuccessfullyExportedToCSV_Caption() As String
            Get
                Return ResourceManager.GetString("SuccessfullyExportedToCSV.Caption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SuccessfullyExportedToCSV_Message() As String
            Get
                Return ResourceManager.GetString("SuccessfullyExportedToCSV.Message", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Suchen_Text() As String
            Get
                Return ResourceManager.GetString("Suchen.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TabItem_Error_Header() As String
            Get
                Return ResourceManager.GetString("TabItem_Error.Header", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TabItem_Fehlern_Header() As String
            Get
                Return ResourceManager.GetString("TabItem_Fehlern.Header", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TabItem_Message_Header() As String
            Get
                Return ResourceManager.GetString("TabItem_Message.Header", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TabItem_NullVon_Header() As String
            Get
                Return ResourceManager.GetString("TabItem_NullVon.Header", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TabItem_Warning_Header() As String
            Get
                Return ResourceManager.GetString("TabItem_Warning.Header", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_CircularRMEAS_Content_1() As String
            Get
                Return ResourceManager.GetString("TaskDialog_CircularRMEAS.Content_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_CircularRMEAS_Content_2() As String
            Get
                Return ResourceManager.GetString("TaskDialog_CircularRMEAS.Content_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_CircularRMEAS_ExpandedInfo() As String
            Get
                Return ResourceManager.GetString("TaskDialog_CircularRMEAS.ExpandedInfo", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_CircularRMEAS_MainInstruction() As String
            Get
                Return ResourceManager.GetString("TaskDialog_CircularRMEAS.MainInstruction", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_CreateInspectionFilesComment_CommandButtonFirst() As String
            Get
                Return ResourceManager.GetString("TaskDialog_CreateInspectionFilesComment.CommandButtonFirst", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_CreateInspectionFilesComment_Content() As String
            Get
                Return ResourceManager.GetString("TaskDialog_CreateInspectionFilesComment.Content", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_CreateInspectionFilesComment_ExpandedInfo() As String
            Get
                Return ResourceManager.GetString("TaskDialog_CreateInspectionFilesComment.ExpandedInfo", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_CreateInspectionFilesComment_FooterText() As String
            Get
                Return ResourceManager.GetString("TaskDialog_CreateInspectionFilesComment.FooterText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_CreateInspectionFilesComment_HideDetails() As String
            Get
                Return ResourceManager.GetString("TaskDialog_CreateInspectionFilesComment.HideDetails", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_CreateInspectionFilesComment_MainInstruction() As String
            Get
                Return ResourceManager.GetString("TaskDialog_CreateInspectionFilesComment.MainInstruction", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_CreateInspectionFilesComment_ShowDetails() As String
            Get
                Return ResourceManager.GetString("TaskDialog_CreateInspectionFilesComment.ShowDetails", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_CreateInspectionFilesComment_VerificationText() As String
            Get
                Return ResourceManager.GetString("TaskDialog_CreateInspectionFilesComment.VerificationText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_DimensionsAboveFeatures_CommandButtons_Delete() As String
            Get
                Return ResourceManager.GetString("TaskDialog_DimensionsAboveFeatures.CommandButtons_Delete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_DimensionsAboveFeatures_CommandButtons_EditDimensionInsertionPoint() As String
            Get
                Return ResourceManager.GetString("TaskDialog_DimensionsAboveFeatures.CommandButtons_EditDimensionInsertionPoint", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_DimensionsAboveFeatures_CommandButtons_Ok() As String
            Get
                Return ResourceManager.GetString("TaskDialog_DimensionsAboveFeatures.CommandButtons_Ok", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_DimensionsAboveFeatures_CommandButtons_SkipFeatures() As String
            Get
                Return ResourceManager.GetString("TaskDialog_DimensionsAboveFeatures.CommandButtons_SkipFeatures", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_DimensionsAboveFeatures_Content_1() As String
            Get
                Return ResourceManager.GetString("TaskDialog_DimensionsAboveFeatures.Content_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_DimensionsAboveFeatures_Content_2() As String
            Get
                Return ResourceManager.GetString("TaskDialog_DimensionsAboveFeatures.Content_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_DimensionsAboveFeatures_Content_UnmarkedRMEASFeature() As String
            Get
                Return ResourceManager.GetString("TaskDialog_DimensionsAboveFeatures.Content_UnmarkedRMEASFeature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_DimensionsAboveFeatures_ExpandedInfo() As String
            Get
                Return ResourceManager.GetString("TaskDialog_DimensionsAboveFeatures.ExpandedInfo", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_DimensionsAboveFeatures_HideDetails() As String
            Get
                Return ResourceManager.GetString("TaskDialog_DimensionsAboveFeatures.HideDetails", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_DimensionsAboveFeatures_MainInstruction() As String
            Get
                Return ResourceManager.GetString("TaskDialog_DimensionsAboveFeatures.MainInstruction", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_DimensionsAboveFeatures_ShowDetails() As String
            Get
                Return ResourceManager.GetString("TaskDialog_DimensionsAboveFeatures.ShowDetails", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_DimensionsAboveFeatures_VerificationText() As String
            Get
                Return ResourceManager.GetString("TaskDialog_DimensionsAboveFeatures.VerificationText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_FeatureAlreadsExists_CommandButtons_Delete() As String
            Get
                Return ResourceManager.GetString("TaskDialog_FeatureAlreadsExists.CommandButtons_Delete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_FeatureAlreadsExists_Content_1() As String
            Get
                Return ResourceManager.GetString("TaskDialog_FeatureAlreadsExists.Content_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_FeatureAlreadsExists_Content_2() As String
            Get
                Return ResourceManager.GetString("TaskDialog_FeatureAlreadsExists.Content_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_FeatureAlreadsExists_MainInstruction() As String
            Get
                Return ResourceManager.GetString("TaskDialog_FeatureAlreadsExists.MainInstruction", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_NotAbleToWriteRMEASFeature_Content_1() As String
            Get
                Return ResourceManager.GetString("TaskDialog_NotAbleToWriteRMEASFeature.Content_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_NotAbleToWriteRMEASFeature_Content_2() As String
            Get
                Return ResourceManager.GetString("TaskDialog_NotAbleToWriteRMEASFeature.Content_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_NotAbleToWriteRMEASFeature_ExpandedInfo() As String
            Get
                Return ResourceManager.GetString("TaskDialog_NotAbleToWriteRMEASFeature.ExpandedInfo", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_NotAbleToWriteRMEASFeature_MainInstruction() As String
            Get
                Return ResourceManager.GetString("TaskDialog_NotAbleToWriteRMEASFeature.MainInstruction", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_OpenBMWIppFileOrFolder_CommandButtons_ImportFile() As String
            Get
                Return ResourceManager.GetString("TaskDialog_OpenBMWIppFileOrFolder.CommandButtons_ImportFile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_OpenBMWIppFileOrFolder_CommandButtons_Ok() As String
            Get
                Return ResourceManager.GetString("TaskDialog_OpenBMWIppFileOrFolder.CommandButtons_Ok", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_OpenBMWIppFileOrFolder_CommandButtons_OpenFolder() As String
            Get
                Return ResourceManager.GetString("TaskDialog_OpenBMWIppFileOrFolder.CommandButtons_OpenFolder", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_OpenBMWIppFileOrFolder_Content_1() As String
            Get
                Return ResourceManager.GetString("TaskDialog_OpenBMWIppFileOrFolder.Content_1", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_OpenBMWIppFileOrFolder_Content_2() As String
            Get
                Return ResourceManager.GetString("TaskDialog_OpenBMWIppFileOrFolder.Content_2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TaskDialog_OpenBMWIppFileOrFolder_ExpandedInfo() As String
            Get
                Return ResourceManager.GetString("TaskDialog_OpenBMWIppFileOrFolder.ExpandedInfo", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
