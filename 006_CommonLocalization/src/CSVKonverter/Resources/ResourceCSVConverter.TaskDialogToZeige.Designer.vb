Option Strict On
Option Explicit On

Namespace CSVKonverter.Resources
Partial Public Class ResourceCSVConverter

    Public Shared ReadOnly Property TaskDialog_OpenIXVIVANIppFileOrFolder_HideDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_OpenIXVIVANIppFileOrFolder.HideDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_OpenIXVIVANIppFileOrFolder_MainInstruction() As String
        Get
            Return ResourceManager.GetString("TaskDialog_OpenIXVIVANIppFileOrFolder.MainInstruction", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_OpenIXVIVANIppFileOrFolder_ShowDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_OpenIXVIVANIppFileOrFolder.ShowDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_OpenIXVIVANIppFileOrFolder_VerificationText() As String
        Get
            Return ResourceManager.GetString("TaskDialog_OpenIXVIVANIppFileOrFolder.VerificationText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_CommandButtons_Delete() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.CommandButtons_Delete", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_CommandButtons_MarkFeatures() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.CommandButtons_MarkFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_CommandButtons_Ok() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.CommandButtons_Ok", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_CommandButtons_WriteFeatures() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.CommandButtons_WriteFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_Content_1() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.Content_1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_Content_2() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.Content_2", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_Content_UnmarkedRMEASFeature() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.Content_UnmarkedRMEASFeature", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_ExpandedInfo() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.ExpandedInfo", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_ExpandedInfo_RMEASFromGrid() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.ExpandedInfo_RMEASFromGrid", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_HideDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.HideDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_MainInstruction() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.MainInstruction", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_ShowDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.ShowDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEAS_VerificationText() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEAS.VerificationText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEASFeatureMissing_Content_1() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEASFeatureMissing.Content_1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEASFeatureMissing_Content_2() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEASFeatureMissing.Content_2", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEASFeatureMissing_ExpandedInfo() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEASFeatureMissing.ExpandedInfo", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_RMEASFeatureMissing_MainInstruction() As String
        Get
            Return ResourceManager.GetString("TaskDialog_RMEASFeatureMissing.MainInstruction", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedBKFeatures_CommandButtons_Ok() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedBKFeatures.CommandButtons_Ok", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedBKFeatures_CommandButtons_UnmarkFeatures() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedBKFeatures.CommandButtons_UnmarkFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedBKFeatures_CommandButtons_WriteFeatures() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedBKFeatures.CommandButtons_WriteFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedBKFeatures_Content_1() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedBKFeatures.Content_1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedBKFeatures_Content_2() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedBKFeatures.Content_2", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedBKFeatures_ExpandedInfo() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedBKFeatures.ExpandedInfo", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedBKFeatures_HideDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedBKFeatures.HideDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedBKFeatures_MainInstruction() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedBKFeatures.MainInstruction", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedBKFeatures_ShowDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedBKFeatures.ShowDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedBKFeatures_VerificationText() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedBKFeatures.VerificationText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedFeaturesForFlipOperation_CommandButtons_UnmarkFeatures() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedFeaturesForFlipOperation_CommandButtons_UnmarkFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedFeaturesForFlipOperation_CommandButtons_WriteFeatures() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedFeaturesForFlipOperation_CommandButtons_WriteFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedFeaturesForFlipOperation_Content_1() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedFeaturesForFlipOperation_Content_1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedFeaturesForFlipOperation_Content_2() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedFeaturesForFlipOperation_Content_2", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedFeaturesForFlipOperation_ExpandedInfo() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedFeaturesForFlipOperation_ExpandedInfo", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedFeaturesForFlipOperation_HideDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedFeaturesForFlipOperation_HideDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedFeaturesForFlipOperation_MainInstruction() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedFeaturesForFlipOperation_MainInstruction", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedFeaturesForFlipOperation_ShowDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedFeaturesForFlipOperation_ShowDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedLaserFeatures_CommandButtons_Delete() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedLaserFeatures.CommandButtons_Delete", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedLaserFeatures_CommandButtons_Ok() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedLaserFeatures.CommandButtons_Ok", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedLaserFeatures_CommandButtons_UnmarkFeatures() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedLaserFeatures.CommandButtons_UnmarkFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedLaserFeatures_CommandButtons_WriteFeatures() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedLaserFeatures.CommandButtons_WriteFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedLaserFeatures_Content_1() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedLaserFeatures.Content_1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedLaserFeatures_Content_2() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedLaserFeatures.Content_2", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedLaserFeatures_Content_UnmarkedRMEASFeature() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedLaserFeatures.Content_UnmarkedRMEASFeature", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedLaserFeatures_ExpandedInfo() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedLaserFeatures.ExpandedInfo", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedLaserFeatures_HideDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedLaserFeatures.HideDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedLaserFeatures_MainInstruction() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedLaserFeatures.MainInstruction", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedLaserFeatures_ShowDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedLaserFeatures.ShowDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedLaserFeatures_VerificationText() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedLaserFeatures.VerificationText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedStandardPartsFound_CommandButtons_UnmarkFeatures() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedStandardPartsFound_CommandButtons_UnmarkFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedStandardPartsFound_CommandButtons_WriteFeatures() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedStandardPartsFound_CommandButtons_WriteFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedStandardPartsFound_Content_1() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedStandardPartsFound_Content_1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedStandardPartsFound_Content_2() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedStandardPartsFound_Content_2", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedStandardPartsFound_ExpandedInfo() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedStandardPartsFound_ExpandedInfo", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedStandardPartsFound_HideDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedStandardPartsFound_HideDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedStandardPartsFound_MainInstruction() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedStandardPartsFound_MainInstruction", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedStandardPartsFound_ShowDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedStandardPartsFound_ShowDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedStandardPartsFound_VerificationText() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedStandardPartsFound_VerificationText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures_CommandButtons_Delete() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_Delete", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures_CommandButtons_Ok() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_Ok", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures_CommandButtons_UnmarkFeatures() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_UnmarkFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures_CommandButtons_WriteFeatures() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_WriteFeatures", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures_Content_1() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.Content_1", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures_Content_2() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.Content_2", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures_Content_UnmarkedRMEASFeature() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.Content_UnmarkedRMEASFeature", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures_ExpandedInfo() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.ExpandedInfo", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures_HideDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.HideDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures_MainInstruction() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.MainInstruction", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures_ShowDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.ShowDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures_VerificationText() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.VerificationText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UpdateInspectionFilesComment_CommandButtonFirst() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UpdateInspectionFilesComment.CommandButtonFirst", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UpdateInspectionFilesComment_Content() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UpdateInspectionFilesComment.Content", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UpdateInspectionFilesComment_ExpandedInfo() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UpdateInspectionFilesComment.ExpandedInfo", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UpdateInspectionFilesComment_FooterText() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UpdateInspectionFilesComment.FooterText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UpdateInspectionFilesComment_HideDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UpdateInspectionFilesComment.HideDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UpdateInspectionFilesComment_MainInstruction() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UpdateInspectionFilesComment.MainInstruction", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UpdateInspectionFilesComment_ShowDetails() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UpdateInspectionFilesComment.ShowDetails", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TaskDialog_UpdateInspectionFilesComment_VerificationText() As String
        Get
            Return ResourceManager.GetString("TaskDialog_UpdateInspectionFilesComment.VerificationText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Tasterdatei_Filter() As String
        Get
            Return ResourceManager.GetString("Tasterdatei.Filter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Tasterdatei_ToolTip() As String
        Get
            Return ResourceManager.GetString("Tasterdatei.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TasterDialogIstOffen_Caption() As String
        Get
            Return ResourceManager.GetString("TasterDialogIstOffen.Caption", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TasterDialogIstOffen_Message() As String
        Get
            Return ResourceManager.GetString("TasterDialogIstOffen.Message", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TextBlock_LowerTol_Text() As String
        Get
            Return ResourceManager.GetString("TextBlock_LowerTol.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TextBlock_TheseFeaturesDidntExportToIP_Text() As String
        Get
            Return ResourceManager.GetString("TextBlock_TheseFeaturesDidntExportToIP.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TextBlock_TheseFeaturesDidntImportFromCSV_Text() As String
        Get
            Return ResourceManager.GetString("TextBlock_TheseFeaturesDidntImportFromCSV.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TextBlock_UpperTol_Text() As String
        Get
            Return ResourceManager.GetString("TextBlock_UpperTol.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TextBox_TOL_ToolTip() As String
        Get
            Return ResourceManager.GetString("TextBox_TOL.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheApplicationWillNotLaunch() As String
        Get
            Return ResourceManager.GetString("TheApplicationWillNotLaunch", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheAssignedNormteilTypIsNotSupported_ToolTip() As String
        Get
            Return ResourceManager.GetString("TheAssignedNormteilTypIsNotSupported.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TheLicenseIsMissing() As String
        Get
            Return ResourceManager.GetString("TheLicenseIsMissing", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Thickness_Text() As String
        Get
            Return ResourceManager.GetString("Thickness.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToggleButton_BitOnLayerFilter_ToolTip() As String
        Get
            Return ResourceManager.GetString("ToggleButton_BitOnLayerFilter.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToggleButton_CenterlineSchalter_ToolTip() As String
        Get
            Return ResourceManager.GetString("ToggleButton_CenterlineSchalter.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToggleButton_ChangeFeaturesSchalter_ToolTip() As String
        Get
            Return ResourceManager.GetString("ToggleButton_ChangeFeaturesSchalter.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToggleButton_Level4Schalter_ToolTip() As String
        Get
            Return ResourceManager.GetString("ToggleButton_Level4Schalter.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToggleButton_RunoutPointIsZero_ToolTip() As String
        Get
            Return ResourceManager.GetString("ToggleButton_RunoutPointIsZero.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToggleFunktionsmassArt_Header() As String
        Get
            Return ResourceManager.GetString("ToggleFunktionsmassArt.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToolStripButton_PPEinlesen_ToolTipText() As String
        Get
            Return ResourceManager.GetString("ToolStripButton_PPEinlesen.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToolStripButton_ShowNormteile_ToolTipText() As String
        Get
            Return ResourceManager.GetString("ToolStripButton_ShowNormteile.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToolStripMenuItem_Suchlauf1Deaktiviert_Text() As String
        Get
            Return ResourceManager.GetString("ToolStripMenuItem_Suchlauf1Deaktiviert.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToolStripMenuItem_Suchlauf1Deaktiviert_ToolTipText() As String
        Get
            Return ResourceManager.GetString("ToolStripMenuItem_Suchlauf1Deaktiviert.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToolStripMenuItem_Suchlauf1Lochmitte_Text() As String
        Get
            Return ResourceManager.GetString("ToolStripMenuItem_Suchlauf1Lochmitte.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToolStripMenuItem_Suchlauf1Lochmitte_ToolTipText() As String
        Get
            Return ResourceManager.GetString("ToolStripMenuItem_Suchlauf1Lochmitte.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToolStripMenuItem_Suchlauf1Schaftantastung_Text() As String
        Get
            Return ResourceManager.GetString("ToolStripMenuItem_Suchlauf1Schaftantastung.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ToolStripMenuItem_Suchlauf1Schaftantastung_ToolTipText() As String
        Get
            Return ResourceManager.GetString("ToolStripMenuItem_Suchlauf1Schaftantastung.ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TrimmedEdge() As String
        Get
            Return ResourceManager.GetString("TrimmedEdge", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TxtAllFiles_Filter() As String
        Get
            Return ResourceManager.GetString("TxtAllFiles.Filter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Typ_Text() As String
        Get
            Return ResourceManager.GetString("Typ.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UDF() As String
        Get
            Return ResourceManager.GetString("UDF", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UncheckAll_ToolStripMenuItem_Text() As String
        Get
            Return ResourceManager.GetString("UncheckAll_ToolStripMenuItem.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UncheckSelected_ToolStripMenuItem_Text() As String
        Get
            Return ResourceManager.GetString("UncheckSelected_ToolStripMenuItem.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UnDefiniert_Text() As String
        Get
            Return ResourceManager.GetString("UnDefiniert.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Unique_Feature() As String
        Get
            Return ResourceManager.GetString("Unique Feature", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Unsichtbar_ToolStripMenuItem_Text() As String
        Get
            Return ResourceManager.GetString("Unsichtbar_ToolStripMenuItem_Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Unsichtbar_ToolStripMenuItem_ToolTipText() As String
        Get
            Return ResourceManager.GetString("Unsichtbar_ToolStripMenuItem_ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UseGroup_Header_Header() As String
        Get
            Return ResourceManager.GetString("UseGroup_Header.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UseMarkedIndexOrder_Header() As String
        Get
            Return ResourceManager.GetString("UseMarkedIndexOrder.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Vector_Deviation() As String
        Get
            Return ResourceManager.GetString("Vector Deviation", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VektorPointAlignmentIsPresent_ToolTip() As String
        Get
            Return ResourceManager.GetString("VektorPointAlignmentIsPresent.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Verify_Funktionsmasse_ToolTip() As String
        Get
            Return ResourceManager.GetString("Verify_Funktionsmasse.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Verify_MarkedFunktionsmasse_Header() As String
        Get
            Return ResourceManager.GetString("Verify_MarkedFunktionsmasse.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Verify_SelectedFunktionsmasse_Header() As String
        Get
            Return ResourceManager.GetString("Verify_SelectedFunktionsmasse.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VerifyMarkedFeatures_Header() As String
        Get
            Return ResourceManager.GetString("VerifyMarkedFeatures.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VerifySelectedFeatures_Header() As String
        Get
            Return ResourceManager.GetString("VerifySelectedFeatures.Header", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VisibleEinAus_NowPCDIsInVisible_ToolTipText() As String
        Get
            Return ResourceManager.GetString("VisibleEinAus_NowPCDIsInVisible_ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VisibleEinAus_NowPCDIsVisible_ToolTipText() As String
        Get
            Return ResourceManager.GetString("VisibleEinAus_NowPCDIsVisible_ToolTipText", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VorhandeneNormteile_Text() As String
        Get
            Return ResourceManager.GetString("VorhandeneNormteile.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Wahr_Text() As String
        Get
            Return ResourceManager.GetString("Wahr.Text", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Width_of_a_Slot() As String
        Get
            Return ResourceManager.GetString("Width of a Slot", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Window_MissingReferenceFeaturesInOPRCommands_Title() As String
        Get
            Return ResourceManager.GetString("Window_MissingReferenceFeaturesInOPRCommands.Title", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WriteCSVFile_ToolTip() As String
        Get
            Return ResourceManager.GetString("WriteCSVFile.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WriteFeature_ToolTip() As String
        Get
            Return ResourceManager.GetString("WriteFeature.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WriteFeatureFlipped_ToolTip() As String
        Get
            Return ResourceManager.GetString("WriteFeatureFlipped.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WriteFeaturesInPOVectorPointsOrder_ToolTip() As String
        Get
            Return ResourceManager.GetString("WriteFeaturesInPOVectorPointsOrder.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WriteFeaturesInPOVectorPointsOrderForAlignmentView_ToolTip() As String
        Get
            Return ResourceManager.GetString("WriteFeaturesInPOVectorPointsOrderForAlignmentView.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WriteFeaturesInPOVectorPointsOrderForFixturingPointView_ToolTip() As String
        Get
            Return ResourceManager.GetString("WriteFeaturesInPOVectorPointsOrderForFixturingPointView.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WritePOVectorPoints_ToolTip() As String
        Get
            Return ResourceManager.GetString("WritePOVectorPoints.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WriteVectorPoint_ToolTip() As String
        Get
            Return ResourceManager.GetString("WriteVectorPoint.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property WriteVectorPointFlipped_ToolTip() As String
        Get
            Return ResourceManager.GetString("WriteVectorPointFlipped.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property X_Coordinate_ToolTip() As String
        Get
            Return ResourceManager.GetString("X_Coordinate.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property XmlFilterFiles_Filter() As String
        Get
            Return ResourceManager.GetString("XmlFilterFiles.Filter", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Y_Coordinate_ToolTip() As String
        Get
            Return ResourceManager.GetString("Y_Coordinate.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Z_Coordinate_ToolTip() As String
        Get
            Return ResourceManager.GetString("Z_Coordinate.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ZeigeESFs_ToolTip() As String
        Get
            Return ResourceManager.GetString("ZeigeESFs.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ZeigeLayerbitFilter_ToolTip() As String
        Get
            Return ResourceManager.GetString("ZeigeLayerbitFilter.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ZeigeMessprogramm_ToolTip() As String
        Get
            Return ResourceManager.GetString("ZeigeMessprogramm.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ZeigeNormteile_ToolTip() As String
        Get
            Return ResourceManager.GetString("ZeigeNormteile.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ZeigeProductStructure_ToolTip() As String
        Get
            Return ResourceManager.GetString("ZeigeProductStructure.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ZeigeSchnittebenen_ToolTip() As String
        Get
            Return ResourceManager.GetString("ZeigeSchnittebenen.ToolTip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ZeigeSortedLists_ToolTip() As String
        Get
            Return ResourceManager.GetString("ZeigeSortedLists.ToolTip", resourceCulture)
        End Get
    End Property

End Class
End Namespace
