' Supplies the display strings for the converter's menus, context menus, language choices and
' feature-type labels, so that a view can bind all its headers to one object. Four values are
' copied from the resource class once, in the constructor: the view, file, filter-type and
' swap-symmetry texts. If that copying fails, they keep their built-in defaults. Every other
' property reads the resource class again each time it is read. So if the culture changes after
' construction, the re-read headers pick up the change but the four captured values do not. The
' class raises no change notification.
Imports System.Windows
Imports Common.Localization.CSVKonverter.Resources.ResourceCSVConverter

Namespace CSVConverterView.ViewModel
    ''' <summary>
    ''' Holds no state besides the four captured strings. Each instance takes its own snapshot of
    ''' those four values at construction, so two instances built under different cultures can
    ''' differ.
    ''' </summary>
    Public Class Localize_MenuItems
        ''' <summary>
        ''' Property initializers run before this body, so the four fields already hold their
        ''' defaults, for instance "File" and "Ansicht", when it starts. The body only overwrites
        ''' them with resource text.
        ''' </summary>
        Public Sub New()
            ' Any failure while reading the resources is caught here, so the instance is still
            ' created and usable. The assignments run in order: if the third lookup throws, the
            ' view and file headers are already localized while the filter and swap-symmetry
            ' values keep their defaults.
            Try
                ' Writes the backing field of View_Header directly instead of going through the
                ' property. The result is the same, since that property has no custom setter.
                _View_Header = Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_View_Header
                _File_Header = Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_File_Header
                ' Goes to the protected field behind Filter_Typ, not to an auto-property backing
                ' field like the neighbouring lines.
                _Filter_Typ = Localization.CSVKonverter.Resources.ResourceCSVConverter.Filter_Typ
                ' The resource key spells Symmetry while the property spells Symmetrie. Bindings
                ' must use the property spelling.
                _SwapSymmetrie_Header = Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_SwapSymmetry_Header

            Catch ex As Exception
                ' Shows the exception text in a warning box with only an OK button, titled with
                ' this constructor's name so the origin is recognizable. After the box closes, the
                ' constructor returns normally with whatever values were assigned so far.
                MessageBox.Show(ex.Message, "Localize_MenuItems - Sub New()", MessageBoxButton.OK, MessageBoxImage.Warning)
            End Try
        End Sub
        ''' <summary>
        ''' Read-only auto-property: outside code cannot set it, but the constructor writes its
        ''' backing field. If the resource lookup succeeds, the header shows the resource text;
        ''' otherwise it stays "Swap Symmetry".
        ''' </summary>
        Public ReadOnly Property SwapSymmetrie_Header As String = "Swap Symmetry"
        ''' <summary>
        ''' Same pattern as SwapSymmetrie_Header, with the default "File" kept only when the
        ''' constructor's lookup fails.
        ''' </summary>
        Public ReadOnly Property File_Header As String = "File"
        ''' <summary>
        ''' From here on, most headers are computed properties that read the resource class on every
        ''' get. They have no Try/Catch, so an exception from a lookup reaches the caller, such as a
        ''' binding, instead of producing a message box.
        ''' </summary>
        Public ReadOnly Property Beenden As String
            Get
                ' Reads MenuItem_Beenden_Header; the property name drops both the MenuItem_ prefix
                ' and the _Header suffix.
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Beenden_Header
            End Get
        End Property

        ''' <summary>
        ''' Declared without an As clause, so the property type is Object; the value returned is
        ''' still the resource string. The same holds for the other properties below that have no As
        ''' clause.
        ''' </summary>
        Public ReadOnly Property VerifyMarkedFeatures
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.VerifyMarkedFeatures_Header
            End Get
        End Property

        Public ReadOnly Property UseMarkedIndexOrder
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.UseMarkedIndexOrder_Header
            End Get
        End Property
        Public ReadOnly Property ReplaceMarkedFeatures
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.ReplaceMarkedFeatures_Header
            End Get
        End Property
        Public ReadOnly Property VerifySelectedFeatures
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.VerifySelectedFeatures_Header
            End Get
        End Property

        ''' <summary>
        ''' Workplane and AddWorkplane read two separate keys, so the submenu title and its entry
        ''' can be worded independently.
        ''' </summary>
        Public ReadOnly Property Workplane_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Workplane_Header
            End Get
        End Property


        Public ReadOnly Property AddWorkplane_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_AddWorkplane_Header
            End Get
        End Property

        Public ReadOnly Property Labels_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Labels_Header
            End Get
        End Property


        Public ReadOnly Property DeleteStructurLabels_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_DeleteStructurLabels_Header
            End Get
        End Property
        Public ReadOnly Property Groups_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Groups_Header
            End Get
        End Property

        Public ReadOnly Property AddGroups_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_AddGroups_Header

            End Get
        End Property

        Public ReadOnly Property DeleteGroups_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_DeleteGroups_Header
            End Get
        End Property

        ''' <summary>
        ''' Group-level expanding uses the ExpandGroups key. ExpandAll_Header further down reads a
        ''' different key, so the two menu entries can be worded differently.
        ''' </summary>
        Public ReadOnly Property ExpandAllGroups_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExpandGroups_Header
            End Get
        End Property

        Public ReadOnly Property CollapseAllGroups_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_CollapseGroups_Header
            End Get
        End Property

        ''' <summary>
        ''' OpenFile and OpenFileFolder read separate keys even though they sit next to each other
        ''' in a menu.
        ''' </summary>
        Public ReadOnly Property OpenFile_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_OpenFile_Header
            End Get
        End Property

        Public ReadOnly Property OpenFileFolder_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_OpenFileFolder_Header
            End Get
        End Property

        Public ReadOnly Property ImportCSV_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportCSV_Header
            End Get
        End Property

        Public ReadOnly Property ImportRecent_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportRecent_Header
            End Get
        End Property

        Public ReadOnly Property CSV_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_CSV_Header
            End Get
        End Property

        ''' <summary>
        ''' Reads the same key as ImportCSV_Header, so both entries always show identical text.
        ''' Changing that one resource changes both headers.
        ''' </summary>
        Public ReadOnly Property ImportCSVDialog_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportCSV_Header
            End Get
        End Property

        Public ReadOnly Property ImportIppDmsDialog_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportIppDmsDialog_Header
            End Get
        End Property

        ''' <summary>
        ''' The property name says Dialog, but the key is MenuItem_ImportINS_Header; the same
        ''' applies to ImportEBMDialog_Header below. When editing resource text, look up the key,
        ''' not the property name.
        ''' </summary>
        Public ReadOnly Property ImportINSDialog_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportINS_Header
            End Get
        End Property

        Public ReadOnly Property ImportEBMDialog_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportEBM_Header
            End Get
        End Property

        ''' <summary>
        ''' The property spells Imbedded, while the key leaves that word out:
        ''' MenuItem_ImportCSVFileFromComment_Header. The next property follows the same pattern for
        ''' its own key.
        ''' </summary>
        Public ReadOnly Property ImportImbeddedCSVFileFromComment_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportCSVFileFromComment_Header
            End Get
        End Property

        Public ReadOnly Property ImportImbeddedIppDMSFileFromComment_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportIppDMSFileFromComment_Header
            End Get
        End Property


        ''' <summary>
        ''' Property name and key differ: the key is MenuItem_AddLeftFeatures_Header, without the
        ''' CSV file part.
        ''' </summary>
        Public ReadOnly Property AddLeftFeaturesToCSVFile_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_AddLeftFeatures_Header
            End Get
        End Property

        ''' <summary>
        ''' Reads the CompareTwoCSVFiles key. CompareFiles_Header and the two external-file headers
        ''' below each use their own key, so renaming one resource leaves the others untouched.
        ''' </summary>
        Public ReadOnly Property CompareCSVFiles_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_CompareTwoCSVFiles_Header
            End Get
        End Property

        Public ReadOnly Property ReadPP_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ReadPP_Header
            End Get
        End Property

        Public ReadOnly Property Dispatcher_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Dispatcher_Header
            End Get
        End Property

        Public ReadOnly Property ImportFUM_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportFUM_Header
            End Get
        End Property

        Public ReadOnly Property ImportFunktionsmasskatalog_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportFunktionsmasskatalog_Header
            End Get
        End Property

        Public ReadOnly Property ImportXYZFile_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportXYZFile_Header
            End Get
        End Property

        Public ReadOnly Property CompareFiles_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_CompareFiles_Header
            End Get
        End Property

        Public ReadOnly Property CompareTwoExternalFiles_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_CompareTwoExternalFiles_Header
            End Get
        End Property

        Public ReadOnly Property CompareExternalWithInternalFiles_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_CompareExternalWithInternalFiles_Header
            End Get
        End Property
        Public ReadOnly Property Internal_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Internal_Header
            End Get
        End Property

        Public ReadOnly Property ImportBFCFile_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ImportBFCFile_Header
            End Get
        End Property

        ''' <summary>
        ''' The export headers come in pairs, such as ExportAllToIP and ExportAll or
        ''' ExportMarkedToIP and ExportMarked. Each property of a pair reads a different key.
        ''' </summary>
        Public ReadOnly Property ExportToIP_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExportToIP_Header
            End Get
        End Property

        Public ReadOnly Property ExportToCoreView_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExportToCoreView_Header
            End Get
        End Property


        Public ReadOnly Property ExportAllToIP_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExportAllToIP_Header
            End Get
        End Property

        Public ReadOnly Property ExportAll_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExportAll_Header
            End Get
        End Property

        Public ReadOnly Property ExportMarkedToIP_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExportMarkedToIP_Header
            End Get
        End Property

        Public ReadOnly Property ExportMarked_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExportMarked_Header
            End Get
        End Property

        Public ReadOnly Property ExportToFUMFile_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExportToFUMFile_Header
            End Get
        End Property

        Public ReadOnly Property ExportToXYZFile_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExportToXYZFile_Header
            End Get
        End Property

        Public ReadOnly Property ExportToIGSFile_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExportToIGSFile_Header
            End Get
        End Property

        Public ReadOnly Property ExportToCSVFile_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExportToCSVFile_Header
            End Get
        End Property

        Public ReadOnly Property ExportToIXVIVANIpp_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExportToIXVIVANIpp_Header
            End Get
        End Property

        ''' <summary>
        ''' The only header that adds text to its resource value: the result is the resource text
        ''' followed by three dots. For example, a resource value of "Export to X" yields "Export to
        ''' X...". Because the dots are appended here, adding them to the resource as well would
        ''' make the header show six.
        ''' </summary>
        Public ReadOnly Property ExportToDCA3Plus_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExportToDCA3Plus_Header + "..."
            End Get
        End Property

        Public ReadOnly Property ExpandAll_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ExpandAll_Header
            End Get
        End Property

        Public ReadOnly Property CollapseAll_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_CollapseAll_Header
            End Get
        End Property

        Public ReadOnly Property UnmarkAll_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_UnmarkAll_Header
            End Get
        End Property

        Public ReadOnly Property SelectMarked_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_SelectMarked_Header
            End Get
        End Property

        ''' <summary>
        ''' Keeps the MenuItem_ prefix in its property name, unlike the headers around it, so its
        ''' binding path matches the resource key exactly.
        ''' </summary>
        Public ReadOnly Property MenuItem_Entferne_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Entferne_Header
            End Get
        End Property

        Public ReadOnly Property Mark_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Mark_Header
            End Get
        End Property

        Public ReadOnly Property MarkAll_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_MarkAll_Header
            End Get
        End Property

        ''' <summary>
        ''' Optical and Tactile are separate keys, each read fresh on every get.
        ''' </summary>
        Public ReadOnly Property Optical_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Optical_Header
            End Get
        End Property

        Public ReadOnly Property Tactile_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Tactile_Header
            End Get
        End Property

        Public ReadOnly Property UnmarkSelected_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_UnmarkSelected_Header
            End Get
        End Property

        Public ReadOnly Property MarkSelected_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_MarkSelected_Header
            End Get
        End Property
        ''' <summary>
        ''' The property name says Assign, but the key is MenuItem_CreateNewStandardPart_Header.
        ''' Keep that in mind when searching resources for this text.
        ''' </summary>
        Public ReadOnly Property AssignNewStandardPart_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_CreateNewStandardPart_Header
            End Get
        End Property

        ''' <summary>
        ''' This key, like a few others below, has no MenuItem_ prefix; the resource class holds
        ''' both naming styles.
        ''' </summary>
        Public ReadOnly Property CreateMeasurementRoutineWithSectionCutPlanes_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.CreateMeasurementRoutineWithSectionCutPlanes_Header
            End Get
        End Property

        Public ReadOnly Property AssignExistingStandardPart_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_AssignExistingStandardPart_Header
            End Get
        End Property


        ''' <summary>
        ''' The key inserts an underscore after Verify (Verify_SelectedFunktionsmasse_Header). Like
        ''' the next two properties, this one has no As clause and is typed Object.
        ''' </summary>
        Public ReadOnly Property VerifySelectedFunktionsmasse_Header
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.Verify_SelectedFunktionsmasse_Header
            End Get
        End Property

        Public ReadOnly Property VerifyMarkedFunktionsmasse_Header
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.Verify_MarkedFunktionsmasse_Header
            End Get
        End Property

        Public ReadOnly Property ToggleFunktionsmassArt_Header
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.ToggleFunktionsmassArt_Header
            End Get
        End Property

        ''' <summary>
        ''' These feature-type labels keep the resource key names unchanged, so each binding path
        ''' equals its key. All seven are typed Object.
        ''' </summary>
        Public ReadOnly Property ENUM_MERKMALART_LAGE
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.ENUM_MERKMALART_LAGE
            End Get
        End Property

        Public ReadOnly Property ENUM_MERKMALART_DISTANZ
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.ENUM_MERKMALART_DISTANZ
            End Get
        End Property

        Public ReadOnly Property ENUM_MERKMALART_SYMMETRIE
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.ENUM_MERKMALART_SYMMETRIE
            End Get
        End Property

        Public ReadOnly Property ENUM_MERKMALART_TMAX
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.ENUM_MERKMALART_TMAX
            End Get
        End Property

        Public ReadOnly Property ENUM_MERKMALART_UNKNOWN
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.ENUM_MERKMALART_UNKNOWN
            End Get
        End Property

        Public ReadOnly Property ENUM_MERKMALART_DISTANZMAX
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.ENUM_MERKMALART_DISTANZMAX
            End Get
        End Property

        Public ReadOnly Property ENUM_MERKMALART_DISTANZMIN
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.ENUM_MERKMALART_DISTANZMIN
            End Get
        End Property

        ''' <summary>
        ''' The on and off labels for the same toggle come from two separate keys, so each state can
        ''' be worded independently.
        ''' </summary>
        Public ReadOnly Property FzStrukturKz_On
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.FzStrukturKz_On
            End Get
        End Property

        Public ReadOnly Property FzStrukturKz_Off
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.FzStrukturKz_Off
            End Get
        End Property
        ''' <summary>
        ''' Hidden from the debugger's variable windows. It is Protected, so a derived class can
        ''' replace either the default "Typ" or the value set in the constructor.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _Filter_Typ As String = "Typ"
        ''' <summary>
        ''' Returns the field, not a fresh resource lookup. It therefore shows whatever was captured
        ''' at construction or assigned later by a derived class.
        ''' </summary>
        Public ReadOnly Property Filter_Typ
            Get
                Return _Filter_Typ
            End Get

        End Property

        Public ReadOnly Property GroupSelected_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_GroupSelected_Header
            End Get
        End Property

        Public ReadOnly Property UnmarkCurrentGroup_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_UnmarkCurrentGroup_Header
            End Get
        End Property

        Public ReadOnly Property MarkCurrentGroup_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_MarkCurrentGroup_Header
            End Get
        End Property


        ''' <summary>
        ''' The key repeats Header twice (UseGroup_Header_Header); that is the resource entry to
        ''' edit to change this text.
        ''' </summary>
        Public ReadOnly Property UseGroup_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.UseGroup_Header_Header
            End Get
        End Property
        ''' <summary>
        ''' Returns a header even though its name lacks the _Header suffix; the same holds for
        ''' Beenden, German, English and Czech.
        ''' </summary>
        Public ReadOnly Property UseSelectionForAlignment As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_UseSelectionForAlignment_Header
            End Get
        End Property
        ''' <summary>
        ''' The key has no MenuItem_ prefix, although the neighbouring group-marking headers have
        ''' one.
        ''' </summary>
        Public ReadOnly Property MarkCurrentGroupExclusive_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MarkCurrentGroupExclusive_Header
            End Get
        End Property

        ''' <summary>
        ''' Unlike the other captured values, this is a read-write auto-property, so any code
        ''' holding the instance can overwrite the header after construction. The default "Ansicht"
        ''' remains only if the constructor's lookup fails.
        ''' </summary>
        Public Property View_Header As String = "Ansicht"


        Public ReadOnly Property Settings_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Settings_Header
            End Get
        End Property

        Public ReadOnly Property IPDFile_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_IPDFile_Header
            End Get
        End Property

        Public ReadOnly Property ProbeFile_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ProbeFile_Header
            End Get
        End Property

        Public ReadOnly Property StandardpartFile_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_StandardpartFile_Header
            End Get
        End Property
        ''' <summary>
        ''' Each language name in this menu is itself a resource entry, so its wording can vary by
        ''' culture like any other header.
        ''' </summary>
        Public ReadOnly Property Language_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Language_Header
            End Get
        End Property

        Public ReadOnly Property German As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_German_Header
            End Get
        End Property

        Public ReadOnly Property English As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_English_Header
            End Get
        End Property
        Public ReadOnly Property Czech As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Czech_Header
            End Get
        End Property

        ''' <summary>
        ''' Most properties from here to the end carry the MenuItem_ prefix in their names, while
        ''' their keys add a _Header suffix.
        ''' </summary>
        Public ReadOnly Property MenuItem_FilterLayerBits As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_FilterLayerBits_Header
            End Get
        End Property

        Public ReadOnly Property MenuItem_SectionCutPlanes As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_SectionCutPlanes_Header
            End Get
        End Property

        Public ReadOnly Property MenuItem_ProductStructure As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ProductStructure_Header
            End Get
        End Property

        Public ReadOnly Property MenuItem_ViewESFs As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ViewESFs_Header
            End Get
        End Property

        Public ReadOnly Property MenuItem_ViewMeasurementRoutine As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ViewMeasurementRoutine_Header
            End Get
        End Property

        Public ReadOnly Property MenuItem_Logfile As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Logfile_Header
            End Get
        End Property

        ''' <summary>
        ''' The key contains Open (MenuItem_OpenApplicationFolder_Header), though the property name
        ''' does not.
        ''' </summary>
        Public ReadOnly Property MenuItem_ApplicationFolder As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_OpenApplicationFolder_Header
            End Get
        End Property

        Public ReadOnly Property MenuItem_LicenseInfo As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_LicenseInfo_Header
            End Get
        End Property
        Public ReadOnly Property MenuItem_SaveCMStatus As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_SaveCMStatus_Header
            End Get
        End Property
        Public ReadOnly Property MenuItem_ViewSortedLists As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ViewSortedLists_Header
            End Get
        End Property
        ''' <summary>
        ''' Returns a fixed literal instead of a resource lookup, so this header shows the same text
        ''' under every language.
        ''' </summary>
        Public ReadOnly Property MenuItem_SelectFeatureinDatagrid As String
            Get
                Return "MenuItem_SelectFeatureinDatagrid"
            End Get
        End Property

        ''' <summary>
        ''' Declared with empty parentheses, which Visual Basic treats the same as none. It is still
        ''' a parameterless read-only property that bindings address by name.
        ''' </summary>
        Public ReadOnly Property Comments_Header() As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Comments_Header
            End Get
        End Property
        Public ReadOnly Property MessprogrammAnzeigen_Header() As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_MessprogrammAnzeigen_Header
            End Get
        End Property
        ''' <summary>
        ''' The key capitalizes ON, while the matching Off key does not. Keep that exact spelling
        ''' when looking up or renaming these resources.
        ''' </summary>
        Public ReadOnly Property CommentsFullDisplayOn_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_CommentsFullDisplayON_Header
            End Get
        End Property
        Public ReadOnly Property CommentsFullDisplayOff_Header As String
            Get
                Return Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_CommentsFullDisplayOff_Header
            End Get
        End Property
    End Class
End Namespace
