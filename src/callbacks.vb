' Four classes implement callback interfaces from the imported network library and turn each
' callback into a .NET event for client code to handle. MySocketCallBack either forwards each
' processed command directly or, in caching mode, gathers record strings by the header's status
' code and raises a completion event when the server signals the end. The other three classes
' relay their callbacks as events with the same arguments, except NotifyClient, which raises
' nothing. The socket class also writes progress text to a status display on the main form reached
' through EntryPoint.
Imports TELTANORSystem.TELTANORNetBase

Public Class MySocketCallBack
    'Implement the ISocketCallback of TELTANORSystem.TELTANORNetBase object
    'to be notified of events in the Server
    Implements ISocketCallback

    Public Event NotifyProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
        ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

    Public Event NotifyErrorInfo(ByVal sender As Object, ByRef lngErrorNum As Integer, ByVal strErrorInformation As String)
    Public Event NotifyReceiveComplete(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
        ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
    Public Event NotifyServerTimeout(ByVal sender As Object)

    'Implement a caching mechanisc to store records
    'if this is set to CACHE_RECORDS. If not, do a callback
    Protected Friend Enum CACHING_MODE
        CACHE_RECORDS
        NO_CACHING
    End Enum

    Private _Caching As CACHING_MODE

    ''' <summary>
    ''' Stays Nothing until ResetRecords or a "01" status sizes it, and Records returns it as is, so
    ''' callers may receive Nothing.
    ''' </summary>
    Private _Records() As String        'declare our dynamic string array
    'counters
    Private _RecordsReceived As Integer = 0

    Public Sub New()
        MyBase.New()
        ' With no caching, every ProcessCommand callback goes straight to NotifyProcessCommand and
        ' nothing is stored.
        _Caching = CACHING_MODE.NO_CACHING
    End Sub

    Protected Friend Sub New(ByVal pcaching As CACHING_MODE)
        MyBase.New()
        _Caching = pcaching
    End Sub

    Public ReadOnly Property Records() As String()
        Get
            Return _Records
        End Get
    End Property

    Protected Friend Property Caching() As CACHING_MODE
        Get
            Return _Caching
        End Get
        Set(ByVal value As CACHING_MODE)
            _Caching = value
        End Set
    End Property

    Public Sub ResetRecords()
        _RecordsReceived = 0
        ' ReDim with upper bound 0 makes a one-element array, not an empty one, so after a reset
        ' Records has Length 1 holding Nothing until the first record overwrites index 0.
        ReDim _Records(_RecordsReceived)
    End Sub

    ''' <summary>
    ''' Status text is shown before the event is raised. Because lngErrorNum is ByRef, a handler
    ''' that changes it changes the value seen by the caller.
    ''' </summary>
    Sub SCK_CB_ErrorInfo(ByVal sender As Object, ByRef lngErrorNum As Integer, ByVal strErrorInformation As String) Implements ISocketCallback.SCK_CB_ErrorInfo
        EntryPoint._frmMain.DisplayStatus("Error occurred. Notifying Delegate..")
        RaiseEvent NotifyErrorInfo(sender, lngErrorNum, strErrorInformation)
    End Sub

    Sub SCK_CB_ProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
        ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus) Implements ISocketCallback.SCK_CB_ProcessCommand

        ' Without caching each message is passed on as it arrives. With caching, messages are
        ' absorbed into _Records and handlers hear only at the end of a batch.
        If _Caching = CACHING_MODE.NO_CACHING Then
            RaiseEvent NotifyProcessCommand(sender, MH, strInfo, ServerReqStatus)
        Else
            ' Any status other than these four is ignored silently in caching mode.
            Select Case MH.strStatus
                Case "01"
                    _RecordsReceived = 0                'reset the counter
                    ReDim _Records(_RecordsReceived)    'resize
                Case "02"
                    ' The counter is incremented first, so the new upper bound is count minus one.
                    ' After "01", the first "02" gives count 1, bound 0, and a store at index 0.
                    ' The second gives count 2, bound 1, and a store at index 1. The array length
                    ' then equals the records received.
                    _RecordsReceived += 1
                    ReDim Preserve _Records((_RecordsReceived - 1))
                    _Records(_RecordsReceived - 1) = strInfo
                    EntryPoint._frmMain.DisplayStatus("Receiving records..")
                Case "03"
                    EntryPoint._frmMain.DisplayStatus("Received all records. Notifying Delegate..")
                    ' The event carries only the final header and text. Handlers read the gathered
                    ' strings through Records.
                    RaiseEvent NotifyReceiveComplete(sender, MH, strInfo, ServerReqStatus)
                Case "04"
                    EntryPoint._frmMain.DisplayStatus("No records found. Informing Delegate..")
                    ' For "04" the array is left as the last reset or records made it. After a
                    ' "01" it is the one-element array holding Nothing.
                    RaiseEvent NotifyReceiveComplete(sender, MH, strInfo, ServerReqStatus)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Unlike the error path, no status text is shown here.
    ''' </summary>
    Sub SCK_CB_ServerTimedOut(ByVal sender As Object) Implements ISocketCallback.SCK_CB_ServerTimedOut
        RaiseEvent NotifyServerTimeout(sender)
    End Sub
End Class

Public Class MyServerStatusCallBack
    Implements IServerStatus

    Public Event StartProgress(ByVal sender As Object)
    Public Event Progress(ByVal sender As Object, ByVal percentage As Integer, ByVal MSG As String)
    Public Event CloseProgress(ByVal sender As Object)

    ''' <summary>
    ''' The message is discarded and no event is raised.
    ''' </summary>
    Public Sub NotifyClient(ByVal sender As Object, ByVal Msg As String) Implements IServerStatus.NotifyClient
    End Sub

    Public Sub NotifyCloseProgress(ByVal sender As Object) Implements IServerStatus.NotifyCloseProgress
        RaiseEvent CloseProgress(sender)
    End Sub

    Public Sub NotifyStartProgress(ByVal sender As Object) Implements IServerStatus.NotifyStartProgress
        RaiseEvent StartProgress(sender)
    End Sub

    Public Sub NotifyProgress(ByVal sender As Object, ByVal percentage As Integer, ByVal MSG As String) Implements IServerStatus.NotifyProgress
        RaiseEvent Progress(sender, percentage, MSG)
    End Sub
End Class

Public Class MyXDSCallBack
    'Implement a XDS callback of QSSppENTRY object
    'to be notified of events in the Server

    Implements IXDSCallBack

    Public Event MFStatus(ByVal sender As Object, ByVal currFileName As String)
    Public Event DoneGettingMF(ByVal sender As Object)
    Public Event BadSessionID(ByVal sender As Object)
    Public Event RequestSettingsStatus(ByVal sender As Object)
    Public Event DoneGettingSettings(ByVal sender As Object, ByVal settingsEntry() As QSSXDSProxy.SettingsEntryNET)
    Public Event DoneUpdatingSettings(ByVal sender As Object)

    Public Sub XDS_CB_BadSessionID(ByVal sender As Object) Implements IXDSCallBack.XDS_CB_BadSessionID
        RaiseEvent BadSessionID(sender)
    End Sub

    Public Sub XDS_CB_DoneGettingMF(ByVal sender As Object) Implements IXDSCallBack.XDS_CB_DoneGettingMF
        RaiseEvent DoneGettingMF(sender)
    End Sub

    Public Sub XDS_CB_DoneGettingSettings(ByVal sender As Object, ByVal settingsEntry() As QSSXDSProxy.SettingsEntryNET) Implements IXDSCallBack.XDS_CB_DoneGettingSettings
        ' The settings array is passed to handlers as the same reference received from the
        ' callback.
        RaiseEvent DoneGettingSettings(sender, settingsEntry)
    End Sub

    Public Sub XDS_CB_DoneUpdatingSettings(ByVal sender As Object) Implements IXDSCallBack.XDS_CB_DoneUpdatingSettings
        RaiseEvent DoneUpdatingSettings(sender)
    End Sub

    Public Sub XDS_CB_MFStatus(ByVal sender As Object, ByVal currFileName As String) Implements IXDSCallBack.XDS_CB_MFStatus
        RaiseEvent MFStatus(sender, currFileName)
    End Sub

    Public Sub XDS_CB_RequestSettingsStatus(ByVal sender As Object) Implements IXDSCallBack.XDS_CB_RequestSettingsStatus
        RaiseEvent RequestSettingsStatus(sender)
    End Sub

End Class

Public Class MyServerTimerCallBack
    'Implement a time callback of QSSppENTRY object
    'to be notified of events in the Server

    Implements IServerTimerCallBack

    Public Event ServerTimerTick()

    ''' <summary>
    ''' The event has no sender or arguments, so handlers cannot tell which timer ticked.
    ''' </summary>
    Public Sub Tick() Implements IServerTimerCallBack.Tick
        RaiseEvent ServerTimerTick()
    End Sub

End Class
