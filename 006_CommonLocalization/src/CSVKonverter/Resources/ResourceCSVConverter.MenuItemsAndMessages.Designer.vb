Option Strict On
Option Explicit On

Imports System

Namespace CSVKonverter.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Public Class ResourceCSVConverter
        
        Public Shared ReadOnly Property MeasuredFeatures_Title() As String
            Get
                Return ResourceManager.GetString("MeasuredFeatures.Title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MeasurementRoutineHasChanges_ToolTip() As String
            Get
                Return ResourceManager.GetString("MeasurementRoutineHasChanges.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MeasurementRoutineWithoutChanges_ToolTip() As String
            Get
                Return ResourceManager.GetString("MeasurementRoutineWithoutChanges.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_AddGroups_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_AddGroups.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_AdditionCandidates_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_AdditionCandidates.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_AddLeftFeatures_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_AddLeftFeatures.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_AddLeftFeatures_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_AddLeftFeatures.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_AddWorkplane_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_AddWorkplane.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_AddWorkplaneToMEASCIRCLECommands_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_AddWorkplaneToMEASCIRCLECommands.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_AssignExistingStandardPart_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_AssignExistingStandardPart.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_AusCM_Header_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_AusCM_Header.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Beenden_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Beenden.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_CollapseAll_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_CollapseAll.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_CollapseGroups_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_CollapseGroups.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Comments_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Comments.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_CommentsFullDisplayOff_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_CommentsFullDisplayOff.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_CommentsFullDisplayON_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_CommentsFullDisplayON.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_CompareExternalWithInternalFiles_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_CompareExternalWithInternalFiles.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_CompareFiles_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_CompareFiles.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_CompareTwoCSVFiles_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_CompareTwoCSVFiles.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_CompareTwoCSVFiles_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_CompareTwoCSVFiles.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_CompareTwoExternalFiles_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_CompareTwoExternalFiles.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ConvertionCandidates_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ConvertionCandidates.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_CreateNewStandardPart_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_CreateNewStandardPart.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_CSV_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_CSV.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Czech_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Czech.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_DeleteAllStructurLabels_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_DeleteAllStructurLabels.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_DeleteGroups_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_DeleteGroups.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_DeleteStructurLabels_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_DeleteStructurLabels.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_DeletionCandidates_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_DeletionCandidates.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Dispatcher_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Dispatcher.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_DispatcherEinrichten_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_DispatcherEinrichten.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_EinCM_Header_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_EinCM_Header.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_English_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_English.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Entferne_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Entferne.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_EqualCandidates_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_EqualCandidates.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExpandAll_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExpandAll.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExpandGroups_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExpandGroups.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExportAll_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExportAll.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExportAllToIP_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExportAllToIP.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExportMarked_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExportMarked.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExportMarkedToIP_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExportMarkedToIP.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExportToIXVIVANIpp_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExportToIXVIVANIpp.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExportToCoreView_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExportToCoreView.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExportToCSVFile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExportToCSVFile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExportToDCA3Plus_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExportToDCA3Plus.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExportToFUMFile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExportToFUMFile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExportToIGSFile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExportToIGSFile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExportToIP_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExportToIP.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ExportToXYZFile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ExportToXYZFile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_File_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_File.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_FilterLayerBits_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_FilterLayerBits.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_FlipSelected_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_FlipSelected.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ForAlignment_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ForAlignment_Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ForFixturingPoints_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ForFixturingPoints_Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_German_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_German.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Groups_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Groups.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_GroupSelected_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_GroupSelected.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportBFCFile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportBFCFile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportCSV_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportCSV.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportCSV_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportCSV.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportCSVFileFromComment_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportCSVFileFromComment.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportCSVFileFromComment_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportCSVFileFromComment.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportEBM_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportEBM.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportEMB_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportEMB.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportFUM_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportFUM.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportFUM_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportFUM.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportFunktionsmasskatalog_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportFunktionsmasskatalog.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportFunktionsmasskatalog_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportFunktionsmasskatalog.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportImbedded_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportImbedded.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportINS_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportINS.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportINS_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportINS.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportIppDms_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportIppDms.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportIppDmsDialog_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportIppDmsDialog.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportIppDMSFileFromComment_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportIppDMSFileFromComment.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportRecent_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportRecent.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportRecent_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportRecent.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ImportXYZFile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ImportXYZFile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Internal_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Internal.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_IPDFile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_IPDFile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Labels_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Labels.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Language_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Language.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_LicenseInfo_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_LicenseInfo.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Logfile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Logfile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Mark_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Mark.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_MarkAll_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_MarkAll.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_MarkAllMarkedTKFeatures_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_MarkAllMarkedTKFeatures.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_MarkByColor_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_MarkByColor.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_MarkByType_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_MarkByType.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_MarkCurrentGroup_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_MarkCurrentGroup.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_MarkSelected_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_MarkSelected.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_MarkSelectedFile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_MarkSelectedFile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_MarkSelectedLayer_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_MarkSelectedLayer.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_MarkSet_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_MarkSet.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_MessprogrammAnzeigen_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_MessprogrammAnzeigen.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_OpenApplicationFolder_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_OpenApplicationFolder.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_OpenFile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_OpenFile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_OpenFileFolder_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_OpenFileFolder.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Optical_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Optical.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ProbeFile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ProbeFile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ProductStructure_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ProductStructure.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ReadPP_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ReadPP.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ReadPP_ToolTip() As String
            Get
                Return ResourceManager.GetString("MenuItem_ReadPP.ToolTip", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_SaveCMStatus_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_SaveCMStatus.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_SectionCutPlanes_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_SectionCutPlanes.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_SelectAll_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_SelectAll.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_SelectInFeaturesAndOperations_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_SelectInFeaturesAndOperations.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_SelectMarked_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_SelectMarked.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Settings_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Settings.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_StandardpartFile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_StandardpartFile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_StandartPart_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_StandartPart.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_SwapSymmetry_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_SwapSymmetry.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Tactile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Tactile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UnflipSelected_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UnflipSelected.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UnmarkAll_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UnmarkAll_Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UnmarkCurrentGroup_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UnmarkCurrentGroup.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UnmarkSelected_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UnmarkSelected.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UnmarkSelectedFile_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UnmarkSelectedFile.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UnmarkSelectedLayer_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UnmarkSelectedLayer.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UnmarkSet_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UnmarkSet.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UpdateCandidates_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UpdateCandidates.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UpdateXYZOff_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UpdateXYZOff.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UpdateXYZOn_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UpdateXYZOn.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UseMarked_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UseMarked.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UseMarkedForAlignment_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UseMarkedForAlignment.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UseSelectionForAlignment_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UseSelectionForAlignment.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_UseSetForAlignment_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_UseSetForAlignment.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_VectorPoints_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_VectorPoints.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_View_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_View_Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ViewESFs_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ViewESFs.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ViewMeasurementRoutine_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ViewMeasurementRoutine.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_ViewSortedLists_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_ViewSortedLists.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MenuItem_Workplane_Header() As String
            Get
                Return ResourceManager.GetString("MenuItem_Workplane.Header", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagbox_AddLeftFeatures_Caption() As String
            Get
                Return ResourceManager.GetString("Messagbox_AddLeftFeatures.Caption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagbox_AddLeftFeatures_Message_LeftFeaturesFound() As String
            Get
                Return ResourceManager.GetString("Messagbox_AddLeftFeatures.Message_LeftFeaturesFound", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagbox_AddLeftFeatures_Message_OperationGetCancelled() As String
            Get
                Return ResourceManager.GetString("Messagbox_AddLeftFeatures.Message_OperationGetCancelled", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagbox_AddLeftFeatures_Message_TheFile() As String
            Get
                Return ResourceManager.GetString("Messagbox_AddLeftFeatures.Message_TheFile", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagbox_AddLeftFeatures_Message_WithTheLeftFeaturesHasBeenCreated() As String
            Get
                Return ResourceManager.GetString("Messagbox_AddLeftFeatures.Message_WithTheLeftFeaturesHasBeenCreated", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagbox_COPCommandIsMissing_Caption() As String
            Get
                Return ResourceManager.GetString("Messagbox_COPCommandIsMissing.Caption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagbox_COPCommandIsMissing_Message() As String
            Get
                Return ResourceManager.GetString("Messagbox_COPCommandIsMissing.Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagbox_FeatureWithPOPointIsAlreadyPresentInMR_Message() As String
            Get
                Return ResourceManager.GetString("Messagbox_FeatureWithPOPointIsAlreadyPresentInMR.Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagbox_ImbeddedInspectionFilesDoesNotMatchCompany_Message() As String
            Get
                Return ResourceManager.GetString("Messagbox_ImbeddedInspectionFilesDoesNotMatchCompany_Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagbox_MissingReferencedFeatureOnOPR_Message() As String
            Get
                Return ResourceManager.GetString("Messagbox_MissingReferencedFeatureOnOPR.Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagbox_SuccessfullyExportedToIXVIVANIpp_Caption() As String
            Get
                Return ResourceManager.GetString("Messagbox_SuccessfullyExportedToIXVIVANIpp.Caption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagbox_SuccessfullyExportedToIXVIVANIpp_Message() As String
            Get
                Return ResourceManager.GetString("Messagbox_SuccessfullyExportedToIXVIVANIpp.Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_DefineFilterFirst() As String
            Get
                Return ResourceManager.GetString("Message_DefineFilterFirst", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_DuratedTime() As String
            Get
                Return ResourceManager.GetString("Message_DuratedTime", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_EnterFilterName() As String
            Get
                Return ResourceManager.GetString("Message_EnterFilterName", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_EnterValidFilterName() As String
            Get
                Return ResourceManager.GetString("Message_EnterValidFilterName", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_IPDFileIsMissing_Caption() As String
            Get
                Return ResourceManager.GetString("Message_IPDFileIsMissing.Caption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_IPDFileIsMissing_ExpandedInfo() As String
            Get
                Return ResourceManager.GetString("Message_IPDFileIsMissing.ExpandedInfo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_IPDFileIsMissing_Message() As String
            Get
                Return ResourceManager.GetString("Message_IPDFileIsMissing.Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_Of() As String
            Get
                Return ResourceManager.GetString("Message_Of", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_StandardpartDefinedByParameter() As String
            Get
                Return ResourceManager.GetString("Message_StandardpartDefinedByParameter", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_SuccessfullyExportedToCoreView_Caption() As String
            Get
                Return ResourceManager.GetString("Message_SuccessfullyExportedToCoreView.Caption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_SuccessfullyExportedToCoreView_Message() As String
            Get
                Return ResourceManager.GetString("Message_SuccessfullyExportedToCoreView.Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_SuccessfullyExportedToIP_Caption() As String
            Get
                Return ResourceManager.GetString("Message_SuccessfullyExportedToIP.Caption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_SuccessfullyExportedToIP_Message() As String
            Get
                Return ResourceManager.GetString("Message_SuccessfullyExportedToIP.Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_SuccessfullyExportedToXYZ_Caption() As String
            Get
                Return ResourceManager.GetString("Message_SuccessfullyExportedToXYZ.Caption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_SuccessfullyExportedToXYZ_Message() As String
            Get
                Return ResourceManager.GetString("Message_SuccessfullyExportedToXYZ.Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_TimeForHealingTheXMLImport() As String
            Get
                Return ResourceManager.GetString("Message_TimeForHealingTheXMLImport", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_TimeForImportingThisXMLFile() As String
            Get
                Return ResourceManager.GetString("Message_TimeForImportingThisXMLFile", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_TimeForImportingThroughAutomation() As String
            Get
                Return ResourceManager.GetString("Message_TimeForImportingThroughAutomation", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_TimeForWritingThisXMLFile() As String
            Get
                Return ResourceManager.GetString("Message_TimeForWritingThisXMLFile", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MessageBox_ApplicationWillRestart_Caption() As String
            Get
                Return ResourceManager.GetString("MessageBox.ApplicationWillRestart.Caption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MessageBox_ApplicationWillRestart_Message() As String
            Get
                Return ResourceManager.GetString("MessageBox.ApplicationWillRestart.Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MessageBox_Caption_ErrorSelectionRPSAlignment() As String
            Get
                Return ResourceManager.GetString("MessageBox.Caption_ErrorSelectionRPSAlignment", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MessageBox_Caption_RPSAlignmentExists() As String
            Get
                Return ResourceManager.GetString("MessageBox.Caption_RPSAlignmentExists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagebox_DuplicateFeaturesWereFoundDuringImport_Caption() As String
            Get
                Return ResourceManager.GetString("Messagebox_DuplicateFeaturesWereFoundDuringImport.Caption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagebox_DuplicateFeaturesWereFoundDuringImport_Message() As String
            Get
                Return ResourceManager.GetString("Messagebox_DuplicateFeaturesWereFoundDuringImport.Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagebox_Strukturfehler_Caption() As String
            Get
                Return ResourceManager.GetString("Messagebox_Strukturfehler.Caption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagebox_Strukturfehler_Message() As String
            Get
                Return ResourceManager.GetString("Messagebox_Strukturfehler.Message", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MessageBox_Text_ErrorSelectionRPSAlignment_1() As String
            Get
                Return ResourceManager.GetString("MessageBox.Text_ErrorSelectionRPSAlignment_1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MessageBox_Text_ErrorSelectionRPSAlignment_2() As String
            Get
                Return ResourceManager.GetString("MessageBox.Text_ErrorSelectionRPSAlignment_2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MessageBox_Text_RPSAlignmentExists() As String
            Get
                Return ResourceManager.GetString("MessageBox.Text_RPSAlignmentExists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagebox_TELRILIN_CSVFILEHEADER_GROUP() As String
            Get
                Return ResourceManager.GetString("Messagebox_TELRILIN_CSVFILEHEADER_GROUP", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Messagebox_WriteCSVFile_Caption() As String
            Get
                Return ResourceManager.GetString("Messagebox_WriteCSVFile.Caption", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MessageBox_Zeile() As String
            Get
                Return ResourceManager.GetString("MessageBox.Zeile", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
