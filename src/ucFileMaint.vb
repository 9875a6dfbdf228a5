Option Strict On
Option Explicit On
Public Class ucFileMaint

    ''' <summary>
    ''' NET and PRDProcess usercontrol to load/edit/save PRDProcess files
    ''' </summary>



    ''' <summary>
    ''' sets root directory or home directory to search for file name if the files are not fully 
    ''' qualified by name
    ''' </summary>
    Public Property RootDirectory() As String
        Get
            Return _RootDirectory
        End Get
        Set(ByVal Value As String)
            ' Value is read before anything else, so Nothing is not accepted. An empty string
            ' skips the slash and translate steps.
            If Value.Length > 0 Then
                ' The trailing slash lets RootDirectory & FileName join with exactly one
                ' separator. For example, "/home/op" becomes "/home/op/".
                If Value.Substring(Value.Length - 1) <> "/" Then
                    Value = Value & "/"
                End If
                Dim Sfi As New PRDProcessServerCalls.ServerFileInfo
                Sfi.FileName = Value
                If PRDProcessServerCalls.ServerFileTranslateName(Sfi) = True Then
                    ' The translated name comes back padded to the record width.
                    _RootDirectory = Sfi.ProcessReturnValue.TrimEnd

                    RaiseEvent myAddStatus(Me, "ucfilemaint SetRootDirectory:" & Sfi.FileName & " After good translate")

                Else
                    RaiseEvent myAddStatus(Me, "ucfilemaint SetRootDirectory:" & Sfi.FileName & " After BAD translate")


                    _RootDirectory = ""
                End If
            Else
                _RootDirectory = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' sets the filename for processing
    ''' if the file name is only partially qualified then the entire
    ''' name will be used or the root directory can be set and a 
    ''' directory can be appended to the filename
    ''' just pass the filename or the relative directory name that is appended to the root dir
    ''' "file30" or "OPEN/data/file30
    ''' for directory names do not use a trailing "/" or leading "/"
    ''' </summary>
    ''' <value>
    ''' Value is the filename to be set
    ''' </value>
    ''' <returns>
    ''' the filename which was set prior
    ''' </returns>
    Public Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal Value As String)
            ' A non-empty name needs a root to be built on. The property is left unchanged when
            ' the root is empty.
            If _RootDirectory.Length = 0 And Value.Length > 0 Then
                MsgBox("RootDirectory must be set before setting file name.", MsgBoxStyle.Critical, "Set file name error")
                Exit Property
            End If
            If Value.Length > 0 Then
                ' Only one leading slash is removed, so the root's trailing slash is not doubled.
                ' For example, root "/home/op/" and "/data/file30" give "/home/op/data/file30".
                If Value.Substring(0, 1) = "/" Then
                    Value = Value.Substring(1)
                End If
                _FileName = Value
                ' The full server path is built from RootDirectory as it is at this moment.
                ' Changing RootDirectory later does not rebuild it, so set the root first and the
                ' name afterwards.
                _sfi.FileName = RootDirectory & _FileName
                lblFileName.Text = "File: " & RootDirectory & _FileName
            Else
                _FileName = ""
            End If
        End Set
    End Property


    ''' <summary>
    ''' Directs standard list output to a file
    ''' </summary>
    ''' <value>
    ''' Value is the filename to be set
    ''' </value>
    ''' <returns>
    ''' the filename which was set prior
    ''' </returns>
    Public Property FileNameSTDLIST() As String
        Get
            Return _FileNameSTDLIST
        End Get
        Set(ByVal Value As String)
            If _RootDirectory.Length = 0 And Value.Length > 0 Then
                MsgBox("RootDirectory must be set before setting file name.", MsgBoxStyle.Critical, "Set file name error")
                Exit Property
            End If
            If Value.Length > 0 Then
                If Value.Substring(0, 1) = "/" Then
                    Value = Value.Substring(1)
                End If
                _FileNameSTDLIST = Value
                ' The same rule as FileName applies: the path is built from the root as it is when
                ' this is set.
                _sfi.FileNameSTDLIST = RootDirectory & _FileNameSTDLIST
            Else
                _FileNameSTDLIST = ""
            End If
        End Set
    End Property

    ''' <summary>
    ''' ExecuteCommand property is used to pass Execute command parameters to the file name specified by the .filename property
    ''' those commands take effect when a ExecuteServerJob is called.
    ''' 
    ''' set ExecuteCommand to prdxeq or prdxqt to execute the .filename
    ''' set a terminal name in ExecuteCommand to execute in a window terminal
    ''' </summary>
    ''' <value>
    ''' Value is the command to be set
    ''' </value>
    ''' <returns>
    ''' the command which was set prior
    ''' </returns>
    Public Property ExecuteCommand() As String
        Get
            ' This reads and writes _sfi directly. SetExecuteSettings and ExecuteServerJob
            ' overwrite the same field.
            Return _sfi.ExecuteCommand
        End Get
        Set(ByVal Value As String)
            _sfi.ExecuteCommand = Value
        End Set
    End Property

    ''' <summary>
    ''' Enables/Disables textbox from editing via user interface
    ''' </summary>
    Public Property CanModifyText() As Boolean
        Get
            Return Not txtFile.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' This blocks only user edits. Contents, LoadLines, LoadFile and CMD2FileGetResult
            ' still replace the text.
            txtFile.ReadOnly = Not Value
        End Set
    End Property

    ''' <summary>
    ''' Lines of the file as read from or written to the server
    ''' </summary>
    Public Property FileLines() As ArrayList
        Get
            Return _sfi.FileLines
        End Get
        Set(ByVal Value As ArrayList)
            _sfi.FileLines = Value
        End Set
    End Property

    ''' <summary>
    ''' Load the text lines in "FileLines" to the showing text box
    ''' </summary>
    Public Function LoadLines() As Boolean

        RaiseEvent myAddStatus(Me, "LoadLines")

        txtFile.Text = ""
        _Dirty = False

        Dim myline As String

        For Each myline In _sfi.FileLines
            'clean out any CR in line because we wll be setting them in the load
            myline = myline.TrimEnd()
            If myline.Contains(ControlChars.CrLf) Then
            End If
            If myline.Contains(ControlChars.Cr) Then
            End If
            If myline.Contains(ControlChars.Lf) Then
            End If
            If myline.Contains(ControlChars.NewLine) Then
            End If


            ' The separator goes only between lines, so the text never ends with a line break. For
            ' example, three lines give two CrLf pairs.
            If txtFile.Text.Length > 0 Then
                txtFile.Text &= ControlChars.CrLf
            End If
            txtFile.Text &= myline
        Next

        ' Each assignment to txtFile.Text above raises TextChanged, which sets _Dirty to True.
        ' This reset has to come after the loop so that freshly loaded text counts as clean.
        _Dirty = False
        Return True

    End Function


    ''' <summary>
    ''' set or get the text contents set by the user.
    ''' Get: To know if text was changed from last file read/save
    ''' </summary>
    ''' <value>string to be set</value>
    ''' <returns>string Text in box</returns>
    Public Property Contents() As String
        Get
            Return txtFile.Text
        End Get
        Set(ByVal Value As String)
            ' Setting text here raises TextChanged, so Dirty becomes True.
            txtFile.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Dirty property is set to true when the text is changed in text box
    ''' Dirty property is set to false when a file is loaded or saved
    ''' </summary>
    ''' <value>true/false</value>
    ''' <returns>True=changed since last load. False=text matches last load.</returns>
    Public Property Dirty() As Boolean
        Get
            Return _Dirty
        End Get
        Set(ByVal Value As Boolean)
            _Dirty = Value
        End Set
    End Property

    ''' <summary>
    ''' InsertLine places a line into the text at a location of start
    ''' </summary>
    ''' <param name="line">Text line to insert</param>
    Public Sub InsertLine(ByVal line As String, ByVal spot As String)
        _sfi.InsertLine(line, spot)
    End Sub

    ''' <summary>
    ''' looks for lines containing parmname and substitutes value for parmname
    ''' </summary>
    Public Sub ReplaceParm(ByVal parmname As String, ByVal value As String)

        Dim iCtr As Integer
        ' Every occurrence in each line is replaced. Only FileLines changes, so call LoadLines to
        ' show the result. An empty parmname makes String.Replace throw ArgumentException.
        For iCtr = 0 To _sfi.FileLines.Count - 1
            If _sfi.FileLines(iCtr).ToString.Contains(parmname) Then
                _sfi.FileLines(iCtr) = _sfi.FileLines(iCtr).ToString.Replace(parmname, value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills _sfi with the execute settings used by the next ExecuteServerJob or CMD2FileGetResult.
    ''' Omitted arguments fall back to the defaults shown.
    ''' </summary>
    Public Sub SetExecuteSettings(Optional ByVal EX_Title As String = "title not set", Optional ByVal EX_APPUser As String = "qssmgr", Optional ByVal EX_AsUser As String = "qssopr", Optional ByVal EX_Nice As Integer = 8, Optional ByVal EX_StartPri As Integer = 1, Optional ByVal EX_DateTime As String = "", Optional ByVal EX_Verbose As Boolean = False, Optional ByVal EX_QueueName As String = "", Optional ByVal EX_CMD As String = "", Optional ByVal EX_CMDVal As String = "")

        _sfi.ExecuteAppUser = EX_APPUser
        _sfi.ExecuteExeAsUser = EX_AsUser
        _sfi.ExecuteNice = EX_Nice
        _sfi.ExecuteStartPriority = EX_StartPri
        _sfi.ExecuteTitle = EX_Title
        _sfi.ExecuteVerbose = EX_Verbose
        _sfi.ExecuteQueueName = EX_QueueName
        _sfi.ExecuteCommand = EX_CMD
        _sfi.ExecuteCommandValue = EX_CMDVal

        _sfi.ExecuteDateTime = EX_DateTime

    End Sub

    ''' <summary>
    ''' Loads file into txtFile text box from filename
    ''' </summary>
    ''' <returns>true = loaded.  False=load not performed</returns>
    ''' <remarks>
    ''' Data is loaded into text box one line at a time.
    ''' Lines are concatenated, meaning that there wont be a new line after the last
    ''' </remarks>
    Public Function LoadFile() As Boolean

        ' Exit Function returns False, the same result as a failed read.
        If Me.FileName = "" Then
            MsgBox("File name must be set to load file")
            Exit Function
        End If
        RaiseEvent myAddStatus(Me, "Loadfile name:" & _sfi.FileName)

        Dim myline As String

        txtFile.Text = ""
        _Dirty = False

        If PRDProcessServerCalls.ServerFileRead(_sfi) = True Then
            RaiseEvent myAddStatus(Me, "Load profile desc lines:" & _sfi.FileLines.Count)


            For Each myline In _sfi.FileLines

                'clean out any CR in line because we wll be setting them in the load
                myline = myline.TrimEnd
                If myline.Contains(ControlChars.CrLf) Then
                End If
                If myline.Contains(ControlChars.Cr) Then
                End If
                If myline.Contains(ControlChars.Lf) Then
                End If
                If myline.Contains(ControlChars.NewLine) Then
                End If

                If txtFile.Text.Length > 0 Then
                    txtFile.Text = txtFile.Text & ControlChars.CrLf
                End If
                txtFile.Text = txtFile.Text & myline
            Next


            ' This must follow the loop, because filling the text box raises TextChanged and marks
            ' the text dirty.
            _Dirty = False

            ' A failed info read does not fail the load. It only leaves Show File Info disabled.
            If PRDProcessServerCalls.ServerReadFileInfo(_sfi) = True Then
                btnShowInfo.Enabled = True
            End If
            btnUndo.Enabled = True


            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Saves file from txtFile text box into filename
    ''' </summary>
    ''' <returns> true = saved. False = save not performed</returns>
    Public Function SaveFile() As Boolean
        If Me.FileName = "" Then
            MsgBox("File name must be set to save")
            Exit Function
        End If

        RaiseEvent myAddStatus(Me, "Savefile name:" & _sfi.FileName)

        _sfi.FileLines = New ArrayList
        ' Lines are saved exactly as they appear in the box, without the trailing trim used when
        ' loading. The old FileLines list is replaced, not added to.
        Dim strLines() As String = txtFile.Lines
        Dim iCtr As Integer
        For iCtr = 0 To strLines.Length - 1
            _sfi.FileLineAdd(strLines(iCtr).ToString)
        Next

        If PRDProcessServerCalls.ServerFileWrite(_sfi) = True Then
            RaiseEvent myAddStatus(Me, "Savefile lines:" & _sfi.FileLines.Count)
            _Dirty = False
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Deletes filenames file
    ''' </summary>
    ''' <returns>true = delete worked, false = delete not successful</returns>
    Public Function DeleteFile() As Boolean

        If Me.FileName = "" Then
            MsgBox("File name must be set to delete")
            Exit Function
        End If

        RaiseEvent myAddStatus(Me, "Deletefile name:" & _sfi.FileName)

        If PRDProcessServerCalls.ServerFileDelete(_sfi) = True Then
            RaiseEvent myAddStatus(Me, "Deletefile:" & _sfi.FileName & " deleted.")
            Return True
        Else
            RaiseEvent myAddStatus(Me, "Deletefile:" & _sfi.FileName & " Not found to delete.")
            Return False
        End If
    End Function

    ''' <summary>
    ''' tells the host systen to execute a filename as a server job
    ''' versus a CMD2FileGetResult which runs the command and capture errors
    ''' with .Executecommand property
    ''' </summary>
    ''' <returns>true if file was passed to host system</returns>
    Public Function ExecuteServerJob() As Boolean
        Dim iOk As Boolean

        If Me.FileName = "" Then
            MsgBox("File name must be set to ExecuteCommand")
            Exit Function
        End If

        RaiseEvent myAddStatus(Me, "ExecuteCommand name:" & _sfi.FileName)

        ' Clearing ExecuteCommand makes the server run the file itself. It also wipes any command
        ' set through ExecuteCommand or SetExecuteSettings, so a later CMD2FileGetResult stops at
        ' its "ExecuteCommand must be set" check until the command is set again.
        _sfi.ExecuteCommand = ""
        iOk =
            PRDProcessServerCalls.ServerFileExecuteServerJob(_sfi, _sfi.ExecuteVerbose, "", "", "", "", "", "", "")

        If iOk = True Then
            RaiseEvent myAddStatus(Me, "ExecuteCommand:" & _sfi.FileName & " done.")
            Return True
        Else
            RaiseEvent myAddStatus(Me, "ExecuteCommand:" & _sfi.FileName & " fail?")
            Return False
        End If

    End Function


    ''' <summary>
    ''' Function to set some extra execution parameters into the processrequest
    ''' Used with CMD2FileGetResult this will execute the .executecommand and pass back the command in 
    ''' .filename
    ''' </summary>
    ''' <param name="EX_Title">Name of the temporary vt100 window if you want one.
    ''' default is title not set</param>
    ''' <param name="EX_APPUser">Which user to sign on as
    ''' default is qssmgr</param>
    ''' <param name="EX_AsUser">which user the command is executed as
    ''' default is qssopr</param>
    ''' <param name="EX_Nice">non-standard prd nice value
    ''' default is 8</param>
    ''' <param name="EX_StartPri">Processing parrallelism.
    '''   Most jobs are set to 1, hogging will be 2, long running jobs at low importance will be 3
    ''' default is 1</param>
    ''' <param name="EX_DateTime">
    ''' Execute date time command to hold time value of 1-times or to keep preventing repeating jobs from AutoExecuting after long waits  
    ''' default is execute right away</param>
    ''' <param name="EX_Verbose">Verbose level default is false</param>
    ''' <param name="EX_QueueName">Logon Queue to deliver command</param>
    ''' <param name="EX_CMD">Which Executecommand to send.  Can be prdxqt or prdxeq or jobidnbr</param>
    ''' <param name="EX_CMDVal">not currently used</param>
    Public Sub SetExecuteSettings(ByRef sfi As PRDProcessServerCalls.ServerFileInfo, ByVal EX_Title As String, ByVal EX_APPUser As String, ByVal EX_AsUser As String, ByVal EX_Nice As Integer, ByVal EX_StartPri As Integer, ByVal EX_DateTime As String, ByVal EX_Verbose As Boolean, ByVal EX_QueueName As String, ByVal EX_CMD As String, ByVal EX_CMDVal As String)

        sfi.ExecuteAppUser = EX_APPUser
        sfi.ExecuteExeAsUser = EX_AsUser
        sfi.ExecuteNice = EX_Nice
        sfi.ExecuteStartPriority = EX_StartPri
        sfi.ExecuteTitle = EX_Title
        sfi.ExecuteVerbose = EX_Verbose
        sfi.ExecuteQueueName = EX_QueueName
        sfi.ExecuteCommand = EX_CMD
        sfi.ExecuteCommandValue = EX_CMDVal

        sfi.ExecuteDateTime = EX_DateTime

    End Sub

    ''' <summary>
    ''' Run the command and return the result in the textbox
    ''' </summary>
    ''' <returns>
    ''' true if completed successfully
    ''' false if failed and result had error and staus
    ''' </returns>
    Public Function CMD2FileGetResult() As Boolean

        If Me.FileName = "" Then
            MsgBox("File name must be set to CMD2FileGetResult")
            Exit Function
        End If

        ' The command is required here because ExecuteServerJob clears it.
        If _sfi.ExecuteCommand.Length < 1 Then
            MsgBox("ExecuteCommand must be set to CMD2FileGetResult")
            Exit Function
        End If

        RaiseEvent myAddStatus(Me, "CMD2FileGetResult filename:" & _sfi.FileName & "<ExecuteCommand>" & _sfi.ExecuteCommand)

        ' The loop below shows whatever _sfi.FileLines holds after this call, in place of the
        ' file's own lines.
        If PRDProcessServerCalls.ServerFileCMD2FileGetResult(_sfi, True, False, True) = True Then

            RaiseEvent myAddStatus(Me, "CMD2FileGetResult good.")

            Dim myline As String

            txtFile.Text = ""
            _Dirty = False

            For Each myline In _sfi.FileLines

                'clean out any CR in line because we wll be setting them in the load
                myline = myline.TrimEnd
                If myline.Contains(ControlChars.CrLf) Then
                End If
                If myline.Contains(ControlChars.Cr) Then
                End If
                If myline.Contains(ControlChars.Lf) Then
                End If
                If myline.Contains(ControlChars.NewLine) Then
                End If

                If txtFile.Text.Length > 0 Then
                    txtFile.Text = txtFile.Text & ControlChars.CrLf
                End If
                txtFile.Text = txtFile.Text & myline
            Next


            ' This must follow the loop, because filling the text box raises TextChanged and marks
            ' the output as edited.
            _Dirty = False
            Return True
        End If


        RaiseEvent myAddStatus(Me, "CMD2FileGetResult failed.")

        Return False


    End Function


    Public Event TextDirty(ByVal sender As Object)
    ''' <summary>
    ''' This fires for text set from code as well as for typing. Every load therefore passes through
    ''' here and sets _Dirty to True.
    ''' </summary>
    Private Sub txtFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFile.TextChanged

        _Dirty = True
        RaiseEvent TextDirty(Me)

        Try
            ' The label shows "(lines/characters)". An empty box shows "(0/0)".
            lblLinesChars.Text = "(" & txtFile.Lines.Length.ToString & "/" & txtFile.TextLength.ToString & ")"
        Catch ex As Exception
            'do nothing on exception
        End Try
    End Sub

    Private Sub btnShowInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowInfo.Click


        Dim infostring As String

        infostring = "Name: " & _sfi.FileName.TrimEnd & ControlChars.CrLf & ControlChars.CrLf
        infostring &= "File Size Bytes: " & _sfi.RET_FSIZE_NUM_BYTES & "  Fsize Status: " & _sfi.RET_FSIZE_STATUS & ControlChars.CrLf & ControlChars.CrLf
        infostring &= "File Info Records: " & _sfi.RET_FINFO_NUM_RECS & ControlChars.CrLf
        infostring &= "File Info User Labels: " & _sfi.RET_FINFO_NUM_USER_LABELS & ControlChars.CrLf
        infostring &= "File Info Record Length: " & _sfi.RET_FINFO_REC_Len & "  Finfo Status: " & _sfi.RET_FINFO_STATUS & ControlChars.CrLf & ControlChars.CrLf
        infostring &= "File Date Accessed: " & FormatFileDate(_sfi.RET_FDATE_ACCESS_TIMESTAMP) & ControlChars.CrLf
        infostring &= "File Date Modified: " & FormatFileDate(_sfi.RET_FDATE_MODIFY_TIMESTAMP) & ControlChars.CrLf
        infostring &= "File Date Created: " & FormatFileDate(_sfi.RET_FDATE_CREATE_TIMESTAMP) & "  Fdate Status:" & _sfi.RET_FDATE_STATUS & ControlChars.CrLf & ControlChars.CrLf
        infostring &= "File Security User: " & _sfi.RET_FSEC_USER.TrimEnd & ControlChars.CrLf
        infostring &= "File Security Permissions: (" & _sfi.RET_FSEC_PERMISSIONS & ")" & ControlChars.CrLf
        infostring &= "File Security Group: " & _sfi.RET_FSEC_GROUP.TrimEnd & "   Fsec Status:" & _sfi.RET_FSEC_STATUS


        MsgBox(infostring, MsgBoxStyle.Information, "Show File Info")

    End Sub

    ''' <summary>
    ''' Expects at least 14 characters laid out as year (0-3), month (4-5), day (6-7), then hour,
    ''' minute and second in pairs (8-13). The result reads day/month/year. A shorter string makes
    ''' Substring throw, and nothing here catches it.
    ''' </summary>
    Private Function FormatFileDate(ByVal datein As String) As String
        Return datein.Substring(6, 2) & "/" & datein.Substring(4, 2) & "/" & datein.Substring(0, 4) & "   " & _
            datein.Substring(8, 2) & ":" & datein.Substring(10, 2) & ":" & datein.Substring(12, 2)
    End Function
    Private Sub btnUndo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUndo.Click

        LoadLines()
        MsgBox("Undo changes")

    End Sub

    Private _FileName As String = ""
    Private _FileNameSTDLIST As String = ""
    Private _RootDirectory As String = ""
    Private _sfi As New PRDProcessServerCalls.ServerFileInfo

    Private _Dirty As Boolean = False
    Event myAddStatus(ByVal sender As Object, ByVal status As String)
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.lblFileName.Text = ""

    End Sub

    Private Sub ucFileMaint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

        Catch ex As Exception

        End Try
    End Sub


End Class
