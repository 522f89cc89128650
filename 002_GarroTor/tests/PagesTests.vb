Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports Microsoft.VisualBasic.Devices

Public Class PagesTests

    <Fact>
    Public Sub TheGraphAddsThePercentageScaledToThePanelAndWarnsAbove85()
        UiThread.Run(Sub()
                         Dim page As CPUGraphic = My.Forms.CPUGraphic
                         ' This is set before Show so that the graph's first point is 90.
                         My.Settings.ProcessorUsage = "90"
                         page.Show()
                         Assert.True(UiThread.WaitFor(Function() page.Points.Count > 0))
                         Dim newest As GraphicPoint = page.Points.Last()
                         Assert.Equal(90.0, newest.Value)
                         ' Posy is the percentage of the panel's height. For a 200-pixel panel,
                         ' CInt(90 * 200 / 100) gives 180.
                         Assert.Equal(CInt(90 * page.PanelContainer.Height / 100), newest.Posy)
                         ' 90 is above 85, so the warning shows; exactly 85 must hide it, as the
                         ' next step checks.
                         Assert.True(page.LabelWarning.Visible)

                         My.Settings.ProcessorUsage = "85"
                         ' WaitFor pumps messages so the page's next refresh can pick up 85.
                         Assert.True(UiThread.WaitFor(Function() Not page.LabelWarning.Visible))
                         page.Close()
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheProcessListFillsFollowsAProcessAndSearches()
        UiThread.Run(Sub()
                         Dim page As ProcessViewer = My.Forms.ProcessViewer
                         Dim own As String = Process.GetCurrentProcess().ProcessName
                         page.Show()
                         ' Rows are keyed by process name, so the test's own process is found by
                         ' its name.
                         Assert.True(page.ListViewPrc.Items.ContainsKey(own))

                         ' Two sleeps of a name of their own, so that no other process takes their rows.
                         Dim name As String = "gt" & New Random().Next(100000, 999999).ToString
                         Dim program As String = Path.Combine(Path.GetTempPath(), name)
                         ' The overwrite flag lets a leftover file with the same random name be
                         ' replaced.
                         File.Copy("/bin/sleep", program, True)
                         Dim first As Process = Process.Start(program, "60")
                         Dim second As Process = Process.Start(program, "60")
                         ' Both children share one name, so rows are matched by process ID in the
                         ' fifth column (SubItems index 4).
                         Dim RowOf As Func(Of Process, ListViewItem) = Function(child) page.ListViewPrc.Items.Cast(Of ListViewItem).FirstOrDefault(Function(row) row.SubItems(4).Text = child.Id.ToString)
                         Try
                             Assert.True(UiThread.WaitFor(Function() RowOf(first) IsNot Nothing AndAlso RowOf(second) IsNot Nothing))
                             Assert.Equal(name, RowOf(second).Text)
                             ' Label2 must hold digits only.
                             Assert.Matches("^\d+$", page.Label2.Text)

                             ' Kill, confirmed, ends the selected row's process and its row alone.
                             RowOf(second).Selected = True
                             ' The watcher must start before the click, because the confirmation
                             ' box blocks until it is answered.
                             Dim question As Func(Of String) = UiThread.AnswerMessageBox(DialogResult.OK)
                             page.KillProcessToolStripMenuItem.PerformClick()
                             Assert.StartsWith("Are you sure", question())
                             ' The second child ends but the first keeps running, which shows the
                             ' kill reached only the selected row's process.
                             Assert.True(second.WaitForExit(5000))
                             Assert.False(first.HasExited)
                             Assert.True(UiThread.WaitFor(Function() RowOf(second) Is Nothing))
                             Assert.NotNull(RowOf(first))
                         Finally
                             ' Runs even after a failed assertion: both children are killed and
                             ' waited for, and then the copied program is deleted.
                             For Each child As Process In {first, second}
                                 If Not child.HasExited Then child.Kill()
                                 child.WaitForExit()
                             Next
                             File.Delete(program)
                         End Try
                         ' Once both have ended, the list's refresh must drop the first row as
                         ' well.
                         Assert.True(UiThread.WaitFor(Function() RowOf(first) Is Nothing))

                         page.TextBoxSearch.Text = own
                         ' OnKeyDown is protected, so reflection raises Enter on the search box as
                         ' a key press would, selecting the matching row.
                         GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(page.TextBoxSearch, {New KeyEventArgs(Keys.Enter)})
                         Assert.Equal(1, page.ListViewPrc.SelectedItems.Count)
                         Assert.Equal(own, page.ListViewPrc.SelectedItems(0).Text)
                         page.Close()
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheProcessListOpensWhileProcessesEnd()
        ' Short processes start and end while the page reads the list, so that some end between
        ' the list and the read of their names; the page is opened ten times, as one opening may
        ' meet none.
        Dim running As Boolean = True
        ' Each /bin/true ends almost as soon as it starts, and the loop starts the next one at
        ' once.
        Dim starter As New Threading.Thread(Sub()
                                                Do While running
                                                    Process.Start(New ProcessStartInfo("/bin/true") With {.UseShellExecute = False}).WaitForExit()
                                                Loop
                                            End Sub)
        starter.Start()
        Try
            ' The test passes only if all ten openings show the page without an exception.
            For attempt As Integer = 1 To 10
                UiThread.Run(Sub()
                                 Dim page As ProcessViewer = My.Forms.ProcessViewer
                                 page.Show()
                                 Assert.True(page.Visible)
                                 page.Close()
                             End Sub)
            Next
        Finally
            ' Clearing running ends the starter's loop, and Join waits for its last process to
            ' finish.
            running = False
            starter.Join()
        End Try
    End Sub

    <Fact>
    Public Sub TheNetworkPageShowsTheFirstAddressOfEachFamily()
        UiThread.Run(Sub()
                         ' As under a debugger, a label touched from another thread throws.
                         Control.CheckForIllegalCrossThreadCalls = True
                         Try
                             Dim page As Network = My.Forms.Network
                             page.Show()
                             Assert.True(UiThread.WaitFor(Function() page.LabelAvConnection.Text <> ""))
                             ' The page shows the Boolean as its ToString, True or False.
                             Assert.Equal(New Microsoft.VisualBasic.Devices.Network().IsAvailable.ToString, page.LabelAvConnection.Text)
                             Assert.Equal(AddressFamily.InterNetwork, IPAddress.Parse(page.Label2.Text).AddressFamily)
                             ' A machine may have no IPv6 address, so Label5 is checked only when
                             ' it has text.
                             If page.Label5.Text <> "" Then Assert.Equal(AddressFamily.InterNetworkV6, IPAddress.Parse(page.Label5.Text).AddressFamily)
                             page.Close()
                         Finally
                             Control.CheckForIllegalCrossThreadCalls = False
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheSystemPageShowsTheOperatingSystemAndItsPicture()
        UiThread.Run(Sub()
                         Dim page As FormOS = My.Forms.FormOS
                         page.Show()
                         ' ComputerInfo supplies the expected name, version and culture from the
                         ' running system.
                         Dim info As New ComputerInfo()
                         Assert.Equal(info.OSFullName, page.LabelOS.Text)
                         Assert.Equal(info.OSVersion, page.LabelV.Text)
                         Assert.Equal(info.InstalledUICulture.DisplayName, page.LabelCult.Text)
                         Assert.NotNull(page.PictureBoxOS.Image)
                         page.Close()
                     End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramsVersion()
        UiThread.Run(Sub()
                         Dim page As About = My.Forms.About
                         page.Show()
                         ' The label must show the full four-part assembly version.
                         Assert.Equal(GetType(About).Assembly.GetName().Version.ToString, page.Label2.Text)
                         page.Close()
                     End Sub)
    End Sub
End Class
