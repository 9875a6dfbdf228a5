' Wraps a fixed set of server file requests as blocking calls: get or set, delete, name
' translation, write, read, file info, command run with captured output, job submission and
' existence check. Each method that sends a request clears the shared _LastExecuted, attaches its
' own receive handler and HandleTimeoutFileProcessing to _JS01SCB, and sends a ServerCommandInfo
' whose second argument is "02" and whose third picks the operation. It then spins on DoEvents
' while _IsWaitingOnServer or _IsProcessing is set. The matching handler detaches itself, fills
' _LastExecuted from the reply header, strInfo or cached records, and clears the flags, after
' which the caller's ServerFileInfo receives the results. The flags, _Records and _LastExecuted
' are Shared, so only one request may be in flight at a time.
Imports TELTANORSystem.TELTANORNet.Socket
Imports TELTANORSystem.Shared.Security
Imports TELTANORSystem.TELTANORNetBase

Public NotInheritable Class PRDProcessServerCalls
#Region "PRDPROCDeclares"

    Private Shared _ServerFileInfo As ServerFileInfo = New ServerFileInfo
    ''' <summary>
    ''' _LastExecuted collects each reply. Request methods Clear it before sending, the receive
    ''' handlers fill it, and after the wait loop the request method copies its fields to the
    ''' caller's ServerFileInfo. ServerFileRead, ServerFileCMD2FileGetResult and
    ''' ServerFileCheckFileExists hand over its FileLines list object itself. The next Clear gives
    ''' _LastExecuted a new list, so a list already handed to a caller is not emptied by later
    ''' requests.
    ''' </summary>
    Private Shared _LastExecuted As ServerFileInfo = New ServerFileInfo

    ''' <summary>
    ''' Carries one request's inputs (file name, record width, append flag, command text, job
    ''' options) and its outputs (status, value, success, lines and the RET_ file-info fields). Most
    ''' string properties trim trailing spaces on set and get, so padded text passed through them
    ''' loses its tail padding. The RET_ properties store their values exactly as given.
    ''' </summary>
    Public Class ServerFileInfo
        Private _FileName As String
        Private _FileExtend As Boolean
        Private _FileLineLength As Integer
        Private _FileLines As ArrayList
        Private _FileNameSTDLIST As String
        Private _ExecuteCommand As String
        Private _ExecuteCommandValue As String
        Private _ExecuteAppUser As String
        Private _ExecuteExeAsUser As String
        Private _ExecuteNice As Integer
        Private _ExecuteStartPriority As Integer
        Private _ExecuteQueueName As String
        Private _ExecuteTitle As String
        Private _ExecuteDateTime As String
        Private _ExecuteVerbose As Boolean
        Private _ProcessReturnValue As String
        Private _ProcessReturnStatus As String
        Private _ProcessSuccess As Boolean
        Private _JobNumber As String
        Private _RET_FullFileName As String
        Private _RET_FINFO_STATUS As String
        Private _RET_FDATE_STATUS As String
        Private _RET_FSIZE_STATUS As String
        Private _RET_FSEC_STATUS As String
        Private _RET_FDATE_CREATE_TIMESTAMP As String
        Private _RET_FDATE_MODIFY_TIMESTAMP As String
        Private _RET_FDATE_ACCESS_TIMESTAMP As String
        Private _RET_FSEC_USER As String
        Private _RET_FSEC_GROUP As String
        Private _RET_FSEC_PERMISSIONS As String
        Private _RET_FINFO_REC_Len As Integer
        Private _RET_FINFO_NUM_RECS As Integer
        Private _RET_FINFO_NUM_USER_LABELS As Integer
        Private _RET_FSIZE_NUM_BYTES As Integer
        ''' <summary>
        ''' A value of -1 for nice and start priority means not given: ServerFileExecuteServerJob
        ''' adds -n and -p only for values above -1. Records default to 256 characters, the width
        ''' used by write and read unless the caller changes it. The numeric RET_ fields start at 0.
        ''' The Clear call at the end is what creates the FileLines list, so every new instance
        ''' starts with an empty list instead of Nothing.
        ''' </summary>
        Sub New()
            _FileName = ""
            _FileExtend = False
            _FileLineLength = 256
            _FileNameSTDLIST = ""
            _ExecuteCommand = ""
            _ExecuteCommandValue = ""
            _ExecuteAppUser = ""
            _ExecuteExeAsUser = ""
            _ExecuteNice = -1
            _ExecuteStartPriority = -1
            _ExecuteQueueName = ""
            _ExecuteTitle = ""
            _ExecuteDateTime = ""
            _ExecuteVerbose = True
            _ProcessReturnValue = ""
            _ProcessReturnStatus = ""
            _JobNumber = ""
            _RET_FullFileName = ""
            _RET_FINFO_STATUS = ""
            _RET_FDATE_STATUS = ""
            _RET_FSIZE_STATUS = ""
            _RET_FSEC_STATUS = ""
            _RET_FDATE_CREATE_TIMESTAMP = ""
            _RET_FDATE_MODIFY_TIMESTAMP = ""
            _RET_FDATE_ACCESS_TIMESTAMP = ""
            _RET_FSEC_USER = ""
            _RET_FSEC_GROUP = ""
            _RET_FSEC_PERMISSIONS = ""
            Clear()
        End Sub
        ''' <summary>
        ''' Resets only the command and result fields and replaces FileLines with a new empty list.
        ''' FileName, record width, the append flag, the job options and the RET_ values survive, so
        ''' a reused instance carries its earlier options into the next job.
        ''' </summary>
        Public Sub Clear()
            _FileLines = New ArrayList
            _ExecuteCommandValue = ""
            _ExecuteCommand = ""
            _ProcessReturnStatus = ""
            _ProcessReturnValue = ""
            _ProcessSuccess = False
            _JobNumber = ""
        End Sub
        Public Property JobNumber() As String
            Get
                ' The getter derives the number from the lines and does not read _JobNumber. The
                ' first line whose first five characters are "Job #" yields the next five
                ' characters, untrimmed. "Job #12345 queued" gives "12345"; "Job #7" is padded to
                ' "Job #7    " and gives "7    ". With no such line the result is an empty string.
                Dim TR As String = ""
                Dim IND As Integer

                For IND = 0 To _FileLines.Count - 1
                    If _FileLines.Item(IND).ToString.PadRight(10).Substring(0, 5) = "Job #" Then
                        TR = _FileLines.Item(IND).ToString.PadRight(10).Substring(5, 5)
                        Exit For
                    End If
                Next
                Return TR
            End Get
            Set(ByVal Value As String)
                _JobNumber = Value
            End Set
        End Property
        Public Property ProcessSuccess() As Boolean
            Get
                Return _ProcessSuccess
            End Get
            Set(ByVal Value As Boolean)
                _ProcessSuccess = Value
            End Set
        End Property
        Public Property ProcessReturnValue() As String
            Get
                Return _ProcessReturnValue
            End Get
            Set(ByVal Value As String)
                _ProcessReturnValue = Value
            End Set
        End Property
        Public Property ProcessReturnStatus() As String
            Get
                Return _ProcessReturnStatus
            End Get
            Set(ByVal Value As String)
                _ProcessReturnStatus = Value
            End Set
        End Property
        Public Property FileName() As String
            Get
                Return _FileName.TrimEnd
            End Get
            Set(ByVal Value As String)
                _FileName = Value.TrimEnd
            End Set
        End Property
        Public Property FileNameSTDLIST() As String
            Get
                Return _FileNameSTDLIST.TrimEnd
            End Get
            Set(ByVal Value As String)
                _FileNameSTDLIST = Value.TrimEnd
            End Set
        End Property

        Public Property FileExtend() As Boolean
            Get
                Return _FileExtend
            End Get
            Set(ByVal Value As Boolean)
                _FileExtend = Value
            End Set
        End Property
        ''' <summary>
        ''' Record width. ServerFileWrite pads or cuts every line to this width and sends it as the
        ''' record size; read and command requests send it too. ServerReadFileInfo leaves it at 256
        ''' on return, whatever it was before the call.
        ''' </summary>
        Public Property FileLineLength() As Integer
            Get
                Return _FileLineLength
            End Get
            Set(ByVal Value As Integer)
                _FileLineLength = Value
            End Set
        End Property
        ''' <summary>
        ''' The setter keeps the given ArrayList object itself. The request methods use this to hand
        ''' _LastExecuted's list to the caller.
        ''' </summary>
        Public Property FileLines() As ArrayList
            Get
                Return _FileLines
            End Get
            Set(ByVal Value As ArrayList)
                _FileLines = Value
            End Set
        End Property
        Public ReadOnly Property FileLineCount() As Integer
            Get
                Return FileLines.Count
            End Get
        End Property
        ''' <summary>
        ''' Trailing spaces are cut, so fixed-width records read from the server come back without
        ''' their right padding.
        ''' </summary>
        Public Sub FileLineAdd(ByVal newline As String)
            FileLines.Add(newline.TrimEnd)
        End Sub
        ''' <summary>
        ''' Inserts the new line after the first line equal to findline, with both compared trimmed
        ''' at the end. For lines A, B, C with findline B, the result is A, B, new, C. If findline
        ''' is absent, IndexOf gives -1, which is raised to 0, so the line goes in at index 1, after
        ''' the first line. On an empty list Insert(1) throws, and the method returns False.
        ''' </summary>
        Public Function InsertLine(ByVal newline As String, ByVal findline As String) As Boolean
            Dim IND As Integer
            IND = _FileLines.IndexOf(findline.TrimEnd)
            If ((IND < -1) Or (IND > _FileLines.Count - 1)) Then Return False
            If (IND < 0) Then IND = 0
            Try
                _FileLines.Insert(IND + 1, newline.TrimEnd)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Property ExecuteCommand() As String
            Get
                Return _ExecuteCommand.TrimEnd
            End Get
            Set(ByVal Value As String)
                _ExecuteCommand = Value.TrimEnd
            End Set
        End Property
        Public Property ExecuteCommandValue() As String
            Get
                Return _ExecuteCommandValue.TrimEnd
            End Get
            Set(ByVal Value As String)
                _ExecuteCommandValue = Value.TrimEnd
            End Set
        End Property
        Public Property ExecuteAppUser() As String
            Get
                Return _ExecuteAppUser.TrimEnd
            End Get
            Set(ByVal Value As String)
                _ExecuteAppUser = Value.TrimEnd
            End Set
        End Property
        Public Property ExecuteExeAsUser() As String
            Get
                Return _ExecuteExeAsUser.TrimEnd
            End Get
            Set(ByVal Value As String)
                _ExecuteExeAsUser = Value.TrimEnd
            End Set
        End Property
        Public Property ExecuteNice() As Integer
            Get
                Return _ExecuteNice
            End Get
            Set(ByVal Value As Integer)
                _ExecuteNice = Value
            End Set
        End Property
        Public Property ExecuteStartPriority() As Integer
            Get
                Return _ExecuteStartPriority
            End Get
            Set(ByVal Value As Integer)
                _ExecuteStartPriority = Value
            End Set
        End Property
        Public Property ExecuteQueueName() As String
            Get
                Return _ExecuteQueueName.TrimEnd
            End Get
            Set(ByVal Value As String)
                ' Any non-empty value, even one of only spaces, shows a message box on each set,
                ' so code that sets a queue name stops until the user dismisses it.
                If (Value.Length > 0) Then MsgBox("Queue MUST EXIST on Server")
                _ExecuteQueueName = Value.TrimEnd
            End Set
        End Property
        Public Property ExecuteTitle() As String
            Get
                Return _ExecuteTitle.TrimEnd
            End Get
            Set(ByVal Value As String)
                _ExecuteTitle = Value.TrimEnd
            End Set
        End Property
        Public Property ExecuteDateTime() As String
            Get
                Return _ExecuteDateTime.TrimEnd
            End Get
            Set(ByVal Value As String)
                _ExecuteDateTime = Value.TrimEnd
            End Set
        End Property
        Public Property ExecuteVerbose() As Boolean
            Get
                Return _ExecuteVerbose
            End Get
            Set(ByVal Value As Boolean)
                _ExecuteVerbose = Value
            End Set
        End Property
        ''' <summary>
        ''' The RET_ properties are set only by ServerReadFileInfo, from fixed columns of the info
        ''' record.
        ''' </summary>
        Public Property RET_FullFileName() As String
            Get
                Return _RET_FullFileName
            End Get
            Set(ByVal Value As String)
                _RET_FullFileName = Value
            End Set
        End Property
        Public Property RET_FINFO_STATUS() As String
            Get
                Return _RET_FINFO_STATUS
            End Get
            Set(ByVal Value As String)
                _RET_FINFO_STATUS = Value
            End Set
        End Property
        Public Property RET_FDATE_STATUS() As String
            Get
                Return _RET_FDATE_STATUS
            End Get
            Set(ByVal Value As String)
                _RET_FDATE_STATUS = Value
            End Set
        End Property
        Public Property RET_FSIZE_STATUS() As String
            Get
                Return _RET_FSIZE_STATUS
            End Get
            Set(ByVal Value As String)
                _RET_FSIZE_STATUS = Value
            End Set
        End Property
        Public Property RET_FSEC_STATUS() As String
            Get
                Return _RET_FSEC_STATUS
            End Get
            Set(ByVal Value As String)
                _RET_FSEC_STATUS = Value
            End Set
        End Property
        Public Property RET_FDATE_CREATE_TIMESTAMP() As String
            Get
                Return _RET_FDATE_CREATE_TIMESTAMP
            End Get
            Set(ByVal Value As String)
                _RET_FDATE_CREATE_TIMESTAMP = Value
            End Set
        End Property
        Public Property RET_FDATE_MODIFY_TIMESTAMP() As String
            Get
                Return _RET_FDATE_MODIFY_TIMESTAMP
            End Get
            Set(ByVal Value As String)
                _RET_FDATE_MODIFY_TIMESTAMP = Value
            End Set
        End Property
        Public Property RET_FDATE_ACCESS_TIMESTAMP() As String
            Get
                Return _RET_FDATE_ACCESS_TIMESTAMP
            End Get
            Set(ByVal Value As String)
                _RET_FDATE_ACCESS_TIMESTAMP = Value
            End Set
        End Property
        Public Property RET_FSEC_USER() As String
            Get
                Return _RET_FSEC_USER
            End Get
            Set(ByVal Value As String)
                _RET_FSEC_USER = Value
            End Set
        End Property
        Public Property RET_FSEC_GROUP() As String
            Get
                Return _RET_FSEC_GROUP
            End Get
            Set(ByVal Value As String)
                _RET_FSEC_GROUP = Value
            End Set
        End Property
        Public Property RET_FSEC_PERMISSIONS() As String
            Get
                Return _RET_FSEC_PERMISSIONS
            End Get
            Set(ByVal Value As String)
                _RET_FSEC_PERMISSIONS = Value
            End Set
        End Property
        Public Property RET_FINFO_REC_Len() As Integer
            Get
                Return _RET_FINFO_REC_Len
            End Get
            Set(ByVal Value As Integer)
                _RET_FINFO_REC_Len = Value
            End Set
        End Property
        Public Property RET_FINFO_NUM_RECS() As Integer
            Get
                Return _RET_FINFO_NUM_RECS
            End Get
            Set(ByVal Value As Integer)
                _RET_FINFO_NUM_RECS = Value
            End Set
        End Property
        Public Property RET_FINFO_NUM_USER_LABELS() As Integer
            Get
                Return _RET_FINFO_NUM_USER_LABELS
            End Get
            Set(ByVal Value As Integer)
                _RET_FINFO_NUM_USER_LABELS = Value
            End Set
        End Property
        Public Property RET_FSIZE_NUM_BYTES() As Integer
            Get
                Return _RET_FSIZE_NUM_BYTES
            End Get
            Set(ByVal Value As Integer)
                _RET_FSIZE_NUM_BYTES = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' _IsWaitingOnServer is True from the send until a handler or the timeout runs. _IsProcessing
    ''' is True while a handler parses the reply. Every wait loop spins while either flag is set.
    ''' </summary>
    Private Shared _IsProcessing As Boolean
    Private Shared _IsWaitingOnServer As Boolean
    Private Shared _FileTranslatedName As String
    ''' <summary>
    ''' Holds the raw records a handler last took from _JS01SCB before passing them to SplitRecords.
    ''' </summary>
    Private Shared _Records() As String
#End Region

    ''' <summary>
    ''' Sends ExecuteCommand under operation code "06" with request byte "01". With Set_Env it sends
    ''' request byte "02" instead and appends ExecuteCommandValue directly, with no separator, so
    ''' command "ABC" and value "XYZ" travel as "ABCXYZ". Status, value and success come back
    ''' through sfi, and the success flag is also returned.
    ''' </summary>
    Friend Shared Function Server_SetGet_Env(ByRef sfi As ServerFileInfo, Optional ByVal Set_Env As Boolean = False) As Boolean
        Dim cServerData As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo = Nothing
        Dim tmp As String
        Dim ReqByte As String = "01"
        tmp = sfi.ExecuteCommand
        If (Set_Env) Then
            tmp += sfi.ExecuteCommandValue
            ReqByte = "02"
        End If
        ' Setup Control For Return From Machine Information
        _JS01SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        ' ResetRecords drops records cached by an earlier call, so the handler reads only this
        ' reply. _LastExecuted is cleared so that a timeout or a "04" reply leaves ProcessSuccess
        ' False.
        _JS01SCB.ResetRecords()
        _IsWaitingOnServer = True
        _IsProcessing = False
        _LastExecuted.Clear()

        ' Removing before adding keeps exactly one subscription even if an earlier call left this
        ' handler attached, so one reply cannot run it twice. The timeout handler is paired with
        ' it so that a reply that never arrives still ends the wait loop.
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileSet_Get_EnvProcess
        AddHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileSet_Get_EnvProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        AddHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing

        _JS01TaskInfo.Task_Module = "PRDPROC"
        _JS01SocketProxy.TaskInfo = _JS01TaskInfo
        cServerData = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_JS01SocketProxy.TaskInfo, "02", "06", ReqByte, "Y",
                tmp, "NONE", "NONE", 256)

        _JS01SocketProxy.SendCommand(cServerData)

        ' Blocks the caller while pumping Windows messages. It ends only when both flags are
        ' False, which the receive handler sets after parsing and HandleTimeoutFileProcessing sets
        ' on timeout. UI events run inside this loop, and a request started from one of them would
        ' reset the shared state this call is waiting on.
        While _IsWaitingOnServer Or _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        sfi.ProcessReturnValue = _LastExecuted.ProcessReturnValue
        sfi.ProcessReturnStatus = _LastExecuted.ProcessReturnStatus
        sfi.ProcessSuccess = _LastExecuted.ProcessSuccess
        _frmMain.DisplayStatus("")
        CloseProgress()
        Return _LastExecuted.ProcessSuccess
    End Function

    Protected Friend Shared Sub ServerFileSet_Get_EnvProcess(ByVal sender As Object _
                                    , ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String _
                                    , ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim Recs() As String

        ' Release Event ( Must Do This or The Event Will Be called Multiple Times - MULTI THREAD AWARE)
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileSet_Get_EnvProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        ' _IsProcessing is raised before _IsWaitingOnServer drops. The wait loop tests either
        ' flag, so it never sees both False before the reply has been parsed.
        _IsProcessing = True
        _IsWaitingOnServer = False

        Select Case MH.strStatus
            Case "02" ' Start a Process
            Case "03" ' Processing
                Try
                    _Records = _JS01SCB.Records
                    Recs = SplitRecords(_Records, MH.strRec_Size)
                    If (Recs IsNot Nothing) Then
                        ' Record 0 holds a 10-character status followed by a 256-character value,
                        ' both trimmed. "OK" padded to 10 characters followed by "/usr/app" gives
                        ' status "OK" and value "/usr/app". The record is padded first, so a short
                        ' record yields empty parts instead of throwing.
                        _LastExecuted.ProcessReturnStatus = Recs(0).PadRight(10).Substring(0, 10).Trim
                        _LastExecuted.ProcessReturnValue = Recs(0).PadRight(266).Substring(10, 256).Trim
                    End If
                    ' Success is set only after parsing. An exception during parsing is swallowed
                    ' and leaves ProcessSuccess False. A Nothing result from SplitRecords still
                    ' counts as success, with empty status and value.
                    _LastExecuted.ProcessSuccess = True
                    _IsProcessing = False
                Catch TmpExc As Exception
                Finally
                    _IsProcessing = False
                End Try

            Case "04" ' Cancel Process
                ' A "04" reply only ends the wait. ProcessSuccess stays False from the Clear done
                ' before sending.
                _IsProcessing = False
        End Select
    End Sub

    ''' <summary>
    ''' Sends sfi.FileName under operation code "03". Only the status text and the success flag are
    ''' copied back; sfi.ProcessReturnValue keeps whatever it held before.
    ''' </summary>
    Friend Shared Function ServerFileDelete(ByRef sfi As ServerFileInfo) As Boolean
        Dim cServerData As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo = Nothing
        ' Setup Control For Return From Machine Information
        _JS01SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _JS01SCB.ResetRecords()
        _IsWaitingOnServer = True
        _IsProcessing = False
        _LastExecuted.Clear()

        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileDeleteProcess
        AddHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileDeleteProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        AddHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing

        _JS01TaskInfo.Task_Module = "PRDPROC"
        _JS01SocketProxy.TaskInfo = _JS01TaskInfo
        cServerData = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_JS01SocketProxy.TaskInfo, "02", "03", "01", "Y",
                sfi.FileName, "NONE", "NONE", 256)

        _JS01SocketProxy.SendCommand(cServerData)

        While _IsWaitingOnServer Or _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        sfi.ProcessReturnStatus = _LastExecuted.ProcessReturnStatus
        sfi.ProcessSuccess = _LastExecuted.ProcessSuccess
        _frmMain.DisplayStatus("")
        CloseProgress()
        Return sfi.ProcessSuccess
    End Function

    Protected Friend Shared Sub ServerFileDeleteProcess(ByVal sender As Object _
                                    , ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String _
                                    , ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)

        ' Release Event ( Must Do This or The Event Will Be called Multiple Times - MULTI THREAD AWARE)
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileDeleteProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        _IsProcessing = True
        _IsWaitingOnServer = False

        Select Case MH.strStatus
            Case "03" ' Processing
                Try
                    ' The reply's strInfo text becomes the status; no records are read for this
                    ' request.
                    _LastExecuted.ProcessReturnStatus = strInfo
                    _LastExecuted.ProcessSuccess = True
                    _IsProcessing = False
                Catch TmpExc As Exception
                Finally
                    _IsProcessing = False
                End Try

            Case "04" ' Cancel Process
                _IsProcessing = False
        End Select
    End Sub

    ''' <summary>
    ''' Sends sfi.FileName under operation code "05". The first reply record comes back in
    ''' ProcessReturnValue and strInfo in ProcessReturnStatus.
    ''' </summary>
    Friend Shared Function ServerFileTranslateName(ByRef sfi As ServerFileInfo) As Boolean
        ' Setup Control For Return From Machine Information
        _JS01SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _JS01SCB.ResetRecords()
        _IsWaitingOnServer = True
        _IsProcessing = False
        _LastExecuted.Clear()

        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileTranslateNameProcess
        AddHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileTranslateNameProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        AddHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing

        _JS01TaskInfo.Task_Module = "PRDPROC"
        _JS01SocketProxy.TaskInfo = _JS01TaskInfo
        _FileTranslatedName = ""
        _JS01SocketProxy.SendCommand(New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_JS01SocketProxy.TaskInfo, "02", "05", "01", "Y",
                 sfi.FileName, "NONE", "NONE", 256))

        While _IsWaitingOnServer Or _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While

        sfi.ProcessReturnStatus = _LastExecuted.ProcessReturnStatus
        sfi.ProcessReturnValue = _LastExecuted.ProcessReturnValue
        sfi.ProcessSuccess = _LastExecuted.ProcessSuccess

        _frmMain.DisplayStatus("")
        CloseProgress()
        Return sfi.ProcessSuccess
    End Function

    Protected Friend Shared Sub ServerFileTranslateNameProcess(ByVal sender As Object _
                                    , ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String _
                                    , ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        Dim Recs() As String

        ' Release Event ( Must Do This or The Event Will Be called Multiple Times - MULTI THREAD AWARE)
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileTranslateNameProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        _IsProcessing = True
        ' The same flag order as the other handlers keeps the wait loop running until the Finally
        ' below has run.
        _IsWaitingOnServer = False

        Select Case MH.strStatus
            Case "03" ' Processing
                Try
                    _Records = _JS01SCB.Records
                    Recs = SplitRecords(_Records, MH.strRec_Size)
                    If (Recs IsNot Nothing) Then
                        ' The first record is taken whole and untrimmed, so any server padding
                        ' stays in ProcessReturnValue. Later records are ignored.
                        _LastExecuted.ProcessReturnValue = Recs(0)
                    End If
                    _LastExecuted.ProcessReturnStatus = strInfo
                    _LastExecuted.ProcessSuccess = True
                Catch TmpExc As Exception
                Finally
                    _IsProcessing = False
                End Try

            Case "04" ' Cancel Process
                _IsProcessing = False
        End Select
    End Sub

    ''' <summary>
    ''' Sends sfi.FileLines as fixed-width records under operation code "01" in three stages: an
    ''' open request with the name and record width, one or more data batches, and a final "Done"
    ''' request. The method waits only after all of them are sent. ByVal is enough because
    ''' ServerFileInfo is a class, so the result properties are set on the caller's object.
    ''' </summary>
    Friend Shared Function ServerFileWrite(ByVal sfi As ServerFileInfo) As Boolean
        Dim cServerData As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo = Nothing
        ' Setup Control For Return From Machine Information
        _JS01SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _JS01SCB.ResetRecords()
        _IsWaitingOnServer = True
        _IsProcessing = False
        _LastExecuted.Clear()
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileWriteProcess
        AddHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileWriteProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        AddHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing

        _JS01TaskInfo.Task_Module = "PRDPROC"
        _JS01SocketProxy.TaskInfo = _JS01TaskInfo

        cServerData = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_JS01SocketProxy.TaskInfo, "02", "01", "01", "Y",
                            sfi.FileName, "NONE", "NONE", sfi.FileLineLength)
        ' FileExtend maps to MessParm_2_1 of the open request: True sends "01", False sends "00".
        If sfi.FileExtend Then
            cServerData.MessParm_2_1 = "01"
        Else
            cServerData.MessParm_2_1 = "00"
        End If
        _JS01SocketProxy.SendCommand(cServerData)
        Dim IND As Integer
        Dim TmpText As String
        Dim RealRecCnt As Integer
        TmpText = ""
        RealRecCnt = 0
        ' Nothing entries are skipped and not counted. Each other line is padded or cut to
        ' FileLineLength: at width 5, "abc" becomes "abc  " and "abcdefg" becomes "abcde".
        For IND = 0 To sfi.FileLineCount - 1
            If (sfi.FileLines(IND) Is Nothing) Then Continue For
            RealRecCnt += 1
            TmpText += sfi.FileLines(IND).ToString.PadRight(sfi.FileLineLength).Substring(0, sfi.FileLineLength)
            ' A batch is sent once one more line would push it past 8000 characters. At width 256,
            ' after 30 lines the text is 7680 characters and 7680+256=7936 stays under the limit.
            ' After 31 lines it is 7936 and 7936+256=8192 exceeds it, so each batch carries 31
            ' records. RealRecCnt travels with its batch and restarts at zero.
            If TmpText.Length + sfi.FileLineLength > 8000 Then
                _JS01SocketProxy.SendCommand(New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_JS01SocketProxy.TaskInfo, "02", "01", "02", "Y", _
                    TmpText, "NONE", "NONE", sfi.FileLineLength, RealRecCnt))
                TmpText = ""
                RealRecCnt = 0
            End If
        Next
        ' Sends the remainder. With no non-Nothing lines, no data batch is sent, and only the open
        ' and "Done" requests go out.
        If TmpText.Length > 0 Then
            _JS01SocketProxy.SendCommand(New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_JS01SocketProxy.TaskInfo, "02", "01", "02", "Y", _
                    TmpText, "NONE", "NONE", sfi.FileLineLength, RealRecCnt))
        End If

        ' Sent after the last data batch, so the server receives open, data and "Done" in that
        ' order.
        _JS01SocketProxy.SendCommand(New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_JS01SocketProxy.TaskInfo, "02", "01", "03", "Y", _
            "Done", "NONE", "NONE", sfi.FileLineLength))

        While _IsWaitingOnServer Or _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        sfi.ProcessReturnStatus = _LastExecuted.ProcessReturnStatus
        sfi.ProcessSuccess = _LastExecuted.ProcessSuccess
        _frmMain.DisplayStatus("")
        CloseProgress()
        Return sfi.ProcessSuccess
    End Function

    Protected Friend Shared Sub ServerFileWriteProcess(ByVal sender As Object _
                                    , ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String _
                                    , ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        ' Release Event ( Must Do This or The Event Will Be called Multiple Times - MULTI THREAD AWARE)
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileWriteProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        _IsProcessing = True
        _IsWaitingOnServer = False

        Select Case MH.strStatus
            Case "03" ' Processing
                Try
                    ' Success depends only on an "03" reply arriving. strInfo becomes the status,
                    ' and no records are read.
                    _LastExecuted.ProcessSuccess = True
                    _LastExecuted.ProcessReturnStatus = strInfo
                Catch TmpExc As Exception
                Finally
                    _IsProcessing = False
                End Try

            Case "04" ' Cancel Process
                _IsProcessing = False
        End Select
    End Sub
    ''' <summary>
    ''' Reads sfi.FileName under operation code "02", sending sfi.FileLineLength as the record size.
    ''' The reply's records become sfi.FileLines, in order, each trimmed at the end by FileLineAdd.
    ''' </summary>
    Friend Shared Function ServerFileRead(ByRef sfi As ServerFileInfo) As Boolean
        Dim cServerData As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo = Nothing
        ' Setup Control For Return From Machine Information
        _JS01SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _JS01SCB.ResetRecords()
        _IsWaitingOnServer = True
        _IsProcessing = False
        _LastExecuted.Clear()
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileReadProcess
        AddHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileReadProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        AddHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing

        _JS01TaskInfo.Task_Module = "PRDPROC"
        _JS01SocketProxy.TaskInfo = _JS01TaskInfo

        cServerData = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_JS01SocketProxy.TaskInfo, "02", "02", "01", "Y",
                sfi.FileName, "NONE", "NONE", sfi.FileLineLength)
        _JS01SocketProxy.SendCommand(cServerData)

        While _IsWaitingOnServer Or _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        _frmMain.DisplayStatus("")
        CloseProgress()
        sfi.ProcessReturnStatus = _LastExecuted.ProcessReturnStatus
        sfi.ProcessSuccess = _LastExecuted.ProcessSuccess
        ' sfi takes _LastExecuted's list object itself. The next request's Clear gives
        ' _LastExecuted a new list, so this one stays with the caller.
        sfi.FileLines = _LastExecuted.FileLines
        _frmMain.DisplayStatus("")
        CloseProgress()
        Return sfi.ProcessSuccess
    End Function

    Protected Friend Shared Sub ServerFileReadProcess(ByVal sender As Object _
                                    , ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String _
                                    , ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        ' Release Event ( Must Do This or The Event Will Be called Multiple Times - MULTI THREAD AWARE)
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileReadProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        _IsProcessing = True
        _IsWaitingOnServer = False
        Dim Recs() As String
        Dim IND2 As Integer

        Select Case MH.strStatus
            Case "03" ' Processing
                Try
                    _Records = _JS01SCB.Records
                    Recs = SplitRecords(_Records, MH.strRec_Size)
                    If (Recs IsNot Nothing) Then
                        ' Each record becomes one line, in order. A Nothing result from
                        ' SplitRecords leaves the list empty, but the call still reports success.
                        For IND2 = 0 To Recs.Length - 1
                            _LastExecuted.FileLineAdd(Recs(IND2))
                        Next
                    End If
                    _LastExecuted.ProcessReturnStatus = strInfo
                    _LastExecuted.ProcessSuccess = True
                Catch TmpExc As Exception
                Finally
                    _IsProcessing = False
                End Try

            Case "04" ' Cancel Process
                _IsProcessing = False
        End Select
    End Sub
    ''' <summary>
    ''' Sends sfi.FileName under operation code "07" with request byte "00". The first line of the
    ''' reply is then cut into the RET_ properties at fixed offsets.
    ''' </summary>
    Friend Shared Function ServerReadFileInfo(ByRef sfi As ServerFileInfo) As Boolean
        Dim cServerData As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo = Nothing
        ' Setup Control For Return From Machine Information
        _JS01SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _JS01SCB.ResetRecords()
        _IsWaitingOnServer = True
        _IsProcessing = False
        _LastExecuted.Clear()
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerProcessReadFileInfo
        AddHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerProcessReadFileInfo
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        AddHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing

        _JS01TaskInfo.Task_Module = "PRDPROC"
        _JS01SocketProxy.TaskInfo = _JS01TaskInfo
        ' The request is built with 478 as the record size, the width of the info record parsed
        ' below. The width is set to 256 right after sending, which replaces whatever value sfi
        ' held before the call.
        sfi.FileLineLength = 478

        cServerData = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_JS01SocketProxy.TaskInfo, "02", "07", "00", "Y",
                sfi.FileName, "NONE", "NONE", sfi.FileLineLength)
        _JS01SocketProxy.SendCommand(cServerData)
        sfi.FileLineLength = 256

        While _IsWaitingOnServer Or _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        _frmMain.DisplayStatus("")
        CloseProgress()
        sfi.ProcessReturnStatus = _LastExecuted.ProcessReturnStatus
        sfi.ProcessSuccess = _LastExecuted.ProcessSuccess
        Dim TmpStr As String
        ' FileLineAdd removed the record's trailing spaces, and PadRight(478) restores them, so
        ' each Substring below stays in range. With no reply line, TmpStr is 478 spaces.
        TmpStr = If(_LastExecuted.FileLines.Count > 0, _LastExecuted.FileLines(0).ToString, "").PadRight(478)
        ' Fixed layout of the info record. The name is at 0-255, four 10-character status
        ' fields start at 256, and three 14-character timestamps start at 296. User and group
        ' are 32 characters each from 338 and 370, permissions are at 402, and four
        ' 10-character numbers run from 412 to 451. These string fields are not trimmed and
        ' keep their padding. With no reply line (04, timeout) they are blank and the numbers 0.
        sfi.RET_FullFileName = TmpStr.Substring(0, 256)
        sfi.RET_FINFO_STATUS = TmpStr.Substring(256, 10)
        sfi.RET_FDATE_STATUS = TmpStr.Substring(266, 10)
        sfi.RET_FSIZE_STATUS = TmpStr.Substring(276, 10)
        ' PRDSEC
        sfi.RET_FSEC_STATUS = TmpStr.Substring(286, 10)
        sfi.RET_FDATE_CREATE_TIMESTAMP = TmpStr.Substring(296, 14)
        sfi.RET_FDATE_MODIFY_TIMESTAMP = TmpStr.Substring(310, 14)
        sfi.RET_FDATE_ACCESS_TIMESTAMP = TmpStr.Substring(324, 14)
        sfi.RET_FSEC_USER = TmpStr.Substring(338, 32)
        sfi.RET_FSEC_GROUP = TmpStr.Substring(370, 32)
        sfi.RET_FSEC_PERMISSIONS = TmpStr.Substring(402, 10)
        ' Val reads the leading number and skips leading spaces, so "       128" gives 128 and a
        ' blank field gives 0. The result is converted to Integer on assignment.
        sfi.RET_FINFO_REC_Len = Val(TmpStr.Substring(412, 10))
        sfi.RET_FINFO_NUM_RECS = Val(TmpStr.Substring(422, 10))
        sfi.RET_FINFO_NUM_USER_LABELS = Val(TmpStr.Substring(432, 10))
        sfi.RET_FSIZE_NUM_BYTES = Val(TmpStr.Substring(442, 10))

        _frmMain.DisplayStatus("")
        CloseProgress()
        Return sfi.ProcessSuccess
    End Function

    Protected Friend Shared Sub ServerProcessReadFileInfo(ByVal sender As Object _
                                    , ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String _
                                    , ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        ' Release Event ( Must Do This or The Event Will Be called Multiple Times - MULTI THREAD AWARE)
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerProcessReadFileInfo
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        _IsProcessing = True
        _IsWaitingOnServer = False
        Dim Recs() As String
        Dim IND2 As Integer

        Select Case MH.strStatus
            Case "03" ' Processing
                Try
                    _Records = _JS01SCB.Records
                    Recs = SplitRecords(_Records, MH.strRec_Size)
                    If (Recs IsNot Nothing) Then
                        For IND2 = 0 To Recs.Length - 1
                            _LastExecuted.FileLineAdd(Recs(IND2))
                        Next
                    End If
                    _LastExecuted.ProcessReturnStatus = strInfo
                    ' Fills _LastExecuted exactly as ServerFileReadProcess does.
                    ' ServerReadFileInfo then uses only the first line.
                    _LastExecuted.ProcessSuccess = True
                Catch TmpExc As Exception
                Finally
                    _IsProcessing = False
                End Try

            Case "04" ' Cancel Process
                _IsProcessing = False
        End Select
    End Sub


    ''' <summary>
    ''' Every request method attaches this as its timeout handler. It cannot tell which request
    ''' timed out, so it detaches all eight receive handlers of this class; RemoveHandler on a
    ''' handler that is not attached has no effect. Clearing both flags ends the running wait loop.
    ''' Because _LastExecuted was cleared before the send, the caller then sees ProcessSuccess
    ''' False.
    ''' </summary>
    Private Shared Sub HandleTimeoutFileProcessing(ByVal sender As Object)
        Try
            RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerProcessReadFileInfo
            RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileWriteProcess
            RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileTranslateNameProcess
            RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileDeleteProcess
            RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileSet_Get_EnvProcess
            RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileReadProcess
            RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileCMD2FileGetResultProcess
            RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileCheckFileExistsProcess
        Catch ex As Exception
            ' DO NOTHING
        End Try
        Try
            RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        Catch ex As Exception
            ' DO NOTHING
        End Try
        _IsWaitingOnServer = False
        _IsProcessing = False
    End Sub
    ''' <summary>
    ''' Builds a job submission command line and runs it through ServerFileCMD2FileGetResult with
    ''' redirect, keep and return all set to True. Non-blank optional arguments overwrite the
    ''' matching sfi options. Blank ones keep what sfi already holds, so options from an earlier
    ''' call on the same object carry over. Verbose is the exception, because it always replaces
    ''' sfi.ExecuteVerbose.
    ''' </summary>
    Friend Shared Function ServerFileExecuteServerJob(ByRef sfi As ServerFileInfo _
        , ByVal Verbose As Boolean _
        , Optional ByVal AppUser As String = "", Optional ByVal ExeAsUser As String = "" _
        , Optional ByVal Nice As String = "", Optional ByVal StartPriority As String = "" _
        , Optional ByVal QueueName As String = "", Optional ByVal Title As String = "" _
        , Optional ByVal DateTime As String = "") As Boolean
        If AppUser.Trim.Length > 0 Then sfi.ExecuteAppUser = AppUser.TrimEnd
        If ExeAsUser.Trim.Length > 0 Then sfi.ExecuteExeAsUser = ExeAsUser.TrimEnd
        ' Val turns the text into a number: "5" gives 5, and text with no leading digits gives 0,
        ' which is then sent as -n 00.
        If Nice.Trim.Length > 0 Then sfi.ExecuteNice = Val(Nice)
        If StartPriority.Trim.Length > 0 Then sfi.ExecuteStartPriority = Val(StartPriority)
        If QueueName.Trim.Length > 0 Then sfi.ExecuteQueueName = QueueName.TrimEnd
        If Title.Trim.Length > 0 Then sfi.ExecuteTitle = Title.TrimEnd
        If DateTime.Trim.Length > 0 Then sfi.ExecuteDateTime = DateTime.TrimEnd

        sfi.ExecuteVerbose = Verbose
        Dim TmpText As String
        ' The command starts with an export and js, and each option is added only when set. With
        ' nice 5, start priority 12, verbose and file name job1, the text becomes: export
        ' DEBUGM=8;js -n 05 -p 0012 -v  'job1' (two spaces before the name, from the trailing
        ' space after -v).
        TmpText = "export DEBUGM=8;js"
        ' Insert New Process in Execution Q ......
        ' All Details are in the Structure
        If (sfi.ExecuteAppUser.Trim.Length > 0) Then TmpText += " -au " & ShellQuote(sfi.ExecuteAppUser.TrimEnd) '          APPUSER must be setup authorized user on
        If (sfi.ExecuteExeAsUser.Trim.Length > 0) Then TmpText += " -ru " & ShellQuote(sfi.ExecuteExeAsUser.TrimEnd) '          APPUSER must be setup authorized user on
        ' The formats pad to two and four digits, so 5 becomes 05 and 12 becomes 0012. Longer
        ' values are written in full, not cut.
        If (sfi.ExecuteNice > -1) Then TmpText += " -n " & String.Format("{0:00}", sfi.ExecuteNice) '                 value 0 - 19 with number > decremented priority
        If (sfi.ExecuteStartPriority > -1) Then TmpText += " -p " & String.Format("{0:0000}", sfi.ExecuteStartPriority) '             value 0 - 9999 with value > decremented priority
        If (sfi.ExecuteQueueName.Trim.Length > 0) Then TmpText += " -q " & ShellQuote(sfi.ExecuteQueueName.TrimEnd) '        value must be a valid direct executable queue
        If (sfi.ExecuteTitle.Trim.Length > 0) Then TmpText += " -t " & ShellQuote(sfi.ExecuteTitle.TrimEnd)
        If (sfi.ExecuteDateTime.Trim.Length > 0) Then TmpText += " -at " & ShellQuote(sfi.ExecuteDateTime.TrimEnd)
        If (sfi.ExecuteVerbose) Then TmpText += " -v " '                       will be inseted if verbose (PARM2_...) is passed on for execute
        TmpText += " " & ShellQuote(sfi.FileName.TrimEnd)
        Dim fnl As Integer
        fnl = 250
        ' The command is padded or cut to exactly 250 characters, and the STDLIST name, cut to 250
        ' and trimmed at the end, follows at offset 250. A command longer than 250 characters
        ' loses its tail, including the quoted file name at its end.
        TmpText = TmpText.PadRight(fnl).Substring(0, fnl) & sfi.FileNameSTDLIST.PadRight(fnl).Substring(0, fnl).TrimEnd
        _LastExecuted.Clear()
        ' The ExecuteCommand setter trims trailing spaces. With an empty STDLIST name, the
        ' 250-character padding is therefore removed again, and ServerFileCMD2FileGetResult pads
        ' the bare command to its 500-character field.
        sfi.ExecuteCommand = TmpText
        ' sfi.FileName also goes into the first 250-character field of that request, so the same
        ' name appears both inside the command and as the file name field.
        ServerFileCMD2FileGetResult(sfi, True, True, True)
        Return sfi.ProcessSuccess
    End Function

    ''' <summary>
    ''' Wraps value in single quotes for a POSIX shell and turns each embedded quote into '\''
    ''' (close, escaped quote, reopen). For example, it's becomes 'it'\''s'.
    ''' </summary>
    Private Shared Function ShellQuote(ByVal value As String) As String
        Return "'" & value.Replace("'", "'\''") & "'"
    End Function

    ''' <summary>
    ''' Runs sfi.ExecuteCommand under operation code "08" and returns the reply records as
    ''' sfi.FileLines, together with status, value and success. Each of the three flags becomes one
    ''' of MessParm_2_1 to MessParm_2_3: "01" when True and "00" otherwise.
    ''' </summary>
    Friend Shared Function ServerFileCMD2FileGetResult(ByRef sfi As ServerFileInfo _
        , Optional ByVal RedirectToFile As Boolean = False, Optional ByVal LeaveRedirectFileOnServer As Boolean = False _
        , Optional ByVal ReturnRedirectFile As Boolean = False) As Boolean
        Dim cServerData As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo = Nothing
        ' These checks run before the handlers are attached. An empty name or command shows a
        ' message box and returns False without contacting the server.
        If (sfi.FileName.Trim().Length < 1) Then
            MsgBox("ServerFileCMD2FileGetResult:  FileName required")
            sfi.ProcessSuccess = False
            Return sfi.ProcessSuccess
        End If

        ' The request packs FileName as a fixed 250-character field and ExecuteCommand as a
        ' 500-character one, each padded or cut: the command's 250 characters and, for a
        ' server job, the STDLIST name that ServerFileExecuteServerJob places at offset 250.
        If (sfi.ExecuteCommand.Trim().Length < 1) Then
            MsgBox("ServerFileCMD2FileGetResult:  ExecuteCommand required")
            sfi.ProcessSuccess = False
            Return sfi.ProcessSuccess
        End If
        ' Setup Control For Return From Machine Information
        _JS01SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _JS01SCB.ResetRecords()
        _IsWaitingOnServer = True
        _IsProcessing = False
        _LastExecuted.Clear()
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileCMD2FileGetResultProcess
        AddHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileCMD2FileGetResultProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        AddHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing

        _JS01TaskInfo.Task_Module = "PRDPROC"
        _JS01SocketProxy.TaskInfo = _JS01TaskInfo


        ' REDIRECT FILENAME , COMMAND
        cServerData = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_JS01SocketProxy.TaskInfo, "02", "08", "01", "Y",
                sfi.FileName.PadRight(250).Substring(0, 250) & sfi.ExecuteCommand.PadRight(500).Substring(0, 500), "NONE", "NONE", sfi.FileLineLength)
        ' REDIRECT OUTPUT TO FILE
        cServerData.MessParm_2_1 = "00"
        ' LEAVE NEW FILE AFTER COMMAND EXECUTE
        cServerData.MessParm_2_2 = "00"
        ' Return NEW FILE AFTER COMMAND EXECUTE
        cServerData.MessParm_2_3 = "00"
        ' The defaults are written first, so each flag that is False is sent as "00".
        If (RedirectToFile) Then cServerData.MessParm_2_1 = "01"
        If (LeaveRedirectFileOnServer) Then cServerData.MessParm_2_2 = "01"
        If (ReturnRedirectFile) Then cServerData.MessParm_2_3 = "01"
        ' Execute Server Side Redirect
        _JS01SocketProxy.SendCommand(cServerData)

        ' Wait On Return
        While _IsWaitingOnServer Or _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        _frmMain.DisplayStatus("")
        CloseProgress()
        ' Return Status to Calling Function via PARM3 values
        sfi.ProcessReturnValue = _LastExecuted.ProcessReturnValue
        sfi.ProcessReturnStatus = _LastExecuted.ProcessReturnStatus
        sfi.ProcessSuccess = _LastExecuted.ProcessSuccess
        ' Like ServerFileRead, this hands _LastExecuted's list object to sfi.
        sfi.FileLines = _LastExecuted.FileLines
        _frmMain.DisplayStatus("")
        CloseProgress()
        Return sfi.ProcessSuccess
    End Function

    Protected Friend Shared Sub ServerFileCMD2FileGetResultProcess(ByVal sender As Object _
                                    , ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String _
                                    , ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        ' Release Event ( Must Do This or The Event Will Be called Multiple Times - MULTI THREAD AWARE)
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileCMD2FileGetResultProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        _IsProcessing = True
        _IsWaitingOnServer = False
        Dim Recs() As String
        Dim IND2 As Integer
        Select Case MH.strStatus
            Case "03" ' Processing
                Try
                    _Records = _JS01SCB.Records
                    Recs = SplitRecords(_Records, MH.strRec_Size)
                    If (Recs IsNot Nothing) Then
                        For IND2 = 0 To Recs.Length - 1
                            _LastExecuted.FileLineAdd(Recs(IND2))
                        Next
                    End If
                    _LastExecuted.ProcessReturnStatus = strInfo
                    _LastExecuted.ProcessSuccess = True
                Catch TmpExc As Exception
                Finally
                    ' As in the other handlers, the flag is cleared in Finally, so a parsing
                    ' exception still ends the wait, with ProcessSuccess left False.
                    _IsProcessing = False
                End Try

            Case "04" ' Cancel Process
                _IsProcessing = False
        End Select
    End Sub
    ''' <summary>
    ''' Sends sfi.FileName under operation code "09", as a 250-character field with 250 as the
    ''' record size. A name of only spaces counts as empty and shows a message box without
    ''' contacting the server.
    ''' </summary>
    Friend Shared Function ServerFileCheckFileExists(ByRef sfi As ServerFileInfo) As Boolean
        Dim cServerData As TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo = Nothing
        If (sfi.FileName.Trim().Length < 1) Then
            MsgBox("ServerFileCheckFileExists:  FileName required")
            sfi.ProcessSuccess = False
            Return sfi.ProcessSuccess
        End If
        ' Setup Control For Return From Machine Information
        _JS01SCB.Caching = MySocketCallBack.CACHING_MODE.CACHE_RECORDS
        _JS01SCB.ResetRecords()
        _IsWaitingOnServer = True
        _IsProcessing = False
        _LastExecuted.Clear()

        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileCheckFileExistsProcess
        AddHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileCheckFileExistsProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        AddHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing

        _JS01TaskInfo.Task_Module = "PRDPROC"
        _JS01SocketProxy.TaskInfo = _JS01TaskInfo
        cServerData = New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_JS01SocketProxy.TaskInfo, "02", "09", "01", "Y",
                sfi.FileName.PadRight(250).Substring(0, 250), "NONE", "NONE", 250)

        _JS01SocketProxy.SendCommand(cServerData)

        While _IsWaitingOnServer Or _IsProcessing
            System.Windows.Forms.Application.DoEvents()
        End While
        _frmMain.DisplayStatus("")
        CloseProgress()
        ' Return Status to Calling Function via PARM3 values
        sfi.ProcessReturnValue = _LastExecuted.ProcessReturnValue
        sfi.ProcessReturnStatus = _LastExecuted.ProcessReturnStatus
        sfi.ProcessSuccess = _LastExecuted.ProcessSuccess
        ' No records are read for this request, so the list handed over here is the empty one
        ' created by Clear.
        sfi.FileLines = _LastExecuted.FileLines
        _frmMain.DisplayStatus("")
        CloseProgress()
        Return sfi.ProcessSuccess
    End Function

    Protected Friend Shared Sub ServerFileCheckFileExistsProcess(ByVal sender As Object _
                                    , ByRef MH As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String _
                                    , ByVal ServerReqStatus As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus)
        ' Release Event ( Must Do This or The Event Will Be called Multiple Times - MULTI THREAD AWARE)
        RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ServerFileCheckFileExistsProcess
        RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutFileProcessing
        _IsProcessing = True
        _IsWaitingOnServer = False
        Select Case MH.strStatus
            Case "03" ' Processing
                Try
                    ' The answer comes from the reply header's strParm2_1 and goes into both
                    ' status and value. ProcessSuccess is True for any "03" reply, so it shows
                    ' only that the server answered; the check's result must be read from
                    ' ProcessReturnValue.
                    _LastExecuted.ProcessReturnStatus = MH.strParm2_1
                    _LastExecuted.ProcessReturnValue = MH.strParm2_1
                    _LastExecuted.ProcessSuccess = True
                Catch TmpExc As Exception
                Finally
                    _IsProcessing = False
                End Try

            Case "04" ' Cancel Process
                ' A "04" reply ends the wait with ProcessSuccess still False and an empty return
                ' value.
                _IsProcessing = False
        End Select
    End Sub
End Class
