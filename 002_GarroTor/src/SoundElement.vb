''' <summary>
''' One row of HardConf's sound device grid.
''' </summary>
Public Class SoundElement
    Public Property Name As String
    Public Property Status As String
    Public Property Info As String
End Class
