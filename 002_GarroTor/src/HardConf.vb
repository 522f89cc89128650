' Gathers hardware details through WMI queries and shows them on a tabbed form. The BGwk1 worker
' runs the processor, video, BIOS and battery queries off the UI thread and stores the results in
' private fields and My.Settings. Its completion handler copies the processor fields into labels
' and enables a timer that fills the sound card grid. Selecting a tab loads RAM on the first
' visit, or for the battery tab binds the progress bar and starts BGBattery, which restarts itself
' after each run. Getters returning one value keep the value from the last instance their query
' yields.
Imports System.Management
Imports System.Globalization
Imports System.Threading

Public Class HardConf

    ''' <summary>
    ''' boolProc, boolRAM, boolVideo and boolBattery are checked in TabControl1_SelectedIndexChanged
    ''' so that a tab's one-time loading is skipped once its flag is True.
    ''' </summary>
    Public boolProc As Boolean = False
    Public boolRAM As Boolean = False
    Public boolVideo As Boolean = False
    Public boolBIOS As Boolean = False
    Public boolBattery As Boolean = False

    ''' <summary>
    ''' procname, pclock and pcores are written by fillHardwareTab on the worker thread and only
    ''' read into labels later, on the UI thread, by BGwk1_RunWorkerCompleted.
    ''' </summary>
    Private procname As String = ""
    Private pclock As String = ""
    Private pcores As String = ""
    Private ram As String = ""
    Public availableRAM As String = ""

    'Delegates
    Private invokeHardware As MethodInvoker = New MethodInvoker(AddressOf fillHardwareTab)


#Region "WMI"
    ''' <summary>
    ''' Returns one entry per Win32_SoundDevice instance in enumeration order. TimerHardConf_Tick
    ''' pairs this list with the status lists by index, so the three separate queries must yield
    ''' devices in the same order.
    ''' </summary>
    Public Function SoundCardName() As List(Of String)
        Dim listnames As New List(Of String)
        Dim soundDevice As ManagementObject

        Dim wmiQuery As New SelectQuery("Win32_SoundDevice")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each soundDevice In searchProcedure.Get()
            listnames.Add(soundDevice("Name"))
        Next
        Return listnames
    End Function

    Public Function SoundCardStatus() As List(Of String)
        Dim listnames As New List(Of String)
        Dim soundDevice As ManagementObject

        Dim wmiQuery As New SelectQuery("Win32_SoundDevice")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each soundDevice In searchProcedure.Get()
            listnames.Add(soundDevice("Status"))
        Next
        Return listnames
    End Function

    ''' <summary>
    ''' StatusInfo is numeric in WMI; the list holds it as a string, which the timer handler matches
    ''' against "1" to "5".
    ''' </summary>
    Public Function SoundCardStatusInfo() As List(Of String)
        Dim listnames As New List(Of String)
        Dim soundDevice As ManagementObject

        Dim wmiQuery As New SelectQuery("Win32_SoundDevice")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each soundDevice In searchProcedure.Get()
            listnames.Add(soundDevice("StatusInfo"))
        Next
        Return listnames
    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns Object: the last battery's name, or "" when no
    ''' battery instance exists.
    ''' </summary>
    Public Function BatteryName()
        Dim result As String = ""
        Dim Batteryobj As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_Battery")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each Batteryobj In searchProcedure.Get()
            result = Batteryobj("Name")
        Next
        Return result
    End Function

    ''' <summary>
    ''' Reads EstimatedChargeRemaining, the charge left as a percentage, and returns 0 when no
    ''' battery instance exists. The value drives the progress bar and the label colour thresholds.
    ''' </summary>
    Public Function BatteryExpectedLife()
        Dim result As Integer = 0
        Dim Batteryobj As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_Battery")
        ' Released on each call, as the battery tab polls this without end.
        Using searchProcedure As New ManagementObjectSearcher(wmiQuery), found As ManagementObjectCollection = searchProcedure.Get()
            For Each Batteryobj In found
                result = Batteryobj("EstimatedChargeRemaining")
            Next
        End Using
        Return result
    End Function

    Public Function BatteryDeviceId()
        Dim result As String = ""
        Dim Batteryobj As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_Battery")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each Batteryobj In searchProcedure.Get()
            result = Batteryobj("DeviceID")
        Next
        Return result
    End Function

    ''' <summary>
    ''' The last battery's Chemistry code is held as a String, and Select Case converts it back to
    ''' compare with the integer cases, so a code of 6 arrives as "6" and yields "Lithium-ion".
    ''' </summary>
    Public Function BatteryChemistry()
        Dim result As String = ""
        Dim Batteryobj As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_Battery")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each Batteryobj In searchProcedure.Get()
            result = Batteryobj("Chemistry")
        Next
        Dim value As String = ""
        ' Maps the Win32_Battery Chemistry code to text. Codes outside 1 to 8 return "".
        Select Case result
            Case 1
                value = "Other"
            Case 2
                value = "Unknown"
            Case 3
                value = "Lead Acid"
            Case 4
                value = "Nickel Cadmium"
            Case 5
                value = "Nickel Metal Hydride"
            Case 6
                value = "Lithium-ion"
            Case 7
                value = "Zinc air"
            Case 8
                value = "Lithium Polymer"

        End Select
        Return value
    End Function

    ''' <summary>
    ''' Returns the Description of the last Win32_BootConfiguration instance, or "" when the query
    ''' returns none.
    ''' </summary>
    Public Function GetOSPartition() As String
        Dim disk As String = ""
        Dim os As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_BootConfiguration")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each os In searchProcedure.Get()
            disk = os("Description")
        Next
        Return disk
    End Function

    ''' <summary>
    ''' Each of the three BIOS getters runs its own Win32_BIOS query; BGwk1_DoWork calls them in
    ''' turn and stores the results in My.Settings.
    ''' </summary>
    Public Function GetBIOSVersion() As String
        Dim result As String = ""
        Dim bios As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_BIOS")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each bios In searchProcedure.Get()
            result = bios("Version")
        Next
        Return result
    End Function

    Public Function GetBIOSManifacturer() As String
        Dim result As String = ""
        Dim bios As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_BIOS")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each bios In searchProcedure.Get()
            result = bios("Manufacturer")
        Next
        Return result
    End Function

    Public Function GetBIOSName() As String
        Dim result As String = ""
        Dim bios As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_BIOS")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each bios In searchProcedure.Get()
            result = bios("Name")
        Next
        Return result
    End Function

    ''' <summary>
    ''' MaxNumberOfProcesses is converted with ToString, so the result is its decimal text.
    ''' </summary>
    Public Function GetMaxNumberofProcess() As String
        Dim maxprocess As String = ""
        Dim os As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_OperatingSystem")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each os In searchProcedure.Get()
            maxprocess = os("MaxNumberOfProcesses").ToString()
        Next
        Return maxprocess
    End Function

    ''' <summary>
    ''' The Try is inside the loop, so a controller whose DriverVersion is Nothing gives "..."
    ''' instead of throwing, and a later controller that has a value overwrites it.
    ''' </summary>
    Public Function GetVideoCardDriverVersion() As String
        Dim value As String = ""
        Dim video As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_VideoController")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each video In searchProcedure.Get()
            Try
                value = video("DriverVersion").ToString()
            Catch ex As Exception
                value = "..."
            End Try
        Next
        Return value
    End Function

    ''' <summary>
    ''' Unlike the driver version, this and the other controller getters have no guard, so a Nothing
    ''' property on an enumerated controller throws out to the caller.
    ''' </summary>
    Public Function GetVideoCardName() As String
        Dim value As String = ""
        Dim video As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_VideoController")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each video In searchProcedure.Get()
            value = video("Name").ToString()
        Next
        Return value
    End Function

    Public Function GetHorizontalResolution() As String
        Dim value As String = ""
        Dim video As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_VideoController")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each video In searchProcedure.Get()
            value = video("CurrentHorizontalResolution").ToString()
        Next
        Return value
    End Function

    Public Function GetVerticalResolution() As String
        Dim value As String = ""
        Dim video As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_VideoController")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each video In searchProcedure.Get()
            value = video("CurrentVerticalResolution").ToString()
        Next
        Return value
    End Function

    ''' <summary>
    ''' An exception here reaches BGwk1_DoWork, which catches it and stores fallback text in
    ''' DedicatedMemory.
    ''' </summary>
    Public Function GetVideoCardMemory() As String
        Dim value As String = ""
        Dim video As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_VideoController")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each video In searchProcedure.Get()
            value = video("MaxMemorySupported").ToString()
        Next
        Return value
    End Function

    ''' <summary>
    ''' MaxClockSpeed is in MHz. The value of the last processor instance goes through a string to
    ''' Integer, and fillHardwareTab divides it by 1000 for display.
    ''' </summary>
    Public Function GetCPUClockSpeed() As Integer
        Dim maxclock As String = ""
        Dim proc As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_processor")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each proc In searchProcedure.Get()
            maxclock = proc("MaxClockSpeed").ToString()
        Next
        Return CType(maxclock, Integer)
    End Function

    ''' <summary>
    ''' Keeps the NumberOfCores of the last Win32_Processor instance only, so it does not add cores
    ''' across sockets.
    ''' </summary>
    Public Function GetProcessorCores() As Integer
        Dim numberOfCores As String = ""
        Dim proc As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_processor")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each proc In searchProcedure.Get()
            numberOfCores = proc("NumberOfCores").ToString()
        Next
        Return CType(numberOfCores, Integer)
    End Function

    Public Function GetProcessorName() As String
        Dim processorName As String = ""
        Dim proc As ManagementObject
        Dim wmiQuery As New SelectQuery("Win32_processor")
        Dim searchProcedure As New ManagementObjectSearcher(wmiQuery)
        For Each proc In searchProcedure.Get()
            processorName = proc("Name").ToString()
        Next
        Return processorName
    End Function


#End Region

#Region "Fill"
    ''' <summary>
    ''' Runs on the BGwk1 worker thread and only writes fields; the labels are set after the worker
    ''' completes.
    ''' </summary>
    Public Sub fillHardwareTab()

        procname = GetProcessorName()
        ' The "/" operator gives a Double, so 3400 MHz becomes 3.4, and ToString uses the current
        ' culture, giving "3,4 GHz" under an Italian culture.
        pclock = (GetCPUClockSpeed() / 1000).ToString & " GHz"
        pcores = GetProcessorCores().ToString()

    End Sub

    ''' <summary>
    ''' Writes to My.Settings rather than to controls, so it can run on the worker thread.
    ''' </summary>
    Public Sub fillVideoTab()
        My.Settings.VideoCardName = GetVideoCardName()
        ' This placeholder is overwritten right after the call in BGwk1_DoWork, either with the
        ' queried memory or with fallback text.
        My.Settings.DedicatedMemory = "NA"
        My.Settings.DriverVersion = GetVideoCardDriverVersion()
        My.Settings.HorizontalResolution = GetHorizontalResolution()
        My.Settings.VerticalResolution = GetVerticalResolution()
    End Sub

#End Region

#Region "Load"

    ''' <summary>
    ''' Dispatches on the Name of the selected tab page.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        Select Case TabControl1.SelectedTab.Name
            Case "TabProc"
                If (boolProc = False) Then
                    boolProc = True
                End If
            Case "TabRAM"
                If (boolRAM = False) Then
                    ' Divides bytes by 1048576 to get MB; for example 8000000000 bytes gives
                    ' 7629.3945…, shown as "7629.39 MB". The decimal separator follows the current
                    ' culture.
                    ram = (My.Computer.Info.TotalPhysicalMemory / 1048576).ToString("####.##") & " MB"
                    LabelAmountRAM.Text = ram
                    boolRAM = True
                End If
            Case "TabVideo"
                If (boolVideo = False) Then
                    boolVideo = True
                End If
            Case "TabBattery"
                ' boolBattery is not set in this handler, so this block runs on every selection of
                ' the battery tab. The two guards below stop a repeat visit from adding a second
                ' binding or starting the worker while it is busy.
                If (boolBattery = False) Then
                    'Carico gli elementi dinamici con delle associazioni controllate al BIB
                    If (PBBattery.DataBindings.Count = 0) Then
                        PBBattery.DataBindings.Add("Value", My.Settings.LifeBattery, "")
                    End If
                    'One shot per il tab batteria
                    If BGBattery.IsBusy <> True Then
                        'Inizio asincrono del Datasetting
                        BGBattery.RunWorkerAsync()
                    End If

                End If
        End Select

    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread. fillVideoTab must come before the memory query, because it
    ''' sets DedicatedMemory to "NA" and the Try block replaces that value.
    ''' </summary>
    Private Sub BGwk1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGwk1.DoWork

        fillHardwareTab()
        fillVideoTab()
        My.Settings.BIOSName = GetBIOSName()
        My.Settings.BIOSManifacturer = GetBIOSManifacturer()
        My.Settings.BIOSVersion = GetBIOSVersion()

        ' GetVideoCardMemory throws when the last controller's MaxMemorySupported is Nothing, and
        ' the catch turns that into readable text.
        Try
            My.Settings.DedicatedMemory = GetVideoCardMemory()
        Catch ex As Exception
            ' Italian text is used only when the culture's language is Italian. Every other
            ' culture gets English.
            If (CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "it") Then
                My.Settings.DedicatedMemory = "Impossibile da rilevare"
            Else
                My.Settings.DedicatedMemory = "Unable to detect"
            End If
        End Try

        ' The battery queries run only while TabBattery is still one of TabControl1's pages;
        ' otherwise BatteryName and BatteryChem keep their previous settings.
        If TabControl1.TabPages.Contains(TabBattery) Then
            My.Settings.BatteryName = BatteryName()
            My.Settings.BatteryChem = BatteryChemistry()
        End If


    End Sub


    ''' <summary>
    ''' BackgroundWorker raises this event on the thread that started it, so the labels can be set
    ''' directly. The timer is enabled only now, so the sound grid fills after the hardware load has
    ''' finished.
    ''' </summary>
    Private Sub BGwk1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGwk1.RunWorkerCompleted

        'Popola la tab processo e hardware in memoria
        LabelPname.Text = procname
        LabelPCores.Text = pcores
        LabelPClock.Text = pclock
        'Attiva il timer per la verifica costante delle periferiche
        TimerHardConf.Enabled = True

    End Sub


    ''' <summary>
    ''' Stores the charge in My.Settings.LifeBattery for the completion handler. If the tab has been
    ''' removed, the previous value stays.
    ''' </summary>
    Private Sub BGBattery_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGBattery.DoWork
        'Elimino la possibilità di richiamare LifeBattery senza che la TabBattery sia aperta
        'Utile in caso ci siano altri thread che vanno a carico
        If TabControl1.TabPages.Contains(TabBattery) Then
            My.Settings.LifeBattery = BatteryExpectedLife()
        End If
    End Sub

    ''' <summary>
    ''' The percentage fits the default ProgressBar range of 0 to 100, so it can be assigned to
    ''' Value directly.
    ''' </summary>
    Private Sub BGBattery_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGBattery.RunWorkerCompleted
        'Popola la tab batteria

        LabelBatteryLife.Text = My.Settings.LifeBattery.ToString
        PBBattery.Value = My.Settings.LifeBattery

        'Impostazioni grafiche:
        If (My.Settings.LifeBattery > 70) Then
            LabelBatteryLife.ForeColor = Color.Green
        ElseIf (My.Settings.LifeBattery <= 70 And My.Settings.LifeBattery > 30) Then
            LabelBatteryLife.ForeColor = Color.Orange
        Else
            LabelBatteryLife.ForeColor = Color.Red
        End If
        'Carico in memoria anche il dato successivo
        BGBattery.RunWorkerAsync()

    End Sub


#End Region

#Region "Timers"
    ''' <summary>
    ''' Builds one SoundElement per sound device by pairing the name, status and StatusInfo lists by
    ''' index.
    ''' </summary>
    Private Sub TimerHardConf_Tick(sender As Object, e As EventArgs) Handles TimerHardConf.Tick

        Dim soundcardnames As List(Of String) = SoundCardName()
        Dim soundcardstatuses As List(Of String) = SoundCardStatus()
        Dim soundcardinfostatus As List(Of String) = SoundCardStatusInfo()
        Dim listsoundcard As New List(Of SoundElement)

        For i As Integer = 0 To soundcardnames.Count - 1
            Dim info As String = ""
            ' StatusInfo codes 1 to 5 map to Italian text when the culture's language is Italian
            ' and to English otherwise; any other code leaves Info as "".
            Select Case soundcardinfostatus(i)
                Case "1"
                    ' IIf evaluates both branches and returns Object, which is assigned to the
                    ' String info.
                    info = IIf(CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "it", "Nessuna", "None")
                Case "2"
                    info = IIf(CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "it", "Sconosciuta", "Unknown")
                Case "3"
                    info = IIf(CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "it", "Attiva", "Enabled")
                Case "4"
                    info = IIf(CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "it", "Disattiva", "Disabled")
                Case "5"
                    info = IIf(CultureInfo.CurrentCulture.TwoLetterISOLanguageName = "it", "Non applicabile", "Not applicable")
            End Select

            Dim soundelem As New SoundElement
            soundelem.Name = soundcardnames(i)
            soundelem.Status = soundcardstatuses(i)
            soundelem.Info = info
            listsoundcard.Add(soundelem)

        Next

        ' Clearing DataSource first makes the grid rebind to the new list even though it is set to
        ' a list again.
        DataGridViewSoundCard.DataSource = Nothing
        DataGridViewSoundCard.DataSource = listsoundcard
        ' Disabling the timer inside its own tick means the grid fills once each time
        ' BGwk1_RunWorkerCompleted enables the timer.
        TimerHardConf.Enabled = False

    End Sub
#End Region

End Class
