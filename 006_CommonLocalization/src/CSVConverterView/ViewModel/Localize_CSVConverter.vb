' Supplies localized strings to the CSV converter views through three bindable holder classes: one
' for message boxes, one for general texts and one for window and dialog titles. Every string
' comes from the resource class ResourceCSVConverter; what differs is when it is read. Most
' message-box texts are copied once in the Localize_MessageBox constructor, and two Localize_Text
' values are captured in its constructor. Every other property reads the resource on each get, so
' it reflects whatever the resource class returns at that moment. No member writes back to the
' resources, and none of the three classes uses another.
Namespace CSVConverterView.ViewModel

    ''' <summary>
    ''' Each property holds one LocalizedMessageBox, a Message/Caption pair for a prompt or notice.
    ''' Most instances are created by property initializers and filled by the constructor, so their
    ''' texts are fixed when the object is built. A caller that needs texts read again has to create
    ''' a new instance. DeleteMarkedFeatures and DeleteExistingFilter are the exceptions: they
    ''' refill themselves on every read.
    ''' </summary>
    Public Class Localize_MessageBox
        ''' <summary>
        ''' The read-only auto-property stops the reference from being replaced from outside, but
        ''' the returned object is mutable. A caller that changes its Message or Caption changes it
        ''' for every later reader of this instance.
        ''' </summary>
        Public ReadOnly Property ProductStructureFileIsMissing As LocalizedMessageBox = New LocalizedMessageBox

        Public ReadOnly Property MessprogrammWurdeGeöffnet As LocalizedMessageBox = New LocalizedMessageBox

        Public ReadOnly Property TasterDialogIstOffen As LocalizedMessageBox = New LocalizedMessageBox

        Public ReadOnly Property SelectedFileDoesNotMatchGenericSpecifications As LocalizedMessageBox = New LocalizedMessageBox

        Public ReadOnly Property MTALicenseIsMissing As LocalizedMessageBox = New LocalizedMessageBox

        ''' <summary>
        ''' The instance from this initializer does not survive construction, because the
        ''' constructor assigns the backing field _DuplicateFeaturesWereFoundDuringImport with a
        ''' new, filled object.
        ''' </summary>
        Public ReadOnly Property DuplicateFeaturesWereFoundDuringImport As LocalizedMessageBox = New LocalizedMessageBox

        Public ReadOnly Property ExportToCSV As LocalizedMessageBox = New LocalizedMessageBox

        ''' <summary>
        ''' Has no initializer, so it is Nothing until the last block of the constructor creates the
        ''' filled instance.
        ''' </summary>
        Private _CSVFileHeaderWasWritten As LocalizedMessageBox

        ''' <summary>
        ''' Returns the instance built in the constructor; its text stays as it was read then.
        ''' </summary>
        Public ReadOnly Property CSVFileHeaderWasWritten As LocalizedMessageBox
            Get
                Return _CSVFileHeaderWasWritten
            End Get
        End Property

        Public ReadOnly Property IXVIVANLicenseIsMissing As LocalizedMessageBox = New LocalizedMessageBox

        Public ReadOnly Property CloseApplication As LocalizedMessageBox = New LocalizedMessageBox

        Public ReadOnly Property ApplicationWillRestart As LocalizedMessageBox = New LocalizedMessageBox

        Public ReadOnly Property DefaultStandardPartFileAsWritten As LocalizedMessageBox = New LocalizedMessageBox

        Public ReadOnly Property DefaultStandardPartFileUpdate As LocalizedMessageBox = New LocalizedMessageBox

        Public ReadOnly Property ApplicationIsRunningAlready As LocalizedMessageBox = New LocalizedMessageBox

        Public ReadOnly Property PCDMISMussGestartetWerden As LocalizedMessageBox = New LocalizedMessageBox

        ''' <summary>
        ''' One instance is reused across reads. The getter overwrites its texts rather than
        ''' creating a new object, so references already held by callers see the refreshed values
        ''' too.
        ''' </summary>
        Private _DeleteMarkedFeatures As LocalizedMessageBox = New LocalizedMessageBox
        Public ReadOnly Property DeleteMarkedFeatures As LocalizedMessageBox
            Get
                ' Texts are reassigned on each get, so this prompt follows the resource values
                ' current at the time of the read. The constructor-filled boxes above keep the
                ' values from construction instead.
                _DeleteMarkedFeatures.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DeleteMarkedFeatures_Message
                _DeleteMarkedFeatures.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DeleteMarkedFeatures_Caption
                Return _DeleteMarkedFeatures
            End Get
        End Property
        ''' <summary>
        ''' Same pattern as DeleteMarkedFeatures: one reused object whose Message and Caption are
        ''' refreshed by the getter on every read.
        ''' </summary>
        Private _DeleteExistingFilter As LocalizedMessageBox = New LocalizedMessageBox
        Public ReadOnly Property DeleteExistingFilter As LocalizedMessageBox
            Get
                _DeleteExistingFilter.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DeleteExistingFilter_Message
                _DeleteExistingFilter.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DeleteExistingFilter_Caption
                Return _DeleteExistingFilter
            End Get
        End Property

        ''' <summary>
        ''' Copies message and caption resources into the instances created by the property
        ''' initializers, then builds two instances from scratch. Property initializers run before
        ''' this body, so every target object already exists when its fields are set here.
        ''' </summary>
        Public Sub New()
            MTALicenseIsMissing.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MTALicenseIsMissing_Message
            MTALicenseIsMissing.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MTALicenseIsMissing_Caption
            IXVIVANLicenseIsMissing.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.IXVIVANLicenseIsMissing_Message
            IXVIVANLicenseIsMissing.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.IXVIVANLicenseIsMissing_Caption
            CloseApplication.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.CloseApplication_Message
            CloseApplication.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.CloseApplication_Caption
            ' Resource keys do not always match the property names. This one uses the MessageBox_
            ' prefix, and ExportToCSV below draws on the SuccessfullyExportedToCSV keys, so
            ' renaming a property does not change which resource it shows.
            ApplicationWillRestart.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MessageBox_ApplicationWillRestart_Message
            ApplicationWillRestart.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MessageBox_ApplicationWillRestart_Caption
            ApplicationIsRunningAlready.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ApplicationIsRunningAlready_Message
            ApplicationIsRunningAlready.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ApplicationIsRunningAlready_Caption
            PCDMISMussGestartetWerden.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.PCDMISMussGestartetWerden_Message
            PCDMISMussGestartetWerden.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.PCDMISMussGestartetWerden_Caption
            DefaultStandardPartFileAsWritten.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DefaultStandardPartFileAsWritten_Message
            DefaultStandardPartFileAsWritten.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DefaultStandardPartFileAsWritten_Caption
            DefaultStandardPartFileUpdate.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DefaultStandardPartFileUpdate_Message
            DefaultStandardPartFileUpdate.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DefaultStandardPartFileUpdate_Caption
            ExportToCSV.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SuccessfullyExportedToCSV_Message
            ExportToCSV.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SuccessfullyExportedToCSV_Caption
            SelectedFileDoesNotMatchGenericSpecifications.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SelectedFileDoesNotMatchGenericSpecifications_Message
            TasterDialogIstOffen.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TasterDialogIstOffen_Message
            TasterDialogIstOffen.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TasterDialogIstOffen_Caption
            MessprogrammWurdeGeöffnet.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MessprogrammWurdeGeöffnet_Message
            MessprogrammWurdeGeöffnet.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MessprogrammWurdeGeöffnet_Caption
            ProductStructureFileIsMissing.Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ProductStructureFileIsMissing_Message
            ProductStructureFileIsMissing.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ProductStructureFileIsMissing_Caption

            ' The object-initializer form creates the instance and sets Caption and Message in one
            ' expression. The two values come from differently named keys,
            ' Messagebox_WriteCSVFile_Caption and Messagebox_TELRILIN_CSVFILEHEADER_GROUP.
            _CSVFileHeaderWasWritten = New LocalizedMessageBox() With {.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Messagebox_WriteCSVFile_Caption, .Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Messagebox_TELRILIN_CSVFILEHEADER_GROUP}
            ' Writes the backing field of the read-only auto-property
            ' DuplicateFeaturesWereFoundDuringImport, which Visual Basic allows inside the class.
            ' It replaces the object made by the property initializer.
            _DuplicateFeaturesWereFoundDuringImport = New LocalizedMessageBox() With {.Caption = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Messagebox_DuplicateFeaturesWereFoundDuringImport_Caption, .Message = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Messagebox_DuplicateFeaturesWereFoundDuringImport_Message}
        End Sub

        ''' <summary>
        ''' Plain holder with settable Message and Caption strings and no change notification. A
        ''' view bound to it is not told when these texts change after binding.
        ''' </summary>
        Public Class LocalizedMessageBox
            Public Property Message As String

            Public Property Caption As String
        End Class
    End Class

    ''' <summary>
    ''' Exposes label and status texts. Most getters read the resource class each time, while
    ''' UnDefiniert and Wahr are captured once by the constructor into protected fields.
    ''' </summary>
    Public Class Localize_Text
        ''' <summary>
        ''' UpperTolerance and LowerTolerance draw on TextBlock_ keys, while the ChangeFeatures
        ''' entries below use matching _Text keys. Each is read fresh on every get.
        ''' </summary>
        Public ReadOnly Property UpperTolerance As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TextBlock_UpperTol_Text
            End Get
        End Property

        Public ReadOnly Property LowerTolerance As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TextBlock_LowerTol_Text
            End Get
        End Property

        Public ReadOnly Property ChangeFeaturesAll As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeFeaturesAll_Text
            End Get
        End Property

        Public ReadOnly Property ChangeFeaturesXYZ As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeFeaturesXYZ_Text
            End Get
        End Property

        Public ReadOnly Property ChangeFeaturesNoXYZ As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeFeaturesNoXYZ_Text
            End Get
        End Property

        Public ReadOnly Property ChangeFeaturesMissingFidesLine As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeFeaturesMissingFidesLine_Text
            End Get
        End Property

        Public ReadOnly Property ChangeFeaturesTolerance As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeFeaturesTolerance_Text
            End Get
        End Property

        Public ReadOnly Property ChangeFeaturesKField As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeFeaturesKField_Text
            End Get
        End Property

        Public ReadOnly Property ChangeFeaturesReportVector As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ChangeFeaturesReportVector_Text
            End Get
        End Property

        Public ReadOnly Property OlderFileStatus As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.OlderFileStatus_Text
            End Get
        End Property

        Public ReadOnly Property NewerFileStatus As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.NewerFileStatus_Text
            End Get
        End Property

        Public ReadOnly Property CompareFiles As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.CompareFiles_Text
            End Get
        End Property

        ''' <summary>
        ''' Anzahl, Suchen and Laden follow the same read-on-get pattern. The property name plus
        ''' _Text gives the resource key.
        ''' </summary>
        Public ReadOnly Property Anzahl As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Anzahl_Text
            End Get
        End Property

        Public ReadOnly Property Suchen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Suchen_Text
            End Get
        End Property

        Public ReadOnly Property Laden As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Laden_Text
            End Get
        End Property

        ''' <summary>
        ''' Protected, so a derived class can set it. It is filled only in the constructor and stays
        ''' Nothing if the resource lookup there throws.
        ''' </summary>
        Protected _UnDefiniert As String

        Public ReadOnly Property UnDefiniert As String
            Get
                Return _UnDefiniert
            End Get
        End Property

        ''' <summary>
        ''' Has the same lifetime as _UnDefiniert: set once in the constructor, and left Nothing if
        ''' the lookup for _UnDefiniert or for this field throws.
        ''' </summary>
        Protected _Wahr As String

        Public ReadOnly Property Wahr As String
            Get
                Return _Wahr
            End Get
        End Property

        Public ReadOnly Property ReferencedFeaturesNotFound As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ReferencedFeaturesNotFound_Text
            End Get
        End Property

        Public ReadOnly Property VorhandeneNormteile As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.VorhandeneNormteile_Text
            End Get
        End Property
        Public ReadOnly Property BenötigteNormteile As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.BenötigteNormteile_Text
            End Get
        End Property

        Public ReadOnly Property Thickness As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Thickness_Text
            End Get
        End Property

        ''' <summary>
        ''' The two radio-button labels are kept with the other texts. Both read their keys directly
        ''' on each get, with no caching.
        ''' </summary>
        Public ReadOnly Property RadioButton_CreateNewMeasurementRoutine As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.RadioButton_CreateNewMeasurementRoutine_Text
            End Get
        End Property
        Public ReadOnly Property RadioButton_AppendToActiveMeasurementRoutine As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.RadioButton_AppendToActiveMeasurementRoutine_Text
            End Get
        End Property

        ''' <summary>
        ''' Captures the two texts. Any exception from the resource access is caught and shown in a
        ''' message box rather than rethrown, so construction completes and a view can still bind to
        ''' the other properties.
        ''' </summary>
        Public Sub New()
            Try
                ' Order matters on failure: if this lookup throws, the next line is skipped and
                ' both fields remain Nothing.
                _UnDefiniert = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.UnDefiniert_Text
                _Wahr = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Wahr_Text
            Catch ex As Exception
                ' Shows the exception message in the WPF MessageBox with a fixed caption naming
                ' the constructor, a single OK button and the exclamation icon.
                System.Windows.MessageBox.Show(ex.Message, "Localize_Text - Sub New()", System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation)
            End Try
        End Sub

    End Class

    ''' <summary>
    ''' Supplies window, panel, menu and dialog titles plus file-dialog filters, grouped by the view
    ''' markers in the comments. Every getter reads the resource class on each call and keeps
    ''' nothing.
    ''' </summary>
    Public Class Localize_Title
        Public ReadOnly Property Eigenschaften As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Eigenschaften_Title
            End Get
        End Property

        ''' <summary>
        ''' The property name and resource key differ: this title comes from
        ''' DockableContent_Properties_Title. A search for the property name among the resources
        ''' will not find it.
        ''' </summary>
        Public ReadOnly Property Einstellungen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DockableContent_Properties_Title
            End Get
        End Property

        Public ReadOnly Property Ausrichtungen As String
            Get
                ' Reads a display-name resource rather than a _Title key, so changing that
                ' resource entry also changes this title.
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Displayname_IsChangemanagerSupportEnabledFor_Alignments
            End Get
        End Property

        ' Lizenzen.axaml
        Public ReadOnly Property LizenzInformationen As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.LizenzInformationen_Header
            End Get
        End Property

        ' Messprogramm.axaml
        Public ReadOnly Property Messprogramm As String
            Get
                ' Messprogramm takes its text from a menu-item header resource, so the title and
                ' the menu entry share one string.
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_ViewMeasurementRoutine_Header
            End Get
        End Property

        ' Normteil.axaml
        Public ReadOnly Property MeasuredFeatures As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MeasuredFeatures_Title
            End Get
        End Property

        Public ReadOnly Property Normteil As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Normteil_Title
            End Get
        End Property

        ' Normteil - Infos verfügbarer Normteile
        Public ReadOnly Property SelectStandardPart As String
            Get
                ' The title text reuses a button tooltip resource.
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Button_StandardPart_ToolTipText
            End Get
        End Property

        Public ReadOnly Property EditExistingStandardPart As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.EditExistingStandardPart_Title
            End Get
        End Property

        Public ReadOnly Property AddNewStandardPart As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.AddNewStandardPart_Title
            End Get
        End Property

        ''' <summary>
        ''' Despite its name, this returns the SaveAsDialog_SelectFUMFile_Title resource. Callers
        ''' that bind it as a tooltip get that dialog title text.
        ''' </summary>
        Public ReadOnly Property F9_ToolTip As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SaveAsDialog_SelectFUMFile_Title
            End Get
        End Property

        ' Normteile.axaml
        Public ReadOnly Property Normteile As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Normteile_Title
            End Get
        End Property

        Public ReadOnly Property AuswahlPCDElement As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.AuswahlPCDElement_Title
            End Get
        End Property

        ' Passpunkttafel.axaml
        Public ReadOnly Property DocumentContent_InListenSortiert As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DocumentContent_InListenSortiert_Title
            End Get
        End Property

        ' RXHMEAS.axaml
        Public ReadOnly Property Dispatcher_Title As String
            Get
                ' Like Messprogramm, this title shares a menu-item header resource.
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.MenuItem_Dispatcher_Header
            End Get
        End Property

        ' Kopfdaten.axaml
        Public ReadOnly Property Kopfdaten As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Kopfdaten_Title
            End Get
        End Property

        ''' <summary>
        ''' Kopfdaten and CSVDateiKopfdaten are separate keys, so the plain header title and the
        ''' CSV-file header title can be translated independently.
        ''' </summary>
        Public ReadOnly Property CSVDateiKopfdaten As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.CSVDateiKopfdaten_Title
            End Get
        End Property

        Public ReadOnly Property SaveAsDialog_IXVIVANIppDatei_Title As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SaveAsDialog_IXVIVANIppDatei_Title
            End Get
        End Property

        ''' <summary>
        ''' The _Filter properties return the resource string unchanged. Any file-dialog filter
        ''' syntax it needs has to be present in the resource entry itself, because nothing here
        ''' builds or checks it.
        ''' </summary>
        Public ReadOnly Property SaveAsDialog_IXVIVANIppDatei_Filter As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SaveAsDialog_IXVIVANIppDatei_Filter
            End Get
        End Property

        Public ReadOnly Property SaveAsDialog_DCA3Plus_Title As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SaveAsDialog_DCA3Plus_Title
            End Get
        End Property

        Public ReadOnly Property SaveAsDialog_DCA3Plus_Filter As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SaveAsDialog_DCA3Plus_Filter
            End Get
        End Property

        Public ReadOnly Property SaveAsDialog_IXVIVANIppDMSDatei_Title As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SaveAsDialog_IXVIVANIppDMSDatei_Title
            End Get
        End Property
        Public ReadOnly Property SaveAsDialog_IXVIVANIppDMSDatei_Filter As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SaveAsDialog_IXVIVANIppDMSDatei_Filter
            End Get
        End Property

        Public ReadOnly Property CSVDateiUndefiniertesSet As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.CSVDateiUndefiniertesSet_Title
            End Get
        End Property

        Public ReadOnly Property LayoutDocument_MissingReferenceFeaturesOnOPR As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.LayoutDocument_MissingReferenceFeaturesOnOPR_Title
            End Get
        End Property

        Public ReadOnly Property Window_MissingReferenceFeaturesInOPRCommands As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Window_MissingReferenceFeaturesInOPRCommands_Title
            End Get
        End Property

        Public ReadOnly Property SelectFileToPrint As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SelectFileToPrint_Title
            End Get
        End Property

        Public ReadOnly Property ErrorAndWarnings As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ErrorAndWarnings_Title
            End Get
        End Property

        Public ReadOnly Property OpenCSVFile_DCA3 As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.OpenCSVFile_DCA3_Title
            End Get
        End Property

        Public ReadOnly Property OpenFilterDatei As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.OpenFilterDatei_Title
            End Get
        End Property

        ''' <summary>
        ''' Last of the open-file titles; like the others it is read fresh on every get. Adding a
        ''' title means adding a resource key and a getter in the same pattern.
        ''' </summary>
        Public ReadOnly Property OpenCSVFile_BMWIPP As String
            Get
                Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.OpenCSVFile_BMWIPP_Title
            End Get
        End Property
    End Class
End Namespace
