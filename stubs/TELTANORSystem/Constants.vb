' Stand-in for the framework's constants and structures (TELTANORSystem.ConstantsAndStructures):
' only the types and members that JalnoTor names.
Namespace ConstantsAndStructures.TELTANORDataStructures

    Public Structure ServerTaskInfo
        Public Task_App As String
        Public Task_Module As String
        Public Task_Task As String
    End Structure

    ''' <summary>One request to a server: command, option, status, flag and data.</summary>
    Public Class ServerCommandInfo
        Public TaskInfo As ServerTaskInfo
        Public Cmd As String
        Public CmdOption As String
        Public Status As String
        Public Flag As String
        Public Data As String
        Public RecSize As Integer
        Public RecCount As Integer
        Public MessParm_2_1 As String = ""
        Public MessParm_2_2 As String = ""
        Public MessParm_2_3 As String = ""

        Public Sub New(ByVal taskInfo As ServerTaskInfo, ByVal cmd As String, ByVal cmdOption As String, ByVal status As String,
                       ByVal flag As String, ByVal data As String, Optional ByVal parm1 As String = "NONE",
                       Optional ByVal parm2 As String = "NONE", Optional ByVal recSize As Integer = 0, Optional ByVal recCount As Integer = 0)
            Me.TaskInfo = taskInfo
            Me.Cmd = cmd
            Me.CmdOption = cmdOption
            Me.Status = status
            Me.Flag = flag
            Me.Data = data
            Me.RecSize = recSize
            Me.RecCount = recCount
        End Sub
    End Class

End Namespace

Namespace ConstantsAndStructures.TELTANOREnumerations

    Public Enum TELTANORCaptionlabelPosition
        BeforeLabel
        [Default]
    End Enum

    Public Enum TELTANORControlGrowToFitSpecs
        NoGrow
    End Enum

    Public Enum TELTANORDateOnErrorSpecs
        None
        useDefault
    End Enum

    Public Enum TELTANORDatePickerStyle
        Reg
        BlankFirst
    End Enum

    Public Enum TELTANORDateTimeFormat
        dateFormat
        YYYYMMDD
    End Enum

    Public Enum TELTANORTextSpec
        None
        StandardInputText
        MoneySingleCell
        DateFYPrd
    End Enum

    Public Enum TELTANORStatusStripMode
        BothMessageAndVersion
    End Enum

    Public Enum DATA_FORM_MODE
        FORM_IS_UNKNOWN
    End Enum

    Public NotInheritable Class TELTANORStrings
    End Class

End Namespace
