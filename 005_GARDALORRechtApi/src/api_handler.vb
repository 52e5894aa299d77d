' Base for typed API resources. Each subclass T fetches its JSON from a URL template held in
' settings, keeps the last saved response in settings, and deserializes either copy on demand.
' Settings keys are the runtime type name plus __URL, __JSON or __last_retrieve, so every subclass
' needs matching entries. JSON_API fetches lazily and SAVE_JSON moves that JSON into JSON_LOADED
' and stamps LastRetrieve. CanBeUpdated reads the stamp to decide when to fetch again, and API_URL
' puts a license date into each request.
Imports GARDALOR.Recht.Api.LicenseCheck
Imports GARDALOR.FA367.Toolbox

Public Class api_handler(Of T As {New})

    ''' <summary>
    ''' Raw response from the last fetch; empty means not fetched yet or nothing was returned.
    ''' </summary>
    Protected _JSON_API As String
    ''' <summary>
    ''' Cached deserialized copies of the stored and the fetched JSON; setting them to Nothing
    ''' forces a re-parse on next access.
    ''' </summary>
    Protected _OBJECT_LOADED As T = Nothing
    Protected _OBJECT_API As T = Nothing
    Private _api_product_id As Integer
    Private _HasBeenUpdated As Boolean
    ''' <summary>
    ''' Shared per constructed generic type. It is built on the first URL request and stays Nothing,
    ''' to be retried on the next request, if construction throws.
    ''' </summary>
    Protected Shared MyLicense As License

    Public Sub New()
        api_product_id = 1
    End Sub

    Protected Overridable Property api_product_id As Integer
        Get
            Return _api_product_id
        End Get
        Set(value As Integer)
            _api_product_id = value
        End Set
    End Property


    Friend Overridable Property HasBeenUpdated As Boolean
        Get
            Return _HasBeenUpdated
        End Get
        Set(value As Boolean)
            _HasBeenUpdated = value
        End Set
    End Property

    Friend Overridable Function API_URL() As String

        ' Default used when the license is missing or invalid.
        Dim Susdate As String = "01.01.2000"

        If MyLicense Is Nothing Then
            Try
                MyLicense = New License(ApiRetriever.LicenseKey, ApiRetriever.ActivationKey)
            Catch ex As Exception
            End Try
        End If

        Try
            ' A Nothing license throws here; the exception is logged and the default date is kept.
            If MyLicense.IsLicenseValid Then
                Susdate = Format(MyLicense.SusDate.Value, "dd.MM.yyyy")
            End If
        Catch ex As Exception
            Tools.log_beltenix(ex.GetType.Name, Nothing, "Exception in api_Handler.API_URL")
        End Try

        Dim settingsTag As String = Me.GetType.Name
        Dim url As String = My.Settings.Item(settingsTag & "__URL")

        ' die URL auffüllen

        Try

            ' The template receives {0} the product id, {1} the id and {2} the date as dd.MM.yyyy;
            ' if formatting fails, the unformatted template is returned.
            url = (String.Format(My.Settings.Item(settingsTag & "__URL"), api_product_id, id, Susdate))

        Catch ex As Exception
            Tools.log_beltenix(ex.GetType.Name, Nothing, "Exception in api_Handler.API_URL")
        End Try

        ' die URL zurückgeben
        Return url

    End Function

    Public Overridable Sub SAVE_JSON()

        ' Checks the field rather than JSON_API, so saving never triggers a web request.
        If _JSON_API <> "" Then
            With Me
                .JSON_LOADED = JSON_API
                ' hier wir das _OBJECT_LOADED resettet, damit es beim nächsten Zugriff neu geladen wird
                _OBJECT_LOADED = Nothing
                ' CanBeUpdated and ProductInfoRetrievalDue compare this stamp with today.
                LastRetrieve = Today
            End With
        End If

    End Sub


    Friend Overridable Property JSON_API As String
        Get
            ' Fetches lazily; an empty result leaves the field empty, so the next read tries the
            ' network again.
            If _JSON_API = "" Then getApiJSON()

            Return _JSON_API
        End Get
        Set(value As String)
            _JSON_API = value
        End Set
    End Property

    Friend Overridable Property JSON_LOADED(Optional reset As Boolean = False) As String
        Get
            Dim JSON As String
            Dim settingsTag As String = Me.GetType.Name & "__JSON"

            JSON = My.Settings.Item(settingsTag)

            ' An embedded resource with the same key acts as the default when settings hold
            ' nothing or a reset is requested.
            If JSON = "" OrElse reset Then
                Try
                    If My.Resources.ResourceManager.GetObject(settingsTag) Is Nothing Then
                        JSON = ""
                    Else
                        JSON = My.Resources.ResourceManager.GetObject(settingsTag).ToString
                    End If

                    ' Only a reset writes the resource value back to settings; the plain
                    ' empty-settings fallback leaves settings untouched.
                    If reset Then
                        SettingsHelper.ReloadSettingsIfChanged(My.Settings)
                        My.Settings.Item(settingsTag) = JSON
                        SettingsHelper.SafeSave(My.Settings)
                    End If
                Catch ex As Exception
                    Tools.log_beltenix(ex.GetType.Name, Nothing, "Exception in api_Handler.JSON_LOADED")
                    JSON = ""
                End Try

            End If

            Return JSON

        End Get
        Set(value As String)
            Dim settingsTag As String = Me.GetType.Name & "__JSON"

            ' Reloads settings before writing so changes saved elsewhere are not overwritten, then
            ' saves.
            SettingsHelper.ReloadSettingsIfChanged(My.Settings)
            My.Settings.Item(settingsTag) = value

            SettingsHelper.SafeSave(My.Settings)
        End Set
    End Property
    Public Overridable ReadOnly Property OBJECT_LOADED(Optional reset As Boolean = False) As T
        Get
            ' The reset flag matters only when nothing is cached; once parsed, the cached object
            ' is returned until SAVE_JSON clears it.
            If _OBJECT_LOADED Is Nothing Then
                Dim JSON As String = JSON_LOADED(reset)
                _OBJECT_LOADED = Deserializers.DeserializeApiObject(Of T)(JSON)
            End If
            Return _OBJECT_LOADED
        End Get
    End Property
    Friend Overridable ReadOnly Property OBJECT_API As T
        Get
            If _OBJECT_API Is Nothing Then
                Dim JSON As String = JSON_API
                ' Reading JSON_API here may perform the web request.
                _OBJECT_API = Deserializers.DeserializeApiObject(Of T)(JSON)
            End If
            Return _OBJECT_API
        End Get
    End Property

    Friend Overridable Property LastRetrieve As Date?
        Get
            Dim settingsTag As String = Me.GetType.Name & "__last_retrieve"
            Return My.Settings.Item(settingsTag)
        End Get
        Set(value As Date?)
            SettingsHelper.ReloadSettingsIfChanged(My.Settings)
            Dim settingsTag As String = Me.GetType.Name & "__last_retrieve"
            My.Settings.Item(settingsTag) = value
            SettingsHelper.SafeSave(My.Settings)
        End Set
    End Property
    Public Overridable Property id As Integer

    Private Function getApiJSON() As String
        ' Returns an empty string, leaving _JSON_API unchanged, when online retrieval is not
        ' allowed.
        If Not ApiRetriever.OnlineRetrievalAllowed Then Return ""

        ' hier wird nur die Kopfdaten anhand der Id geladen
        Dim url_token As ApiURLs.Url_Token = ApiURLs.GetApiUrl(API_URL)
        _JSON_API = HtmlTools.GetWebsite(url_token.URL, "", 3000, url_token.Token, "")

        Return _JSON_API
    End Function

    Friend Function HasChanged(Optional reset As Boolean = False) As Boolean
        ' Reading JSON_API may trigger a fetch; HasBeenUpdated forces True even when both strings
        ' match.
        Return JSON_LOADED(reset) <> JSON_API OrElse HasBeenUpdated
    End Function

    ''' <summary>
    ''' A missing stored date or empty stored JSON always makes an update due. A last retrieve two
    ''' days ago gives a DateDiff of 2 and is due. One day ago in the same month is not due, but one
    ''' day ago in the previous month or year is.
    ''' </summary>
    Friend Function CanBeUpdated(Optional reset As Boolean = False) As Boolean
        Dim ret As Boolean = False
        Dim LastRetr As Date? = LastRetrieve
        ret = Not LastRetr.HasValue
        ret = ret OrElse Not LastRetr.HasValue
        ret = ret OrElse JSON_LOADED(reset) = ""
        ' OrElse short-circuits, so Value is read only when a date exists.
        ret = ret OrElse DateDiff(DateInterval.Day, LastRetr.Value, Today) > 1
        If Not ret Then
            If Month(LastRetr.Value) <> Month(Today) OrElse Year(LastRetr.Value) <> Year(Today) Then
                ret = True
            End If
        End If

        Return ret
    End Function

End Class
