' Stand-in for the framework's System.Management (WMI), whose queries throw
' NotImplementedException under Mono. It answers the Win32 classes that GarroTor's hardware page
' asks for from Linux's own files, read under the folder that the WMI_ROOT environment variable
' names (/ when it is unset). A file that is missing leaves its instance or property out, as WMI
' leaves a property null; a class not answered here has no instances.
Imports System.Text.RegularExpressions

Namespace System.Management

    ''' <summary>
    ''' A query for every instance of one class.
    ''' </summary>
    Public Class SelectQuery
        Public ReadOnly Property ClassName As String

        Public Sub New(ByVal className As String)
            Me.ClassName = className
        End Sub
    End Class

    ''' <summary>
    ''' One instance; a property that it does not have reads as Nothing.
    ''' </summary>
    Public Class ManagementObject
        Friend ReadOnly Properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Dim value As Object = Nothing
                Properties.TryGetValue(propertyName, value)
                Return value
            End Get
        End Property

        Friend Sub Put(ByVal propertyName As String, ByVal value As Object)
            If value IsNot Nothing Then Properties(propertyName) = value
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
        Implements IDisposable

        ' Holds no handle of its own to release.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Implements IDisposable

        Private ReadOnly query As SelectQuery

        ' Holds no handle of its own to release.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Sub New(ByVal query As SelectQuery)
            Me.query = query
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim found As New ManagementObjectCollection
            Select Case query.ClassName.ToLowerInvariant()
                Case "win32_processor"
                    found.Add(Processor())
                Case "win32_videocontroller"
                    For Each card As String In Folders("sys/class/drm").Where(Function(name) Regex.IsMatch(name, "^card\d+$"))
                        found.Add(VideoController(card))
                    Next
                Case "win32_sounddevice"
                    Dim lines() As String = If(Read("proc/asound/cards"), "").Split(ChrW(10))
                    For i As Integer = 0 To lines.Length - 2
                        ' A card's first line is "N [id]: driver - short name", its second the long name.
                        If Regex.IsMatch(lines(i), "^\s*\d+ \[") Then
                            Dim device As New ManagementObject
                            device.Put("Name", lines(i + 1).Trim())
                            device.Put("Status", "OK")
                            device.Put("StatusInfo", 3)
                            found.Add(device)
                        End If
                    Next
                Case "win32_battery"
                    For Each supply As String In Folders("sys/class/power_supply")
                        If Read("sys/class/power_supply/" & supply & "/type") = "Battery" Then found.Add(Battery(supply))
                    Next
                Case "win32_bios"
                    Dim vendor As String = Read("sys/class/dmi/id/bios_vendor")
                    If vendor IsNot Nothing Then
                        Dim bios As New ManagementObject
                        Dim version As String = Read("sys/class/dmi/id/bios_version")
                        Dim releaseDate As String = Read("sys/class/dmi/id/bios_date")
                        bios.Put("Manufacturer", vendor)
                        bios.Put("Version", version)
                        If version IsNot Nothing AndAlso releaseDate IsNot Nothing Then bios.Put("Name", version & " " & releaseDate)
                        found.Add(bios)
                    End If
            End Select
            Return found
        End Function

        Private Shared Function Processor() As ManagementObject
            Dim cpu As New ManagementObject
            Dim fields As New List(Of KeyValuePair(Of String, String))
            For Each line As String In If(Read("proc/cpuinfo"), "").Split(ChrW(10))
                Dim colon As Integer = line.IndexOf(":"c)
                If colon > 0 Then fields.Add(New KeyValuePair(Of String, String)(line.Substring(0, colon).Trim(), line.Substring(colon + 1).Trim()))
            Next
            cpu.Put("Name", If(fields.Where(Function(f) f.Key = "model name").Select(Function(f) f.Value).FirstOrDefault(), ""))
            Dim maxFrequency As String = Read("sys/devices/system/cpu/cpu0/cpufreq/cpuinfo_max_freq")
            Dim megahertz As String = fields.Where(Function(f) f.Key = "cpu MHz").Select(Function(f) f.Value).FirstOrDefault()
            If maxFrequency IsNot Nothing Then
                cpu.Put("MaxClockSpeed", CInt(Val(maxFrequency) / 1000))
            Else
                cpu.Put("MaxClockSpeed", CInt(Val(megahertz)))
            End If
            cpu.Put("NumberOfCores", fields.Where(Function(f) f.Key = "processor").Count())
            Return cpu
        End Function

        Private Shared Function VideoController(ByVal card As String) As ManagementObject
            Dim video As New ManagementObject
            Dim driver As String = If(Read("sys/class/drm/" & card & "/device/uevent"), "").Split(ChrW(10)).
                Where(Function(line) line.StartsWith("DRIVER=")).Select(Function(line) line.Substring(7)).FirstOrDefault()
            video.Put("Name", driver)
            If driver IsNot Nothing Then video.Put("DriverVersion", Read("sys/module/" & driver & "/version"))
            Dim screen As Global.System.Drawing.Rectangle = Global.System.Windows.Forms.Screen.PrimaryScreen.Bounds
            video.Put("CurrentHorizontalResolution", screen.Width)
            video.Put("CurrentVerticalResolution", screen.Height)
            Return video
        End Function

        Private Shared Function Battery(ByVal supply As String) As ManagementObject
            Dim folder As String = "sys/class/power_supply/" & supply & "/"
            Dim cell As New ManagementObject
            cell.Put("Name", Read(folder & "model_name"))
            cell.Put("DeviceID", supply)
            Dim capacity As String = Read(folder & "capacity")
            If capacity IsNot Nothing Then cell.Put("EstimatedChargeRemaining", CInt(capacity))
            ' Linux's technology as Win32_Battery's Chemistry code.
            Select Case Read(folder & "technology")
                Case Nothing
                Case "Li-ion" : cell.Put("Chemistry", 6)
                Case "Li-poly" : cell.Put("Chemistry", 8)
                Case "NiMH" : cell.Put("Chemistry", 5)
                Case "NiCd" : cell.Put("Chemistry", 4)
                Case "Pb" : cell.Put("Chemistry", 3)
                Case "Unknown" : cell.Put("Chemistry", 2)
                Case Else : cell.Put("Chemistry", 1)
            End Select
            Return cell
        End Function

        ''' <summary>
        ''' The trimmed text of a file under the root, or Nothing where there is none.
        ''' </summary>
        Private Shared Function Read(ByVal relativePath As String) As String
            Dim file As String = Path.Combine(Root(), relativePath)
            If Not IO.File.Exists(file) Then Return Nothing
            Return IO.File.ReadAllText(file).Trim()
        End Function

        ''' <summary>
        ''' The names of the folders in a folder under the root, in order.
        ''' </summary>
        Private Shared Function Folders(ByVal relativePath As String) As IEnumerable(Of String)
            Dim folder As String = Path.Combine(Root(), relativePath)
            If Not Directory.Exists(folder) Then Return Enumerable.Empty(Of String)()
            Return Directory.GetFileSystemEntries(folder).Select(Function(entry) Path.GetFileName(entry)).OrderBy(Function(name) name)
        End Function

        Private Shared Function Root() As String
            Return If(Environment.GetEnvironmentVariable("WMI_ROOT"), "/")
        End Function
    End Class
End Namespace
