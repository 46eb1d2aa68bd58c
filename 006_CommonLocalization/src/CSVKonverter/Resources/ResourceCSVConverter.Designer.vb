Namespace CSVKonverter.Resources

    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Public Class ResourceCSVConverter

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend Sub New()
            MyBase.New
        End Sub

        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Common.Localization.ResourceCSVConverter", GetType(ResourceCSVConverter).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Public Shared ReadOnly Property _2_Door_Convertible() As String
            Get
                Return ResourceManager.GetString("2 Door Convertible", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property _2_Door_Coupe() As String
            Get
                Return ResourceManager.GetString("2 Door Coupe", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property _2_Door_Van() As String
            Get
                Return ResourceManager.GetString("2 Door Van", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property _3_Door_Saloon() As String
            Get
                Return ResourceManager.GetString("3 Door Saloon", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property _4_Door_Coupe() As String
            Get
                Return ResourceManager.GetString("4 Door Coupe", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property _4_Door_Estade() As String
            Get
                Return ResourceManager.GetString("4 Door Estade", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property _4_Door_Saloon() As String
            Get
                Return ResourceManager.GetString("4 Door Saloon", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property _5_Door_Saloon() As String
            Get
                Return ResourceManager.GetString("5 Door Saloon", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property _SET() As String
            Get
                Return ResourceManager.GetString("SET", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AbgleichESFMitCAD_ToolTip() As String
            Get
                Return ResourceManager.GetString("AbgleichESFMitCAD.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ActiveFilter_Content() As String
            Get
                Return ResourceManager.GetString("ActiveFilter.Content", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_AddingWorkplanes() As String
            Get
                Return ResourceManager.GetString("Activity_AddingWorkplanes", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_AnalyzingCommands() As String
            Get
                Return ResourceManager.GetString("Activity_AnalyzingCommands", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_AnalyzingSupportedFeaturesAndOperations() As String
            Get
                Return ResourceManager.GetString("Activity_AnalyzingSupportedFeaturesAndOperations", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_AnalyzingTheArmAssignment() As String
            Get
                Return ResourceManager.GetString("Activity_AnalyzingTheArmAssignment", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_AnsichtAnzeigen() As String
            Get
                Return ResourceManager.GetString("Activity_AnsichtAnzeigen", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_AssigningFeaturesToTheOperations() As String
            Get
                Return ResourceManager.GetString("Activity_AssigningFeaturesToTheOperations", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_AssigningMSTStatements() As String
            Get
                Return ResourceManager.GetString("Activity_AssigningMSTStatements", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_AssigningTGAndTOLStatements() As String
            Get
                Return ResourceManager.GetString("Activity_AssigningTGAndTOLStatements", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_AssigningTXTStatements() As String
            Get
                Return ResourceManager.GetString("Activity_AssigningTXTStatements", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_Auf() As String
            Get
                Return ResourceManager.GetString("Activity_Auf", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_AutoInsertMovesFromCSVConverter() As String
            Get
                Return ResourceManager.GetString("Activity_AutoInsertMovesFromCSVConverter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_Close() As String
            Get
                Return ResourceManager.GetString("Activity_Close", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ComparingCSVListWithPPFor() As String
            Get
                Return ResourceManager.GetString("Activity_ComparingCSVListWithPPFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_CreateListWithMirroredFeatures() As String
            Get
                Return ResourceManager.GetString("Activity_CreateListWithMirroredFeatures", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_CreateNewMeasurementRoutine() As String
            Get
                Return ResourceManager.GetString("Activity_CreateNewMeasurementRoutine", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_CreatingTheExecutionOrderedList() As String
            Get
                Return ResourceManager.GetString("Activity_CreatingTheExecutionOrderedList", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_CreatingTheWrappedCommands() As String
            Get
                Return ResourceManager.GetString("Activity_CreatingTheWrappedCommands", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_DeleteAnweisungenFür() As String
            Get
                Return ResourceManager.GetString("Activity_DeleteAnweisungenFür", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_DeletingGroups() As String
            Get
                Return ResourceManager.GetString("Activity_DeletingGroups", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_DeletingStructurLabels() As String
            Get
                Return ResourceManager.GetString("Activity_DeletingStructurLabels", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_DerVorgangWurdeBeendet() As String
            Get
                Return ResourceManager.GetString("Activity_DerVorgangWurdeBeendet", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_EinlesenBereich() As String
            Get
                Return ResourceManager.GetString("Activity_EinlesenBereich", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_EinlesenDerDefaultParameter() As String
            Get
                Return ResourceManager.GetString("Activity_EinlesenDerDefaultParameter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ErstelleListeMitElementenZumVergleich() As String
            Get
                Return ResourceManager.GetString("Activity_ErstelleListeMitElementenZumVergleich", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ErstelleListMitAnweisungenZumLöschen() As String
            Get
                Return ResourceManager.GetString("Activity_ErstelleListMitAnweisungenZumLöschen", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ErstellenDerAnsicht() As String
            Get
                Return ResourceManager.GetString("Activity_ErstellenDerAnsicht", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ErstelleXYZDateien() As String
            Get
                Return ResourceManager.GetString("Activity_ErstelleXYZDateien", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ESFMatchCAD() As String
            Get
                Return ResourceManager.GetString("Activity_ESFMatchCAD", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ExamineVectorPointFor() As String
            Get
                Return ResourceManager.GetString("Activity_ExamineVectorPointFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ExpandingGroup() As String
            Get
                Return ResourceManager.GetString("Activity_ExpandingGroup", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ExportMeasurementRoutineToNORDEVIKIppDMSFile() As String
            Get
                Return ResourceManager.GetString("Activity_ExportMeasurementRoutineToNORDEVIKIppDMSFile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ExportMeasurementRoutineToNORDEVIKIppFile() As String
            Get
                Return ResourceManager.GetString("Activity_ExportMeasurementRoutineToNORDEVIKIppFile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ExportToCSVFile() As String
            Get
                Return ResourceManager.GetString("Activity_ExportToCSVFile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ImportNORDEVIKIppFileFromComment() As String
            Get
                Return ResourceManager.GetString("Activity_ImportNORDEVIKIppFileFromComment", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ImportNORDEVIKIppFileWithMeasurementResults() As String
            Get
                Return ResourceManager.GetString("Activity_ImportNORDEVIKIppFileWithMeasurementResults", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ImportingXMLCommands() As String
            Get
                Return ResourceManager.GetString("Activity_ImportingXMLCommands", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_LeseLizens() As String
            Get
                Return ResourceManager.GetString("Activity_LeseLizens", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_LeseMessprogramme() As String
            Get
                Return ResourceManager.GetString("Activity_LeseMessprogramme", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_MapFeatureFor() As String
            Get
                Return ResourceManager.GetString("Activity_MapFeatureFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_MirrorAllCSVFeatures() As String
            Get
                Return ResourceManager.GetString("Activity_MirrorAllCSVFeatures", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_MirroringFeaturesAndOPR() As String
            Get
                Return ResourceManager.GetString("Activity_MirroringFeaturesAndOPR", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_Of() As String
            Get
                Return ResourceManager.GetString("Activity_Of", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_OperationWasCancelled() As String
            Get
                Return ResourceManager.GetString("Activity_OperationWasCancelled", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_Process() As String
            Get
                Return ResourceManager.GetString("Activity_Process", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ProcessingTOLStatements() As String
            Get
                Return ResourceManager.GetString("Activity_ProcessingTOLStatements", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ReadingCSVFeature() As String
            Get
                Return ResourceManager.GetString("Activity_ReadingCSVFeature", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ReadingFunktionsmasskatalog() As String
            Get
                Return ResourceManager.GetString("Activity_ReadingFunktionsmasskatalog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ReadingLicense() As String
            Get
                Return ResourceManager.GetString("Activity_ReadingLicense", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_Ready() As String
            Get
                Return ResourceManager.GetString("Activity_Ready", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_RemoveEndGroupCommandFor() As String
            Get
                Return ResourceManager.GetString("Activity_RemoveEndGroupCommandFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_RemoveStartGroupCommandFor() As String
            Get
                Return ResourceManager.GetString("Activity_RemoveStartGroupCommandFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ReplacingVectorPointFor() As String
            Get
                Return ResourceManager.GetString("Activity_ReplacingVectorPointFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_SearchingForGroups() As String
            Get
                Return ResourceManager.GetString("Activity_SearchingForGroups", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_SearchingPPForVectorPoint() As String
            Get
                Return ResourceManager.GetString("Activity_SearchingPPForVectorPoint", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_SectionCutPlaneFor() As String
            Get
                Return ResourceManager.GetString("Activity_SectionCutPlaneFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_SortingFeaturesAndOPRBySets() As String
            Get
                Return ResourceManager.GetString("Activity_SortingFeaturesAndOPRBySets", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_SortingFeaturesAndOPRInExecutionOrder() As String
            Get
                Return ResourceManager.GetString("Activity_SortingFeaturesAndOPRInExecutionOrder", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_SortingFeaturesInsideOfOperations() As String
            Get
                Return ResourceManager.GetString("Activity_SortingFeaturesInsideOfOperations", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_SucheAngehängteMessprogramme() As String
            Get
                Return ResourceManager.GetString("Activity_SucheAngehängteMessprogramme", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_SucheKandidatenZumLöschen() As String
            Get
                Return ResourceManager.GetString("Activity_SucheKandidatenZumLöschen", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_Thread() As String
            Get
                Return ResourceManager.GetString("Activity_Thread", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_Threads() As String
            Get
                Return ResourceManager.GetString("Activity_Threads", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_ÜberprüfeFunktionsmasse() As String
            Get
                Return ResourceManager.GetString("Activity_ÜberprüfeFunktionsmasse", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_UnterstützteElementeSuchen() As String
            Get
                Return ResourceManager.GetString("Activity_UnterstützteElementeSuchen", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_UpdateESFFromCAD() As String
            Get
                Return ResourceManager.GetString("Activity_UpdateESFFromCAD", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_UpdatingPPWithMappedFeaturesFor() As String
            Get
                Return ResourceManager.GetString("Activity_UpdatingPPWithMappedFeaturesFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_UpdatingThePartProgram() As String
            Get
                Return ResourceManager.GetString("Activity_UpdatingThePartProgram", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_VerifiyingIfFeatureExistsInPP() As String
            Get
                Return ResourceManager.GetString("Activity_VerifiyingIfFeatureExistsInPP", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_VerifiyingIfFeatureOrOPRWereModified() As String
            Get
                Return ResourceManager.GetString("Activity_VerifiyingIfFeatureOrOPRWereModified", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_VerifiyingThatDISTStatementsAreComplete() As String
            Get
                Return ResourceManager.GetString("Activity_VerifiyingThatDISTStatementsAreComplete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_VerifiyingThatFeaturesAndOperationsExistsOnlyOnce() As String
            Get
                Return ResourceManager.GetString("Activity_VerifiyingThatFeaturesAndOperationsExistsOnlyOnce", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_VerifiyingThatMSTStatementsAreComplete() As String
            Get
                Return ResourceManager.GetString("Activity_VerifiyingThatMSTStatementsAreComplete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_VerifiyingThatOPRStatementsAreComplete() As String
            Get
                Return ResourceManager.GetString("Activity_VerifiyingThatOPRStatementsAreComplete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_VerifiyingThatStandardPartArePresent() As String
            Get
                Return ResourceManager.GetString("Activity_VerifiyingThatStandardPartArePresent", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_VerifiyingTheExistenceOfFeaturesThatAreMarkedToMirror() As String
            Get
                Return ResourceManager.GetString("Activity_VerifiyingTheExistenceOfFeaturesThatAreMarkedToMirror", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_VerifyIfFeaturesAndOperationsExistsOnlyOnce() As String
            Get
                Return ResourceManager.GetString("Activity_VerifyIfFeaturesAndOperationsExistsOnlyOnce", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_VerifyIfFeatureVectorIsFlipped() As String
            Get
                Return ResourceManager.GetString("Activity_VerifyIfFeatureVectorIsFlipped", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_VerifyThatAllMSTStatementsAreDefinedCompletely() As String
            Get
                Return ResourceManager.GetString("Activity_VerifyThatAllMSTStatementsAreDefinedCompletely", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_VerifyThatAllOperationsAreDefinedCompletely() As String
            Get
                Return ResourceManager.GetString("Activity_VerifyThatAllOperationsAreDefinedCompletely", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_WritingAutomationCommandsFor() As String
            Get
                Return ResourceManager.GetString("Activity_WritingAutomationCommandsFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_WritingFunktionsmassFor() As String
            Get
                Return ResourceManager.GetString("Activity_WritingFunktionsmassFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_WritingGroupCommandsFor() As String
            Get
                Return ResourceManager.GetString("Activity_WritingGroupCommandsFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_WritingVectorPointFor() As String
            Get
                Return ResourceManager.GetString("Activity_WritingVectorPointFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Activity_WritingXMLCommandsFor() As String
            Get
                Return ResourceManager.GetString("Activity_WritingXMLCommandsFor", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AddNewStandardPart_Title() As String
            Get
                Return ResourceManager.GetString("AddNewStandardPart.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AktualisiereESFMitCAD_ToolTip() As String
            Get
                Return ResourceManager.GetString("AktualisiereESFMitCAD.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AlignmentIsPresent_ToolTip() As String
            Get
                Return ResourceManager.GetString("AlignmentIsPresent.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AlignmentIsPresentPartially_ToolTip() As String
            Get
                Return ResourceManager.GetString("AlignmentIsPresentPartially.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property All_Body_Types() As String
            Get
                Return ResourceManager.GetString("All Body Types", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property All_Estades() As String
            Get
                Return ResourceManager.GetString("All Estades", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property All_Saloons() As String
            Get
                Return ResourceManager.GetString("All Saloons", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ANG() As String
            Get
                Return ResourceManager.GetString("ANG", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Anzahl_Text() As String
            Get
                Return ResourceManager.GetString("Anzahl.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AnzeigemodusKommentare_ToolTip() As String
            Get
                Return ResourceManager.GetString("AnzeigemodusKommentare.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AnzeigenDerAngehängtenMessprogramme_ToolTip() As String
            Get
                Return ResourceManager.GetString("AnzeigenDerAngehängtenMessprogramme.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ApplicationIsRunningAlready_Caption() As String
            Get
                Return ResourceManager.GetString("ApplicationIsRunningAlready.Caption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ApplicationIsRunningAlready_Message() As String
            Get
                Return ResourceManager.GetString("ApplicationIsRunningAlready.Message", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AusrichtungenIterations_ToolTip() As String
            Get
                Return ResourceManager.GetString("AusrichtungenIterations.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AusrichtungenNumberOfReferencedFeatures_ToolTip() As String
            Get
                Return ResourceManager.GetString("AusrichtungenNumberOfReferencedFeatures.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AusrichtungenTerminatingConditions_ToolTip() As String
            Get
                Return ResourceManager.GetString("AusrichtungenTerminatingConditions.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AusrichtungenTypeOfAlignment_ToolTip() As String
            Get
                Return ResourceManager.GetString("AusrichtungenTypeOfAlignment.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AuswahlPCDElement_Title() As String
            Get
                Return ResourceManager.GetString("AuswahlPCDElement.Title", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property BenötigteNormteile_Text() As String
            Get
                Return ResourceManager.GetString("BenötigteNormteile.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property IXVIVANLicenseIsMissing_Caption() As String
            Get
                Return ResourceManager.GetString("IXVIVANLicenseIsMissing.Caption", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property IXVIVANLicenseIsMissing_Message() As String
            Get
                Return ResourceManager.GetString("IXVIVANLicenseIsMissing.Message", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property BodyConstruction() As String
            Get
                Return ResourceManager.GetString("BodyConstruction", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property BPT() As String
            Get
                Return ResourceManager.GetString("BPT", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property btn_Cancel_Text() As String
            Get
                Return ResourceManager.GetString("btn_Cancel.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property btn_Cancel_ToolTipText() As String
            Get
                Return ResourceManager.GetString("btn_Cancel.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property btn_Close_Text() As String
            Get
                Return ResourceManager.GetString("btn_Close.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property btn_CreateIP_Text() As String
            Get
                Return ResourceManager.GetString("btn_CreateIP.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property btn_CreateIP_ToolTipText() As String
            Get
                Return ResourceManager.GetString("btn_CreateIP.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property btn_CreatePP_Text() As String
            Get
                Return ResourceManager.GetString("btn_CreatePP.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property btn_CreatePP_ToolTipText() As String
            Get
                Return ResourceManager.GetString("btn_CreatePP.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Btn_Expand_CollpseForm_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Btn_Expand_CollpseForm_ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Btn_Expand_ExpandForm_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Btn_Expand_ExpandForm_ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property btn_Ok_Text() As String
            Get
                Return ResourceManager.GetString("btn_Ok.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property btn_PrintList_Text() As String
            Get
                Return ResourceManager.GetString("btn_PrintList.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property btn_SearchFor_Ok_Text() As String
            Get
                Return ResourceManager.GetString("btn_SearchFor_Ok_Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property btn_SearchFor_Ok_ToolTipText() As String
            Get
                Return ResourceManager.GetString("btn_SearchFor_Ok_ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_AddGroupCommands_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_AddGroupCommands.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_AlleVorhandenFilterImFilterOrdnerEntfernen_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_AlleVorhandenFilterImFilterOrdnerEntfernen.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_AssignIPDFile_Text() As String
            Get
                Return ResourceManager.GetString("Button_AssignIPDFile.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_AutoMappenFeatureByCoordinates_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Button_AutoMappenFeatureByCoordinates.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_AutomationImportToPCD_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_AutomationImportToPCD.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_ChangeManagerUpdate_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_ChangeManagerUpdate.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_ChangeManagerVerify_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_ChangeManagerVerify.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_ClearAllFilters_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_ClearAllFilters.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_Close_Content() As String
            Get
                Return ResourceManager.GetString("Button_Close.Content", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_CollapseAllGroupCommands_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_CollapseAllGroupCommands.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_CollapseGroups_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Button_CollapseGroups.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_CreateGroups_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Button_CreateGroups.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_CSVDateiEinlesen_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_CSVDateiEinlesen.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_CSVElementeÜberprüfen_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_CSVElementeÜberprüfen.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_DeleteAllGroupCommands_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_DeleteAllGroupCommands.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_DeleteGroups_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Button_DeleteGroups.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_Drucken_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_Drucken.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_ExpandAllGroupCommands_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_ExpandAllGroupCommands.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_ExpandGroups_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Button_ExpandGroups.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_F9_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_F9.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_FilterAlleEnfernen_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_FilterAlleEnfernen.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_FilterApply_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_FilterApply.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_FilterAusDateiLaden_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_FilterAusDateiLaden.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_FilterBedingungEntfernen_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_FilterBedingungEntfernen.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_FilterGruppeMitStatementsEntfernen_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_FilterGruppeMitStatementsEntfernen.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_FilterGruppeMitStatementsHinzufügen_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_FilterGruppeMitStatementsHinzufügen.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_FilterOpenFolder_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_FilterOpenFolder.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_FilterSpeichern_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_FilterSpeichern.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_FilterStatementHinzufügen_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_FilterStatementHinzufügen.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_HealPP_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Button_HealPP.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_ImportWithoutIPDFile_Text() As String
            Get
                Return ResourceManager.GetString("Button_ImportWithoutIPDFile.Text", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_NormteilBearbeiten_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_NormteilBearbeiten.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_NormteileLaden_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_NormteileLaden.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_NormteilEntfernen_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_NormteilEntfernen.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_NormteileSpeichern_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_NormteileSpeichern.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_NormteileSpeichernAlsStandard_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_NormteileSpeichernAlsStandard.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_NormteilHinzufügen_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_NormteilHinzufügen.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_PCDConnect_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_PCDConnect.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_PCDVisible_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_PCDVisible.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_PCDVisible_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Button_PCDVisible.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_PrintList_Content() As String
            Get
                Return ResourceManager.GetString("Button_PrintList.Content", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_SelectByLikeOperator_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_SelectByLikeOperator.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_SelectByLikeOperator_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Button_SelectByLikeOperator.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_SelectStandardPart_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_SelectStandardPart.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_ShowErrorWarningMessageFeatureOnFeaturesPane_ToolTip() As String
            Get
                Return ResourceManager.GetString("Button_ShowErrorWarningMessageFeatureOnFeaturesPane.ToolTip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_StandardPart_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Button_StandardPart.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_ÜberprüfenAller_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Button_ÜberprüfenAller.ToolTipText", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Button_UpdatePPWithMappedFeatures_ToolTipText() As String
            Get
                Return ResourceManager.GetString("Button_UpdatePPWithMappedFeatures.ToolTipText", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
