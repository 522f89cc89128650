Imports System.Net
Imports System.Net.Sockets
Public Class Network
    Private ipv4, ipv6, available As String

    Public Function getIpAddress() As String
        Dim IpAddress As String = ""
        Dim Host As IPHostEntry
        Host = Dns.GetHostEntry(Dns.GetHostName)
        For Each ip As IPAddress In Host.AddressList
            ' The first IPv4 address listed wins; an empty string is returned when the host has
            ' none.
            If ip.AddressFamily = AddressFamily.InterNetwork Then
                IpAddress = ip.ToString()
                Exit For
            End If
        Next
        Return IpAddress
    End Function

    Public Function getIpAddressV6() As String
        Dim IpAddress As String = ""
        Dim Host As IPHostEntry
        Host = Dns.GetHostEntry(Dns.GetHostName)
        For Each ip As IPAddress In Host.AddressList
            ' Same rule for IPv6.
            If ip.AddressFamily = AddressFamily.InterNetworkV6 Then
                IpAddress = ip.ToString()
                Exit For
            End If
        Next
        Return IpAddress
    End Function

    Private Sub Network_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BGNetwork.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs off the UI thread so a slow DNS lookup does not hold up the form; the values wait in
    ''' fields for RunWorkerCompleted, as only the UI thread may touch the labels bound to these
    ''' settings.
    ''' </summary>
    Private Sub BGNetwork_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGNetwork.DoWork
        ipv4 = getIpAddress()
        ipv6 = getIpAddressV6()
        available = My.Computer.Network.IsAvailable.ToString
    End Sub

    Private Sub BGNetwork_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGNetwork.RunWorkerCompleted
        My.Settings.IpAddress = ipv4
        My.Settings.InterNetworkV6 = ipv6
        My.Settings.NetworkAvailable = available
    End Sub
End Class
