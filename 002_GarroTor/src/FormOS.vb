''' <summary>
''' Fills three labels with the OS full name, version and installed UI culture, read into fields
''' when the form is created. On load it also picks an ImageList1 icon by the first matching
''' substring of the name: index 0 for "XP", 1 for "Vista" or "7", else 2.
''' </summary>
Public Class FormOS
    Private nomeOS As String = My.Computer.Info.OSFullName
    Private verOs As String = My.Computer.Info.OSVersion
    Private culture As String = My.Computer.Info.InstalledUICulture.DisplayName

    Private Sub FormOS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelOS.Text = nomeOS
        LabelV.Text = verOs
        LabelCult.Text = culture
        If nomeOS.Contains("XP") Then
            PictureBoxOS.Image = ImageList1.Images(0)
        ElseIf nomeOS.Contains("Vista") Then
            PictureBoxOS.Image = ImageList1.Images(1)
        ElseIf nomeOS.Contains("7") Then
            PictureBoxOS.Image = ImageList1.Images(1)
        ElseIf nomeOS.Contains("8") Then
            PictureBoxOS.Image = ImageList1.Images(2)
        Else
            PictureBoxOS.Image = ImageList1.Images(2)
        End If
    End Sub
End Class
