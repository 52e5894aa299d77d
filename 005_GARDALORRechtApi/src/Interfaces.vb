''' <summary>
''' Holder for the interface of a decimal rate or amount that is valid from a given date.
''' </summary>
Public Class Interfaces


    Public Interface IDatedDecimal
#Region "Interface"
        Property zinssatz_oder_betrag As Decimal
        Property gueltig_ab As Date
#End Region
    End Interface

End Class
