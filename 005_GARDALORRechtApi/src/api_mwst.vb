''' <summary>
''' Extends api_fa367ezb's dated rate with an extra zinssatz_halb value.
''' </summary>
Public Class api_mwst
 Inherits api_fa367ezb

 Public Property zinssatz_halb As Decimal
End Class
