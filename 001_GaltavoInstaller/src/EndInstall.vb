''' <summary>
''' The end step: GarroTor is installed, and Finish closes the wizard.
''' </summary>
Public Class EndInstall

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form1.Close()
    End Sub
End Class
