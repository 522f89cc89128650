Imports System
Imports System.IO
Imports System.Environment


Public Class Path


   ''' <summary>
   ''' Runs only after the OK check; an empty selection is ignored and the previous path stays.
   ''' </summary>
   Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim folderDialog As New FolderBrowserDialog
        ' Mono has no Program Files folder, and its dialog cannot open on an empty one.
        If Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) <> "" Then folderDialog.RootFolder = Environment.SpecialFolder.ProgramFiles
        If folderDialog.ShowDialog() = Windows.Forms.DialogResult.OK And folderDialog.SelectedPath <> "" Then

            Label3.Text = folderDialog.SelectedPath
            Form1.PercorsoEseguibile = folderDialog.SelectedPath
        End If
    End Sub


    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Label3 holds the default path until the user browses, so this covers installs where
        ' Button1 was never used.
        Form1.PercorsoEseguibile = Label3.Text

        ' Must be False before the form is shown and added to Panel1's controls.
        ProcessInstall.TopLevel = False
        ProcessInstall.Visible = True


        Form1.Panel1.Controls.Add(ProcessInstall)
        ProcessInstall.Dock = DockStyle.Fill
        Me.Visible = False
        Form1.Activate()

    End Sub


    Private Sub Path_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label3.Text = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\GarroTor"
    End Sub
End Class
