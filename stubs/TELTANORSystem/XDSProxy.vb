' Stand-in for the settings and master-file server proxy (QSSXDSProxy). Settings are kept per user in
' the data folder's settings/USER.settings (SECTION.NAME=value); master files are the data folder's files.
Namespace TELTANORNetBase

    Public NotInheritable Class QSSXDSProxy

        Public Class SettingsEntryNET
            Public Section As String
            Public Name As String
            Public Value As String
            Public Description As String
        End Class

        Private Shared _user As String = ""
        Private Shared _settings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly _updates As New List(Of SettingsEntryNET)
        Private Shared ReadOnly _requestedMF As New List(Of String)
        Private Shared ReadOnly _masterFiles As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)

        Private Shared Function SettingsFile(ByVal user As String) As String
            Return DataPath("settings", user & ".settings")
        End Function

        Friend Shared Function LoadSettings(ByVal user As String) As SettingsEntryNET()
            _user = user
            _settings = ReadKeyValues(SettingsFile(user))
            Dim entries As New List(Of SettingsEntryNET)
            For Each kv As KeyValuePair(Of String, String) In _settings
                Dim dot As Integer = kv.Key.IndexOf("."c)
                entries.Add(New SettingsEntryNET With {.Section = kv.Key.Substring(0, dot), .Name = kv.Key.Substring(dot + 1), .Value = kv.Value})
            Next
            Return entries.ToArray
        End Function

        Public Shared Function SettingValue(ByVal section As String, ByVal name As String, ByVal defaultValue As String) As String
            Dim value As String = Nothing
            If _settings.TryGetValue(section & "." & name, value) Then Return value
            Return defaultValue
        End Function

        Public Shared Function AddSettingsUpdate(ByVal section As String, ByVal name As String, ByVal value As String,
                                                ByVal description As String, ByVal flag As Boolean) As Integer
            _updates.Add(New SettingsEntryNET With {.Section = section, .Name = name, .Value = value, .Description = description})
            Return _updates.Count
        End Function

        ''' <summary>Stores the queued updates for the user.</summary>
        Public Shared Sub UpdateSettings()
            For Each u As SettingsEntryNET In _updates
                If u.Name <> "" Then _settings(u.Section & "." & u.Name) = u.Value
            Next
            _updates.Clear()
            WriteKeyValues(SettingsFile(_user), _settings)
            If XDSCallBack IsNot Nothing Then XDSCallBack.XDS_CB_DoneUpdatingSettings(Nothing)
        End Sub

        Public Shared Sub ADDMF(ByVal fileName As String, ByVal x As String)
            _requestedMF.Add(fileName)
        End Sub

        ''' <summary>Reads the queued master files, raising MFStatus for each and DoneGettingMF at the end.</summary>
        Public Shared Sub GetRequestedMF()
            For Each name As String In _requestedMF
                _masterFiles(name) = File.ReadAllLines(DataPath(name))
                If XDSCallBack IsNot Nothing Then XDSCallBack.XDS_CB_MFStatus(Nothing, name)
            Next
            _requestedMF.Clear()
            If XDSCallBack IsNot Nothing Then XDSCallBack.XDS_CB_DoneGettingMF(Nothing)
        End Sub

        ''' <summary>Describes up to four key fields, five arguments each: field, start, length, (unused), format.</summary>
        Public Shared Function SetListDisplay(ByVal ParamArray args() As Object) As Object
            Dim keys As New List(Of String())
            For i As Integer = 0 To args.Length - 5 Step 5
                If CStr(args(i)) <> "" Then keys.Add(New String() {CStr(args(i)), CStr(args(i + 4))})
            Next
            Return keys
        End Function

        Public Shared Sub SetupMF(ByVal fileName As String, ByVal aliasName As String, ByVal dictArgs As Dictionary(Of String, Object),
                                  ByVal ParamArray options() As String)
            dictArgs("MFName") = fileName
        End Sub

        ''' <summary>Builds one object of the prototype's type per record, keyed by the key fields, each formatted as given.</summary>
        Public Shared Function ReturnMFAsObjectDictionary(ByVal dictArgs As Dictionary(Of String, Object), ByVal prototype As IMasterfileRetriever,
                                                          ByVal dataType As Object) As Dictionary(Of String, IMasterfileRetriever)
            Dim result As New Dictionary(Of String, IMasterfileRetriever)
            Dim keyFields As List(Of String()) = CType(dictArgs("KeyFieldsNET"), List(Of String()))
            For Each record As String In _masterFiles(CStr(dictArgs("MFName")))
                If record.Trim = "" Then Continue For
                Dim item As IMasterfileRetriever = CType(Activator.CreateInstance(prototype.GetType, record), IMasterfileRetriever)
                Dim key As String = ""
                For Each field As String() In keyFields
                    Dim value As String = CStr(CallByName(item, field(0), CallType.Get))
                    key &= If(IsNumeric(value) AndAlso field(1) <> "", CInt(value).ToString(field(1)), value)
                Next
                result(key) = item
            Next
            Return result
        End Function

        Public Shared Function SecurityRequestForModule(ByVal system As String, ByVal moduleName As String) As Boolean
            Return True
        End Function

        Public Shared Function SecurityRetrieveForModule(ByVal system As String, ByVal moduleName As String) As String
            Return TELTANORClass.SignOnValue("USERSEC." & moduleName)
        End Function
    End Class

End Namespace
