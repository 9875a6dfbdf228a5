' Starts the desktop program. It reads the command line, registers the main form and callbacks,
' asks XDS for settings, builds the user's CHGDI security string, opens a second socket to the
' finance server, loads the district master and fetches the current fiscal year's dates, then runs
' the main form or the report form. Each asynchronous step is awaited by a loop that calls
' Application.DoEvents until a flag is set by an event handler: __SettingsReceived by
' DoneGettingSettings, _ReadyToShowForm by DoneGettingMF and booServerResponse by
' ProcessGLServerCommands. None of these loops has a timeout. The order in main matters, because
' DoneGettingMF and GetAppDates both use the finance socket opened just before them.
Imports System.Reflection
Imports System.Resources
Imports TELTANORSystem
Imports TELTANORSystem.Base
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Security
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures


Module EntryPoint
    ''' <summary>
    ''' Set to True only by DoneGettingMF, after the district entry is found; main loops on it
    ''' before calling GetAppDates.
    ''' </summary>
    Private _ReadyToShowForm As Boolean = False
    Private _IsSearching As Boolean = False
    Private _IsProcessing As Boolean = False
    Private source As String
    '
    Friend _QStartup As New TELTANORSystem.TELTANORNetBase.TELTANORStartup()
    Friend _frmMain As New frmMain
    ''' <summary>
    ''' Through the Handles clauses below, its DoneGettingSettings and DoneGettingMF events end the
    ''' two startup waits in main.
    ''' </summary>
    Friend WithEvents _XDSCallBack As New MyXDSCallBack
    '
    Private __SettingsReceived As Boolean
    '
    'communications
    Friend _JS01SocketProxy As TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy
    ''' <summary>
    ''' Filled in main with QCC/QJS/GENERAL before SetupComms, then assigned to
    ''' _JS01SocketProxy.TaskInfo.
    ''' </summary>
    Friend _JS01TaskInfo As ServerTaskInfo
    Friend WithEvents _JS01SCB As New MySocketCallBack
    Friend WithEvents _JS01SSCB As New MyServerStatusCallBack

    'to be used for another socket
    Friend _GL01SocketProxy As TELTANORNetBase.TELTANORSocketProxy
    ''' <summary>
    ''' Set to GLD/GLD/GENERAL in main before the finance socket is opened with it; GetAppDates
    ''' sends its command with the proxy's TaskInfo.
    ''' </summary>
    Friend _GL01TaskInfo As ServerTaskInfo
    Friend WithEvents _GL01SCB As New MySocketCallBack
    Friend WithEvents _GL01SSCB As New MyServerStatusCallBack

    Friend _SortDictionary As New Dictionary(Of String, TELTANORSystem.TELTANORNetBase.IMasterfileRetriever)()
    '
    Friend _FieldPositions As New Dictionary(Of String, Integer)
    Friend _FieldSizes As New Dictionary(Of String, Integer)
    Friend _SecuritySettings As New Dictionary(Of String, String)
    Friend APDCTLUserSec As String 'AP2
    Friend APPV10UserSec As String 'APPV10 via Table3
    Friend BCUPDTUserSec As String 'Batch Control Update Prog
    Friend AFTSUBUserSec As String '2 (AFTER Interface Processes)
    Friend ARRISEUserSec As String '5 (AR Interface Processes)
    Friend TFIMSEUserSec As String '3 (TFI Master Sort Processes)
    Friend TGIMSEUserSec As String '4 (TGI Master Sort Processes)

    ''' <summary>
    ''' Set to True only in the PRDAPY path, just before frmReport is run.
    ''' </summary>
    Friend __StartedFromCommandLine As Boolean
    '
    <STAThreadAttribute()> _
    Public Sub main(ByVal cmdArgs() As String)

        ' Added before any other step, so exceptions that Windows Forms routes here during the
        ' DoEvents loops and the later Application.Run reach ThreadExceptionHandler.
        AddHandler Application.ThreadException, AddressOf ThreadExceptionHandler

        TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Initializing...", 10)

        ' With arguments, they are joined with spaces and parsed as one string; if parsing fails,
        ' CmdLineDictionary is not set here and no defaults are added.
        If cmdArgs.Length > 0 Then
            If TELTANORCommandLineParser.ParseCmdLineString(Join(cmdArgs, " ")) Then
                TELTANORGlobal.CmdLineDictionary = TELTANORCommandLineParser.GetCmdLineKeyPairs
                If TELTANORGlobal.CmdLineDictionary.ContainsKey("launchtype") And _
                   TELTANORGlobal.CmdLineDictionary.ContainsKey("desc") Then
                    ' Only a launch type of g, in any case, with a desc key present gets desc
                    ' rebuilt below. If the rebuild throws (for example when the raw text has no
                    ' lowercase "desc="), the empty Catch leaves desc removed.
                    If TELTANORGlobal.CmdLineDictionary("launchtype").ToLower = "g" Then
                        Try
                            TELTANORGlobal.CmdLineDictionary.Remove("desc")
                            ' This rebuilds desc from the raw joined arguments: the text between
                            ' "desc=" and the next comma. The +5 skips "desc=" itself. Example:
                            ' "launchtype=g,desc=Month end,x=1" gives "Month end". A comma is added after
                            ' the arguments, so a desc given last runs to their end.
                            TELTANORGlobal.CmdLineDictionary.Add("desc", _
                                Join(cmdArgs, " ").ToString.Substring(Join(cmdArgs, " ").ToString.IndexOf("desc=") + 5, _
                                (Join(cmdArgs, " ") & ",").IndexOf(",", Join(cmdArgs, " ").ToString.IndexOf("desc=")) - Join(cmdArgs, " ").ToString.IndexOf("desc=") - 5))
                        Catch ex As Exception
                        End Try
                    End If
                End If
            End If
        Else
            ' Defaults are added only when there are no arguments: PORT and SID come from string
            ' resources and the other keys start empty.
            TELTANORGlobal.CmdLineDictionary.Add("PORT", TELTANORGlobal.GetTELTANORStringRes("PORT"))
            TELTANORGlobal.CmdLineDictionary.Add("SID", TELTANORGlobal.GetTELTANORStringRes("SID"))
            TELTANORGlobal.CmdLineDictionary.Add("input-file", "")
            TELTANORGlobal.CmdLineDictionary.Add("group", "")
            TELTANORGlobal.CmdLineDictionary.Add("modid", "")
            TELTANORGlobal.CmdLineDictionary.Add("launchtype", "")
            TELTANORGlobal.CmdLineDictionary.Add("modopt", "")
            TELTANORGlobal.CmdLineDictionary.Add("target", "")
            TELTANORGlobal.CmdLineDictionary.Add("input-File-orig", "")
            TELTANORGlobal.CmdLineDictionary.Add("desc", "")
        End If

        TELTANORClass.RegisterMainForm(_frmMain)
        TELTANORGlobal.RegisterTerminator(_frmMain)

        TELTANORGlobal.RegisterXDSCallBack(_XDSCallBack)

        'Port
        TELTANORGlobal.RegisterSocketCallBack(_JS01SCB)
        TELTANORGlobal.RegisterClientServerStatusCallBack(_JS01SSCB)

        ' Set before TELTANORStartUp, so the first progress call above still shows the name's
        ' earlier value.
        TELTANORGlobal.ApplicationFriendlyName = "JalnoTor"

        TELTANORStartup.TELTANORStartUp(False, TELTANORTaskGroup.JavaScreens)

        TELTANORStartup.SetupQCC()

        ' The status line is added only when a form is already open.
        If Application.OpenForms.Count > 0 Then

            TELTANORGlobal.AddStatus(1, "Setup communication to TELTANORControlCenter")

        End If

        'used for getting control mappings
        'JS01Task - client-server communication
        _JS01TaskInfo.Task_App = "QCC"
        _JS01TaskInfo.Task_Module = "QJS"
        _JS01TaskInfo.Task_Task = "GENERAL"
        'setup primary communication
        _QStartup.SetupComms(_JS01TaskInfo, _
                             "QSYSTEM", "JOBMENU")
        Application.DoEvents()

        TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Requesting settings to XDS..", 20)

        ' DoneGettingSettings reads this flag to show its own progress step at 45 and then clears
        ' it.
        booInitializing = True
        Application.DoEvents()

        TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Waiting for settings..", 40)

        TELTANORStartup.GetSettings(TELTANORClass.UserName, _
                                "QFINANCE", "RPTFIN", "GENERAL", "", False, False)

        ' Spins until DoneGettingSettings sets the flag; DoEvents lets that event run on this
        ' thread in the meantime.
        While __SettingsReceived = False
            Application.DoEvents()
        End While
        Application.DoEvents()

        TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Received Settings..", 50)

        TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Requesting UserSec from XDS..", 60)
        '
        'get security
        GetUserSecurity()
        Application.DoEvents()

        TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Received User Security. Setting up main form..", 70)

        'setup JS01
        _JS01SocketProxy = TELTANORStartup.ClientSocket
        ' The JS01 proxy is the client socket made by TELTANORStartup during SetupComms, given the
        ' task info set above.
        _JS01SocketProxy.TaskInfo = _JS01TaskInfo
        ' The GL01 callbacks are registered after the JS01 ones. _GL01SCB is also handed to
        ' GetAdditionalSocket, and GetAppDates later attaches ProcessGLServerCommands to it.
        TELTANORGlobal.RegisterSocketCallBack(_GL01SCB)
        TELTANORGlobal.RegisterClientServerStatusCallBack(_GL01SSCB)

        ' The finance server's port and address are looked up for QFINANCE/RPTFIN, with the
        ' command-line PORT and TELTANORClass.Server passed as the third arguments.
        Dim strPort As String = TELTANORClass.GetServerPortFromModuleName("QFINANCE", "RPTFIN", TELTANORGlobal.GetCmdLineValue("PORT"))
        Dim strServer As String = TELTANORClass.GetServerIPFromModuleName("QFINANCE", "RPTFIN", TELTANORClass.Server)
        _GL01TaskInfo.Task_App = "GLD"
        _GL01TaskInfo.Task_Module = "GLD"
        _GL01TaskInfo.Task_Task = "GENERAL"
        Try
            ' DoneGettingMF and GetAppDates both read _GL01SocketProxy, so without it the program
            ' cannot go on.
            _GL01SocketProxy = TELTANORSocketProxy.GetAdditionalSocket("FINSOCKET", _GL01TaskInfo, strServer, strPort, _GL01SCB)
            _GL01SocketProxy.TaskInfo = _GL01TaskInfo
        Catch ex As Exception
            ' End stops the process at once, without closing forms, so nothing after this Try runs
            ' without a finance socket.
            MsgBox("Unable to open the finance socket: " & ex.Message & vbCr & "Shutting down...")
            End
        End Try

        '=========================================================================
        'get the masterfiles regardless of what is passed in
        '=========================================================================
        LoadMasterFiles()

        ' Spins until DoneGettingMF has loaded the district master and found the user's
        ' district/year.
        While _ReadyToShowForm = False
            Application.DoEvents()
        End While

        ' GetAppDates waits for its own server reply, so the fiscal year dates are filled in (when
        ' the record is valid) before any form runs.
        GetAppDates()

        Dim strInputFile As String = ""
        strInputFile = TELTANORGlobal.GetCmdLineValue("input-file")

        ' Only PRDAPY runs the report form. An empty value or any other value runs the main form.
        ' Application.Run blocks until the form closes, and main then returns.
        Select Case strInputFile
            Case ""
                Application.Run(_frmMain)
            Case "PRDAPY"
                Try
                    frmReport.LoadSelection(strInputFile)
                Catch ex As Exception
                    MsgBox("problem setting up frmreport")
                End Try
                Try
                    TELTANORGlobal.CloseProgress()
                Catch ex As Exception
                    MsgBox("problem closing progress")
                End Try
                Try

                    ' Each PRDAPY step has its own Try, so a failure shows a message and the next
                    ' step still runs.
                    __StartedFromCommandLine = True
                    Application.Run(frmReport)
                Catch ex As Exception
                    MsgBox("problem doing application.run frmreport")
                End Try
            Case Else
                Application.Run(_frmMain)
        End Select

    End Sub

    Friend Sub LoadMasterFiles()

        ' Both cases request the same GLDSYS.DISTRICT master with a single-space argument.
        ' GetRequestedMF then sends the request, and DoneGettingMF reports its arrival.
        Select Case TELTANORGlobal.GetCmdLineValue("input-file")
            Case "PRDAPY"
                TELTANORNetBase.QSSXDSProxy.ADDMF("GLDSYS.DISTRICT", " ")
            Case Else
                TELTANORNetBase.QSSXDSProxy.ADDMF("GLDSYS.DISTRICT", " ")
        End Select

        TELTANORNetBase.QSSXDSProxy.GetRequestedMF()

    End Sub

    Friend Sub GetUserSecurity()

        'from command lines that reference a division

        Dim strSecurity As String = TELTANORClass.ProcessRequestForUSERSEC("CHGDIS0", 1, 70)
        ' Each USERSEC string is padded with spaces or cut to exactly 50 characters. For example,
        ' "YN" becomes "YN" followed by 48 spaces.
        strSecurity = Mid$(strSecurity.PadRight(50), 1, 50)
        Dim strSec1 As String = TELTANORClass.ProcessRequestForUSERSEC("CHGDIS1", 1, 70)
        strSec1 = Mid$(strSec1.PadRight(50), 1, 50)

        ' The combined string is always 100 characters: CHGDIS0 fills indexes 0 to 49 and CHGDIS1
        ' fills 50 to 99. Chars is zero-based, so a UserDiNo of 5 sets the sixth character, and a
        ' UserDiNo outside 0 to 99 makes Chars throw.
        Dim sbSecurity As New Text.StringBuilder(strSecurity)

        sbSecurity.Append(strSec1)

        'set the division to Y since it is valid to change dis from this prog
        sbSecurity.Chars(TELTANORClass.UserDiNo) = "Y"c

        ' Dictionary.Add throws if CHGDI is already present, so this method can run only once per
        ' process.
        _SecuritySettings.Add("CHGDI", sbSecurity.ToString)

    End Sub

    Private Sub ThreadExceptionHandler(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Try
            'get exception
            Dim ex As Exception
            ex = e.Exception

            Dim strEMessage As String
            Dim strState As String

            ' The detail text is built before any prompt but shown only after two Yes answers.
            strEMessage = TELTANORNetBase.TELTANORExceptionManager.GetExceptionDetail(ex)
            strState = "An exception has occurred in the program. " & vbCrLf & vbCrLf & _
            "Would you like to let TELTANOR know about this?" + vbCrLf + vbCrLf

            ' The exception is logged before the user is asked anything; the email is sent only on
            ' Yes.
            TELTANORNetBase.TELTANORExceptionManager.LogException(ex)

            If MsgBox(strState, MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                TELTANORNetBase.TELTANORExceptionManager.EmailException(ex)

                If MsgBox("Would you like to see the exception information?", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    strState = "Exception Information:" & vbCrLf & vbCrLf & _
                                strEMessage & vbCrLf
                    MsgBox(strState, MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                End If

            End If

            ' Answering No leaves the program running after the exception. The outer Catch
            ' discards any failure raised while reporting.
            If MsgBox("Would you like to close the program? (Recommended)", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                End
            End If
        Catch exp As Exception
        End Try
    End Sub

    Private Sub _XDSCallBack_DoneGettingMF(ByVal sender As Object) Handles _XDSCallBack.DoneGettingMF
        Dim intMFToReceive As Integer = 0
        Dim intMFReceived As Integer = 0
        Dim pctDone As Integer = 0
        Dim dictArgs As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        Dim dctSort As New Dictionary(Of String, TELTANORSystem.TELTANORNetBase.IMasterfileRetriever)

        Dim strInputFile As String = TELTANORGlobal.GetCmdLineValue("input-file")

        Select Case strInputFile
            Case "PRDAPY"

                ' One master file is expected, so after it arrives pctDone is (1 / 1) * 100 = 100.
                intMFToReceive = 1
                Try
                    TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Master files received. processing master files..", 90)
                    dictArgs.Clear()

                    dictArgs.Add("KeyFieldsNET", TELTANORNetBase.QSSXDSProxy.SetListDisplay("No", 1, 2, "", "00", "YrNo", 1, 2, "", "00", "", 0, 0, "", "", "", 0, 0, "", ""))
                    TELTANORNetBase.QSSXDSProxy.SetupMF("GLDSYS.DISTRICT", "DISTRICT1", dictArgs, _
                                  "No", "No", "Yes", "YrNo", "No", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
                    Application.DoEvents()
                    ' ServerDataType is read from the finance socket, so this needs
                    ' _GL01SocketProxy to have been opened in main.
                    dctDistrict = TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dictArgs, New TELTANORSystem.Databases.GLDSYS.DISTRICT(Nothing), _GL01SocketProxy.ServerDataType)
                    Application.DoEvents()
                    ' The lookup key is UserDiNo and UserYear joined as text, in that order.
                    Dim strDictKey As String = TELTANORClass.UserDiNo & TELTANORClass.UserYear
                    intMFReceived += 1
                    pctDone = (intMFReceived / intMFToReceive) * 100
                    TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Received " & intMFReceived.ToString & " of " & intMFToReceive.ToString & " master files..", pctDone)
                    Application.DoEvents()
                    'if this district/year does not exist then inform user and end
                    If dctDistrict.ContainsKey(strDictKey) = False Then
                        MsgBox("This district/year : " & String.Format("{0:00}", TELTANORClass.UserDiNo) & "/" & String.Format("{0:00}", TELTANORClass.UserYear) & " does not exist in District Master " & vbCr & "Shutting down...")
                        End
                    End If

                    ' The ContainsKey check above ends the program first, so Item does not hit a
                    ' missing key here.
                    objDistrict = dctDistrict.Item(strDictKey)
                Catch ex As Exception
                    ' Any failure while loading or reading the district master shows its message
                    ' and ends the process.
                    MsgBox("Unable to load the District Master: " & ex.Message & vbCr & "Shutting down...")
                    End
                End Try
                ' This is reached only with the district loaded, since a failure above ends the
                ' program.
                _ReadyToShowForm = True

            Case Else

                ' Same steps as the PRDAPY case: load the district master, check the user's
                ' district/year and store the entry.
                intMFToReceive = 1
                Try
                    TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Master files received. processing master files..", 90)
                    dictArgs.Clear()

                    dictArgs.Add("KeyFieldsNET", TELTANORNetBase.QSSXDSProxy.SetListDisplay("No", 1, 2, "", "00", "YrNo", 1, 2, "", "00", "", 0, 0, "", "", "", 0, 0, "", ""))
                    TELTANORNetBase.QSSXDSProxy.SetupMF("GLDSYS.DISTRICT", "DISTRICT1", dictArgs, _
                                  "No", "No", "Yes", "YrNo", "No", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
                    Application.DoEvents()
                    dctDistrict = TELTANORNetBase.QSSXDSProxy.ReturnMFAsObjectDictionary(dictArgs, New TELTANORSystem.Databases.GLDSYS.DISTRICT(Nothing), _GL01SocketProxy.ServerDataType)
                    Application.DoEvents()
                    Dim strDictKey As String = TELTANORClass.UserDiNo & TELTANORClass.UserYear
                    intMFReceived += 1
                    pctDone = (intMFReceived / intMFToReceive) * 100
                    TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Received " & intMFReceived.ToString & " of " & intMFToReceive.ToString & " master files..", pctDone)
                    Application.DoEvents()
                    'if this district/year does not exist then inform user and end
                    If dctDistrict.ContainsKey(strDictKey) = False Then
                        MsgBox("This district/year : " & String.Format("{0:00}", TELTANORClass.UserDiNo) & "/" & String.Format("{0:00}", TELTANORClass.UserYear) & " does not exist in District Master " & vbCr & "Shutting down...")
                        End
                    End If

                    objDistrict = dctDistrict.Item(strDictKey)
                Catch ex As Exception
                    MsgBox("Unable to load the District Master: " & ex.Message & vbCr & "Shutting down...")
                    End
                End Try
                ' Ends main's wait loop, after which main calls GetAppDates.
                _ReadyToShowForm = True

        End Select

    End Sub

    Private Function StringEncrypt(ByVal booEncrypt As Boolean, ByVal strData As String, ByVal lngRecHeaderLen As Long) As String
        Dim strKey As String
        Dim intPosition As Integer
        Dim lngPos As Long
        Dim lngEncryptInt As Long

        If strData.Length < lngRecHeaderLen + 1 Then
            StringEncrypt = strData
            Exit Function
        End If

        'not encrypted and they want it decrypted
        If (Left$(strData, 1) <> "~" And booEncrypt = False) Then
            StringEncrypt = strData
            Exit Function
        End If

        'mark the record as encrypted or not encrypted
        If booEncrypt = True Then
            Mid$(strData, 1, 1) = "~"
        Else
            Mid$(strData, 1, 1) = "N"
        End If

        'compute for the encryption key based on the record id which will be
        'part of the data
        strKey = Mid$(strData, 2, lngRecHeaderLen - 1)
        lngEncryptInt = ConvertPassKey(strKey)

        'randomize using seed
        lngEncryptInt = Rnd(-lngEncryptInt)

        'encrypt starting after the record id
        Try
            For lngPos = lngRecHeaderLen + 1 To strData.Length
                intPosition = Int(Rnd() * 256)
                strKey = Mid$(strData, lngPos, 1)
                Mid$(strData, lngPos, 1) = Chr(Asc(Mid$(strData, lngPos, 1)) Xor intPosition)
            Next lngPos
        Catch ex As Exception

        End Try

        StringEncrypt = strData
    End Function

    Private Function ConvertPassKey(ByVal Key As String) As Long
        'Compute for the SECKEY based on the key passed
        Dim intPos As Integer
        Dim intNo As Integer
        Dim lngValue As Long

        'convert to lower case first
        Key = LCase$(Key)

        lngValue = 1
        For intPos = 0 To Key.Length - 1
            intNo = intPos + 1

            'each character is weighted by its position starting from 1
            lngValue = lngValue + (intNo * Asc(Key.Substring(intPos, 1)))
        Next intPos

        ConvertPassKey = lngValue

    End Function

    ''' <summary>
    ''' Sets the tree colours and bold flag from the GENERAL settings, then sets __SettingsReceived
    ''' outside the Try, so main's wait ends even if reading a setting throws.
    ''' </summary>
    Private Sub _XDSCallBack_DoneGettingSettings(ByVal sender As Object, ByVal settingsEntry() As TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingsEntryNET) Handles _XDSCallBack.DoneGettingSettings
        Dim strValue As String
        Try
            strValue = TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "MainTreeForeColor", "")
            ' A nonzero numeric value is treated as a packed ARGB integer; for example,
            ' "-16777216" gives opaque black. "0" and non-numeric text fall back to black. The
            ' test is a text comparison, so "00" goes to FromArgb(0).
            If IsNumeric(strValue) = True Then
                If strValue <> "0" Then
                    SettingsTreeForeColor = System.Drawing.Color.FromArgb(CInt(strValue))
                Else
                    SettingsTreeForeColor = System.Drawing.Color.Black
                End If
            Else
                SettingsTreeForeColor = System.Drawing.Color.Black
            End If

            strValue = TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "MainTreeBackColor", "")
            If IsNumeric(strValue) = True Then
                If strValue <> "0" Then
                    SettingsTreeBackColor = System.Drawing.Color.FromArgb(CInt(strValue))
                Else
                    SettingsTreeBackColor = System.Drawing.Color.White
                End If
            Else
                SettingsTreeBackColor = System.Drawing.Color.White
            End If

            ' Bold defaults to "True" when unset, and only the exact text "True" turns it on.
            strValue = TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "MainTreeBold", "True")
            If strValue = "True" Then
                SettingsTreeBold = True
            Else
                SettingsTreeBold = False
            End If
        Catch ex As Exception

        End Try
        ' This is true only during main's startup, so the 45 progress step appears once.
        If booInitializing = True Then
            TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Done getting settings", 45)
            booInitializing = False
        End If

        __SettingsReceived = True

    End Sub

    Private Sub _XDSCallBack_MFStatus(ByVal sender As Object, ByVal currFileName As String) Handles _XDSCallBack.MFStatus

    End Sub

    Friend Sub GetAppDates()

        '==============================================================================
        '   the client will request the current FY's application & period dates
        '   By sending server screen no. 36 and entering the current FY number
        '==============================================================================
        'set for every transaction return
        AddHandler _GL01SCB.NotifyProcessCommand, AddressOf ProcessGLServerCommands
        'set false to start
        booServerResponse = False
        ' The handler is attached and booServerResponse cleared before sending, so only the reply
        ' to this command ends the wait. Server screen 36 is sent with UserYear as its data.
        _GL01SocketProxy.SendCommand(New ServerCommandInfo(_GL01SocketProxy.TaskInfo, "36", "01", "00", "N", TELTANORClass.UserYear))

        ' ServerResponse returns only True, so this block always runs once the reply has come; the
        ' handler is then detached.
        If ServerResponse(booServerResponse) Then
            'execute has completed
            'already received return message from server so remove handler
            RemoveHandler _GL01SCB.NotifyProcessCommand, AddressOf ProcessGLServerCommands

            If booValidRecord = True Then '
                ' The reply is read by fixed positions: characters 0-1 hold the FY number. Each
                ' date is built as the two characters at 6-7 (then 14-15, 22-23), a slash, the
                ' next two characters, a slash, then the four characters at 2-5 (then 10-13,
                ' 18-21). The reply must hold at least 26 characters.
                If IsNumeric(strRetMsg.Substring(0, 2)) Then
                    APPDateCurFY.fy_no = CInt(strRetMsg.Substring(0, 2))
                End If
                ' Each date is stored only if IsDate accepts the built text, so a field that does
                ' not parse keeps its earlier value.
                If IsDate(strRetMsg.Substring(6, 2) & "/" & strRetMsg.Substring(8, 2) & "/" & strRetMsg.Substring(2, 4)) = True Then
                    APPDateCurFY.App_date = strRetMsg.Substring(6, 2) & "/" & strRetMsg.Substring(8, 2) & "/" & strRetMsg.Substring(2, 4)
                End If
                ' Mid$ is 1-based, so Mid$(s, 15, 2) reads the same characters as Substring(14, 2)
                ' on the next line.
                If IsDate(Mid$(strRetMsg, 15, 2) & "/" & Mid$(strRetMsg, 17, 2) & "/" & Mid$(strRetMsg, 11, 4)) = True Then
                    APPDateCurFY.fy_date_beg = strRetMsg.Substring(14, 2) & "/" & strRetMsg.Substring(16, 2) & "/" & strRetMsg.Substring(10, 4)
                End If
                If IsDate(Mid$(strRetMsg, 23, 2) & "/" & Mid$(strRetMsg, 25, 2) & "/" & Mid$(strRetMsg, 19, 4)) = True Then
                    APPDateCurFY.fy_date_end = strRetMsg.Substring(22, 2) & "/" & strRetMsg.Substring(24, 2) & "/" & strRetMsg.Substring(18, 4)
                End If

            End If 'booValidRecord = True Then

        End If 'ServerResponse Then

    End Sub

    ''' <summary>
    ''' Stores the finance server's answer for GetAppDates: its text, whether it found the record
    ''' (status 03) and that it came.
    ''' </summary>
    Private Sub ProcessGLServerCommands(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        strRetMsg = strInfo
        booValidRecord = (MH.strStatus = "03")
        booServerResponse = True
    End Sub

    ''' <summary>
    ''' Waits, pumping messages, until the flag is set by the answer's handler.
    ''' </summary>
    Friend Function ServerResponse(ByRef booResponse As Boolean) As Boolean
        ' Loops while the flag passed by reference is False, pumping messages so
        ' ProcessGLServerCommands can set it; there is no timeout.
        While Not booResponse
            Application.DoEvents()
        End While
        Return True
    End Function

End Module
