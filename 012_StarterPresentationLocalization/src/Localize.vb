''' <summary>
''' Root object for the Starter's texts, one member object per kind of text. StarterViewModel
''' creates it after setting the thread cultures; the application resource "LocalizeResource"
''' holds one for the views. The members read the resources on every access.
''' </summary>
Public Class Localize
    ''' <summary>
    ''' These are Protected, so a derived class can read or replace a member object without going
    ''' through the properties.
    ''' </summary>
    Protected _Title As LocalizeTitle
    Protected _Text As LocalizeText
    Protected _Message As LocalizeMessage
    Protected _Validation As LocalizeValidation
    Protected _Tooltip As LocalizeTooltip
    Protected _Progress As LocalizeProgress
    Protected _MenuItem As LocalizeMenuItem
    Protected _FileDialog As LocalizeFileDialog

    ''' <summary>
    ''' Every member object is made here, so no property returns Nothing unless a caller assigns
    ''' Nothing through its setter.
    ''' </summary>
    Public Sub New()
        String.Format("{0} - {1}", "Localize", "Sub New()")
        _Title = New LocalizeTitle
        _Text = New LocalizeText
        _Message = New LocalizeMessage
        _Validation = New LocalizeValidation
        _Tooltip = New LocalizeTooltip
        _Progress = New LocalizeProgress
        _MenuItem = New LocalizeMenuItem
        _FileDialog = New LocalizeFileDialog
    End Sub

    ''' <summary>
    ''' Setting a member swaps the whole object. Localize raises no change notification, so a
    ''' binding that has already read the old object keeps it.
    ''' </summary>
    Public Property Title() As LocalizeTitle
        Get
            Return _Title
        End Get
        Set(ByVal value As LocalizeTitle)
            _Title = value
        End Set
    End Property

    Public Property Text() As LocalizeText
        Get
            Return _Text
        End Get
        Set(ByVal value As LocalizeText)
            _Text = value
        End Set
    End Property

    ''' <summary>
    ''' LaunchPCD reads Message when it builds the error box of a failed launch step, so the box
    ''' takes the text current at that moment.
    ''' </summary>
    Public Property Message() As LocalizeMessage
        Get
            Return _Message
        End Get
        Set(ByVal value As LocalizeMessage)
            _Message = value
        End Set
    End Property

    Public Property Validation() As LocalizeValidation
        Get
            Return _Validation
        End Get
        Set(ByVal value As LocalizeValidation)
            _Validation = value
        End Set
    End Property

    Public Property Tooltip() As LocalizeTooltip
        Get
            Return _Tooltip
        End Get
        Set(ByVal value As LocalizeTooltip)
            _Tooltip = value
        End Set
    End Property

    Public Property Progress() As LocalizeProgress
        Get
            Return _Progress
        End Get
        Set(ByVal value As LocalizeProgress)
            _Progress = value
        End Set
    End Property

    ''' <summary>
    ''' LocalizeMenuItem and LocalizeFileDialog keep no fields, so any two of their instances return
    ''' the same texts for the same culture.
    ''' </summary>
    Public Property MenuItem() As LocalizeMenuItem
        Get
            Return _MenuItem
        End Get
        Set(ByVal value As LocalizeMenuItem)
            _MenuItem = value
        End Set
    End Property

    Public Property FileDialog() As LocalizeFileDialog
        Get
            Return _FileDialog
        End Get
        Set(ByVal value As LocalizeFileDialog)
            _FileDialog = value
        End Set
    End Property
End Class
