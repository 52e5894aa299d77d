Public Class api_fa367ezb
 Implements Interfaces.IDatedDecimal
 Public Property id As Integer


 ''' <summary>
 ''' gueltig_ab and zinssatz (the JSON field) are mapped to IDatedDecimal.
 ''' </summary>
 Public Property gueltig_ab As Date Implements Interfaces.IDatedDecimal.gueltig_ab


 Public Property zinssatz As Decimal Implements Interfaces.IDatedDecimal.zinssatz_oder_betrag

End Class
