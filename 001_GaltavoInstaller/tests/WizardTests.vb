Imports System.IO.Compression

''' <summary>
''' Each step of the wizard as Form1 shows it in Panel1.
''' </summary>
Public Class WizardTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own random folder name under the temp directory. A test creates the
    ''' folder only if it needs it, so Dispose checks that it exists before deleting it.
    ''' </summary>
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    ''' <summary>
    ''' Closing the default Form1 on the forms' thread disposes it, so the next test gets a fresh
    ''' wizard from My.Forms. The recursive delete then removes the folder with anything the install
    ''' wrote into it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        UiThread.Run(Sub() My.Forms.Form1.Close())
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub NextEndsGarroTorAndShowsTheEnglishLicence()
        ' A process named GarroTor, which the welcome step ends before the install overwrites it.
        Directory.CreateDirectory(folder)
        ' A copy of /bin/sleep named GarroTor gives a real process whose name is GarroTor, because
        ' the process takes its name from the file.
        File.Copy("/bin/sleep", IO.Path.Combine(folder, "GarroTor"))
        ' The argument 60 keeps the process alive far longer than the 5-second wait at the end, so
        ' if it exits within that wait, the welcome step ended it.
        Dim running As Process = Process.Start(IO.Path.Combine(folder, "GarroTor"), "60")
        UiThread.Run(Sub()
                         Dim main As Form1 = My.Forms.Form1
                         main.Show()
                         ' Show raises Form1's Load, which docks the welcome step into Panel1
                         ' before these checks run.
                         Assert.Same(main.Panel1, My.Forms.PreImage.Parent)
                         Assert.True(My.Forms.PreImage.Visible)

                         ' PerformClick runs synchronously, so Next has already swapped the
                         ' welcome step for the licence step by the time the asserts run.
                         My.Forms.PreImage.Button1.PerformClick()
                         Assert.Same(main.Panel1, My.Forms.LicenseForm.Parent)
                         Assert.True(My.Forms.LicenseForm.Visible)
                         Assert.False(My.Forms.PreImage.Visible)
                         ' Dock Fill inside Panel1 makes the step's bounds equal to the panel's
                         ' client rectangle.
                         Assert.Equal(main.Panel1.ClientRectangle, My.Forms.LicenseForm.Bounds)
                         Assert.Equal(My.Resources.GarroTor_License, My.Forms.LicenseForm.RichTextBox1.Text)
                         ' Matching the resource is not enough: the text must also be the English
                         ' licence, which begins with this heading.
                         Assert.StartsWith("GarroTor - Licence", My.Forms.LicenseForm.RichTextBox1.Text)
                     End Sub)
        ' This runs after Run has returned, so the welcome step's click has already happened.
        ' WaitForExit is true only if the process ended within 5 seconds.
        Assert.True(running.WaitForExit(5000))
    End Sub

    ''' <summary>
    ''' Shows the wizard and goes through the welcome and licence steps to the folder step.
    ''' </summary>
    Private Function ShowFolderStep() As Path
        ' Call this on the forms' thread. It relies on each PerformClick finishing its step change
        ' before the next click.
        My.Forms.Form1.Show()
        My.Forms.PreImage.Button1.PerformClick()
        My.Forms.LicenseForm.Button1.PerformClick()
        Return My.Forms.Path
    End Function

    <Fact>
    Public Sub AcceptingTheLicenceShowsTheFolderStepWithTheDefaultFolder()
        UiThread.Run(Sub()
                         Dim folderStep As Path = ShowFolderStep()
                         Assert.Same(My.Forms.Form1.Panel1, folderStep.Parent)
                         Assert.True(folderStep.Visible)
                         Assert.False(My.Forms.LicenseForm.Visible)
                         Assert.Equal(My.Forms.Form1.Panel1.ClientRectangle, folderStep.Bounds)
                         ' The default folder is Program Files with \GarroTor appended after a
                         ' backslash, not joined with Path.Combine.
                         Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\GarroTor", folderStep.Label3.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub InstallWritesGarroTorAndItsFilesIntoTheFolderThenFinishCloses()
        UiThread.Run(Sub()
                         Dim folderStep As Path = ShowFolderStep()
                         ' As Browse leaves it when another folder is picked.
                         folderStep.Label3.Text = folder
                         ' Button2 is expected to copy Label3 into Form1.PercorsoEseguibile and
                         ' replace the folder step with ProcessInstall.
                         folderStep.Button2.PerformClick()
                         Dim main As Form1 = My.Forms.Form1
                         Assert.Equal(folder, main.PercorsoEseguibile)
                         Assert.Same(main.Panel1, My.Forms.ProcessInstall.Parent)
                         Assert.True(My.Forms.ProcessInstall.Visible)
                         Assert.Equal(main.Panel1.ClientRectangle, My.Forms.ProcessInstall.Bounds)
                         Assert.False(folderStep.Visible)

                         ' locals.exe -y puts GarroTor's other files beside it.
                         Assert.True(UiThread.WaitFor(Function() File.Exists(IO.Path.Combine(folder, "Management.dll")) AndAlso File.Exists(IO.Path.Combine(folder, "libuser32.so"))))
                         ' These byte-for-byte checks come after the wait above, once the unpacked
                         ' files exist. GarroTor.exe must equal the GarroTor resource, and
                         ' locals.exe must equal locals1.
                         Assert.Equal(My.Resources.GarroTor, File.ReadAllBytes(IO.Path.Combine(folder, "GarroTor.exe")))
                         Assert.Equal(My.Resources.locals1, File.ReadAllBytes(IO.Path.Combine(folder, "locals.exe")))
                         ' The install finishes while messages are pumped, so the end step becomes
                         ' visible only after WaitFor; the wait allows up to its default 10
                         ' seconds.
                         Assert.True(UiThread.WaitFor(Function() My.Forms.EndInstall.Visible))
                         Assert.Same(main.Panel1, My.Forms.EndInstall.Parent)
                         Assert.Equal(main.Panel1.ClientRectangle, My.Forms.EndInstall.Bounds)
                         Assert.False(My.Forms.ProcessInstall.Visible)

                         ' Finish closes Form1, and closing a shown, non-modal form disposes it,
                         ' which is what IsDisposed checks.
                         My.Forms.EndInstall.Button1.PerformClick()
                         Assert.True(main.IsDisposed)
                     End Sub)
    End Sub

    <Fact>
    Public Sub UnZipExtractsAZipIntoAFolder()
        ' This test works on the folder directly and does not use the forms' thread.
        Dim source As String = IO.Path.Combine(folder, "source")
        Directory.CreateDirectory(IO.Path.Combine(source, "inner"))
        File.WriteAllText(IO.Path.Combine(source, "inner", "a.txt"), "zipped")
        ' The zip keeps the inner folder, so the check below also proves that UnZip recreates
        ' subfolders.
        ZipFile.CreateFromDirectory(source, IO.Path.Combine(folder, "a.zip"))

        ' A new ProcessInstall rather than the default instance tests UnZip on its own, and Using
        ' disposes it afterwards.
        Using installStep As New ProcessInstall()
            installStep.UnZip(IO.Path.Combine(folder, "a.zip"), IO.Path.Combine(folder, "out"))
        End Using
        Assert.Equal("zipped", File.ReadAllText(IO.Path.Combine(folder, "out", "inner", "a.txt")))
    End Sub
End Class
