Imports JalnoTor
Imports Sfi = JalnoTor.PRDProcessServerCalls.ServerFileInfo

''' <summary>The report form's process setup control (ucPRDAPY) and the file service it rests on.</summary>
<Collection("app")>
Public Class ProcessSetupTests
    ''' <summary>
    ''' The step's data folder in the temporary data copy, ending in "/" so file names can be joined
    ''' by plain concatenation.
    ''' </summary>
    Private ReadOnly _root As String
    Private ReadOnly _app As AppFixture

    Public Sub New(ByVal app As AppFixture)
        _app = app
        _root = Path.Combine(app.DataDir, "data", "opr", "prdprocbret", "PRDAPY") & "/"
    End Sub

    ''' <summary>The report form's control once it has selected its first step and loaded that step's first profile.</summary>
    Private Shared Function Setup() As ucPRDAPY
        ' Waits until the first step is selected and its description file is named, which shows
        ' the step's profile has been loaded.
        AppFixture.WaitFor(Function() AppFixture.OpenForm("frmReport") IsNot Nothing)
        Dim uc As ucPRDAPY = CType(AppFixture.OpenForm("frmReport"), frmReport).PRDAPY
        AppFixture.WaitFor(Function() AppFixture.UI(Function() uc.lstSteps.SelectedIndex = 0 AndAlso uc.fmStepsDesc.FileName <> ""))
        Return uc
    End Function

    ''' <summary>Shows the tab pages that hold a control, as a user clicks them.</summary>
    Private Shared Sub Show(ByVal ctl As Control)
        ' Walks from the control up through its parents. Each TabPage on the way is selected in
        ' its TabControl, so the control ends up shown. A button's PerformClick does nothing while
        ' the button cannot be selected, as on a hidden tab page.
        AppFixture.UI(Sub()
                          Dim c As Control = ctl
                          While c IsNot Nothing
                              ' A TabPage's Parent is the TabControl that holds it.
                              If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
                              c = c.Parent
                          End While
                      End Sub)
    End Sub

    Private Function Seed(ByVal name As String) As String
        ' The seeded file's text with trailing line feeds dropped, so "a\nb\n" compares as "a\nb"
        ' with what an editor shows.
        Return File.ReadAllText(_root & name).TrimEnd(ControlChars.Lf)
    End Function

    Private Shared Function Shown(ByVal fm As ucFileMaint) As String
        ' The editor's text with carriage returns removed, so CRLF line ends compare equal to the
        ' LF line ends in the data files.
        Return AppFixture.UI(Function() fm.Contents.Replace(ControlChars.Cr, ""))
    End Function

    ''' <summary>Answers the next InputBox with answer (Nothing: Cancel).</summary>
    Private Shared Sub Answer(ByVal answer As String)
        Dim box As Form = Nothing
        AppFixture.WaitFor(Function()
                               ' The input box is found under the form name "Form".
                               box = AppFixture.OpenForm("Form")
                               Return box IsNot Nothing
                           End Function)
        AppFixture.UI(Sub()
                          ' In this one-line If, Return is part of the Then branch, so it runs
                          ' only after Cancel.
                          If answer Is Nothing Then box.CancelButton.PerformClick() : Return
                          box.Controls.OfType(Of TextBox).First.Text = answer
                          box.AcceptButton.PerformClick()
                      End Sub)
    End Sub

    <Fact>
    Public Sub OpeningListsTheProfilesAndLoadsTheFirst()
        Setup()
        ' A fresh control in its own host form shows what the control loads when it opens; Using
        ' disposes both once the values are read.
        Dim seen() As String = AppFixture.UI(Function()
                                                 Using host As New Form, uc As New ucPRDAPY
                                                     host.Controls.Add(uc)
                                                     host.Show()
                                                     Return New String() {String.Join(",", uc.lstProfiles.Items.Cast(Of String)),
                                                         uc.fmProfileDesc.Contents, uc.fmProfileRules.Contents, uc.fmProfileParms.Contents}
                                                 End Using
                                             End Function)
        ' The fresh control lists the template first, while the report form's control, with its
        ' first step selected, lists copy1 first (see the next test).
        Assert.Equal("template,copy1", seen(0))
        Assert.Equal({Seed("template.desc"), Seed("template.rules"), Seed("template.parms")}, seen.Skip(1).Select(Function(s) s.Replace(ControlChars.Cr, "")))
    End Sub

    <Fact>
    Public Sub FirstStepListsItsProfilesAndFillsTheStepTabs()
        Dim uc As ucPRDAPY = Setup()
        Assert.Equal("copy1,template", AppFixture.UI(Function() String.Join(",", uc.lstProfiles.Items.Cast(Of String))))
        ' Two step rows are expected, not counting the grid's empty new row.
        Assert.Equal(2, AppFixture.UI(Function() uc.dgvSteps.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)))
        ' Each step tab shows copy1's file of the matching kind under apyextract. Most are named
        ' copy1.<kind>, but the parameters and original JCL are parms.copy1 and jcl.copy1.
        Assert.Equal(Seed("apyextract/copy1.desc"), Shown(uc.fmStepsDesc))
        Assert.Equal(Seed("apyextract/copy1.prereq"), Shown(uc.fmStepsPrereq))
        Assert.Equal(Seed("apyextract/copy1.rules"), Shown(uc.fmStepsRules))
        Assert.Equal(Seed("apyextract/copy1.parms"), Shown(uc.fmStepsParms))
        Assert.Equal(Seed("apyextract/copy1.jcl"), Shown(uc.fmStepsJCL))
        Assert.Equal(Seed("apyextract/copy1.reset"), Shown(uc.fmStepsReset))
        Assert.Equal(Seed("apyextract/parms.copy1"), Shown(uc.fmParms))
        Assert.Equal(Seed("apyextract/jcl.copy1"), Shown(uc.fmJCLOriginal))
    End Sub

    <Fact>
    Public Sub SaveWritesExactlyTheEditedFilesOfACopy()
        Dim uc As ucPRDAPY = Setup()
        Show(uc.btnSave)
        Dim desc As String = Seed("apyextract/copy1.desc"), jcl As String = Seed("apyextract/jcl.copy1")
        ' The rules file's write time shows whether Save rewrote a file that was not edited.
        Dim rulesTime As Date = File.GetLastWriteTime(_root & "apyextract/copy1.rules")
        Assert.False(AppFixture.UI(Function()
                                       ' Switching away and back reloads copy1 with nothing
                                       ' edited, so Save stays disabled.
                                       uc.lstProfiles.SelectedIndex = 1
                                       uc.lstProfiles.SelectedIndex = 0
                                       Return uc.btnSave.Enabled
                                   End Function))
        Assert.True(AppFixture.UI(Function()
                                      ' Editing two tabs enables Save.
                                      uc.fmStepsDesc.txtFile.AppendText(vbLf & "edited")
                                      uc.fmJCLOriginal.txtFile.AppendText(vbLf & "# edited")
                                      Return uc.btnSave.Enabled
                                  End Function))
        AppFixture.UI(Sub() uc.btnSave.PerformClick())
        Assert.Equal(desc & vbLf & "edited", Seed("apyextract/copy1.desc"))
        Assert.Equal(jcl & vbLf & "# edited", Seed("apyextract/jcl.copy1"))
        ' The rules file was not edited, so its write time is unchanged.
        Assert.Equal(rulesTime, File.GetLastWriteTime(_root & "apyextract/copy1.rules"))

        ' A save that fails keeps the edit, so the next Save writes it.
        Dim descFile As String = _root & "apyextract/copy1.desc"
        AppFixture.UI(Sub() uc.fmStepsDesc.txtFile.AppendText(vbLf & "again"))
        ' A directory takes the description file's name so that saving it fails.
        File.Delete(descFile)
        Directory.CreateDirectory(descFile)
        ' The failed save shows a modal message box, so the click is posted and tracked.
        Dim saved As Func(Of Boolean) = AppFixture.PostTracked(Sub() uc.btnSave.PerformClick())
        Assert.StartsWith("Fail to load desc:", AppFixture.TakeMessage())
        AppFixture.WaitFor(saved)
        Directory.Delete(descFile)
        AppFixture.UI(Sub() uc.btnSave.PerformClick())
        ' Both appended lines reach the file, so the edit survived the failed save.
        Assert.Equal(desc & vbLf & "edited" & vbLf & "again", Seed("apyextract/copy1.desc"))

        Assert.False(AppFixture.UI(Function()
                                       ' Putting the seeded text back and saving leaves the editor
                                       ' no longer dirty.
                                       uc.fmStepsDesc.Contents = desc
                                       uc.fmStepsDesc.SaveFile()
                                       Return uc.fmStepsDesc.Dirty
                                   End Function))
        ' The original JCL is restored too, so later tests find both files as seeded.
        AppFixture.UI(Sub()
                          uc.fmJCLOriginal.Contents = jcl
                          uc.btnSave.PerformClick()
                      End Sub)
        Assert.Equal(desc, Seed("apyextract/copy1.desc"))
        Assert.Equal(jcl, Seed("apyextract/jcl.copy1"))
    End Sub

    <Fact>
    Public Sub ATemplateLoadedAfterACopyCannotBeEditedOrSaved()
        Dim uc As ucPRDAPY = Setup()
        Show(uc.btnSave)
        Dim desc As String = Seed("apyextract/template.desc")
        Try
            AppFixture.UI(Sub()
                              uc.lstProfiles.SelectedIndex = 0
                              uc.lstProfiles.SelectedIndex = 1
                              Dim tb As Control = uc.fmStepsDesc.txtFile
                              ' Keys are sent because AppendText changes a text box even when it
                              ' is ReadOnly. The unchanged text therefore shows that typing is
                              ' blocked.
                              For Each c As Char In "edited" ' typed as keys (WM_CHAR), as a user types
                                  GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tb, New Object() {Message.Create(tb.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
                              Next
                          End Sub)
            Assert.Equal(desc, Shown(uc.fmStepsDesc))
            ' The rules and original JCL editors of the template are read-only as well.
            Assert.True(AppFixture.UI(Function() uc.fmStepsRules.txtFile.ReadOnly AndAlso uc.fmJCLOriginal.txtFile.ReadOnly))
            AppFixture.UI(Sub() uc.btnSave.PerformClick())
            Assert.Equal(desc, Seed("apyextract/template.desc"))
        Finally
            ' The seeded text is written back with its trailing line feed, and copy1 is selected
            ' again, so later tests start as seeded even if an assertion failed.
            File.WriteAllText(_root & "apyextract/template.desc", desc & vbLf)
            AppFixture.UI(Sub() uc.lstProfiles.SelectedIndex = 0)
        End Try
    End Sub

    <Fact>
    Public Sub CopyCopiesEveryFileOfTheProfileUnderTheNewName()
        Dim uc As ucPRDAPY = Setup()
        Show(uc.btnCopy)
        Dim profiles As String = Seed("profiles")
        ' A count of every file under the step folder, which must be the same after the refused
        ' copy.
        Dim before As Integer = Directory.GetFiles(_root, "*", SearchOption.AllDirectories).Length
        Try
            AppFixture.Post(Sub() uc.btnCopy.PerformClick())
            ' The first Copy is cancelled; the second answers with an existing name.
            Answer(Nothing)
            AppFixture.Post(Sub() uc.btnCopy.PerformClick())
            Answer("copy1")
            Assert.Contains("already used", AppFixture.TakeMessage())
            Assert.Equal(before, Directory.GetFiles(_root, "*", SearchOption.AllDirectories).Length)

            AppFixture.Post(Sub() uc.btnCopy.PerformClick())
            ' "copy 2" is answered, and the list then holds "copy2", without the space.
            Answer("copy 2")
            AppFixture.WaitFor(Function() AppFixture.UI(Function() uc.lstProfiles.Items.Contains("copy2")))
            ' The search matches "copy2" anywhere in a file's name, including inside the step
            ' folders.
            Dim copies() As String = Directory.GetFiles(_root, "*copy2*", SearchOption.AllDirectories)
            Assert.Equal(3 + 2 * 9, copies.Length)
            For Each f As String In copies
                ' Each new file must match, byte for byte as text, the file whose path has copy1
                ' in place of copy2.
                Assert.Equal(File.ReadAllText(f.Replace("copy2", "copy1")), File.ReadAllText(f))
            Next
            ' The profiles file gains one line, "profile copy2", after the seeded text.
            Assert.Equal(profiles & vbLf & "profile copy2", Seed("profiles"))
        Finally
            ' Cleanup deletes the copies, rewrites the profiles file with its trailing line feed
            ' and drops copy2 from the list, so later tests see two profiles.
            For Each f As String In Directory.GetFiles(_root, "*copy2*", SearchOption.AllDirectories)
                File.Delete(f)
            Next
            File.WriteAllText(_root & "profiles", profiles & vbLf)
            AppFixture.UI(Sub() uc.lstProfiles.Items.Remove("copy2"))
        End Try
    End Sub

    <Fact>
    Public Sub ShowFileInfoTellsTheFileAndUndoPutsBackTheLoadedText()
        Dim uc As ucPRDAPY = Setup()
        Dim fm As ucFileMaint = uc.fmStepsRules
        Show(fm)
        ' Switching away and back reloads copy1, so the editor holds the file as seeded.
        AppFixture.UI(Sub()
                          uc.lstProfiles.SelectedIndex = 1
                          uc.lstProfiles.SelectedIndex = 0
                      End Sub)
        Dim name As String = _root & "apyextract/copy1.rules"
        AppFixture.Post(Sub() fm.btnShowInfo.PerformClick())
        Dim info As String = AppFixture.TakeMessage()
        ' UseShellExecute must be off to redirect output. stat prints the owner's name and the
        ' permission string, which the message is checked against.
        Dim stat As Process = Process.Start(New ProcessStartInfo("stat", "-c '%U %A' " & name) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim owner() As String = stat.StandardOutput.ReadToEnd.Trim.Split(" "c)
        Assert.Contains("File Size Bytes: " & New IO.FileInfo(name).Length & " ", info)
        Assert.Contains("File Info Records: " & File.ReadAllLines(name).Length & vbCrLf, info)
        ' The escaped separators keep "/" and ":" literal whatever the culture, giving for example
        ' 05/03/2024   14:07:09.
        Assert.Contains("File Date Modified: " & File.GetLastWriteTime(name).ToString("dd\/MM\/yyyy   HH\:mm\:ss"), info)
        Assert.Contains("File Date Created: " & File.GetCreationTime(name).ToString("dd\/MM\/yyyy   HH\:mm\:ss"), info)
        Assert.Contains("File Security User: " & owner(0) & vbCrLf, info)
        Assert.Contains("File Security Permissions: (" & owner(1) & ")", info)

        AppFixture.UI(Sub() fm.txtFile.AppendText("more"))
        ' Undo asks through a message box, so it is posted; closing that box lets the reload go
        ' on.
        AppFixture.Post(Sub() fm.btnUndo.PerformClick())
        Assert.Equal("Undo changes", AppFixture.TakeMessage())
        ' After Undo the editor holds the loaded text again, without the appended "more".
        Assert.Equal(Seed("apyextract/copy1.rules"), Shown(fm))

        ' A root is kept as the server translates it.
        Assert.Equal(_app.DataDir & "/data/", AppFixture.UI(Function()
                                                                Using other As New ucFileMaint
                                                                    other.RootDirectory = "$TELTANOR_DATA/data"
                                                                    Return other.RootDirectory
                                                                End Using
                                                            End Function))
    End Sub

    <Fact>
    Public Sub DistrictsListTheUsersYearWithTheUsersOwnChosenAndMove()
        Dim uc As ucPRDAPY = Setup()
        Dim d As ucDistricts = uc.UcDistricts1
        Show(d)
        Dim lists As Func(Of String) = Function() AppFixture.UI(Function() String.Join(",", d.qlstBxFrom.Items.Cast(Of String)) & "|" & String.Join(",", d.qlstBxTo.Items.Cast(Of String)))
        Const L As String = "01 - Lakeside Unified School District", H As String = "02 - Hillcrest Elementary School District"
        Const All As String = L & "," & H & ",03 - Valley Union High School District"
        ' The district lists fill after loading, so the test waits for the first entries.
        AppFixture.WaitFor(Function() d.qlstBxFrom.Items.Count > 0)
        ' All three districts are offered, and only the user's own district, 01, starts out
        ' chosen.
        Assert.Equal(All & "|" & L, lists())
        AppFixture.UI(Sub() d.btnRemoveAll.PerformClick())
        Assert.Equal(All & "|", lists())
        AppFixture.UI(Sub() d.btnAddAll.PerformClick())
        Assert.Equal(All & "|" & All, lists())
        AppFixture.UI(Sub()
                          d.qlstBxTo.SelectedIndex = 0
                          d.btnRemove.PerformClick()
                      End Sub)
        ' Substring skips L and its comma, so the chosen list is districts 02 and 03.
        Assert.Equal(All & "|" & All.Substring(L.Length + 1), lists())
        AppFixture.UI(Sub()
                          d.qlstBxTo.Items.Clear()
                          d.qlstBxFrom.SelectedIndex = 0
                          d.btnAdd.PerformClick()
                      End Sub)
        ' Adding from the offered list copies the district; the offered list keeps all three.
        Assert.Equal(All & "|" & L, lists())
        AppFixture.UI(Function() d.SetDists("YY"))
        ' SetDists with "YY" is expected to leave districts 01 and 02 chosen.
        Assert.Equal(All & "|" & L & "," & H, lists())
    End Sub

    <Fact>
    Public Sub LogShowsTheRunLogAndHowToTheHelp()
        Dim uc As ucPRDAPY = Setup()
        Show(uc.txtLog)
        ' The run log is expected to hold the listing command for the step folder followed by
        ' GOOD.
        Assert.Contains("ls -lh " & _root & "apyextract  GOOD", AppFixture.UI(Function() uc.txtLog.Text))
        Show(uc.btnHowTo)
        AppFixture.Post(Sub() uc.btnHowTo.PerformClick())
        Assert.StartsWith("This is the latest help info", AppFixture.TakeMessage())
    End Sub

    <Fact>
    Public Sub FileServiceReadsMissingLongWrittenAndTimedOutFiles()
        Dim name As String = Path.Combine(_app.DataDir, "tmp", "servicetest")
        ' Reading a file that does not exist fails.
        Assert.False(AppFixture.UI(Function() PRDProcessServerCalls.ServerFileRead(New Sfi With {.FileName = name})))

        Dim lines As New ArrayList
        For i As Integer = 1 To 100
            ' Each line is its number padded with x to 90 characters, for example "1" followed by
            ' 89 x's.
            lines.Add(CStr(i).PadRight(90, "x"c))
        Next
        ' With a line length of 100, the 90-character lines are written whole.
        Assert.True(AppFixture.UI(Function() PRDProcessServerCalls.ServerFileWrite(New Sfi With {.FileName = name, .FileLineLength = 100, .FileLines = lines})))
        Dim read As New Sfi With {.FileName = name, .FileLineLength = 100}
        Assert.True(AppFixture.UI(Function() PRDProcessServerCalls.ServerFileRead(read)))
        Assert.Equal(lines.Cast(Of String), read.FileLines.Cast(Of String))
        read.FileLineLength = 50
        AppFixture.UI(Function() PRDProcessServerCalls.ServerFileRead(read))
        ' Reading again with a line length of 50 cuts every line to its first 50 characters.
        Assert.Equal(lines.Cast(Of String).Select(Function(s) s.Substring(0, 50)), read.FileLines.Cast(Of String))

        AppFixture.UI(Function() PRDProcessServerCalls.ServerFileWrite(New Sfi With {.FileName = name, .FileExtend = True, .FileLines = New ArrayList From {"added"}}))
        ' FileExtend appends to the file: 100 lines plus "added" makes 101.
        Assert.Equal(101, File.ReadAllLines(name).Length)
        AppFixture.UI(Function() PRDProcessServerCalls.ServerFileWrite(New Sfi With {.FileName = name, .FileLines = New ArrayList From {"only"}}))
        ' Without FileExtend, the write replaces the whole file.
        Assert.Equal({"only"}, File.ReadAllLines(name))

        ' The server times out before its reply comes: the late reply is not taken.
        Dim timesOut As MyServerStatusCallBack.StartProgressEventHandler = Sub(s) EntryPoint._JS01SCB.SCK_CB_ServerTimedOut(s)
        Dim late As New Sfi With {.FileName = name}
        Assert.False(AppFixture.UI(Function()
                                       AddHandler EntryPoint._JS01SSCB.StartProgress, timesOut
                                       Dim ok As Boolean = PRDProcessServerCalls.ServerFileRead(late)
                                       ' The handler is removed inside the same UI call, so later
                                       ' requests are not timed out.
                                       RemoveHandler EntryPoint._JS01SSCB.StartProgress, timesOut
                                       Return ok
                                   End Function))
        ' The late reply is not taken, so no lines are filled in.
        Assert.Empty(late.FileLines)
        File.Delete(name)
        Dim info As New Sfi With {.FileName = name}
        ' Asking for the info of the deleted file fails, and the size stays 0.
        Assert.False(AppFixture.UI(Function() PRDProcessServerCalls.ServerReadFileInfo(info)))
        Assert.Equal(0, info.RET_FSIZE_NUM_BYTES)
    End Sub
End Class
