''' <summary>
''' The main window: a button per page, the chosen page shown in Panel1, and the processor and
''' memory settings that the pages bind to kept current by TimerUsage.
''' </summary>
Public Class Form1
    Private cpuCounter As New PerformanceCounter("Processor", "% Processor Time", "_Total")
    Private currentPage As Form

    ''' <summary>
    ''' Shows page in Panel1 in place of the one before, the way the installer moves between its
    ''' steps.
    ''' </summary>
    Private Sub ShowPage(ByVal page As Form)
        If currentPage IsNot Nothing Then currentPage.Visible = False
        page.TopLevel = False
        page.Dock = DockStyle.Fill
        Panel1.Controls.Add(page)
        page.Visible = True
        currentPage = page
    End Sub

    Private Sub ButtonCPU_Click(sender As Object, e As EventArgs) Handles ButtonCPU.Click
        ShowPage(CPUGraphic)
    End Sub

    Private Sub ButtonProcesses_Click(sender As Object, e As EventArgs) Handles ButtonProcesses.Click
        ShowPage(ProcessViewer)
    End Sub

    Private Sub ButtonHardware_Click(sender As Object, e As EventArgs) Handles ButtonHardware.Click
        ' The hardware values are read once, the first time the page opens.
        If Not Panel1.Controls.Contains(HardConf) Then HardConf.BGwk1.RunWorkerAsync()
        ShowPage(HardConf)
    End Sub

    Private Sub ButtonNetwork_Click(sender As Object, e As EventArgs) Handles ButtonNetwork.Click
        ShowPage(Network)
    End Sub

    Private Sub ButtonSystem_Click(sender As Object, e As EventArgs) Handles ButtonSystem.Click
        ShowPage(FormOS)
    End Sub

    Private Sub ButtonAbout_Click(sender As Object, e As EventArgs) Handles ButtonAbout.Click
        ShowPage(About)
    End Sub

    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The silent check: the update window opens only when the site has a newer version.
        Try
            AutoUpdates.DownloadVersion()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ButtonUpdates_Click(sender As Object, e As EventArgs) Handles ButtonUpdates.Click
        AutoUpdates.DownloadVersion(True)
    End Sub

    Private Sub TimerUsage_Tick(sender As Object, e As EventArgs) Handles TimerUsage.Tick
        My.Settings.ProcessorUsage = CInt(cpuCounter.NextValue()).ToString
        ' In MB, in the format that HardConf gives the total.
        My.Settings.BIavailableRAM = (My.Computer.Info.AvailablePhysicalMemory / 1048576).ToString("####.##") & " MB"
        My.Settings.PBRam_Value = CInt(100 - My.Computer.Info.AvailablePhysicalMemory * 100 / My.Computer.Info.TotalPhysicalMemory)
    End Sub
End Class
