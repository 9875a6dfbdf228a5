' Stand-in for the finance server (task GLD). Screen 36 answers a fiscal year's dates from the data
' folder's "fiscalyears" table (lines FY|yyyyMMdd begin|yyyyMMdd end).
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

Namespace TELTANORNetBase

    Friend Module FinanceServer
        Friend Function Answer(ByVal request As ServerCommandInfo) As List(Of ServerReply)
            Dim replies As New List(Of ServerReply)
            If request.Cmd = "36" AndAlso request.CmdOption = "01" Then
                Dim fy As String = request.Data.Trim
                For Each line As String In File.ReadAllLines(DataPath("fiscalyears"))
                    Dim f() As String = line.Split("|"c)
                    If f.Length = 3 AndAlso f(0).Trim = fy Then
                        replies.Add(New ServerReply(request, "03", fy.PadLeft(2, "0"c) & Now.ToString("yyyyMMdd") & f(1).Trim & f(2).Trim))
                        Return replies
                    End If
                Next
            End If
            replies.Add(New ServerReply(request, "04", ""))
            Return replies
        End Function
    End Module

End Namespace
