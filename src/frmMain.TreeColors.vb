Imports TELTANORSystem.TELTANORNetDatabases

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	Implements TELTANORSystem.TELTANORNetBase.ITerminator

	Private Sub tsmMainTreeColor_Click(sender As Object, e As System.EventArgs) Handles tsmMainTreeColor.Click
		' The dialog is modal, so the main tree changes only once OK applies the settings and
		' calls SetTreeColors.
		My.Forms.frmPreferences.ShowDialog()
	End Sub

	Public Sub SetTreeColors()
		Try
			'Tree objects
			With Me.tvFinance
				.BackColor = SettingsTreeBackColor
				.ForeColor = SettingsTreeForeColor
				If SettingsTreeBold Then
					' Building from the current font keeps its family and size. The style replaces
					' the old one, so Regular also clears bold.
					.Font = New Font(.Font, FontStyle.Bold)
				Else
					.Font = New Font(.Font, FontStyle.Regular)
				End If
			End With
		Catch ex As Exception

		End Try
	End Sub

#Region "Delegates"
	'will be using a delegate so I can invoke it on a calculation thread and pass information to the main thread
	Private Delegate Sub UpdateAcctClassClipText(clipText As String)

#End Region

End Class
