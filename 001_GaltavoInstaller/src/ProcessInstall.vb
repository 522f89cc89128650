' Unpacks the bundled executables into Form1.PercorsoEseguibile, starts locals.exe with "-y", then
' on the first timer tick swaps itself for EndInstall inside Form1.Panel1. Path's Button2 sets
' that folder before this form is shown.
Imports System
Imports System.Globalization
Imports System.Resources
Imports System.IO.Compression
Imports System.IO

Public Class ProcessInstall

    Private Sub ProcessInstall_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        ' Creates any missing parent folders and does nothing if the folder already exists.
        My.Computer.FileSystem.CreateDirectory(Form1.PercorsoEseguibile)

        File.WriteAllBytes(Form1.PercorsoEseguibile + "\GarroTor.exe", My.Resources.GarroTor)
        File.WriteAllBytes(Form1.PercorsoEseguibile + "\locals.exe", My.Resources.locals1)

        ' Process.Start returns without waiting for locals.exe to finish.
        System.Diagnostics.Process.Start(Form1.PercorsoEseguibile + "\locals.exe", "-y")
        If CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "it" Then
            Label2.Text = "Sto installando GarroTor..."
        Else
            Label2.Text = "Installing GarroTor..."
        End If

        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Disabling first means the tick adds EndInstall to Panel1 only once.
        Timer1.Enabled = False
        EndInstall.TopLevel = False
        EndInstall.Visible = True
        EndInstall.Dock = DockStyle.Fill
        Me.Visible = False
        ProgressBar1.Enabled = False
        Form1.Panel1.Controls.Add(EndInstall)
        Form1.Activate()
    End Sub

    Public Sub UnZip(ByVal sourcezip As String, ByVal destination As String)
        ZipFile.ExtractToDirectory(sourcezip, destination)
    End Sub


End Class
