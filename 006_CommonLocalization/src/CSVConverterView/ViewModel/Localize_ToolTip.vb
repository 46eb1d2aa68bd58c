Imports System.ComponentModel

Namespace CSVConverterView.ViewModel

    ''' <summary>
    ''' Supplies tooltip texts for binding in the converter's WPF screens. Most getters read the
    ''' resource class anew on every get. The ChangeManager_* texts, QDASKField,
    ''' Filter_GruppiereFunktionsmasseMTA and the three settable texts are instead read once in the
    ''' constructor and held in fields. Only the settable properties raise PropertyChanged, so a
    ''' binding to any read-only one is never told of a new value and keeps what it last read.
    ''' </summary>
    Public Class Localize_ToolTip
        Implements INotifyPropertyChanged

        Const STRING_LENGTH As Integer = 15
        ''' <summary>
        ''' Browsable(False) keeps this field out of property grids and designers that honour the
        ''' attribute. The OpenFeatureDialog property reads its own resource and never returns this
        ''' field.
        ''' </summary>
        <Browsable(False)>
        Protected _OpenFeatureDialog As String
        ''' <summary>
        ''' The MoveCursorToFeature property reads its own resource and never returns this field.
        ''' </summary>
        <Browsable(False)>
        Protected _MoveCursorToFeature As String


#Region "ChangeManager"

        ''' <summary>
        ''' DebuggerBrowsable Never hides these backing fields from debugger variable windows. The
        ''' public properties of the same names still show the values.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_Feature As String
        ''' <summary>
        ''' Each field in this region is written once by the constructor and afterwards only read by
        ''' the public property of the same name without the underscore. Being Protected, a derived
        ''' class can also overwrite one, and such a write is not announced through PropertyChanged,
        ''' so a bound view keeps the old text.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_Dimension As String
        ''' <summary>
        ''' The constructor assigns this after the feature and dimension texts. If a resource read
        ''' throws before that point, this stays Nothing and ChangeManager_Alignment returns
        ''' Nothing.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_Alignment As String
        ''' <summary>
        ''' Cached from ChangeManager_NotSupportedFeature_ToolTip. The read-on-get property
        ''' FeatureIsNotSupported uses a different key, so the two texts can differ and are edited
        ''' separately.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_NotSupportedFeature As String
        ''' <summary>
        ''' Separate from _ChangeManager_Nennwert. Each has its own resource key and its own
        ''' property, so editing one resource text leaves the other property unchanged.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_Nominal As String
        ''' <summary>
        ''' Cached from the Fides key. It is apart from the general _ChangeManager_CommentIsMissing
        ''' text, and the constructor fills the two at different points.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_FidesCommentIsMissing As String
        ''' <summary>
        ''' The label and comment variants come from two neighbouring keys and are assigned one
        ''' after the other. A throwing label read therefore also leaves the comment field Nothing.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_IXVIVANIppFeatureLabelIsMissing As String
        ''' <summary>
        ''' Nothing if the constructor stopped at or before the label read that precedes it in the
        ''' assignment order.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_IXVIVANIppFeatureCommentIsMissing As String
        ''' <summary>
        ''' Assigned just before the vector texts. One failing read here leaves every vector,
        ''' thickness and suffix field filled after it Nothing as well.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_Current As String
        ''' <summary>
        ''' TheoVector and TargVector pair by name with TheoSuffix and TargSuffix further down. All
        ''' four are independent fields read from four keys, and no text is derived from another.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_TheoVector As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_TargVector As String
        ''' <summary>
        ''' Declared between the TargVector and suffix fields, but the constructor fills it only
        ''' after the edge vector, so declaration order says nothing about fill order.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_SurfaceVector As String
        ''' <summary>
        ''' Among the fields of this region, the suffix texts are the last the constructor fills.
        ''' They are the first to stay Nothing when any earlier read throws.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_TheoSuffix As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_TargSuffix As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_PlaneVector As String
        ''' <summary>
        ''' Returned unchanged by ChangeManager_ReportVector. Filter_ReportVectorChangeDetected
        ''' reads a different key on every get and has no link to this field.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_ReportVector As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_SlotVector As String
        ''' <summary>
        ''' Exposed by ChangeManager_EdgeVector, so the field name, the property name and the
        ''' resource key do not all match. Renaming the key requires changing the constructor's
        ''' assignment.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_EdgeVector As String
        ''' <summary>
        ''' The Thickness and ThicknessType texts are two fields from two keys, filled one after the
        ''' other right after the surface vector.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_Thickness As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_ThicknessType As String
        ''' <summary>
        ''' The constructor fills this field first among the cached texts. It stays Nothing only
        ''' when the culture read or this field's own read throws.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_Nennwert As String
        ''' <summary>
        ''' The three fields with Axis in their names come from three keys: this one, AxisIsMissing
        ''' and RTAxisIsMandatory. None of them reuses another's text.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_Axis As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_AxisIsMissing As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_DimensionIsMissing As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_CommentIsMissing As String
        ''' <summary>
        ''' Filled right after the plain axis text. Filter_KFieldChangeDetected reads its own key on
        ''' each get and does not use this cache.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_KFieldIsMissing As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_WrongFeatureIDInTracefieldCommand As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_DimensionIDDoesNotMatch As String
        ''' <summary>
        ''' This coordinate text is cached once, whereas X_Coordinate, Y_Coordinate and Z_Coordinate
        ''' read their keys anew on every get.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_TargCoord As String
        ''' <summary>
        ''' The last field filled before the feature group. A throw at this read leaves the feature,
        ''' vector, thickness and suffix fields all Nothing.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ChangeManager_RTAxisIsMandatory As String

#End Region

        ''' <summary>
        ''' Backing fields for the two settable composed texts. The constructor fills them, and only
        ''' their setters replace them afterwards.
        ''' </summary>
        Private _VerifyAll_MeasurementRoutineWithoutChanges As String
        ''' <summary>
        ''' Follows the same rules as its companion above. Both hold whole composed strings, so a
        ''' setter may store any text, including Nothing, and the getter hands it back unchanged.
        ''' </summary>
        Private _VerifyAll_MeasurementRoutineHasChanges As String
        ''' <summary>
        ''' Holds the constructor's copy of the resource text until the setter replaces it.
        ''' </summary>
        Private _EinlesenMessprogramm As String
        ''' <summary>
        ''' Protected, so a derived class may overwrite it. The QDASKField property returns whatever
        ''' it holds, and such a write is not announced by PropertyChanged.
        ''' </summary>
        Protected _QDASKField As String

        ''' <summary>
        ''' Reads every cached text once. No assignment depends on an earlier one. The two composed
        ''' texts at the end read properties that go to the resources directly, not fields filled
        ''' above them.
        ''' </summary>
        Public Sub New()

            ' The whole body sits inside one Try, so a throwing resource read skips all later
            ' assignments. Those fields keep Nothing, or the declared literal for the grouping
            ' filter, and construction still completes once the message box is closed.
            Try

                Dim culture = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Culture


                ' The assignments below are grouped but independent: each reads one key and writes
                ' one field. Reordering them changes no result, except which fields remain unset
                ' when a read throws.
                _ChangeManager_Nennwert = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_Nennwert_ToolTip

                ' The missing-text checks (axis, dimension, comment, K field) and the axis text
                ' form the first group. The failure rule at the Try is the only reason their order
                ' matters.
                _ChangeManager_AxisIsMissing = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_AxisIsMissing_ToolTip
                _ChangeManager_DimensionIsMissing = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_DimensionIsMissing_ToolTip
                _ChangeManager_CommentIsMissing = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_CommentIsMissing_ToolTip
                _ChangeManager_Axis = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_Axis_ToolTip
                ' The last of the missing-text reads. If this throws, the tracefield, dimension
                ' ID, TargCoord and RT axis texts that follow are also skipped.
                _ChangeManager_KFieldIsMissing = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_KFieldIsMissing_ToolTip

                ' These four keys close the group read before the feature texts. Each maps to the
                ' field of the same name with the _ToolTip suffix removed.
                _ChangeManager_WrongFeatureIDInTracefieldCommand = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_WrongFeatureIDInTracefieldCommand_ToolTip
                _ChangeManager_DimensionIDDoesNotMatch = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_DimensionIDDoesNotMatch_ToolTip
                _ChangeManager_TargCoord = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_TargCoord_ToolTip
                _ChangeManager_RTAxisIsMandatory = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_RTAxisIsMandatory_ToolTip

                ' The feature, dimension, alignment, not-supported and nominal texts are read as a
                ' block after the checks above. Their fields sit at the top of the region, but
                ' declaration order plays no part.
                _ChangeManager_Feature = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_Feature_ToolTip
                _ChangeManager_Dimension = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_Dimension_ToolTip
                _ChangeManager_Alignment = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_Alignment_ToolTip
                _ChangeManager_NotSupportedFeature = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_NotSupportedFeature_ToolTip
                _ChangeManager_Nominal = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_Nominal_ToolTip


                ' The Fides and IXVIVANIpp texts come next. The two IXVIVANIpp reads fill
                ' neighbouring fields declared in the same order.
                _ChangeManager_FidesCommentIsMissing = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_FidesCommentIsMissing_ToolTip
                _ChangeManager_IXVIVANIppFeatureLabelIsMissing = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_IXVIVANIppFeatureLabelIsMissing_ToolTip
                _ChangeManager_IXVIVANIppFeatureCommentIsMissing = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_IXVIVANIppFeatureCommentIsMissing_ToolTip
                ' The Current text is read directly before the vector texts, so it is set whenever
                ' any of them is set.
                _ChangeManager_Current = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_Current_ToolTip
                ' The vector texts are read in the order Theo, Targ, plane, report, slot, then
                ' edge and surface. This differs from the declaration order of their fields.
                _ChangeManager_TheoVector = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_TheoVector_ToolTip
                _ChangeManager_TargVector = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_TargVector_ToolTip
                _ChangeManager_PlaneVector = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_PlaneVector_ToolTip
                _ChangeManager_ReportVector = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_ReportVector_ToolTip
                _ChangeManager_SlotVector = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_SlotVector_ToolTip
                ' The edge text comes from the ChangeManager_KantenVector_ToolTip key; no
                ' EdgeVector key is read.
                _ChangeManager_EdgeVector = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_KantenVector_ToolTip
                ' Read after the edge text although its field is declared earlier. It remains
                ' Nothing if the Kanten key read throws.
                _ChangeManager_SurfaceVector = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_SurfaceVector_ToolTip

                ' The thickness texts follow. A throw here leaves both suffix fields and every
                ' later field unset.
                _ChangeManager_Thickness = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_Thickness_ToolTip
                _ChangeManager_ThicknessType = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_ThicknessType_ToolTip

                ' The last ChangeManager reads. Only the QDASKField, grouping-filter,
                ' EinlesenMessprogramm and composed texts come after them.
                _ChangeManager_TheoSuffix = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_TheoSuffix_ToolTip
                _ChangeManager_TargSuffix = Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeManager_TargSuffix_ToolTip


                ' Not a ChangeManager text, but cached the same way, so QDASKField returns this
                ' construction-time copy.
                _QDASKField = Localization.CSVKonverter.Resources.ResourceCSVConverter.QDASKField_ToolTip

                ' Field initializers run before this constructor body, so this overwrites the
                ' English literal in the field's declaration. That literal remains only if an
                ' exception is thrown before this line.
                _Filter_GruppiereFunktionsmasseMTA = Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_GruppiereFunktionsmasseMTA_ToolTip

                _OpenFeatureDialog = Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_GruppiereFunktionsmasseMTA_ToolTip
                _MoveCursorToFeature = Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_GruppiereFunktionsmasseMTA_ToolTip


                ' The setter can later replace this copy, and until then EinlesenMessprogramm
                ' returns the text read here. The getter never goes back to the resource, so a
                ' failed read leaves it Nothing until something sets it.
                _EinlesenMessprogramm = Localization.CSVKonverter.Resources.ResourceCSVConverter.EinlesenMessprogramm_ToolTip

                ' Puts the verify-all text on the first line and the routine state in brackets on
                ' a second line. For example, with VerifyAll "A" and the state "B", the stored
                ' text is "A", a line break (CR LF on Windows), then "(B)". Both parts are read
                ' only here, so later changes to either resource do not reach the stored text
                ' until a setter replaces it.
                _VerifyAll_MeasurementRoutineWithoutChanges = $"{VerifyAll}{Environment.NewLine}({MeasurementRoutineWithoutChanges})"
                ' Built like the line above, with MeasurementRoutineHasChanges in the brackets,
                ' and VerifyAll is read a second time for it. Interpolation renders a Nothing part
                ' as empty, so a missing state text gives the VerifyAll text, a line break and
                ' "()".
                _VerifyAll_MeasurementRoutineHasChanges = $"{VerifyAll}{Environment.NewLine}({MeasurementRoutineHasChanges})"

            Catch ex As Exception
                ' MessageBox.Show is modal, so whoever calls New waits until the user closes the
                ' box. The caption names the class and the constructor.
                System.Windows.MessageBox.Show(ex.Message, $"Localize_ToolTip - Sub New()", System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation)
            End Try

        End Sub

        ''' <summary>
        ''' Reads the resource on every get; the _OpenFeatureDialog field plays no part here.
        ''' </summary>
        Public ReadOnly Property OpenFeatureDialog As String
            Get
                ' Nothing here catches exceptions, so any exception from the resource read
                ' propagates straight to whoever reads the property. The same holds for every
                ' read-on-get property in this class, unlike the reads inside the constructor.
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.OpenFeatureDialog_ToolTipText
            End Get
        End Property
        ''' <summary>
        ''' Reads the resource on every get; the _MoveCursorToFeature field plays no part here.
        ''' </summary>
        Public ReadOnly Property MoveCursorToFeature As String
            Get
                ' Reads a key ending in ToolTipText rather than ToolTip, like OpenFeatureDialog
                ' above.
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MoveCursorToFeature_ToolTipText
            End Get
        End Property

        ''' <summary>
        ''' The Normteil button properties read Button_-prefixed keys. The property names drop that
        ''' prefix and the _ToolTip suffix, so a binding path uses the short name while the resource
        ''' file uses the long one.
        ''' </summary>
        Public ReadOnly Property NormteilHinzufügen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_NormteilHinzufügen_ToolTip
            End Get
        End Property

        Public ReadOnly Property NormteilBearbeiten As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_NormteilBearbeiten_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Read on every get. No field backs it, so nothing in the constructor affects it.
        ''' </summary>
        Public ReadOnly Property NormteilEntfernen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_NormteilEntfernen_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' NormteileSpeichern and NormteileSpeichernAlsStandard further down read two different
        ''' keys, so their texts are maintained separately.
        ''' </summary>
        Public ReadOnly Property NormteileSpeichern As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_NormteileSpeichern_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' None of the filter button texts that follow is cached. Each get returns whatever the
        ''' resources hold at that moment, but no change notification tells a view to read it again.
        ''' </summary>
        Public ReadOnly Property FilterSpeichern As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_FilterSpeichern_ToolTip
            End Get
        End Property

        Public ReadOnly Property FilterStatementHinzufügen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_FilterStatementHinzufügen_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The group add and remove texts come from two separate keys that differ only in the
        ''' Hinzufügen and Entfernen part.
        ''' </summary>
        Public ReadOnly Property FilterGruppeMitStatementsHinzufügen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_FilterGruppeMitStatementsHinzufügen_ToolTip
            End Get
        End Property

        Public ReadOnly Property FilterBedingungEntfernen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_FilterBedingungEntfernen_ToolTip
            End Get
        End Property

        Public ReadOnly Property FilterGruppeMitStatementsEntfernen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_FilterGruppeMitStatementsEntfernen_ToolTip
            End Get
        End Property

        Public ReadOnly Property FilterApply As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_FilterApply_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The key adds the Button_ prefix to the exact property name, including the spelling
        ''' Vorhanden.
        ''' </summary>
        Public ReadOnly Property AlleVorhandenFilterImFilterOrdnerEntfernen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_AlleVorhandenFilterImFilterOrdnerEntfernen_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The property and key names differ here: AktivenFilterEnfernen reads
        ''' Button_FilterAlleEnfernen_ToolTip. Searching the resources by the property name finds
        ''' nothing.
        ''' </summary>
        Public ReadOnly Property AktivenFilterEnfernen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_FilterAlleEnfernen_ToolTip
            End Get
        End Property

        Public ReadOnly Property FilterOpenFolder As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_FilterOpenFolder_ToolTip
            End Get
        End Property

        Public ReadOnly Property NormteileSpeichernAlsStandard As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_NormteileSpeichernAlsStandard_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The Laden texts for Normteile and for filters from file read different keys, so loading
        ''' texts can be worded independently.
        ''' </summary>
        Public ReadOnly Property NormteileLaden As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_NormteileLaden_ToolTip
            End Get
        End Property

        Public ReadOnly Property FilterAusDateiLaden As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_FilterAusDateiLaden_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The key contains the umlaut exactly as the property does. Both names must keep it, or
        ''' the member lookup no longer compiles.
        ''' </summary>
        Public ReadOnly Property CSVElementeÜberprüfen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_CSVElementeÜberprüfen_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Returns the text cached in the constructor, not a fresh resource read, as does every
        ''' ChangeManager_* property below. The fields are written only in the constructor, so a
        ''' later change of resource culture cannot reach these texts on this instance.
        ''' </summary>
        Public ReadOnly Property ChangeManager_Feature As String
            Get
                Return _ChangeManager_Feature
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing if the constructor threw before the dimension read, since no fallback
        ''' value is declared for this field.
        ''' </summary>
        Public ReadOnly Property ChangeManager_Dimension As String
            Get

                Return _ChangeManager_Dimension
            End Get
        End Property

        Public ReadOnly Property ChangeManager_Alignment As String
            Get
                Return _ChangeManager_Alignment
            End Get
        End Property

        Public ReadOnly Property ChangeManager_NotSupportedFeature As String
            Get
                Return _ChangeManager_NotSupportedFeature
            End Get
        End Property

        ''' <summary>
        ''' Returns the Nominal key's text. ChangeManager_Nennwert further down returns a different
        ''' key's text, even though both are read once.
        ''' </summary>
        Public ReadOnly Property ChangeManager_Nominal As String
            Get

                Return _ChangeManager_Nominal
            End Get
        End Property

        Public ReadOnly Property ChangeManager_FidesCommentIsMissing As String
            Get
                Return _ChangeManager_FidesCommentIsMissing
            End Get
        End Property

        ''' <summary>
        ''' Returns Nothing, not an empty string, when the constructor stopped before filling this
        ''' field.
        ''' </summary>
        Public ReadOnly Property ChangeManager_IXVIVANIppFeatureLabelIsMissing As String
            Get
                Return _ChangeManager_IXVIVANIppFeatureLabelIsMissing
            End Get
        End Property

        Public ReadOnly Property ChangeManager_IXVIVANIppFeatureCommentIsMissing As String
            Get
                Return _ChangeManager_IXVIVANIppFeatureCommentIsMissing
            End Get
        End Property

        Public ReadOnly Property ChangeManager_Current As String
            Get
                Return _ChangeManager_Current
            End Get
        End Property

        ''' <summary>
        ''' Paired by name with ChangeManager_TheoSuffix. Each is returned from its own field, and
        ''' the two are never joined here.
        ''' </summary>
        Public ReadOnly Property ChangeManager_TheoVector As String
            Get
                Return _ChangeManager_TheoVector
            End Get
        End Property
        Public ReadOnly Property ChangeManager_TargVector As String
            Get
                Return _ChangeManager_TargVector
            End Get
        End Property
        Public ReadOnly Property ChangeManager_SurfaceVector As String
            Get
                Return _ChangeManager_SurfaceVector
            End Get
        End Property

        Public ReadOnly Property ChangeManager_TheoSuffix As String
            Get
                ' One of the last two ChangeManager texts the constructor fills, so it is the
                ' likeliest to be Nothing after a failed construction.
                Return _ChangeManager_TheoSuffix
            End Get
        End Property


        Public ReadOnly Property ChangeManager_TargSuffix As String
            Get
                Return _ChangeManager_TargSuffix
            End Get
        End Property

        Public ReadOnly Property ChangeManager_PlaneVector As String
            Get
                Return _ChangeManager_PlaneVector
            End Get
        End Property

        Public ReadOnly Property ChangeManager_ReportVector As String
            Get
                Return _ChangeManager_ReportVector
            End Get
        End Property

        Public ReadOnly Property ChangeManager_SlotVector As String
            Get
                Return _ChangeManager_SlotVector
            End Get
        End Property

        ''' <summary>
        ''' Exposes the text read from the Kanten key. The property name is what bindings use, and
        ''' the key name appears only in the constructor.
        ''' </summary>
        Public ReadOnly Property ChangeManager_EdgeVector As String
            Get
                Return _ChangeManager_EdgeVector
            End Get
        End Property

        Public ReadOnly Property ChangeManager_Thickness As String
            Get
                Return _ChangeManager_Thickness
            End Get
        End Property

        Public ReadOnly Property ChangeManager_ThicknessType As String
            Get
                Return _ChangeManager_ThicknessType
            End Get
        End Property

        ''' <summary>
        ''' Filled first by the constructor, so this is the one ChangeManager text still set when a
        ''' later read in the constructor throws.
        ''' </summary>
        Public ReadOnly Property ChangeManager_Nennwert As String
            Get
                Return _ChangeManager_Nennwert
            End Get
        End Property

        Public ReadOnly Property ChangeManager_Axis As String
            Get
                Return _ChangeManager_Axis
            End Get
        End Property

        Public ReadOnly Property ChangeManager_AxisIsMissing As String
            Get
                Return _ChangeManager_AxisIsMissing
            End Get
        End Property

        Public ReadOnly Property ChangeManager_DimensionIsMissing As String
            Get
                Return _ChangeManager_DimensionIsMissing
            End Get
        End Property

        Public ReadOnly Property ChangeManager_CommentIsMissing As String
            Get
                Return _ChangeManager_CommentIsMissing
            End Get
        End Property

        Public ReadOnly Property ChangeManager_KFieldIsMissing As String
            Get
                Return _ChangeManager_KFieldIsMissing
            End Get
        End Property

        ''' <summary>
        ''' Returned from the cache, so a later change to the tracefield key's text is not seen by
        ''' this instance.
        ''' </summary>
        Public ReadOnly Property ChangeManager_WrongFeatureIDInTracefieldCommand As String
            Get
                Return _ChangeManager_WrongFeatureIDInTracefieldCommand
            End Get
        End Property

        Public ReadOnly Property ChangeManager_DimensionIDDoesNotMatch As String
            Get
                Return _ChangeManager_DimensionIDDoesNotMatch
            End Get
        End Property

        Public ReadOnly Property ChangeManager_TargCoord As String
            Get
                Return _ChangeManager_TargCoord
            End Get
        End Property
        ''' <summary>
        ''' Filled last in the first group, so if this is set, every missing-text and axis field
        ''' before it is also set.
        ''' </summary>
        Public ReadOnly Property ChangeManager_RTAxisIsMandatory As String
            Get
                Return _ChangeManager_RTAxisIsMandatory
            End Get
        End Property

        ''' <summary>
        ''' Column header text rather than a tooltip; IndexInPP_Tooltip below holds the tooltip for
        ''' the same column.
        ''' </summary>
        Public ReadOnly Property IndexInPP_ColumnHeader As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.IndexInPP_ColumnHeader
            End Get
        End Property

        ''' <summary>
        ''' Pairs with IndexInPP_ColumnHeader above. Both read on each get, from keys that differ
        ''' only in their suffix.
        ''' </summary>
        Public ReadOnly Property IndexInPP_Tooltip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.IndexInPP_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The CSV index tooltip reads its own key. It shares no text with the PP index tooltip.
        ''' </summary>
        Public ReadOnly Property IndexInCSV_Tooltip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.IndexInCSV_ToolTip
            End Get
        End Property

        Public ReadOnly Property FeatureID_Tooltip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.FeatureID_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Marked and selected items have separate keys, so the two index tooltips can be worded
        ''' differently.
        ''' </summary>
        Public ReadOnly Property IndexInMarkedItems As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.IndexInMarkedItems_ToolTip
            End Get
        End Property

        Public ReadOnly Property IndexInSelectedItems As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.IndexInSelectedItems_ToolTip
            End Get
        End Property

        Public ReadOnly Property FeatureType_Tooltip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.FeatureType_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' IsMarkedToWrite, IsMarkedToMap and IsReadyToByMarkedToMap each read their own key.
        ''' Despite the Is prefix they return text, not a Boolean.
        ''' </summary>
        Public ReadOnly Property IsMarkedToWrite As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.IsMarkedToWrite_ToolTip
            End Get
        End Property

        Public ReadOnly Property IsMarkedToMap As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.IsMarkedToMap_ToolTip
            End Get
        End Property

        Public ReadOnly Property IsReadyToByMarkedToMap As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.IsReadyToByMarkedToMap_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' There is one key per axis, and the three coordinate getters share no text. Each returns
        ''' whatever its key holds at the moment of the get.
        ''' </summary>
        Public ReadOnly Property X_Coordinate As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.X_Coordinate_ToolTip
            End Get
        End Property

        Public ReadOnly Property Y_Coordinate As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Y_Coordinate_ToolTip
            End Get
        End Property

        Public ReadOnly Property Z_Coordinate As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Z_Coordinate_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Each of the Ausrichtungen texts below maps to a key of the same name with _ToolTip
        ''' appended.
        ''' </summary>
        Public ReadOnly Property AusrichtungenTerminatingConditions As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.AusrichtungenTerminatingConditions_ToolTip
            End Get
        End Property

        Public ReadOnly Property AusrichtungenIterations As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.AusrichtungenIterations_ToolTip
            End Get
        End Property

        Public ReadOnly Property AusrichtungenTypeOfAlignment As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.AusrichtungenTypeOfAlignment_ToolTip
            End Get
        End Property

        Public ReadOnly Property AusrichtungenNumberOfReferencedFeatures As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.AusrichtungenNumberOfReferencedFeatures_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The key and property names differ: this reads
        ''' Button_AutoMappenFeatureByCoordinates_ToolTipText, which has Feature in the middle and
        ''' ends in ToolTipText.
        ''' </summary>
        Public ReadOnly Property AutoMappenByCoordinates As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_AutoMappenFeatureByCoordinates_ToolTipText
            End Get
        End Property

        ''' <summary>
        ''' Also reads a ToolTipText key, like the keys behind VerifyAll, OpenFeatureDialog and
        ''' MoveCursorToFeature.
        ''' </summary>
        Public ReadOnly Property UpdatePPWithMappedFeatures As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_UpdatePPWithMappedFeatures_ToolTipText
            End Get
        End Property

        ''' <summary>
        ''' Read on each get. It is separate from AusrichtungenNumberOfReferencedFeatures, which
        ''' reads its own key.
        ''' </summary>
        Public ReadOnly Property NumberOfReferencedByFeatures_Tooltip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.NumberOfReferencedByFeatures_ToolTip
            End Get
        End Property

        Public ReadOnly Property ButtonReset_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ButtonReset_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The property is called ToleranzBezeichnung, but the text comes from TextBox_TOL_ToolTip.
        ''' The key is what must change to edit the shown text.
        ''' </summary>
        Public ReadOnly Property ToleranzBezeichnung As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TextBox_TOL_ToolTip
            End Get
        End Property

        Public ReadOnly Property CSVDateiEinlesen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_CSVDateiEinlesen_ToolTip
            End Get
        End Property


        ''' <summary>
        ''' Menu item texts use MenuItem_-prefixed keys, and the property keeps only the remainder,
        ''' here with the spelling Structur as in the key.
        ''' </summary>
        Public ReadOnly Property DeleteAllStructurLabels As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_DeleteAllStructurLabels_ToolTip
            End Get
        End Property

        Public ReadOnly Property AddWorkplaneToMEASCIRCLECommands As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_AddWorkplaneToMEASCIRCLECommands_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The group command texts below read Button_ keys. Add, delete, expand and collapse each
        ''' have their own key.
        ''' </summary>
        Public ReadOnly Property AddGroupCommands As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_AddGroupCommands_ToolTip
            End Get
        End Property

        Public ReadOnly Property DeleteAllGroupCommands As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_DeleteAllGroupCommands_ToolTip
            End Get
        End Property

        Public ReadOnly Property ExpandAllGroupCommands As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_ExpandAllGroupCommands_ToolTip
            End Get
        End Property

        Public ReadOnly Property CollapseAllGroupCommands As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_CollapseAllGroupCommands_ToolTip
            End Get
        End Property

        Public ReadOnly Property AnzeigemodusKommentare As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.AnzeigemodusKommentare_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The Ein and Aus variants are two properties over two keys. This class does not choose
        ''' between them by any state.
        ''' </summary>
        Public ReadOnly Property KommentareInVollbildAnzeigenEin As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.KommentareInVollbildAnzeigenEin_ToolTip
            End Get
        End Property

        Public ReadOnly Property KommentareInVollbildAnzeigenAus As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.KommentareInVollbildAnzeigenAus_ToolTip
            End Get
        End Property

        Public ReadOnly Property AutomationImportToPCD As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_AutomationImportToPCD_ToolTip
            End Get
        End Property

        Public ReadOnly Property SelectByLikeOperator As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_SelectByLikeOperator_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Verifying the selection and VerifyAll read different keys, so the two buttons can show
        ''' unrelated texts.
        ''' </summary>
        Public ReadOnly Property VerifyTheSelectedFeatures As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_VerifyTheSelectedFeatures_ToolTip
            End Get
        End Property


        ''' <summary>
        ''' Read anew on each get. The two composed texts below took their copy of it in the
        ''' constructor and do not follow it.
        ''' </summary>
        Public ReadOnly Property VerifyAll As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_VerifyAll_ToolTipText
            End Get
        End Property

        ''' <summary>
        ''' Settable so the screen can replace the composed text. The setter raises PropertyChanged
        ''' on every assignment, also when the value is unchanged.
        ''' </summary>
        Public Property [VerifyAll_MeasurementRoutineWithoutChanges] As String
            Get
                ' Returns the stored composed text, which is either what the constructor built or
                ' what a setter last assigned. It is Nothing if the constructor threw before
                ' building it.
                Return _VerifyAll_MeasurementRoutineWithoutChanges
            End Get
            Set
                ' The value is stored before the notification, so a handler that reads the
                ' property back during PropertyChanged sees the new text.
                _VerifyAll_MeasurementRoutineWithoutChanges = Value
                ' This string must equal the property name exactly, or bound views are not
                ' refreshed.
                OnPropertyChanged("VerifyAll_MeasurementRoutineWithoutChanges")
            End Set
        End Property

        ''' <summary>
        ''' Same rules as the property above: settable, and raises PropertyChanged on every
        ''' assignment.
        ''' </summary>
        Public Property [VerifyAll_MeasurementRoutineHasChanges] As String
            Get
                ' No resource is consulted on get. Only the constructor and the setter decide what
                ' this returns.
                Return _VerifyAll_MeasurementRoutineHasChanges
            End Get
            Set
                ' As above, the field is written first, so handlers that read back during the
                ' event get the new text.
                _VerifyAll_MeasurementRoutineHasChanges = Value
                ' This string must equal the property name exactly, or bound views are not
                ' refreshed.
                OnPropertyChanged("VerifyAll_MeasurementRoutineHasChanges")
            End Set
        End Property

        ''' <summary>
        ''' Built on each get from two keys, and neither of them is the VerifyAll key. The first
        ''' part comes from Button_ÜberprüfenAller_ToolTipText, and the second is a menu header
        ''' rather than a tooltip.
        ''' </summary>
        Public ReadOnly Property VerifySectionCutPlanes As String
            Get

                ' If either resource returns Nothing, interpolation renders it as empty. A missing
                ' header then gives the button text followed by a single trailing space.
                Dim sectionCutPlanes_Header = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_SectionCutPlanes_Header

                ' Joins two resources with one space, so "A" and "B" give "A B". Both are read on
                ' each get, so the result follows the current resource texts.
                Return $"{Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_ÜberprüfenAller_ToolTipText} {sectionCutPlanes_Header}"

            End Get
        End Property

        ''' <summary>
        ''' The ChangeManager verify and update texts are read on each get. They do not use the
        ''' cached ChangeManager_* fields.
        ''' </summary>
        Public ReadOnly Property ChangeManagerVerify As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_ChangeManagerVerify_ToolTip
            End Get
        End Property


        Public ReadOnly Property ChangeManagerUpdate As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_ChangeManagerUpdate_ToolTip
            End Get
        End Property


        Public ReadOnly Property SelectStandardPart As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_SelectStandardPart_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The car-side texts split into a ComboBox_ key for the box itself and ComboBoxItem_ keys
        ''' for its entries below.
        ''' </summary>
        Public ReadOnly Property ShowByCarSide As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ComboBox_ShowByCarSide_ToolTip
            End Get
        End Property

        Public ReadOnly Property ShowBothCarSides As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ComboBoxItem_ShowBothCarSides_ToolTip
            End Get
        End Property

        Public ReadOnly Property ShowLeftCarSide As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ComboBoxItem_ShowLeftCarSide_ToolTip
            End Get
        End Property

        Public ReadOnly Property ShowRightCarSide As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ComboBoxItem_ShowRightCarSide_ToolTip
            End Get
        End Property

        Public ReadOnly Property ShowCenterCarSide As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ComboBoxItem_ShowCenterCarSide_ToolTip
            End Get
        End Property

        Public ReadOnly Property ShowUniqueFeatures As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ComboBoxItem_ShowUniqueFeatures_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' ShowTypeThreeFeatures and ShowTypeFourFeatures spell the numbers out in both the
        ''' property and the key names.
        ''' </summary>
        Public ReadOnly Property ShowTypeThreeFeatures As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ComboBoxItem_ShowTypeThreeFeatures_ToolTip
            End Get
        End Property

        Public ReadOnly Property ShowTypeFourFeatures As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ComboBoxItem_ShowTypeFourFeatures_ToolTip
            End Get
        End Property

        Public ReadOnly Property ButtonShowErrorWarningMessageFeatureOnFeaturesPane As String
            Get

                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_ShowErrorWarningMessageFeatureOnFeaturesPane_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Read on each get. Clearing filters has no text in common with the other filter buttons
        ''' above.
        ''' </summary>
        Public ReadOnly Property ButtonClearAllFilters As String
            Get

                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_ClearAllFilters_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The export and import texts below read keys named after the property plus _ToolTip,
        ''' except ExportToXYZFile, whose key ends in Files.
        ''' </summary>
        Public ReadOnly Property ExportToIP As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ExportToIP_ToolTip
            End Get
        End Property

        Public ReadOnly Property ExportToIXVIVANIpp As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ExportToIXVIVANIpp_ToolTip
            End Get
        End Property

        Public ReadOnly Property ExportToDCA3Plus As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ExportToDCA3Plus_ToolTip
            End Get
        End Property

        Public ReadOnly Property ExportToCoreView As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ExportToCoreView_ToolTip
            End Get
        End Property

        Public ReadOnly Property ImportXYZFile As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ImportXYZFile_ToolTip
            End Get
        End Property

        Public ReadOnly Property ImportBFCFile As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ImportBFCFile_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Three compare texts follow, for two inspection files, two external ones, and internal
        ''' with external. Each has its own key.
        ''' </summary>
        Public ReadOnly Property CompareTwoInspectionFiles As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.CompareTwoInspectionFiles_ToolTip
            End Get
        End Property

        Public ReadOnly Property CompareTwoExternalInspectionFiles As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.CompareTwoExternalInspectionFiles_ToolTip
            End Get
        End Property

        Public ReadOnly Property CompareInternalWithExternalInspectionFile As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.CompareInternalWithExternalInspectionFile_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The key is ExportToXYZFiles_ToolTip, plural, while the property is singular.
        ''' </summary>
        Public ReadOnly Property ExportToXYZFile As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ExportToXYZFiles_ToolTip
            End Get
        End Property

        Public ReadOnly Property ExportToCSVFile As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ExportToCSVFile_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Each Zeige text has its own key. OpenLogfile sits among them and follows the same
        ''' read-on-get pattern.
        ''' </summary>
        Public ReadOnly Property ZeigeESFs As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ZeigeESFs_ToolTip
            End Get
        End Property

        Public ReadOnly Property ZeigeMessprogramm As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ZeigeMessprogramm_ToolTip
            End Get
        End Property

        Public ReadOnly Property ZeigeLayerbitFilter As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ZeigeLayerbitFilter_ToolTip
            End Get
        End Property

        Public ReadOnly Property ZeigeSchnittebenen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ZeigeSchnittebenen_ToolTip
            End Get
        End Property

        Public ReadOnly Property ZeigeProductStructure As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ZeigeProductStructure_ToolTip
            End Get
        End Property

        Public ReadOnly Property OpenLogfile As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.OpenLogfile_ToolTip
            End Get
        End Property

        Public ReadOnly Property ZeigeNormteile As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ZeigeNormteile_ToolTip
            End Get
        End Property

        Public ReadOnly Property ZeigeSortedLists As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ZeigeSortedLists_ToolTip
            End Get
        End Property

        Public ReadOnly Property MarkByColor As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MarkByColor_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The file texts that follow (IPD, Normteil, standard Normteil, Taster) each read one key.
        ''' </summary>
        Public ReadOnly Property IPD_Datei As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.IPD_Datei_ToolTip
            End Get
        End Property

        Public ReadOnly Property Normteil_Datei As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Normteil_Datei_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The property is plural, Normteile_StandardDatei, but reads the singular key
        ''' Normteil_StandardDatei_ToolTip.
        ''' </summary>
        Public ReadOnly Property Normteile_StandardDatei As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Normteil_StandardDatei_ToolTip
            End Get
        End Property

        Public ReadOnly Property Tasterdatei As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Tasterdatei_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The search texts come in two, one for features and one for comments, from separate keys.
        ''' </summary>
        Public ReadOnly Property SearchFeature As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SearchFeature_ToolTip
            End Get
        End Property

        Public ReadOnly Property SearchOnComments As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SearchOnComments_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Settable copy of the resource text taken in the constructor. Once it is set, this
        ''' instance does not consult the resource for it again.
        ''' </summary>
        Public Property EinlesenMessprogramm As String
            Get
                ' Returns the constructor's copy until a setter runs. If the constructor threw
                ' before reading it, this is Nothing until something sets it.
                Return _EinlesenMessprogramm
            End Get
            Set(value As String)
                ' VB identifiers ignore case, so Value here is the setter's value parameter.
                _EinlesenMessprogramm = Value
                ' This string must equal the property name exactly, or bound views are not
                ' refreshed.
                OnPropertyChanged("EinlesenMessprogramm")
            End Set
        End Property

        Public ReadOnly Property AnzeigenDerAngehängtenMessprogramme As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.AnzeigenDerAngehängtenMessprogramme_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Read on each get. It is independent of the cached EinlesenMessprogramm text despite the
        ''' shared Einlesen prefix.
        ''' </summary>
        Public ReadOnly Property EinlesenESFAusMessprogramm As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.EinlesenESFAusMessprogramm_ToolTip
            End Get
        End Property

        Public ReadOnly Property AbgleichESFMitCAD As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.AbgleichESFMitCAD_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' CADInfo and CADInfoPlungedHole read two keys, and the second is not built from the
        ''' first.
        ''' </summary>
        Public ReadOnly Property CADInfo As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.CADInfo_ToolTip
            End Get
        End Property

        Public ReadOnly Property CADInfoPlungedHole As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.CADInfoPlungedHole_ToolTip
            End Get
        End Property

        Public ReadOnly Property AktualisiereESFMitCAD As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.AktualisiereESFMitCAD_ToolTip
            End Get
        End Property

        Public ReadOnly Property ShowESFMatchCAD As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ShowESFMatchCAD_ToolTip
            End Get
        End Property

        Public ReadOnly Property WriteCSVFile As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.WriteCSVFile_ToolTip
            End Get
        End Property

        Public ReadOnly Property RemoveAllSets As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.RemoveAllSets_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The set texts, to remove all and to create, come from two keys.
        ''' </summary>
        Public ReadOnly Property CreateSets As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.CreateSets_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The key here is written ExportToFumFile. VB matches member names without regard to case,
        ''' so this compiles against a resource member named with either casing.
        ''' </summary>
        Public ReadOnly Property ExportToFUMFile As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ExportToFumFile_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Has no As clause, so the property is typed Object and callers get the String through an
        ''' Object reference. Declarations without a type compile only while Option Strict is Off.
        ''' The same holds for the other read-only properties below that lack an As clause.
        ''' </summary>
        Public ReadOnly Property WritePOVectorPoints
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.WritePOVectorPoints_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Also typed Object for lack of an As clause. The three WriteFeaturesInPOVectorPointsOrder
        ''' variants read three separate keys.
        ''' </summary>
        Public ReadOnly Property WriteFeaturesInPOVectorPointsOrder
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.WriteFeaturesInPOVectorPointsOrder_ToolTip
            End Get
        End Property

        Public ReadOnly Property WriteFeaturesInPOVectorPointsOrderForFixturingPointView
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.WriteFeaturesInPOVectorPointsOrderForFixturingPointView_ToolTip
            End Get
        End Property

        Public ReadOnly Property WriteFeaturesInPOVectorPointsOrderForAlignmentView
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.WriteFeaturesInPOVectorPointsOrderForAlignmentView_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Reads a Button_-prefixed key, unlike the WritePOVectorPoints texts above, whose keys
        ''' have no prefix.
        ''' </summary>
        Public ReadOnly Property WriteAlignmentAsPOVectorPoints
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_WriteAlignmentAsPOVectorPoints_ToolTip
            End Get
        End Property

        Public ReadOnly Property WriteEinstellpunkteAsPOVectorPoints
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_WriteEinstellpunkteAsPOVectorPoints_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Typed Object like its neighbours. A caller that needs a String must convert the returned
        ''' value.
        ''' </summary>
        Public ReadOnly Property ReplaceSinglePOVectorPoint
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ReplaceSinglePOVectorPoint_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Returns the header text of the standard-part menu item, so the tooltip repeats that
        ''' header.
        ''' </summary>
        Public ReadOnly Property AssignStandardpart
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_StandartPart_Header
            End Get
        End Property

        ''' <summary>
        ''' PCDVisible and PCDConnect are both typed Object and read Button_ keys on each get.
        ''' </summary>
        Public ReadOnly Property PCDVisible
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_PCDVisible_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Cached in the constructor like the ChangeManager_* texts, so it keeps the
        ''' construction-time text.
        ''' </summary>
        Public ReadOnly Property QDASKField As String
            Get
                ' Returns Nothing if the constructor threw before reaching the QDASKField read.
                Return _QDASKField
            End Get

        End Property

        Public ReadOnly Property PCDConnect
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_PCDConnect_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The Import menu properties below keep the _ToolTip suffix in their names and read
        ''' MenuItem_-prefixed keys.
        ''' </summary>
        Public ReadOnly Property ImportCSV_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportCSV_ToolTip
            End Get
        End Property

        Public ReadOnly Property ImportIppDms_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportIppDms_ToolTip
            End Get
        End Property

        Public ReadOnly Property ImportRecent_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportRecent_ToolTip
            End Get
        End Property


        ''' <summary>
        ''' Spelled Imbedded in both the property and the key. Changing one spelling alone breaks
        ''' the compile or every binding that uses the name.
        ''' </summary>
        Public ReadOnly Property ImportImbedded_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportImbedded_ToolTip
            End Get
        End Property

        Public ReadOnly Property ImportINS_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportINS_ToolTip
            End Get
        End Property

        Public ReadOnly Property ImportCSVFileFromComment_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportCSVFileFromComment_ToolTip
            End Get
        End Property


        ''' <summary>
        ''' The property name adds ToCSVFile, but the key is MenuItem_AddLeftFeatures_ToolTip
        ''' without it.
        ''' </summary>
        Public ReadOnly Property AddLeftFeaturesToCSVFile_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_AddLeftFeatures_ToolTip
            End Get
        End Property

        Public ReadOnly Property CompareTwoCSVFiles_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_CompareTwoCSVFiles_ToolTip
            End Get
        End Property

        Public ReadOnly Property ReadPP_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ReadPP_ToolTip
            End Get
        End Property

        Public ReadOnly Property DispatcherEinrichten_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_DispatcherEinrichten_ToolTip
            End Get
        End Property

        Public ReadOnly Property ImportFUM_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportFUM_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Read on each get from a MenuItem_ key. This has no connection to the Funktionsmasse
        ''' filter texts.
        ''' </summary>
        Public ReadOnly Property ImportFunktionsmasskatalog_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportFunktionsmasskatalog_ToolTip
            End Get
        End Property


        Public ReadOnly Property F9_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_F9_ToolTip
            End Get
        End Property


        Public ReadOnly Property Button_Drucken_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_Drucken_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Reads a DataGridCell_ key, the only cell-level key in this class.
        ''' </summary>
        Public ReadOnly Property PosNr_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DataGridCell_PosNr_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Schreibe_Funktionsmasse and Verify_Funktionsmasse read two keys that share the
        ''' Funktionsmasse part.
        ''' </summary>
        Public ReadOnly Property Schreibe_Funktionsmasse As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Schreibe_Funktionsmasse_ToolTip
            End Get
        End Property

        Public ReadOnly Property Verify_Funktionsmasse As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Verify_Funktionsmasse_ToolTip
            End Get
        End Property

        Public ReadOnly Property Filter_Fahrzeugstrukturkennzeichen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_Fahrzeugstrukturkennzeichen_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The literal is only a fallback. The constructor overwrites it from the resources, and it
        ''' survives only when an exception stops the constructor before that assignment.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _Filter_GruppiereFunktionsmasseMTA As String = "Group MTA Funktionsmasse"
        ''' <summary>
        ''' Returns the constructor's copy, or the declared literal if the constructor failed before
        ''' filling it.
        ''' </summary>
        Public ReadOnly Property Filter_GruppiereFunktionsmasseMTA As String
            Get

                Return _Filter_GruppiereFunktionsmasseMTA
            End Get
        End Property


        ''' <summary>
        ''' The filter texts from here on are read on each get, unlike
        ''' Filter_GruppiereFunktionsmasseMTA above, which is cached.
        ''' </summary>
        Public ReadOnly Property Filter_FeatureAndOperationsInExecutionOrder As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_FeatureAndOperationsInExecutionOrder_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' ToggleButton_ keys back the switch texts. Each property name is the full key name minus
        ''' _ToolTip.
        ''' </summary>
        Public ReadOnly Property ToggleButton_Level4Schalter As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ToggleButton_Level4Schalter_ToolTip
            End Get
        End Property

        Public ReadOnly Property ToggleButton_BitOnLayerFilter As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ToggleButton_BitOnLayerFilter_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' A ComboBox_ key, paired with the ToggleButton_BitOnLayerFilter text above. The two are
        ''' read independently.
        ''' </summary>
        Public ReadOnly Property ComboBox_SelectBitOnLayerFilter As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ComboBox_SelectBitOnLayerFilter_ToolTip
            End Get
        End Property

        Public ReadOnly Property ToggleButton_ChangeFeaturesSchalter As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ToggleButton_ChangeFeaturesSchalter_ToolTip
            End Get
        End Property

        Public ReadOnly Property ToggleButton_RunoutPointIsZero As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ToggleButton_RunoutPointIsZero_ToolTip
            End Get
        End Property

        Public ReadOnly Property ToggleButton_CenterlineSchalter As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ToggleButton_CenterlineSchalter_ToolTip
            End Get
        End Property

        Public ReadOnly Property Filter_FeatureAndOperationByLevel As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_FeatureAndOperationByLevel_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The All, XYZ and NoXYZ change filters read three keys, and nothing here keeps their
        ''' texts consistent with each other.
        ''' </summary>
        Public ReadOnly Property Filter_ChangeFeaturesAll As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_ChangeFeaturesAll_ToolTip
            End Get
        End Property

        Public ReadOnly Property Filter_ChangeFeaturesXYZ As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_ChangeFeaturesXYZ_ToolTip
            End Get
        End Property

        Public ReadOnly Property Filter_ChangeFeaturesNoXYZ As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_ChangeFeaturesNoXYZ_ToolTip
            End Get
        End Property

        Public ReadOnly Property Filter_ChangeFeaturesMissingFidesLine As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_ChangeFeaturesMissingFidesLine_ToolTip
            End Get
        End Property

        Public ReadOnly Property Filter_ToleranceChangeDetected As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_ToleranceChangeDetected_ToolTip
            End Get
        End Property

        Public ReadOnly Property Filter_KFieldChangeDetected As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_KFieldChangeDetected_ToolTip
            End Get
        End Property

        Public ReadOnly Property Filter_ReportVectorChangeDetected As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_ReportVectorChangeDetected_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The mapping-state texts cover the unmapped case and unique or multiple matches by
        ''' coordinate or point ID, each with its own key. The key spelling Koordinate matches the
        ''' property names.
        ''' </summary>
        Public ReadOnly Property Mappen_NotMapped As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Mappen_NotMapped_ToolTip
            End Get
        End Property

        Public ReadOnly Property Mappen_ByUniqueKoordinate As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Mappen_ByUniqueKoordinate_ToolTip
            End Get
        End Property

        Public ReadOnly Property Mappen_ByMultipleKoordinate As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Mappen_ByMultipleKoordinate_ToolTip
            End Get
        End Property

        Public ReadOnly Property Mappen_ByUniquePointID As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Mappen_ByUniquePointID_ToolTip
            End Get
        End Property

        Public ReadOnly Property Mappen_ByMultiplePointID As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Mappen_ByMultiplePointID_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Read on each get. The two language texts below come from menu item keys, not tooltip
        ''' keys.
        ''' </summary>
        Public ReadOnly Property Select_Language As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Select_Language_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Uses the menu item's text resource, so the tooltip shows the same words as the item.
        ''' </summary>
        Public ReadOnly Property LanguageGerman_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Deutsch_ToolStripMenuItem_Text
            End Get
        End Property

        ''' <summary>
        ''' Uses the menu item's text resource, so the tooltip shows the same words as the item.
        ''' </summary>
        Public ReadOnly Property LanguageEnglish_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Englisch_ToolStripMenuItem_Text
            End Get
        End Property

        ''' <summary>
        ''' Reads FeatureIsAlreadyPresentPartially_ToolTip, and the key's Feature prefix is dropped
        ''' in the property name.
        ''' </summary>
        Public ReadOnly Property IsAlreadyPresentPartially As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.FeatureIsAlreadyPresentPartially_ToolTip
            End Get
        End Property

        Public ReadOnly Property AlignmentIsPresentPartially As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.AlignmentIsPresentPartially_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' AlignmentIsPresent, AlignmentIsPresentPartially and VektorPointAlignmentIsPresent read
        ''' three keys, with the spelling Vektor kept in the last.
        ''' </summary>
        Public ReadOnly Property AlignmentIsPresent As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.AlignmentIsPresent_ToolTip
            End Get
        End Property

        Public ReadOnly Property VektorPointAlignmentIsPresent As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.VektorPointAlignmentIsPresent_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The block texts from here follow one pattern: Run, Delete or Select, applied to a whole,
        ''' partial or vector-point block, each with its own key.
        ''' </summary>
        Public ReadOnly Property RunCollisionDetectionOnFeatureBlock As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.RunCollisionDetectionOnFeatureBlock_ToolTip
            End Get
        End Property

        Public ReadOnly Property RunCollisionDetectionOnPartialFeatureBlock As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.RunCollisionDetectionOnPartialFeatureBlock_ToolTip
            End Get
        End Property

        Public ReadOnly Property DeleteFeatureBlock As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DeleteFeatureBlock_ToolTip
            End Get
        End Property

        Public ReadOnly Property DeletePartialFeatureBlock As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DeletePartialFeatureBlock_ToolTip
            End Get
        End Property

        Public ReadOnly Property SelectFeatureBlock As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SelectFeatureBlock_ToolTip
            End Get
        End Property

        Public ReadOnly Property SelectPartialFeatureBlock As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SelectPartialFeatureBlock_ToolTip
            End Get
        End Property

        Public ReadOnly Property DeleteAlignmentBlock As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DeleteAlignmentBlock_ToolTip
            End Get
        End Property

        Public ReadOnly Property DeletePartialAlignmentBlock As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DeletePartialAlignmentBlock_ToolTip
            End Get
        End Property

        Public ReadOnly Property DeleteVectorPointAlignmentBlock As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DeleteVectorPointAlignmentBlock_ToolTip
            End Get
        End Property

        Public ReadOnly Property SelectAlignmentBlock As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SelectAlignmentBlock_ToolTip
            End Get
        End Property

        Public ReadOnly Property SelectPartialAlignmentBlock As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SelectPartialAlignmentBlock_ToolTip
            End Get
        End Property

        Public ReadOnly Property SelectVectorPointAlignmentBlock As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SelectVectorPointAlignmentBlock_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Reads FeatureIsIncompletelyDefined_ToolTip, and as with IsAlreadyPresentPartially, the
        ''' Feature prefix is dropped.
        ''' </summary>
        Public ReadOnly Property IncompletelyDefined As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.FeatureIsIncompletelyDefined_ToolTip
            End Get
        End Property

        Public ReadOnly Property IsNormteilMissing As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.IsNormteilMissing_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The Normteil checks read their own keys on each get, so none of them depends on the
        ''' cached texts.
        ''' </summary>
        Public ReadOnly Property TheAssignedNormteilTypIsNotSupported As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TheAssignedNormteilTypIsNotSupported_ToolTip
            End Get
        End Property

        Public ReadOnly Property FeatureIsNotSupported As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.FeatureIsNotSupported_ToolTip
            End Get
        End Property

        Public ReadOnly Property Sortieren As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Sortieren_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' The plain and flipped variants for features and vector points come from four keys. The
        ''' flipped texts are not derived from the plain ones.
        ''' </summary>
        Public ReadOnly Property WriteFeature As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.WriteFeature_ToolTip
            End Get
        End Property

        Public ReadOnly Property WriteFeatureFlipped As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.WriteFeatureFlipped_ToolTip
            End Get
        End Property

        Public ReadOnly Property WriteVectorPoint As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.WriteVectorPoint_ToolTip
            End Get
        End Property

        Public ReadOnly Property WriteVectorPointFlipped As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.WriteVectorPointFlipped_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Filtern and Sortieren read single keys on each get and share no text.
        ''' </summary>
        Public ReadOnly Property Filtern As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Filtern_ToolTip
            End Get
        End Property


        ''' <summary>
        ''' Also read once by the constructor to build the composed has-changes verify-all text.
        ''' </summary>
        Public ReadOnly Property MeasurementRoutineHasChanges As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MeasurementRoutineHasChanges_ToolTip
            End Get
        End Property

        ''' <summary>
        ''' Also read once by the constructor to build the composed without-changes verify-all text.
        ''' </summary>
        Public ReadOnly Property MeasurementRoutineWithoutChanges As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MeasurementRoutineWithoutChanges_ToolTip
            End Get
        End Property


        ''' <summary>
        ''' Raised only by the setters of the three settable properties; nothing else in this class
        ''' raises it.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
        ''' <summary>
        ''' Overridable so a derived class can extend notification. It runs on whatever thread calls
        ''' the setter.
        ''' </summary>
        Protected Overridable Sub OnPropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setting a property with no
            ' view bound is harmless.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

End Namespace
