Imports System.Management
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Public Class ProcessViewer
    <DllImport("user32.dll")> _
Shared Function ShowWindowAsync(ByVal hWnd As Integer, ByVal nCmdShow As Integer) As Integer
    End Function
    <DllImport("User32.dll")> _
Shared Function SetForegroundWindow(ByVal hWnd As Integer) As Integer
    End Function
    <DllImport("user32.dll")> _
    Shared Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    End Function

    'This function is used to bring a specified window [with Caption "CaptionName" and Class Name 
    '"className"] to foreground.
    Private Sub BringToFront(ByVal className As String, ByVal CaptionName As String)
        Dim iHWND As Integer
        ' With a Nothing class name, any top-level window whose title matches exactly is found; if
        ' none is found, the handle is 0.
        iHWND = FindWindow(className, CaptionName)
        ' 9 is SW_RESTORE, so a minimized window is restored before it is given focus.
        ShowWindowAsync(iHWND, 9)
        SetForegroundWindow(iHWND)
    End Sub
    'This function is used to automatically refresh the list.
    Public Sub refreshProcessList()
        Dim ProcessIds As New List(Of String)
        Dim RowIds As New List(Of String)
        ' Processes and rows are told apart by process id, as several processes can share a name.
        For Each prc As Process In Process.GetProcesses
            ProcessIds.Add(prc.Id.ToString)
        Next
        For Each item As ListViewItem In ListViewPrc.Items
            RowIds.Add(item.SubItems(4).Text)
        Next
        Dim NumberProcesses As Integer = Process.GetProcesses.Length

        ' Rows are only added or removed when the process count differs from the row count; when
        ' the counts match, the existing rows are updated in place instead.
        If NumberProcesses <> ListViewPrc.Items.Count Then ' if a process has been closed/added:
            Dim Difference As Integer = NumberProcesses - ListViewPrc.Items.Count
            If Difference > 0 Then ' if a process has been added:
                For Each prc As Process In Process.GetProcesses
                    If Not RowIds.Contains(prc.Id.ToString) Then 'add new process to the list:
                        Dim NewPrcItem As New ListViewItem
                        NewPrcItem.Name = prc.ProcessName
                        NewPrcItem.Text = prc.ProcessName
                        ' Example: with 102,400 bytes of nonpaged memory and 4,294,967,296 bytes
                        ' of physical memory, this gives 100 * 102400 / 4294967296 ≈
                        ' 0.00238, shown with at most three decimals, "0.002".
                        Dim PhysMem As Double = 100 * (CDbl(prc.NonpagedSystemMemorySize64) / CDbl(My.Computer.Info.TotalPhysicalMemory)) ' Memory in % 
                        Dim StrPhysMem As String = PhysMem.ToString("0.###")
                        If StrPhysMem.Length > 4 Then
                            StrPhysMem = StrPhysMem.Substring(0, 5)
                        End If
                        NewPrcItem.SubItems.Add(StrPhysMem) 'MEMORIA
                        NewPrcItem.SubItems.Add((prc.PagedMemorySize64 / 1048576).ToString) ' in MB
                        NewPrcItem.SubItems.Add("")
                        NewPrcItem.SubItems.Add(prc.Id.ToString)
                        RowIds.Add(prc.Id.ToString)
                        ListViewPrc.Items.Add(NewPrcItem) 'FINAL ACTION: ADD TO LIST.
                    End If
                Next
            ElseIf Difference < 0 Then ' if a process has been closed:
                For Each id As String In RowIds
                    If Not ProcessIds.Contains(id) Then 'remove the closed process from the list:
                        For Each item As ListViewItem In ListViewPrc.Items
                            If item.SubItems(4).Text = id Then
                                ' Exit For is needed because removing from ListViewPrc.Items while
                                ' enumerating it would break the enumeration.
                                ListViewPrc.Items.Remove(item)
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If
        Else

            For index As Integer = 0 To ListViewPrc.Items.Count - 1
                Dim rowProcess As Process = Nothing
                For Each prc As Process In Process.GetProcesses
                    ' A row is matched on both name and the id in column 4; a row with no matching
                    ' process is left unchanged.
                    If prc.ProcessName = ListViewPrc.Items(index).Text And prc.Id.ToString = ListViewPrc.Items(index).SubItems(4).Text Then
                        rowProcess = prc
                        Exit For
                    End If
                Next
                If Not IsNothing(rowProcess) Then
                    Dim PhysMem As Double = 100 * (CDbl(rowProcess.NonpagedSystemMemorySize64) / CDbl(My.Computer.Info.TotalPhysicalMemory)) ' Memory in % 
                    Dim StrPhysMem As String = PhysMem.ToString("0.###")
                    If StrPhysMem.Length > 5 Then
                        StrPhysMem = StrPhysMem.Substring(0, 5)
                    End If
                    If ListViewPrc.Items(index).SubItems(1).Text <> StrPhysMem Then
                        ListViewPrc.Items(index).SubItems(1).Text = StrPhysMem  ' RAM
                    End If
                    ' Example: 52,428,800 bytes / 1,048,576 = 50 MB.
                    Dim PagMem As Double = rowProcess.PagedMemorySize64 / 1048576 ' Memory in MBYTE
                    Dim strPagMem As String = PagMem.ToString
                    If strPagMem.Length > 4 Then

                        strPagMem = strPagMem.Substring(0, 5)
                    End If
                    If ListViewPrc.Items(index).SubItems(2).Text <> strPagMem Then
                        ListViewPrc.Items(index).SubItems(2).Text = strPagMem ' paged mem
                    End If


                    ' Rows added during refresh start with an empty title, so the title column is
                    ' only filled on a later tick when the counts match.
                    If ListViewPrc.Items(index).SubItems(3).Text <> rowProcess.MainWindowTitle Then
                        ListViewPrc.Items(index).SubItems(3).Text = rowProcess.MainWindowTitle
                    End If
                    If ListViewPrc.Items(index).SubItems(4).Text <> rowProcess.Id.ToString Then
                        ' ID
                        ListViewPrc.Items(index).SubItems(4).Text = rowProcess.Id.ToString
                    End If
                End If
            Next

        End If
    End Sub

    Public Sub FillProcessList()
        For Each myProcess As Process In System.Diagnostics.Process.GetProcesses()
            Dim Item As New ListViewItem : Item.Text = myProcess.ProcessName : Item.Name = myProcess.ProcessName
            Dim PhysMem As Double = 100 * (CDbl(myProcess.NonpagedSystemMemorySize64) / CDbl(My.Computer.Info.TotalPhysicalMemory)) ' Memory in % 
            Dim StrPhysMem As String = PhysMem.ToString("0.###")
            If StrPhysMem.Length > 4 Then
                StrPhysMem = StrPhysMem.Substring(0, 5)
            End If
            Item.SubItems.Add(StrPhysMem) 'MEMORIA
            Dim PagMem As Double = myProcess.PagedMemorySize64 / 1048576 ' Memory in MBYTE
            Dim strPagMem As String = PagMem.ToString
            If strPagMem.Length > 3 Then
                strPagMem = strPagMem.Substring(0, 3)
            End If
            Item.SubItems.Add(strPagMem) 'Memoria PAG in MB
            Item.SubItems.Add("")
            Item.SubItems.Add(myProcess.Id.ToString)

            ListViewPrc.Items.Add(Item)
        Next
    End Sub

    Private Sub ProcessViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Under Mono, reading the name of a process that has just ended throws; the first tick adds
        ' the rows that this pass missed.
        Try
            FillProcessList()
        Catch ex As InvalidOperationException
        End Try
    End Sub

    Private Sub ProcessViewer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The timer starts only once the form is shown, so the first refresh compares against the
        ' rows filled on Load.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Label2 is bound to this setting with OnPropertyChanged, so assigning it updates the
        ' label on each tick.
        My.Settings.NumberProcesses = CStr(Process.GetProcesses.Length - 2)
        ' Under Mono, reading the name of a process that has just ended throws; the next tick
        ' reads the list again.
        Try
            refreshProcessList()
        Catch ex As InvalidOperationException
        End Try
    End Sub

    Private Sub MenuProcesso_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MenuProcesso.Opening
        ' Cancelling the menu when nothing is selected lets both menu handlers read
        ' SelectedItems(0).
        If ListViewPrc.SelectedItems.Count = 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub KillProcessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KillProcessToolStripMenuItem.Click
        For Each prc As Process In Process.GetProcesses
            ' The match is by the id in column 4, as several processes can share the row's name.
            If prc.Id.ToString = ListViewPrc.SelectedItems(0).SubItems(4).Text Then
                If MsgBox("Are you sure to kill that process? If you don't know what youre doing click Cancel.", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.Question) = MsgBoxResult.Ok Then
                    ' Kill can fail, for example when access is denied or the process has already
                    ' exited, and that failure is reported instead of thrown.
                    Try : prc.Kill() : Catch ex As Exception : MsgBox("GarroTor was unable to kill this process. Check your system permissions.", MsgBoxStyle.Critical) : End Try
                    Exit Sub
                Else : Exit Sub
                End If
            End If
        Next
    End Sub

    Private Sub BringToFrontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BringToFrontToolStripMenuItem.Click
        If Not IsNothing(ListViewPrc.SelectedItems(0).SubItems(3)) Then
            BringToFront(Nothing, ListViewPrc.SelectedItems(0).SubItems(3).Text)
        End If
    End Sub
    Dim oldIndex As Integer = 0
    Private Sub TextBoxSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim searchedText As String = TextBoxSearch.Text
            ' Selects the first row whose text starts with the searched text.
            Dim selection As ListViewItem = ListViewPrc.FindItemWithText(searchedText)
            ' Clears the earlier selection so that only the match stays selected.
            For Each item As ListViewItem In ListViewPrc.SelectedItems
                item.Selected = False
            Next
            If Not IsNothing(selection) Then
                ListViewPrc.EnsureVisible(selection.Index)
                ListViewPrc.Items.Item(selection.Index).Selected = True
                ' Focuses the list so the selected row is shown highlighted.
                ListViewPrc.Select()
            End If

        End If
    End Sub

End Class
