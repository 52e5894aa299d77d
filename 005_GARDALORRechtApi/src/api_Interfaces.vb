''' <summary>
''' Price list shape: a dated amount tied to a product, with optional edition and version.
''' </summary>
Public Class api_Interfaces
Public Interface IApiPriceList
    Inherits Interfaces.IDatedDecimal
    Property product As Integer
    Property edition As Integer?
    Property version As Integer?
    Property from_number As Integer
    Property is_public As Boolean
End Interface

End Class
