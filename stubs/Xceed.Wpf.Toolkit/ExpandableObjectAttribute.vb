' Stand-in for the ExpandableObject attribute of the Extended WPF Toolkit (Xceed): it marks a
' property whose value the toolkit's PropertyGrid shows as an expandable sub-grid. Here it only
' marks; no PropertyGrid reads it.
Namespace PropertyGrid.Attributes
    <AttributeUsage(AttributeTargets.Property Or AttributeTargets.Class)>
    Public Class ExpandableObjectAttribute
        Inherits Attribute
    End Class
End Namespace
