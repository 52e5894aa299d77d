''' <summary>
''' Data holder built on api_handler for its own type that links an api_Instanz and an
''' api_RvgGebuehrenArt object alongside the integers tabelle, gebuehren_art and instanz, a Decimal
''' factor and an is_default flag.
''' </summary>
Public Class api_RvgGebuehrenFaktor
	Inherits GARDALOR.Recht.Api.api_handler(Of GARDALOR.Recht.Api.api_RvgGebuehrenFaktor)
	Public Property die_instanz As GARDALOR.Recht.Api.api_Instanz
	Public Property die_gebuehr As GARDALOR.Recht.Api.api_RvgGebuehrenArt
	Public Property tabelle As Integer
	Public Property gebuehren_art As Integer
	Public Property instanz As Integer
	Public Property factor As Decimal
	Public Property is_default As Boolean

End Class
