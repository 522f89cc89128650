''' <summary>
''' Holds an integer x/y position and a double value, each defaulting to zero.
''' </summary>
Public Class GraphicPoint
    Public Property Posx As Integer = 0
    Public Property Posy As Integer = 0
    Public Property Value As Double = 0
End Class
