''' <summary>
''' Checks the main window after start-up through AppFixture.UI: the sign-on district in the title,
''' the job tree's root and first entry, the status bar's year, district and site, and today's date.
''' </summary>
<Collection("app")>
Public Class StartupTests
    Private ReadOnly _app As AppFixture

    Public Sub New(ByVal app As AppFixture)
        _app = app
    End Sub

    <Fact>
    Public Sub MainWindowShowsSignOnDistrictJobTreeAndStatusBar()
        Dim main As JalnoTor.frmMain = JalnoTor.EntryPoint._frmMain
        Assert.Contains("01 - Lakeside Unified School District", AppFixture.UI(Function() main.Text))
        Dim root As TreeNode = AppFixture.UI(Function() main.tvFinance.Nodes(0))
        Assert.Equal("Jobs/Processes/Reports", root.Text)
        Assert.Equal("APY Production (PRDAPY)", AppFixture.UI(Function() root.Nodes(0).Text))
        ' Year 27 is the same fiscal year number that ReportTests expects.
        Assert.Equal("Yr: 27 Dist: 01 Site: 0100", AppFixture.UI(Function() main.tslInfo.Text))
        ' Today's date in the current culture's short format.
        Assert.Equal(Now.ToShortDateString, AppFixture.UI(Function() main.tslDate.Text))
    End Sub
End Class
