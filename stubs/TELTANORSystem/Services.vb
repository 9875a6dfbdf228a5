' Stand-ins for the framework's small services: presets (kept in the data folder's presets/), the
' exception manager (log file; a mail stand-in that appends to an outbox file), the printer (the form's
' image as a PNG in the print folder), the about box and the command-line parser.
Namespace TELTANORNetBase

    Public Class ProcessPreset
        Private _tags As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Private Shared Function PresetFile(ByVal system As String, ByVal report As String, ByVal a As String, ByVal b As String) As String
            Return DataPath("presets", TELTANORClass.UserName, String.Join(".", system, report, a, b))
        End Function

        Public Sub AddBulkTagValue(ByVal tag As String, ByVal value As String, ByVal flag As Boolean)
            _tags(tag) = value
        End Sub

        Public Sub SaveBulkTags(ByVal system As String, ByVal report As String, ByVal a As String, ByVal b As String)
            WriteKeyValues(PresetFile(system, report, a, b), _tags)
        End Sub

        Public Function GetBulkTags(ByVal system As String, ByVal report As String, ByVal a As String, ByVal b As String) As Boolean
            Dim file As String = PresetFile(system, report, a, b)
            If Not IO.File.Exists(file) Then Return False
            _tags = ReadKeyValues(file)
            Return True
        End Function

        Public Function BulkTagsValue(ByVal tag As String, ByVal defaultValue As String) As String
            Dim value As String = Nothing
            If _tags.TryGetValue(tag, value) Then Return value
            Return defaultValue
        End Function
    End Class

    Public NotInheritable Class TELTANORExceptionManager
        Public Shared Function GetExceptionDetail(ByVal ex As Exception) As String
            Return ex.ToString
        End Function

        Public Shared Sub LogException(ByVal ex As Exception)
            Directory.CreateDirectory(DataPath("log"))
            File.AppendAllText(DataPath("log", "exceptions.log"), Now.ToString("s") & " " & ex.ToString & vbLf)
        End Sub

        Public Shared Sub EmailException(ByVal ex As Exception)
            Directory.CreateDirectory(DataPath("log"))
            File.AppendAllText(DataPath("log", "outbox"), "To: support" & vbLf & "Subject: " & ApplicationFriendlyName & " exception" & vbLf & vbLf & ex.ToString & vbLf & vbLf)
        End Sub
    End Class

    Public NotInheritable Class TELTANORFormPrinter
        ''' <summary>Writes the form as shown on screen to print/NAME-yyyyMMddHHmmssfff.png in the data folder.</summary>
        Public Shared Sub PrintForm(ByVal form As Form, ByVal flag1 As Boolean, ByVal flag2 As Boolean)
            Directory.CreateDirectory(DataPath("print"))
            Using bmp As New Bitmap(form.Width, form.Height), g As Graphics = Graphics.FromImage(bmp)
                g.CopyFromScreen(form.Location, Point.Empty, form.Size)
                bmp.Save(DataPath("print", form.Name & "-" & Now.ToString("yyyyMMddHHmmssfff") & ".png"), Imaging.ImageFormat.Png)
            End Using
        End Sub
    End Class

    Public NotInheritable Class TELTANORCommandLineParser
        Private Shared _pairs As New Dictionary(Of String, String)

        ''' <summary>Parses "key=value,key=value"; False when a part has no "=".</summary>
        Public Shared Function ParseCmdLineString(ByVal line As String) As Boolean
            _pairs = New Dictionary(Of String, String)
            For Each part As String In line.Split(","c)
                Dim i As Integer = part.IndexOf("="c)
                If i < 1 Then Return False
                _pairs(part.Substring(0, i).Trim) = part.Substring(i + 1).Trim
            Next
            Return True
        End Function

        Public Shared Function GetCmdLineKeyPairs() As Dictionary(Of String, String)
            Return _pairs
        End Function
    End Class

End Namespace

Namespace TELTANORNetBase.GlobalDialogs

    Public NotInheritable Class TELTANORAbout
        ''' <summary>Shows the program's name and version.</summary>
        Public Shared Sub LaunchAbout()
            Dim app As Reflection.AssemblyName = TELTANORClass.MainForm.GetType.Assembly.GetName
            Dim f As New Form With {.Name = "frmAbout", .Text = "About " & ApplicationFriendlyName, .Size = New Size(320, 140),
                                    .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterParent}
            f.Controls.Add(New Label With {.Name = "lblAbout", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                           .Text = ApplicationFriendlyName & vbCrLf & "Version " & app.Version.ToString})
            f.ShowDialog()
        End Sub
    End Class

End Namespace
