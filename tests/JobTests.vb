''' <summary>
''' Process setup control: Update JCL, Launch Job, Showjob and Check if Job Done, clicked as a user
''' does on the Launch Job and Showjob tabs.
''' </summary>
<Collection("app")>
Public Class JobTests
    ''' <summary>
    ''' The report form's process setup control, taken once per test; it belongs to the UI thread,
    ''' so every read and click on it goes through AppFixture.UI.
    ''' </summary>
    Private ReadOnly _uc As JalnoTor.ucPRDAPY
    Private ReadOnly _stepDir As String

    Public Sub New(ByVal app As AppFixture)
        ' The report form may not be open yet when a test starts, so the constructor waits for it
        ' before reading its control.
        AppFixture.WaitFor(Function() AppFixture.OpenForm("frmReport") IsNot Nothing)
        Dim report As JalnoTor.frmReport = CType(AppFixture.OpenForm("frmReport"), JalnoTor.frmReport)
        _uc = AppFixture.UI(Function() report.PRDAPY)
        ' xUnit builds a new instance for each test, so this wait runs before every test and each
        ' one begins with the first step selected and its original JCL loaded.
        AppFixture.WaitFor(Function() AppFixture.UI(Function() _uc.lstSteps.SelectedIndex = 0 AndAlso _uc.fmJCLOriginal.FileLines.Count > 0))
        ' The folder under the temporary data copy where the step's launch script and its .std,
        ' .debug and .log files are expected.
        _stepDir = Path.Combine(app.DataDir, "tmp", "prdprocbret", "PRDAPY", "apyextract")
    End Sub

    ''' <summary>Ticks the redirect boxes, clicks Update JCL and returns the launch script's lines.</summary>
    Private Function UpdateJCL(ByVal log As Boolean, ByVal debug As Boolean) As String()
        ' All steps run in one UI call, so the tab changes, the box states and the click happen in
        ' that order before the script's lines are read.
        Return AppFixture.UI(Function()
                                 ' The Process, Launch and JCL tabs are selected in turn, as a
                                 ' user reaches the button, so the button is on a shown page when
                                 ' it is clicked.
                                 _uc.tabMain.SelectedTab = _uc.tpProcess
                                 _uc.tabSetup.SelectedTab = _uc.tpSetupLaunch
                                 _uc.tabLaunch.SelectedTab = _uc.tpLaunchJCL
                                 _uc.qtxtReptTitle.Text = "job test"
                                 _uc.chkRedirectLog.Checked = log
                                 _uc.chkRedirectDebug.Checked = debug
                                 _uc.btnUpdateJCL.PerformClick()
                                 Return _uc.fmJCLLaunch.txtFile.Lines
                             End Function)
    End Function

    ''' <summary>Clicks Launch Job and returns the script's path without ".jcl".</summary>
    Private Function Launch() As String
        ' The name is read before the click. Replace drops ".jcl" wherever it occurs, so a name
        ' "x.jcl" gives _stepDir/x.
        Dim name As String = AppFixture.UI(Function() _uc.fmJCLLaunch.FileName)
        AppFixture.UI(Sub() _uc.btnLaunch.PerformClick())
        Return Path.Combine(_stepDir, name.Replace(".jcl", ""))
    End Function

    Private Function JobNumber() As String
        ' Splits the launch result on "Job #" and takes the five characters after the first
        ' occurrence, so "Job #00042 queued" gives "00042". Text with no "Job #", or with fewer
        ' than five characters after it, throws instead of returning.
        Return AppFixture.UI(Function() _uc.fmLaunchResult.txtFile.Text).Split({"Job #"}, StringSplitOptions.None)(1).Substring(0, 5)
    End Function

    <Fact>
    Public Sub UpdateJCLFillsTheLaunchScriptAndEnablesLaunch()
        ' Both the log and the debug output are redirected, so both exec lines are expected.
        Dim lines() As String = UpdateJCL(True, True)
        Dim job As String = Path.Combine(_stepDir, AppFixture.UI(Function() _uc.fmJCLLaunch.FileName).Replace(".jcl", ""))
        ' Expected order: the shell line, stderr sent to .debug, stdout sent to .log, then the two
        ' pwd lines.
        Assert.Equal({"#!/bin/sh", "exec 2>" & job & ".debug", "exec 1>" & job & ".log", "pwd", "echo pwd"}, lines.Take(5).ToArray)
        Dim script As String = String.Join(vbLf, lines)
        Assert.Contains("for: job test", script)
        Assert.Contains("parameters: parms." & AppFixture.UI(Function() _uc.lstProfiles.Text) & "  global: apy.global", script)
        Assert.True(AppFixture.UI(Function() _uc.btnLaunch.Enabled))
        ' With both boxes cleared, the count of lines holding "pwd" is still two ("pwd" and "echo
        ' pwd"), so the redirect boxes add or remove only the exec lines.
        Assert.Equal(2, UpdateJCL(False, False).Count(Function(l) l.Contains("pwd")))
    End Sub

    <Fact>
    Public Sub LaunchSavesTheScriptClearsOldResultsAndRunsTheJob()
        ' Redirection is off here, so a new run does not write .debug or .log again, and their
        ' absence after the launch shows the launch removed them.
        UpdateJCL(False, False)
        Dim job As String = Path.Combine(_stepDir, AppFixture.UI(Function() _uc.fmJCLLaunch.FileName).Replace(".jcl", ""))
        ' The step folder may not exist before the first launch, and the seeded old results need
        ' it.
        Directory.CreateDirectory(_stepDir)
        For Each ext As String In {".std", ".debug", ".log"}
            File.WriteAllText(job & ext, "old")
        Next
        Launch()
        Assert.Contains("echo pwd", File.ReadAllText(job & ".jcl"))
        Assert.False(File.Exists(job & ".debug") OrElse File.Exists(job & ".log"))
        Assert.Matches("^\d{5}$", JobNumber())
        ' The job runs on its own after the click, so the test waits for its listing to appear.
        AppFixture.WaitFor(Function() File.Exists(job & ".std"))
        Assert.Contains("APY apyextract for: job test", File.ReadAllText(job & ".std"))

        ' A STDLIST name of the caller's own reaches the job.
        Dim named As New JalnoTor.PRDProcessServerCalls.ServerFileInfo With {.FileName = job & ".jcl", .FileNameSTDLIST = job & ".named"}
        ' A ServerFileInfo built by the test, with a STDLIST name that the Launch button would not
        ' choose, is passed straight to the service.
        Assert.True(AppFixture.UI(Function() JalnoTor.PRDProcessServerCalls.ServerFileExecuteServerJob(named, False)))
        AppFixture.WaitFor(Function() File.Exists(job & ".named"), 10)

        ' A script that cannot be saved is not launched, and the last results stay.
        UpdateJCL(False, False)
        ' Update JCL may give a new script name, so the job path is worked out again.
        job = Path.Combine(_stepDir, AppFixture.UI(Function() _uc.fmJCLLaunch.FileName).Replace(".jcl", ""))
        File.Delete(job & ".jcl")
        ' A directory takes the script's name so that writing the script there fails.
        Directory.CreateDirectory(job & ".jcl")
        ' This marker shows whether the failed launch cleared the earlier results.
        File.WriteAllText(job & ".std", "old")
        ' The failure shows a modal message box, which would block a plain UI call, so the click
        ' is posted and tracked.
        Dim clicked As Func(Of Boolean) = AppFixture.PostTracked(Sub() _uc.btnLaunch.PerformClick())
        Assert.StartsWith("Fail to save JCL:", AppFixture.TakeMessage())
        ' The click handler returns only once the message box is closed, so the file check waits
        ' for it.
        AppFixture.WaitFor(clicked)
        Assert.Equal("old", File.ReadAllText(job & ".std"))
        ' The directory is removed so later tests can save the script again.
        Directory.Delete(job & ".jcl")
    End Sub

    <Fact>
    Public Sub ShowjobListsTheLaunchedJob()
        UpdateJCL(False, False)
        Launch()
        AppFixture.UI(Sub()
                          _uc.tabSetup.SelectedTab = _uc.tpSetupShowjob
                          _uc.btnShowjob.PerformClick()
                      End Sub)
        ' The Showjob listing is expected to name the job just launched as "#" plus its five-digit
        ' number.
        Assert.Contains("#" & JobNumber(), AppFixture.UI(Function() _uc.fmShowjob.txtFile.Text))
    End Sub

    <Fact>
    Public Sub CheckIfJobDoneFindsTheStdlistAndShowsTheResultTabs()
        ' Only debug output is redirected, so the job's stderr goes to the .debug file that the
        ' result tabs show.
        UpdateJCL(False, True)
        Dim job As String = Launch()
        AppFixture.WaitFor(Function() File.Exists(job & ".std"))
        ' Posted because the check shows a message box, which TakeMessage then reads and closes.
        AppFixture.Post(Sub()
                            _uc.tabSetup.SelectedTab = _uc.tpSetupShowjob
                            _uc.btnCheckFileExists.PerformClick()
                        End Sub)
        Assert.Equal("CheckFileExists returned status:01", AppFixture.TakeMessage())
        ' The debug tab is filled after the message box closes, so the test waits until it holds
        ' the job's last line.
        AppFixture.WaitFor(Function() AppFixture.UI(Function() _uc.fmDebug.txtFile.Text = "apyextract finished"))
        Assert.Contains("APY apyextract for: job test", AppFixture.UI(Function() _uc.fmSTDLIST.txtFile.Text))
        ' With the listing deleted, the same check reports status 00 instead of 01.
        File.Delete(job & ".std")
        AppFixture.Post(Sub() _uc.btnCheckFileExists.PerformClick())
        Assert.Equal("CheckFileExists returned status:00", AppFixture.TakeMessage())
    End Sub

    <Fact>
    Public Sub JobNumberTakesTheFiveCharactersAfterTheFirstJobLine()
        Dim answer As New JalnoTor.PRDProcessServerCalls.ServerFileInfo
        ' The bare "Job" line is skipped, the first "Job #" line gives the number, and the later
        ' "Job #00043" line is ignored.
        For Each line As String In {"#!/bin/sh", "Job", "Job #00042 queued", "Job #00043"}
            answer.FileLineAdd(line)
        Next
        Assert.Equal("00042", answer.JobNumber)
        answer.FileLines = New ArrayList From {"echo Job #1", "Job"}
        ' Neither "echo Job #1" nor a bare "Job" gives a number, so the result is the empty
        ' string.
        Assert.Equal("", answer.JobNumber)
    End Sub
End Class
