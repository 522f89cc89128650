''' <summary>
''' Stores the running version in the GaltavoVersion setting when the form loads.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Settings.GaltavoVersion = My.Application.Info.Version.ToString
    End Sub
End Class
