Public Class Interfaces


    Public Interface IDatedDecimal
#Region "Interface"
        Property zinssatz_oder_betrag As Decimal
#End Region
    End Interface

End Class
