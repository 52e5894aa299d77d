' Stand-in for the vendor's web API (005's URL settings, api.vendor.example), a server that can't
' be had here. It listens on 127.0.0.1 at the port it is given and answers the paths part 005
' requests, in the shapes 005's classes deserialize, from the JSON files in its Data folder:
'   /fa367/<SuS date dd.MM.yyyy>/product-info/, ezb-get/, product-get/, gebuehren-get/,
'   gebuehren-tabellen-get/; /soft/api/release/<id>/; /soft/api/products/<product>/next-tipp/<order>/,
'   next-ad/<id>/, prices/, editions/.
' The SuS date limits the base rates to those in force by then; the release offered is the newest
' published one; a tip or ad is the one after the number asked for.
' Start: mono ApiServer.exe <port>
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json.Linq

Public Class ApiServer

    Private ReadOnly _listener As New HttpListener
    Private ReadOnly _dataFolder As String = Path.Combine(Path.GetDirectoryName(GetType(ApiServer).Assembly.Location), "Data")

    Public Sub New(port As Integer)
        _listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
    End Sub

    Public Sub Start()
        _listener.Start()
        _listener.BeginGetContext(AddressOf OnRequest, Nothing)
    End Sub

    Public Sub [Stop]()
        _listener.Close()
    End Sub

    Private Sub OnRequest(ar As IAsyncResult)
        Dim ctx As HttpListenerContext
        Try
            ctx = _listener.EndGetContext(ar)
        Catch ex As Exception
            Return ' stopped
        End Try
        _listener.BeginGetContext(AddressOf OnRequest, Nothing)
        Dim status As Integer = 200
        Dim body As String
        Try
            body = Answer(ctx.Request.Url.AbsolutePath)
            If body Is Nothing Then
                status = 404
                body = "{""detail"": ""Nicht gefunden.""}"
            End If
        Catch ex As Exception
            status = 500
            body = New JObject From {{"detail", ex.Message}}.ToString
        End Try
        Console.WriteLine(Now.ToString("HH:mm:ss") & " " & ctx.Request.HttpMethod & " " & ctx.Request.Url.AbsolutePath & " " & status)
        Dim bytes As Byte() = Encoding.UTF8.GetBytes(body)
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = "application/json; charset=utf-8"
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub

    ''' <summary>
    ''' The JSON answer for the path, or Nothing where the path names nothing there is.
    ''' </summary>
    Private Function Answer(urlPath As String) As String
        Dim m As Match = Regex.Match(urlPath, "^/fa367/(\d\d\.\d\d\.\d{4})/([a-z-]+)/$")
        If m.Success Then
            Dim susDate As Date = Date.ParseExact(m.Groups(1).Value, "dd.MM.yyyy", CultureInfo.InvariantCulture)
            Select Case m.Groups(2).Value
                Case "product-info" : Return ProductInfo(susDate).ToString
                Case "ezb-get" : Return BaseRates(susDate).ToString
                Case "product-get" : Return Load("product.json").ToString
                Case "gebuehren-tabellen-get" : Return Load("gebuehren.json").ToString
                Case "gebuehren-get"
                    Dim tables As JObject = Load("gebuehren.json")
                    Return New JArray(tables("rvg").Concat(tables("gkg"))).ToString
            End Select
            Return Nothing
        End If

        m = Regex.Match(urlPath, "^/soft/api/release/(\d+)/$")
        If m.Success Then
            Dim info As JToken = PublishedReleases().FirstOrDefault(Function(r) r("release").Value(Of Integer)("id") = CInt(m.Groups(1).Value))
            Return info?.ToString
        End If

        m = Regex.Match(urlPath, "^/soft/api/products/(\d+)/([a-z-]+)/(?:(\d+)/)?$")
        If m.Success AndAlso CInt(m.Groups(1).Value) = Load("product.json").Value(Of Integer)("id") Then
            Dim after As Integer = If(m.Groups(3).Success, CInt(m.Groups(3).Value), -1)
            Select Case m.Groups(2).Value
                Case "next-tipp" : If after >= 0 Then Return NextAfter(Load("tipps.json"), "order", after).ToString
                Case "next-ad" : If after >= 0 Then Return NextAfter(Load("ads.json"), "id", after).ToString
                Case "prices" : If after < 0 Then Return Prices().ToString
                Case "editions" : If after < 0 Then Return Load("product.json")("editions").ToString
            End Select
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Product, newest published release, base rate, VAT, fee tables and prices in one object.
    ''' </summary>
    Private Function ProductInfo(susDate As Date) As JObject
        Dim releases As List(Of JToken) = PublishedReleases()
        Dim vat As List(Of JToken) = NewestFirst(Load("mwst.json"), "gueltig_ab")
        Dim fees As JObject = Load("gebuehren.json")
        Return New JObject From {
            {"product", Load("product.json")},
            {"release_available", releases.FirstOrDefault()?("release")},
            {"ezb", BaseRates(susDate).FirstOrDefault()},
            {"mwst_aktuell", vat.FirstOrDefault(Function(v) v.Value(Of Date)("gueltig_ab") <= Today)},
            {"mwst_liste", New JArray(vat)},
            {"rvg", fees("rvg")},
            {"gkg", fees("gkg")},
            {"preise", Prices()}}
    End Function

    ''' <summary>
    ''' The base-rate changes in force by the end of the update service, newest first.
    ''' </summary>
    Private Function BaseRates(susDate As Date) As JArray
        Return New JArray(NewestFirst(Load("ezb.json"), "gueltig_ab").Where(Function(r) r.Value(Of Date)("gueltig_ab") <= susDate))
    End Function

    Private Function Prices() As JArray
        Return New JArray(NewestFirst(Load("prices.json"), "gueltig_ab").Where(Function(p) p.Value(Of Boolean)("is_public")))
    End Function

    ''' <summary>
    ''' Releases published by today, the highest version first.
    ''' </summary>
    Private Function PublishedReleases() As List(Of JToken)
        Return Load("releases.json").Where(Function(r) r("release").Value(Of Boolean)("publish") AndAlso r("release").Value(Of Date)("publish_date") <= Today).
            OrderByDescending(Function(r) New Version(r("release")("die_version").Value(Of Integer)("major"), r("release")("die_version").Value(Of Integer)("minor"),
                                                      r("release").Value(Of Integer)("release"), If(r("release").Value(Of Integer?)("revision"), 0))).ToList
    End Function

    ''' <summary>
    ''' The entry with the smallest key above after; after the last one, the first again.
    ''' </summary>
    Private Shared Function NextAfter(list As JArray, key As String, after As Integer) As JToken
        Dim ordered = list.OrderBy(Function(t) t.Value(Of Integer)(key)).ToList
        Return If(ordered.FirstOrDefault(Function(t) t.Value(Of Integer)(key) > after), ordered.First)
    End Function

    Private Shared Function NewestFirst(list As JArray, key As String) As List(Of JToken)
        Return list.OrderByDescending(Function(t) t.Value(Of Date)(key)).ToList
    End Function

    Private Function Load(file As String) As JToken
        Return JToken.Parse(IO.File.ReadAllText(Path.Combine(_dataFolder, file), Encoding.UTF8))
    End Function

End Class

Public Module Program

    Public Sub Main(args As String())
        Dim port As Integer
        If args.Length <> 1 OrElse Not Integer.TryParse(args(0), port) Then
            Console.Error.WriteLine("Aufruf: mono ApiServer.exe <port>")
            Environment.Exit(2)
        End If
        Dim server As New ApiServer(port)
        server.Start()
        Console.WriteLine("Web-API-Stand-in auf http://127.0.0.1:" & port & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
