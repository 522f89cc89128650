Imports System.ComponentModel
Imports System.Reflection

Namespace My

    ''' <summary>
    ''' Mono's data binding follows a source property through its "Changed" event, not through
    ''' PropertyChanged, so each setting that a label or bar binds to raises one when it is set.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        ''' <summary>
        ''' VB keeps each event's handlers in a private field named after the event plus Event;
        ''' OnPropertyChanged looks that field up by name.
        ''' </summary>
        Public Event GaltavoVersionChanged As EventHandler
        Public Event ProcessorUsageChanged As EventHandler
        Public Event NetworkAvailableChanged As EventHandler
        Public Event IpAddressChanged As EventHandler
        Public Event InterNetworkV6Changed As EventHandler
        Public Event NumberProcessesChanged As EventHandler
        Public Event BIavailableRAMChanged As EventHandler
        Public Event HorizontalResolutionChanged As EventHandler
        Public Event VerticalResolutionChanged As EventHandler
        Public Event VideoCardNameChanged As EventHandler
        Public Event DedicatedMemoryChanged As EventHandler
        Public Event DriverVersionChanged As EventHandler
        Public Event BatteryNameChanged As EventHandler
        Public Event BatteryChemChanged As EventHandler
        Public Event BIOSNameChanged As EventHandler
        Public Event BIOSManifacturerChanged As EventHandler
        Public Event BIOSVersionChanged As EventHandler
        Public Event PBRam_ValueChanged As EventHandler
        Public Event LifeBatteryChanged As EventHandler

        Protected Overrides Sub OnPropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
            ' The base call comes first so PropertyChanged subscribers are still notified before
            ' the Changed event.
            MyBase.OnPropertyChanged(sender, e)
            ' Setting ProcessorUsage, for example, reads the field ProcessorUsageChangedEvent.
            ' Every setting that raises PropertyChanged therefore needs a matching event above, or
            ' GetField returns Nothing.
            Dim handler As EventHandler = CType(GetType(MySettings).GetField(e.PropertyName & "ChangedEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Me), EventHandler)
            ' The field is Nothing while no handler is attached, so no event is raised then.
            If handler IsNot Nothing Then handler(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
