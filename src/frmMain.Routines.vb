' Main finance form that builds a one-entry job tree, opens the report form for the chosen entry,
' restores and saves window geometry and tree colors through the settings proxy, and drives the
' status strip. Load builds icons, tree and toolbar, subscribes to the first progress event,
' applies stored settings and starts the timer, whose fifth tick selects the PRDAPY node
' automatically. The status-strip progress bar follows a start, progress, close cycle in which
' each handler attaches the next one on _GL01SSCB and detaches itself. Closing saves settings
' while the form still has its size and position, then Closed shuts the process down.
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements ITerminator

#Region "Form Events"

    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The Finally ends the whole process with End, whether or not TELTANORCloseQCC throws, so
        ' no code placed after this handler or in other forms' closing logic will run.
        Try
            TELTANORClass.TELTANORCloseQCC()

        Catch ex As Exception
            ' don't care for now -- maybe later (debugging etc)
        Finally
            End

        End Try

    End Sub

    ''' <summary>
    ''' FormClosing runs before FormClosed, so SaveSettings still reads the live size and location;
    ''' the timer is stopped so no tick rewrites the status labels during shutdown.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        _frmMain.DisplayStatus("SavingSettings ...")
        SaveSettings()
        _frmMain.DisplayStatus("Closing ...")
        tmrStatus.Enabled = False

    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Application.EnableVisualStyles()
        Call CloseProgress()
        UpdateDateTimeInfo()
        'setup trees
        SetupFinanceTree()
        'Setup Toolbar
        SetupToolbar()
        'Setup Other Icons
        SetUpOtherIcons()

        Call ClearDisplay()
        ' Only StartProgress is subscribed here; the Progress and CloseProgress handlers are
        ' attached later by the handlers themselves.
        Call RegisterEventDelegates()
        SetTreeColors()
        ' Settings are applied after the tree and icons exist, and the timer starts last so its
        ' tick count begins once the form is visible.
        Call ApplySettings()
        Visible = True
        tmrStatus.Enabled = True

    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The caption is rebuilt on every resize from the user's district number and name.
        Call SetupFormCaption(Me, ApplicationFriendlyName, TELTANORClass.UserDiNo & " - " & TELTANORClass.UserDiName, "TELTANOR/OASIS")
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call Close()
    End Sub

    Private Sub mnuShowStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowStatus("TELTANOR Net Finance Reports")
    End Sub


    Private Sub txtName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter shows a status message and opens the progress display; DoEvents first lets pending
        ' window messages be processed.
        If e.KeyCode = Keys.Enter Then
            Application.DoEvents()
            _frmMain.DisplayStatus("Invoking search by Last Name")
            ShowProgress(ApplicationFriendlyName, "Invoking search by Last Name", 26, True, False, 0)
        End If
    End Sub

    Private Sub tsmShowHidePanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Toggle()
    End Sub

    Private Sub tmrStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStatus.Tick
        ' The Static counter keeps its value across ticks: ticks with intCt 0 to 3 only count, and
        ' on the fifth tick (intCt = 4) the PRDAPY node is selected once.
        Static intCt As Integer = 0
        If intCt < 5 Then
            If intCt = 4 Then
                'Select the pre-defined job tree
                intCt = 5
                Dim oNode As TreeNode
                ' Only direct children of the first root node are searched, and nodes without a
                ' Tag are skipped.
                For Each oNode In tvFinance.Nodes(0).Nodes
                    If oNode.Tag IsNot Nothing Then
                        If oNode.Tag.ToString = "PRDAPY" Then
                            tvFinance.SelectedNode = oNode
                            Call SetSelectTree("PRDAPY")
                            Application.DoEvents()
                            Exit For
                        End If
                    End If
                Next
            End If
            ' After the selection branch intCt becomes 6, so the outer test fails on every later
            ' tick and only the date and time are refreshed.
            intCt = intCt + 1
        End If
        UpdateDateTimeInfo()
    End Sub

    Private Sub tsbShowHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Toggle()
    End Sub

    Private Sub SetUpSecurity()
        'Request and Retrieve Security for Module
        QSSXDSProxy.SecurityRequestForModule("QFINANCE", "JalnoTor")
        ' The request is issued before the retrieve for the same module and key pair.
        QSSXDSProxy.SecurityRetrieveForModule("QFINANCE", "JalnoTor")
    End Sub

    Private Sub UpdateDateTimeInfo()
        'update date time info
        tslDate.Text = Now.ToShortDateString
        tslTime.Text = Now.ToShortTimeString
        tslInfo.Text = "Yr: " & TELTANORClass.UserYear & " Dist: " & TELTANORClass.UserDiNo & " Site: " & TELTANORClass.UserSite
    End Sub

    Private Sub RegisterEventDelegates()

        AddHandler _GL01SSCB.StartProgress, AddressOf StartProgressInStatusBar

    End Sub

    Private Sub UpdateProgressinStatusBar(ByVal sender As Object, ByVal progress As Integer, ByVal MSG As String)

        ' This runs on every Progress event, so removing before adding keeps exactly one
        ' CloseProgress subscription instead of stacking a new one each time.
        RemoveHandler _GL01SSCB.CloseProgress, AddressOf CloseProgressInStatusBar
        AddHandler _GL01SSCB.CloseProgress, AddressOf CloseProgressInStatusBar
        tspStatus.Value = progress

    End Sub

    Private Sub StartProgressInStatusBar(ByVal sender As Object)

        ' Detaching itself means a second StartProgress during an active run cannot add a
        ' duplicate Progress handler.
        RemoveHandler _GL01SSCB.StartProgress, AddressOf StartProgressInStatusBar
        AddHandler _GL01SSCB.Progress, AddressOf UpdateProgressinStatusBar
        tspStatus.Visible = True

    End Sub

    Private Sub CloseProgressInStatusBar(ByVal sender As Object)

        RemoveHandler _GL01SSCB.Progress, AddressOf UpdateProgressinStatusBar
        RemoveHandler _GL01SSCB.CloseProgress, AddressOf CloseProgressInStatusBar
        ' Restores the starting state, with only StartProgress attached and the bar hidden, so the
        ' next run repeats the same cycle.
        AddHandler _GL01SSCB.StartProgress, AddressOf StartProgressInStatusBar
        tspStatus.Visible = False

    End Sub

#End Region

#Region "Tree selection"

    ''' <summary>
    ''' The child's Tag "PRDAPY" is the key that the click handler, the Select button and the timer
    ''' all pass to SetSelectTree.
    ''' </summary>
    Private Sub SetupFinanceTree()
        Dim oRoot1 As TreeNode
        Dim oChild As TreeNode
        'create root node
        oRoot1 = tvFinance.Nodes.Add("Root", "Jobs/Processes/Reports", 4, 5)
        'jobs
        oChild = oRoot1.Nodes.Add("Child", "APY Production (PRDAPY)", 2, 5)
        oChild.Tag = "PRDAPY"
        tvFinance.ExpandAll()
    End Sub

    Private Sub tvFinance_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvFinance.NodeMouseClick
        ' Nodes without a Tag, such as the root, do nothing when clicked.
        If e.Node.Tag IsNot Nothing Then
            Call SetSelectTree(e.Node.Tag.ToString)
        End If
    End Sub

    Private Sub SelectMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectFormToolStripMenuItem.Click, tlStrpBttnSelect.Click

        If tvFinance.SelectedNode IsNot Nothing Then
            If tvFinance.SelectedNode.Tag IsNot Nothing Then
                Call SetSelectTree(tvFinance.SelectedNode.Tag.ToString)
            End If
        End If
    End Sub

    Private Sub SetSelectTree(ByVal SelectedTree As String)
        Try
            ' The key is upper-cased, so "prdapy" also matches; any other key posts "not
            ' available" and returns, and the Finally still runs on that Exit Sub.
            Select Case SelectedTree.ToUpper
                Case "PRDAPY"
                    ' The chosen key is stored in the selectTree field before the report form
                    ' loads it.
                    selectTree = "PRDAPY"
                Case Else
                    DisplayStatus(SelectedTree & " not available")
                    CloseProgress()
                    Exit Sub
            End Select

            _frmMain.DisplayStatus("Loading Report " & selectTree.ToUpper)
            frmReport.LoadSelection(selectTree)
            _frmMain.DisplayStatus("")
            frmReport.Show()
            ' Setting TopMost on and then off, with DoEvents between, brings the report form to
            ' the front without leaving it pinned above other windows.
            frmReport.TopMost = True
            Application.DoEvents()
            frmReport.TopMost = False

        Catch ex As Exception
            ' Any exception from loading or showing the report form is shown to the user, and the
            ' Finally then closes the progress display.
            MsgBox("Unable to open " & SelectedTree & ": " & ex.Message, MsgBoxStyle.Critical, "Select Form")
        Finally
            CloseProgress()

        End Try
    End Sub

#End Region

#Region "ToolBar Setup"

    Private Sub SetupToolbar()

        'create the icons
        tlStrpBttnSelect.Image = GetTELTANORIcon("icoCHARTOFACCOUNTS24").ToBitmap
        tlStrpBttnSelect.ToolTipText = "Select Form [F2]"
        tlStrpBttnClose.Image = GetTELTANORIcon("icoEXITS24").ToBitmap
        tlStrpBttnClose.ToolTipText = "Close Form [F12]"
    End Sub

#End Region

#Region "Other Icons Setup"

    Private Sub SetUpOtherIcons()
        ' Icons are added under string keys, and the list is assigned to the tree only after all
        ' of them are loaded.
        With imgTree.Images
            .Add("DOCLOCKED", TELTANORGlobal.GetTELTANORIcon("icoDOCLOCKED16").ToBitmap)
            .Add("DOCNOACCESS", TELTANORGlobal.GetTELTANORIcon("icoDOCNOACCESS16").ToBitmap)
            .Add("DOCOPTIONS", TELTANORGlobal.GetTELTANORIcon("icoDOCOPTIONS16").ToBitmap)
            .Add("DOCRIGHTGREEN", TELTANORGlobal.GetTELTANORIcon("icoDOCRIGHTGREEN16").ToBitmap)
            .Add("FOLDERCLOSED", TELTANORGlobal.GetTELTANORIcon("icoFOLDERCLOSED16").ToBitmap)
            .Add("FOLDERMOVETO", TELTANORGlobal.GetTELTANORIcon("icoFOLDERMOVETO16").ToBitmap)
        End With

        tvFinance.ImageList = imgTree
    End Sub

#End Region

#Region "Display Module Code"

    Private Sub ClearDisplay()

    End Sub

    Private Sub Toggle()

    End Sub

    Private Sub cmdPrintScreen()
        Call TELTANORFormPrinter.PrintForm(Me, True, True)
        ' Goes through StatusBarSetMSG so the label's Tag keeps a copy of the message.
        Call StatusBarSetMSG(tslStatus, "Screen print has been routed to local printer")
    End Sub

    'i don't who called this, currently
    Protected Friend Sub SetOption(ByVal Optionin As Integer)
        'set the text in the toolbar 
        Try
            ' Values 1 to 4 map to option labels; any other value leaves the current text
            ' unchanged.
            Select Case Optionin
                Case 1
                    tspOption.Text = "Add"
                Case 2
                    tspOption.Text = "Change"
                Case 3
                    tspOption.Text = "Delete"
                Case 4
                    tspOption.Text = "Inspect"
                Case Else
            End Select
        Catch e As Exception
            Stop
        End Try

    End Sub

#End Region

#Region "Status Bar Routines"

    Protected Friend Sub DisplayStatus(ByVal message As String)
        Try
            ' Sets only the label text, unlike StatusBarSetMSG, which also sets the Tag.
            tslStatus.Text = message
        Catch e As Exception
            Stop
        End Try
    End Sub

#End Region

#Region "Saving and applying settings"

    Protected Friend Sub SaveSettings()

        Dim tmpReturn As Integer

        ' When the flag is set, a single AddSettingsUpdate call with empty section, key and value
        ' is made instead of the geometry and color entries.
        If Declarations.booClearSettingsOnExit = True Then

            ' add some settings
            tmpReturn = QSSXDSProxy.AddSettingsUpdate("", "", "", True, False)
            QSSXDSProxy.UpdateSettings()

        Else

            Dim tmpData As String

            ' add some settings
            tmpData = Me.Height
            ' The fifth argument is True only on this first entry and False on the ones after it.
            tmpReturn = QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmMain-HEIGHT", tmpData, _
                                                   "main form - HEIGHT", True)

            tmpData = Me.Width
            tmpReturn = QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmMain-WIDTH", tmpData, _
                                                   "main form - WIDTH", False)

            ' Location.X is stored under the TOP key and Location.Y under LEFT; ApplySettings
            ' reads them back into the same coordinates, so the round trip keeps them matched.
            tmpData = Me.Location.X
            tmpReturn = QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmMain-TOP", tmpData, _
                                                   "main form - Top", False)

            tmpData = Me.Location.Y
            tmpReturn = QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmMain-LEFT", tmpData, _
                                                   "main form - Left", False)

            ' Colors are stored as their ARGB integer text.
            tmpReturn = QSSXDSProxy.AddSettingsUpdate("GENERAL", "MainTreeForeColor", _
                                                   modGlobal.SettingsTreeForeColor.ToArgb.ToString, "MainTreeForeColor", False)

            tmpReturn = QSSXDSProxy.AddSettingsUpdate("GENERAL", "MainTreeBackColor", _
                                                   modGlobal.SettingsTreeBackColor.ToArgb.ToString, "MainTreeBackColor", False)

            tmpReturn = QSSXDSProxy.AddSettingsUpdate("GENERAL", "MainTreeBold", _
                                                   modGlobal.SettingsTreeBold.ToString, "MainTreeBold", False)

            tmpReturn = modGlobal.SaveSettingFormLocSize(modGlobal.frmReportLocSize, "FrmReportLocSize")

            ' UpdateSettings is called once, after all AddSettingsUpdate calls in this branch.
            QSSXDSProxy.UpdateSettings()

        End If

    End Sub

    Friend Sub ApplySettings()

        'some settings can not occur in Activate
        Dim tmpLocation As Point
        tmpLocation = New Point
        Dim tmpValue As String

        'main form height, width, top, left
        Me.Height = QSSXDSProxy.SettingValue("GENERAL", "FRMMAIN-HEIGHT", "597")
        Me.Width = QSSXDSProxy.SettingValue("GENERAL", "FRMMAIN-WIDTH", "818")
        tmpLocation.X = QSSXDSProxy.SettingValue("GENERAL", "FRMMAIN-TOP", "0")
        tmpLocation.Y = QSSXDSProxy.SettingValue("GENERAL", "FRMMAIN-LEFT", "0")
        Me.Location = tmpLocation

        tmpValue = QSSXDSProxy.SettingValue("GENERAL", "DEFAULTTAB", "0")

        ' Reads the report form's location and size from the same key that SaveSettings writes.
        Call ApplySettingFormLocSize(frmReportLocSize, "FrmReportLocSize", "")

    End Sub
#End Region

#Region "Implement Terminator Interface"

    Public Sub TerminateApplication(ByVal sender As Object, _
        ByVal reason As String) Implements ITerminator.TerminateApplication

        ' Environment.Exit ends the process without raising FormClosing, so settings are not saved
        ' on this path.
        Environment.Exit(0)

    End Sub

#End Region

#Region "Menu Events"

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        ' The menu item and the toolbar button both route through Close, so FormClosing saves
        ' settings before FormClosed ends the process.
        Me.Close()
    End Sub

    Private Sub tlStrpBttnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlStrpBttnClose.Click
        Me.Close()
    End Sub

    Private Sub AboutTELTANORToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutTELTANORToolStripMenuItem.Click
        GlobalDialogs.TELTANORAbout.LaunchAbout()
    End Sub

#End Region

#Region "Status Bar"

    'centralize setting status bar
    Friend Sub StatusBarSetMSG(ByRef sbr As ToolStripStatusLabel, ByVal msgin As String)
        Try
            ' The Tag keeps a copy of the message alongside the displayed text.
            sbr.Text = msgin
            sbr.Tag = msgin
        Catch ex As Exception
            ' don't care for now -- maybe later (debugging etc)
            Stop
        End Try
    End Sub

    'centralize status bar clear
    Friend Sub StatusBarClearMsg(ByRef sbrStatusBar As ToolStripStatusLabel)
        ' Clears both the text and the Tag, matching what StatusBarSetMSG sets.
        sbrStatusBar.Text = ""
        sbrStatusBar.Tag = ""
    End Sub

#End Region

End Class
