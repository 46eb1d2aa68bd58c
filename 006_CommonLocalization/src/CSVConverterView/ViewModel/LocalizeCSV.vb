' Gathers the CSV converter's localized UI strings into one object meant for binding from WPF. The
' constructor registers the new instance under the application resource key "AppLocalize",
' replacing an existing LocalizeCSV entry there, and then creates one section object per string
' group. Each section is exposed through a settable property, so callers can swap a group after
' construction. Localize_Buttons reads its captions straight from the ResourceCSVConverter
' resources on each access.
Namespace CSVConverterView.ViewModel
Public Class LocalizeCSV
    ''' <summary>
    ''' One field per string group; each starts as Nothing and is filled only by the constructor or
    ''' the matching property setter.
    ''' </summary>
    Protected _Dialog As Localize_Dialog
    Protected _Label As Localize_Label
    Protected _ToolTip As Localize_ToolTip
    Protected _MenuItems As Localize_MenuItems
    Protected _Title As Localize_Title
    Protected _Activity As Localize_Message
    Protected _Buttons As Localize_Buttons
    Protected _Text As Localize_Text
    Protected _Header As Localize_Header
    Protected _Filter As Localize_Filter
    Protected _TaskDialogs As Localize_TaskDialogs
    Protected _Validation As Localize_Validation
    Protected _Enumeration As Localize_Enumeration
    Protected _MessageBoxLocalize As Localize_MessageBox

    Public Sub New()
        ' Caption for the error box in the Catch block, giving "Localize - Sub New()".
        Dim sMethod As String = String.Format("{0} - {1}", "Localize", "Sub New()")
        Try
#Disable Warning CA1508
            'Hot fix for deleting the _Localize resource from app.xaml. 
            'TryFindResource get into an enless loop without checking for nothing. 
            If System.Windows.Application.Current IsNot Nothing Then
                ' TryFindResource returns Nothing instead of throwing when the key is not found.
                Dim obj As Object = System.Windows.Application.Current.TryFindResource("AppLocalize")
                ' Only an entry already stored under "AppLocalize" that is a LocalizeCSV gets
                ' replaced; when the key is missing or holds another type, the resources stay
                ' unchanged and this instance is not registered.
                If obj IsNot Nothing AndAlso TypeOf obj Is LocalizeCSV Then
                    ' Registration happens before the sections below are created, so for a short
                    ' time the registered object has Nothing in every section.
                    System.Windows.Application.Current.Resources("AppLocalize") = Me
                End If
            End If
#Enable Warning CA1508
            ' If any constructor below throws, the rest are skipped and keep Nothing; the error is
            ' only shown in a message box, not rethrown, so the caller still gets a half-filled
            ' object.
            _ToolTip = New Localize_ToolTip
            _Label = New Localize_Label
            _MenuItems = New Localize_MenuItems
            _Title = New Localize_Title
            _Buttons = New Localize_Buttons
            _Activity = New Localize_Message
            _Text = New Localize_Text
            _Header = New Localize_Header
            _Filter = New Localize_Filter
            _Dialog = New Localize_Dialog
            _Enumeration = New Localize_Enumeration
            _MessageBoxLocalize = New Localize_MessageBox
            _Validation = New Localize_Validation
            _TaskDialogs = New Localize_TaskDialogs
        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, sMethod, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Each section property returns or replaces its backing field with no null check and no change
    ''' notification, since the class does not implement INotifyPropertyChanged; replacing a section
    ''' after bindings have read it is not pushed to the UI.
    ''' </summary>
    Public Property Dialog() As Localize_Dialog
        Get
            Return _Dialog
        End Get
        Set(ByVal value As Localize_Dialog)
            _Dialog = value
        End Set
    End Property

    Public Property Label() As Localize_Label
        Get
            Return _Label
        End Get
        Set(ByVal value As Localize_Label)
            _Label = value
        End Set
    End Property

    Public Property ToolTip() As Localize_ToolTip
        Get
            Return _ToolTip
        End Get
        Set(ByVal value As Localize_ToolTip)
            _ToolTip = value
        End Set
    End Property

    Public Property MenuItems() As Localize_MenuItems
        Get
            Return _MenuItems
        End Get
        Set(ByVal value As Localize_MenuItems)
            _MenuItems = value
        End Set
    End Property

    Public Property Title() As Localize_Title
        Get
            Return _Title
        End Get
        Set(ByVal value As Localize_Title)
            _Title = value
        End Set
    End Property

    Public Property Activity() As Localize_Message
        Get
            Return _Activity
        End Get
        Set(ByVal value As Localize_Message)
            _Activity = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only alias for Activity that goes through the Activity getter, so setting Activity also
    ''' changes what Message returns.
    ''' </summary>
    Public ReadOnly Property Message() As Localize_Message
        Get
            Return Activity
        End Get

    End Property

    Public Property Buttons() As Localize_Buttons
        Get
            Return _Buttons
        End Get
        Set(ByVal value As Localize_Buttons)
            _Buttons = value
        End Set
    End Property

    Public Property Text() As Localize_Text
        Get
            Return _Text
        End Get
        Set(ByVal value As Localize_Text)
            _Text = value
        End Set
    End Property
    Public Property Header() As Localize_Header
        Get
            Return _Header
        End Get
        Set(ByVal value As Localize_Header)
            _Header = value
        End Set
    End Property
    Public Property Filter() As Localize_Filter
        Get
            Return _Filter
        End Get
        Set(ByVal value As Localize_Filter)
            _Filter = value
        End Set
    End Property
    Public Property TaskDialogs() As Localize_TaskDialogs
        Get
            Return _TaskDialogs
        End Get
        Set(ByVal value As Localize_TaskDialogs)
            _TaskDialogs = value
        End Set
    End Property

    Public Property Validation() As Localize_Validation
        Get
            Return _Validation
        End Get
        Set(ByVal value As Localize_Validation)
            _Validation = value
        End Set
    End Property
    Public Property Enumeration() As Localize_Enumeration
        Get
            Return _Enumeration
        End Get
        Set(ByVal value As Localize_Enumeration)
            _Enumeration = value
        End Set
    End Property
    Public Property MessageBoxLocalize() As Localize_MessageBox
        Get
            Return _MessageBoxLocalize
        End Get
        Set(ByVal value As Localize_MessageBox)
            _MessageBoxLocalize = value
        End Set
    End Property

End Class
''' <summary>
''' Button captions taken from ResourceCSVConverter; no value is cached here, so each read fetches
''' the string again from the resource class.
''' </summary>
Public Class Localize_Buttons
    Public ReadOnly Property Cancel() As String
        Get
            Return CSVKonverter.Resources.ResourceCSVConverter.btn_Cancel_Text
        End Get
    End Property
    Public ReadOnly Property Ok() As String
        Get
            Return CSVKonverter.Resources.ResourceCSVConverter.btn_Ok_Text
        End Get
    End Property
    Public ReadOnly Property Close() As String
        Get
            Return CSVKonverter.Resources.ResourceCSVConverter.btn_Close_Text
        End Get
    End Property
    Public ReadOnly Property PrintList() As String
        Get
            Return CSVKonverter.Resources.ResourceCSVConverter.btn_PrintList_Text
        End Get
    End Property
End Class
End Namespace
