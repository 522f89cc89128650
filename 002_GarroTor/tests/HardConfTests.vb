Imports System.IO

''' <summary>
''' The Hardware page, opened from the main window, reading a machine that each test makes under
''' a folder of its own, where the WMI stand-in looks (WMI_ROOT).
''' </summary>
Public Class HardConfTests
    Implements IDisposable

    ''' <summary>
    ''' The folder tree the page reads as the machine; each test writes it before opening the page,
    ''' and Dispose deletes it.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(root, True)
    End Sub

    ''' <summary>
    ''' Write creates any missing folders on the way, so a deep path such as
    ''' sys/class/dmi/id/bios_vendor takes one call.
    ''' </summary>
    Private Sub Write(ByVal relativePath As String, ByVal text As String)
        Dim file As String = Path.Combine(root, relativePath)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, text)
    End Sub

    ''' <summary>
    ''' Opens the Hardware page and waits until its values are read and the sound grid filled.
    ''' </summary>
    Private Function OpenHardwarePage() As HardConf
        ' WMI_ROOT must be set before the click, because the Hardware button starts the background
        ' read only when HardConf is first added to Panel1. Closing Form1 at the end of each test
        ' disposes the page with it, so the next test reads again.
        Environment.SetEnvironmentVariable("WMI_ROOT", root)
        Dim main As Form1 = My.Forms.Form1
        main.Show()
        main.ButtonHardware.PerformClick()
        Dim page As HardConf = My.Forms.HardConf
        ' The wait ends when the processor name has been set and TimerHardConf has stopped, which
        ' this helper treats as the read and the sound grid being done.
        Assert.True(UiThread.WaitFor(Function() page.LabelPname.Text <> "" AndAlso Not page.TimerHardConf.Enabled))
        Return page
    End Function

    <Fact>
    Public Sub EveryTabShowsTheMachine()
        ' Two processor entries give the core count 2. The cpu MHz line gives the current clock,
        ' which is not the one expected below.
        Write("proc/cpuinfo", "processor" & vbTab & ": 0" & vbLf & "model name" & vbTab & ": Test CPU" & vbLf & "cpu MHz" & vbTab & ": 1200.000" & vbLf &
              "processor" & vbTab & ": 1" & vbLf & "model name" & vbTab & ": Test CPU" & vbLf)
        ' cpuinfo_max_freq is in kHz, so 3400000 becomes the 3.4 GHz the page is expected to show,
        ' rather than the 1200 MHz current clock.
        Write("sys/devices/system/cpu/cpu0/cpufreq/cpuinfo_max_freq", "3400000")
        ' The driver named in the card's uevent, testgpu, leads to sys/module/testgpu/version,
        ' which gives the 1.2.3 expected in Label10.
        Write("sys/class/drm/card0/device/uevent", "DRIVER=testgpu" & vbLf & "PCI_ID=1234:5678" & vbLf)
        Write("sys/class/drm/card0-HDMI-A-1/status", "connected")
        Write("sys/module/testgpu/version", "1.2.3")
        ' Each sound card takes two lines in this file, and the grid row's Name is expected to be
        ' the second line, trimmed.
        Write("proc/asound/cards", " 0 [Test           ]: TestDrv - Test Sound" & vbLf & "                      Test Sound Card at 0x1 irq 5" & vbLf)
        Write("sys/class/power_supply/AC/type", "Mains")
        Write("sys/class/power_supply/BAT0/type", "Battery")
        Write("sys/class/power_supply/BAT0/model_name", "Test Battery")
        Write("sys/class/power_supply/BAT0/technology", "Li-ion")
        Write("sys/class/power_supply/BAT0/capacity", "71")
        Write("sys/class/dmi/id/bios_vendor", "Test Vendor")
        Write("sys/class/dmi/id/bios_version", "1.0")
        Write("sys/class/dmi/id/bios_date", "01/02/2024")

        UiThread.Run(Sub()
                         Dim page As HardConf = OpenHardwarePage()
                         Assert.Equal("Test CPU", page.LabelPname.Text)
                         ' (3.4).ToString uses the current culture, so the expected text has the
                         ' same decimal separator as the page's.
                         Assert.Equal((3.4).ToString & " GHz", page.LabelPClock.Text)
                         Assert.Equal("2", page.LabelPCores.Text)

                         Assert.Equal("testgpu", page.Label8.Text)
                         Assert.Equal("1.2.3", page.Label10.Text)
                         ' Nothing written here supplies Label9's value, so it must fall back to
                         ' this text.
                         Assert.Equal("Unable to detect", page.Label9.Text)
                         Assert.Equal(Screen.PrimaryScreen.Bounds.Width.ToString, page.Label25.Text)
                         Assert.Equal(Screen.PrimaryScreen.Bounds.Height.ToString, page.Label26.Text)

                         Assert.Equal(1, page.DataGridViewSoundCard.Rows.Count)
                         Dim sound As SoundElement = CType(page.DataGridViewSoundCard.Rows(0).DataBoundItem, SoundElement)
                         Assert.Equal("Test Sound Card at 0x1 irq 5", sound.Name)
                         Assert.Equal("OK", sound.Status)
                         Assert.Equal("Enabled", sound.Info)

                         Assert.Equal("Test Battery", page.Label19.Text)
                         ' The technology Li-ion is expected to be shown spelled out as
                         ' Lithium-ion.
                         Assert.Equal("Lithium-ion", page.Label21.Text)

                         ' Label15 joins the BIOS version and date with a single space.
                         Assert.Equal("1.0 01/02/2024", page.Label15.Text)
                         Assert.Equal("Test Vendor", page.Label16.Text)
                         Assert.Equal("1.0", page.Label17.Text)

                         ' The charge keeps refreshing while the tab is open, coloured by its level.
                         page.TabControl1.SelectedTab = page.TabBattery
                         ' The levels sit on each side of the colour bounds: 71 is green, 70 and
                         ' 31 are orange, and 30 is red, so green means above 70 and red means 30
                         ' or below.
                         For Each level As KeyValuePair(Of String, Color) In {New KeyValuePair(Of String, Color)("71", Color.Green), New KeyValuePair(Of String, Color)("70", Color.Orange),
                                                                             New KeyValuePair(Of String, Color)("31", Color.Orange), New KeyValuePair(Of String, Color)("30", Color.Red)}
                             ' The capacity file is rewritten while the Battery tab is selected,
                             ' so the new level must come from the page's own refresh, which
                             ' WaitFor pumps messages for.
                             Write("sys/class/power_supply/BAT0/capacity", level.Key)
                             ' level.Key is the failure message, so a failed wait names the level
                             ' that went wrong.
                             Assert.True(UiThread.WaitFor(Function() page.PBBattery.Value = CInt(level.Key) AndAlso page.LabelBatteryLife.Text = level.Key AndAlso page.LabelBatteryLife.ForeColor = level.Value), level.Key)
                         Next
                         My.Forms.Form1.Close()
                     End Sub)
    End Sub

    <Fact>
    Public Sub AMachineWithoutBatteryOrSoundCardLeavesThemEmpty()
        ' Only cpuinfo is written, so the battery, sound, BIOS and max-frequency files are all
        ' absent.
        Write("proc/cpuinfo", "processor" & vbTab & ": 0" & vbLf & "model name" & vbTab & ": Lone CPU" & vbLf & "cpu MHz" & vbTab & ": 1500.000" & vbLf)

        UiThread.Run(Sub()
                         Dim page As HardConf = OpenHardwarePage()
                         ' With no max-frequency file, the clock must come from cpu MHz: 1500 MHz
                         ' shows as 1.5 GHz.
                         Assert.Equal((1.5).ToString & " GHz", page.LabelPClock.Text)
                         Assert.Equal(0, page.DataGridViewSoundCard.Rows.Count)
                         Assert.Equal("", page.Label19.Text)
                         Assert.Equal("", page.Label15.Text)

                         page.TabControl1.SelectedTab = page.TabBattery
                         ' With no battery, the charge must read 0, which is in the red band.
                         Assert.True(UiThread.WaitFor(Function() page.LabelBatteryLife.Text = "0" AndAlso page.LabelBatteryLife.ForeColor = Color.Red))
                         My.Forms.Form1.Close()
                     End Sub)
    End Sub
End Class
