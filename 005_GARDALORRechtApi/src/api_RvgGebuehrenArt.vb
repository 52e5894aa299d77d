''' <summary>
''' Data holder built on the generic api_handler for its own type, carrying name, title, an optional
''' VV number, fester_wert and anrechnung flags, and enum_value.
''' </summary>
Public Class api_RvgGebuehrenArt
	Inherits GARDALOR.Recht.Api.api_handler(Of GARDALOR.Recht.Api.api_RvgGebuehrenArt)
	Public Property name As String
	Public Property title As String
	Public Property VV As Integer?
	Public Property fester_wert As Boolean
	Public Property anrechnung As Boolean
	Public Property enum_value As Integer

End Class
