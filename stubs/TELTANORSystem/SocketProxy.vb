' Stand-in for the framework's socket proxy (TELTANORSocketProxy). There is no network: SendCommand hands
' the request to the stand-in server for its task (StandInServers) and delivers every reply to this
' socket's callback, with the proxy itself as sender. A task with no server times out.
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

Namespace TELTANORNetBase

    Public Class TELTANORSocketProxy

        Public Structure MessageHeaderNET
            Public strCmd As String
            Public strOption As String
            Public strStatus As String
            Public strRec_Size As String
            Public strParm2_1 As String
        End Structure

        Public Enum ServerRequestStatus
            Complete
        End Enum

        Public Property TaskInfo As ServerTaskInfo
        Public ReadOnly Property ServerDataType As String = "ASCII"
        Private ReadOnly _callback As ISocketCallback
        Private ReadOnly _status As IServerStatus

        Friend Sub New(ByVal taskInfo As ServerTaskInfo, ByVal callback As ISocketCallback, ByVal status As IServerStatus)
            Me.TaskInfo = taskInfo
            _callback = callback
            _status = status
        End Sub

        Public Shared Function GetAdditionalSocket(ByVal name As String, ByVal taskInfo As ServerTaskInfo, ByVal server As String,
                                                   ByVal port As String, ByVal callback As ISocketCallback) As TELTANORSocketProxy
            Return New TELTANORSocketProxy(taskInfo, callback, StatusCallBack)
        End Function

        Public Sub SendCommand(ByVal request As ServerCommandInfo)
            If _status IsNot Nothing Then
                _status.NotifyStartProgress(Me)
                _status.NotifyProgress(Me, 50, "Request " & request.Cmd & "/" & request.CmdOption)
            End If
            Dim replies As List(Of ServerReply) = StandInServers.Answer(request)
            If _status IsNot Nothing Then _status.NotifyCloseProgress(Me)
            If replies Is Nothing Then
                _callback.SCK_CB_ServerTimedOut(Me)
                Exit Sub
            End If
            For Each reply As ServerReply In replies
                _callback.SCK_CB_ProcessCommand(Me, reply.Header, reply.Info, ServerRequestStatus.Complete)
            Next
        End Sub
    End Class

    ''' <summary>One message from a server.</summary>
    Friend Class ServerReply
        Public Header As TELTANORSocketProxy.MessageHeaderNET
        Public Info As String

        Public Sub New(ByVal request As ServerCommandInfo, ByVal status As String, ByVal info As String, Optional ByVal recSize As Integer = 0,
                       Optional ByVal cmdOption As String = Nothing)
            Header.strCmd = request.Cmd
            Header.strOption = If(cmdOption, request.CmdOption)
            Header.strStatus = status
            Header.strRec_Size = CStr(If(recSize > 0, recSize, request.RecSize))
            Header.strParm2_1 = ""
            Me.Info = info
        End Sub
    End Class

    ''' <summary>Routes a request to the stand-in server of its task module.</summary>
    Friend Module StandInServers
        Friend Function Answer(ByVal request As ServerCommandInfo) As List(Of ServerReply)
            Select Case request.TaskInfo.Task_Module
                Case "PRDPROC"
                    Return PRDProcessServer.Answer(request)
                Case "GLD"
                    Return FinanceServer.Answer(request)
            End Select
            Return Nothing
        End Function
    End Module

End Namespace
