''' <summary>
''' One fee-table row: threshold, start fee, step width, increase.
''' </summary>
Public Class GebuehrenMatrix
    Public Property SchwellWert As Double
    Public Property StartGebuehr As Double
    Public Property Schrittweite As Integer
    Public Property Erhoehung As Double
End Class
