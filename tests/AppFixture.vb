Imports System.Reflection
Imports System.Threading

''' <summary>
''' Starts the program once for the whole run, as a user does: a temporary copy of stubs/data as
''' TELTANOR_DATA, stubs/bin on PATH, EntryPoint.main on an STA thread. Forms belong to that thread, so
''' tests act on them through UI. Closing the main window ends the process, so no test does it.
''' </summary>
Public Class AppFixture
    Public ReadOnly DataDir As String
    Public ReadOnly RepoDir As String

    Public Sub New()
        RepoDir = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(RepoDir, "stubs", "data"))
            RepoDir = Path.GetDirectoryName(RepoDir)
        End While
        DataDir = Path.Combine(Path.GetTempPath, "jalnotor-test-" & Guid.NewGuid.ToString("N"))
        CopyTree(Path.Combine(RepoDir, "stubs", "data"), DataDir)
        Environment.SetEnvironmentVariable("TELTANOR_DATA", DataDir)
        Environment.SetEnvironmentVariable("PATH", Path.Combine(RepoDir, "stubs", "bin") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim t As New Thread(Sub() JalnoTor.EntryPoint.main(New String() {}))
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        WaitFor(Function() JalnoTor.EntryPoint._frmMain.IsHandleCreated AndAlso UI(Function() JalnoTor.EntryPoint._frmMain.Visible))
    End Sub

    Private Shared Sub CopyTree(ByVal source As String, ByVal target As String)
        Directory.CreateDirectory(target)
        For Each f As String In Directory.GetFiles(source)
            File.Copy(f, Path.Combine(target, Path.GetFileName(f)))
        Next
        For Each d As String In Directory.GetDirectories(source)
            CopyTree(d, Path.Combine(target, Path.GetFileName(d)))
        Next
    End Sub

    ''' <summary>Runs f on the program's UI thread.</summary>
    Public Shared Function UI(Of T)(ByVal f As Func(Of T)) As T
        Return CType(JalnoTor.EntryPoint._frmMain.Invoke(f), T)
    End Function

    Public Shared Sub UI(ByVal a As Action)
        JalnoTor.EntryPoint._frmMain.Invoke(a)
    End Sub

    ''' <summary>Starts a on the UI thread without waiting, for actions that open modal windows.</summary>
    Public Shared Sub Post(ByVal a As Action)
        JalnoTor.EntryPoint._frmMain.BeginInvoke(a)
    End Sub

    ''' <summary>Posts a; the function returned tells whether a has finished, modal windows and all.</summary>
    Public Shared Function PostTracked(ByVal a As Action) As Func(Of Boolean)
        Dim finished As Boolean
        Post(Sub()
                 a()
                 finished = True
             End Sub)
        Return Function() finished
    End Function

    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim limit As Date = Now.AddSeconds(seconds)
        While Not condition()
            If Now > limit Then Throw New TimeoutException("condition not met in " & seconds & " s")
            Thread.Sleep(100)
        End While
    End Sub

    ''' <summary>An open window whose type or form name is name, or Nothing.</summary>
    Public Shared Function OpenForm(ByVal name As String) As Form
        Return UI(Function()
                      For Each f As Form In Application.OpenForms
                          If f.Name = name OrElse f.GetType.Name = name Then Return f
                      Next
                      Return Nothing
                  End Function)
    End Function

    ''' <summary>Waits for a message box, closes it and returns its text.</summary>
    Public Shared Function TakeMessage(Optional ByVal seconds As Integer = 30) As String
        Dim box As Form = Nothing
        WaitFor(Function()
                    box = OpenForm("MessageBoxForm")
                    Return box IsNot Nothing
                End Function, seconds)
        Return UI(Function()
                      Dim text As String = CStr(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                      box.Close()
                      Return text
                  End Function)
    End Function
End Class

<CollectionDefinition("app")>
Public Class AppCollection
    Implements ICollectionFixture(Of AppFixture)
End Class
