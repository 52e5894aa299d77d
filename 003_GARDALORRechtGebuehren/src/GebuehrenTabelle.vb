''' <summary>
''' A named fee table with validity period, minimum fee and rows keyed by threshold.
''' </summary>
Public Class GebuehrenTabelle
    Property type As String
    Property title As String
    Property name As String
    Property enum_value As Integer
    Property valid_from As Date?
    Property valid_until As Date?
    Property mindest_gebuehr As Decimal

    Property GebuehrenMatrix As SortedList(Of Decimal, GebuehrenMatrix)
End Class
