' Stand-in for the framework's sign-in and start-up (TELTANORClass, TELTANORStartup, the callback
' interfaces). Sign-on comes from the data folder's "signon" file (KEY=value lines), not a control center.
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

Namespace TELTANORNetBase

    Public Interface ISocketCallback
        Sub SCK_CB_ErrorInfo(ByVal sender As Object, ByRef lngErrorNum As Integer, ByVal strErrorInformation As String)
        Sub SCK_CB_ProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET,
                                  ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Sub SCK_CB_ServerTimedOut(ByVal sender As Object)
    End Interface

    Public Interface IServerStatus
        Sub NotifyClient(ByVal sender As Object, ByVal Msg As String)
        Sub NotifyCloseProgress(ByVal sender As Object)
        Sub NotifyStartProgress(ByVal sender As Object)
        Sub NotifyProgress(ByVal sender As Object, ByVal percentage As Integer, ByVal MSG As String)
    End Interface

    Public Interface IXDSCallBack
        Sub XDS_CB_BadSessionID(ByVal sender As Object)
        Sub XDS_CB_DoneGettingMF(ByVal sender As Object)
        Sub XDS_CB_DoneGettingSettings(ByVal sender As Object, ByVal settingsEntry() As QSSXDSProxy.SettingsEntryNET)
        Sub XDS_CB_DoneUpdatingSettings(ByVal sender As Object)
        Sub XDS_CB_MFStatus(ByVal sender As Object, ByVal currFileName As String)
        Sub XDS_CB_RequestSettingsStatus(ByVal sender As Object)
    End Interface

    Public Interface IServerTimerCallBack
        Sub Tick()
    End Interface

    Public Interface ITerminator
        Sub TerminateApplication(ByVal sender As Object, ByVal reason As String)
    End Interface

    Public Interface IMasterfileRetriever
    End Interface

    ''' <summary>The signed-on user, from the sign-on data.</summary>
    Public NotInheritable Class TELTANORClass
        Private Shared _signOn As Dictionary(Of String, String)
        Friend Shared MainForm As Form

        Friend Shared Function SignOnValue(ByVal key As String) As String
            If _signOn Is Nothing Then _signOn = ReadKeyValues(DataPath("signon"))
            Dim value As String = Nothing
            If _signOn.TryGetValue(key, value) Then Return value
            Return ""
        End Function

        Public Shared ReadOnly Property UserName As String
            Get
                Return SignOnValue("USER")
            End Get
        End Property
        Public Shared ReadOnly Property UserDiNo As String
            Get
                Return SignOnValue("DISTRICT")
            End Get
        End Property
        Public Shared ReadOnly Property UserYear As String
            Get
                Return SignOnValue("YEAR")
            End Get
        End Property
        Public Shared ReadOnly Property UserSite As String
            Get
                Return SignOnValue("SITE")
            End Get
        End Property
        Public Shared ReadOnly Property UserDiName As String
            Get
                Return SignOnValue("DISTNAME")
            End Get
        End Property
        Public Shared ReadOnly Property Server As String
            Get
                Return SignOnValue("SERVER")
            End Get
        End Property

        Public Shared Sub RegisterMainForm(ByVal form As Form)
            MainForm = form
        End Sub

        Public Shared Function GetServerPortFromModuleName(ByVal system As String, ByVal moduleName As String, ByVal defaultPort As String) As String
            Return defaultPort
        End Function

        Public Shared Function GetServerIPFromModuleName(ByVal system As String, ByVal moduleName As String, ByVal defaultServer As String) As String
            Return defaultServer
        End Function

        ''' <summary>The user's security string for a program (USERSEC.program in the sign-on data), cut at start/length.</summary>
        Public Shared Function ProcessRequestForUSERSEC(ByVal program As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(SignOnValue("USERSEC." & program), start, length)
        End Function

        Public Shared Sub TELTANORCloseQCC()
            MainForm = Nothing
        End Sub
    End Class

    Public Class TELTANORStartup
        Public Shared Property ClientSocket As TELTANORSocketProxy

        Public Shared Sub TELTANORStartUp(ByVal flag As Boolean, ByVal group As TELTANORTaskGroup)
        End Sub

        ''' <summary>Signs on: reads the sign-on data and logs it in the client-server status.</summary>
        Public Shared Sub SetupQCC()
            AddStatus(1, "Signed on " & TELTANORClass.UserName & " district " & TELTANORClass.UserDiNo & " year " & TELTANORClass.UserYear)
        End Sub

        ''' <summary>Opens the client socket with the socket and status callbacks registered now.</summary>
        Public Sub SetupComms(ByVal taskInfo As ServerTaskInfo, ByVal app As String, ByVal menu As String)
            ClientSocket = New TELTANORSocketProxy(taskInfo, SocketCallBack, StatusCallBack)
        End Sub

        ''' <summary>Loads the user's settings and answers through XDS_CB_DoneGettingSettings.</summary>
        Public Shared Sub GetSettings(ByVal user As String, ByVal system As String, ByVal moduleName As String, ByVal section As String,
                                      ByVal x As String, ByVal flag1 As Boolean, ByVal flag2 As Boolean)
            Dim entries() As QSSXDSProxy.SettingsEntryNET = QSSXDSProxy.LoadSettings(user)
            If XDSCallBack IsNot Nothing Then XDSCallBack.XDS_CB_DoneGettingSettings(Nothing, entries)
        End Sub
    End Class

End Namespace
