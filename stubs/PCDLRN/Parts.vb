' Stand-in for the smaller objects of PC-DMIS's automation library PCDLRN that the callers name:
' the parts of a command (comment, load probe, dimension, …), the expression result Variable and
' other objects passed on. Only the members the callers use; a part nobody reads into is an empty
' interface. Only PC-DMIS makes these objects.

Public Interface IComment
    Function GetLine(Line As Integer) As String
    Function SetLine(Line As Integer, Text As String) As Boolean
    Function AddLine(Text As String) As Boolean
    Function RemoveLine(Line As Integer) As Boolean
    Property CommentType() As ENUM_PCD_COMMENT_TYPES
    Property ID() As String
    Property Comment() As String
    Property Input() As String
End Interface

Public Interface Comment
    Inherits IComment
End Interface

''' <summary>
''' The result of an expression.
''' </summary>
Public Interface Variable
    ReadOnly Property StringValue As String
    ReadOnly Property DoubleValue As Double
    ReadOnly Property CommandValue As Command
End Interface

Public Interface LoadProbe
    Property FileName As String
End Interface

Public Interface DimensionCmd
    ''' <summary>
    ''' The ID of the first feature the dimension is taken on.
    ''' </summary>
    ReadOnly Property Feat1 As String
End Interface

Public Interface ActiveTip
End Interface

Public Interface ModalCmd
End Interface

Public Interface MoveCmd
End Interface

Public Interface FlowControlCmd
End Interface

Public Interface BladeScanCommand
End Interface

Public Interface IBasicScan
End Interface

Public Interface Calibration
End Interface

Public Interface Attach
End Interface

Public Interface ExternalCommand
End Interface

Public Interface OPTIONPROBE
End Interface

Public Interface LEAPFROG
End Interface

Public Interface OptMotion
End Interface

Public Interface ArrayIndex
End Interface

Public Interface FileIO
End Interface

Public Interface TempComp
End Interface

Public Interface DispMetaFile
End Interface

Public Interface STATISTICS
End Interface

Public Interface TRACEFIELD
End Interface

Public Interface DimFormat
End Interface

Public Interface DimInfo
End Interface

Public Interface LoadMachine
End Interface

Public Interface DataTypes
End Interface

Public Interface ToolkitInternalCommands
End Interface

Public Interface Strategies
End Interface

Public Interface FCFCommand
End Interface

Public Interface ToleranceCommand
End Interface

Public Interface DmisDialog
End Interface

Public Interface DigitalThreadID
End Interface

Public Interface DigitalThreadIDArray
End Interface

Public Interface DigitalThreadIDPairArray
End Interface

Public Interface QualificationSettings
End Interface

Public Interface MiniroutineInfoList
End Interface

Public Interface MarkedSetInfoList
End Interface

Public Interface CadModel
End Interface

Public Interface QuickFeatureSelection
End Interface

Public Interface Targets
End Interface
