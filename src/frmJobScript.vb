''' <summary>
''' Shows the job script of the last submit; frmReport fills RichTextBox1.
''' </summary>
Public Class frmJobScript
    Inherits Form
    Friend WithEvents RichTextBox1 As RichTextBox

    Public Sub New()
        RichTextBox1 = New RichTextBox With {.Name = "RichTextBox1", .Dock = DockStyle.Fill, .ReadOnly = True, .Font = New Font("Courier New", 9.0!)}
        Controls.Add(RichTextBox1)
        Text = "Job Script"
        Size = New Size(640, 400)
    End Sub
End Class
