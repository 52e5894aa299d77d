Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.EVVONEX.DocServer
Imports Xunit
Imports PT = GARDALOR.FA367.DocServer.PostingEnums.PostingTypeEnum
Imports Grp = GARDALOR.EVVONEX.DocServer.AccountGroup.AccountGroupEnum
Imports Mode = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum

''' <summary>
''' Part 001: claim statements through Server/Session as the program uses them, with the shipped
''' FaConfig.247/EZB.247. Expected figures are worked out by hand: interest = amount x rate x days /
''' basis, rounded to cents per period; base rate (§ 247 BGB) 1,62 % from 01.01.2023, 3,12 % from
''' 01.07.2023, 3,62 % from 01.01.2024. TagDerZahlung counts the payment day and not the due day,
''' so a change on 01.07. applies from 30.06. on; TagDerFaelligkeit the other way round.
''' The program is German: dates and amounts in files are read in de-DE.
''' </summary>
Public Class DocServerTests
    Implements IDisposable

    Private ReadOnly _culture As CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly _session As Session
    Private ReadOnly _files As New List(Of String)

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        _session = Server.NewSession(False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = _culture
        For Each f In _files
            File.Delete(f)
        Next
    End Sub

    Private Function NewDoc(Optional method As Kopfdaten.Zinsmethode = Kopfdaten.Zinsmethode.act_act,
                            Optional tag As Configuration.VerzinsungsTag = Configuration.VerzinsungsTag.TagDerZahlung) As Document
        Dim doc = _session.NewActiveDocument()
        doc.Head.Zinstage = method
        doc.Head.Verzinsungstag = tag
        Return doc
    End Function

    Private Shared Function Post(doc As Document, d As Date, type As PT, amount As Decimal,
                                 Optional rate As Decimal = 0, Optional m As Mode = Mode.None) As JournalPosting
        Return PostingFactory.CreateAndAddJournalPosting(doc, d, type, amount, rate, m, type.ToString)
    End Function

    ''' <summary>Posting with the default references the program gives its type (titling, limitation).</summary>
    Private Shared Function PostReferenced(doc As Document, d As Date, type As PT, amount As Decimal,
                                           Optional rate As Decimal = 0, Optional m As Mode = Mode.None) As JournalPosting
        Dim p = PostingFactory.CreateEmptyJournalPosting(doc)
        p.Date = d : p.PostingType = type : p.Amount = amount : p.InterestRateValue = rate : p.InterestType = m
        doc.AccountManager.SetDefaultReferences(p, doc)
        doc.Journal.Add(p, PostingEnums.PostingAddFlags.NORMAL)
        Return p
    End Function

    Private Shared Function Balance(doc As Document, g As Grp) As Decimal
        Return doc.AccountManager.Sum(g).Balance
    End Function

    Private Function TempFile(ext As String, Optional content As String = Nothing) As String
        Dim f = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ext)
        _files.Add(f)
        If content IsNot Nothing Then File.WriteAllText(f, content)
        Return f
    End Function

    ' 10.000 EUR due 15.05.2023, interest to 15.09.2023 across the change of 01.07.2023.
    ' TagDerZahlung: 46 days at 1,62+x, 77 days at 3,12+x; TagDerFaelligkeit: 47 and 76 days.
    <Theory>
    <InlineData(5, Configuration.VerzinsungsTag.TagDerZahlung, 83.43, 171.3)>       ' 6,62 %: 83,430; 8,12 %: 171,299
    <InlineData(9, Configuration.VerzinsungsTag.TagDerZahlung, 133.84, 255.68)>     ' 10,62 %: 133,841; 12,12 %: 255,682
    <InlineData(5, Configuration.VerzinsungsTag.TagDerFaelligkeit, 85.24, 169.07)>  ' 85,244; 169,074
    Public Sub Hauptforderung_BasiszinsPlusPunkte_UeberZinsaenderung(punkte As Integer, tag As Configuration.VerzinsungsTag, vorher As Double, nachher As Double)
        Dim doc = NewDoc(tag:=tag)
        Post(doc, #5/15/2023#, PT.Forderungsänderung, 10000D, punkte, Mode.EZB)
        Post(doc, #9/15/2023#, PT.ZinsenBisHeute, 0D)

        Dim zinsen = doc.AccountManager.GetAccounts(Grp.MainDebitInterest)(0).AccountPostings.Select(Function(a) a.Debit).ToArray()
        Assert.Equal({CDec(vorher), CDec(nachher)}, zinsen)
        Assert.Equal(CDec(10000 + vorher + nachher), doc.SumOverall())
    End Sub

    ' 10.000 EUR at 8 % fixed, 31.01.2024 to 31.05.2024 (leap year): 121 actual days, 120 days
    ' under 30/360. The method is switched on the open document, which recalculates it.
    <Theory>
    <InlineData(Kopfdaten.Zinsmethode.act_act, 264.48)>     ' 121/366: 264,481
    <InlineData(Kopfdaten.Zinsmethode.kfm_30_360, 266.67)>  ' 120/360: 266,667
    <InlineData(Kopfdaten.Zinsmethode.act_360, 268.89)>     ' 121/360: 268,889
    <InlineData(Kopfdaten.Zinsmethode.act_365, 265.21)>     ' 121/365: 265,205
    Public Sub Zinsmethoden(method As Kopfdaten.Zinsmethode, zinsen As Double)
        Dim doc = NewDoc()
        Post(doc, #1/31/2024#, PT.Forderungsänderung, 10000D, 8D, Mode.Fixed)
        Post(doc, #5/31/2024#, PT.ZinsenBisHeute, 0D)
        doc.Head.Zinstage = method

        Assert.Equal(CDec(zinsen), doc.SumOfInterests())
        Assert.Equal(CDec(zinsen), Balance(doc, Grp.MainDebitInterest))
    End Sub

    ' act/act up to the first of January: 10.000 EUR at 8 % fixed from 01.07.2024, interest to
    ' 01.01.2025 are the 184 days of the leap year 2024 over 366 (402,186).
    <Fact>
    Public Sub ActAct_BisJahresendeMitDemJahrDerZinstage()
        Dim doc = NewDoc()
        Post(doc, #7/1/2024#, PT.Forderungsänderung, 10000D, 8D, Mode.Fixed)
        Post(doc, #1/1/2025#, PT.ZinsenBisHeute, 0D)

        Assert.Equal(402.19D, doc.SumOfInterests())
    End Sub

    ' 1.000 EUR at 10 % and 50 EUR costs on 01.03.2024, payment on 31.03.2024 (30 days: 8,20 EUR
    ' interest). § 367 BGB: costs, then interest, then principal; the rest is an overpayment.
    ' On 10.04.2024 30 EUR costs follow: interest for 10 days on what is open, an overpayment
    ' pays the new costs.
    <Theory>
    <InlineData(30, 30, 0, 0, 0, 1060.93)>         ' open 20 + 8,20 + 2,73 (1.000, 10 days) + 1.000 + 30
    <InlineData(55, 50, 5, 0, 0, 1035.93)>         ' open 3,20 + 2,73 + 1.000 + 30
    <InlineData(100, 50, 8.2, 41.8, 0, 990.82)>    ' 958,20 + 2,62 (958,20, 10 days) + 30
    <InlineData(1100, 50, 8.2, 1000, 41.8, -11.8)> ' overpayment 41,80 less the new costs 30
    Public Sub Zahlung_Verrechnung367(zahlung As Double, kosten As Double, zinsen As Double, hf As Double, ueberzahlung As Double, saldoDanach As Double)
        Dim doc = NewDoc()
        Post(doc, #3/1/2024#, PT.Forderungsänderung, 1000D, 10D, Mode.Fixed)
        Post(doc, #3/1/2024#, PT.unverzinslicheKosten, 50D)
        Dim z = Post(doc, #3/31/2024#, PT.Zahlung, CDec(zahlung))

        Assert.Equal(CDec(kosten), z.ConsumptionList.Value(Grp.Costs).Credit)
        Assert.Equal(CDec(zinsen), z.ConsumptionList.Value(Grp.MainDebitInterest).Credit)
        Assert.Equal(CDec(hf), z.ConsumptionList.Value(Grp.MainDebit).Credit)
        Assert.Equal(CDec(-ueberzahlung), doc.AccountManager.SumOfOverpayment())

        Post(doc, #4/10/2024#, PT.unverzinslicheKosten, 30D)
        Assert.Equal(CDec(saldoDanach), doc.SumOverall())
        Assert.Equal(CDec(zahlung), doc.SumOfPayments())
    End Sub

    ' 100.000 EUR at 10 % from 01.03.2024; on 31.03.2024 (interest 819,67 EUR for 30 days) the
    ' interest is titled (amount 0 = all of it, at 5 % from then on) or limited; to 30.04.2024
    ' another 819,67 EUR on the principal (30 days), plus 5 % on a titled amount.
    <Theory>
    <InlineData(PT.Zinstitulierung, 0, 0, 100819.67, 823.03)>        ' + 819,67 x 5 % x 30/366 = 3,36
    <InlineData(PT.Zinstitulierung, 300, 519.67, 100300, 1340.57)>   ' + 300 x 5 % x 30/366 = 1,23
    <InlineData(PT.Zinsverjährung, 300, 519.67, 100000, 1339.34)>
    <InlineData(PT.Zinsverjährung, 1000, 0, 100000, 819.67)>         ' no more than the interest there is
    Public Sub Zinstitulierung_Zinsverjaehrung(type As PT, betrag As Double, zinsenDanach As Double, hfDanach As Double, zinsenEnde As Double)
        Dim doc = NewDoc()
        Post(doc, #3/1/2024#, PT.Forderungsänderung, 100000D, 10D, Mode.Fixed)
        PostReferenced(doc, #3/31/2024#, type, CDec(betrag), 5D, Mode.Fixed)

        Assert.Equal(CDec(zinsenDanach), Balance(doc, Grp.MainDebitInterest))
        Assert.Equal(CDec(hfDanach), Balance(doc, Grp.MainDebit))

        Post(doc, #4/30/2024#, PT.ZinsenBisHeute, 0D)
        Assert.Equal(CDec(zinsenEnde), Balance(doc, Grp.MainDebitInterest))
        Assert.Equal(CDec(hfDanach), Balance(doc, Grp.MainDebit))
    End Sub

    ' The same titling with the interest account picked in the reference editor (as it stores
    ' it): the whole interest goes to the principal as with no pick.
    <Fact>
    Public Sub Zinstitulierung_GewaehltesZinskonto()
        Dim doc = NewDoc()
        Post(doc, #3/1/2024#, PT.Forderungsänderung, 100000D, 10D, Mode.Fixed)
        Dim p = PostingFactory.CreateEmptyJournalPosting(doc)
        p.Date = #3/31/2024# : p.PostingType = PT.Zinstitulierung : p.InterestRateValue = 5D : p.InterestType = Mode.Fixed
        p.AddReferenceGroup(doc, Grp.MainDebitInterest).AddReference(doc, doc.AccountManager.GetAccounts(Grp.MainDebitInterest)(0).Key, 0D)
        doc.Journal.Add(p, PostingEnums.PostingAddFlags.NORMAL)

        Assert.Equal(0D, Balance(doc, Grp.MainDebitInterest))
        Assert.Equal(100819.67D, Balance(doc, Grp.MainDebit))
    End Sub

    ' An interest change counted from the payment day shows its real day after the text; a copy
    ' and a suggestion made from an automatic interest change show it once, too.
    <Fact>
    Public Sub Zinsaenderung_KopieUndVorschlagMitDatumEinmal()
        Dim doc = NewDoc()
        Post(doc, #3/1/2024#, PT.Forderungsänderung, 1000D, 10D, Mode.Fixed)
        Dim z = PostingFactory.CreateAndAddJournalPosting(doc, #7/1/2024#, PT.Zinsänderung, 0D, 5D, Mode.Fixed, "Zinsänderung")
        Assert.Equal("Zinsänderung (01.07.2024)", z.Clone().Text)

        Dim rp = PostingFactory.CreateEmptyRegularPosting(doc)
        rp.PostingType = PT.Zinsänderung : rp.Text = "Zinsänderung" : rp.Date = #4/1/2024#
        rp.Repitition.NextDate = #4/1/2024# : rp.Repitition.Cycle = DateInterval.Month : rp.Repitition.CycleUnits = 1
        rp.Repitition.LastDate = #4/1/2024# : rp.Repitition.Active = True
        doc.RegularPostings.Add(rp)
        doc.CreateSuggestions(Today)
        Assert.Equal("Zinsänderung (01.04.2024)", doc.SuggestedPostings.GetAllListEntries.Single().Text)
    End Sub

    <Theory>
    <InlineData("2013-01-15", Configuration.VerzinsungsTag.TagDerZahlung, -0.13)>
    <InlineData("2023-06-30", Configuration.VerzinsungsTag.TagDerZahlung, 3.12)>
    <InlineData("2023-06-30", Configuration.VerzinsungsTag.TagDerFaelligkeit, 1.62)>
    <InlineData("2025-12-31", Configuration.VerzinsungsTag.TagDerFaelligkeit, 1.27)>
    <InlineData("2001-12-31", Configuration.VerzinsungsTag.TagDerFaelligkeit, 0)>    ' before the table
    Public Sub Basiszinssatz_AusEzb247(datum As String, tag As Configuration.VerzinsungsTag, satz As Double)
        Dim d = Date.ParseExact(datum, "yyyy-MM-dd", CultureInfo.InvariantCulture)
        Assert.Equal(CDec(satz), InterestManager.GetBaseRateAt(d, tag))
    End Sub

    ' act/360, due-date counting, titled interest and its references: saved as .367, reopened,
    ' the same balances. Titled: 100.000 x 8,62 % (3,62 + 5) x 30/360 = 718,33. The head's currency,
    ' object, contract and tenant number come back, and the dunning letter dates as such.
    <Fact>
    Public Sub Speichern_Oeffnen_GleicheSalden()
        Dim doc = NewDoc(Kopfdaten.Zinsmethode.act_360, Configuration.VerzinsungsTag.TagDerFaelligkeit)
        Post(doc, #3/1/2024#, PT.Forderungsänderung, 100000D, 5D, Mode.EZB)
        Post(doc, #3/1/2024#, PT.unverzinslicheKosten, 50D)
        PostReferenced(doc, #3/31/2024#, PT.Zinstitulierung, 0D, 5D, Mode.Fixed)
        Post(doc, #4/30/2024#, PT.Zahlung, 500D)
        Post(doc, #8/30/2024#, PT.ZinsenBisHeute, 0D)
        doc.Head.Waehrung = "EUR" : doc.Head.Objekt = "Hausweg 3" : doc.Head.VertragsNummer = "V-77" : doc.Head.Mieternummer = "M-12"
        doc.Info.Mahnschreiben.Add(New DateUser(#9/2/2024#, New User("sb")))
        Dim f = TempFile(".367")

        Session.XmlWrite(f, doc)
        Dim reopened = _session.Open(f)

        Assert.Equal({"EUR", "Hausweg 3", "V-77", "M-12"}, {reopened.Head.Waehrung, reopened.Head.Objekt, reopened.Head.VertragsNummer, reopened.Head.Mieternummer})
        Assert.Equal({#9/2/2024#}, reopened.Info.Mahnschreiben.Select(Function(d) d.date))

        Assert.Equal(Kopfdaten.Zinsmethode.act_360, reopened.Head.Zinstage)
        Assert.Equal(Configuration.VerzinsungsTag.TagDerFaelligkeit, reopened.Head.Verzinsungstag)
        Dim saved = reopened.Postings.Where(Function(p) Not p.IsTemporary).ToList()
        Assert.Equal(doc.Postings.Select(Function(p) p.ID), saved.Select(Function(p) p.ID))
        Assert.Equal(718.33D, saved(2).Amount)
        For i = 0 To saved.Count - 1
            For Each g In {Grp.General, Grp.Costs, Grp.MainDebitInterest, Grp.MainDebit}
                Assert.Equal(doc.Postings(i).RestList.Value(g).Balance, saved(i).RestList.Value(g).Balance)
            Next
        Next
    End Sub

    ' R1 1.000 EUR at 10 % fixed (kind 0) from 01.03.2024, R2 500 EUR at base rate + 5 (kind 1)
    ' from 01.04.2024, payment of 200 EUR on 30.04.2024; the row dated 2099 lies in the future and
    ' is left out. Interest 8,47 (1.000, 31/366) + 7,92 (1.000, 29/366) + 3,42 (500 x 8,62 %,
    ' 29/366) = 19,81, so the payment leaves 1.319,81. SavedConfig imports nothing.
    <Theory>
    <InlineData(EVVONEX.DocServer.import.ImportStyleEnum.Standard, ",", 3, 1319.81)>
    <InlineData(EVVONEX.DocServer.import.ImportStyleEnum.Kirmes, ";", 3, 1319.81)>
    <InlineData(EVVONEX.DocServer.import.ImportStyleEnum.SavedConfig, ",", 0, 0)>
    Public Sub CsvImport(style As EVVONEX.DocServer.import.ImportStyleEnum, sep As String, anzahl As Integer, saldo As Double)
        Dim rows = {"Rechnung|Schuldner|Faellig|Betrag|Zins|Art",
                    "R1|Muster GmbH|01.03.2024|""1.000,00""|10|0",
                    "R2|Muster GmbH|01.04.2024|""500,00""|5|1",
                    "Z1|Muster GmbH|30.04.2024|-200||",
                    "R3|Muster GmbH|01.01.2099|100|5|1"}
        Dim f = TempFile(".csv", String.Join(vbCrLf, rows).Replace("|", sep))
        Dim doc = NewDoc()

        Assert.Same(doc, _session.ImportCSV(f, doc, style))

        Dim postings = doc.Postings.Where(Function(p) Not p.IsTemporary).ToList()
        Assert.Equal(anzahl, postings.Count)
        Assert.Equal(CDec(saldo), doc.SumOverall())
        If anzahl > 0 Then
            Assert.Equal({Mode.Fixed, Mode.EZB, Mode.None}, postings.Select(Function(p) p.InterestType).ToArray())
            Assert.Equal(PT.Zahlung, postings(2).PostingType)
        End If
    End Sub

    ' The standard import reads a file without a header line by default: its first row is a claim
    ' as well, so R1, R2 and the payment give the 1.319,81 above.
    <Fact>
    Public Sub CsvImport_OhneKopfzeile()
        Dim f = TempFile(".csv", String.Join(vbCrLf, {"R1,Muster GmbH,01.03.2024,""1.000,00"",10,0",
                                                   "R2,Muster GmbH,01.04.2024,""500,00"",5,1",
                                                   "Z1,Muster GmbH,30.04.2024,-200,,"}))
        Dim doc = NewDoc()

        _session.ImportCSV(f, doc, EVVONEX.DocServer.import.ImportStyleEnum.Standard)

        Assert.Equal(3, doc.Postings.Where(Function(p) Not p.IsTemporary).Count())
        Assert.Equal(1319.81D, doc.SumOverall())
    End Sub

    ' A linked file shows its size in whole KB; one of 300 bytes shows "0 KB", not a bare " KB".
    <Theory>
    <InlineData(300, "0 KB")>
    <InlineData(1536, "2 KB")>
    Public Sub DokumentenLink_GroesseInKB(bytes As Integer, text As String)
        Dim f = TempFile(".pdf", New String("x"c, bytes))

        Dim link = NewDoc().DocumentLinks.Add(f)

        Assert.Equal(text, link.FileSizeText)
    End Sub

    ' A file read by the import definition (columns as the text driver gives them): the amount and
    ' interest columns come before the text, the rate is written with "%". The text stays the
    ' text, the rate is read, and the claim takes the head's interest mode (base rate + 5).
    ' Without a text column the row is a claim with the head's default interest. An empty interest
    ' cell, as the text driver gives it, still leaves the text.
    <Fact>
    Public Sub CsvImportdefinition_SpaltenUndZinsErkannt()
        Dim doc = NewDoc()
        doc.Head.Hauptforderung.InterestType = Mode.EZB
        doc.Head.Hauptforderung.InterestRateValue = 5D
        Dim dt As New DataTable
        For Each c In {"Faellig", "Betrag", "Zins", "Text"} : dt.Columns.Add(c, GetType(String)) : Next
        dt.Rows.Add("01.04.2024", "300,00", "8 %", "Rechnung 7")
        dt.Rows.Add("15.04.2024", "-80,00", "", "Zahlung")
        Dim rec As New importRecordStandard(dt.Rows(0), doc, importConfiguration.TryAutoDiscoverColumns(dt))
        Assert.Equal("Rechnung 7", rec.Text)
        Assert.Equal({300D, 8D}, {rec.Amount, rec.InterestRateValue})
        Assert.Equal(Mode.EZB, rec.InterestType)
        Dim config = importConfiguration.TryAutoDiscoverColumns(dt)
        dt.Rows(0)("Zins") = DBNull.Value
        Assert.Equal("Rechnung 7", New importRecordStandard(dt.Rows(0), doc, config).Text)

        dt.Columns.Remove("Zins") : dt.Columns.Remove("Text")
        rec = New importRecordStandard(dt.Rows(0), doc, importConfiguration.TryAutoDiscoverColumns(dt))
        Assert.Equal(PT.Forderungsänderung, rec.Buchungstyp)
        Assert.Equal(5D, rec.InterestRateValue)
        Assert.Equal(Mode.EZB, rec.InterestType)
    End Sub

    ' A file that is no claim statement, opened or merged, is reported and leaves the open statement.
    <Fact>
    Public Sub KeineForderungsaufstellung_OeffnenUndZusammenfuehren_BehaltenDieOffene()
        Dim f = TempFile(".xml", "<?xml version=""1.0""?><Liste><Eintrag/></Liste>")
        Dim doc = NewDoc(), meldungen As Integer
        UiTestHarness.OnSta(Sub()
                                Assert.Null(_session.Open(f))
                                _session.Merge(f)
                            End Sub, Sub(box)
                                         meldungen += 1
                                         box.Close()
                                     End Sub)
        Assert.Equal(2, meldungen)
        Assert.Same(doc, _session.ActiveDocument)
    End Sub

    ' The open statement (1.000 EUR at 10 % from 01.03.2024) takes in a saved one with 50 EUR costs
    ' and a payment of 200 EUR on 31.03.2024: costs 50, interest 8,20, principal 141,80.
    <Fact>
    Public Sub Zusammenfuehren()
        Dim other = NewDoc()
        Post(other, #3/31/2024#, PT.Zahlung, 200D)
        Post(other, #3/1/2024#, PT.unverzinslicheKosten, 50D)
        Dim f = TempFile(".367")
        Session.XmlWrite(f, other)
        Dim doc = NewDoc()
        Post(doc, #3/1/2024#, PT.Forderungsänderung, 1000D, 10D, Mode.Fixed)

        _session.Merge(f)

        Assert.Same(doc, _session.ActiveDocument)
        Dim z = doc.Postings.Single(Function(p) p.PostingType = PT.Zahlung)
        Assert.Equal(3, doc.Postings.Where(Function(p) Not p.IsTemporary).Count())
        Assert.Equal(50D, z.ConsumptionList.Value(Grp.Costs).Credit)
        Assert.Equal(8.2D, z.ConsumptionList.Value(Grp.MainDebitInterest).Credit)
        Assert.Equal(858.2D, z.RestList.Value(Grp.MainDebit).Balance)
        Assert.Equal(858.2D, z.RestList.Sum())
    End Sub

End Class
