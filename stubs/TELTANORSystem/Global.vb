' Stand-in for the framework's global module (TELTANORSystem.TELTANORNetBase.TELTANORGlobal), its core
' routines and the small helpers JalnoTor calls unqualified. Data lives under $TELTANOR_DATA.
Namespace TELTANORNetBase

    Public Module TELTANORGlobal
        Public ApplicationFriendlyName As String = ""
        Public CmdLineDictionary As New Dictionary(Of String, String)
        Public ReadOnly ZeroDate As Date = New Date(1899, 12, 31)

        Friend XDSCallBack As IXDSCallBack
        Friend SocketCallBack As ISocketCallback
        Friend StatusCallBack As IServerStatus
        Friend Terminator As ITerminator
        Private ReadOnly _status As New List(Of String)
        Private _progress As Form
        Private _progressBar As ProgressBar
        Private _progressLabel As Label

        ''' <summary>The data folder, or a file or folder in it.</summary>
        Public Function DataPath(ByVal ParamArray parts() As String) As String
            Dim root As String = Environment.GetEnvironmentVariable("TELTANOR_DATA")
            If String.IsNullOrEmpty(root) Then root = Path.Combine(Environment.CurrentDirectory, "data")
            Return Path.Combine(root, Path.Combine(parts))
        End Function

        ''' <summary>Reads KEY=value lines; a missing file gives an empty table.</summary>
        Public Function ReadKeyValues(ByVal file As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            If IO.File.Exists(file) Then
                For Each line As String In IO.File.ReadAllLines(file)
                    Dim i As Integer = line.IndexOf("="c)
                    If i > 0 Then d(line.Substring(0, i).Trim) = line.Substring(i + 1)
                Next
            End If
            Return d
        End Function

        ''' <summary>Writes KEY=value lines, making the file's folder if needed.</summary>
        Public Sub WriteKeyValues(ByVal file As String, ByVal values As Dictionary(Of String, String))
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            Dim lines As New List(Of String)
            For Each kv As KeyValuePair(Of String, String) In values
                lines.Add(kv.Key & "=" & kv.Value)
            Next
            IO.File.WriteAllLines(file, lines)
        End Sub

        Public Function GetCmdLineValue(ByVal key As String) As String
            Dim value As String = Nothing
            If CmdLineDictionary.TryGetValue(key, value) Then Return value
            Return ""
        End Function

        Public Function GetTELTANORStringRes(ByVal name As String) As String
            Return TELTANORClass.SignOnValue(name)
        End Function

        Public Sub RegisterXDSCallBack(ByVal callback As IXDSCallBack)
            XDSCallBack = callback
        End Sub

        Public Sub RegisterSocketCallBack(ByVal callback As ISocketCallback)
            SocketCallBack = callback
        End Sub

        Public Sub RegisterClientServerStatusCallBack(ByVal callback As IServerStatus)
            StatusCallBack = callback
        End Sub

        Public Sub RegisterTerminator(ByVal terminator As ITerminator)
            TELTANORGlobal.Terminator = terminator
        End Sub

        Public Sub ShowProgress(ByVal title As String, ByVal msg As String, ByVal pct As Integer,
                                Optional ByVal allowCancel As Boolean = False, Optional ByVal topMost As Boolean = False,
                                Optional ByVal style As Integer = 0)
            If _progress Is Nothing OrElse _progress.IsDisposed Then
                _progress = New Form With {.Name = "frmProgress", .FormBorderStyle = FormBorderStyle.FixedDialog, .ControlBox = False,
                                           .StartPosition = FormStartPosition.CenterScreen, .Size = New Size(360, 110), .ShowInTaskbar = False}
                _progressLabel = New Label With {.Dock = DockStyle.Top, .Height = 30}
                _progressBar = New ProgressBar With {.Dock = DockStyle.Bottom}
                _progress.Controls.AddRange(New Control() {_progressLabel, _progressBar})
                _progress.Show()
            End If
            _progress.Text = title
            _progressLabel.Text = msg
            _progressBar.Value = Math.Max(0, Math.Min(100, pct))
            Application.DoEvents()
        End Sub

        Public Sub CloseProgress()
            If _progress IsNot Nothing Then _progress.Close()
            _progress = Nothing
        End Sub

        Public Sub AddStatus(ByVal level As Integer, ByVal msg As String)
            _status.Add(Now.ToString("HH:mm:ss") & " [" & level & "] " & msg)
        End Sub

        ''' <summary>Lists the client-server status lines in a window.</summary>
        Public Sub ShowStatus(ByVal title As String)
            Dim f As New Form With {.Name = "frmStatus", .Text = title, .Size = New Size(600, 300)}
            Dim lst As New ListBox With {.Name = "lstStatus", .Dock = DockStyle.Fill, .HorizontalScrollbar = True}
            lst.Items.AddRange(_status.ToArray)
            f.Controls.Add(lst)
            f.Show()
        End Sub

        ''' <summary>A blank placeholder icon, 16 or 24 pixels as the name's trailing number says.</summary>
        Public Function GetTELTANORIcon(ByVal name As String) As Icon
            Dim size As Integer = If(name.EndsWith("24"), 24, 16)
            Using bmp As New Bitmap(size, size)
                Return Icon.FromHandle(bmp.GetHicon)
            End Using
        End Function

        Public Function ZeroPad(ByVal value As String, ByVal length As Integer) As String
            Return value.Trim.PadLeft(length, "0"c)
        End Function

        ''' <summary>Pads value with padChar (to the right or left) or cuts it, to exactly length characters.</summary>
        Public Function GetFixedLengthString(ByVal value As String, ByVal length As Integer, ByVal padChar As Char, ByVal padRight As Boolean) As String
            If value.Length > length Then Return value.Substring(0, length)
            Return If(padRight, value.PadRight(length, padChar), value.PadLeft(length, padChar))
        End Function

        Public Function getCCYYMMDDStringFromDate(ByVal d As Date, ByVal flag As Boolean) As String
            Return d.ToString("yyyyMMdd")
        End Function

        Public Function isZeroDate(ByVal d As Date) As Boolean
            Return d.Date <= ZeroDate
        End Function

        ''' <summary>Cuts each message into recSize-wide records, skipping Nothing.</summary>
        Public Function SplitRecords(ByVal records() As String, ByVal recSize As Integer) As String()
            If records Is Nothing Then Return Nothing
            Dim result As New List(Of String)
            For Each message As String In records
                If message Is Nothing Then Continue For
                For i As Integer = 0 To message.Length - 1 Step Math.Max(recSize, 1)
                    result.Add(message.Substring(i, Math.Min(Math.Max(recSize, 1), message.Length - i)))
                Next
            Next
            Return result.ToArray
        End Function

        Private ReadOnly _lockedStates As New Dictionary(Of Control, Boolean)

        ''' <summary>Makes a control busy (disabled, wait cursor) and back, keeping its children's own Enabled states.</summary>
        Public Sub LockUnlockControls(ByVal ctl As Control, ByVal lock As Boolean, ByVal all As Boolean)
            If lock Then
                If _lockedStates.ContainsKey(ctl) Then Exit Sub
                _lockedStates(ctl) = ctl.Enabled
                ctl.Enabled = False
                ctl.Cursor = Cursors.WaitCursor
            ElseIf _lockedStates.ContainsKey(ctl) Then
                ctl.Enabled = _lockedStates(ctl)
                ctl.Cursor = Cursors.Default
                _lockedStates.Remove(ctl)
            End If
        End Sub
    End Module

    Public Module CoreRoutines
        Public Sub SetupFormCaption(ByVal form As Form, ByVal title As String, ByVal info As String, ByVal product As String)
            form.Text = title & " - " & info & "  (" & product & ")"
        End Sub
    End Module

    Public Enum TELTANORTaskGroup
        JavaScreens
    End Enum

End Namespace
