' Stand-in for the production-process file and job server (task PRDPROC). Command 02 does file services on
' real files (paths as the client sends them, $NAMEs taken from the environment); command 03 queues a report
' job under $TELTANOR_DATA/jobsched and answers its job number and job script.
Imports System.Text.RegularExpressions
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

Namespace TELTANORNetBase

    Friend Module PRDProcessServer
        Private _writeFile As String
        Private _writeAppend As Boolean
        Private _writeLines As List(Of String)

        Friend Function Answer(ByVal request As ServerCommandInfo) As List(Of ServerReply)
            If request.Cmd = "03" Then Return ReportJob(request)
            Dim name As String = request.Data.Trim
            Select Case request.CmdOption
                Case "01" : Return Write(request)
                Case "02"
                    If Not File.Exists(name) Then Return Status(request, "04", "Not found")
                    Return Records(request, File.ReadAllLines(name), request.RecSize, "Read")
                Case "03"
                    If Not File.Exists(name) Then Return Status(request, "04", "Not found")
                    File.Delete(name)
                    Return Status(request, "03", "Deleted")
                Case "05"
                    Dim undefined As Boolean = False
                    Dim translated As String = Regex.Replace(name, "\$([A-Za-z_][A-Za-z0-9_]*)",
                        Function(m As Match)
                            Dim v As String = Environment.GetEnvironmentVariable(m.Groups(1).Value)
                            If v Is Nothing Then undefined = True
                            Return v
                        End Function)
                    If undefined Then Return Status(request, "04", "Undefined variable")
                    Return Records(request, New String() {translated}, request.RecSize, "Translated")
                Case "06"
                    If request.Status = "02" Then
                        Dim i As Integer = name.IndexOf("="c)
                        If i < 1 Then Return Status(request, "04", "NAME=value required")
                        Environment.SetEnvironmentVariable(name.Substring(0, i), name.Substring(i + 1))
                        name = name.Substring(0, i)
                    End If
                    Dim value As String = Environment.GetEnvironmentVariable(name)
                    If value Is Nothing Then Return Status(request, "04", "Not set")
                    Return Records(request, New String() {"OK".PadRight(10) & value}, 266, "Env")
                Case "07" : Return FileInfo(request, name)
                Case "08" : Return Command(request)
                Case "09"
                    Dim reply As List(Of ServerReply) = Status(request, "03", "Exists")
                    reply(1).Header.strParm2_1 = If(File.Exists(name) OrElse Directory.Exists(name), "01", "00")
                    Return reply
            End Select
            Return Status(request, "04", "Unknown option")
        End Function

        Private Function Status(ByVal request As ServerCommandInfo, ByVal code As String, ByVal info As String) As List(Of ServerReply)
            Return New List(Of ServerReply) From {New ServerReply(request, "01", ""), New ServerReply(request, code, info)}
        End Function

        ''' <summary>Begin, one message per block of fixed-width records (at most 8000 characters), complete.</summary>
        Private Function Records(ByVal request As ServerCommandInfo, ByVal lines As IEnumerable(Of String), ByVal recSize As Integer,
                                 ByVal info As String) As List(Of ServerReply)
            If recSize < 1 Then recSize = 256
            Dim replies As New List(Of ServerReply) From {New ServerReply(request, "01", "", recSize)}
            Dim perMessage As Integer = Math.Max(1, 8000 \ recSize)
            Dim message As New Text.StringBuilder
            Dim count As Integer = 0
            For Each line As String In lines
                message.Append(line.PadRight(recSize).Substring(0, recSize))
                count += 1
                If count = perMessage Then
                    replies.Add(New ServerReply(request, "02", message.ToString, recSize))
                    message.Clear()
                    count = 0
                End If
            Next
            If count > 0 Then replies.Add(New ServerReply(request, "02", message.ToString, recSize))
            replies.Add(New ServerReply(request, "03", info, recSize))
            Return replies
        End Function

        ''' <summary>01 names the file (MessParm_2_1 "01" appends), each 02 carries fixed-width records, 03 writes.</summary>
        Private Function Write(ByVal request As ServerCommandInfo) As List(Of ServerReply)
            Select Case request.Status
                Case "01"
                    _writeFile = request.Data.Trim
                    _writeAppend = request.MessParm_2_1 = "01"
                    _writeLines = New List(Of String)
                Case "02"
                    For Each record As String In SplitRecords(New String() {request.Data}, request.RecSize)
                        _writeLines.Add(record.TrimEnd)
                    Next
                Case "03"
                    Try
                        Directory.CreateDirectory(Path.GetDirectoryName(_writeFile))
                        If _writeAppend Then File.AppendAllLines(_writeFile, _writeLines) Else File.WriteAllLines(_writeFile, _writeLines)
                    Catch ex As Exception
                        Return Status(request, "04", ex.Message)
                    End Try
                    Return Status(request, "03", "Done")
            End Select
            Return New List(Of ServerReply)
        End Function

        ''' <summary>One 478-wide record: name, four statuses, three times, owner, group, permissions and four numbers.</summary>
        Private Function FileInfo(ByVal request As ServerCommandInfo, ByVal name As String) As List(Of ServerReply)
            If Not File.Exists(name) Then Return Status(request, "04", "Not found")
            Dim lines() As String = File.ReadAllLines(name)
            Dim longest As Integer = 0
            For Each line As String In lines
                longest = Math.Max(longest, line.Length)
            Next
            Dim owner() As String = RunShell("stat -c '%U %G %A' '" & name.Replace("'", "'\''") & "'").Trim.Split(" "c)
            Dim ok As String = "0".PadRight(10)
            Dim record As String = name.PadRight(256).Substring(0, 256) & ok & ok & ok & ok &
                File.GetCreationTime(name).ToString("yyyyMMddHHmmss") & File.GetLastWriteTime(name).ToString("yyyyMMddHHmmss") &
                File.GetLastAccessTime(name).ToString("yyyyMMddHHmmss") & owner(0).PadRight(32) & owner(1).PadRight(32) &
                owner(2).PadRight(10) & CStr(longest).PadLeft(10) & CStr(lines.Length).PadLeft(10) & "0".PadLeft(10) &
                CStr(New IO.FileInfo(name).Length).PadLeft(10)
            Return Records(request, New String() {record}, 478, "Info")
        End Function

        ''' <summary>Runs the command with /bin/sh, its output appended to the redirect file, and answers that file's lines.
        ''' A STDLIST name after the command (a server job's) is handed to it as $STDLIST.</summary>
        Private Function Command(ByVal request As ServerCommandInfo) As List(Of ServerReply)
            Dim data As String = request.Data.PadRight(750)
            Dim redirect As String = data.Substring(0, 250).Trim
            Dim cmd As String = data.Substring(250, 250).Trim
            Dim stdlist As String = data.Substring(500, 250).Trim
            If stdlist <> "" Then cmd = "STDLIST='" & stdlist.Replace("'", "'\''") & "'; export STDLIST; " & cmd
            Directory.CreateDirectory(Path.GetDirectoryName(redirect))
            RunShell("( " & cmd & " ) >> '" & redirect.Replace("'", "'\''") & "' 2>&1")
            Dim lines() As String = If(File.Exists(redirect), File.ReadAllLines(redirect), New String() {})
            If request.MessParm_2_2 <> "01" Then File.Delete(redirect)
            If request.MessParm_2_3 <> "01" Then lines = New String() {}
            Return Records(request, lines, request.RecSize, "Command done")
        End Function

        ''' <summary>Runs a command line with /bin/sh in the data folder and returns what it printed.</summary>
        Private Function RunShell(ByVal commandLine As String) As String
            Dim psi As New ProcessStartInfo("/bin/sh") With {.UseShellExecute = False, .RedirectStandardOutput = True,
                                                              .WorkingDirectory = DataPath("")}
            psi.Arguments = "-c """ & commandLine.Replace("\", "\\").Replace("""", "\""").Replace("$", "\$").Replace("`", "\`") & """"
            Using p As Process = Process.Start(psi)
                Dim output As String = p.StandardOutput.ReadToEnd
                p.WaitForExit()
                Return output
            End Using
        End Function

        ''' <summary>Queues a report request and answers "Job #NNNNN" and one 128-wide line per program of its program code.</summary>
        Private Function ReportJob(ByVal request As ServerCommandInfo) As List(Of ServerReply)
            Dim text As String = ""
            Dim data As String = request.Data
            If data.Length >= 76 AndAlso IsNumeric(data.Substring(72, 4)) AndAlso CInt(data.Substring(72, 4)) = data.Length - 76 Then
                Dim job As String = NextJobNumber()
                File.WriteAllText(DataPath("jobsched", job & ".req"), data)
                Dim programs() As String = data.Substring(0, 30).Trim.Split(New String() {".!"}, StringSplitOptions.None)
                text = ("Job #" & job).PadRight(128)
                For i As Integer = 0 To programs.Length - 1
                    text &= If(i < programs.Length - 1, programs(i).PadRight(128), programs(i))
                Next
            End If
            Return New List(Of ServerReply) From {New ServerReply(request, "01", "", 128, "00"), New ServerReply(request, "03", text, 128, "00")}
        End Function

        ''' <summary>The job scheduler's next number, shared with the js command (jobsched/lastjob).</summary>
        Private Function NextJobNumber() As String
            Dim counter As String = DataPath("jobsched", "lastjob")
            Directory.CreateDirectory(Path.GetDirectoryName(counter))
            Dim last As Integer = If(File.Exists(counter), CInt(Val(File.ReadAllText(counter))), 0)
            File.WriteAllText(counter, CStr(last + 1) & vbLf)
            Return (last + 1).ToString("00000")
        End Function
    End Module

End Namespace
