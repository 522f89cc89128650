Imports System
Imports System.Globalization
Imports System.Resources


Public Class PreImage

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        ' Ends every running GarroTor process, since a running executable cannot be
        ' overwritten by the install step.
        Dim processes() As Process = Diagnostics.Process.GetProcesses()
        For A = 0 To processes.Length - 1
            Dim proc As Process = processes(A)
            If proc.ProcessName = "GarroTor" Then
                proc.Kill()

            End If
        Next
        LicenseForm.Dock = DockStyle.Fill

        ' Any culture whose language is not Italian gets the English licence.
        If CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "it" Then
            LicenseForm.RichTextBox1.Text = My.Resources.Licenza_di_GarroTor
        Else
            LicenseForm.RichTextBox1.Text = My.Resources.GarroTor_License
        End If

        ' TopLevel goes False before the form is shown, or Mono keeps it out of Panel1's layout.
        LicenseForm.TopLevel = False
        LicenseForm.Visible = True

        Form1.Panel1.Controls.Add(LicenseForm)
        Me.Visible = False
        Form1.Activate()

    End Sub
End Class
