''' <summary>
''' Aggregates product-wide data into one api_handler-derived object. It holds lists of instanzen,
''' downloads, faktoren, rvg and gkg tables, mwst_liste and preise beside single release_available,
''' ezb, mwst_aktuell and product objects. HasBeenUpdated is overridden only to pass get and set
''' straight to the base class, so it behaves exactly like the inherited Friend property.
''' </summary>
Public Class api_product_info
	Inherits GARDALOR.Recht.Api.api_handler(Of GARDALOR.Recht.Api.api_product_info)
	Public Property instanzen As List(Of GARDALOR.Recht.Api.api_Instanz)
	Public Property release_available As GARDALOR.Recht.Api.api_release
	Public Property ezb As GARDALOR.Recht.Api.api_fa367ezb
	Public Property mwst_aktuell As GARDALOR.Recht.Api.api_mwst
	Public Property mwst_liste As List(Of GARDALOR.Recht.Api.api_mwst)
	Public Property product As GARDALOR.Recht.Api.api_product
	Public Property downloads As List(Of GARDALOR.Recht.Api.api_download)
	Public Property faktoren As List(Of GARDALOR.Recht.Api.api_RvgGebuehrenFaktor)
	Public Property rvg As List(Of GARDALOR.Recht.Api.api_GebuehrenTabelle)
	Public Property gkg As List(Of GARDALOR.Recht.Api.api_GebuehrenTabelle)

	Public Property preise As List(Of GARDALOR.Recht.Api.api_PriceList)

	Friend Overrides Property HasBeenUpdated As Boolean
		Get
			Return MyBase.HasBeenUpdated
		End Get
		Set(value As Boolean)
			MyBase.HasBeenUpdated = value
		End Set
	End Property

End Class
