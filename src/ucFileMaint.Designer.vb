<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFileMaint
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblLinesChars = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblFileName = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.btnUndo = New System.Windows.Forms.Button()
        Me.txtFile = New System.Windows.Forms.RichTextBox()
        Me.pnlOptions = New System.Windows.Forms.Panel()
        Me.btnShowInfo = New System.Windows.Forms.Button()
        Me.pnlOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLinesChars
        '
        Me.lblLinesChars.AutoSize = True
        Me.lblLinesChars.BorderColor = System.Drawing.Color.Blue
        Me.lblLinesChars.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblLinesChars.BorderWidth = 1.3!
        Me.lblLinesChars.Location = New System.Drawing.Point(104, 5)
        Me.lblLinesChars.Name = "lblLinesChars"
        Me.lblLinesChars.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblLinesChars.Size = New System.Drawing.Size(0, 13)
        Me.lblLinesChars.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lblLinesChars, "(Lines/Characters)")
        Me.lblLinesChars.WillDrawBorder = True
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.BorderColor = System.Drawing.Color.Blue
        Me.lblFileName.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblFileName.BorderWidth = 1.3!
        Me.lblFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileName.Location = New System.Drawing.Point(3, 23)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblFileName.Size = New System.Drawing.Size(40, 12)
        Me.lblFileName.TabIndex = 2
        Me.lblFileName.Text = "filename"
        Me.ToolTip1.SetToolTip(Me.lblFileName, "This is the file open in the textbox above.")
        Me.lblFileName.WillDrawBorder = True
        '
        'btnUndo
        '
        Me.btnUndo.Enabled = False
        Me.btnUndo.Location = New System.Drawing.Point(6, 1)
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(59, 19)
        Me.btnUndo.TabIndex = 5
        Me.btnUndo.Text = "Undo"
        Me.ToolTip1.SetToolTip(Me.btnUndo, "Undo changes")
        Me.btnUndo.UseVisualStyleBackColor = True
        '
        'txtFile
        '
        Me.txtFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFile.Location = New System.Drawing.Point(0, 0)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(350, 160)
        Me.txtFile.TabIndex = 3
        Me.txtFile.Text = ""
        Me.txtFile.WordWrap = False
        '
        'pnlOptions
        '
        Me.pnlOptions.Controls.Add(Me.btnUndo)
        Me.pnlOptions.Controls.Add(Me.btnShowInfo)
        Me.pnlOptions.Controls.Add(Me.lblFileName)
        Me.pnlOptions.Controls.Add(Me.lblLinesChars)
        Me.pnlOptions.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlOptions.Location = New System.Drawing.Point(0, 160)
        Me.pnlOptions.Name = "pnlOptions"
        Me.pnlOptions.Size = New System.Drawing.Size(350, 40)
        Me.pnlOptions.TabIndex = 4
        '
        'btnShowInfo
        '
        Me.btnShowInfo.Enabled = False
        Me.btnShowInfo.Location = New System.Drawing.Point(71, 1)
        Me.btnShowInfo.Name = "btnShowInfo"
        Me.btnShowInfo.Size = New System.Drawing.Size(94, 19)
        Me.btnShowInfo.TabIndex = 3
        Me.btnShowInfo.Text = "Show File Info"
        Me.btnShowInfo.UseVisualStyleBackColor = True
        '
        'ucFileMaint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.pnlOptions)
        Me.Name = "ucFileMaint"
        Me.Size = New System.Drawing.Size(350, 200)
        Me.pnlOptions.ResumeLayout(False)
        Me.pnlOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtFile As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
    Friend WithEvents lblLinesChars As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblFileName As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents btnShowInfo As System.Windows.Forms.Button
    Friend WithEvents btnUndo As System.Windows.Forms.Button

End Class
