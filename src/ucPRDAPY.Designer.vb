<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPRDAPY
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucPRDAPY))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tpSetup = New System.Windows.Forms.TabPage()
        Me.tcSetup = New System.Windows.Forms.TabControl()
        Me.tpSetupProfiles = New System.Windows.Forms.TabPage()
        Me.tcSetupProfile = New System.Windows.Forms.TabControl()
        Me.tpProfileDesc = New System.Windows.Forms.TabPage()
        Me.tpProfileRules = New System.Windows.Forms.TabPage()
        Me.tpProfileParms = New System.Windows.Forms.TabPage()
        Me.chkProfileLocked = New System.Windows.Forms.CheckBox()
        Me.btnHowTo = New System.Windows.Forms.Button()
        Me.btnRename = New System.Windows.Forms.Button()
        Me.lblProfile = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.lstProfiles = New System.Windows.Forms.ListBox()
        Me.tpSetupSteps = New System.Windows.Forms.TabPage()
        Me.tcSetupSteps = New System.Windows.Forms.TabControl()
        Me.tpSetupStepsDesc = New System.Windows.Forms.TabPage()
        Me.tpSetupStepsPrereq = New System.Windows.Forms.TabPage()
        Me.tpSetupStepsRules = New System.Windows.Forms.TabPage()
        Me.tpSetupStepsParms = New System.Windows.Forms.TabPage()
        Me.tpSetupStepsJCL = New System.Windows.Forms.TabPage()
        Me.tpSetupStepsReset = New System.Windows.Forms.TabPage()
        Me.lblStep = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lstSteps = New System.Windows.Forms.ListBox()
        Me.tpProcess = New System.Windows.Forms.TabPage()
        Me.tabSetup = New System.Windows.Forms.TabControl()
        Me.tpSetupMain = New System.Windows.Forms.TabPage()
        Me.grpSelection = New System.Windows.Forms.GroupBox()
        Me.btnReadResults = New System.Windows.Forms.Button()
        Me.btnExecuteJob = New System.Windows.Forms.Button()
        Me.btnWriteJob = New System.Windows.Forms.Button()
        Me.btnReadSetup = New System.Windows.Forms.Button()
        Me.lblReptName = New System.Windows.Forms.Label()
        Me.lblFromDate = New System.Windows.Forms.Label()
        Me.qdatFromDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.qtxtReptTitle = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.tpSetupLaunch = New System.Windows.Forms.TabPage()
        Me.tabLaunch = New System.Windows.Forms.TabControl()
        Me.tpLaunchJCL = New System.Windows.Forms.TabPage()
        Me.btnUpdateJCL = New System.Windows.Forms.Button()
        Me.btnLaunch = New System.Windows.Forms.Button()
        Me.chkRedirectDebug = New System.Windows.Forms.CheckBox()
        Me.chkRedirectLog = New System.Windows.Forms.CheckBox()
        Me.tpLaunchResult = New System.Windows.Forms.TabPage()
        Me.tpSetupParms = New System.Windows.Forms.TabPage()
        Me.tpSetupJCL = New System.Windows.Forms.TabPage()
        Me.tpSetupSTDLIST = New System.Windows.Forms.TabPage()
        Me.tpSetupDebug = New System.Windows.Forms.TabPage()
        Me.tpSetupError = New System.Windows.Forms.TabPage()
        Me.tpSetupShowjob = New System.Windows.Forms.TabPage()
        Me.btnCheckFileExists = New System.Windows.Forms.Button()
        Me.btnShowjob = New System.Windows.Forms.Button()
        Me.tpMainLog = New System.Windows.Forms.TabPage()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fmAllProfiles = New JalnoTor.ucFileMaint()
        Me.fmProfileDesc = New JalnoTor.ucFileMaint()
        Me.fmProfileRules = New JalnoTor.ucFileMaint()
        Me.fmProfileParms = New JalnoTor.ucFileMaint()
        Me.fmStepsDesc = New JalnoTor.ucFileMaint()
        Me.fmStepsPrereq = New JalnoTor.ucFileMaint()
        Me.fmStepsRules = New JalnoTor.ucFileMaint()
        Me.fmStepsParms = New JalnoTor.ucFileMaint()
        Me.fmStepsJCL = New JalnoTor.ucFileMaint()
        Me.fmStepsReset = New JalnoTor.ucFileMaint()
        Me.fmJCLLaunch = New JalnoTor.ucFileMaint()
        Me.fmLaunchResult = New JalnoTor.ucFileMaint()
        Me.fmParms = New JalnoTor.ucFileMaint()
        Me.fmJCLOriginal = New JalnoTor.ucFileMaint()
        Me.fmSTDLIST = New JalnoTor.ucFileMaint()
        Me.fmDebug = New JalnoTor.ucFileMaint()
        Me.fmLog = New JalnoTor.ucFileMaint()
        Me.fmShowjob = New JalnoTor.ucFileMaint()
        Me.dgvSteps = New System.Windows.Forms.DataGridView()
        Me.cStep = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.cRunDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cRunTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cReset = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.tpProfileDistricts = New System.Windows.Forms.TabPage()
        Me.UcDistricts1 = New JalnoTor.ucDistricts()
        Me.tabMain.SuspendLayout()
        Me.tpSetup.SuspendLayout()
        Me.tcSetup.SuspendLayout()
        Me.tpSetupProfiles.SuspendLayout()
        Me.tcSetupProfile.SuspendLayout()
        Me.tpProfileDesc.SuspendLayout()
        Me.tpProfileRules.SuspendLayout()
        Me.tpProfileParms.SuspendLayout()
        Me.tpSetupSteps.SuspendLayout()
        Me.tcSetupSteps.SuspendLayout()
        Me.tpSetupStepsDesc.SuspendLayout()
        Me.tpSetupStepsPrereq.SuspendLayout()
        Me.tpSetupStepsRules.SuspendLayout()
        Me.tpSetupStepsParms.SuspendLayout()
        Me.tpSetupStepsJCL.SuspendLayout()
        Me.tpSetupStepsReset.SuspendLayout()
        Me.tpProcess.SuspendLayout()
        Me.tabSetup.SuspendLayout()
        Me.tpSetupMain.SuspendLayout()
        Me.grpSelection.SuspendLayout()
        Me.tpSetupLaunch.SuspendLayout()
        Me.tabLaunch.SuspendLayout()
        Me.tpLaunchJCL.SuspendLayout()
        Me.tpLaunchResult.SuspendLayout()
        Me.tpSetupParms.SuspendLayout()
        Me.tpSetupJCL.SuspendLayout()
        Me.tpSetupSTDLIST.SuspendLayout()
        Me.tpSetupDebug.SuspendLayout()
        Me.tpSetupError.SuspendLayout()
        Me.tpSetupShowjob.SuspendLayout()
        Me.tpMainLog.SuspendLayout()
        CType(Me.dgvSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpProfileDistricts.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpProcess)
        Me.tabMain.Controls.Add(Me.tpSetup)
        Me.tabMain.Controls.Add(Me.tpMainLog)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(650, 497)
        Me.tabMain.TabIndex = 3
        '
        'tpSetup
        '
        Me.tpSetup.Controls.Add(Me.tcSetup)
        Me.tpSetup.Location = New System.Drawing.Point(4, 22)
        Me.tpSetup.Name = "tpSetup"
        Me.tpSetup.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetup.Size = New System.Drawing.Size(642, 471)
        Me.tpSetup.TabIndex = 0
        Me.tpSetup.Text = "Setup"
        Me.tpSetup.UseVisualStyleBackColor = True
        '
        'tcSetup
        '
        Me.tcSetup.Controls.Add(Me.tpSetupProfiles)
        Me.tcSetup.Controls.Add(Me.tpSetupSteps)
        Me.tcSetup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcSetup.Location = New System.Drawing.Point(3, 3)
        Me.tcSetup.Name = "tcSetup"
        Me.tcSetup.SelectedIndex = 0
        Me.tcSetup.Size = New System.Drawing.Size(636, 465)
        Me.tcSetup.TabIndex = 13
        '
        'tpSetupProfiles
        '
        Me.tpSetupProfiles.Controls.Add(Me.fmAllProfiles)
        Me.tpSetupProfiles.Controls.Add(Me.tcSetupProfile)
        Me.tpSetupProfiles.Controls.Add(Me.chkProfileLocked)
        Me.tpSetupProfiles.Controls.Add(Me.btnHowTo)
        Me.tpSetupProfiles.Controls.Add(Me.btnRename)
        Me.tpSetupProfiles.Controls.Add(Me.lblProfile)
        Me.tpSetupProfiles.Controls.Add(Me.btnCopy)
        Me.tpSetupProfiles.Controls.Add(Me.btnSave)
        Me.tpSetupProfiles.Controls.Add(Me.btnLoad)
        Me.tpSetupProfiles.Controls.Add(Me.lstProfiles)
        Me.tpSetupProfiles.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupProfiles.Name = "tpSetupProfiles"
        Me.tpSetupProfiles.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupProfiles.Size = New System.Drawing.Size(628, 439)
        Me.tpSetupProfiles.TabIndex = 0
        Me.tpSetupProfiles.Text = "Profiles"
        Me.tpSetupProfiles.UseVisualStyleBackColor = True
        '
        'tcSetupProfile
        '
        Me.tcSetupProfile.Controls.Add(Me.tpProfileDesc)
        Me.tcSetupProfile.Controls.Add(Me.tpProfileRules)
        Me.tcSetupProfile.Controls.Add(Me.tpProfileParms)
        Me.tcSetupProfile.Controls.Add(Me.tpProfileDistricts)
        Me.tcSetupProfile.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tcSetupProfile.Location = New System.Drawing.Point(3, 175)
        Me.tcSetupProfile.Name = "tcSetupProfile"
        Me.tcSetupProfile.SelectedIndex = 0
        Me.tcSetupProfile.Size = New System.Drawing.Size(622, 261)
        Me.tcSetupProfile.TabIndex = 111
        '
        'tpProfileDesc
        '
        Me.tpProfileDesc.Controls.Add(Me.fmProfileDesc)
        Me.tpProfileDesc.Location = New System.Drawing.Point(4, 22)
        Me.tpProfileDesc.Name = "tpProfileDesc"
        Me.tpProfileDesc.Padding = New System.Windows.Forms.Padding(3)
        Me.tpProfileDesc.Size = New System.Drawing.Size(614, 235)
        Me.tpProfileDesc.TabIndex = 0
        Me.tpProfileDesc.Text = "Description"
        Me.tpProfileDesc.UseVisualStyleBackColor = True
        '
        'tpProfileRules
        '
        Me.tpProfileRules.Controls.Add(Me.fmProfileRules)
        Me.tpProfileRules.Location = New System.Drawing.Point(4, 22)
        Me.tpProfileRules.Name = "tpProfileRules"
        Me.tpProfileRules.Padding = New System.Windows.Forms.Padding(3)
        Me.tpProfileRules.Size = New System.Drawing.Size(614, 235)
        Me.tpProfileRules.TabIndex = 1
        Me.tpProfileRules.Text = "Rules"
        Me.tpProfileRules.UseVisualStyleBackColor = True
        '
        'tpProfileParms
        '
        Me.tpProfileParms.Controls.Add(Me.fmProfileParms)
        Me.tpProfileParms.Location = New System.Drawing.Point(4, 22)
        Me.tpProfileParms.Name = "tpProfileParms"
        Me.tpProfileParms.Padding = New System.Windows.Forms.Padding(3)
        Me.tpProfileParms.Size = New System.Drawing.Size(614, 235)
        Me.tpProfileParms.TabIndex = 2
        Me.tpProfileParms.Text = "Parms"
        Me.tpProfileParms.UseVisualStyleBackColor = True
        '
        'chkProfileLocked
        '
        Me.chkProfileLocked.AutoSize = True
        Me.chkProfileLocked.Location = New System.Drawing.Point(249, 152)
        Me.chkProfileLocked.Name = "chkProfileLocked"
        Me.chkProfileLocked.Size = New System.Drawing.Size(94, 17)
        Me.chkProfileLocked.TabIndex = 110
        Me.chkProfileLocked.Text = "Profile Locked"
        Me.chkProfileLocked.UseVisualStyleBackColor = True
        '
        'btnHowTo
        '
        Me.btnHowTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHowTo.Location = New System.Drawing.Point(533, 6)
        Me.btnHowTo.Name = "btnHowTo"
        Me.btnHowTo.Size = New System.Drawing.Size(89, 125)
        Me.btnHowTo.TabIndex = 20
        Me.btnHowTo.Text = "HOW TO RUN THIS"
        Me.ToolTip1.SetToolTip(Me.btnHowTo, "Save files")
        Me.btnHowTo.UseVisualStyleBackColor = True
        '
        'btnRename
        '
        Me.btnRename.Enabled = False
        Me.btnRename.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRename.Location = New System.Drawing.Point(249, 79)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(75, 23)
        Me.btnRename.TabIndex = 17
        Me.btnRename.Text = "Rename"
        Me.ToolTip1.SetToolTip(Me.btnRename, "Rename the currently selected Profile")
        Me.btnRename.UseVisualStyleBackColor = True
        '
        'lblProfile
        '
        Me.lblProfile.AutoSize = True
        Me.lblProfile.BorderColor = System.Drawing.Color.Blue
        Me.lblProfile.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblProfile.BorderWidth = 1.3!
        Me.lblProfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfile.Location = New System.Drawing.Point(83, 0)
        Me.lblProfile.Name = "lblProfile"
        Me.lblProfile.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblProfile.Size = New System.Drawing.Size(53, 16)
        Me.lblProfile.TabIndex = 16
        Me.lblProfile.Text = "Profile"
        Me.lblProfile.WillDrawBorder = True
        '
        'btnCopy
        '
        Me.btnCopy.Enabled = False
        Me.btnCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.Location = New System.Drawing.Point(249, 108)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 23)
        Me.btnCopy.TabIndex = 15
        Me.btnCopy.Text = "Copy"
        Me.ToolTip1.SetToolTip(Me.btnCopy, "Make copy of the currently selected Profile")
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(249, 50)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Save files")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.Enabled = False
        Me.btnLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoad.Location = New System.Drawing.Point(249, 21)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(75, 23)
        Me.btnLoad.TabIndex = 13
        Me.btnLoad.Text = "Load"
        Me.ToolTip1.SetToolTip(Me.btnLoad, "Load files")
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'lstProfiles
        '
        Me.lstProfiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstProfiles.FormattingEnabled = True
        Me.lstProfiles.ItemHeight = 16
        Me.lstProfiles.Location = New System.Drawing.Point(6, 21)
        Me.lstProfiles.Name = "lstProfiles"
        Me.lstProfiles.Size = New System.Drawing.Size(237, 148)
        Me.lstProfiles.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.lstProfiles, "Select Profile")
        '
        'tpSetupSteps
        '
        Me.tpSetupSteps.Controls.Add(Me.tcSetupSteps)
        Me.tpSetupSteps.Controls.Add(Me.lblStep)
        Me.tpSetupSteps.Controls.Add(Me.lstSteps)
        Me.tpSetupSteps.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupSteps.Name = "tpSetupSteps"
        Me.tpSetupSteps.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupSteps.Size = New System.Drawing.Size(628, 439)
        Me.tpSetupSteps.TabIndex = 1
        Me.tpSetupSteps.Text = "Steps"
        Me.tpSetupSteps.UseVisualStyleBackColor = True
        '
        'tcSetupSteps
        '
        Me.tcSetupSteps.Controls.Add(Me.tpSetupStepsDesc)
        Me.tcSetupSteps.Controls.Add(Me.tpSetupStepsPrereq)
        Me.tcSetupSteps.Controls.Add(Me.tpSetupStepsRules)
        Me.tcSetupSteps.Controls.Add(Me.tpSetupStepsParms)
        Me.tcSetupSteps.Controls.Add(Me.tpSetupStepsJCL)
        Me.tcSetupSteps.Controls.Add(Me.tpSetupStepsReset)
        Me.tcSetupSteps.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tcSetupSteps.Location = New System.Drawing.Point(3, 116)
        Me.tcSetupSteps.Name = "tcSetupSteps"
        Me.tcSetupSteps.SelectedIndex = 0
        Me.tcSetupSteps.Size = New System.Drawing.Size(622, 320)
        Me.tcSetupSteps.TabIndex = 112
        '
        'tpSetupStepsDesc
        '
        Me.tpSetupStepsDesc.Controls.Add(Me.fmStepsDesc)
        Me.tpSetupStepsDesc.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupStepsDesc.Name = "tpSetupStepsDesc"
        Me.tpSetupStepsDesc.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupStepsDesc.Size = New System.Drawing.Size(614, 294)
        Me.tpSetupStepsDesc.TabIndex = 0
        Me.tpSetupStepsDesc.Text = "Description"
        Me.tpSetupStepsDesc.UseVisualStyleBackColor = True
        '
        'tpSetupStepsPrereq
        '
        Me.tpSetupStepsPrereq.Controls.Add(Me.fmStepsPrereq)
        Me.tpSetupStepsPrereq.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupStepsPrereq.Name = "tpSetupStepsPrereq"
        Me.tpSetupStepsPrereq.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupStepsPrereq.Size = New System.Drawing.Size(614, 294)
        Me.tpSetupStepsPrereq.TabIndex = 3
        Me.tpSetupStepsPrereq.Text = "Prereq"
        Me.tpSetupStepsPrereq.UseVisualStyleBackColor = True
        '
        'tpSetupStepsRules
        '
        Me.tpSetupStepsRules.Controls.Add(Me.fmStepsRules)
        Me.tpSetupStepsRules.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupStepsRules.Name = "tpSetupStepsRules"
        Me.tpSetupStepsRules.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupStepsRules.Size = New System.Drawing.Size(614, 294)
        Me.tpSetupStepsRules.TabIndex = 1
        Me.tpSetupStepsRules.Text = "Rules"
        Me.tpSetupStepsRules.UseVisualStyleBackColor = True
        '
        'tpSetupStepsParms
        '
        Me.tpSetupStepsParms.Controls.Add(Me.fmStepsParms)
        Me.tpSetupStepsParms.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupStepsParms.Name = "tpSetupStepsParms"
        Me.tpSetupStepsParms.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupStepsParms.Size = New System.Drawing.Size(614, 294)
        Me.tpSetupStepsParms.TabIndex = 2
        Me.tpSetupStepsParms.Text = "Parms"
        Me.tpSetupStepsParms.UseVisualStyleBackColor = True
        '
        'tpSetupStepsJCL
        '
        Me.tpSetupStepsJCL.Controls.Add(Me.fmStepsJCL)
        Me.tpSetupStepsJCL.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupStepsJCL.Name = "tpSetupStepsJCL"
        Me.tpSetupStepsJCL.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupStepsJCL.Size = New System.Drawing.Size(614, 294)
        Me.tpSetupStepsJCL.TabIndex = 4
        Me.tpSetupStepsJCL.Text = "JCL"
        Me.tpSetupStepsJCL.UseVisualStyleBackColor = True
        '
        'tpSetupStepsReset
        '
        Me.tpSetupStepsReset.Controls.Add(Me.fmStepsReset)
        Me.tpSetupStepsReset.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupStepsReset.Name = "tpSetupStepsReset"
        Me.tpSetupStepsReset.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupStepsReset.Size = New System.Drawing.Size(614, 294)
        Me.tpSetupStepsReset.TabIndex = 5
        Me.tpSetupStepsReset.Text = "Reset"
        Me.tpSetupStepsReset.UseVisualStyleBackColor = True
        '
        'lblStep
        '
        Me.lblStep.AutoSize = True
        Me.lblStep.BorderColor = System.Drawing.Color.Blue
        Me.lblStep.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblStep.BorderWidth = 1.3!
        Me.lblStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStep.Location = New System.Drawing.Point(64, 3)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblStep.Size = New System.Drawing.Size(40, 16)
        Me.lblStep.TabIndex = 9
        Me.lblStep.Text = "Step"
        Me.lblStep.WillDrawBorder = True
        '
        'lstSteps
        '
        Me.lstSteps.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSteps.FormattingEnabled = True
        Me.lstSteps.ItemHeight = 16
        Me.lstSteps.Items.AddRange(New Object() {"APYEXTRACT", "APYPRINT"})
        Me.lstSteps.Location = New System.Drawing.Point(6, 26)
        Me.lstSteps.Name = "lstSteps"
        Me.lstSteps.Size = New System.Drawing.Size(158, 84)
        Me.lstSteps.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.lstSteps, "Select step in process")
        '
        'tpProcess
        '
        Me.tpProcess.Controls.Add(Me.tabSetup)
        Me.tpProcess.Location = New System.Drawing.Point(4, 22)
        Me.tpProcess.Name = "tpProcess"
        Me.tpProcess.Padding = New System.Windows.Forms.Padding(3)
        Me.tpProcess.Size = New System.Drawing.Size(642, 471)
        Me.tpProcess.TabIndex = 1
        Me.tpProcess.Text = "Process"
        Me.tpProcess.UseVisualStyleBackColor = True
        '
        'tabSetup
        '
        Me.tabSetup.Controls.Add(Me.tpSetupMain)
        Me.tabSetup.Controls.Add(Me.tpSetupLaunch)
        Me.tabSetup.Controls.Add(Me.tpSetupParms)
        Me.tabSetup.Controls.Add(Me.tpSetupJCL)
        Me.tabSetup.Controls.Add(Me.tpSetupSTDLIST)
        Me.tabSetup.Controls.Add(Me.tpSetupDebug)
        Me.tabSetup.Controls.Add(Me.tpSetupError)
        Me.tabSetup.Controls.Add(Me.tpSetupShowjob)
        Me.tabSetup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSetup.Location = New System.Drawing.Point(3, 3)
        Me.tabSetup.Name = "tabSetup"
        Me.tabSetup.SelectedIndex = 0
        Me.tabSetup.Size = New System.Drawing.Size(636, 465)
        Me.tabSetup.TabIndex = 2
        '
        'tpSetupMain
        '
        Me.tpSetupMain.BackColor = System.Drawing.Color.Transparent
        Me.tpSetupMain.Controls.Add(Me.dgvSteps)
        Me.tpSetupMain.Controls.Add(Me.grpSelection)
        Me.tpSetupMain.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupMain.Name = "tpSetupMain"
        Me.tpSetupMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupMain.Size = New System.Drawing.Size(628, 439)
        Me.tpSetupMain.TabIndex = 0
        Me.tpSetupMain.Text = "Main"
        Me.tpSetupMain.ToolTipText = "Main values for this step"
        Me.tpSetupMain.UseVisualStyleBackColor = True
        '
        'grpSelection
        '
        Me.grpSelection.Controls.Add(Me.btnReadResults)
        Me.grpSelection.Controls.Add(Me.btnExecuteJob)
        Me.grpSelection.Controls.Add(Me.btnWriteJob)
        Me.grpSelection.Controls.Add(Me.btnReadSetup)
        Me.grpSelection.Controls.Add(Me.lblReptName)
        Me.grpSelection.Controls.Add(Me.lblFromDate)
        Me.grpSelection.Controls.Add(Me.qdatFromDate)
        Me.grpSelection.Controls.Add(Me.qtxtReptTitle)
        Me.grpSelection.Location = New System.Drawing.Point(3, 129)
        Me.grpSelection.Name = "grpSelection"
        Me.grpSelection.Size = New System.Drawing.Size(622, 307)
        Me.grpSelection.TabIndex = 2
        Me.grpSelection.TabStop = False
        Me.grpSelection.Text = "Selection Parameters"
        '
        'btnReadResults
        '
        Me.btnReadResults.Location = New System.Drawing.Point(0, 153)
        Me.btnReadResults.Name = "btnReadResults"
        Me.btnReadResults.Size = New System.Drawing.Size(168, 23)
        Me.btnReadResults.TabIndex = 100
        Me.btnReadResults.Text = "Read Result Files"
        Me.btnReadResults.UseVisualStyleBackColor = True
        '
        'btnExecuteJob
        '
        Me.btnExecuteJob.Enabled = False
        Me.btnExecuteJob.Location = New System.Drawing.Point(0, 133)
        Me.btnExecuteJob.Name = "btnExecuteJob"
        Me.btnExecuteJob.Size = New System.Drawing.Size(168, 23)
        Me.btnExecuteJob.TabIndex = 99
        Me.btnExecuteJob.Text = "Execute Job File"
        Me.btnExecuteJob.UseVisualStyleBackColor = True
        '
        'btnWriteJob
        '
        Me.btnWriteJob.Location = New System.Drawing.Point(0, 114)
        Me.btnWriteJob.Name = "btnWriteJob"
        Me.btnWriteJob.Size = New System.Drawing.Size(168, 23)
        Me.btnWriteJob.TabIndex = 98
        Me.btnWriteJob.Text = "Write Job File"
        Me.btnWriteJob.UseVisualStyleBackColor = True
        '
        'btnReadSetup
        '
        Me.btnReadSetup.Location = New System.Drawing.Point(0, 95)
        Me.btnReadSetup.Name = "btnReadSetup"
        Me.btnReadSetup.Size = New System.Drawing.Size(168, 23)
        Me.btnReadSetup.TabIndex = 97
        Me.btnReadSetup.Text = "Read Setup"
        Me.btnReadSetup.UseVisualStyleBackColor = True
        '
        'lblReptName
        '
        Me.lblReptName.AutoSize = True
        Me.lblReptName.Location = New System.Drawing.Point(38, 26)
        Me.lblReptName.Name = "lblReptName"
        Me.lblReptName.Size = New System.Drawing.Size(95, 13)
        Me.lblReptName.TabIndex = 89
        Me.lblReptName.Text = "Process Comment:"
        '
        'lblFromDate
        '
        Me.lblFromDate.Location = New System.Drawing.Point(26, 48)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(80, 20)
        Me.lblFromDate.TabIndex = 63
        Me.lblFromDate.Text = "From Date:"
        Me.lblFromDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'qdatFromDate
        '
        Me.qdatFromDate.AssociateLabel = Nothing
        Me.qdatFromDate.AssociateLabelAutoSize = False
        Me.qdatFromDate.AssociateLabelHighlightOnFocus = False
        Me.qdatFromDate.AssociateLabelPadding = 0
        Me.qdatFromDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.[Default]
        Me.qdatFromDate.AssociateLabelText = Nothing
        Me.qdatFromDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdatFromDate.ChangeBackColorOnFocus = True
        Me.qdatFromDate.CustomFormat = "MM/dd/yyyy"
        Me.qdatFromDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.None
        Me.qdatFromDate.DateOnScreen = New Date(2009, 5, 4, 0, 0, 0, 0)
        Me.qdatFromDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.YYYYMMDD
        Me.qdatFromDate.Editable = True
        Me.qdatFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdatFromDate.HasAssociateLabel = False
        Me.qdatFromDate.Location = New System.Drawing.Point(112, 48)
        Me.qdatFromDate.Name = "qdatFromDate"
        Me.qdatFromDate.ShowCheckBox = True
        Me.qdatFromDate.Size = New System.Drawing.Size(107, 20)
        Me.qdatFromDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.BlankFirst
        Me.qdatFromDate.TabIndex = 2
        Me.qdatFromDate.TabStop = False
        Me.qdatFromDate.Value = New Date(2009, 5, 4, 0, 0, 0, 0)
        '
        'qtxtReptTitle
        '
        Me.qtxtReptTitle.AllowNegativeNumbers = False
        Me.qtxtReptTitle.AssociateLabel = Nothing
        Me.qtxtReptTitle.AssociateLabelAutoSize = False
        Me.qtxtReptTitle.AssociateLabelHighlightOnFocus = False
        Me.qtxtReptTitle.AssociateLabelPadding = 0
        Me.qtxtReptTitle.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.[Default]
        Me.qtxtReptTitle.AssociateLabelText = Nothing
        Me.qtxtReptTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtReptTitle.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtReptTitle.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtReptTitle.ChangeBackColorOnFocus = True
        Me.qtxtReptTitle.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtxtReptTitle.Editable = True
        Me.qtxtReptTitle.EnforceLowerCase = False
        Me.qtxtReptTitle.EnforceNormalCase = False
        Me.qtxtReptTitle.EnforceUpperCase = False
        Me.qtxtReptTitle.HasAssociateLabel = False
        Me.qtxtReptTitle.Location = New System.Drawing.Point(139, 22)
        Me.qtxtReptTitle.MaxLength = 30
        Me.qtxtReptTitle.MoneyPrecision = CType(2, Short)
        Me.qtxtReptTitle.Name = "qtxtReptTitle"
        Me.qtxtReptTitle.Size = New System.Drawing.Size(298, 20)
        Me.qtxtReptTitle.StripTabsAndNewlinesFromClipboardText = True
        Me.qtxtReptTitle.StripTabsFromClipboardText = True
        Me.qtxtReptTitle.TabIndex = 1
        Me.qtxtReptTitle.Text = "process comment here"
        '
        'tpSetupLaunch
        '
        Me.tpSetupLaunch.Controls.Add(Me.tabLaunch)
        Me.tpSetupLaunch.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupLaunch.Name = "tpSetupLaunch"
        Me.tpSetupLaunch.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupLaunch.Size = New System.Drawing.Size(628, 439)
        Me.tpSetupLaunch.TabIndex = 4
        Me.tpSetupLaunch.Text = "Launch Job"
        Me.tpSetupLaunch.UseVisualStyleBackColor = True
        '
        'tabLaunch
        '
        Me.tabLaunch.Controls.Add(Me.tpLaunchJCL)
        Me.tabLaunch.Controls.Add(Me.tpLaunchResult)
        Me.tabLaunch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabLaunch.Location = New System.Drawing.Point(3, 3)
        Me.tabLaunch.Name = "tabLaunch"
        Me.tabLaunch.SelectedIndex = 0
        Me.tabLaunch.Size = New System.Drawing.Size(622, 433)
        Me.tabLaunch.TabIndex = 108
        '
        'tpLaunchJCL
        '
        Me.tpLaunchJCL.Controls.Add(Me.btnUpdateJCL)
        Me.tpLaunchJCL.Controls.Add(Me.btnLaunch)
        Me.tpLaunchJCL.Controls.Add(Me.chkRedirectDebug)
        Me.tpLaunchJCL.Controls.Add(Me.chkRedirectLog)
        Me.tpLaunchJCL.Controls.Add(Me.fmJCLLaunch)
        Me.tpLaunchJCL.Location = New System.Drawing.Point(4, 22)
        Me.tpLaunchJCL.Name = "tpLaunchJCL"
        Me.tpLaunchJCL.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLaunchJCL.Size = New System.Drawing.Size(614, 407)
        Me.tpLaunchJCL.TabIndex = 0
        Me.tpLaunchJCL.Text = "JCL"
        Me.tpLaunchJCL.UseVisualStyleBackColor = True
        '
        'btnUpdateJCL
        '
        Me.btnUpdateJCL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdateJCL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateJCL.Location = New System.Drawing.Point(361, 378)
        Me.btnUpdateJCL.Name = "btnUpdateJCL"
        Me.btnUpdateJCL.Size = New System.Drawing.Size(98, 23)
        Me.btnUpdateJCL.TabIndex = 112
        Me.btnUpdateJCL.Text = "Update JCL"
        Me.ToolTip1.SetToolTip(Me.btnUpdateJCL, "Update the JCL with the latest variables and options.")
        Me.btnUpdateJCL.UseVisualStyleBackColor = True
        '
        'btnLaunch
        '
        Me.btnLaunch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLaunch.Enabled = False
        Me.btnLaunch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLaunch.Location = New System.Drawing.Point(510, 378)
        Me.btnLaunch.Name = "btnLaunch"
        Me.btnLaunch.Size = New System.Drawing.Size(98, 23)
        Me.btnLaunch.TabIndex = 111
        Me.btnLaunch.Text = "Launch Job"
        Me.ToolTip1.SetToolTip(Me.btnLaunch, "Launch Job")
        Me.btnLaunch.UseVisualStyleBackColor = True
        '
        'chkRedirectDebug
        '
        Me.chkRedirectDebug.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRedirectDebug.AutoSize = True
        Me.chkRedirectDebug.Location = New System.Drawing.Point(128, 378)
        Me.chkRedirectDebug.Name = "chkRedirectDebug"
        Me.chkRedirectDebug.Size = New System.Drawing.Size(120, 17)
        Me.chkRedirectDebug.TabIndex = 110
        Me.chkRedirectDebug.Text = "Redirect Debug File"
        Me.chkRedirectDebug.UseVisualStyleBackColor = True
        '
        'chkRedirectLog
        '
        Me.chkRedirectLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRedirectLog.AutoSize = True
        Me.chkRedirectLog.Location = New System.Drawing.Point(16, 378)
        Me.chkRedirectLog.Name = "chkRedirectLog"
        Me.chkRedirectLog.Size = New System.Drawing.Size(106, 17)
        Me.chkRedirectLog.TabIndex = 109
        Me.chkRedirectLog.Text = "Redirect Log File"
        Me.chkRedirectLog.UseVisualStyleBackColor = True
        '
        'tpLaunchResult
        '
        Me.tpLaunchResult.Controls.Add(Me.fmLaunchResult)
        Me.tpLaunchResult.Location = New System.Drawing.Point(4, 22)
        Me.tpLaunchResult.Name = "tpLaunchResult"
        Me.tpLaunchResult.Padding = New System.Windows.Forms.Padding(3)
        Me.tpLaunchResult.Size = New System.Drawing.Size(614, 407)
        Me.tpLaunchResult.TabIndex = 1
        Me.tpLaunchResult.Text = "Launch Info"
        Me.tpLaunchResult.UseVisualStyleBackColor = True
        '
        'tpSetupParms
        '
        Me.tpSetupParms.Controls.Add(Me.fmParms)
        Me.tpSetupParms.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupParms.Name = "tpSetupParms"
        Me.tpSetupParms.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupParms.Size = New System.Drawing.Size(628, 439)
        Me.tpSetupParms.TabIndex = 6
        Me.tpSetupParms.Text = "Job: Parms"
        Me.tpSetupParms.UseVisualStyleBackColor = True
        '
        'tpSetupJCL
        '
        Me.tpSetupJCL.Controls.Add(Me.fmJCLOriginal)
        Me.tpSetupJCL.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupJCL.Name = "tpSetupJCL"
        Me.tpSetupJCL.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupJCL.Size = New System.Drawing.Size(628, 439)
        Me.tpSetupJCL.TabIndex = 3
        Me.tpSetupJCL.Text = "Job: JCL/Script"
        Me.tpSetupJCL.ToolTipText = "Original JCL"
        Me.tpSetupJCL.UseVisualStyleBackColor = True
        '
        'tpSetupSTDLIST
        '
        Me.tpSetupSTDLIST.Controls.Add(Me.fmSTDLIST)
        Me.tpSetupSTDLIST.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupSTDLIST.Name = "tpSetupSTDLIST"
        Me.tpSetupSTDLIST.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupSTDLIST.Size = New System.Drawing.Size(628, 439)
        Me.tpSetupSTDLIST.TabIndex = 5
        Me.tpSetupSTDLIST.Text = "Job: $STDLIST"
        Me.tpSetupSTDLIST.UseVisualStyleBackColor = True
        '
        'tpSetupDebug
        '
        Me.tpSetupDebug.Controls.Add(Me.fmDebug)
        Me.tpSetupDebug.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupDebug.Name = "tpSetupDebug"
        Me.tpSetupDebug.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupDebug.Size = New System.Drawing.Size(628, 439)
        Me.tpSetupDebug.TabIndex = 7
        Me.tpSetupDebug.Text = "Job: Debug"
        Me.tpSetupDebug.UseVisualStyleBackColor = True
        '
        'tpSetupError
        '
        Me.tpSetupError.Controls.Add(Me.fmLog)
        Me.tpSetupError.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupError.Name = "tpSetupError"
        Me.tpSetupError.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupError.Size = New System.Drawing.Size(628, 439)
        Me.tpSetupError.TabIndex = 8
        Me.tpSetupError.Text = "Job: Errors"
        Me.tpSetupError.UseVisualStyleBackColor = True
        '
        'tpSetupShowjob
        '
        Me.tpSetupShowjob.Controls.Add(Me.btnCheckFileExists)
        Me.tpSetupShowjob.Controls.Add(Me.btnShowjob)
        Me.tpSetupShowjob.Controls.Add(Me.fmShowjob)
        Me.tpSetupShowjob.Location = New System.Drawing.Point(4, 22)
        Me.tpSetupShowjob.Name = "tpSetupShowjob"
        Me.tpSetupShowjob.Padding = New System.Windows.Forms.Padding(3)
        Me.tpSetupShowjob.Size = New System.Drawing.Size(628, 439)
        Me.tpSetupShowjob.TabIndex = 9
        Me.tpSetupShowjob.Text = "Showjob"
        Me.tpSetupShowjob.UseVisualStyleBackColor = True
        '
        'btnCheckFileExists
        '
        Me.btnCheckFileExists.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCheckFileExists.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckFileExists.Location = New System.Drawing.Point(270, 410)
        Me.btnCheckFileExists.Name = "btnCheckFileExists"
        Me.btnCheckFileExists.Size = New System.Drawing.Size(191, 23)
        Me.btnCheckFileExists.TabIndex = 109
        Me.btnCheckFileExists.Text = "Check if Job Done"
        Me.ToolTip1.SetToolTip(Me.btnCheckFileExists, "Check if Job Done")
        Me.btnCheckFileExists.UseVisualStyleBackColor = True
        '
        'btnShowjob
        '
        Me.btnShowjob.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowjob.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowjob.Location = New System.Drawing.Point(524, 410)
        Me.btnShowjob.Name = "btnShowjob"
        Me.btnShowjob.Size = New System.Drawing.Size(98, 23)
        Me.btnShowjob.TabIndex = 108
        Me.btnShowjob.Text = "Showjob"
        Me.ToolTip1.SetToolTip(Me.btnShowjob, "Showjob")
        Me.btnShowjob.UseVisualStyleBackColor = True
        '
        'tpMainLog
        '
        Me.tpMainLog.Controls.Add(Me.txtLog)
        Me.tpMainLog.Location = New System.Drawing.Point(4, 22)
        Me.tpMainLog.Name = "tpMainLog"
        Me.tpMainLog.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMainLog.Size = New System.Drawing.Size(642, 471)
        Me.tpMainLog.TabIndex = 2
        Me.tpMainLog.Text = "Log"
        Me.tpMainLog.UseVisualStyleBackColor = True
        '
        'txtLog
        '
        Me.txtLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLog.Location = New System.Drawing.Point(3, 3)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLog.Size = New System.Drawing.Size(636, 465)
        Me.txtLog.TabIndex = 1
        '
        'fmAllProfiles
        '
        Me.fmAllProfiles.CanModifyText = True
        Me.fmAllProfiles.Contents = ""
        Me.fmAllProfiles.Dirty = False
        Me.fmAllProfiles.ExecuteCommand = ""
        Me.fmAllProfiles.FileLines = CType(resources.GetObject("fmAllProfiles.FileLines"), System.Collections.ArrayList)
        Me.fmAllProfiles.FileName = ""
        Me.fmAllProfiles.FileNameSTDLIST = ""
        Me.fmAllProfiles.Location = New System.Drawing.Point(330, 12)
        Me.fmAllProfiles.Name = "fmAllProfiles"
        Me.fmAllProfiles.RootDirectory = ""
        Me.fmAllProfiles.Size = New System.Drawing.Size(197, 119)
        Me.fmAllProfiles.TabIndex = 112
        '
        'fmProfileDesc
        '
        Me.fmProfileDesc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fmProfileDesc.CanModifyText = True
        Me.fmProfileDesc.Contents = ""
        Me.fmProfileDesc.Dirty = False
        Me.fmProfileDesc.ExecuteCommand = ""
        Me.fmProfileDesc.FileLines = CType(resources.GetObject("fmProfileDesc.FileLines"), System.Collections.ArrayList)
        Me.fmProfileDesc.FileName = ""
        Me.fmProfileDesc.FileNameSTDLIST = ""
        Me.fmProfileDesc.Location = New System.Drawing.Point(3, 3)
        Me.fmProfileDesc.Name = "fmProfileDesc"
        Me.fmProfileDesc.RootDirectory = ""
        Me.fmProfileDesc.Size = New System.Drawing.Size(608, 229)
        Me.fmProfileDesc.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.fmProfileDesc, "Profile Description")
        '
        'fmProfileRules
        '
        Me.fmProfileRules.CanModifyText = True
        Me.fmProfileRules.Contents = ""
        Me.fmProfileRules.Dirty = False
        Me.fmProfileRules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmProfileRules.ExecuteCommand = ""
        Me.fmProfileRules.FileLines = CType(resources.GetObject("fmProfileRules.FileLines"), System.Collections.ArrayList)
        Me.fmProfileRules.FileName = ""
        Me.fmProfileRules.FileNameSTDLIST = ""
        Me.fmProfileRules.Location = New System.Drawing.Point(3, 3)
        Me.fmProfileRules.Name = "fmProfileRules"
        Me.fmProfileRules.RootDirectory = ""
        Me.fmProfileRules.Size = New System.Drawing.Size(608, 229)
        Me.fmProfileRules.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.fmProfileRules, "Profile Description")
        '
        'fmProfileParms
        '
        Me.fmProfileParms.CanModifyText = True
        Me.fmProfileParms.Contents = ""
        Me.fmProfileParms.Dirty = False
        Me.fmProfileParms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmProfileParms.ExecuteCommand = ""
        Me.fmProfileParms.FileLines = CType(resources.GetObject("fmProfileParms.FileLines"), System.Collections.ArrayList)
        Me.fmProfileParms.FileName = ""
        Me.fmProfileParms.FileNameSTDLIST = ""
        Me.fmProfileParms.Location = New System.Drawing.Point(3, 3)
        Me.fmProfileParms.Name = "fmProfileParms"
        Me.fmProfileParms.RootDirectory = ""
        Me.fmProfileParms.Size = New System.Drawing.Size(608, 229)
        Me.fmProfileParms.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.fmProfileParms, "Profile Description")
        '
        'fmStepsDesc
        '
        Me.fmStepsDesc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fmStepsDesc.CanModifyText = True
        Me.fmStepsDesc.Contents = ""
        Me.fmStepsDesc.Dirty = False
        Me.fmStepsDesc.ExecuteCommand = ""
        Me.fmStepsDesc.FileLines = CType(resources.GetObject("fmStepsDesc.FileLines"), System.Collections.ArrayList)
        Me.fmStepsDesc.FileName = ""
        Me.fmStepsDesc.FileNameSTDLIST = ""
        Me.fmStepsDesc.Location = New System.Drawing.Point(3, 3)
        Me.fmStepsDesc.Name = "fmStepsDesc"
        Me.fmStepsDesc.RootDirectory = ""
        Me.fmStepsDesc.Size = New System.Drawing.Size(608, 288)
        Me.fmStepsDesc.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.fmStepsDesc, "Profile Description")
        '
        'fmStepsPrereq
        '
        Me.fmStepsPrereq.CanModifyText = True
        Me.fmStepsPrereq.Contents = ""
        Me.fmStepsPrereq.Dirty = False
        Me.fmStepsPrereq.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmStepsPrereq.ExecuteCommand = ""
        Me.fmStepsPrereq.FileLines = CType(resources.GetObject("fmStepsPrereq.FileLines"), System.Collections.ArrayList)
        Me.fmStepsPrereq.FileName = ""
        Me.fmStepsPrereq.FileNameSTDLIST = ""
        Me.fmStepsPrereq.Location = New System.Drawing.Point(3, 3)
        Me.fmStepsPrereq.Name = "fmStepsPrereq"
        Me.fmStepsPrereq.RootDirectory = ""
        Me.fmStepsPrereq.Size = New System.Drawing.Size(608, 288)
        Me.fmStepsPrereq.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.fmStepsPrereq, "Profile Description")
        '
        'fmStepsRules
        '
        Me.fmStepsRules.CanModifyText = True
        Me.fmStepsRules.Contents = ""
        Me.fmStepsRules.Dirty = False
        Me.fmStepsRules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmStepsRules.ExecuteCommand = ""
        Me.fmStepsRules.FileLines = CType(resources.GetObject("fmStepsRules.FileLines"), System.Collections.ArrayList)
        Me.fmStepsRules.FileName = ""
        Me.fmStepsRules.FileNameSTDLIST = ""
        Me.fmStepsRules.Location = New System.Drawing.Point(3, 3)
        Me.fmStepsRules.Name = "fmStepsRules"
        Me.fmStepsRules.RootDirectory = ""
        Me.fmStepsRules.Size = New System.Drawing.Size(608, 288)
        Me.fmStepsRules.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.fmStepsRules, "Profile Description")
        '
        'fmStepsParms
        '
        Me.fmStepsParms.CanModifyText = True
        Me.fmStepsParms.Contents = ""
        Me.fmStepsParms.Dirty = False
        Me.fmStepsParms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmStepsParms.ExecuteCommand = ""
        Me.fmStepsParms.FileLines = CType(resources.GetObject("fmStepsParms.FileLines"), System.Collections.ArrayList)
        Me.fmStepsParms.FileName = ""
        Me.fmStepsParms.FileNameSTDLIST = ""
        Me.fmStepsParms.Location = New System.Drawing.Point(3, 3)
        Me.fmStepsParms.Name = "fmStepsParms"
        Me.fmStepsParms.RootDirectory = ""
        Me.fmStepsParms.Size = New System.Drawing.Size(608, 288)
        Me.fmStepsParms.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.fmStepsParms, "Profile Description")
        '
        'fmStepsJCL
        '
        Me.fmStepsJCL.CanModifyText = True
        Me.fmStepsJCL.Contents = ""
        Me.fmStepsJCL.Dirty = False
        Me.fmStepsJCL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmStepsJCL.ExecuteCommand = ""
        Me.fmStepsJCL.FileLines = CType(resources.GetObject("fmStepsJCL.FileLines"), System.Collections.ArrayList)
        Me.fmStepsJCL.FileName = ""
        Me.fmStepsJCL.FileNameSTDLIST = ""
        Me.fmStepsJCL.Location = New System.Drawing.Point(3, 3)
        Me.fmStepsJCL.Name = "fmStepsJCL"
        Me.fmStepsJCL.RootDirectory = ""
        Me.fmStepsJCL.Size = New System.Drawing.Size(608, 288)
        Me.fmStepsJCL.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.fmStepsJCL, "Profile Description")
        '
        'fmStepsReset
        '
        Me.fmStepsReset.CanModifyText = True
        Me.fmStepsReset.Contents = ""
        Me.fmStepsReset.Dirty = False
        Me.fmStepsReset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmStepsReset.ExecuteCommand = ""
        Me.fmStepsReset.FileLines = CType(resources.GetObject("fmStepsReset.FileLines"), System.Collections.ArrayList)
        Me.fmStepsReset.FileName = ""
        Me.fmStepsReset.FileNameSTDLIST = ""
        Me.fmStepsReset.Location = New System.Drawing.Point(3, 3)
        Me.fmStepsReset.Name = "fmStepsReset"
        Me.fmStepsReset.RootDirectory = ""
        Me.fmStepsReset.Size = New System.Drawing.Size(608, 288)
        Me.fmStepsReset.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.fmStepsReset, "Profile Description")
        '
        'fmJCLLaunch
        '
        Me.fmJCLLaunch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fmJCLLaunch.CanModifyText = True
        Me.fmJCLLaunch.Contents = ""
        Me.fmJCLLaunch.Dirty = False
        Me.fmJCLLaunch.ExecuteCommand = ""
        Me.fmJCLLaunch.FileLines = CType(resources.GetObject("fmJCLLaunch.FileLines"), System.Collections.ArrayList)
        Me.fmJCLLaunch.FileName = ""
        Me.fmJCLLaunch.FileNameSTDLIST = ""
        Me.fmJCLLaunch.Location = New System.Drawing.Point(3, 3)
        Me.fmJCLLaunch.Name = "fmJCLLaunch"
        Me.fmJCLLaunch.RootDirectory = ""
        Me.fmJCLLaunch.Size = New System.Drawing.Size(608, 369)
        Me.fmJCLLaunch.TabIndex = 108
        Me.ToolTip1.SetToolTip(Me.fmJCLLaunch, "JCL Settings for job")
        '
        'fmLaunchResult
        '
        Me.fmLaunchResult.CanModifyText = True
        Me.fmLaunchResult.Contents = ""
        Me.fmLaunchResult.Dirty = False
        Me.fmLaunchResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmLaunchResult.ExecuteCommand = ""
        Me.fmLaunchResult.FileLines = CType(resources.GetObject("fmLaunchResult.FileLines"), System.Collections.ArrayList)
        Me.fmLaunchResult.FileName = ""
        Me.fmLaunchResult.FileNameSTDLIST = ""
        Me.fmLaunchResult.Location = New System.Drawing.Point(3, 3)
        Me.fmLaunchResult.Name = "fmLaunchResult"
        Me.fmLaunchResult.RootDirectory = ""
        Me.fmLaunchResult.Size = New System.Drawing.Size(608, 401)
        Me.fmLaunchResult.TabIndex = 109
        Me.ToolTip1.SetToolTip(Me.fmLaunchResult, "JCL Settings for job")
        '
        'fmParms
        '
        Me.fmParms.CanModifyText = True
        Me.fmParms.Contents = ""
        Me.fmParms.Dirty = False
        Me.fmParms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmParms.ExecuteCommand = ""
        Me.fmParms.FileLines = CType(resources.GetObject("fmParms.FileLines"), System.Collections.ArrayList)
        Me.fmParms.FileName = ""
        Me.fmParms.FileNameSTDLIST = ""
        Me.fmParms.Location = New System.Drawing.Point(3, 3)
        Me.fmParms.Name = "fmParms"
        Me.fmParms.RootDirectory = ""
        Me.fmParms.Size = New System.Drawing.Size(622, 433)
        Me.fmParms.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.fmParms, "Parameters for Job")
        '
        'fmJCLOriginal
        '
        Me.fmJCLOriginal.CanModifyText = True
        Me.fmJCLOriginal.Contents = ""
        Me.fmJCLOriginal.Dirty = False
        Me.fmJCLOriginal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmJCLOriginal.ExecuteCommand = ""
        Me.fmJCLOriginal.FileLines = CType(resources.GetObject("fmJCLOriginal.FileLines"), System.Collections.ArrayList)
        Me.fmJCLOriginal.FileName = ""
        Me.fmJCLOriginal.FileNameSTDLIST = ""
        Me.fmJCLOriginal.Location = New System.Drawing.Point(3, 3)
        Me.fmJCLOriginal.Name = "fmJCLOriginal"
        Me.fmJCLOriginal.RootDirectory = ""
        Me.fmJCLOriginal.Size = New System.Drawing.Size(622, 433)
        Me.fmJCLOriginal.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.fmJCLOriginal, "Original JCL for Job")
        '
        'fmSTDLIST
        '
        Me.fmSTDLIST.CanModifyText = True
        Me.fmSTDLIST.Contents = ""
        Me.fmSTDLIST.Dirty = False
        Me.fmSTDLIST.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmSTDLIST.ExecuteCommand = ""
        Me.fmSTDLIST.FileLines = CType(resources.GetObject("fmSTDLIST.FileLines"), System.Collections.ArrayList)
        Me.fmSTDLIST.FileName = ""
        Me.fmSTDLIST.FileNameSTDLIST = ""
        Me.fmSTDLIST.Location = New System.Drawing.Point(3, 3)
        Me.fmSTDLIST.Name = "fmSTDLIST"
        Me.fmSTDLIST.RootDirectory = ""
        Me.fmSTDLIST.Size = New System.Drawing.Size(622, 433)
        Me.fmSTDLIST.TabIndex = 107
        Me.ToolTip1.SetToolTip(Me.fmSTDLIST, "$STDLIST from JOB")
        '
        'fmDebug
        '
        Me.fmDebug.CanModifyText = True
        Me.fmDebug.Contents = ""
        Me.fmDebug.Dirty = False
        Me.fmDebug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmDebug.ExecuteCommand = ""
        Me.fmDebug.FileLines = CType(resources.GetObject("fmDebug.FileLines"), System.Collections.ArrayList)
        Me.fmDebug.FileName = ""
        Me.fmDebug.FileNameSTDLIST = ""
        Me.fmDebug.Location = New System.Drawing.Point(3, 3)
        Me.fmDebug.Name = "fmDebug"
        Me.fmDebug.RootDirectory = ""
        Me.fmDebug.Size = New System.Drawing.Size(622, 433)
        Me.fmDebug.TabIndex = 107
        Me.ToolTip1.SetToolTip(Me.fmDebug, "Debug file from JOB")
        '
        'fmLog
        '
        Me.fmLog.CanModifyText = True
        Me.fmLog.Contents = ""
        Me.fmLog.Dirty = False
        Me.fmLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fmLog.ExecuteCommand = ""
        Me.fmLog.FileLines = CType(resources.GetObject("fmLog.FileLines"), System.Collections.ArrayList)
        Me.fmLog.FileName = ""
        Me.fmLog.FileNameSTDLIST = ""
        Me.fmLog.Location = New System.Drawing.Point(3, 3)
        Me.fmLog.Name = "fmLog"
        Me.fmLog.RootDirectory = ""
        Me.fmLog.Size = New System.Drawing.Size(622, 433)
        Me.fmLog.TabIndex = 107
        Me.ToolTip1.SetToolTip(Me.fmLog, "Log file from JOB")
        '
        'fmShowjob
        '
        Me.fmShowjob.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fmShowjob.CanModifyText = True
        Me.fmShowjob.Contents = ""
        Me.fmShowjob.Dirty = False
        Me.fmShowjob.ExecuteCommand = ""
        Me.fmShowjob.FileLines = CType(resources.GetObject("fmShowjob.FileLines"), System.Collections.ArrayList)
        Me.fmShowjob.FileName = ""
        Me.fmShowjob.FileNameSTDLIST = ""
        Me.fmShowjob.Location = New System.Drawing.Point(3, 3)
        Me.fmShowjob.Name = "fmShowjob"
        Me.fmShowjob.RootDirectory = ""
        Me.fmShowjob.Size = New System.Drawing.Size(622, 401)
        Me.fmShowjob.TabIndex = 107
        Me.ToolTip1.SetToolTip(Me.fmShowjob, "Showjob Results")
        '
        'dgvSteps
        '
        Me.dgvSteps.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSteps.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cStep, Me.cRunDate, Me.cRunTime, Me.cReset})
        Me.dgvSteps.Location = New System.Drawing.Point(32, 7)
        Me.dgvSteps.Name = "dgvSteps"
        Me.dgvSteps.Size = New System.Drawing.Size(448, 103)
        Me.dgvSteps.TabIndex = 3
        '
        'cStep
        '
        Me.cStep.HeaderText = "Steps"
        Me.cStep.Name = "cStep"
        Me.cStep.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cStep.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'cRunDate
        '
        Me.cRunDate.HeaderText = "Run Date"
        Me.cRunDate.Name = "cRunDate"
        '
        'cRunTime
        '
        Me.cRunTime.HeaderText = "Run Time"
        Me.cRunTime.Name = "cRunTime"
        '
        'cReset
        '
        Me.cReset.HeaderText = "Reset"
        Me.cReset.Name = "cReset"
        '
        'tpProfileDistricts
        '
        Me.tpProfileDistricts.Controls.Add(Me.UcDistricts1)
        Me.tpProfileDistricts.Location = New System.Drawing.Point(4, 22)
        Me.tpProfileDistricts.Name = "tpProfileDistricts"
        Me.tpProfileDistricts.Padding = New System.Windows.Forms.Padding(3)
        Me.tpProfileDistricts.Size = New System.Drawing.Size(614, 235)
        Me.tpProfileDistricts.TabIndex = 3
        Me.tpProfileDistricts.Text = "Districts"
        Me.tpProfileDistricts.UseVisualStyleBackColor = True
        '
        'UcDistricts1
        '
        Me.UcDistricts1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcDistricts1.Location = New System.Drawing.Point(3, 3)
        Me.UcDistricts1.Name = "UcDistricts1"
        Me.UcDistricts1.Size = New System.Drawing.Size(608, 229)
        Me.UcDistricts1.TabIndex = 1
        '
        'ucPRDAPY
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tabMain)
        Me.Name = "ucPRDAPY"
        Me.Size = New System.Drawing.Size(650, 497)
        Me.tabMain.ResumeLayout(False)
        Me.tpSetup.ResumeLayout(False)
        Me.tcSetup.ResumeLayout(False)
        Me.tpSetupProfiles.ResumeLayout(False)
        Me.tpSetupProfiles.PerformLayout()
        Me.tcSetupProfile.ResumeLayout(False)
        Me.tpProfileDesc.ResumeLayout(False)
        Me.tpProfileRules.ResumeLayout(False)
        Me.tpProfileParms.ResumeLayout(False)
        Me.tpSetupSteps.ResumeLayout(False)
        Me.tpSetupSteps.PerformLayout()
        Me.tcSetupSteps.ResumeLayout(False)
        Me.tpSetupStepsDesc.ResumeLayout(False)
        Me.tpSetupStepsPrereq.ResumeLayout(False)
        Me.tpSetupStepsRules.ResumeLayout(False)
        Me.tpSetupStepsParms.ResumeLayout(False)
        Me.tpSetupStepsJCL.ResumeLayout(False)
        Me.tpSetupStepsReset.ResumeLayout(False)
        Me.tpProcess.ResumeLayout(False)
        Me.tabSetup.ResumeLayout(False)
        Me.tpSetupMain.ResumeLayout(False)
        Me.grpSelection.ResumeLayout(False)
        Me.grpSelection.PerformLayout()
        Me.tpSetupLaunch.ResumeLayout(False)
        Me.tabLaunch.ResumeLayout(False)
        Me.tpLaunchJCL.ResumeLayout(False)
        Me.tpLaunchJCL.PerformLayout()
        Me.tpLaunchResult.ResumeLayout(False)
        Me.tpSetupParms.ResumeLayout(False)
        Me.tpSetupJCL.ResumeLayout(False)
        Me.tpSetupSTDLIST.ResumeLayout(False)
        Me.tpSetupDebug.ResumeLayout(False)
        Me.tpSetupError.ResumeLayout(False)
        Me.tpSetupShowjob.ResumeLayout(False)
        Me.tpMainLog.ResumeLayout(False)
        Me.tpMainLog.PerformLayout()
        CType(Me.dgvSteps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpProfileDistricts.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tpSetup As System.Windows.Forms.TabPage
    Friend WithEvents tpProcess As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tpMainLog As System.Windows.Forms.TabPage
    Friend WithEvents tpSetupJCL As System.Windows.Forms.TabPage
    Friend WithEvents fmJCLOriginal As JalnoTor.ucFileMaint
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents tabSetup As System.Windows.Forms.TabControl
    Friend WithEvents tpSetupMain As System.Windows.Forms.TabPage
    Friend WithEvents grpSelection As System.Windows.Forms.GroupBox
    Friend WithEvents btnReadResults As System.Windows.Forms.Button
    Friend WithEvents btnExecuteJob As System.Windows.Forms.Button
    Friend WithEvents btnWriteJob As System.Windows.Forms.Button
    Friend WithEvents btnReadSetup As System.Windows.Forms.Button
    Friend WithEvents lblReptName As System.Windows.Forms.Label
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents qdatFromDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents qtxtReptTitle As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents tpSetupLaunch As System.Windows.Forms.TabPage
    Friend WithEvents tpSetupSTDLIST As System.Windows.Forms.TabPage
    Friend WithEvents fmSTDLIST As JalnoTor.ucFileMaint
    Friend WithEvents tpSetupParms As System.Windows.Forms.TabPage
    Friend WithEvents fmParms As JalnoTor.ucFileMaint
    Friend WithEvents tpSetupDebug As System.Windows.Forms.TabPage
    Friend WithEvents fmDebug As JalnoTor.ucFileMaint
    Friend WithEvents tpSetupError As System.Windows.Forms.TabPage
    Friend WithEvents fmLog As JalnoTor.ucFileMaint
    Friend WithEvents tpSetupShowjob As System.Windows.Forms.TabPage
    Friend WithEvents btnShowjob As System.Windows.Forms.Button
    Friend WithEvents fmShowjob As JalnoTor.ucFileMaint
    Friend WithEvents btnCheckFileExists As System.Windows.Forms.Button
    Friend WithEvents tabLaunch As System.Windows.Forms.TabControl
    Friend WithEvents tpLaunchJCL As System.Windows.Forms.TabPage
    Friend WithEvents fmJCLLaunch As JalnoTor.ucFileMaint
    Friend WithEvents tpLaunchResult As System.Windows.Forms.TabPage
    Friend WithEvents fmLaunchResult As JalnoTor.ucFileMaint
    Friend WithEvents btnLaunch As System.Windows.Forms.Button
    Friend WithEvents chkRedirectDebug As System.Windows.Forms.CheckBox
    Friend WithEvents chkRedirectLog As System.Windows.Forms.CheckBox
    Friend WithEvents btnUpdateJCL As System.Windows.Forms.Button
    Friend WithEvents tcSetup As System.Windows.Forms.TabControl
    Friend WithEvents tpSetupProfiles As System.Windows.Forms.TabPage
    Friend WithEvents tcSetupProfile As System.Windows.Forms.TabControl
    Friend WithEvents tpProfileDesc As System.Windows.Forms.TabPage
    Friend WithEvents fmProfileDesc As JalnoTor.ucFileMaint
    Friend WithEvents tpProfileRules As System.Windows.Forms.TabPage
    Friend WithEvents fmProfileRules As JalnoTor.ucFileMaint
    Friend WithEvents tpProfileParms As System.Windows.Forms.TabPage
    Friend WithEvents fmProfileParms As JalnoTor.ucFileMaint
    Friend WithEvents chkProfileLocked As System.Windows.Forms.CheckBox
    Friend WithEvents btnHowTo As System.Windows.Forms.Button
    Friend WithEvents btnRename As System.Windows.Forms.Button
    Friend WithEvents lblProfile As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents lstProfiles As System.Windows.Forms.ListBox
    Friend WithEvents tpSetupSteps As System.Windows.Forms.TabPage
    Friend WithEvents tcSetupSteps As System.Windows.Forms.TabControl
    Friend WithEvents tpSetupStepsDesc As System.Windows.Forms.TabPage
    Friend WithEvents fmStepsDesc As JalnoTor.ucFileMaint
    Friend WithEvents tpSetupStepsRules As System.Windows.Forms.TabPage
    Friend WithEvents fmStepsRules As JalnoTor.ucFileMaint
    Friend WithEvents tpSetupStepsParms As System.Windows.Forms.TabPage
    Friend WithEvents fmStepsParms As JalnoTor.ucFileMaint
    Friend WithEvents tpSetupStepsPrereq As System.Windows.Forms.TabPage
    Friend WithEvents fmStepsPrereq As JalnoTor.ucFileMaint
    Friend WithEvents tpSetupStepsJCL As System.Windows.Forms.TabPage
    Friend WithEvents fmStepsJCL As JalnoTor.ucFileMaint
    Friend WithEvents tpSetupStepsReset As System.Windows.Forms.TabPage
    Friend WithEvents fmStepsReset As JalnoTor.ucFileMaint
    Friend WithEvents lblStep As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lstSteps As System.Windows.Forms.ListBox
    Friend WithEvents fmAllProfiles As JalnoTor.ucFileMaint
    Friend WithEvents dgvSteps As System.Windows.Forms.DataGridView
    Friend WithEvents cStep As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents cRunDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cRunTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cReset As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents tpProfileDistricts As System.Windows.Forms.TabPage
    Friend WithEvents UcDistricts1 As ucDistricts
End Class
