<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucDistricts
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
        Me.grpDistrict = New System.Windows.Forms.GroupBox
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.btnRemoveAll = New System.Windows.Forms.Button
        Me.btnAddAll = New System.Windows.Forms.Button
        Me.qlstBxTo = New System.Windows.Forms.ListBox
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.qlstBxFrom = New System.Windows.Forms.ListBox
        Me.grpDistrict.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDistrict
        '
        Me.grpDistrict.Controls.Add(Me.lblTo)
        Me.grpDistrict.Controls.Add(Me.lblFrom)
        Me.grpDistrict.Controls.Add(Me.btnRemoveAll)
        Me.grpDistrict.Controls.Add(Me.btnAddAll)
        Me.grpDistrict.Controls.Add(Me.qlstBxTo)
        Me.grpDistrict.Controls.Add(Me.btnRemove)
        Me.grpDistrict.Controls.Add(Me.btnAdd)
        Me.grpDistrict.Controls.Add(Me.qlstBxFrom)
        Me.grpDistrict.Location = New System.Drawing.Point(3, 3)
        Me.grpDistrict.Name = "grpDistrict"
        Me.grpDistrict.Size = New System.Drawing.Size(573, 340)
        Me.grpDistrict.TabIndex = 1
        Me.grpDistrict.TabStop = False
        Me.grpDistrict.Text = "District Selection"
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Location = New System.Drawing.Point(393, 34)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(107, 13)
        Me.lblTo.TabIndex = 224
        Me.lblTo.Text = "-- Selected Districts --"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(67, 34)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(108, 13)
        Me.lblFrom.TabIndex = 223
        Me.lblFrom.Text = "-- Available Districts --"
        '
        'btnRemoveAll
        '
        Me.btnRemoveAll.Location = New System.Drawing.Point(245, 164)
        Me.btnRemoveAll.Name = "btnRemoveAll"
        Me.btnRemoveAll.Size = New System.Drawing.Size(77, 23)
        Me.btnRemoveAll.TabIndex = 6
        Me.btnRemoveAll.Text = "Remove All"
        Me.btnRemoveAll.UseVisualStyleBackColor = True
        '
        'btnAddAll
        '
        Me.btnAddAll.Location = New System.Drawing.Point(245, 110)
        Me.btnAddAll.Name = "btnAddAll"
        Me.btnAddAll.Size = New System.Drawing.Size(77, 23)
        Me.btnAddAll.TabIndex = 4
        Me.btnAddAll.Text = "Add All"
        Me.btnAddAll.UseVisualStyleBackColor = True
        '
        'qlstBxTo
        '
        Me.qlstBxTo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlstBxTo.FormattingEnabled = True
        Me.qlstBxTo.Location = New System.Drawing.Point(330, 52)
        Me.qlstBxTo.Name = "qlstBxTo"
        Me.qlstBxTo.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.qlstBxTo.Size = New System.Drawing.Size(237, 277)
        Me.qlstBxTo.Sorted = True
        Me.qlstBxTo.TabIndex = 7
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(245, 137)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(77, 23)
        Me.btnRemove.TabIndex = 5
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(245, 83)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(77, 23)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'qlstBxFrom
        '
        Me.qlstBxFrom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlstBxFrom.FormattingEnabled = True
        Me.qlstBxFrom.Location = New System.Drawing.Point(6, 52)
        Me.qlstBxFrom.Name = "qlstBxFrom"
        Me.qlstBxFrom.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.qlstBxFrom.Size = New System.Drawing.Size(233, 277)
        Me.qlstBxFrom.Sorted = True
        Me.qlstBxFrom.TabIndex = 2
        '
        'ucDistricts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpDistrict)
        Me.Name = "ucDistricts"
        Me.Size = New System.Drawing.Size(598, 365)
        Me.grpDistrict.ResumeLayout(False)
        Me.grpDistrict.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpDistrict As System.Windows.Forms.GroupBox
    Friend WithEvents btnRemoveAll As System.Windows.Forms.Button
    Friend WithEvents btnAddAll As System.Windows.Forms.Button
    Friend WithEvents qlstBxTo As System.Windows.Forms.ListBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents qlstBxFrom As System.Windows.Forms.ListBox
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label

End Class
