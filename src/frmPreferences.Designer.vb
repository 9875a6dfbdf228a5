<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreferences
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
		Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sample Node")
		Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sample Root", New System.Windows.Forms.TreeNode() {TreeNode1})
		Me.GroupBox4 = New System.Windows.Forms.GroupBox()
		Me.btnDefault = New System.Windows.Forms.Button()
		Me.chkMainTreeBold = New System.Windows.Forms.CheckBox()
		Me.treeMain = New System.Windows.Forms.TreeView()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.btnMainTreeForeColor = New System.Windows.Forms.Button()
		Me.btnMainTreeBackColor = New System.Windows.Forms.Button()
		Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
		Me.btnOK = New System.Windows.Forms.Button()
		Me.btnCancel = New System.Windows.Forms.Button()
		Me.GroupBox4.SuspendLayout()
		Me.SuspendLayout()
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.btnDefault)
		Me.GroupBox4.Controls.Add(Me.chkMainTreeBold)
		Me.GroupBox4.Controls.Add(Me.treeMain)
		Me.GroupBox4.Controls.Add(Me.Label4)
		Me.GroupBox4.Controls.Add(Me.Label5)
		Me.GroupBox4.Controls.Add(Me.btnMainTreeForeColor)
		Me.GroupBox4.Controls.Add(Me.btnMainTreeBackColor)
		Me.GroupBox4.Location = New System.Drawing.Point(12, 12)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(430, 108)
		Me.GroupBox4.TabIndex = 0
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Choose Main Tree Colors"
		'
		'btnDefault
		'
		Me.btnDefault.BackColor = System.Drawing.Color.White
		Me.btnDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnDefault.ForeColor = System.Drawing.Color.Black
		Me.btnDefault.Location = New System.Drawing.Point(124, 77)
		Me.btnDefault.Name = "btnDefault"
		Me.btnDefault.Size = New System.Drawing.Size(79, 25)
		Me.btnDefault.TabIndex = 5
		Me.btnDefault.Text = "&Default"
		Me.btnDefault.UseVisualStyleBackColor = False
		'
		'chkMainTreeBold
		'
		Me.chkMainTreeBold.AutoSize = True
		Me.chkMainTreeBold.Location = New System.Drawing.Point(18, 85)
		Me.chkMainTreeBold.Name = "chkMainTreeBold"
		Me.chkMainTreeBold.Size = New System.Drawing.Size(71, 17)
		Me.chkMainTreeBold.TabIndex = 4
		Me.chkMainTreeBold.Text = "Bold &Font"
		Me.chkMainTreeBold.UseVisualStyleBackColor = True
		'
		'treeMain
		'
		Me.treeMain.BackColor = System.Drawing.Color.White
		Me.treeMain.ForeColor = System.Drawing.Color.Black
		Me.treeMain.Location = New System.Drawing.Point(230, 13)
		Me.treeMain.Name = "treeMain"
		TreeNode1.Name = "Node1"
		TreeNode1.Text = "Sample Node"
		TreeNode2.Name = "Node0"
		TreeNode2.Text = "Sample Root"
		Me.treeMain.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode2})
		Me.treeMain.Size = New System.Drawing.Size(193, 88)
		Me.treeMain.TabIndex = 6
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(124, 27)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(55, 13)
		Me.Label4.TabIndex = 2
		Me.Label4.Text = "Font &Color"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Location = New System.Drawing.Point(18, 27)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(65, 13)
		Me.Label5.TabIndex = 0
		Me.Label5.Text = "&Background"
		'
		'btnMainTreeForeColor
		'
		Me.btnMainTreeForeColor.Location = New System.Drawing.Point(124, 43)
		Me.btnMainTreeForeColor.Name = "btnMainTreeForeColor"
		Me.btnMainTreeForeColor.Size = New System.Drawing.Size(79, 25)
		Me.btnMainTreeForeColor.TabIndex = 3
		Me.btnMainTreeForeColor.Tag = "1"
		Me.btnMainTreeForeColor.UseVisualStyleBackColor = True
		'
		'btnMainTreeBackColor
		'
		Me.btnMainTreeBackColor.Location = New System.Drawing.Point(18, 43)
		Me.btnMainTreeBackColor.Name = "btnMainTreeBackColor"
		Me.btnMainTreeBackColor.Size = New System.Drawing.Size(79, 25)
		Me.btnMainTreeBackColor.TabIndex = 1
		Me.btnMainTreeBackColor.Tag = "1"
		Me.btnMainTreeBackColor.UseVisualStyleBackColor = True
		'
		'btnOK
		'
		Me.btnOK.Location = New System.Drawing.Point(272, 135)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(75, 23)
		Me.btnOK.TabIndex = 1
		Me.btnOK.Text = "OK"
		Me.btnOK.UseVisualStyleBackColor = True
		'
		'btnCancel
		'
		Me.btnCancel.Location = New System.Drawing.Point(367, 135)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(75, 23)
		Me.btnCancel.TabIndex = 2
		Me.btnCancel.Text = "Cancel"
		Me.btnCancel.UseVisualStyleBackColor = True
		'
		'frmPreferences
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(456, 179)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.GroupBox4)
		Me.Name = "frmPreferences"
		Me.Text = "frmPreferences"
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents chkMainTreeBold As System.Windows.Forms.CheckBox
	Friend WithEvents treeMain As System.Windows.Forms.TreeView
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents btnMainTreeForeColor As System.Windows.Forms.Button
	Friend WithEvents btnMainTreeBackColor As System.Windows.Forms.Button
	Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDefault As System.Windows.Forms.Button
End Class
