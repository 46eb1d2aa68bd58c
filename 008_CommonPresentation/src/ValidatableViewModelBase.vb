Imports System.ComponentModel
Imports System.Collections
Imports System.Runtime.CompilerServices
Imports System.ComponentModel.DataAnnotations
Imports System.IO

''' <summary>
''' Keeps error messages per property name. An entry exists only while that property has at
''' least one message, which is what HasErrors relies on.
''' </summary>
Public Class ValidatableViewModelBase
    Inherits ViewModelBase
    Implements INotifyDataErrorInfo


    Private _errors As Dictionary(Of String, List(Of String)) = New Dictionary(Of String, List(Of String))()

    ''' <summary>
    ''' actual implementation for INotifyDataErrorInfo(INFC)
    ''' </summary>
    ''' <param name="propertyName"></param>
    ''' <returns></returns>
    Public Function GetErrors(ByVal propertyName As String) As IEnumerable Implements INotifyDataErrorInfo.GetErrors

        ' Nothing is returned both for a Nothing name and for a property with no recorded
        ' errors. Object-level errors are never reported.
        If propertyName IsNot Nothing AndAlso Me._errors.ContainsKey(propertyName) Then

            Return Me._errors(propertyName)

        Else

            Return Nothing

        End If

    End Function

    Public ReadOnly Property HasErrors As Boolean Implements INotifyDataErrorInfo.HasErrors
        Get

            Return Me._errors.Count > 0

        End Get
    End Property

    Public Event ErrorsChanged As EventHandler(Of DataErrorsChangedEventArgs) Implements INotifyDataErrorInfo.ErrorsChanged


    ''' <summary>
    ''' raise PropertyChanged event, validate the property and raise ErrorsChanged event 
    ''' </summary>
    ''' <typeparam name="T">Value type</typeparam>
    ''' <param name="member"></param>
    ''' <param name="val"></param>
    ''' <param name="propertyName"></param>
    Protected Overrides Sub SetProperty(Of T)(ByRef member As T, ByVal val As T, <CallerMemberName> Optional ByVal propertyName As String = Nothing)

        ' The base method stores the value and notifies first. It returns early on an equal
        ' value, but validation and ErrorsChanged still run here.
        MyBase.SetProperty(member, val, propertyName)

        Me.ValidateProperty(propertyName, val)

    End Sub

    ' <summary>
    ' raise PropertyChanged event and raise ErrorsChanged event if filename does not exist
    ' </summary>
    ''' <typeparam name="T">Value type</typeparam>
    ''' <param name="member"></param>
    ''' <param name="val"></param>
    ''' <param name="propertyName"></param>
    Protected Sub SetFilenameProperty(Of T)(ByRef member As T, ByVal val As T, <CallerMemberName> Optional ByVal propertyName As String = Nothing)

        MyBase.SetProperty(member, val, propertyName)

        Me.ValidatePropertyFilename(propertyName, val)

    End Sub

    Private Sub ValidateProperty(Of T)(propertyName As String, value As T)

        Dim errors As Generic.List(Of ValidationResult) = New Generic.List(Of ValidationResult)()

        ' propertyName must name a property of the runtime type, because the validation
        ' attributes are looked up by that name.
        Dim context = New ValidationContext(Me) With {.MemberName = propertyName}

        'Validate for regular Annotations
        Validator.TryValidateProperty(value, context, errors)

        If errors.Any Then

            'Property is invalid, add errors
            Me._errors(propertyName) = errors.Select(Of String)(Function(c) c.ErrorMessage).ToList()

        Else
            Me._errors.Remove(propertyName)

        End If

        ' Raised after every validation, even when the error set did not change.
        RaiseEvent ErrorsChanged(Me, New DataErrorsChangedEventArgs(propertyName))

    End Sub

    Public Sub ValidatePropertyFilename(Of T)(propertyName As String, value As T)

        Dim errors As Generic.List(Of ValidationResult) = New Generic.List(Of ValidationResult)()

        Dim context = New ValidationContext(Me) With {.MemberName = propertyName}

        ' Validate for regular Annotations
        If value Is Nothing OrElse String.IsNullOrEmpty(value.ToString()) Then

            Validator.TryValidateProperty(value, context, errors)

        Else

            ' FileInfo throws on a malformed path, and that exception is not caught here.
            Dim myFile As FileInfo = New FileInfo(value.ToString())

            ' Exists is False for a directory path, so a folder also gets "File does not
            ' exist".
            If Not myFile.Exists Then

                errors.Add(New ValidationResult("File does not exist"))

            End If

        End If

        If errors.Any Then

            'Property is invalid, add errors
            Me._errors(propertyName) = errors.Select(Of String)(Function(c) c.ErrorMessage).ToList()

        Else

            Me._errors.Remove(propertyName)

        End If

        RaiseEvent ErrorsChanged(Me, New DataErrorsChangedEventArgs(propertyName))
    End Sub

End Class
