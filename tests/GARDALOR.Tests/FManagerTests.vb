Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.FA367.FManager
Imports Xunit
Imports PT = GARDALOR.FA367.DocServer.PostingEnums.PostingTypeEnum
Imports Mode = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum

''' <summary>
''' Part 004: the file-list cache as the file panel (006 UcPanelNewPremium) drives it: Cache.Create
''' on a folder, the grid reads dtFiles, Create again on the same folder re-reads changed files.
''' The .367 files are written through 001. The workers read the files on pool threads, so the
''' process culture is de-DE for the test (the program runs on a German Windows).
''' Each file: 1.000 EUR principal at 10 % fixed from 01.03.2024, costs, a payment; to 31.03.2024
''' the interest is 1.000 x 10 % x 30/366 = 8,20 EUR.
''' </summary>
Public Class FManagerTests
    Implements IDisposable

    Private ReadOnly _culture As CultureInfo = CultureInfo.DefaultThreadCurrentCulture
    Private ReadOnly _threadCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "fm_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _session As Session
    Private ReadOnly _caches As New List(Of String)

    Public Sub New()
        CultureInfo.DefaultThreadCurrentCulture = New CultureInfo("de-DE")
        Thread.CurrentThread.CurrentCulture = CultureInfo.DefaultThreadCurrentCulture
        _session = Server.NewSession(False)
        Directory.CreateDirectory(Path.Combine(_folder, "2024"))
        Akte("A-1", "Muster GmbH", "Meier", 50D, 0D)
        Akte("A-2", "Beispiel AG", "Schulze", 0D, 200D)
        Akte(Path.Combine("2024", "A-3"), "Kanzlei Kraft", "Lehmann", 20D, 100D)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In _caches
            File.Delete(f)
            File.Delete(f & ".bak")
        Next
        Directory.Delete(_folder, True)
        CultureInfo.DefaultThreadCurrentCulture = _culture
        Thread.CurrentThread.CurrentCulture = _threadCulture
    End Sub

    Private Function Akte(name As String, glaeubiger As String, schuldner As String, kosten As Decimal, zahlung As Decimal) As String
        Dim doc = _session.NewActiveDocument()
        doc.Head.Aktenzeichen = Path.GetFileName(name)
        doc.Head.Gläubiger.Name = glaeubiger
        doc.Head(0).Name = schuldner
        PostingFactory.CreateAndAddJournalPosting(doc, #3/1/2024#, PT.Forderungsänderung, 1000D, 10D, Mode.Fixed, "Forderung")
        If kosten <> 0 Then PostingFactory.CreateAndAddJournalPosting(doc, #3/1/2024#, PT.unverzinslicheKosten, kosten, 0D, Mode.None, "Kosten")
        If zahlung <> 0 Then PostingFactory.CreateAndAddJournalPosting(doc, #3/31/2024#, PT.Zahlung, zahlung, 0D, Mode.None, "Zahlung")
        Dim f = Path.Combine(_folder, name & ".367")
        Session.XmlWrite(f, doc)
        Return f
    End Function

    ''' <summary>Waits for the background workers until the grid table shows what is expected.</summary>
    Private Function Rows(c As Cache, expected As Func(Of DataRow(), Boolean)) As DataRow()
        _caches.Add(c.CurrentCacheFileName)
        Dim r As DataRow() = {}
        Dim until = Date.Now.AddSeconds(60)
        Do
            Dim dt = c.dtFiles
            If dt IsNot Nothing Then r = dt.Select("", "Aktenzeichen")
            If expected(r) OrElse Date.Now > until Then Return r
            Thread.Sleep(100)
        Loop
    End Function

    Private Shared Function Spalte(Of T)(r As DataRow(), name As String) As T()
        Return r.Select(Function(x) CType(x(name), T)).ToArray()
    End Function

    Private Shared Function Gelesen(r As DataRow()) As Boolean
        Return r.Length = 3 AndAlso r.All(Function(x) Not IsDBNull(x("Gläubiger")) AndAlso CStr(x("Gläubiger")) <> "")
    End Function

    ' The folder tree is read two levels deep; folders whose name starts with "." and deeper
    ' levels are left out, so three of the five files are listed.
    <Fact>
    Public Sub Create_LiestDieAktenDesOrdners()
        Directory.CreateDirectory(Path.Combine(_folder, ".alt"))
        Directory.CreateDirectory(Path.Combine(_folder, "2024", "Q1", "Tief"))
        Akte(Path.Combine(".alt", "A-9"), "Alt", "Alt", 0D, 0D)
        Akte(Path.Combine("2024", "Q1", "Tief", "A-8"), "Tief", "Tief", 0D, 0D)

        Dim r = Rows(Cache.Create(_folder, True), AddressOf Gelesen)

        Assert.Equal({"A-1", "A-2", "A-3"}, Spalte(Of String)(r, "Aktenzeichen"))
        Assert.Equal({"Muster GmbH", "Beispiel AG", "Kanzlei Kraft"}, Spalte(Of String)(r, "Gläubiger"))
        Assert.Equal({"Meier", "Schulze", "Lehmann"}, Spalte(Of String)(r, "Schuldner"))
        Assert.Equal({50.0, 0.0, 20.0}, Spalte(Of Double)(r, "Kosten"))
        Assert.Equal({0.0, 200.0, 100.0}, Spalte(Of Double)(r, "Zahlungen"))
        ' Live balances carry interest up to today, as 001 computes it on opening the file.
        Assert.Equal(r.Select(Function(x) CDbl(_session.Open(CStr(x("Fullpath"))).SumOverall())), Spalte(Of Double)(r, "Restschuld"))
    End Sub

    ' Opening the list again (006: Cache.Create with the same folder) re-reads a file written
    ' since, and drops the row of a file that is gone.
    <Fact>
    Public Sub Create_GleicherOrdner_LiestGeaenderteNeu()
        Dim c = Cache.Create(_folder, True)
        Rows(c, AddressOf Gelesen)
        Dim f = Akte("A-2", "Neu AG", "Schulze", 0D, 300D)
        File.SetLastWriteTime(f, Date.Now.AddMinutes(1))
        File.Delete(Path.Combine(_folder, "2024", "A-3.367"))

        Dim r = Rows(Cache.Create(_folder, True), Function(x) x.Length = 2 AndAlso CStr(x(1)("Gläubiger")) = "Neu AG")

        Assert.Equal({"A-1", "A-2"}, Spalte(Of String)(r, "Aktenzeichen"))
        Assert.Equal({"Muster GmbH", "Neu AG"}, Spalte(Of String)(r, "Gläubiger"))
        Assert.Equal({0.0, 300.0}, Spalte(Of Double)(r, "Zahlungen"))
    End Sub

    ' Every list update saves the cache as JSON. At the next start (another folder was open in
    ' between) Create loads it and shows its rows at once, without waiting for the files.
    <Fact>
    Public Sub Create_LaedtGespeichertenCache()
        Dim vorher = Rows(Cache.Create(_folder, True), AddressOf Gelesen)
        Dim leer = Path.Combine(_folder, "leer")
        Directory.CreateDirectory(leer)
        Rows(Cache.Create(leer, True), Function(x) True)

        Dim c = Cache.Create(_folder, True)
        Dim r = c.dtFiles.Select("", "Aktenzeichen")

        Assert.Equal(Spalte(Of String)(vorher, "Gläubiger"), Spalte(Of String)(r, "Gläubiger"))
        Assert.Equal(Spalte(Of String)(vorher, "Schuldner"), Spalte(Of String)(r, "Schuldner"))
        Assert.Equal(Spalte(Of Double)(vorher, "Restschuld"), Spalte(Of Double)(r, "Restschuld"))
    End Sub

    ' The column of regular postings counts those still to come: none (A-1), a stopped one (A-2)
    ' and an active one due next month (A-3) give 0, 0 and 1.
    <Fact>
    Public Sub Create_ZaehltNurKommendeDauerbuchungen()
        For Each datei In {("A-2", False), (Path.Combine("2024", "A-3"), True)}
            Dim f = Path.Combine(_folder, datei.Item1 & ".367")
            Dim doc = _session.Open(f)
            Dim rp = doc.NewDefaultRegularPosting(doc)
            rp.PostingType = PT.Forderungsänderung : rp.Date = Today.AddMonths(1) : rp.Amount = 100D : rp.Text = "Miete"
            rp.Repitition.NextDate = Today.AddMonths(1) : rp.Repitition.Cycle = DateInterval.Month : rp.Repitition.CycleUnits = 1 : rp.Repitition.Active = datei.Item2
            doc.RegularPostings.Add(rp, PostingEnums.PostingAddFlags.NORMAL)
            Session.XmlWrite(f, doc)
        Next

        Dim r = Rows(Cache.Create(_folder, True), AddressOf Gelesen)

        Assert.Equal({0, 0, 1}, Spalte(Of Integer)(r, "AnzahlRBuchungen"))
    End Sub

    ' A folder that is gone: the error box is shown and the search goes on with no files.
    <Fact>
    Public Sub GetFileInfos_OrdnerFehlt_LiefertKeineDateien()
        Dim infos As Dictionary(Of String, FileInfo) = Nothing
        OnSta(Sub() infos = CacheTools.GetFileInfos(Path.Combine(_folder, "fehlt")), Sub(f) Click(f, "OK"))
        Assert.Empty(infos)
    End Sub

    ' With a simulation date each file is recalculated as it stood that day (postings up to
    ' then, interest up to that day): A-1 1.000 + 50 + 8,20, A-2 1.000 + 8,20 - 200,
    ' A-3 1.000 + 20 + 8,20 - 100. Without it the live balances come back.
    <Fact>
    Public Sub Simulationsdatum_RechnetSaldenZumStichtag()
        Dim c = Cache.Create(_folder, True)
        Dim live = Spalte(Of Double)(Rows(c, AddressOf Gelesen), "Restschuld")
        Dim stichtag = {1058.2, 808.2, 928.2}

        c.SetSimulationDate(#3/31/2024#)
        Dim r = Rows(c, Function(x) Spalte(Of Double)(x, "Restschuld").SequenceEqual(stichtag))
        Assert.Equal(stichtag, Spalte(Of Double)(r, "Restschuld"))
        ' The payments go to costs, then interest, then principal (§ 367 BGB).
        Assert.Equal({"1000", "808,2", "928,2"}, Spalte(Of String)(r, "RestHF"))
        Assert.Equal({"50", "0", "0"}, Spalte(Of String)(r, "RestKosten"))

        c.SetSimulationDate(Nothing)
        Assert.Equal(live, Spalte(Of Double)(Rows(c, Function(x) Spalte(Of Double)(x, "Restschuld").SequenceEqual(live)), "Restschuld"))
    End Sub

End Class
