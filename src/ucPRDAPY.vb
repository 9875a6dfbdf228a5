Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORStrings
Imports TELTANORSystem.TELTANORNetBase

''' <summary>
''' Hosts a step-and-profile editor for a server-side process. Load resolves the data and temp roots
''' and fills the profile list. Selecting a step or profile runs DoLoad, which fills the file
''' editors. btnUpdateJCL builds a launch script from the original JCL, btnLaunch runs it, and the
''' result buttons read back the .std, .log and .debug output. GetData and Send separately build a
''' fixed-width report request from the Main tab fields.
''' </summary>
Public Class ucPRDAPY
    Private _sfi_APY_JOB_DESC As New PRDProcessServerCalls.ServerFileInfo
    Private _sfi_APY_JOB_PARMS As New PRDProcessServerCalls.ServerFileInfo
    Private _sfi_APY_JOB_RULES As New PRDProcessServerCalls.ServerFileInfo
    Private _sfi_APY_JOB_JCL As New PRDProcessServerCalls.ServerFileInfo
    Private _sfi_APY_JOB_JCL_ORIGINAL As New PRDProcessServerCalls.ServerFileInfo
    ''' <summary>
    ''' Holds the server path of the last launch's .std file. btnLaunch sets it, btnCheckFileExists
    ''' tests it, and Get_Job_Results repoints it at the job's stdlist.
    ''' </summary>
    Private _sfi_APY_JOB_STDLIST As New PRDProcessServerCalls.ServerFileInfo
    Private _sfi_APY_JOB_LOG As New PRDProcessServerCalls.ServerFileInfo
    Private _sfi_APY_JOB_DEBUG As New PRDProcessServerCalls.ServerFileInfo
    ''' <summary>
    ''' Both roots are filled in Load by TranslateDirectory and are empty strings if translation
    ''' failed. Every later server path is built by appending to one of them.
    ''' </summary>
    Dim _RootDirectoryData As String = ""
    Dim _RootDirectoryTemp As String = ""
    ''' <summary>
    ''' Set by GetColFieldInfo and written, zero-padded to two characters, as the last field of
    ''' GetData.
    ''' </summary>
    Private _ColFieldPos As String

    ''' <summary>
    ''' InitializeJobFields runs first because it decides whether the Districts tab stays. The edit
    ''' buttons stay disabled until DoLoad has loaded a profile. The roots must be translated before
    ''' anything below builds a path from them.
    ''' </summary>
    Private Sub ucPRDAPY_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'This removes a blank form display on entry
        InitializeJobFields()
        btnRename.Enabled = False
        btnSave.Enabled = False
        btnCopy.Enabled = False
        btnLoad.Enabled = False

        _RootDirectoryData = TranslateDirectory("$TELTANOR_DATA/data/opr/prdprocbret/PRDAPY/")
        _RootDirectoryTemp = TranslateDirectory("$TELTANOR_DATA/tmp/prdprocbret/PRDAPY/")

        fmAllProfiles.RootDirectory = _RootDirectoryData
        fmAllProfiles.FileName = "/profiles"
        If fmAllProfiles.LoadFile = False Then
            MsgBox("Fail to load profiles:" & fmAllProfiles.FileName)
        End If
        'read in the Profile setup file and load the list
        Dim line As String
        lstProfiles.Items.Clear()
        For Each line In fmAllProfiles.FileLines
            ' Any line containing "profile" is used, not only lines that start with it. The text
            ' taken begins 8 characters past the match, which skips the seven letters and one
            ' separator. For "profile copy1", IndexOf returns 0 and Substring(8) gives "copy1". A
            ' line ending exactly at "profile" makes Substring throw.
            If line.Contains("profile") Then
                lstProfiles.Items.Add(line.Substring(line.IndexOf("profile") + 8))
                AddToStatus("lststeps:Getfiles - Found file setup:" + line.Substring(line.IndexOf("profile") + 8))
            End If
        Next
        ' Setting index 0 raises lstProfiles_SelectedIndexChanged, which calls DoLoad, so the
        ' first profile's files are loaded during Load.
        If lstProfiles.Items.Count > 0 Then
            lstProfiles.SelectedIndex = 0
        End If
    End Sub

#Region "Declarations"
    Dim _FundText As String
    ''' <summary>
    ''' True only when SetupUserSecSecurity sees "2" as the second security character. It decides
    ''' whether GetData takes UcDistricts1.DistString or the single-district string from
    ''' GetDistString.
    ''' </summary>
    Dim _MultiDist As Boolean = False
    Dim _UserSec As String
    '* move all dictionary definitions not here but in Main
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        DoLoad()
    End Sub
    ''' <summary>
    ''' Prepends, so the newest entry is on top. The whole log text is rebuilt on every call.
    ''' </summary>
    Private Sub AddToStatus(status As String)
        Me.txtLog.Text = status + ControlChars.CrLf + Me.txtLog.Text
    End Sub
    ''' <summary>
    ''' Puts the date at the fiscal year start, then fills _ColFieldPos, then sets the security mode
    ''' and _MultiDist. DoEvents lets the date control repaint before the masterfile lookups. Focus
    ''' sits in a Try so a failure to focus cannot stop setup.
    ''' </summary>
    Private Sub InitializeJobFields()
        qdatFromDate.ClearDate()
        '   show first page of year
        qdatFromDate.Value = APPDateCurFY.fy_date_beg
        System.Windows.Forms.Application.DoEvents()

        '* determine master financial date
        '   get year level value of first field from masterfiles
        Call GetColFieldInfo()
        Call SetupUserSecSecurity()

        Try
            qdatFromDate.Focus()
        Catch ex As System.Exception
            'Do Nothing
        End Try

    End Sub
    ''' <summary>
    ''' The Districts tab exists only in multi-district mode, because the other branches of
    ''' SetupUserSecSecurity remove it. The page lookup is therefore guarded by _MultiDist.
    ''' </summary>
    Private Sub tabSetup_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tabSetup.SelectedIndexChanged
        'SET UP REPORT FOR GLDSYS OR APDSYS IF ONLY CONTROLLING DISTRICT IS SELECTED ELSE SET IT TO FINANCIAL TABLE.
        'Same sub call in CountySetup and PayableSetup.
        'this will mark the Districts tab with an *
        'if any defaults were changed
        ''Is it possible to determine whether or not the district info has been set correctly.
        If _MultiDist Then
            If UcDistricts1.DefaultsChanged Then
                tabSetup.TabPages("pageDistricts").Text = "Districts*"
            Else
                tabSetup.TabPages("pageDistricts").Text = "Districts"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Because _UserSec is set to " 0" at the top, Trim is never empty and IsDefault stays False.
    ''' Mid(" 0", 2, 1) gives "0", so the Else branch runs: single-district mode, with the Districts
    ''' tab removed.
    ''' </summary>
    Private Sub SetupUserSecSecurity()
        Dim IsDefault As Boolean = False

        Try
            '* Bypass Security Routines for PRDAP, Automatic User Setup
            '* Get Security Level for Report.
            _UserSec = " 0"
        Catch ex As System.Exception
            _UserSec = " 0"
            IsDefault = True
        End Try

        '* Display User Security Level
        If Trim(_UserSec) = "" Then
            _UserSec = " 0"
            IsDefault = True
        End If

        '* Display User Security Level
        If IsDefault = True Then
            frmReport.DisplayUserSec("PRDAPYSB (Default):" + _UserSec)
        Else
            frmReport.DisplayUserSec("PRDAPYSB:" + _UserSec)
        End If

        Dim thisDistrictNo As String
        Dim thisDistrictNa As String
        Dim thisDistrictYr As String

        ' Mid is 1-based, so this is the second character of the security string; the first is a
        ' leading space in the value set above.
        Dim ls_seclev2 As String = Mid(_UserSec, 2, 1)  'Street Maint

        '* Bypass Security Routines for PRDAP, Automatic User Setup
        '* Get Security Level for Report.
        If ls_seclev2 = "1" Then
            _MultiDist = False
            ' Once the page is removed, TabPages("pageDistricts") returns Nothing.
            ' tabSetup_SelectedIndexChanged only touches it while _MultiDist is True, and
            ' _MultiDist is False on this path.
            tabSetup.Controls.Remove(tabSetup.TabPages("pageDistricts"))

            For Each de As KeyValuePair(Of String, TELTANORSystem.TELTANORNetBase.IMasterfileRetriever) In dctDistrict
                thisDistrictNo = CType(de.Value, TELTANORSystem.Databases.GLDSYS.DISTRICT).No
                thisDistrictNa = Trim(CType(de.Value, TELTANORSystem.Databases.GLDSYS.DISTRICT).Name)
                thisDistrictYr = CType(de.Value, TELTANORSystem.Databases.GLDSYS.DISTRICT).YrNo
                Try
                    If thisDistrictYr = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear Then
                    End If
                Catch ex As System.Exception
                    'Do Nothing
                End Try
            Next

        ElseIf ls_seclev2 = "2" Then
            ' Multi-district mode keeps the Districts tab, and GetData takes its district flags
            ' from UcDistricts1.
            _MultiDist = True

            For Each de As KeyValuePair(Of String, TELTANORSystem.TELTANORNetBase.IMasterfileRetriever) In dctDistrict
                thisDistrictNo = CType(de.Value, TELTANORSystem.Databases.GLDSYS.DISTRICT).No
                thisDistrictNa = Trim(CType(de.Value, TELTANORSystem.Databases.GLDSYS.DISTRICT).Name)
                thisDistrictYr = CType(de.Value, TELTANORSystem.Databases.GLDSYS.DISTRICT).YrNo

                Try
                    If thisDistrictYr = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear Then
                    End If
                Catch ex As System.Exception
                    'Do Nothing
                End Try
            Next
        Else
            ' Any security character other than "1" or "2" falls here: single-district mode based
            ' on the signed-on user's district.
            _MultiDist = False
            Dim sDistNo As String = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo
            Dim sDistName As String = Trim(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiName)

            tabSetup.Controls.Remove(tabSetup.TabPages("pageDistricts"))
        End If

    End Sub

    ''' <summary>
    ''' Builds the request record by position, so each field's width must match what the receiver
    ''' expects. The single-district layout is 30 for the title, 99 for district flags, 8 and 8 for
    ''' dates, 59 spaces, 8 zeros, 11 spaces and 2 for the column position, 225 characters in all.
    ''' The controls are read through frmReport.PRDAPY rather than Me.
    ''' </summary>
    Public Function GetData() As String

        Dim lsData As New System.Text.StringBuilder(2000)
        Dim sFromDate As String

        '-----------------------------------------------
        '* Selection Criteria
        '-----------------------------------------------

        With lsData
            ' The title is forced to exactly 30 characters by GetFixedLengthString with space
            ' fill, so longer titles do not shift the later fields.
            .Append(GetFixedLengthString(frmReport.PRDAPY.qtxtReptTitle.Text, 30, " "c, True))

            If _MultiDist Then
                .Append(UcDistricts1.DistString)
            Else
                .Append(GetDistString())
            End If
            ' The value 18991231 is sent as eight spaces. Any other result is sent as returned.
            ' The same value fills both 8-character date slots.
            sFromDate = getCCYYMMDDStringFromDate(frmReport.PRDAPY.qdatFromDate.Value, True)
            If sFromDate = "18991231" Then
                .Append(Space(8))
            Else
                .Append(sFromDate)
            End If
            If sFromDate = "18991231" Then
                .Append(Space(8))
            Else
                .Append(sFromDate)
            End If
            ' These fixed blank fields total 59 characters before the "00000000" slot, and each
            ' width is part of the record layout.
            .Append(Space(23))   'invoice
            .Append(Space(32))   'ckrq
            .Append(Space(2))    'type
            .Append(Space(1))    'rock 09-02-13
            .Append(Space(1))    'brock 09-02-13
            .Append("00000000")  'glgrp
            .Append(Space(8))    'grntlo
            .Append(Space(1))    'input customized fmts req
            .Append(Space(1))    'OutputOption: "P" screen, "F" file, "A" A/P interface
            .Append(Space(1))    'QSM secondary file generation option
            .Append(ZeroPad(_ColFieldPos, 2))
        End With

        Return lsData.ToString
    End Function

    ''' <summary>
    ''' Inserts "Y" into 98 "N"s, so the result is 99 characters long and every other flag stays
    ''' "N". For district 3, Insert at index 2 gives "NNY" followed by 96 "N"s. CInt throws on a
    ''' non-numeric district number. District 0, or anything above 99, is out of range for Insert
    ''' and throws.
    ''' </summary>
    Private Function GetDistString() As String
        'NEEDS TO BE CHANGED EVERY TIME YOU CHANGE frmDistrictDefault!!!!
        Dim sDefString As String

        sDefString = New String(Convert.ToChar("N"), 98)
        Return sDefString.Insert(CInt(TELTANORClass.UserDiNo) - 1, "Y")
    End Function

    ''' <summary>
    ''' Builds the outgoing message into msgSend. The 30-character program code comes first, then 8
    ''' spaces, district (2), site (4), year (2), the constant block, the 4-character data length
    ''' and the GetData record. Note that site comes before year. PadLeft only pads, so a longer
    ''' district, site or year shifts every later field. Being Shared, it reads its data through
    ''' frmReport.PRDAPY.
    ''' </summary>
    Public Shared Sub Send(ByRef msgSend As String)
        Dim id As String = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo.PadLeft(2, "0"c)
        Dim cyr As String = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear.PadLeft(2, "0"c)
        Dim csite As String = TELTANORSystem.TELTANORNetBase.TELTANORClass.UserSite.PadLeft(4, "0"c)

        Const PROGCODE As String = "PRDAPYST.!PJSCH.!PACT         "
        Const PASSWORD As String = "USERNAMEPASSWORDACCOUNT1PP"
        Dim RptData As String = frmReport.PRDAPY.GetData()
        Dim RptLen As String = GetFixedLengthString(RptData.Length, 4, "0"c, False)

        msgSend = PROGCODE & Space(8) & id & csite & cyr & PASSWORD & RptLen & RptData

    End Sub

    ''' <summary>
    ''' Clears the title and resets the date to the fiscal year start, then limits the picker to the
    ''' current fiscal year range.
    ''' </summary>
    Public Sub ClearField()

        qtxtReptTitle.Clear()

        Try
            qdatFromDate.ClearDate()
        Catch ex As System.Exception

        End Try
        Try
        Catch ex As System.Exception

        End Try
        'Clear Date Baggage
        qdatFromDate.Value = APPDateCurFY.fy_date_beg
        qdatFromDate.MinDate = APPDateCurFY.fy_date_beg
        qdatFromDate.MaxDate = APPDateCurFY.fy_date_end
    End Sub

    ''' <summary>
    ''' Accepts codes 48 to 57, the digits 0 to 9. Backspace (8) is re-allowed afterwards because
    ''' the first test has already marked it handled.
    ''' </summary>
    Private Sub NumericKeyPressCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
            e.Handled = True
        End If

        If Asc(e.KeyChar) = 8 Then
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' Digits and "." pass through unchanged. Any other key except backspace becomes Chr(0).
    ''' Nothing limits how many periods are typed.
    ''' </summary>
    Private Sub qtxtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If InStr(1, "0123456789.", e.KeyChar) <= 0 Then  'If not correct char then 
            If Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)
        Else
            e.KeyChar = UCase(e.KeyChar)
        End If

    End Sub

    ''' <summary>
    ''' Appends MMDDYYYY to whatever dateStr already holds. Month 7 becomes "07", day 14 stays "14",
    ''' and the year follows as Year.ToString, so years below 1000 produce fewer than four digits.
    ''' </summary>
    Private Shared Sub GetDate(ByVal myDate As Date, ByRef dateStr As String)

        If myDate.Month.ToString.Length < 2 Then
            dateStr = dateStr & "0" & myDate.Month.ToString
        Else
            dateStr = dateStr & myDate.Month.ToString
        End If

        If myDate.Day.ToString.Length < 2 Then
            dateStr = dateStr & "0" & myDate.Day.ToString
        Else
            dateStr = dateStr & myDate.Day.ToString
        End If

        dateStr = dateStr & myDate.Year.ToString

    End Sub
    ''' <summary>
    ''' Takes the first non-empty value of Resource, SubfundLoc and Program from objDistrict. If all
    ''' three are empty, _ColFieldPos becomes "" and GetData pads it to two characters.
    ''' </summary>
    Private Sub GetColFieldInfo()
        Dim ColFieldPos As String '* code added per VB6 5/23/2013

        ColFieldPos = objDistrict.Resource.ToString()  'GET FROM GLDSYS
        If ColFieldPos = "" Then ColFieldPos = objDistrict.SubfundLoc.ToString() 'GET FROM GLDSYS
        If ColFieldPos = "" Then ColFieldPos = objDistrict.Program.ToString()  'GET FROM GLDSYS
        If ColFieldPos = "" Then
        End If
        _ColFieldPos = ColFieldPos
    End Sub

    ''' <summary>
    ''' Copies every file of the selected profile, at root level and in each step directory, under a
    ''' new name, then registers the name in the profiles file.
    ''' </summary>
    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        Dim newName As String
        ' The default name begins with a timestamp. "hh" is the 12-hour clock, so it does not tell
        ' morning from evening.
        newName = InputBox("Enter the new Profile Name", "Copy current Profile", Now.ToString("yyMMddhhmmss") + "_ProfileName")
        ' Cleaning and truncation both happen before the duplicate check, so two inputs that
        ' reduce to the same 30 characters count as duplicates. Cancel returns "", which ends the
        ' copy.
        newName = CleanInput(newName)
        If newName.Length > 30 Then newName = newName.Substring(0, 30)
        If lstProfiles.Items.Contains(newName) Then
            MsgBox("Profile name already used, please try again with a new name", MsgBoxStyle.Exclamation, "Enter New Profile Name")
            Exit Sub
        End If
        If newName.Length = 0 Then Exit Sub
        ' Relies on a selected profile; Items(-1) throws. btnCopy is only enabled by DoLoad, which
        ' runs with a selection.
        Dim oldName As String = lstProfiles.Items(lstProfiles.SelectedIndex).ToString
        Dim dirs As New List(Of String) From {_RootDirectoryData}
        For Each stepName As Object In lstSteps.Items
            dirs.Add(_RootDirectoryData & stepName.ToString.ToLower & "/")
        Next
        For Each dirName As String In dirs
            ' "#" stands for the profile name. With old name "copy1" and new name "copy2",
            ' "#.desc" maps copy1.desc to copy2.desc and "jcl.#" maps jcl.copy1 to jcl.copy2. A
            ' file that cannot be read is skipped without a message; only write failures are
            ' reported.
            For Each pattern As String In New String() {"#.desc", "#.prereq", "#.rules", "#.parms", "#.jcl", "#.reset", "desc.#", "parms.#", "jcl.#"}
                Dim sfi As New PRDProcessServerCalls.ServerFileInfo With {.FileName = dirName & pattern.Replace("#", oldName)}
                If PRDProcessServerCalls.ServerFileRead(sfi) Then
                    sfi.FileName = dirName & pattern.Replace("#", newName)
                    If PRDProcessServerCalls.ServerFileWrite(sfi) = False Then MsgBox("Fail to copy to:" & sfi.FileName)
                    AddToStatus("btnCopy: Copied to:" + sfi.FileName)
                End If
            Next
        Next
        ' FileExtend appends rather than replacing the file. The "profile <name>" format matches
        ' what Load parses with IndexOf("profile") + 8.
        Dim sfiProfiles As New PRDProcessServerCalls.ServerFileInfo With {.FileName = _RootDirectoryData & "profiles", .FileExtend = True}
        sfiProfiles.FileLineAdd("profile " & newName)
        If PRDProcessServerCalls.ServerFileWrite(sfiProfiles) = False Then MsgBox("Fail to add profile to:" & sfiProfiles.FileName)
        lstProfiles.Items.Add(newName)
    End Sub
    ''' <summary>
    ''' Keeps only ASCII letters, digits and underscore. Any exception from Regex.Replace, including
    ''' a Nothing input, is caught and returns an empty string, which btnCopy treats as cancel.
    ''' </summary>
    Function CleanInput(strIn As [String]) As [String]
        ' Replace invalid characters with empty strings.
        Try
            Return System.Text.RegularExpressions.Regex.Replace(strIn, "[^a-zA-Z0-9_]", "")
            ' If we timeout when replacing invalid characters, 
            ' we should return Empty.
        Catch
            Return [String].Empty
        End Try
    End Function

    ''' <summary>
    ''' Lists the step's data directory on the server and rebuilds the profile list from the desc.*
    ''' files it finds.
    ''' </summary>
    Private Sub lstSteps_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstSteps.SelectedIndexChanged
        '   read all the files into the steps dir
        Static m_lststepindexchanged_currentindex As Integer = -1
        Dim LogInfo As New PRDProcessServerCalls.ServerFileInfo
        If m_lststepindexchanged_currentindex = Me.lstSteps.SelectedIndex Then
            Exit Sub
        Else
            m_lststepindexchanged_currentindex = Me.lstSteps.SelectedIndex
        End If
        Dim newFileName As String = "tmpfilelist" & Now.ToString("yyyyMMddhhmmss") & ".result"
        ' The step name and the result file name are joined without a separator. Step "APYEXTRACT"
        ' gives _RootDirectoryTemp & "apyextracttmpfilelist<stamp>.result".
        LogInfo.FileName = _RootDirectoryTemp & lstSteps.Items(lstSteps.SelectedIndex).ToString.ToLower & newFileName
        AddToStatus("lststeps:Getfiles - Look for files for FileSet:" + LogInfo.FileName)

        LogInfo.FileLineLength = 256
        LogInfo.ExecuteCommand = "ls -lh " & _RootDirectoryData & lstSteps.Items(lstSteps.SelectedIndex).ToString.ToLower
        AddToStatus("lststeps:Getfiles - ServerFileDoCMD ExecuteCommand:" + LogInfo.ExecuteCommand)
        btnRename.Enabled = False
        btnSave.Enabled = False
        btnCopy.Enabled = False
        btnLoad.Enabled = False

        'Clear ProfilesList
        lstProfiles.SelectedIndex = -1
        lstProfiles.Items.Clear()

        If PRDProcessServerCalls.ServerFileCMD2FileGetResult(LogInfo, True, False, True) Then
            AddToStatus("lststeps:Getfiles - ServerFileDoCMD ExecuteCommand:" + LogInfo.ExecuteCommand + "  GOOD")
            Dim line As String
            For Each line In LogInfo.FileLines
                ' " desc." with its leading space matches only names that start with "desc." in
                ' the ls -lh output. IndexOf("desc") finds the first "desc" anywhere in the line.
                ' For a line ending in " desc.copy1", the text 5 characters past that match is
                ' "copy1".
                If line.Contains(" desc.") Then
                    lstProfiles.Items.Add(line.Substring(line.IndexOf("desc") + 5))
                    AddToStatus("lststeps:Getfiles - Found file setup:" + line.Substring(line.IndexOf("desc") + 5))
                End If
            Next
            ' DoEvents lets the list repaint before the selection below starts DoLoad's server
            ' reads.
            Application.DoEvents()
            If lstProfiles.Items.Count > 0 Then
                lstProfiles.SelectedIndex = 0
            End If
        Else
            AddToStatus("lststeps:Getfiles - ServerFileDoCMD ExecuteCommand:" + LogInfo.ExecuteCommand + "  ERROR")
        End If
    End Sub

    ''' <summary>
    ''' The Static index makes repeat events for the same row harmless. Index -1, raised when the
    ''' list is cleared, is recorded but never loads.
    ''' </summary>
    Private Sub lstProfiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstProfiles.SelectedIndexChanged
        Static m_lstprofilesindexchanged_currentindex As Integer = -1
        If m_lstprofilesindexchanged_currentindex = Me.lstProfiles.SelectedIndex Then
            Exit Sub
        Else
            m_lstprofilesindexchanged_currentindex = Me.lstProfiles.SelectedIndex
            If Me.lstProfiles.SelectedIndex > -1 Then DoLoad()
        End If
    End Sub
    ''' <summary>
    ''' Asks the server to expand the $ variable path. On success the expanded value is returned
    ''' with trailing blanks trimmed. On failure it shows a critical message and returns an empty
    ''' string, which the caller still uses.
    ''' </summary>
    Private Function TranslateDirectory(dirIn As String) As String
        Dim DirInfo As New PRDProcessServerCalls.ServerFileInfo
        DirInfo.FileName = dirIn
        AddToStatus("TranslateDirectory: Load step profile name:" + DirInfo.FileName + " Before translate")
        If PRDProcessServerCalls.ServerFileTranslateName(DirInfo) Then
            AddToStatus("TranslateDirectory: Load profile desc  name:" + DirInfo.FileName + " After good translate:" + DirInfo.ProcessReturnValue)
            Return DirInfo.ProcessReturnValue.TrimEnd()
        Else
            AddToStatus("TranslateDirectory: Load profile desc  name:" + DirInfo.FileName + " After BAD translate:" + DirInfo.ProcessReturnValue)
            MsgBox("Error and exiting - Unable to resolve directory name (translate)  before:" + DirInfo.FileName + "  after:" + DirInfo.ProcessReturnValue, MsgBoxStyle.Critical, "Translate file directory")
            Return ""
        End If
    End Function
    ''' <summary>
    ''' The Static flag blocks a second DoLoad while one is running, for example through DoEvents.
    ''' Precondition: lstProfiles has a selection, because every file name is built from
    ''' Items(SelectedIndex), which throws on -1.
    ''' </summary>
    Private Sub DoLoad()
        Static m_inProgress As Boolean = False
        If m_inProgress = True Then Exit Sub
        m_inProgress = True
        btnRename.Enabled = False
        btnSave.Enabled = False
        btnCopy.Enabled = True
        btnLoad.Enabled = True

        ' Controls stay locked while the files load and are unlocked further down. Each failed
        ' load only shows a message, and loading continues with the next file.
        LockUnlockControls(Me, True, True)

        ' Profile-level files come from the data root. Step-level files below come from the data
        ' root plus the lowercased step name.
        fmProfileDesc.RootDirectory = _RootDirectoryData
        fmProfileDesc.FileName = "/" + lstProfiles.Items(lstProfiles.SelectedIndex).ToString & ".desc"
        If fmProfileDesc.LoadFile = False Then
            MsgBox("Fail to load profile Desc:" & fmProfileDesc.FileName)
        End If
        fmProfileRules.RootDirectory = _RootDirectoryData
        fmProfileRules.FileName = "/" + lstProfiles.Items(lstProfiles.SelectedIndex).ToString & ".rules"
        If fmProfileRules.LoadFile = False Then
            MsgBox("Fail to load profile rules:" & fmProfileRules.FileName)
        End If
        fmProfileParms.RootDirectory = _RootDirectoryData
        fmProfileParms.FileName = "/" + lstProfiles.Items(lstProfiles.SelectedIndex).ToString & ".parms"
        If fmProfileParms.LoadFile = False Then
            MsgBox("Fail to load profile Parms:" & fmProfileParms.FileName)
        End If
        '   TAB STEPS
        If Me.lstSteps.Items.Count > 0 And Me.lstSteps.SelectedIndex > -1 Then
            fmStepsDesc.RootDirectory = _RootDirectoryData + lstSteps.Items(lstSteps.SelectedIndex).ToString.ToLower
            fmStepsDesc.FileName = "/" + lstProfiles.Items(lstProfiles.SelectedIndex).ToString & ".desc"
            If fmStepsDesc.LoadFile = False Then
                MsgBox("Fail to load desc:" & fmStepsDesc.FileName)
            End If
            fmStepsPrereq.RootDirectory = _RootDirectoryData + lstSteps.Items(lstSteps.SelectedIndex).ToString.ToLower
            fmStepsPrereq.FileName = "/" + lstProfiles.Items(lstProfiles.SelectedIndex).ToString & ".prereq"
            If fmStepsPrereq.LoadFile = False Then
                MsgBox("Fail to load Prereq:" & fmStepsPrereq.FileName)
            End If
            fmStepsRules.RootDirectory = _RootDirectoryData + lstSteps.Items(lstSteps.SelectedIndex).ToString.ToLower
            fmStepsRules.FileName = "/" + lstProfiles.Items(lstProfiles.SelectedIndex).ToString & ".rules"
            If fmStepsRules.LoadFile = False Then
                MsgBox("Fail to load rules:" & fmStepsRules.FileName)
            End If
            fmStepsParms.RootDirectory = _RootDirectoryData + lstSteps.Items(lstSteps.SelectedIndex).ToString.ToLower
            fmStepsParms.FileName = "/" + lstProfiles.Items(lstProfiles.SelectedIndex).ToString & ".parms"
            If fmStepsParms.LoadFile = False Then
                MsgBox("Fail to load parms:" & fmStepsParms.FileName)
            End If
            fmStepsJCL.RootDirectory = _RootDirectoryData + lstSteps.Items(lstSteps.SelectedIndex).ToString.ToLower
            fmStepsJCL.FileName = "/" + lstProfiles.Items(lstProfiles.SelectedIndex).ToString & ".jcl"
            If fmStepsJCL.LoadFile = False Then
                MsgBox("Fail to load fmStepsJCL:" & fmStepsJCL.FileName)
            End If
            fmStepsReset.RootDirectory = _RootDirectoryData + lstSteps.Items(lstSteps.SelectedIndex).ToString.ToLower
            fmStepsReset.FileName = "/" + lstProfiles.Items(lstProfiles.SelectedIndex).ToString & ".reset"
            If fmStepsReset.LoadFile = False Then
                MsgBox("Fail to load fmStepsReset:" & fmStepsReset.FileName)
            End If

            ' The launch, stdlist, debug and log editors share the step's temp directory, so the
            ' files btnLaunch writes and deletes are the ones the result buttons load.
            fmJCLLaunch.RootDirectory = _RootDirectoryTemp + lstSteps.Items(lstSteps.SelectedIndex).ToString.ToLower
            fmSTDLIST.RootDirectory = fmJCLLaunch.RootDirectory
            fmDebug.RootDirectory = fmJCLLaunch.RootDirectory
            fmLog.RootDirectory = fmJCLLaunch.RootDirectory

            fmParms.RootDirectory = _RootDirectoryData + lstSteps.Items(lstSteps.SelectedIndex).ToString.ToLower
            fmParms.FileName = "/parms." + lstProfiles.Items(lstProfiles.SelectedIndex).ToString
            If fmParms.LoadFile = False Then
                MsgBox("Fail to load parms:" & fmParms.FileName)
            End If

            fmJCLOriginal.RootDirectory = _RootDirectoryData + lstSteps.Items(lstSteps.SelectedIndex).ToString.ToLower
            fmJCLOriginal.FileName = "/jcl." + lstProfiles.Items(lstProfiles.SelectedIndex).ToString
            If fmJCLOriginal.LoadFile = False Then
                MsgBox("Fail to load jcl original:" & fmJCLOriginal.FileName)
            End If
        End If
        LockUnlockControls(Me, False, True)
        ' Save is switched off after the loads, so it is enabled only by TextDirty from later
        ' edits.
        btnSave.Enabled = False
        ' Matching is case-insensitive. For a template, the three editors become read-only and
        ' Rename stays disabled, while Copy and Load keep the True set at the top, so a template
        ' can still be copied.
        If lstProfiles.Items(lstProfiles.SelectedIndex).ToString.ToLower.Contains("template") = False Then
            btnRename.Enabled = True
            btnCopy.Enabled = True
            btnLoad.Enabled = True
            fmStepsDesc.CanModifyText = True
            fmStepsRules.CanModifyText = True
            fmJCLOriginal.CanModifyText = True
        Else
            fmStepsDesc.CanModifyText = False
            fmStepsRules.CanModifyText = False
            fmJCLOriginal.CanModifyText = False
        End If
        m_inProgress = False
        ' The grid always gets the same two rows, whichever profile is loaded.
        dgvSteps.Rows.Clear()
        dgvSteps.Rows.Add("APYEXTRACT")
        dgvSteps.Rows.Add("APYPRINT")

    End Sub
    ''' <summary>
    ''' Saves only the editors that report changes: step description, original JCL and step rules.
    ''' The Static flag blocks a second click while saving.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Static m_inProgress As Boolean = False
        If m_inProgress = True Then Exit Sub
        m_inProgress = True
        LockUnlockControls(Me, True, True)
        'Save profile structure
        'Save Profile description
        If fmStepsDesc.Dirty = True Then
            If fmStepsDesc.SaveFile() = False Then
                MsgBox("Fail to load desc:" & fmStepsDesc.FileName)
            End If
        End If
        'Save JCL original
        If fmJCLOriginal.Dirty = True Then
            If fmJCLOriginal.SaveFile() = False Then
                MsgBox("Fail to load JCL Original:" & fmJCLOriginal.FileName)
            End If
        End If
        'Save Rules
        If fmStepsRules.Dirty = True Then
            If fmStepsRules.SaveFile() = False Then
                MsgBox("Fail to load Rules:" & fmStepsRules.FileName)
            End If
        End If
        ' SaveFile clears each editor's Dirty once it is saved; an editor whose save failed stays dirty.
        LockUnlockControls(Me, False, True)
        m_inProgress = False
    End Sub
    ''' <summary>
    ''' Any edit in the three editable files enables Save.
    ''' </summary>
    Private Sub fileMaint_TextChanged(sender As Object) _
    Handles fmJCLOriginal.TextDirty, fmStepsDesc.TextDirty, fmStepsRules.TextDirty
        btnSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Reads the .tmp, .log, .std and .debug files named after _sfi_APY_JOB_JCL.FileName. Only the
    ''' stdlist read goes into a field; the other reads are kept in locals. The stdlist path is
    ''' built from the JobNumber found in the .std file, and it is only translated and read when
    ''' JobNumber is not Nothing.
    ''' </summary>
    Private Sub Get_Job_Results()
        'Get base packages from JCL file
        Dim sfi_APY_TEMP As New PRDProcessServerCalls.ServerFileInfo With {.FileName = (_sfi_APY_JOB_JCL.FileName + ".tmp")}
        If PRDProcessServerCalls.ServerFileRead(sfi_APY_TEMP) Then
        End If
        'gather jcl.log info
        Dim sfi_APY_LOG As New PRDProcessServerCalls.ServerFileInfo With {.FileName = (_sfi_APY_JOB_JCL.FileName + ".log")}
        If PRDProcessServerCalls.ServerFileRead(sfi_APY_LOG) Then
        End If
        'gather get jobnum from jcl.stdlst
        Dim sfi_STDLST As New PRDProcessServerCalls.ServerFileInfo With {.FileName = (_sfi_APY_JOB_JCL.FileName + ".std")}
        If PRDProcessServerCalls.ServerFileRead(sfi_STDLST) Then
            If Not sfi_STDLST.JobNumber Is Nothing Then
                'gather jobnum stdlist
                _sfi_APY_JOB_STDLIST.FileName = "$TELTANOR_DATA/jobsched/stdlists/stdlist." + sfi_STDLST.JobNumber
                If PRDProcessServerCalls.ServerFileTranslateName(_sfi_APY_JOB_STDLIST) Then
                    _sfi_APY_JOB_STDLIST.FileName = _sfi_APY_JOB_STDLIST.ProcessReturnValue
                    If PRDProcessServerCalls.ServerFileRead(_sfi_APY_JOB_STDLIST) Then
                    End If
                End If
            End If
        End If

        Dim sfi_DEBUG As New PRDProcessServerCalls.ServerFileInfo With {.FileName = (_sfi_APY_JOB_JCL.FileName + ".debug")}
        If PRDProcessServerCalls.ServerFileRead(sfi_DEBUG) Then
        End If
    End Sub
    ''' <summary>
    ''' Expects btnUpdateJCL to have run first: it sets the launch file name and enables this
    ''' button. If saving the JCL fails, nothing is deleted or launched.
    ''' </summary>
    Private Sub btnLaunch_Click(sender As Object, e As EventArgs) Handles btnLaunch.Click
        '* Use _sfi_APY_JOB_JCL from within the JCL section to write the .jcl and .prm for execution
        '* Changes to jcl subroutine for execution:
        ' move COMMON.BASE.PREFIX (prefix) to "RCL.DLBASE.BK.PRECANON." & Mid$(sfiJCL.FileName, 1, InStr(1, sfiJCL.FileName, "."))
        'JOBNAME/CLASS/CHECKPOINTINTERVALSECONDS/PRIORITY/IONODE
        'For XPUT 100612
        If Not fmJCLLaunch.SaveFile Then
            MsgBox("Fail to save JCL:" & fmJCLLaunch.FileName)
            Exit Sub
        End If
        'Remove files unless we don't want to - they are deleted before a new execute.
        fmSTDLIST.FileName = fmJCLLaunch.FileName.TrimEnd.Replace(".jcl", ".std")
        ' The path is joined by plain concatenation with no separator added here.
        ' btnCheckFileExists tests this path.
        _sfi_APY_JOB_STDLIST.FileName = fmSTDLIST.RootDirectory & fmSTDLIST.FileName
        fmSTDLIST.DeleteFile()
        fmDebug.FileName = fmJCLLaunch.FileName.TrimEnd.Replace(".jcl", ".debug")
        fmDebug.DeleteFile()
        fmLog.FileName = fmJCLLaunch.FileName.TrimEnd.Replace(".jcl", ".log")
        fmLog.DeleteFile()

        '* Launch JCL
        fmJCLLaunch.SetExecuteSettings("Title from GUI launch of:?", "qssopr", "qssopr", 8, 1, "", False, "", "", "")
        fmJCLLaunch.FileNameSTDLIST = fmJCLLaunch.FileName.TrimEnd.Replace(".jcl", ".std")
        fmJCLLaunch.ExecuteServerJob()
        ' Shows the lines the execute call left in fmJCLLaunch.FileLines in the result editor.
        fmLaunchResult.FileLines = fmJCLLaunch.FileLines
        fmLaunchResult.LoadLines()
    End Sub

    ''' <summary>
    ''' A new timestamped file name is used for each click. The command appends the sj output to
    ''' that file, and CMD2FileGetResult reads it back into the editor. Requires a selected step,
    ''' because Items(-1) throws.
    ''' </summary>
    Private Sub btnShowjob_Click(sender As Object, e As EventArgs) Handles btnShowjob.Click
        Dim newFileName As String = "tmpfilelist" & Now.ToString("yyyyMMddhhmmss") & ".result"
        fmShowjob.RootDirectory = _RootDirectoryTemp + lstSteps.Items(lstSteps.SelectedIndex).ToString.ToLower
        fmShowjob.FileName = newFileName
        fmShowjob.ExecuteCommand = "sj >> " & fmShowjob.RootDirectory & fmShowjob.FileName
        fmShowjob.CMD2FileGetResult()
    End Sub

    ''' <summary>
    ''' Only meaningful after btnLaunch has set the stdlist path. When the file exists, the three
    ''' result editors are reloaded from the launch directory.
    ''' </summary>
    Private Sub btnCheckFileExists_Click(sender As Object, e As EventArgs) Handles btnCheckFileExists.Click
        If PRDProcessServerCalls.ServerFileCheckFileExists(_sfi_APY_JOB_STDLIST) Then
            MsgBox("CheckFileExists returned status:" + _sfi_APY_JOB_STDLIST.ProcessReturnStatus)
            fmSTDLIST.LoadFile()
            fmDebug.LoadFile()
            fmLog.LoadFile()
        End If
    End Sub

    ''' <summary>
    ''' Each click makes a fresh timestamped launch name, so the .std, .log and .debug names derived
    ''' in btnLaunch are new as well.
    ''' </summary>
    Private Sub btnUpdateJCL_Click(sender As Object, e As EventArgs) Handles btnUpdateJCL.Click
        'Populate the LAUNCH version based on the ORIGINAL version
        fmJCLLaunch.FileName = "tmpname" + Now.ToString("yyyyMMddhhmmss") + ".jcl"
        'clear the JCL view
        fmJCLLaunch.FileLines.Clear()
        'Copy the ORIGINAL values for each record in the base records
        fmJCLLaunch.FileLines = New ArrayList(fmJCLOriginal.FileLines)
        'Search for $KEY_STRING values and replace with variable content
        fmJCLLaunch.ReplaceParm("$PP_PARMS", "parms." & lstProfiles.Items(lstProfiles.SelectedIndex).ToString)
        ' The profile's "parms.<name>" file, the global file name and the title from the Main tab
        ' are substituted for their placeholders.
        fmJCLLaunch.ReplaceParm("$PP_GLOBAL", "apy.global")
        fmJCLLaunch.ReplaceParm("$PROCESSCOMMENT", qtxtReptTitle.Text)
        'make sure we are using the right shell
        'Code reminder - the ReplaceParm above must load the verb into the first line to be displayed in the Textbox but it is
        '   NOT saved to the .jcl file.  You must do another LoadLine after the final insert, change to .FileLines view better???
        fmJCLLaunch.InsertLine("echo pwd", "#!/bin/sh")
        fmJCLLaunch.InsertLine("pwd", "#!/bin/sh")
        'populate string and add to rec structure
        'add redirect log if requested
        If chkRedirectLog.Checked Then
            ' In the shell, exec 1> sends the rest of the script's standard output to the .log
            ' file. exec 2> does the same for errors into .debug. These are the names that
            ' btnLaunch deletes and that fmLog and fmDebug read.
            fmJCLLaunch.InsertLine("exec 1>" & fmJCLLaunch.RootDirectory & fmJCLLaunch.FileName.TrimEnd.Replace(".jcl", ".log"), "#!/bin/sh")
        End If
        'add redirect debug if requested
        If chkRedirectDebug.Checked Then
            fmJCLLaunch.InsertLine("exec 2>" & fmJCLLaunch.RootDirectory & fmJCLLaunch.FileName.TrimEnd.Replace(".jcl", ".debug"), "#!/bin/sh")
        End If
        'Place the newly updated text into view
        fmJCLLaunch.LoadLines()
        'enable button
        btnLaunch.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows fixed help text in a message box and reads no state.
    ''' </summary>
    Private Sub btnHowTo_Click(sender As Object, e As EventArgs) Handles btnHowTo.Click
        Dim buf As String = ""
        buf += "This is the latest help info" + vbNewLine
        buf += "- Once loaded it automatically selects the Process of APY" + vbNewLine
        buf += "- Under the APY Steps screen it automatically loads the first Process Step and for That step the first Profile which in this case is copy1" + vbNewLine
        buf += "- Production process files are stored in /var/opt/teltanor/data/opr/prdprocbret/PRDAPY.  Each process has it's own directory under prdprocbret/PRDAPY" + vbNewLine
        buf += "- There are several file types for each Profile.  desc=description of Profile. jcl,parms,rules.  There is also a general district(list) file and a Global(var) file." + vbNewLine
        buf += "- Profiles have a Template which can't be changed.  Profiles can be copied or renamed" + vbNewLine
        buf += "- Profiles can be copied or renamed" + vbNewLine + vbNewLine
        buf += "- Tabs Steps=Steps in the Process and each Step can have multiple Profiles" + vbNewLine
        buf += "- Tabs Log = run log for current session" + vbNewLine
        buf += "- Tabs Rules = Profile rule set" + vbNewLine
        buf += "- Tabs Global = global variable file" + vbNewLine
        buf += "- Tabs setup job = tabs used to run that step" + vbNewLine + vbNewLine
        buf += "- Setup tab - Main=main user parm screen" + vbNewLine
        buf += "- Setup tab - districts=district selection driven by the district list file" + vbNewLine
        buf += "- Setup tab - launch job = update jcl from current parms and launch the job" + vbNewLine
        buf += "- Setup tab - job: parms = parms used to build jcl" + vbNewLine
        buf += "- Setup tab - job: JCL/SCRIPT = original JCL script" + vbNewLine
        buf += "- Setup tab - job: $stdlist = $stdlist from the job after done" + vbNewLine
        buf += "- Setup tab - job: debug = debug log from job just run" + vbNewLine
        buf += "- Setup tab - job: error = error log from job just run" + vbNewLine + vbNewLine
        buf += "- Setup tab - showjob= just a show current job screen" + vbNewLine + vbNewLine
        MsgBox(buf, MsgBoxStyle.Information, "Latest Help Doc")
    End Sub

    Private Sub dgvSteps_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSteps.CellContentClick
        Dim senderGrid = DirectCast(sender, DataGridView)
        ' RowIndex is -1 for header clicks, so only clicks on a button column in a data row pass
        ' this test.
        If TypeOf senderGrid.Columns(e.ColumnIndex) Is DataGridViewButtonColumn AndAlso _
            e.RowIndex >= 0 Then
        End If
    End Sub
End Class
