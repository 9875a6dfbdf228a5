Imports System.Reflection
Imports System.Text.RegularExpressions
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

<Collection("app")>
Public Class ReportTests
    ''' <summary>
    ''' The report form is looked up by name among the open forms rather than created by this test
    ''' class.
    ''' </summary>
    Private ReadOnly _report As JalnoTor.frmReport
    ''' <summary>
    ''' Root folder of the program's data: submitted job requests are read from its jobsched folder
    ''' and screen prints from its print folder.
    ''' </summary>
    Private ReadOnly _data As String = Environment.GetEnvironmentVariable("TELTANOR_DATA")

    Public Sub New(ByVal app As AppFixture)
        ' Waits until the form is open before casting it, then until the PRDAPY panel has a
        ' handle, so no test sets its controls or clicks its buttons before the form is built.
        AppFixture.WaitFor(Function() AppFixture.OpenForm("frmReport") IsNot Nothing)
        _report = CType(AppFixture.OpenForm("frmReport"), JalnoTor.frmReport)
        AppFixture.WaitFor(Function() AppFixture.UI(Function() _report.PRDAPY.IsHandleCreated))
    End Sub

    ''' <summary>
    ''' Start of the current fiscal year; every date these tests set is an offset from it.
    ''' </summary>
    Private ReadOnly Property FyBegin As Date
        Get
            Return JalnoTor.Declarations.APPDateCurFY.fy_date_beg
        End Get
    End Property

    <Fact>
    Public Sub FiscalYearDatesComeFromTheFinanceServer()
        ' The current fiscal year must be number 27, starting on the first of July and ending on
        ' the last day of June in the next calendar year.
        Assert.Equal(27, JalnoTor.Declarations.APPDateCurFY.fy_no)
        Assert.Equal(#7/1/2026#, FyBegin)
        Assert.Equal(#6/30/2027#, JalnoTor.Declarations.APPDateCurFY.fy_date_end)
    End Sub

    <Fact>
    Public Sub SubmitLaunchesTheJobWhoseScriptAndStatusLineCanBeViewed()
        AppFixture.UI(Sub()
                          _report.PRDAPY.qtxtReptTitle.Text = "Month end"
                          _report.PRDAPY.qdatFromDate.Value = FyBegin.AddDays(14)
                      End Sub)
        ' The click is posted and tracked. The message it raises is read before waiting for the
        ' click to finish, the same order the other tests here keep.
        Dim submitted As Func(Of Boolean) = AppFixture.PostTracked(Sub() _report.tlStrpBttnSubmit.PerformClick())
        Dim message As String = AppFixture.TakeMessage()
        AppFixture.WaitFor(submitted)
        Assert.Matches("^Job launched: Job #\d{5}$", message)
        ' "Job launched: Job #" is 19 characters, so Substring(19) leaves the five-digit job
        ' number, e.g. "00099", which names the request file.
        Dim request As String = File.ReadAllText(Path.Combine(_data, "jobsched", message.Substring(19) & ".req"))
        Assert.StartsWith("PRD100ST.!PJSCH.!PACT", request)
        ' The 145 characters from offset 76 are 30 + 1 + 98 + 16: the title padded to 30, one "Y",
        ' 98 "N"s, then FyBegin plus 14 days as yyyyMMdd, twice.
        Assert.Equal("Month end".PadRight(30) & "Y" & New String("N"c, 98) & "2026071520260715", request.Substring(76, 145))

        AppFixture.UI(Sub() _report.ViewJobScriptToolStripMenuItem.PerformClick())
        Dim script As String = AppFixture.UI(Function() JalnoTor.My.MyProject.Forms.frmJobScript.RichTextBox1.Text)
        ' Substring(14) gives "Job #nnnnn". Every script line starts with a space, and carriage
        ' returns are dropped so only line feeds separate the lines.
        Assert.Equal(" " & message.Substring(14) & vbLf & " PRD100ST" & vbLf & " PJSCH" & vbLf & " !PACT", script.Replace(vbCr, ""))
        AppFixture.UI(Sub() JalnoTor.My.MyProject.Forms.frmJobScript.Close())

        AppFixture.UI(Sub() _report.mnuShowStatus.PerformClick())
        Dim status As Form = AppFixture.OpenForm("frmStatus")
        ' The status window must log the message sent to the server for PRDAPY.
        Assert.Contains(AppFixture.UI(Function() CType(status.Controls("lstStatus"), ListBox).Items.Cast(Of String).ToArray),
                        Function(line) line.Contains("msg to server for PRDAPY - PRDAPYST.!PJSCH.!PACT"))
        AppFixture.UI(Sub() status.Close())
    End Sub

    <Fact>
    Public Sub RepliesUpToTheLaunchReplyAreReportedToTheUser()
        Dim scb As JalnoTor.MySocketCallBack = JalnoTor.EntryPoint._JS01SCB
        ' As Submit does: listen on the socket, then the server's replies come.
        Dim serve As Func(Of Action, Func(Of Boolean)) =
            Function(replies) AppFixture.PostTracked(Sub()
                                                         ' Caching is set and ProcessReport attached before
                                                         ' any reply is played, so each reply reaches the
                                                         ' report's handler.
                                                         scb.Caching = JalnoTor.MySocketCallBack.CACHING_MODE.CACHE_RECORDS
                                                         AddHandler scb.NotifyReceiveComplete, AddressOf _report.ProcessReport
                                                         replies()
                                                     End Sub)
        ' Feeds one completed server reply straight into the callback, with status 03 and record
        ' size 128; cmd and opt select the kind of reply, and info is its text.
        Dim reply As Action(Of String, String, String) =
            Sub(cmd, opt, info) scb.SCK_CB_ProcessCommand(JalnoTor.EntryPoint._JS01SocketProxy,
                New TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET With {.strCmd = cmd, .strOption = opt, .strStatus = "03", .strRec_Size = "128"},
                info, TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus.Complete)
        ' A command whose text is PRD100ST padded to 72 characters followed by 0009short must give
        ' the launch error, not a job number.
        Dim served As Func(Of Boolean) = serve(Sub() JalnoTor.EntryPoint._JS01SocketProxy.SendCommand(New ServerCommandInfo(JalnoTor.EntryPoint._JS01SocketProxy.TaskInfo, "03", "01", "00", "Y", "PRD100ST".PadRight(72) & "0009short")))
        Assert.Equal("Error launching Job!", AppFixture.TakeMessage())
        AppFixture.WaitFor(served)

        ' The job script comes before the launch reply.
        served = serve(Sub()
                           ' Option 01 carries a script line; option 00 carries the job number
                           ' that the launch message reports.
                           reply("03", "01", "PRD100ST")
                           reply("03", "00", "Job #00099")
                       End Sub)
        Assert.Equal("Job launched: Job #00099", AppFixture.TakeMessage())
        AppFixture.WaitFor(served)

        ' The server ends the request: the user is told and the program goes on.
        served = serve(Sub() reply("01", "01", "Request cancelled"))
        Assert.Equal("The server ended the request: Request cancelled", AppFixture.TakeMessage())
        AppFixture.WaitFor(served)
    End Sub

    <Fact>
    Public Sub TheFromDateMustBeSetAndInTheFiscalYear()
        ' CheckPRDAPY is private, so it is found through reflection and invoked with no arguments,
        ' and its result is converted with CBool.
        Dim check As MethodInfo = GetType(JalnoTor.frmReport).GetMethod("CheckPRDAPY", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim accepts As Func(Of Date, Boolean) =
            Function(d) AppFixture.UI(Function()
                                          ' The control's range is widened so that dates one day
                                          ' outside the fiscal year can be assigned and reach the
                                          ' check.
                                          _report.PRDAPY.qdatFromDate.MinDate = #1/1/2000#
                                          _report.PRDAPY.qdatFromDate.MaxDate = #12/31/2099#
                                          _report.PRDAPY.qdatFromDate.Value = d
                                          Return CBool(check.Invoke(_report, Nothing))
                                      End Function)
        ' Both ends of the fiscal year pass and the days just beyond them fail, so the check's
        ' range is inclusive.
        Assert.True(accepts(FyBegin))
        Assert.True(accepts(JalnoTor.Declarations.APPDateCurFY.fy_date_end))
        Assert.False(accepts(FyBegin.AddDays(-1)))
        Assert.False(accepts(JalnoTor.Declarations.APPDateCurFY.fy_date_end.AddDays(1)))
        Assert.False(AppFixture.UI(Function()
                                       _report.PRDAPY.qdatFromDate.Value = FyBegin
                                       ' A cleared date fails even though the value set just
                                       ' before clearing was valid.
                                       _report.PRDAPY.qdatFromDate.ClearDate()
                                       Return CBool(check.Invoke(_report, Nothing))
                                   End Function))
        ' Leaves a valid from date on the form after the cleared case.
        AppFixture.UI(Sub() _report.PRDAPY.qdatFromDate.Value = FyBegin)
    End Sub

    <Fact>
    Public Sub PresetsAreSavedAndRetrievedAfterARestart()
        AppFixture.UI(Sub()
                          _report.PRDAPY.qtxtReptTitle.Text = "Preset title"
                          _report.PRDAPY.qdatFromDate.Value = FyBegin.AddDays(3)
                          _report.tlStrpBttnSave.PerformClick()
                          _report.PRDAPY.qtxtReptTitle.Text = "changed"
                          _report.PRDAPY.qdatFromDate.Value = FyBegin
                          ' A new ProcessPreset replaces the one Save used, so the values Retrieve
                          ' restores do not rest on that object, as after a restart.
                          JalnoTor.Declarations.Preset = New TELTANORSystem.TELTANORNetBase.ProcessPreset
                          _report.tlStrpBttnRetrieve.PerformClick()
                      End Sub)
        Assert.Equal("Preset title", AppFixture.UI(Function() _report.PRDAPY.qtxtReptTitle.Text))
        ' Retrieve must bring back the date saved as FyBegin plus three days, not the FyBegin set
        ' after saving.
        Assert.Equal(FyBegin.AddDays(3), AppFixture.UI(Function() _report.PRDAPY.qdatFromDate.DateOnScreen))
    End Sub

    <Fact>
    Public Sub ClearScreenEmptiesTheTitleAndResetsTheDate()
        AppFixture.UI(Sub()
                          _report.PRDAPY.qtxtReptTitle.Text = "to clear"
                          _report.PRDAPY.qdatFromDate.Value = FyBegin.AddDays(30)
                          _report.tlStrpBttnClear.PerformClick()
                      End Sub)
        Assert.Equal("", AppFixture.UI(Function() _report.PRDAPY.qtxtReptTitle.Text))
        ' Clear resets the date to the start of the fiscal year rather than leaving it empty.
        Assert.Equal(FyBegin, AppFixture.UI(Function() _report.PRDAPY.qdatFromDate.DateOnScreen))
    End Sub

    <Fact>
    Public Sub PrintScreenWritesTheFormImage()
        AppFixture.UI(Sub() _report.tlStrpBttnPrtScreen.PerformClick())
        ' Single fails unless exactly one print of this form is in the print folder.
        Dim png As String = Directory.GetFiles(Path.Combine(_data, "print"), "frmReport-*.png").Single
        Using image As Drawing.Image = Drawing.Image.FromFile(png)
            ' The image must be the size of the whole form.
            Assert.Equal(AppFixture.UI(Function() _report.Size), image.Size)
            Dim colours As New HashSet(Of Integer)
            Using bmp As New Drawing.Bitmap(image)
                ' Every third pixel in each direction is sampled. More than two distinct colours
                ' shows the image holds drawn content, not one or two flat fills.
                For y As Integer = 0 To bmp.Height - 1 Step 3
                    For x As Integer = 0 To bmp.Width - 1 Step 3
                        colours.Add(bmp.GetPixel(x, y).ToArgb)
                    Next
                Next
            End Using
            Assert.True(colours.Count > 2, "the image holds " & colours.Count & " colour(s)")
        End Using
    End Sub
End Class
