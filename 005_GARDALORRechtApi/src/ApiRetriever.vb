' Fetches product information, holiday data and release details from a web API, but only when the
' license check allows it, and caches the results in application settings through the api_handler
' types. SetKeys must run first, because OnlineRetrievalAllowed and api_handler.API_URL both build
' the license from these keys. Load_Everything_Necessary chooses between a fresh fetch and the
' cached copy and stores what it gets in webData. It raises ProductInfoLoaded whenever product
' info becomes available. getObjectFromApi is the shared step here that turns a handler's raw JSON
' into a deserialized object.
Imports GARDALOR.Recht.Api.LicenseCheck
Imports GARDALOR.FA367.Toolbox

Public Class ApiRetriever

    ''' <summary>
    ''' Set to True once an online refresh has run in Load_Everything_Necessary, even if the fetch
    ''' inside it failed, and returned by that method.
    ''' </summary>
    Public Shared Property Loaded As Boolean = False

    ''' <summary>
    ''' Empty until SetKeys is called.
    ''' </summary>
    Friend Shared Property LicenseKey As String = ""
    Friend Shared Property ActivationKey As String = ""
    Friend Shared Property UserCode As String


    ''' <summary>
    ''' initialize retriever with keys
    ''' </summary>
    ''' <param name="Lic">Lizenz Code</param>
    ''' <param name="Act">Aktivierungs Code</param>
    ''' <remarks></remarks>
    Public Shared Sub SetKeys(ByVal Lic As String, ByVal Act As String)

        LicenseKey = Lic
        ActivationKey = Act

    End Sub

    Property EZB_VALUE_NEW As Boolean = False
    Property RVG_TABELLE_NEW As Boolean = False
    Property GKG_TABELLE_NEW As Boolean = False
    Property UPDATE_NEW As Boolean = False

    Public Shared Event ProductInfoLoaded()

    Public Shared Function OnlineRetrievalAllowed() As Boolean
        Try
            ' Any exception while building or querying the license yields False, so online
            ' retrieval is skipped instead of failing.
            Dim License As New LicenseCheck.License(LicenseKey, ActivationKey)
            Return (Not License.IsDemo)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Sub SetUserCode(ByVal UserC As String)
        UserCode = UserC
    End Sub
    ''' <summary>
    ''' When online retrieval is not allowed this returns False, the default of a function that
    ''' reaches no Return; otherwise it returns Loaded.
    ''' </summary>
    Public Shared Function Load_Everything_Necessary(Optional ByVal Force As Boolean = False, Optional resetApi As Boolean = False) As Boolean

        If OnlineRetrievalAllowed() Then

            Dim oldProductInfo As New api_product_info
            ' The cache counts as empty when the stored JSON is empty. With resetApi, the stored
            ' JSON is first restored from embedded resources. An empty cache makes a fetch due
            ' whatever the last retrieve date.
            Dim loadProductInfo As Boolean = ProductInfoRetrievalDue(oldProductInfo.LastRetrieve, oldProductInfo.JSON_LOADED(resetApi) = "", Today)

            If Force OrElse loadProductInfo Then
                Try
                    Dim apiResponseLoaded As Boolean = False
                    ' apiResponseLoaded is set only when the API returned non-empty JSON, so an
                    ' empty response raises no event.
                    webData.ProductInfo = getObjectFromApi(Of api_product_info)(, apiResponseLoaded)
                    If apiResponseLoaded Then
                        NotifyProductInfoLoaded()
                    End If
                Catch ex As Exception

                End Try
                Try
                    ' Saving after the fetch copies the fresh response into settings and stamps
                    ' LastRetrieve with today, which makes ProductInfoRetrievalDue return False
                    ' for the rest of the day.
                    webData.ProductInfo.SAVE_JSON()
                Catch ex As Exception
                End Try

                Loaded = True

                Try
                    If webData.Feiertage Is Nothing Then webData.Feiertage = getObjectFromApi(Of api_feiertage)()
                    ' An API response without holidays is replaced by the holiday list stored in
                    ' settings or resources.
                    If webData.Feiertage IsNot Nothing And (webData.Feiertage.Feiertage Is Nothing OrElse webData.Feiertage.Feiertage.Count = 0) Then
                        webData.Feiertage = webData.Feiertage.OBJECT_LOADED
                    End If
                Catch ex As Exception

                End Try

                ' check if new release is there, and if so, retrieve
                If webData.ProductInfo IsNot Nothing AndAlso webData.ProductInfo.release_available IsNot Nothing AndAlso webData.ProductInfo.release_available.IsNewer Then
                    ' Runs only when the product info reports a newer release, which also ensures
                    ' release_available is set for LoadReleaseInfo.
                    LoadReleaseInfo()
                End If

            Else

                ' Same-day path: uses the last saved JSON without contacting the API.
                webData.ProductInfo = oldProductInfo.OBJECT_LOADED

                If webData.ProductInfo IsNot Nothing Then NotifyProductInfoLoaded()

            End If

            Return Loaded
        End If

    End Function

    Friend Shared Function ProductInfoRetrievalDue(ByVal lastRetrieve As DateTime?, ByVal cacheEmpty As Boolean, ByVal currentDate As DateTime) As Boolean
        ' Only the date parts are compared. A last retrieve yesterday at 23:59, checked today at
        ' 00:01, gives True, while any time earlier today gives False.
        If cacheEmpty OrElse Not lastRetrieve.HasValue Then Return True

        Return lastRetrieve.Value.Date < currentDate.Date
    End Function

    Public Shared Sub LoadReleaseInfo()

        If OnlineRetrievalAllowed() Then
            Dim apiResponseLoaded As Boolean = False
            ' Requires webData.ProductInfo.release_available to be set; its id selects which
            ' release is requested.
            webData.ReleaseInfo = getObjectFromApi(Of api_release_info)(webData.ProductInfo.release_available.id, apiResponseLoaded)
            webData.ReleaseInfo.SAVE_JSON()
        End If

    End Sub

    Private Shared Function CompareProductChange() As Boolean
        Dim productJson As String = (New api_product()).JSON_API

        ' Returns True when there is no usable local product, False when the API copy has no
        ' change stamp, and otherwise compares the two stamps.
        If webData.Product.OBJECT_LOADED Is Nothing OrElse Not webData.Product.last_change.HasValue OrElse Not webData.Product.last_change.HasValue Then Return True

        If webData.Product_API Is Nothing OrElse Not webData.Product_API.last_change.HasValue OrElse Not webData.Product_API.last_change.HasValue Then Return False

        Return webData.Product_API.last_change > webData.Product.last_change

    End Function


    Public Shared Function CheckLoadAdvertise() As Boolean
        If My.Settings.api_advertise_last_retrieve >= Today Then
            If My.Settings.api_advertise_JSON <> "" Then

            End If
        End If
    End Function

    ''' <summary>
    ''' check if anything has to be loaded from the API,
    ''' doing so, and returning the updated version,
    ''' or returning just the currently saved version
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CheckLoadNext(Of T As {New, api_handler(Of T)})() As T
        ' Returns Nothing without consulting the cache when online retrieval is not allowed.
        If Not OnlineRetrievalAllowed() Then Return Nothing

        Dim myT As New T
        ' When an update is due the cached copy is not used, so a Nothing result from the fetch
        ' falls through to return Nothing.
        If myT.CanBeUpdated Then
            Dim ret As T
            ret = getObjectFromApi(Of T)()
            If ret IsNot Nothing Then Return ret
        ElseIf myT.OBJECT_LOADED IsNot Nothing Then
            Return myT.OBJECT_LOADED
        End If

        Return Nothing

    End Function


    ''' <summary>
    ''' id defaults to 0 and is set before JSON_API is read, because API_URL formats it into the
    ''' request URL. Reading JSON_API triggers the web request. On an empty response the bare
    ''' handler is returned and apiResponseLoaded keeps the caller's value.
    ''' </summary>
    Friend Shared Function getObjectFromApi(Of T As {New, api_handler(Of T)})(Optional ByVal id As Integer = Nothing, Optional ByRef apiResponseLoaded As Boolean = False) As T
        Dim NewHandler As New T
        NewHandler.id = id

        Dim api_Handler As T = NewHandler

        Dim JSON_API As String = api_Handler.JSON_API
        If JSON_API <> "" Then
            api_Handler = Deserializers.DeserializeApiObject(Of T)(JSON_API)

            ' The deserialized object is a new instance, so the raw JSON is copied onto it to let
            ' a later SAVE_JSON persist it.
            api_Handler.JSON_API = JSON_API
            apiResponseLoaded = True
        End If
        Return api_Handler
    End Function

    Private Shared Sub NotifyProductInfoLoaded()
        ' Exceptions thrown by event subscribers are logged, so a failing subscriber does not
        ' interrupt loading.
        If webData.ProductInfo Is Nothing Then Return
        Try
            RaiseEvent ProductInfoLoaded()
        Catch ex As Exception
            Tools.log_beltenix(ex.GetType.Name, Nothing, "Exception in ApiRetriever.ProductInfoLoaded")
        End Try
    End Sub

End Class
