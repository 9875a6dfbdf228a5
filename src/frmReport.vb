' Hosts one report's parameter control in a form, saves and restores its presets, and submits it
' to a server as a job. The shared selTree, set by LoadSelection before the form loads, picks the
' report, and every action routes through a Select Case on it that handles only PRDAPY. Submit
' checks the entry, builds the request through ucPRDAPY.Send, sends it over the shared
' _JS01SocketProxy, then pumps messages until ProcessReport or HandleTimeoutJS01SCB clears the
' shared _IsSearching flag. ProcessReport reports each server reply and cuts it into 128-character
' lines in the shared holdJobScript array, which the View Job Script menu shows.
Option Explicit On
#Region "Imports..."
Imports System.Windows.Forms
Imports System.IO.File
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Controls
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
#End Region

Public Class frmReport
    ''' <summary>
    ''' Starts as "Report" and stays so unless Load recognises the selection; Resize reapplies it on
    ''' every resize.
    ''' </summary>
    Dim FormTitle As String = "Report"
    ''' <summary>
    ''' Shared, so every frmReport instance reads the last value passed to LoadSelection.
    ''' </summary>
    Public Shared selTree As String
    Private _PRDAPY As ucPRDAPY
    Private _SSManager As TELTANORStatusStripManager
    ''' <summary>
    ''' Submit resets this to 0 and ProcessReport uses it as the next free index into holdJobScript,
    ''' so the replies of one submit are appended in arrival order.
    ''' </summary>
    Dim intJobScriptEntries As Integer 'holds count of entries in job script for current report

    ''' <summary>
    ''' Created on first use, so Load, CheckPRDAPY, Save and Retrieve all work on the same control
    ''' instance.
    ''' </summary>
    Friend ReadOnly Property PRDAPY() As ucPRDAPY
        Get
            If _PRDAPY Is Nothing Then
                _PRDAPY = New ucPRDAPY
            End If
            Return _PRDAPY
        End Get
    End Property

#Region "1 - OPEN"

    Private Sub frmReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stores the current bounds in frmReportLocSize, which Load passes to SetupFormLocSize the
        ' next time the form opens.
        SaveFormLocSize(Me, frmReportLocSize)
    End Sub
    Private Sub frmReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Icon lookups that fail are ignored, so a missing icon leaves a button without an image
        ' but does not stop the load.
        Try 'LOAD_REPORT ON RIGHT HAND SIDE
            ' Set up form location and size based on global values
            SetupFormLocSize(Me, frmReportLocSize, False)

            'SET_TOOLSTRIP_BTTN_IMAGES...
            tlStrpBttnSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
            tlStrpBttnSave.ToolTipText = "Save [Ctrl+A]"

            tlStrpBttnRetrieve.Image = TELTANORGlobal.GetTELTANORIcon("icoOPEN24").ToBitmap
            tlStrpBttnRetrieve.ToolTipText = "Retrieve [Ctrl+T]"

            tlStrpBttnClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
            tlStrpBttnClear.ToolTipText = "Clear Screen [Shift+F1]"

            tlStrpBttnSubmit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXECUTE24").ToBitmap
            tlStrpBttnSubmit.ToolTipText = "Submit [Ctrl+S]"

            tlStrpBttnPrtScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
            tlStrpBttnPrtScreen.ToolTipText = "Print Screen [F11]"

            tlStrpBttnClose.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
            tlStrpBttnClose.ToolTipText = "Close Form [F12]"

        Catch ex As Exception
            'Nothing
        End Try

        Try
            If Trim(selTree) = "" Then
                MsgBox("Report selection is blank")
                ' Exit Try also skips SetFormTitle, so a blank selection gets no report control
                ' and no title update here.
                Exit Try
            End If

            Select Case selTree.ToUpper
                Case "PRDAPY"
                    With PRDAPY
                        .Name = "PRDAPY"
                    End With
                    ' Added to pnlHolduc before docking, so DockStyle.Fill sizes the control to
                    ' that panel.
                    Me.pnlHolduc.Controls.Add(PRDAPY)
                    FormTitle = "APY Production (PRDAPY)"

                    PRDAPY.Dock = DockStyle.Fill
                    ' Called directly so the title and the panel bounds are applied now rather
                    ' than on the next resize.
                    Call frmReport_Resize(Me, EventArgs.Empty)

            End Select

            SetFormTitle(FormTitle)

        Catch ex As System.Exception
            MessageBox.Show("[" & __milestone.ToString & "] An error occurred loading " & selTree.ToUpper & vbCrLf & ex.Message, FormTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        ' Runs after either earlier block, so the status line is cleared and the progress display
        ' closed even when loading failed.
        Try
            _frmMain.DisplayStatus("")
            TELTANORGlobal.CloseProgress()
        Catch excep As Exception
            MsgBox("problem closing progress")
        End Try

    End Sub

    Public Shared Sub LoadSelection(ByVal selectTree As String)
        selTree = selectTree
    End Sub

    Friend Sub DisplayMsg(ByVal msg As String)
    End Sub

    Friend Sub DisplayUserSec(ByVal usersec As String)
        ' Relies on _SSManager having been built by SetUpStatusStrips in the constructor.
        _SSManager.setUsersecString(usersec)
    End Sub

#End Region

#Region "2 - Processing"

    Private Sub tlStrpBttnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlStrpBttnSubmit.Click
        Call Submit()
    End Sub
    Private booRunning As Boolean = False
    Private Sub Submit()
        ' DoEvents in the wait loops below lets a second click reach Submit; this flag makes that
        ' call return at once, and Finally clears it even on Exit Sub or an error.
        If booRunning Then Exit Sub
        Try
            booRunning = True

            Dim sndString As String = ""

            'Jobscript
            intJobScriptEntries = 0
            frmJobScript.RichTextBox1.Clear()

            Select Case selTree.ToUpper
                Case "PRDAPY"
                    ' Exit Sub inside the Try still runs Finally, so a failed check leaves
                    ' booRunning False and nothing is sent.
                    If Not CheckPRDAPY() Then Exit Sub
                    Call ucPRDAPY.Send(sndString)
            End Select

            Try
                If sndString <> "" Then
                    ' Logs the text as Send built it, before the name substitution made just ahead
                    ' of sending.
                    TELTANORGlobal.AddStatus(100, "msg to server for " & selTree.ToUpper & " - " & sndString)
                End If
            Catch ex As Exception
                'nothing
            Finally
            End Try

            Dim strCmd As String = "03"
            Dim strOption As String = "01"

            ' PRDAPY sets the same "03"/"01" pair as the defaults, so any other selection also
            ' sends command 03 option 01.
            Select Case selTree.ToUpper
                Case "PRDAPY"
                    strCmd = "03"
                    strOption = "01"
            End Select

            Try
                System.Windows.Forms.Application.DoEvents()
                TELTANORGlobal.CloseProgress()
            Catch ex As Exception
            End Try

            _JS01TaskInfo.Task_Module = "PRDPROC"
            _JS01SocketProxy.TaskInfo = _JS01TaskInfo
            Try
                System.Windows.Forms.Application.DoEvents()
                TELTANORGlobal.CloseProgress()
            Catch ex As Exception
            End Try
            ' Clears records left from an earlier request before the new handlers are attached.
            _JS01SCB.ResetRecords()

            _IsSearching = True
            _IsProcessing = False

            ' Removing before adding keeps at most one subscription, so a repeated submit does not
            ' make one reply run ProcessReport twice.
            RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ProcessReport
            AddHandler _JS01SCB.NotifyReceiveComplete, AddressOf ProcessReport

            RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutJS01SCB
            AddHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutJS01SCB

            ' Every occurrence in the request string is replaced, not only a leading one.
            sndString = sndString.Replace("PRDAPY", "PRD100")
            _JS01SocketProxy.SendCommand(New ServerCommandInfo(_JS01SocketProxy.TaskInfo, strCmd, strOption, "00", "Y", sndString))

            ' Pumps messages until ProcessReport or HandleTimeoutJS01SCB sets _IsSearching to
            ' False; nothing else shown ends this loop.
            While _IsSearching
                System.Windows.Forms.Application.DoEvents()
            End While

            ' _IsProcessing was set False just before sending and the shown handlers only ever set
            ' it False.
            While _IsProcessing
                System.Windows.Forms.Application.DoEvents()
            End While
        Catch ex As Exception
            MsgBox("Submit failed: " & ex.Message, MsgBoxStyle.Critical, "Submit")
        Finally
            booRunning = False
        End Try

    End Sub

    ''' <summary>
    ''' Returns False and moves focus to the from-date when it is a zero date or falls outside
    ''' APPDateCurFY's fy_date_beg to fy_date_end range; True otherwise.
    ''' </summary>
    Private Function CheckPRDAPY() As Boolean

        'INITIALIZE_VARIABLES
        CheckPRDAPY = True

        With PRDAPY
            ' CHECK IF A VALID DATE IS ENTERED
            If isZeroDate(.qdatFromDate.DateOnScreen) Then
                CheckPRDAPY = False
                Try
                    Call .qdatFromDate.Focus()
                Catch ex As Exception
                End Try
            ' Compares only the date part of the control's Value, so a time component never puts a
            ' date on the boundary out of range.
            ElseIf .qdatFromDate.Value.Date < APPDateCurFY.fy_date_beg Or .qdatFromDate.Value.Date > APPDateCurFY.fy_date_end Then
                CheckPRDAPY = False
                Try
                    Call .qdatFromDate.Focus()
                Catch ex As Exception
                End Try
            End If
        End With

    End Function

    ''' <summary>
    ''' Shared flags, so all open frmReport forms share one searching and processing state.
    ''' </summary>
    Private Shared _IsSearching As Boolean = False
    Private Shared _IsProcessing As Boolean = False

    ''' <summary>
    ''' Detaches both handlers and releases both wait loops in Submit, so a server timeout ends the
    ''' submit without any message.
    ''' </summary>
    Private Sub HandleTimeoutJS01SCB(ByVal sender As Object)

        Try
            RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ProcessReport
        Catch ex As Exception
        End Try

        Try
            RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutJS01SCB
        Catch ex As Exception
        End Try

        _IsSearching = False
        _IsProcessing = False

    End Sub
    Protected Friend Sub ProcessReport(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

        ' Handlers are dropped only on a reply whose trimmed text is exactly "Done"; the rest of
        ' the method still processes that reply.
        If Trim(strInfo) = "Done" Then

            Try
                RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ProcessReport
            Catch ex As Exception
            End Try

            Try
                RemoveHandler _JS01SCB.NotifyServerTimeout, AddressOf HandleTimeoutJS01SCB
            Catch ex As Exception
            End Try

        End If

        ' Any reply, whatever its command, ends the first wait loop in Submit.
        _IsSearching = False

        Select Case MH.strCmd
            Case "01"
                Select Case MH.strOption
                    Case "01"
                        Select Case MH.strStatus
                            Case "00"

                            Case "01"

                            ' Status "02" or "03" for command 01 option 01 means the server ended
                            ' the request; the text is shown and no further replies are handled.
                            Case "02", "03"
                                _IsProcessing = False
                                MsgBox("The server ended the request: " & Trim(strInfo), MsgBoxStyle.Critical, "Launch Job")
                                RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ProcessReport
                        End Select
                End Select
            Case "03"
                Select Case MH.strOption
                    Case "00"
                        ' A launch reply whose first four characters are blank or spaces is
                        ' treated as a failed launch; otherwise its first ten characters are shown
                        ' as the launched job.
                        If BlankStringValue(Strings.Left(strInfo, 4)) Then
                            MsgBox("Error launching Job!", MsgBoxStyle.Critical, "Launch Job")
                            _IsProcessing = False
                            booServerResponse = True
                        Else
                            MsgBox("Job launched: " & Strings.Left(strInfo, 10), MsgBoxStyle.Information, "Launch Job")
                            _IsProcessing = False
                            booServerResponse = True
                        End If
                    Case "01"
                        Select Case MH.strStatus
                        End Select
                End Select
        End Select

        ' A reply of 300 characters gives sliceCount = 2.34375, plus 1 for the partial chunk =
        ' 3.34375, so three 128-character slices (128, 128, 44) are stored and intJobScriptEntries
        ' grows by CInt(sliceCount) = 3.
        Dim sliceCount As Double = strInfo.Length / 128
        ' An exact multiple gets no extra slice: 256 characters give sliceCount 2 and slices 1 to
        ' 256 in two entries. An empty reply gives 0 and stores nothing.
        If Not strInfo.Length Mod 128 = 0 Then sliceCount += 1

        ' Preserve keeps the lines from earlier replies of this submit; the upper bound is one
        ' past the last slice written, so one trailing entry stays unset.
        ReDim Preserve holdJobScript(CInt(sliceCount) + intJobScriptEntries)
        For n As Double = 1 To sliceCount
            holdJobScript(CInt(n - 1) + intJobScriptEntries) = getJobScriptLine(Strings.Mid(strInfo, 1 + (CInt(n) - 1) * 128, 128))
        Next

        intJobScriptEntries = intJobScriptEntries + CInt(sliceCount)
        ' The handler is dropped after the launch reply, the last of a submit's replies, and Submit
        ' adds it again for the next request.
        If MH.strCmd = "03" AndAlso MH.strOption = "00" Then RemoveHandler _JS01SCB.NotifyReceiveComplete, AddressOf ProcessReport
    End Sub
    ''' <summary>
    ''' Shared and starts with upper bound 1; ProcessReport resizes it and ViewJobScript reads it.
    ''' </summary>
    Public Shared holdJobScript(1) As String
    Private Function getJobScriptLine(ByVal slice As String) As String
        ' Only a slice that is exactly "PACT", which can only be a four-character final or sole
        ' slice, gets the " !" prefix and no line break.
        If slice = "PACT" Then
            Return " !" & slice.Trim
        Else
            ' Each other slice is trimmed at both ends, prefixed with a space and ended with a
            ' newline, so each becomes one line in the job script view.
            Return " " & slice.Trim & Environment.NewLine
        End If
    End Function
#End Region

#Region "3 - Fields"

    Private Sub tlStrpBttnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlStrpBttnClear.Click
        Call CallClearField()
    End Sub

    Private Sub CallClearField()
        Select Case selTree.ToUpper
            Case "PRDAPY"
                Call PRDAPY.ClearField()
        End Select
    End Sub

#End Region

#Region "4 - Print"

    Private Sub tlStrpBttnPrtScreen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tlStrpBttnPrtScreen.Click
        TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter.PrintForm(Me, True, True)
    End Sub

#End Region

#Region "5 - Save / Retrieve"

    Private Sub tlStrpBttnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlStrpBttnSave.Click
        SaveReportParms()
    End Sub

    Private Sub SaveReportParms()
        Select Case selTree.ToUpper
            Case "PRDAPY"
                Call SavePRDAPY()
        End Select
    End Sub

    Public Sub SavePRDAPY()
        Try
            With PRDAPY
                Preset.AddBulkTagValue("RepTitl", .qtxtReptTitle.Text, False)
                ' Written as MM/dd/yyyy and read back with Date.TryParse, both in the invariant
                ' culture, so the machine's culture changes neither side.
                Preset.AddBulkTagValue("DateFrom", .qdatFromDate.DateOnScreen.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture), False)
            End With

            ' Retrieve reads with the same system, name, "00" and "0001" key, so both sides must
            ' change together.
            Preset.SaveBulkTags(PresetSystem, "PRDAPY", "00", "0001")
        Catch ex As Exception
            MsgBox("Presets were not saved: " & ex.Message, MsgBoxStyle.Critical, "Save")
        Finally
        End Try
    End Sub

    Private Sub tlStrpBttnRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlStrpBttnRetrieve.Click
        RetrieveReportParms()
    End Sub

    Private Sub RetrieveReportParms()
        Select Case selTree.ToUpper
            Case "PRDAPY"
                Call RetrievePRDAPY()
        End Select
    End Sub

    Private Sub RetrievePRDAPY()
        Try
            ' Nothing is changed on screen when no preset is found, and any error is silently
            ' ignored.
            If Preset.GetBulkTags(PresetSystem, "PRDAPY", "00", "0001") Then
                With PRDAPY
                    Dim dist1 As String = Preset.BulkTagsValue("Dist", "") 'get district form table for receiving
                    'do nothing with dist1

                    .qtxtReptTitle.Text = Preset.BulkTagsValue("RepTitl", "")

                    Dim strDateFrom As String = Preset.BulkTagsValue("DateFrom", "")
                    Dim datFrom As Date
                    ' datFrom is a Date, so IsDate is always true and TryParse always runs. A failed
                    ' parse leaves datFrom at Date.MinValue.
                    If IsDate(datFrom) Then Call Date.TryParse(strDateFrom, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, datFrom)
                    ' A date outside the control's MinDate to MaxDate range, including the
                    ' Date.MinValue a failed parse leaves, is not assigned and the on-screen date
                    ' stays.
                    If datFrom >= .qdatFromDate.MinDate AndAlso datFrom <= .qdatFromDate.MaxDate Then .qdatFromDate.Value = datFrom
                    Dim strDateTo As String = Preset.BulkTagsValue("DateTo", "")
                    Dim datTo As Date
                    If IsDate(datTo) Then Call Date.TryParse(strDateTo, datTo)
                End With
            End If

        Catch ex As Exception
        Finally
        End Try
    End Sub

#End Region

#Region "7 - Menu Bar"

    Private Sub SavePresetsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavePresetsToolStripMenuItem.Click
        SaveReportParms()
        Try
            ' Errors from reactivating the form after the save are ignored.
            Call Activate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RetrievePresetsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RetrievePresetsToolStripMenuItem.Click
        Select Case selTree.ToUpper
            Case "PRDAPY"
                ' Same effect as the toolbar button, which reaches RetrievePRDAPY through
                ' RetrieveReportParms.
                Call RetrievePRDAPY()
        End Select
        Try
            Call Activate()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ClearScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearScreenToolStripMenuItem.Click
        Call CallClearField()
    End Sub

    Private Sub SubmitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitToolStripMenuItem.Click
        Call Submit()
    End Sub

    Private Sub PrintScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintScreenToolStripMenuItem.Click
        TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter.PrintForm(Me, True, True)
    End Sub

    Private Sub tlStrpBttnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlStrpBttnClose.Click
        Me.Close()
    End Sub

    Private Sub ViewJobScriptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewJobScriptToolStripMenuItem.Click
        frmJobScript.RichTextBox1.Clear()
        ' Shows entries 0 to UBound minus 1; after a 300-character reply the bound is 3, so
        ' entries 0, 1 and 2 are shown.
        For n As Integer = 1 To UBound(holdJobScript)
            frmJobScript.RichTextBox1.Text &= holdJobScript(n - 1)
        Next
        frmJobScript.Show()
    End Sub

#End Region

#Region "8 Form Constructor"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Runs after InitializeComponent so the status strips attach to controls that already
        ' exist, and before DisplayUserSec can be called.
        SetUpStatusStrips()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub SetUpStatusStrips()
        _SSManager = New TELTANORStatusStripManager(Me)
        With _SSManager
            .SetUpStatusStrips( _
            isApplicStatusStrip:=True, _
            isSelectTabStatusStrip:=True, _
            isConnectionStatusStrip:=True, _
            isFieldStatusStrip:=False, _
            isEntryStatusStrip:=False, _
            isDistrictStatusStrip:=True, _
            isUserIDStatusStrip:=True, _
            isUserSecStatusStrip:=True, _
            isSpringStatusStrip:=True, _
            applicStatusStripMode:=TELTANORStatusStripMode.BothMessageAndVersion, _
            formMode:=DATA_FORM_MODE.FORM_IS_UNKNOWN)
        End With
    End Sub

#End Region

#Region "9 Form Utility Subs and Functions"

    ''' <summary>
    ''' Nothing, an empty string and a string of only trailing spaces all count as blank, because
    ''' VB's RTrim turns them into "".
    ''' </summary>
    Friend Function BlankStringValue(ByVal strValue As String) As Boolean

        'INITIALIZE_VARIABLES
        BlankStringValue = False

        If Len(RTrim(strValue)) < 1 Then
            BlankStringValue = True
        End If

    End Function

    Friend Sub SetFormTitle(ByVal strTitle As String)
        Try
            ' The caption carries the user's year, district number and trimmed district name; any
            ' error is ignored and the caption stays as it was.
            Call CoreRoutines.SetupFormCaption(Me, strTitle, "Year: " & TELTANORClass.UserYear & " Dist: " & TELTANORClass.UserDiNo & " - " & RTrim(TELTANORClass.UserDiName), "TELTANOR/OASIS")
        Catch ex As System.Exception
        Finally
        End Try
    End Sub

#End Region

#Region "10 Close Me Form"

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub
    Private Sub mnuShowStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowStatus.Click
        Try
            Call TELTANORGlobal.ShowStatus("Client-Server Status")
        Catch ex As Exception
            MessageBox.Show("The status form seems to be unavailable at this time", "Status", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Sub

#End Region

#Region "14 - Resize"

    Private Sub frmReport_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Call SetFormTitle(FormTitle)
        ' The 640 by 575 minimum is enforced only in the Normal state, so minimising or maximising
        ' is not undone.
        If Me.WindowState = FormWindowState.Normal Then
            If Me.Width < 640 Then Me.Width = 640
            If Me.Height < 575 Then Me.Height = 575
        End If
        pnlHolduc.Top = 81
        ' The panel starts 81 pixels down and ends 64 pixels above the form's bottom edge: at the
        ' 575 minimum height it is 430 pixels high.
        pnlHolduc.Height = Me.Height - 145
        pnlHolduc.SendToBack()
    End Sub

#End Region

    ''' <summary>
    ''' Designed to act once, 4000 ms after the form opens. Without a report control (a selection
    ''' other than PRDAPY) there is no step to select, and the form still leaves the top.
    ''' </summary>
    Private Sub tmrTopMost_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrTopMost.Tick
        'LOAD_COMBO_AND_SELECT_1ST_ITEM
        Try
            ' Selecting index 0 only when the list has items avoids setting an index on an empty
            ' list.
            If _PRDAPY IsNot Nothing AndAlso _PRDAPY.lstSteps.Items.Count > 0 Then _PRDAPY.lstSteps.SelectedIndex = 0

            ' The timer is disabled after this tick, so the form leaves the top only once.
            Me.TopMost = False
            tmrTopMost.Enabled = False
        Catch ex As Exception

        End Try
    End Sub
End Class
