''' <summary>
''' Drives the main window on the forms' thread. Each page button must show its page docked in
''' Panel1 and hide the page shown before it. The usage timer must fill the processor, free-memory
''' and memory-bar settings with values in range. Emptying the two text settings first lets the wait
''' tell new values from old ones.
''' </summary>
Public Class Form1Tests

    <Fact>
    Public Sub EachButtonShowsItsPageAloneAndTheTimerFeedsTheSettings()
        UiThread.Run(Sub()
                         Dim main As Form1 = My.Forms.Form1
                         My.Settings.ProcessorUsage = ""
                         My.Settings.BIavailableRAM = ""
                         main.Show()
                         main.ButtonCPU.PerformClick()
                         Assert.Same(main.Panel1, My.Forms.CPUGraphic.Parent)
                         Assert.True(My.Forms.CPUGraphic.Visible)
                         main.ButtonSystem.PerformClick()
                         Assert.False(My.Forms.CPUGraphic.Visible)
                         Assert.True(My.Forms.FormOS.Visible)
                         Assert.Equal(DockStyle.Fill, My.Forms.FormOS.Dock)

                         Assert.True(UiThread.WaitFor(Function() My.Settings.ProcessorUsage <> "" AndAlso My.Settings.BIavailableRAM <> ""))
                         Assert.InRange(CInt(My.Settings.ProcessorUsage), 0, 100)
                         ' The free memory may use either decimal separator, and it has no
                         ' decimals when they are zero.
                         Assert.Matches("^\d+([.,]\d+)? MB$", My.Settings.BIavailableRAM)
                         Assert.InRange(My.Settings.PBRam_Value, 1, 100)
                         main.Close()
                     End Sub)
    End Sub
End Class
