Public Class api_fa367ezb
 Implements Interfaces.IDatedDecimal
 Public Property id As Integer


 ''' <summary>
 ''' gueltig_ab is not mapped to IDatedDecimal; only zinssatz_oder_betrag is.
 ''' </summary>
 Public Property gueltig_ab As Date


 Public Property zinssatz_oder_betrag As Decimal Implements Interfaces.IDatedDecimal.zinssatz_oder_betrag

End Class
