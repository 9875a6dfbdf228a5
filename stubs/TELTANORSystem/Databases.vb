' Stand-in for the framework's master-file record classes (TELTANORSystem.Databases).
' DISTRICT reads one line of the data folder's GLDSYS.DISTRICT file: No|YrNo|Name|Resource|SubfundLoc|Program.
Namespace Databases.GLDSYS

    Public Class DISTRICT
        Implements TELTANORNetBase.IMasterfileRetriever

        Public Property No As String = ""
        Public Property YrNo As String = ""
        Public Property Name As String = ""
        Public Property Resource As String = ""
        Public Property SubfundLoc As String = ""
        Public Property Program As String = ""

        Public Sub New(ByVal record As String)
            If record Is Nothing Then Exit Sub
            Dim f() As String = (record & "|||||").Split("|"c)
            No = f(0).Trim : YrNo = f(1).Trim : Name = f(2).Trim
            Resource = f(3).Trim : SubfundLoc = f(4).Trim : Program = f(5).Trim
        End Sub
    End Class

End Namespace

Namespace Databases.FMSSYS
    ' Declared by JalnoTor but never used: empty.
    Public Class D_AR_EXPECTED
    End Class
    Public Class D_AR_RECEIVED
    End Class
    Public Class ODOMETER
    End Class
    Public Class CSSF_OPTION
    End Class
    Public Class CA_FIELD_DEF
    End Class
End Namespace
