' Lets the user pick districts by moving entries between two list boxes. On load, the source list
' is filled with the districts for the user's year, and the user's own district is preselected and
' copied into the chosen list. Buttons move entries between the lists. Two properties encode list
' membership as 99-character Y/N strings indexed by district number, and SetDists turns such a
' string back into chosen entries. Every lookup is a FindString prefix match on the district
' number followed by " - ".
Imports TELTANORSystem.TELTANORNetBase
Public Class ucDistricts
#Region "Constructors"
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub ucDistricts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim DistrictList As KeyValuePair(Of String, TELTANORSystem.TELTANORNetBase.IMasterfileRetriever)
        Dim strDiNo As String
        Dim strDiName As String
        Dim strDiYrNo As String
        ' Only districts whose YrNo equals the user's year are listed, each shown as its number, "
        ' - " and its name.
        For Each DistrictList In Declarations.dctDistrict
            strDiNo = DirectCast(DistrictList.Value, TELTANORSystem.Databases.GLDSYS.DISTRICT).No
            strDiName = DirectCast(DistrictList.Value, TELTANORSystem.Databases.GLDSYS.DISTRICT).Name
            strDiYrNo = DirectCast(DistrictList.Value, TELTANORSystem.Databases.GLDSYS.DISTRICT).YrNo
            Try
                If strDiYrNo = TELTANORClass.UserYear Then
                    qlstBxFrom.Items.Add(strDiNo & " - " & strDiName)
                End If
            Catch ex As Exception
            End Try
        Next DistrictList
        qlstBxFrom.Sorted = True
        ' FindString returns -1 when no entry starts with the user's district prefix, which leaves
        ' nothing selected, so the Add click below copies nothing.
        qlstBxFrom.SelectedIndex = qlstBxFrom.FindString(TELTANORClass.UserDiNo & " - ")
        Try
            ' Reuses the Add handler so that the preselected user district starts out in the
            ' chosen list.
            btnAdd.PerformClick()
        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Character n is "Y" when the source list has an entry starting with district n's prefix; for
    ''' example, if only districts 01 and 03 exist, the result starts "YNY" and ends with 96 "N".
    ''' </summary>
    Friend ReadOnly Property DistString() As String
        Get
            DistString = ""
            For DistCnt As Integer = 0 To 98
                If Not qlstBxFrom.FindString(ZeroPad(CStr(DistCnt + 1), 2) & " - ") = -1 Then
                    DistString = DistString & "Y"
                Else
                    DistString = DistString & "N"
                End If
            Next DistCnt
        End Get
    End Property

    ''' <summary>
    ''' Uses the same encoding as DistString, but for the chosen list, so it gives the user's
    ''' selection rather than what is available.
    ''' </summary>
    Friend ReadOnly Property SelectedDistrictsString() As String
        Get
            'Please note this variable may contain up to 99 "Y" or "N"
            Dim Sbr As New System.Text.StringBuilder(99)
            SelectedDistrictsString = ""
            For SelDistCnt As Integer = 0 To 98
                If Not qlstBxTo.FindString(ZeroPad(CStr(SelDistCnt + 1), 2) & " - ") = -1 Then
                    Sbr.Append("Y")
                Else
                    Sbr.Append("N")
                End If
            Next SelDistCnt
            SelectedDistrictsString = Sbr.ToString
        End Get
    End Property

    ''' <summary>
    ''' Mid is 1-based, so character 1 maps to district 01, and a string shorter than 99 simply
    ''' selects nothing past its end. Only districts present in the source list can be added.
    ''' </summary>
    Friend Function SetDists(ByVal DistStr As String) As Boolean
        Dim SelectedDist As New Collection
        Try
            For DistCnt As Integer = 1 To 99
                If Mid(DistStr, DistCnt, 1) = "Y" Then
                    SelectedDist.Add(ZeroPad(CStr(DistCnt), 2))
                End If
            Next
            Dim item As Object
            For Each item In SelectedDist
                Dim I As Integer
                I = qlstBxFrom.FindString(item.ToString() & " - ")
                ' As with Add, a district already in the selected list is not added again.
                If Not I = -1 AndAlso qlstBxTo.FindString(item.ToString() & " - ") = -1 Then
                    qlstBxTo.Items.Add(qlstBxFrom.Items(I))
                End If
            Next item
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Any entry in the chosen list counts as a change, including the user district added
    ''' automatically on load.
    ''' </summary>
    Private Function CheckForChangedDefaults() As Boolean
        CheckForChangedDefaults = False
        Try
            If qlstBxTo.Items.Count > 0 Then
                Return True
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function

    Public ReadOnly Property DefaultsChanged() As Boolean
        Get
            DefaultsChanged = CheckForChangedDefaults()
        End Get
    End Property

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim item As Object
        ' The count is converted to Boolean, so an empty selection skips the loop.
        If qlstBxFrom.SelectedItems.Count Then
            Dim I As Integer
            For Each item In qlstBxFrom.SelectedItems
                ' The duplicate check is a prefix match on the item's full text.
                I = qlstBxTo.FindString(item.ToString())
                If I = -1 Then
                    qlstBxTo.Items.Add(item)
                End If
            Next item
        End If
    End Sub

    Private Sub btnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveAll.Click
        qlstBxTo.Items.Clear()
    End Sub

    Private Sub btnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAll.Click
        ' The list is cleared first so that AddRange does not duplicate entries already chosen.
        qlstBxTo.Items.Clear()
        qlstBxTo.Items.AddRange(qlstBxFrom.Items)
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim TempColl As Collection = New Collection
        Dim item As Object
        If qlstBxTo.SelectedItems.Count Then
            For Each item In qlstBxTo.SelectedItems
                TempColl.Add(item)
            Next item
            'Store into a collection the items that need to be deleted. Then a loop
            'to clear all of the entries.
            Dim item2 As Object
            For Each item2 In TempColl
                If Not qlstBxTo.FindString(item2.ToString()) = -1 Then
                    qlstBxTo.Items.Remove(item2)
                End If
            Next item2
        End If
    End Sub

End Class
