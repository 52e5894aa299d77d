''' <summary>
''' One fee-table row; api_GebuehrenTabelle.sorted_matrix keys rows by SchwellWert, so each table
''' needs unique thresholds.
''' </summary>
Public Class api_GebuehrenMatrix
 Inherits api_handler(Of api_GebuehrenMatrix)
 Public Property tabelle_id As Integer?
 Public Property tabelle As Integer
 Public Property SchwellWert As Decimal
 Public Property StartGebuehr As Decimal
 Public Property Schrittweite As Integer
 Public Property Erhoehung As Decimal

End Class
