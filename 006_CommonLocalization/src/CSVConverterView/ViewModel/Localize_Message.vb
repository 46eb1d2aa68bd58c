' Gathers the localized progress, error, question and dialog texts of the CSV converter view into
' one object whose properties the rest of the program reads. The constructor copies each text from
' the ResourceCSVConverter resource class into a backing field, so those properties return the
' values fetched when the instance was created. A smaller group of properties near the end reads
' ResourceCSVConverter on every access instead. No property formats, joins or translates anything:
' each hands back the resource text as obtained. All properties are read-only except
' VerifyThatDISTStatementsAreComplete, which callers can also assign.
Imports Common.Localization.CSVKonverter.Resources

Namespace CSVConverterView.ViewModel
''' <summary>
''' Holds no logic beyond storage. An instance is filled by its constructor and afterwards only
''' read. The exceptions are the one settable property and the Protected fields, which a derived
''' class may overwrite because they are not declared ReadOnly.
''' </summary>
Public Class Localize_Message
    ''' <summary>
    ''' Assigns every field-backed text in one pass. Each assignment is independent of the others,
    ''' so their order carries no meaning. Until this body runs, each String field holds Nothing,
    ''' the Visual Basic default. Nothing here re-reads the resources later, so an existing instance
    ''' keeps the old text if the resource class later returns something different; only a new
    ''' instance picks that up.
    ''' </summary>
    Public Sub New()

        ' Message_Of and the later Activity_Of come from two different resource keys. They can
        ' therefore carry different wording even though both names end in Of.
        _Message_Of = ResourceCSVConverter.Message_Of
        _Activity_WritingAutomationCommandsFor = ResourceCSVConverter.Activity_WritingAutomationCommandsFor
        _Activity_WritingVectorPointFor = ResourceCSVConverter.Activity_WritingVectorPointFor
        ' The field is named WritingSectionCutPlaneFor while the key is
        ' Activity_SectionCutPlaneFor, without Writing. The compiler only checks that the key
        ' exists, not that it matches the field, so renaming either side must keep this pairing by
        ' hand.
        _Activity_WritingSectionCutPlaneFor = ResourceCSVConverter.Activity_SectionCutPlaneFor
        _Activity_CreateNewMeasurementRoutine = ResourceCSVConverter.Activity_CreateNewMeasurementRoutine
        ' Several keys, such as Activity_EinlesenDerDefaultParameter and
        ' Activity_ErstellenDerAnsicht, keep German words in the identifier. The identifier is
        ' only a lookup name and says nothing about which language the returned text is in.
        _Activity_EinlesenDerDefaultParameter = ResourceCSVConverter.Activity_EinlesenDerDefaultParameter
        _Activity_MapFeatureFor = ResourceCSVConverter.Activity_MapFeatureFor
        _Activity_UpdatingPPWithMappedFeaturesFor = ResourceCSVConverter.Activity_UpdatingPPWithMappedFeaturesFor
        _Activity_SearchingPPForVectorPoint = ResourceCSVConverter.Activity_SearchingPPForVectorPoint
        _Activity_ReplacingVectorPointFor = ResourceCSVConverter.Activity_ReplacingVectorPointFor
        _Activity_ExamineVectorPointFor = ResourceCSVConverter.Activity_ExamineVectorPointFor
        _Activity_MirrorAllCSVFeatures = ResourceCSVConverter.Activity_MirrorAllCSVFeatures
        _Activity_CreateListWithMirroredFeatures = ResourceCSVConverter.Activity_CreateListWithMirroredFeatures
        _Activity_ErstellenDerAnsicht = ResourceCSVConverter.Activity_ErstellenDerAnsicht

        _Activity_CreatingTheWrappedCommands = ResourceCSVConverter.Activity_CreatingTheWrappedCommands

        _Activity_SearchingForGroups = ResourceCSVConverter.Activity_SearchingForGroups
        ' From here through RemoveStartGroupCommandFor, the fields drop the Activity_ prefix that
        ' their keys carry. The public properties follow the field names, so code reading
        ' AddingWorkplanes or ExpandingGroup is still getting an Activity_ text.
        _AddingWorkplanes = ResourceCSVConverter.Activity_AddingWorkplanes
        _ExpandingGroup = ResourceCSVConverter.Activity_ExpandingGroup
        _DeletingGroups = ResourceCSVConverter.Activity_DeletingGroups
        _RemoveEndGroupCommandFor = ResourceCSVConverter.Activity_RemoveEndGroupCommandFor
        _RemoveStartGroupCommandFor = ResourceCSVConverter.Activity_RemoveStartGroupCommandFor
        ' This one keeps the Activity_ prefix on both sides, unlike its neighbours in the group
        ' block.
        _Activity_WritingGroupCommandsFor = ResourceCSVConverter.Activity_WritingGroupCommandsFor

        _Activity_ComparingCSVListWithPPFor = ResourceCSVConverter.Activity_ComparingCSVListWithPPFor
        _Activity_VerifyIfFeatureVectorIsFlipped = ResourceCSVConverter.Activity_VerifyIfFeatureVectorIsFlipped
        ' Activity_Auf, Activity_Thread and Activity_Threads are short fragments stored on their
        ' own. Thread and Threads come from separate keys and no choice between them is made here,
        ' so the caller decides which one to show and how to combine it.
        _Activity_Auf = ResourceCSVConverter.Activity_Auf
        _Activity_Thread = ResourceCSVConverter.Activity_Thread
        _Activity_Threads = ResourceCSVConverter.Activity_Threads
        _Activity_VerifyIfFeaturesAndOperationsExistsOnlyOnce = ResourceCSVConverter.Activity_VerifyIfFeaturesAndOperationsExistsOnlyOnce
        _Activity_VerifyThatAllOperationsAreDefinedCompletely = ResourceCSVConverter.Activity_VerifyThatAllOperationsAreDefinedCompletely
        _Activity_VerifyThatAllMSTStatementsAreDefinedCompletely = ResourceCSVConverter.Activity_VerifyThatAllMSTStatementsAreDefinedCompletely


        ' Reading_Funktionsmasskatalog and Einlesen_Bereich take their texts from keys that start
        ' with Activity_, which the field names omit. Search by key rather than by property name
        ' when tracing where a text comes from.
        _Reading_Funktionsmasskatalog = ResourceCSVConverter.Activity_ReadingFunktionsmasskatalog
        _Einlesen_Bereich = ResourceCSVConverter.Activity_EinlesenBereich
        _Writing_FunktionsmassFor = ResourceCSVConverter.Activity_WritingFunktionsmassFor
        ' Ready and Activity_Ready, assigned further down, are both filled from the key
        ' Activity_Ready. The two properties therefore return the same string unless a derived
        ' class overwrites the Protected _Ready. Changing the resource changes both.
        _Ready = ResourceCSVConverter.Activity_Ready
        _ReadingLicense = ResourceCSVConverter.Activity_ReadingLicense
        ' ExportInCSVDatei is filled from Activity_ExportToCSVFile. The German-looking property
        ' name and the English key refer to one and the same text.
        _ExportInCSVDatei = ResourceCSVConverter.Activity_ExportToCSVFile
        _Updating_ThePartProgram = ResourceCSVConverter.Activity_UpdatingThePartProgram
        ' The two Fehler texts are read from keys without the Activity_ prefix, unlike the status
        ' texts around them.
        _Fehler_BeimEinlesenDesMessprogramms = ResourceCSVConverter.Fehler_BeimEinlesenDesMessprogramms
        _Fehler_DerVorgangWirdAbgebrochen = ResourceCSVConverter.Fehler_DerVorgangWirdAbgebrochen
        _Analyzing_Commands = ResourceCSVConverter.Activity_AnalyzingCommands

        _Activity_ÜberprüfeFunktionsmasse = ResourceCSVConverter.Activity_ÜberprüfeFunktionsmasse
        _Activity_SucheAngehängteMessprogramme = ResourceCSVConverter.Activity_SucheAngehängteMessprogramme
        _Activity_LeseMessprogramme = ResourceCSVConverter.Activity_LeseMessprogramme
        _Activity_ErstelleListeMitElementenZumVergleich = ResourceCSVConverter.Activity_ErstelleListeMitElementenZumVergleich
        ' Activity_LeseLizens and ReadingLicense (from Activity_ReadingLicense) come from
        ' different keys. They are two independent texts despite the similar meaning of their
        ' names.
        _Activity_LeseLizens = ResourceCSVConverter.Activity_LeseLizens
        _Activity_ESFMatchCAD = ResourceCSVConverter.Activity_ESFMatchCAD
        _Activity_UpdateESFFromCAD = ResourceCSVConverter.Activity_UpdateESFFromCAD
        ' Each import and export text in these lines has its own key. This includes separate keys
        ' for the plain file export and the DMS file export, so editing one wording does not
        ' affect the others.
        _Activity_ImportNORDEVIKIppFileFromComment = ResourceCSVConverter.Activity_ImportNORDEVIKIppFileFromComment
        _Activity_ImportNORDEVIKIppFileWithMeasurementResults = ResourceCSVConverter.Activity_ImportNORDEVIKIppFileWithMeasurementResults
        _Activity_ExportMeasurementRoutineToNORDEVIKIppFile = ResourceCSVConverter.Activity_ExportMeasurementRoutineToNORDEVIKIppFile
        _Activity_ExportMeasurementRoutineToNORDEVIKIppDMSFile = ResourceCSVConverter.Activity_ExportMeasurementRoutineToNORDEVIKIppDMSFile

        _Activity_Of = ResourceCSVConverter.Activity_Of
        _Activity_SucheKandidatenZumLöschen = ResourceCSVConverter.Activity_SucheKandidatenZumLöschen
        _Activity_DerVorgangWurdeBeendet = ResourceCSVConverter.Activity_DerVorgangWurdeBeendet

        ' Activity_Read is filled from Activity_ReadingCSVFeature. The short property name hides
        ' which key it uses, so check the key before reusing this property for a different kind of
        ' read.
        _Activity_Read = ResourceCSVConverter.Activity_ReadingCSVFeature
        _Activity_Process = ResourceCSVConverter.Activity_Process
        _Activity_Close = ResourceCSVConverter.Activity_Close

        _Activity_UnterstützteElementeSuchen = ResourceCSVConverter.Activity_UnterstützteElementeSuchen
        _Activity_ErstelleListMitAnweisungenZumLöschen = ResourceCSVConverter.Activity_ErstelleListMitAnweisungenZumLöschen
        _Activity_DeleteAnweisungenFür = ResourceCSVConverter.Activity_DeleteAnweisungenFür

        _Activity_AnsichtAnzeigen = ResourceCSVConverter.Activity_AnsichtAnzeigen

        _Activity_SortingFeaturesAndOPRInExecutionOrder = ResourceCSVConverter.Activity_SortingFeaturesAndOPRInExecutionOrder

        ' These keys begin with Message_, but the fields and properties begin with Messagbox_. The
        ' IXVIVANIpp pair below uses Messagbox_ keys, so the key prefixes are not uniform across
        ' the export texts.
        _Messagbox_SuccessfullyExportedToXYZ_Message = ResourceCSVConverter.Message_SuccessfullyExportedToXYZ_Message
        _Messagbox_SuccessfullyExportedToXYZ_Caption = ResourceCSVConverter.Message_SuccessfullyExportedToXYZ_Caption

        _Messagbox_SuccessfullyExportedToIXVIVANIpp_Message = ResourceCSVConverter.Messagbox_SuccessfullyExportedToIXVIVANIpp_Message
        _Messagbox_SuccessfullyExportedToIXVIVANIpp_Caption = ResourceCSVConverter.Messagbox_SuccessfullyExportedToIXVIVANIpp_Caption

        _Messagbox_SuccessfullyExportedToCoreView_Message = ResourceCSVConverter.Message_SuccessfullyExportedToCoreView_Message
        _Messagbox_SuccessfullyExportedToCoreView_Caption = ResourceCSVConverter.Message_SuccessfullyExportedToCoreView_Caption

        _Messagbox_SuccessfullyExportedToIP_Message = ResourceCSVConverter.Message_SuccessfullyExportedToIP_Message
        _Messagbox_SuccessfullyExportedToIP_Caption = ResourceCSVConverter.Message_SuccessfullyExportedToIP_Caption

        ' The key carries a _Message suffix that the field and property drop. No matching caption
        ' text for this message exists in the class.
        _Messagbox_FeatureWithPOPointIsAlreadyPresentInMR = ResourceCSVConverter.Messagbox_FeatureWithPOPointIsAlreadyPresentInMR_Message

        ' The AddLeftFeatures texts are five separate pieces: one caption and four message parts.
        ' This class only stores the pieces; any joining into a final message is done by the code
        ' that shows it.
        _Messagbox_AddLeftFeatures_Caption = ResourceCSVConverter.Messagbox_AddLeftFeatures_Caption
        _Messagbox_AddLeftFeatures_Message_LeftFeaturesFound = ResourceCSVConverter.Messagbox_AddLeftFeatures_Message_LeftFeaturesFound
        _Messagbox_AddLeftFeatures_Message_OperationGetCancelled = ResourceCSVConverter.Messagbox_AddLeftFeatures_Message_OperationGetCancelled
        _Messagbox_AddLeftFeatures_Message_TheFile = ResourceCSVConverter.Messagbox_AddLeftFeatures_Message_TheFile
        _Messagbox_AddLeftFeatures_Message_WithTheLeftFeaturesHasBeenCreated = ResourceCSVConverter.Messagbox_AddLeftFeatures_Message_WithTheLeftFeaturesHasBeenCreated

        _Messagbox_COPCommandIsMissing_Message = ResourceCSVConverter.Messagbox_COPCommandIsMissing_Message
        _Messagbox_COPCommandIsMissing_Caption = ResourceCSVConverter.Messagbox_COPCommandIsMissing_Caption

        ' Like the POPoint message, this one has no caption counterpart here.
        _Messagbox_MissingReferencedFeatureOnOPR_Message = ResourceCSVConverter.Messagbox_MissingReferencedFeatureOnOPR_Message

        ' Unlike the other assignments in the constructor, this one goes through the property
        ' setter rather than a backing field. The setter only stores the value, so the effect is
        ' the same. It also means the text can be replaced by any caller after construction.
        VerifyThatDISTStatementsAreComplete = ResourceCSVConverter.Activity_VerifiyingThatDISTStatementsAreComplete

        ' These error fields, together with the caption, question and auto-insert fields below,
        ' are declared Private ReadOnly. The constructor is therefore the only place they can be
        ' assigned, and moving these lines into another method would not compile.
        _Error_StandardpartIsMissing = ResourceCSVConverter.Error_StandardpartIsMissing
        ' The key says Exists while the field and property say Exist. The mismatch is only in the
        ' identifiers.
        _Error_FeatureExistMoreThanOnce = ResourceCSVConverter.Error_FeatureExistsMoreThanOnce
        _Error_FeatureCannotBeWritten = ResourceCSVConverter.Error_FeatureCannotBeWritten

        _Caption_ErrorDuringImport = ResourceCSVConverter.Caption_ErrorDuringImport
        _Question_DoYouWantToContinue = ResourceCSVConverter.Question_DoYouWantToContinue

        ' The field keeps the key's spelling, Structur, minus the Activity_ prefix. Identifiers
        ' must match exactly when referenced, so use the spelling as it stands.
        _DeletingStructurLabels = ResourceCSVConverter.Activity_DeletingStructurLabels
        _Activity_AutoInsertMovesFromCSVConverter = ResourceCSVConverter.Activity_AutoInsertMovesFromCSVConverter
        ' _Activity_Ready is Private while _Ready is Protected. A derived class can change what
        ' Ready returns but not what Activity_Ready returns, even though both start with the same
        ' text.
        _Activity_Ready = ResourceCSVConverter.Activity_Ready
        _Activity_MirroringFeaturesAndOPR = ResourceCSVConverter.Activity_MirroringFeaturesAndOPR

        ' The key Activity_OperationWasCancelled loses its prefix in the field name. This text is
        ' separate from Messagbox_AddLeftFeatures_Message_OperationGetCancelled and
        ' Fehler_DerVorgangWirdAbgebrochen, which come from their own keys.
        _OperationWasCancelled = ResourceCSVConverter.Activity_OperationWasCancelled
    End Sub

    ''' <summary>
    ''' Private and without DebuggerBrowsable, unlike most fields here. It is visible in the
    ''' debugger next to its property and cannot be changed by a derived class.
    ''' </summary>
    Private _Activity_SortingFeaturesAndOPRInExecutionOrder As String
    Public ReadOnly Property Activity_SortingFeaturesAndOPRInExecutionOrder() As String
        Get
            Return _Activity_SortingFeaturesAndOPRInExecutionOrder
        End Get

    End Property

    Public ReadOnly Property Activity_MirroringFeaturesAndOPR() As String
        Get
            Return _Activity_MirroringFeaturesAndOPR
        End Get

    End Property
    ''' <summary>
    ''' Declared after the property that returns it. Position within the class has no effect on its
    ''' value, which is set only in the constructor.
    ''' </summary>
    Private _Activity_MirroringFeaturesAndOPR As String

    Public ReadOnly Property OperationWasCancelled() As String
        Get
            Return _OperationWasCancelled
        End Get
    End Property
    ''' <summary>
    ''' Private but not ReadOnly, so besides the constructor, other members of this class could also
    ''' assign it.
    ''' </summary>
    Private _OperationWasCancelled As String

    ''' <summary>
    ''' DebuggerBrowsableState.Never hides the field from debugger variable windows, so only the
    ''' Message_Of property shows up there. Fields without the attribute appear twice while
    ''' debugging, once as field and once as property.
    ''' </summary>
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Message_Of As String
    Public ReadOnly Property Message_Of() As String
        Get
            Return _Message_Of
        End Get
    End Property

    ''' <summary>
    ''' Protected and not ReadOnly. A class that inherits from Localize_Message can overwrite this
    ''' text after the constructor ran, and Activity_Read will then return the new value.
    ''' </summary>
    Protected _Activity_Read As String
    Public ReadOnly Property Activity_Read() As String
        Get
            Return _Activity_Read
        End Get
    End Property


    Private _Activity_Ready As String
    Public ReadOnly Property Activity_Ready() As String
        Get
            Return _Activity_Ready
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_Process As String
    Public ReadOnly Property Activity_Process() As String
        Get
            Return _Activity_Process
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_Close As String
    Public ReadOnly Property Activity_Close() As String
        Get
            Return _Activity_Close
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_WritingAutomationCommandsFor As String
    Public ReadOnly Property Activity_WritingAutomationCommandsFor() As String
        Get
            Return _Activity_WritingAutomationCommandsFor
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_WritingVectorPointFor As String
    Public ReadOnly Property Activity_WritingVectorPointFor() As String
        Get
            Return _Activity_WritingVectorPointFor
        End Get
    End Property
    ''' <summary>
    ''' Lacks the DebuggerBrowsable attribute its neighbours carry. This only affects what a
    ''' debugger displays, not the value returned.
    ''' </summary>
    Protected _Activity_WritingSectionCutPlaneFor As String
    Public ReadOnly Property Activity_WritingSectionCutPlaneFor() As String
        Get
            Return _Activity_WritingSectionCutPlaneFor
        End Get
    End Property

    Protected _Activity_CreateNewMeasurementRoutine As String
    Public ReadOnly Property Activity_CreateNewMeasurementRoutine() As String
        Get
            Return _Activity_CreateNewMeasurementRoutine
        End Get
    End Property

    Protected _Activity_EinlesenDerDefaultParameter As String
    Public ReadOnly Property Activity_EinlesenDerDefaultParameter As String
        Get
            Return _Activity_EinlesenDerDefaultParameter
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_MapFeatureFor As String
    Public ReadOnly Property Activity_MapFeatureFor() As String
        Get
            Return _Activity_MapFeatureFor
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_UpdatingPPWithMappedFeaturesFor As String
    Public ReadOnly Property Activity_UpdatingPPWithMappedFeaturesFor() As String
        Get
            Return _Activity_UpdatingPPWithMappedFeaturesFor
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_SearchingPPForVectorPoint As String
    Public ReadOnly Property Activity_SearchingPPForVectorPoint() As String
        Get
            Return _Activity_SearchingPPForVectorPoint
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_ReplacingVectorPointFor As String
    Public ReadOnly Property Activity_ReplacingVectorPointFor() As String
        Get
            Return _Activity_ReplacingVectorPointFor
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_ExamineVectorPointFor As String
    Public ReadOnly Property Activity_ExamineVectorPointFor() As String
        Get
            Return _Activity_ExamineVectorPointFor
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_MirrorAllCSVFeatures As String
    Public ReadOnly Property Activity_MirrorAllCSVFeatures() As String
        Get
            Return _Activity_MirrorAllCSVFeatures
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_CreateListWithMirroredFeatures As String
    Public ReadOnly Property Activity_CreateListWithMirroredFeatures() As String
        Get
            Return _Activity_CreateListWithMirroredFeatures
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_ErstellenDerAnsicht As String
    Public ReadOnly Property Activity_ErstellenDerAnsicht() As String
        Get
            Return _Activity_ErstellenDerAnsicht
        End Get
    End Property
    Protected _Activity_CreatingTheWrappedCommands As String
    Public ReadOnly Property Activity_CreatingTheWrappedCommands() As String
        Get
            Return _Activity_CreatingTheWrappedCommands
        End Get
    End Property
    ''' <summary>
    ''' Declared among the group fields, although the constructor fills it near its end. Declaration
    ''' position is unrelated to when the field is assigned.
    ''' </summary>
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _DeletingStructurLabels As String
    Public ReadOnly Property DeletingStructurLabels() As String
        Get
            Return _DeletingStructurLabels
        End Get
    End Property
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_SearchingForGroups As String
    Public ReadOnly Property Activity_SearchingForGroups() As String
        Get
            Return _Activity_SearchingForGroups
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _ExpandingGroup As String
    Public ReadOnly Property ExpandingGroup() As String
        Get
            Return _ExpandingGroup
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _DeletingGroups As String
    Public ReadOnly Property DeletingGroups() As String
        Get
            Return _DeletingGroups
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _AddingWorkplanes As String
    Public ReadOnly Property AddingWorkplanes() As String
        Get
            Return _AddingWorkplanes
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _RemoveEndGroupCommandFor As String
    ''' <summary>
    ''' RemoveEndGroupCommandFor and RemoveStartGroupCommandFor are two plain strings from two keys.
    ''' Swapping them in the constructor would compile without complaint and show end-group wording
    ''' during start-group removal, so keep each field tied to its own key.
    ''' </summary>
    Public ReadOnly Property RemoveEndGroupCommandFor() As String
        Get
            Return _RemoveEndGroupCommandFor
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _RemoveStartGroupCommandFor As String
    Public ReadOnly Property RemoveStartGroupCommandFor() As String
        Get
            Return _RemoveStartGroupCommandFor
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_WritingGroupCommandsFor As String
    Public ReadOnly Property Activity_WritingGroupCommandsFor() As String
        Get
            Return _Activity_WritingGroupCommandsFor
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_ComparingCSVListWithPPFor As String
    Public ReadOnly Property Activity_ComparingCSVListWithPPFor() As String
        Get
            Return _Activity_ComparingCSVListWithPPFor
        End Get
    End Property

    Protected _Activity_Auf As String
    Public ReadOnly Property Activity_Auf() As String
        Get
            Return _Activity_Auf
        End Get
    End Property

    Protected _Activity_Thread As String
    Public ReadOnly Property Activity_Thread() As String
        Get
            Return _Activity_Thread
        End Get
    End Property

    Protected _Activity_Threads As String
    Public ReadOnly Property Activity_Threads() As String
        Get
            Return _Activity_Threads
        End Get
    End Property

    Protected _Activity_VerifyIfFeatureVectorIsFlipped As String
    Public ReadOnly Property Activity_VerifyIfFeatureVectorIsFlipped() As String
        Get
            Return _Activity_VerifyIfFeatureVectorIsFlipped
        End Get
    End Property

    Protected _Activity_VerifyIfFeaturesAndOperationsExistsOnlyOnce As String
    Public ReadOnly Property Activity_VerifyIfFeaturesAndOperationsExistsOnlyOnce() As String
        Get
            Return _Activity_VerifyIfFeaturesAndOperationsExistsOnlyOnce
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_VerifyThatAllOperationsAreDefinedCompletely As String
    Public ReadOnly Property Activity_VerifyThatAllOperationsAreDefinedCompletely() As String
        Get
            Return _Activity_VerifyThatAllOperationsAreDefinedCompletely
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_VerifyThatAllMSTStatementsAreDefinedCompletely As String
    Public ReadOnly Property Activity_VerifyThatAllMSTStatementsAreDefinedCompletely() As String
        Get
            Return _Activity_VerifyThatAllMSTStatementsAreDefinedCompletely
        End Get
    End Property

    ''' <summary>
    ''' Backing field of the only read/write property in the class. It starts as Nothing and
    ''' receives its text in the constructor through the setter.
    ''' </summary>
    Private _VerifyThatDISTStatementsAreComplete As String

    ''' <summary>
    ''' Any holder of an instance can replace this text. The setter stores whatever it is given,
    ''' including Nothing, and the getter returns it unchanged. A replacement affects every later
    ''' reader of this instance but no other instance.
    ''' </summary>
    Public Property VerifyThatDISTStatementsAreComplete As String
        Get
            Return _VerifyThatDISTStatementsAreComplete
        End Get
        Set(value As String)
            _VerifyThatDISTStatementsAreComplete = value
        End Set
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Reading_Funktionsmasskatalog As String
    Public ReadOnly Property Reading_Funktionsmasskatalog() As String
        Get
            Return _Reading_Funktionsmasskatalog
        End Get
    End Property
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Einlesen_Bereich As String
    Public ReadOnly Property Einlesen_Bereich() As String
        Get
            Return _Einlesen_Bereich
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Writing_FunktionsmassFor As String
    Public ReadOnly Property Writing_FunktionsmassFor() As String
        Get
            Return _Writing_FunktionsmassFor
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Ready As String
    Public ReadOnly Property Ready() As String
        Get
            Return _Ready
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _ReadingLicense As String
    Public ReadOnly Property ReadingLicense() As String
        Get
            Return _ReadingLicense
        End Get
    End Property
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _ExportInCSVDatei As String
    Public ReadOnly Property ExportInCSVDatei() As String
        Get
            Return _ExportInCSVDatei
        End Get
    End Property

    Protected _Updating_ThePartProgram As String
    Public ReadOnly Property Updating_ThePartProgram() As String
        Get
            Return _Updating_ThePartProgram
        End Get
    End Property

    ''' <summary>
    ''' The two Fehler properties return independent texts. Whether and how they are shown together
    ''' is up to the caller, since this class only supplies them.
    ''' </summary>
    Protected _Fehler_BeimEinlesenDesMessprogramms As String
    Public ReadOnly Property Fehler_BeimEinlesenDesMessprogramms() As String
        Get
            Return _Fehler_BeimEinlesenDesMessprogramms
        End Get
    End Property

    Protected _Fehler_DerVorgangWirdAbgebrochen As String
    Public ReadOnly Property Fehler_DerVorgangWirdAbgebrochen() As String
        Get
            Return _Fehler_DerVorgangWirdAbgebrochen
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Analyzing_Commands As String
    Public ReadOnly Property Analyzing_Commands() As String
        Get
            Return _Analyzing_Commands
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_ÜberprüfeFunktionsmasse As String
    Public ReadOnly Property Activity_ÜberprüfeFunktionsmasse() As String
        Get
            Return _Activity_ÜberprüfeFunktionsmasse
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_SucheAngehängteMessprogramme As String
    Public ReadOnly Property Activity_SucheAngehängteMessprogramme() As String
        Get
            Return _Activity_SucheAngehängteMessprogramme
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_LeseMessprogramme As String
    Public ReadOnly Property Activity_LeseMessprogramme() As String
        Get
            Return _Activity_LeseMessprogramme
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_ErstelleListeMitElementenZumVergleich As String
    Public ReadOnly Property Activity_ErstelleListeMitElementenZumVergleich() As String
        Get
            Return _Activity_ErstelleListeMitElementenZumVergleich
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_LeseLizens As String
    Public ReadOnly Property Activity_LeseLizens() As String
        Get
            Return _Activity_LeseLizens
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_ESFMatchCAD As String
    Public ReadOnly Property Activity_ESFMatchCAD() As String
        Get
            Return _Activity_ESFMatchCAD
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_UpdateESFFromCAD As String
    Public ReadOnly Property Activity_UpdateESFFromCAD() As String
        Get
            Return _Activity_UpdateESFFromCAD
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_ImportNORDEVIKIppFileFromComment As String
    Public ReadOnly Property Activity_ImportNORDEVIKIppFileFromComment() As String
        Get
            Return _Activity_ImportNORDEVIKIppFileFromComment
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_ImportNORDEVIKIppFileWithMeasurementResults As String
    Public ReadOnly Property Activity_ImportNORDEVIKIppFileWithMeasurementResults() As String
        Get
            Return _Activity_ImportNORDEVIKIppFileWithMeasurementResults
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_ExportMeasurementRoutineToNORDEVIKIppFile As String
    Public ReadOnly Property Activity_ExportMeasurementRoutineToNORDEVIKIppFile() As String
        Get
            Return _Activity_ExportMeasurementRoutineToNORDEVIKIppFile
        End Get
    End Property

    ''' <summary>
    ''' The field for the DMS export text has no DebuggerBrowsable attribute, unlike the plain file
    ''' export text above it.
    ''' </summary>
    Protected _Activity_ExportMeasurementRoutineToNORDEVIKIppDMSFile As String
    Public ReadOnly Property Activity_ExportMeasurementRoutineToNORDEVIKIppDMSFile() As String
        Get
            Return _Activity_ExportMeasurementRoutineToNORDEVIKIppDMSFile
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_Of As String
    Public ReadOnly Property Activity_Of() As String
        Get
            Return _Activity_Of
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_SucheKandidatenZumLöschen As String
    Public ReadOnly Property Activity_SucheKandidatenZumLöschen() As String
        Get
            Return _Activity_SucheKandidatenZumLöschen
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_DerVorgangWurdeBeendet As String
    Public ReadOnly Property Activity_DerVorgangWurdeBeendet() As String
        Get
            Return _Activity_DerVorgangWurdeBeendet
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_UnterstützteElementeSuchen As String
    Public ReadOnly Property Activity_UnterstützteElementeSuchen() As String
        Get
            Return _Activity_UnterstützteElementeSuchen
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_ErstelleListMitAnweisungenZumLöschen As String
    Public ReadOnly Property Activity_ErstelleListMitAnweisungenZumLöschen() As String
        Get
            Return _Activity_ErstelleListMitAnweisungenZumLöschen
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_DeleteAnweisungenFür As String
    Public ReadOnly Property Activity_DeleteAnweisungenFür() As String
        Get
            Return _Activity_DeleteAnweisungenFür
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Activity_AnsichtAnzeigen As String
    Public ReadOnly Property Activity_AnsichtAnzeigen() As String
        Get
            Return _Activity_AnsichtAnzeigen
        End Get
    End Property

    ''' <summary>
    ''' Each export-success text is split into a _Message and a _Caption property with separate
    ''' keys. Here the caption is declared after the unrelated POPoint message, so declaration order
    ''' does not keep the pairs together.
    ''' </summary>
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_SuccessfullyExportedToXYZ_Message As String
    Public ReadOnly Property Messagbox_SuccessfullyExportedToXYZ_Message() As String
        Get
            Return _Messagbox_SuccessfullyExportedToXYZ_Message
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_FeatureWithPOPointIsAlreadyPresentInMR As String
    Public ReadOnly Property Messagbox_FeatureWithPOPointIsAlreadyPresentInMR() As String
        Get
            Return _Messagbox_FeatureWithPOPointIsAlreadyPresentInMR
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_SuccessfullyExportedToXYZ_Caption As String
    Public ReadOnly Property Messagbox_SuccessfullyExportedToXYZ_Caption() As String
        Get
            Return _Messagbox_SuccessfullyExportedToXYZ_Caption
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_SuccessfullyExportedToIXVIVANIpp_Message As String
    Public ReadOnly Property Messagbox_SuccessfullyExportedToIXVIVANIpp_Message() As String
        Get
            Return _Messagbox_SuccessfullyExportedToIXVIVANIpp_Message
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_SuccessfullyExportedToIXVIVANIpp_Caption As String
    Public ReadOnly Property Messagbox_SuccessfullyExportedToIXVIVANIpp_Caption() As String
        Get
            Return _Messagbox_SuccessfullyExportedToIXVIVANIpp_Caption
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_SuccessfullyExportedToCoreView_Message As String
    Public ReadOnly Property Messagbox_SuccessfullyExportedToCoreView_Message() As String
        Get
            Return _Messagbox_SuccessfullyExportedToCoreView_Message
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_SuccessfullyExportedToCoreView_Caption As String
    Public ReadOnly Property Messagbox_SuccessfullyExportedToCoreView_Caption() As String
        Get
            Return _Messagbox_SuccessfullyExportedToCoreView_Caption
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_SuccessfullyExportedToIP_Message As String
    Public ReadOnly Property Messagbox_SuccessfullyExportedToIP_Message() As String
        Get
            Return _Messagbox_SuccessfullyExportedToIP_Message
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_SuccessfullyExportedToIP_Caption As String
    Public ReadOnly Property Messagbox_SuccessfullyExportedToIP_Caption() As String
        Get
            Return _Messagbox_SuccessfullyExportedToIP_Caption
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_AddLeftFeatures_Caption As String
    Public ReadOnly Property Messagbox_AddLeftFeatures_Caption() As String
        Get
            Return _Messagbox_AddLeftFeatures_Caption
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_AddLeftFeatures_Message_LeftFeaturesFound As String
    Public ReadOnly Property Messagbox_AddLeftFeatures_Message_LeftFeaturesFound() As String
        Get
            Return _Messagbox_AddLeftFeatures_Message_LeftFeaturesFound
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_AddLeftFeatures_Message_OperationGetCancelled As String
    Public ReadOnly Property Messagbox_AddLeftFeatures_Message_OperationGetCancelled() As String
        Get
            Return _Messagbox_AddLeftFeatures_Message_OperationGetCancelled
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_AddLeftFeatures_Message_TheFile As String
    Public ReadOnly Property Messagbox_AddLeftFeatures_Message_TheFile() As String
        Get
            Return _Messagbox_AddLeftFeatures_Message_TheFile
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_AddLeftFeatures_Message_WithTheLeftFeaturesHasBeenCreated As String
    Public ReadOnly Property Messagbox_AddLeftFeatures_Message_WithTheLeftFeaturesHasBeenCreated() As String
        Get
            Return _Messagbox_AddLeftFeatures_Message_WithTheLeftFeaturesHasBeenCreated
        End Get
    End Property

    ''' <summary>
    ''' The COP-missing texts form a message and caption pair, both read from Messagbox_ keys.
    ''' Unlike the export pairs, their field names match their keys apart from the leading
    ''' underscore.
    ''' </summary>
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_COPCommandIsMissing_Message As String
    Public ReadOnly Property Messagbox_COPCommandIsMissing_Message() As String
        Get
            Return _Messagbox_COPCommandIsMissing_Message
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_COPCommandIsMissing_Caption As String
    Public ReadOnly Property Messagbox_COPCommandIsMissing_Caption() As String
        Get
            Return _Messagbox_COPCommandIsMissing_Caption
        End Get
    End Property

    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Messagbox_MissingReferencedFeatureOnOPR_Message As String
    Public ReadOnly Property Messagbox_MissingReferencedFeatureOnOPR_Message() As String
        Get
            Return _Messagbox_MissingReferencedFeatureOnOPR_Message
        End Get
    End Property



    ''' <summary>
    ''' The properties from here through MsgPleaseAddParameterOrSelectAnotherStandardpart read
    ''' ResourceCSVConverter on each access instead of returning a field. They return what the
    ''' resource class yields at the time of each call, while field-backed properties keep the value
    ''' captured in the constructor. Turning one of these into a field-backed property needs a
    ''' matching assignment in the constructor, otherwise it would return Nothing.
    ''' </summary>
    Public ReadOnly Property Message_EnterFilterName() As String
        Get
            Return ResourceCSVConverter.Message_EnterFilterName
        End Get
    End Property

    ''' <summary>
    ''' The filter texts come from independent keys. This class does not check any filter name; it
    ''' only supplies the wording.
    ''' </summary>
    Public ReadOnly Property Message_EnterValidFilterName() As String
        Get
            Return ResourceCSVConverter.Message_EnterValidFilterName
        End Get
    End Property

    Public ReadOnly Property Message_DefineFilterFirst() As String
        Get
            Return ResourceCSVConverter.Message_DefineFilterFirst
        End Get
    End Property

    ''' <summary>
    ''' The key is spelled msgParameterMissingfor with a lower-case start. Visual Basic identifiers
    ''' are case-insensitive, so this binds to the resource member regardless of casing, while the
    ''' property name itself starts with Msg.
    ''' </summary>
    Public ReadOnly Property MsgParameterMissingfor() As String
        Get
            Return ResourceCSVConverter.msgParameterMissingfor
        End Get
    End Property

    Public ReadOnly Property MsgToMeasureStandardpart() As String
        Get
            Return ResourceCSVConverter.MsgToMeasureStandardpart
        End Get
    End Property

    ''' <summary>
    ''' The MST-parameter mismatch wording is split into Text1 and Text2 from two keys. Nothing here
    ''' formats or joins them, so any value placed between or after them is added by the caller.
    ''' </summary>
    Public ReadOnly Property MsgMismatchInNumbersOfMSTParameters_Text1() As String
        Get
            Return ResourceCSVConverter.MsgMismatchInNumbersOfMSTParameters_Text1
        End Get
    End Property

    Public ReadOnly Property MsgMismatchInNumbersOfMSTParameters_Text2() As String
        Get
            Return ResourceCSVConverter.MsgMismatchInNumbersOfMSTParameters_Text2
        End Get
    End Property

    Public ReadOnly Property MsgTheseParametersAreMissing() As String
        Get
            Return ResourceCSVConverter.MsgTheseParametersAreMissing
        End Get
    End Property

    Public ReadOnly Property MsgPleaseAddParameterOrSelectAnotherStandardpart() As String
        Get
            Return ResourceCSVConverter.MsgPleaseAddParameterOrSelectAnotherStandardpart
        End Get
    End Property


    ''' <summary>
    ''' Private ReadOnly: assigned once in the constructor and fixed for the lifetime of the
    ''' instance. This differs from the Protected fields, which derived classes can overwrite.
    ''' </summary>
    Private ReadOnly _Error_FeatureExistMoreThanOnce As String
    Public ReadOnly Property Error_FeatureExistMoreThanOnce() As String
        Get
            Return _Error_FeatureExistMoreThanOnce
        End Get
    End Property

    Private ReadOnly _Error_StandardpartIsMissing As String

    Public ReadOnly Property Error_StandardpartIsMissing() As String
        Get
            Return _Error_StandardpartIsMissing
        End Get
    End Property

    ''' <summary>
    ''' A direct read placed between two field-backed error properties. Its text follows the
    ''' resource class at call time rather than at construction.
    ''' </summary>
    Public ReadOnly Property Message_StandardpartDefinedByParameter() As String
        Get
            Return ResourceCSVConverter.Message_StandardpartDefinedByParameter
        End Get
    End Property

    Private ReadOnly _Error_FeatureCannotBeWritten As String
    Public ReadOnly Property Error_FeatureCannotBeWritten() As String
        Get
            Return _Error_FeatureCannotBeWritten
        End Get
    End Property

    ''' <summary>
    ''' Caption_ErrorDuringImport and Question_DoYouWantToContinue come from separate keys. The
    ''' class does not tie this caption to that question, so pairing them in one dialog is left to
    ''' the caller.
    ''' </summary>
    Private ReadOnly _Caption_ErrorDuringImport As String
    Public ReadOnly Property Caption_ErrorDuringImport() As String
        Get
            Return _Caption_ErrorDuringImport
        End Get
    End Property

    Private ReadOnly _Question_DoYouWantToContinue As String
    Public ReadOnly Property Question_DoYouWantToContinue() As String
        Get
            Return _Question_DoYouWantToContinue
        End Get
    End Property

    ''' <summary>
    ''' Last field-backed text. Like the others, it is Nothing until the constructor has run, and
    ''' being ReadOnly it cannot change afterwards.
    ''' </summary>
    Private ReadOnly _Activity_AutoInsertMovesFromCSVConverter As String
    Public ReadOnly Property Activity_AutoInsertMovesFromCSVConverter() As String
        Get
            Return _Activity_AutoInsertMovesFromCSVConverter
        End Get
    End Property

End Class
End Namespace
