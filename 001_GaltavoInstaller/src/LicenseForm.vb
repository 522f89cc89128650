''' <summary>
''' The licence step: RichTextBox1 holds the licence that PreImage puts there.
''' </summary>
Public Class LicenseForm

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Path.TopLevel = False
        Path.Visible = True
        Form1.Panel1.Controls.Add(Path)
        Path.Dock = DockStyle.Fill
        Me.Visible = False
        Form1.Activate()
    End Sub
End Class
