' Holds an arbitrary object in the Data dependency property, so it can sit in WPF resources as a
' bindable value.
Imports System.Windows

Public Class BindingProxy
  Inherits Freezable

  Protected Overrides Function CreateInstanceCore() As Freezable
    ' Freezable requires this factory to build new instances when it clones itself.
    Return New BindingProxy()
  End Function

  Public Shared ReadOnly DataProperty As DependencyProperty =
        DependencyProperty.Register(NameOf(Data), GetType(Object), GetType(BindingProxy), New UIPropertyMetadata(Nothing))

  Public Property Data As Object
    Get
      Return GetValue(DataProperty)
    End Get
    Set(ByVal value As Object)
      SetValue(DataProperty, value)
    End Set
  End Property

End Class
