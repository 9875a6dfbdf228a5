''' <summary>
''' Lets the user choose the main tree's back colour, text colour and boldness, previewing them on a
''' sample tree before anything is saved. Load copies the shared settings into the two colour fields
''' and the checkbox, and every later change redraws the preview from them. OK writes them back to
''' the settings and asks the main form to restyle its tree, while Cancel closes without saving.
''' </summary>
Public Class frmPreferences


    ''' <summary>
    ''' Working copies edited by this dialog; the shared settings change only in ApplyColorPrefs.
    ''' </summary>
    Private _TreeBackColor As Color
    Private _TreeForeColor As Color

	Private Sub frmPreferences_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SetupColorPrefs()
    End Sub

	Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
		Try
			' Any error here is ignored, so OK still closes the dialog.
			ApplyColorPrefs()
		Catch ex As Exception
		End Try
		Me.Close()
	End Sub

	Private Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub

	Private Sub MainTreeColorButton_Click(sender As System.Object, e As System.EventArgs) Handles btnMainTreeForeColor.Click, btnMainTreeBackColor.Click
		ChangeColorHandler(sender, e)
	End Sub

	Private Sub ChangeColorHandler(sender As Object, e As EventArgs)
		Try
			Dim btnClicked As Button
			btnClicked = CType(sender, Button)
			With Me.ColorDialog1
				' The button's name picks which stored colour the dialog opens on.
				Select Case btnClicked.Name
					Case "btnMainTreeForeColor"
						.Color = _TreeForeColor
					Case "btnMainTreeBackColor"
						.Color = _TreeBackColor
				End Select

				If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
					Select Case btnClicked.Name
						Case "btnMainTreeForeColor"
							' An ARGB value of 0 (all channels zero, fully transparent) becomes
							' black for text, and white for the background below.
							If .Color.ToArgb.ToString = "0" Then
								.Color = Color.Black
							End If
							_TreeForeColor = .Color
						Case "btnMainTreeBackColor"
							If .Color.ToArgb.ToString = "0" Then
								.Color = Color.White
							End If
							_TreeBackColor = .Color

					End Select
					ShowMainTreePreview()
				Else
					Exit Sub
				End If

			End With
		Catch ex As Exception

		End Try

	End Sub

	Private Sub ShowMainTreePreview()

		Try
			Me.treeMain.BackColor = _TreeBackColor
			Me.treeMain.ForeColor = _TreeForeColor
			Me.btnMainTreeBackColor.BackColor = _TreeBackColor
			Me.btnMainTreeForeColor.BackColor = _TreeForeColor
			' A font this preview made before is released once replaced; the inherited one is not.
			Dim oldFont As Font = Me.treeMain.Font
			If Me.chkMainTreeBold.Checked Then
				Me.treeMain.Font = New Font(Me.treeMain.Font, FontStyle.Bold)
			Else
				Me.treeMain.Font = New Font(Me.treeMain.Font, FontStyle.Regular)
			End If
			If oldFont IsNot Me.Font Then oldFont.Dispose()

		Catch ex As Exception

		End Try

	End Sub

	Private Sub chkMainTreeBold_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkMainTreeBold.CheckedChanged
		ShowMainTreePreview()
	End Sub

	Private Sub ApplyColorPrefs()

		' Settings are stored before the main form is restyled, so they are kept even if that call
		' fails.
		SettingsTreeBackColor = _TreeBackColor
		SettingsTreeForeColor = _TreeForeColor
		SettingsTreeBold = Me.chkMainTreeBold.Checked
		Try
			EntryPoint._frmMain.SetTreeColors()
		Catch ex As Exception
			MsgBox("The main tree colours could not be applied: " & ex.Message, MsgBoxStyle.Exclamation, "Tree Colors")

		Finally
			' Lets pending messages run, so the main tree can repaint before this dialog closes.
			Application.DoEvents()
		End Try
		
	End Sub

	Private Sub btnDefault_Click(sender As System.Object, e As System.EventArgs) Handles btnDefault.Click
		_TreeBackColor = Color.White
		_TreeForeColor = Color.Black
		' Changing Checked also raises CheckedChanged, which redraws the preview again.
		Me.chkMainTreeBold.Checked = True
		ShowMainTreePreview()

	End Sub

	Private Sub SetupColorPrefs()
		_TreeBackColor = SettingsTreeBackColor
		_TreeForeColor = SettingsTreeForeColor
		Me.chkMainTreeBold.Checked = SettingsTreeBold
		ShowMainTreePreview()
	End Sub

End Class
