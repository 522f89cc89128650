Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The update check against the stand-in update site, serving a folder that the test makes.
''' </summary>
Public Class AutoUpdatesTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh folder per test is served as the update site; the constructor creates
    ''' storage/updates inside it.
    ''' </summary>
    Private ReadOnly site As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly server As Process

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(site, "storage", "updates"))
        ' Port 0 lets the system choose a free loopback port. The listener stops straight away so
        ' the server can bind that port.
        Dim free As New TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        ' UpdateServer.exe next to the tests gets the port and the folder. Standard output is
        ' redirected so the constructor can block on its first line.
        server = Process.Start(New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UpdateServer.exe"), port & " " & site) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' It says where it serves once it listens.
        server.StandardOutput.ReadLine()
        ' Web requests that use the default proxy go to the local server, whatever host they name.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The Kill is skipped when a test has already ended the server.
        If Not server.HasExited Then server.Kill()
        server.WaitForExit()
        Directory.Delete(site, True)
    End Sub

    Private Sub Publish(ByVal version As String)
        ' The version list holds the name and the version on separate lines, each ending in a line
        ' feed.
        File.WriteAllText(Path.Combine(site, "storage", "updates", "garrotor.txt"), "GarroTor" & vbLf & version & vbLf)
    End Sub

    <Fact>
    Public Sub TheCheckAtStartOffersOnlyANewerVersion()
        UiThread.Run(Sub()
                         Publish("1.1.0.0")
                         My.Forms.Form1.Show()
                         Dim updates As AutoUpdates = My.Forms.AutoUpdates
                         Assert.True(UiThread.WaitFor(Function() updates.Visible))
                         Assert.True(updates.ButtonUpdate.Enabled)
                         Assert.Equal("1.1", updates.LabelwebVersion.Text)
                         updates.Close()
                         My.Forms.Form1.Close()

                         ' The running assembly's own version is not newer, so the check must
                         ' leave the window hidden and the update button disabled.
                         Publish(GetType(AutoUpdates).Assembly.GetName().Version.ToString)
                         ' Close disposed the earlier window, so My.Forms gives a new instance
                         ' here.
                         updates = My.Forms.AutoUpdates
                         updates.DownloadVersion()
                         Assert.False(updates.Visible)
                         Assert.False(updates.ButtonUpdate.Enabled)
                         updates.Dispose()
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheManualCheckSaysWhenThereIsNoNewVersionOrNoSite()
        UiThread.Run(Sub()
                         Publish(GetType(AutoUpdates).Assembly.GetName().Version.ToString)
                         Dim updates As AutoUpdates = My.Forms.AutoUpdates
                         ' The watcher starts before the check because the message box blocks
                         ' DownloadVersion until the timer answers it.
                         Dim message As Func(Of String) = UiThread.AnswerMessageBox(DialogResult.OK)
                         updates.DownloadVersion(True)
                         Assert.Equal("No new version available.", message())

                         ' With the site down, the check says so, and not what the last list said.
                         server.Kill()
                         server.WaitForExit()
                         ' The first watcher disposed its timer after answering, so the second box
                         ' needs a new one.
                         message = UiThread.AnswerMessageBox(DialogResult.OK)
                         updates.DownloadVersion(True)
                         Assert.Equal("Cannot download the update. Please verify your Internet Connection.", message())
                         Assert.False(updates.Visible)
                         updates.Dispose()
                     End Sub)
    End Sub
End Class
