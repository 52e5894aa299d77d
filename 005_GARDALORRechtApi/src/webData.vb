' Holds process-wide shared state for product, release, price, VAT and holiday data, mostly
' created or filled lazily on first read. ProductInfo is the hub: ReleaseInfo, MwStSaetze,
' Preisliste, the two edition lookups and Downloads_URL all read from it. Several of them cache
' their first usable result in a private field and keep it, so ProductInfo should be assigned
' before they are first read. Preisliste first falls back to a full API load and then to a fixed
' built-in price table, and prices are picked by date through getPrice or the webTools helpers.
Imports System.Linq

Public Class webData
    Public Shared property EZB_NewValue as api_fa367ezb
    Private Shared _ProductInfo As api_product_info
    Public Shared Property ProductInfo As api_product_info
        Get
            ' The getter never returns Nothing; it creates an empty instance instead, so the
            ' ProductInfo Is Nothing checks further down always pass.
            If _ProductInfo Is Nothing Then _ProductInfo = New api_product_info
            Return _ProductInfo
        End Get
        Set(value As api_product_info)
            _ProductInfo = value
        End Set
    End Property


    Private Shared _ReleaseInfo As api_release_info
    Public Shared Property ReleaseInfo As api_release_info
        Get
            ' Created once and seeded with the id of the available release only if ProductInfo was
            ' already assigned; it reads the backing field so no empty ProductInfo is created
            ' here. Assigning ProductInfo later does not update this id.
            If _ReleaseInfo Is Nothing Then
                _ReleaseInfo = New api_release_info
                If _ProductInfo IsNot Nothing AndAlso Not _ProductInfo.release_available Is Nothing Then
                    _ReleaseInfo.id = _ProductInfo.release_available.id
                End If
            End If
            Return _ReleaseInfo
        End Get
        Set(value As api_release_info)
            _ReleaseInfo = value
        End Set
    End Property

    Public Shared Function MwStSaetze() As List(Of api_mwst)
        ' Caches the list from ProductInfo; while mwst_liste is Nothing the lookup is retried on
        ' every call.
        If _MwstSaetze Is Nothing Then _MwstSaetze = ProductInfo.mwst_liste
        Return _MwstSaetze
    End Function

    Public Shared Function MwStSatz(datum As Nullable(Of DateTime)) As Decimal
        ' A missing date throws, while a missing rate list or a failing lookup falls back to 19.
        If datum IsNot Nothing AndAlso datum.HasValue Then
            If webData.MwStSaetze IsNot Nothing Then
                Try
                    Return webTools.GetValidZinssatzOrBetrag(datum.Value, MwStSaetze)
                Catch ex As Exception
                    Return 19
                End Try
            Else
                Return 19
            End If
        Else
            Throw New NullReferenceException
        End If
    End Function


    Public Shared Property Feiertage As api_feiertage


    Private Shared _Product_Loaded As api_product
    Public Shared Property Product As api_product
        Get
            ' Restores the product from the saved setting string only when none is held yet and
            ' the setting is non-empty.
            If _Product_Loaded Is Nothing And My.Settings.Product_loaded<>"" Then
                _Product_Loaded = Deserializers.GetProduct(My.Settings.Product_loaded)
            End If
            Return _Product_Loaded
        End Get
        Set(value As api_product)
            _Product_Loaded = value
        End Set
    End Property

    Public Shared Property Product_API As api_product

    Public Shared Property Advertise_HTML As String

    Private Shared _Preisliste As List(Of api_PriceList)
    Public Shared Function Preisliste() As List(Of api_PriceList)
        ' The first source is the price list already delivered with ProductInfo; exceptions here
        ' are ignored.
        If _Preisliste Is Nothing And Not ProductInfo Is Nothing Then
            Try
                _Preisliste = ProductInfo.preise
            Catch ex As Exception

            End Try
        End If
        ' An empty or missing list triggers a full API load and a reread; any failure is ignored
        ' so the fallback below can still apply.
        If _Preisliste Is Nothing OrElse _Preisliste.Count = 0 Then
            Try
                ApiRetriever.Load_Everything_Necessary(True, False)
                _Preisliste = ProductInfo.preise
            Catch ex As Exception

            End Try
        End If
        ' Built-in fallback with two entries per edition, an earlier start date with the lower
        ' price and a later one with the higher price, so date-based selection still works
        ' offline.
        If _Preisliste Is Nothing OrElse _Preisliste.Count = 0 Then
            _Preisliste = New List(Of api_PriceList)
            Dim item As New api_PriceList
            item.zinssatz_oder_betrag = 199
            item.gueltig_ab = CDate("01.01.2021")
            item.is_public = True
            item.product = 1
            item.edition =EDITION_FA
            _Preisliste.Add(item)
            item = New api_PriceList
            item.zinssatz_oder_betrag = 249
            item.gueltig_ab = CDate("01.09.2024")
            item.is_public = True
            item.product = 1
            item.edition = EDITION_FA
            _Preisliste.Add(item)

            item = New api_PriceList
            item.zinssatz_oder_betrag = 279
            item.gueltig_ab = CDate("01.01.2021")
            item.is_public = True
            item.product = 1
            item.edition = EDITION_FM
            _Preisliste.Add(item)
            item = New api_PriceList
            item.zinssatz_oder_betrag = 349
            item.gueltig_ab = CDate("01.09.2024")
            item.is_public = True
            item.product = 1
            item.edition = EDITION_FM
            _Preisliste.Add(item)

        End If
        Return _Preisliste
    End Function
    Public Shared Function NaechsterPreis() As api_PriceList
        ' Both this and AktuellerPreis evaluate the same list, so they include the fallback
        ' entries when no data was loaded.
        Return webTools.GetNextPrice(Preisliste())
    End Function

    Public Shared Function AktuellerPreis() As api_PriceList
        Return webTools.GetCurrentPrice(Preisliste())
    End Function
    Public Const PRODUCT_BELTENIX As Integer = 1

    ''' <summary>
    ''' These ids match the edition field of the fallback price entries.
    ''' </summary>
    Public Const EDITION_FA As Integer = 1
    Public Const EDITION_FM As Integer = 2
    Private Shared _Edition_BELTENIX As api_edition
    Public Shared ReadOnly Property Edition_BELTENIX As api_edition
        Get
            Try
                ' Takes the first edition whose kuerzel starts with the prefix; only a hit is
                ' cached, so a miss is retried on the next read, and any exception yields Nothing.
                If _Edition_BELTENIX Is Nothing AndAlso Not ProductInfo.product Is Nothing Then
                    Dim lst = ProductInfo.product.editions
                    Dim item = lst.Where(Function(x) x.kuerzel.StartsWith("BELTENIX")).FirstOrDefault
                    If Not item Is Nothing Then _Edition_BELTENIX = item
                End If
                Return _Edition_BELTENIX
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    Public Shared ReadOnly Property Downloads_URL As String
        Get
            ' A non-empty download path from the product is resolved through ApiURLs; otherwise
            ' the configured default URL is used.
            If Not ProductInfo Is Nothing AndAlso Not ProductInfo.product Is Nothing AndAlso Not ProductInfo.product.url_downloads Is Nothing AndAlso ProductInfo.product.url_downloads <> "" Then

                Return ApiURLs.GetCompleteUrl(ProductInfo.product.url_downloads).URL
            Else
                Return My.Settings.api_url_downloads
            End If
        End Get
    End Property
    Private Shared _Edition_SKFM As api_edition
    Public Shared ReadOnly Property Edition_SKFM As api_edition
        Get
            ' Cached on the first match by kuerzel prefix, like Edition_BELTENIX but without the
            ' exception guard.
            If _Edition_SKFM Is Nothing Then
                Dim lst = ProductInfo.product.editions
                Dim item = lst.Where(Function(x) x.kuerzel.StartsWith("SKFM")).FirstOrDefault
                If Not item Is Nothing Then _Edition_SKFM = item
            End If
            Return _Edition_SKFM
        End Get
    End Property

    ''' <summary>
    ''' Returns the entry with the latest start date not after Wann for the edition.
    ''' Entries with equal start dates keep their list order. No match, or any exception, gives Nothing.
    ''' </summary>
    Public Shared Function getPrice(Optional edition As api_edition = Nothing, Optional Wann As Nullable(Of DateTime) = Nothing) As api_PriceList
        If Wann Is Nothing Then Wann = Date.Today
        ' Defaults to the BELTENIX edition. Example with the fallback list and an edition whose id
        ' is 2: a date between the two start dates returns the 279 entry, and a date on or after
        ' the later one returns 349.
        If edition Is Nothing Then edition = Edition_BELTENIX
        Try
            For Each item In Preisliste().OrderByDescending(Function(x) x.gueltig_ab)
                If edition Is Nothing Then edition = Edition_BELTENIX
                If item.gueltig_ab <= Wann.Value AndAlso item.edition = edition.id Then
                    Return item
                End If
            Next
        Catch ex As Exception

        End Try
        Return Nothing
    End Function


    ''' <summary>
    ''' Backing cache for MwStSaetze, filled from ProductInfo.mwst_liste.
    ''' </summary>
    Private Shared _MwstSaetze As List(Of api_mwst)
    Private Shared _naechsterPreis As api_PriceList
    Private Shared _aktuellerPreis As api_PriceList
    Private Shared _Feiertage_loaded As api_feiertage
End Class
