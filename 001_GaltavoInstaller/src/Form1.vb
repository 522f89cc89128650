''' <summary>
''' The wizard's window: one step at a time in Panel1, starting with the welcome step.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' The folder that GarroTor is installed into: the Path step sets it, ProcessInstall reads it.
    ''' </summary>
    Public PercorsoEseguibile As String

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PreImage.TopLevel = False
        PreImage.Dock = DockStyle.Fill
        Panel1.Controls.Add(PreImage)
        PreImage.Visible = True
    End Sub
End Class
