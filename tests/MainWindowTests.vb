Imports System.Drawing
Imports TELTANORSystem.TELTANORNetBase

<Collection("app")>
Public Class MainWindowTests
    ''' <summary>
    ''' The fixture's single main window, shared by every test in the collection, so settings one
    ''' test changes stay in place for the next.
    ''' </summary>
    Private ReadOnly _main As JalnoTor.frmMain = JalnoTor.EntryPoint._frmMain

    ''' <summary>
    ''' Set by OpenPreferences; it turns true once the posted menu click has returned, meaning the
    ''' modal dialog has closed.
    ''' </summary>
    Private _dialogReturned As Func(Of Boolean)

    Private Function OpenPreferences() As JalnoTor.frmPreferences
        ' The menu click shows the preferences dialog modally, so it is posted and tracked rather
        ' than run through a blocking UI call.
        _dialogReturned = AppFixture.PostTracked(Sub() _main.tsmMainTreeColor.PerformClick())
        Dim prefs As Form = Nothing
        ' A form can be in OpenForms before it is shown, so the wait checks Visible as well.
        AppFixture.WaitFor(Function()
                               prefs = AppFixture.OpenForm("frmPreferences")
                               Return prefs IsNot Nothing AndAlso AppFixture.UI(Function() prefs.Visible)
                           End Function)
        Return CType(prefs, JalnoTor.frmPreferences)
    End Function

    <Fact>
    Public Sub ColourDialogOpensWithCurrentColoursAppliesOnOkAndCancelKeepsTheTree()
        ' Known colours are set and applied to the tree first, so the dialog's preview can be
        ' compared with them.
        AppFixture.UI(Sub()
                          JalnoTor.modGlobal.SettingsTreeBackColor = Color.Navy
                          JalnoTor.modGlobal.SettingsTreeForeColor = Color.Yellow
                          JalnoTor.modGlobal.SettingsTreeBold = False
                          _main.SetTreeColors()
                      End Sub)
        Dim prefs As JalnoTor.frmPreferences = OpenPreferences()
        Assert.Equal(Color.Navy.ToArgb, AppFixture.UI(Function() prefs.treeMain.BackColor.ToArgb))
        ' Default changes only the dialog's preview tree at this point; the main tree is checked
        ' after Cancel.
        AppFixture.UI(Sub() prefs.btnDefault.PerformClick())
        Assert.Equal(Color.White.ToArgb, AppFixture.UI(Function() prefs.treeMain.BackColor.ToArgb))
        AppFixture.UI(Sub() prefs.btnCancel.PerformClick())
        ' The main tree is checked only after the dialog's click has returned, when Cancel has
        ' fully run.
        AppFixture.WaitFor(_dialogReturned)
        Assert.Equal(Color.Navy.ToArgb, AppFixture.UI(Function() _main.tvFinance.BackColor.ToArgb))
        Assert.False(AppFixture.UI(Function() _main.tvFinance.Font.Bold))

        ' Reopening shows navy again, so the Cancel above did not store the defaults it previewed.
        prefs = OpenPreferences()
        Assert.Equal(Color.Navy.ToArgb, AppFixture.UI(Function() prefs.treeMain.BackColor.ToArgb))
        AppFixture.UI(Sub() prefs.btnDefault.PerformClick())
        AppFixture.UI(Sub() prefs.btnOK.PerformClick())
        ' OK applies the defaults to the main tree: white background, black text and a bold font.
        Assert.Equal(Color.White.ToArgb, AppFixture.UI(Function() _main.tvFinance.BackColor.ToArgb))
        Assert.Equal(Color.Black.ToArgb, AppFixture.UI(Function() _main.tvFinance.ForeColor.ToArgb))
        Assert.True(AppFixture.UI(Function() _main.tvFinance.Font.Bold))
    End Sub

    <Fact>
    Public Sub ClosingSavesSettingsThatTheNextStartApplies()
        AppFixture.WaitFor(Function() AppFixture.OpenForm("frmReport") IsNot Nothing)
        Dim report As Form = AppFixture.OpenForm("frmReport")
        ' The size, tree colour and report location are changed, and the report is closed so that
        ' its own closing can record the location that the reopen below checks.
        AppFixture.UI(Sub()
                          _main.Size = New Size(700, 520)
                          JalnoTor.modGlobal.SettingsTreeBackColor = Color.LightYellow
                          report.Location = New Point(40, 50)
                          report.Close()
                      End Sub)
        ' The main window's close is cancelled after its own FormClosing handler has saved, since the
        ' close would end the test process.
        Dim cancel As FormClosingEventHandler = Sub(s, e) e.Cancel = True
        AppFixture.UI(Sub()
                          ' This handler is removed at once, so the shared window is not left
                          ' unable to close.
                          AddHandler _main.FormClosing, cancel
                          _main.Close()
                          RemoveHandler _main.FormClosing, cancel
                          _main.tmrStatus.Enabled = True
                      End Sub)
        ' The settings file of user jdoe in the temporary data copy holds lines of the form
        ' SECTION.NAME=value.
        Assert.Contains("GENERAL.frmMain-WIDTH=700", File.ReadAllLines(Path.Combine(Environment.GetEnvironmentVariable("TELTANOR_DATA"), "settings", "jdoe.settings")))

        ' The next start: settings read again, then the main window's and report form's own loading.
        AppFixture.UI(Sub()
                          ' The in-memory values are set to something else first, so the
                          ' assertions below can only pass if the values come back from the file.
                          _main.Size = New Size(818, 597)
                          JalnoTor.modGlobal.SettingsTreeBackColor = Color.White
                          JalnoTor.modGlobal.frmReportLocSize = Rectangle.Empty
                          TELTANORStartup.GetSettings(TELTANORClass.UserName, "QFINANCE", "RPTFIN", "GENERAL", "", False, False)
                          _main.SetTreeColors()
                          _main.ApplySettings()
                      End Sub)
        Assert.Equal(New Size(700, 520), AppFixture.UI(Function() _main.Size))
        Assert.Equal(Color.LightYellow.ToArgb, AppFixture.UI(Function() _main.tvFinance.BackColor.ToArgb))
        ' The Select toolbar button opens the report form again, and its location is expected to
        ' come from the saved settings.
        AppFixture.UI(Sub() _main.tlStrpBttnSelect.PerformClick())
        AppFixture.WaitFor(Function() AppFixture.OpenForm("frmReport") IsNot Nothing)
        Assert.Equal(New Point(40, 50), AppFixture.UI(Function() AppFixture.OpenForm("frmReport").Location))
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        ' Posted rather than invoked, so the test can go on while the About window is open.
        AppFixture.Post(Sub() _main.AboutTELTANORToolStripMenuItem.PerformClick())
        AppFixture.WaitFor(Function() AppFixture.OpenForm("frmAbout") IsNot Nothing)
        Dim about As Form = AppFixture.OpenForm("frmAbout")
        ' Expected text: the program's name, a CRLF, then the version line.
        Assert.Equal("JalnoTor" & vbCrLf & "Version 1.0.0.0", AppFixture.UI(Function() about.Controls("lblAbout").Text))
        AppFixture.UI(Sub() about.Close())
    End Sub

    <Fact>
    Public Sub StatusBarProgressFollowsTheFinanceRequest()
        Dim shownDuringRequest As Boolean = False
        ' Captures whether the status bar was visible at each progress event; the events are
        ' raised inside the UI call below, on the UI thread.
        Dim progress As MyServerStatusCallBack.ProgressEventHandler = Sub(s, pct, msg) shownDuringRequest = _main.tspStatus.Visible
        AppFixture.UI(Sub()
                          AddHandler JalnoTor.EntryPoint._GL01SSCB.Progress, progress
                          JalnoTor.EntryPoint.GetAppDates()
                          RemoveHandler JalnoTor.EntryPoint._GL01SSCB.Progress, progress
                      End Sub)
        Assert.True(shownDuringRequest)
        ' Once the request is over, the progress part of the status bar is hidden again.
        Assert.False(AppFixture.UI(Function() _main.tspStatus.Visible))

        ' Runs with several progress events leave one start handler and no close handler behind.
        Dim sscb As JalnoTor.MyServerStatusCallBack = JalnoTor.EntryPoint._GL01SSCB
        ' Counts the delegates in the private field that VB keeps behind each event, named after
        ' the event plus "Event". A field holding Nothing counts as 0.
        Dim handlers As Func(Of String, Integer) =
            Function(name) If(CType(GetType(JalnoTor.MyServerStatusCallBack).GetField(name & "Event", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(sscb), [Delegate])?.GetInvocationList.Length, 0)
        AppFixture.UI(Sub()
                          ' Each of the two runs sends a start, progress at 30, 60 and 90, then a
                          ' close.
                          For run As Integer = 1 To 2
                              sscb.NotifyStartProgress(Me)
                              For pct As Integer = 30 To 90 Step 30
                                  sscb.NotifyProgress(Me, pct, "")
                              Next
                              sscb.NotifyCloseProgress(Me)
                          Next
                      End Sub)
        ' After two runs only one StartProgress handler remains, so handlers do not pile up from
        ' run to run.
        Assert.Equal(1, handlers("StartProgress"))
        Assert.Equal(0, handlers("CloseProgress"))
    End Sub

    <Fact>
    Public Sub DisposingAMainWindowReleasesItsControls()
        ' A second main window is built and disposed on the UI thread, apart from the shared one.
        Dim other As JalnoTor.frmMain = AppFixture.UI(Function() New JalnoTor.frmMain)
        AppFixture.UI(Sub() other.Dispose())
        Assert.True(other.IsDisposed)
        ' The tree is disposed along with its form.
        Assert.True(other.tvFinance.IsDisposed)
    End Sub
End Class
