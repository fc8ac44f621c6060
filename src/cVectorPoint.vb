''' <summary>
''' Plain data holder: integer X and Y, an unsigned pressure value and an integer time.
''' </summary>
Public Class cVectorPoint
  Public Property X As Integer
  Public Property Y As Integer
  Public Property Pressure As UInt32
  Public Property Time As Integer
End Class
