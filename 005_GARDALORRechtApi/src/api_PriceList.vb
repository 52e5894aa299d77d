''' <summary>
''' Holds one price entry for a product and exposes it two ways: as an IDatedDecimal pairing
''' gueltig_ab with zinssatz_oder_betrag, and as an IApiPriceList.
''' </summary>
Public Class api_PriceList
 Implements Interfaces.IDatedDecimal, api_Interfaces.IApiPriceList

 Public Property product As Integer Implements api_Interfaces.IApiPriceList.product
 Public Property edition As Integer? Implements api_Interfaces.IApiPriceList.edition
 Public Property version As Integer? Implements api_Interfaces.IApiPriceList.version
 ''' <summary>
 ''' Carries the price amount under the IDatedDecimal member that api_fa367ezb fills from zinssatz.
 ''' </summary>
 Public Property zinssatz_oder_betrag As Decimal Implements Interfaces.IDatedDecimal.zinssatz_oder_betrag
 Public Property from_number As Integer Implements api_Interfaces.IApiPriceList.from_number
 ''' <summary>
 ''' gueltig_ab implements IDatedDecimal.gueltig_ab. edition and version stay Nothing when absent.
 ''' </summary>
 Public Property gueltig_ab As Date Implements Interfaces.IDatedDecimal.gueltig_ab
 Public Property is_public As Boolean Implements api_Interfaces.IApiPriceList.is_public


End Class
