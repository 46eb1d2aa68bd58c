' Supplies localized header texts for the CSV converter view's expanders, group box, grid and list
' columns, tab items and menu item. The constructor reads eight expander and group-box headers
' from ResourceCSVConverter once and stores them in protected fields. All other properties query
' ResourceCSVConverter on every read. The cached headers therefore keep the values obtained when
' the instance was created, while the others return whatever the resource class gives at the
' moment of reading. Failures are caught only during construction; the uncached getters let any
' exception from the resource lookup reach the caller.
Imports System.Windows
Imports Common.Localization.CSVKonverter.Resources

Namespace CSVConverterView.ViewModel
    Public Class Localize_Header

        ''' <summary>
        ''' These backing fields are filled by the constructor and returned unchanged by the
        ''' matching Expander_ and Groupbox_ properties. Because they are Protected, a derived class
        ''' can overwrite them after construction. Four of them are hidden from the debugger's
        ''' variable windows, and the rest are shown.
        ''' </summary>
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _Expander_FeatureDescription As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _Expander_FeatureAttributes As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _Expander_QualityCriteria As String
        Protected _Expander_ToolbarFeature As String
        Protected _Expander_ToolbarAlignment As String
        Protected _Expander_Alignment As String
        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _Expander_MeasurementStrategy As String
        Protected _Groupbox_SelectProbeFile As String

        ''' <summary>
        ''' Reads the eight cached headers in a fixed order inside one Try block. If a lookup
        ''' throws, the assignments already made stay, the remaining fields keep Nothing and their
        ''' properties return Nothing. For example, a failure on Expander_MeasurementStrategy_Header
        ''' leaves QualityCriteria, FeatureDescription and FeatureAttributes set, and leaves
        ''' MeasurementStrategy and the four fields after it empty.
        ''' </summary>
        Public Sub New()
            Try
                _Expander_QualityCriteria = ResourceCSVConverter.Expander_QualityCriteria_Header
                _Expander_FeatureDescription = ResourceCSVConverter.Expander_FeatureDescription_Header
                _Expander_FeatureAttributes = ResourceCSVConverter.Expander_FeatureAttributes_Header
                _Expander_MeasurementStrategy = ResourceCSVConverter.Expander_MeasurementStrategy_Header
                _Expander_ToolbarFeature = ResourceCSVConverter.Expander_ToolbarFeature_Header
                _Expander_ToolbarAlignment = ResourceCSVConverter.Expander_ToolbarAlignment_Header
                _Expander_Alignment = ResourceCSVConverter.Expander_Alignment_Header
                _Groupbox_SelectProbeFile = ResourceCSVConverter.Groupbox_SelectProbeFile_Header
            Catch ex As Exception
                ' Shows the exception text in a modal WPF message box and then lets construction
                ' finish normally, so the caller receives a partly filled instance instead of an
                ' exception.
                MessageBox.Show(ex.Message, "Localize_Header - Sub New()", MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End Try
        End Sub

        Public ReadOnly Property MissingFeature As String
            Get
                Return ResourceCSVConverter.MissingFeature_Header
            End Get
        End Property

        Public ReadOnly Property Column_LineNumber As String
            Get
                Return ResourceCSVConverter.Column_LineNumber_Header
            End Get
        End Property

        ''' <summary>
        ''' Returns the same DataGridTemplateColumn_Line_Header entry as
        ''' DataGridTemplateColumn_LineHeader, so both column headers always read the same text.
        ''' </summary>
        Public ReadOnly Property DataGridTemplateColumn_LineNumberHeader As String
            Get
                Return ResourceCSVConverter.DataGridTemplateColumn_Line_Header
            End Get
        End Property

        Public ReadOnly Property DataGridTemplateColumn_LineHeader As String
            Get
                Return ResourceCSVConverter.DataGridTemplateColumn_Line_Header
            End Get
        End Property

        Public ReadOnly Property DataGridTemplateColumn_RPSElementKommentar As String
            Get
                Return ResourceCSVConverter.DataGridTemplateColumn_RPSElementKommentar_Header
            End Get
        End Property

        Public ReadOnly Property DataGridTemplateColumn_DescriptionHeader As String
            Get
                Return ResourceCSVConverter.DataGridTemplateColumn_Description_Header
            End Get
        End Property

        Public ReadOnly Property DataGridTemplateColumn_FeatureHeader As String
            Get
                Return ResourceCSVConverter.DataGridTemplateColumn_Feature_Header
            End Get
        End Property

        Public ReadOnly Property GridViewColumn_Image_Header As String
            Get
                Return ResourceCSVConverter.GridViewColumn_Image_Header
            End Get
        End Property

        Public ReadOnly Property GridViewColumn_Feature_Header As String
            Get
                Return ResourceCSVConverter.GridViewColumn_Feature_Header
            End Get
        End Property

        Public ReadOnly Property GridViewColumn_Reason_Header As String
            Get
                Return ResourceCSVConverter.GridViewColumn_Reason_Header
            End Get
        End Property

        Public ReadOnly Property TabItem_NullVon As String
            Get
                ' The interpolated string passes the resource value through String.Format, which
                ' turns a Nothing resource into an empty string, whereas the other properties
                ' would return Nothing as is.
                Return $"{ResourceCSVConverter.TabItem_NullVon_Header}"
            End Get
        End Property

        Public ReadOnly Property TabItem_Fehlern As String
            Get
                Return ResourceCSVConverter.TabItem_Fehlern_Header
            End Get
        End Property

        Public ReadOnly Property TabItem_ErrorHeader As String
            Get
                Return ResourceCSVConverter.TabItem_Error_Header
            End Get
        End Property

        Public ReadOnly Property TabItem_WarningHeader As String
            Get
                Return ResourceCSVConverter.TabItem_Warning_Header
            End Get
        End Property

        Public ReadOnly Property TabItem_MessageHeader As String
            Get
                Return ResourceCSVConverter.TabItem_Message_Header
            End Get
        End Property

        Public ReadOnly Property Column_FileName As String
            Get
                Return ResourceCSVConverter.Column_FileName_Header
            End Get
        End Property

        Public ReadOnly Property MenuItem_SelectAll As String
            Get
                Return ResourceCSVConverter.MenuItem_SelectAll_Header
            End Get
        End Property

        Public ReadOnly Property Column_Type As String
            Get
                Return ResourceCSVConverter.Column_Type_Header
            End Get
        End Property

        Public ReadOnly Property Column_OPRStatement As String
            Get
                Return ResourceCSVConverter.Column_OPRStatement_Header
            End Get
        End Property

        ''' <summary>
        ''' Returns the value cached in the constructor rather than a fresh lookup, so it stays
        ''' fixed for the instance's lifetime unless a derived class reassigns the field.
        ''' </summary>
        Public ReadOnly Property Expander_FeatureDescription As String
            Get
                Return _Expander_FeatureDescription
            End Get
        End Property

        Public ReadOnly Property Expander_FeatureAttributes As String
            Get
                Return _Expander_FeatureAttributes
            End Get
        End Property

        Public ReadOnly Property Expander_QualityCriteria As String
            Get
                Return _Expander_QualityCriteria
            End Get
        End Property

        Public ReadOnly Property Expander_ToolbarFeature As String
            Get
                Return _Expander_ToolbarFeature
            End Get
        End Property

        Public ReadOnly Property Expander_ToolbarAlignment As String
            Get
                Return _Expander_ToolbarAlignment
            End Get
        End Property

        Public ReadOnly Property Expander_Alignment As String
            Get
                Return _Expander_Alignment
            End Get
        End Property

        Public ReadOnly Property Expander_MeasurementStrategy As String
            Get
                Return _Expander_MeasurementStrategy
            End Get
        End Property

        ''' <summary>
        ''' This field is assigned last in the constructor, so it stays Nothing whenever any of the
        ''' eight constructor lookups failed.
        ''' </summary>
        Public ReadOnly Property Groupbox_SelectProbeFile As String
            Get
                Return _Groupbox_SelectProbeFile
            End Get
        End Property

        ''' <summary>
        ''' Unlike the properties just above it, this one queries ResourceCSVConverter on every read
        ''' instead of returning a constructor-cached field.
        ''' </summary>
        Public ReadOnly Property Grouping_SectionCutPlaneNone As String
            Get
                Return ResourceCSVConverter.Grouping_SectionCutPlaneNone_Header
            End Get
        End Property

    End Class
End Namespace
