Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Windows.Forms
Imports GARDALOR.FA367.Application
Imports GARDALOR.FA367.DocServer
Imports Xunit
Imports PT = GARDALOR.FA367.DocServer.PostingEnums.PostingTypeEnum
Imports Mode = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum

''' <summary>
''' Part 006 output: the PDF of the statement as the print dialog (frmPrintPrepare) writes it, the
''' recommendation mail and the e-mail templates. The PDF's text is read back with pdftotext
''' (poppler-utils). The statement: 1.000 EUR at 10 % fixed from 01.03.2024 and 50 EUR costs; a
''' payment of 100 EUR on 31.03.2024 pays the costs, 8,20 EUR interest (30 days) and 41,80 EUR of
''' the claim, so 958,20 EUR are left.
''' </summary>
Public Class OutputTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run before the constructor body, so this captures the caller's culture
    ''' before it is switched to de-DE; Dispose puts it back so later tests on the same thread are
    ''' unaffected.
    ''' </summary>
    Private ReadOnly _culture As CultureInfo = Thread.CurrentThread.CurrentCulture
    ''' <summary>
    ''' A fresh folder per test instance (the GUID in "N" format has no hyphens), so runs never
    ''' share a statement file or its PDF; Dispose removes it with everything in it.
    ''' </summary>
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "OutputTests_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _session As Session

    Public Sub New()
        ' Set before any document exists, because the asserted texts ("1.000,00 €", "8,20 EUR",
        ' "Zahlung März") depend on German number formatting.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Directory.CreateDirectory(_dir)
        _session = Server.NewSession(False)
        ' The print choices are saved as the program saves them after its start.
        Global.GARDALOR.FA367.Application.My.MyApplication.KeepSettingsOnSave()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = _culture
        Directory.Delete(_dir, True)
    End Sub

    Private Function Statement() As Document
        Dim doc = _session.NewActiveDocument()
        doc.Head.Gläubiger.Name = "Muster Bau GmbH"
        doc.Head.Schuldner(0).Name = "Schmidt"
        doc.Head.Aktenzeichen = "AZ 7/24"
        ' The tests read the PDF as Schmidt.pdf in the same folder, so this path decides where the
        ' print output lands and lets Dispose delete it.
        doc.SetFilename(Path.Combine(_dir, "Schmidt.367"))
        PostingFactory.CreateAndAddJournalPosting(doc, #3/1/2024#, PT.Forderungsänderung, 1000D, 10D, Mode.Fixed, "Rechnung 4711")
        PostingFactory.CreateAndAddJournalPosting(doc, #3/1/2024#, PT.unverzinslicheKosten, 50D, 0D, Mode.None, "Mahnkosten")
        PostingFactory.CreateAndAddJournalPosting(doc, #3/31/2024#, PT.Zahlung, 100D, 0D, Mode.None, "Zahlung März")
        Return doc
    End Function

    ''' <summary>
    ''' A message box on the way (no default program for a file) is closed as a user closes it.
    ''' </summary>
    Private Shared Sub CloseMessageBox(f As Form)
        ' Compared by type name rather than by type, so only forms of exactly that name are
        ' closed; any other form that opens is left alone.
        If f.GetType().Name = "MessageBoxForm" Then f.Close()
    End Sub

    ''' <summary>
    ''' Opens the print dialog on the statement, lets choose set its choices and clicks OK.
    ''' </summary>
    Private Function PrintWithDialog(doc As Document, choose As Action(Of frmPrintPrepare)) As DialogResult
        ' Assigned inside the lambda and read after OnSta returns, which is how the dialog's
        ' outcome leaves the lambda.
        Dim result As DialogResult
        OnSta(
            Sub()
                ' Using disposes the form even when choose or the click throws; Show comes first
                ' so whatever the form sets up on loading has run before choose overrides the
                ' controls.
                Using frm As New frmPrintPrepare(_session, doc)
                    frm.Show()
                    choose(frm)
                    ' PerformClick runs the same OK handler a user click would; DialogResult then
                    ' shows whether the dialog accepted the choices.
                    frm.btnOK.PerformClick()
                    result = frm.DialogResult
                End Using
            End Sub, AddressOf CloseMessageBox)
        Return result
    End Function

    ''' <summary>
    ''' The text of the PDF with every run of blanks and line breaks as one blank.
    ''' </summary>
    Friend Shared Function PdfText(pdf As String) As String
        ' -layout keeps each row's label and value on one line; "-" sends the text to standard
        ' output. Redirection requires UseShellExecute = False, and UTF-8 decoding keeps € and
        ' umlauts intact. The path is quoted for folders with blanks.
        Dim start As New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        Using p As Process = Process.Start(start)
            ' Reading to the end before WaitForExit avoids a deadlock when the output fills the
            ' pipe buffer.
            Dim text As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            ' The layout pads columns with varying runs of blanks, so collapsing them lets a check
            ' like "Summe Zinsen: 8,20 €" match exactly.
            Return Regex.Replace(text, "\s+", " ")
        End Using
    End Function

    ''' <summary>
    ''' The format name's ending picks the interest option: only "… ohne Zinsverrechnung" turns on
    ''' radNeueZinsenEinfach. The same sums must appear in all three layouts.
    ''' </summary>
    <Theory>
    <InlineData("Hochformat", False)>
    <InlineData("Querformat", True)>
    <InlineData("Querformat ohne Zinsverrechnung", True)>
    Public Sub PdfOfTheStatementHoldsItsSums(format As String, landscape As Boolean)
        Dim doc = Statement()

        Dim result = PrintWithDialog(doc,
            Sub(frm)
                ' Each radio pair is set to opposite values, so exactly one is checked whatever an
                ' earlier test left in the saved settings.
                frm.radHochformat.Checked = Not landscape
                frm.radQuerformat.Checked = landscape
                frm.radNeueZinsenEinfach.Checked = format.EndsWith("Zinsverrechnung")
                frm.radNeueZinsenAusfuehrlich.Checked = Not format.EndsWith("Zinsverrechnung")
                frm.chkSums.Checked = True
                frm.chkZuZahlenderBetrag.Checked = True
                frm.chkZusatztext.Checked = True
                frm.txtZusatztext.Text = "Zahlbar binnen 14 Tagen."
                frm.txtTitel.Text = "Forderungsaufstellung Schmidt *"
            End Sub)

        Assert.Equal(DialogResult.OK, result)
        Dim pdf As String = Path.Combine(_dir, "Schmidt.pdf")
        Dim text As String = PdfText(pdf)
        ' After whitespace is collapsed, each label and its value must sit next to each other,
        ' separated by one blank.
        Assert.Contains("Forderungsaufstellung Schmidt *", text)
        Assert.Contains("Schuldner Schmidt", text)
        Assert.Contains("Zahlung März", text)
        Assert.Contains("Zahlbar binnen 14 Tagen.", text)
        Assert.Contains("Summe Zahlungen: 100,00 €", text)
        Assert.Contains("Summe Forderungen: 1.000,00 €", text)
        Assert.Contains("Summe Kosten: 50,00 €", text)
        Assert.Contains("Summe Zinsen: 8,20 €", text)
        Assert.Contains("Zu zahlender Betrag: 958,20 €", text)
        ' Import mode only reads pages. Orientation is judged from page 0 alone: width greater
        ' than height in points means landscape.
        Dim page = PdfSharp.Pdf.IO.PdfReader.Open(pdf, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).Pages(0)
        Assert.Equal(landscape, page.Width.Point > page.Height.Point)
    End Sub

    ' A second payment of 200 EUR on 30.04.2024 and a rate of 50 EUR due every month from
    ' 15.05.2024: the excerpt to 15.04.2024 stops before the second payment; the payment plan to
    ' 20.06.2024 books the rates of 15.05. and 15.06.
    <Theory>
    <InlineData("Auszug", "15.04.2024", "Zahlung März", "Zahlung April", "100,00")>
    <InlineData("Zahlungsplan", "20.06.2024", "15.06.2024", "15.07.2024", "400,00")>
    Public Sub ExcerptAndPaymentPlanEndAtTheirDate(kind As String, until As String, shown As String, notShown As String, payments As String)
        Dim doc = Statement()
        ' With this second payment the journal holds four postings; the check at the end expects
        ' exactly four, so printing must not book the rates into the journal.
        PostingFactory.CreateAndAddJournalPosting(doc, #4/30/2024#, PT.Zahlung, 200D, 0D, Mode.None, "Zahlung April")
        Dim rate As RegularPosting = doc.NewDefaultRegularPosting(doc)
        rate.PostingType = PT.Zahlung : rate.Date = #5/15/2024# : rate.Amount = 50D : rate.Text = "Rate"
        ' Monthly from 15.05.2024, so a plan to 20.06.2024 takes 15.05. and 15.06. but not 15.07.:
        ' payments 100 + 200 + 50 + 50 = 400,00.
        rate.Repitition.NextDate = #5/15/2024# : rate.Repitition.Cycle = DateInterval.Month : rate.Repitition.CycleUnits = 1 : rate.Repitition.Active = True
        doc.RegularPostings.Add(rate, PostingEnums.PostingAddFlags.NORMAL)
        ' Parsed with the invariant culture and a fixed pattern, so parsing does not depend on the
        ' de-DE thread culture.
        Dim untilDate As Date = Date.ParseExact(until, "dd.MM.yyyy", CultureInfo.InvariantCulture)

        PrintWithDialog(doc,
            Sub(frm)
                ' "Auszug" selects the excerpt up to a date; every other kind turns on the payment
                ' plan through the toggle switch.
                If kind = "Auszug" Then
                    frm.radExcerpt.Checked = True
                    frm.dtpExcerptUntil.Value = untilDate
                Else
                    frm.ToggleSwitch1.IsOn = True
                    frm.dtpZahlungsplanBis.Value = untilDate
                End If
            End Sub)

        Dim text As String = PdfText(Path.Combine(_dir, "Schmidt.pdf"))
        Assert.Contains(shown, text)
        Assert.DoesNotContain(notShown, text)
        ' Excerpt to 15.04.2024: only the March payment counts, so the sum is 100,00.
        Assert.Contains("Summe Zahlungen: " & payments & " €", text)
        ' The statement itself is left as it was.
        Assert.Equal(4, doc.Journal.Count)
        ' The rule's next date is unchanged, so the plan was computed without advancing the rule.
        Assert.Equal(#5/15/2024#, rate.Repitition.NextDate)
    End Sub

    ''' <summary>
    ''' Übernehmen saves the logo, its corner, size and distances where PdfOut.NewPage reads them,
    ''' and the texts and orientation where the next print dialog shows them again.
    ''' </summary>
    <Fact>
    Public Sub UebernehmenSavesTheChoicesTheOutputReads()
        Dim doc = Statement()
        Dim logo As String = Path.Combine(_dir, "logo.png")
        ' A 40 x 20 bitmap gives the dialog a real, readable image file for the logo.
        Using bmp As New Bitmap(40, 20)
            bmp.Save(logo, Imaging.ImageFormat.Png)
        End Using
        Dim shownAgain As New List(Of Object)
        Try
            OnSta(
                Sub()
                    Using frm As New frmPrintPrepare(_session, doc)
                        frm.Show()
                        frm.radHochformat.Checked = True
                        frm.chkZusatztext.Checked = True
                        frm.txtZusatztext.Text = "Zahlbar sofort."
                        frm.chkUseLogo.Checked = True
                        frm.txtLogoFilename.Text = logo
                        frm.radRechtsUnten.Checked = True
                        frm.chk100Percent.Checked = False
                        frm.numBreite.Value = 120
                        frm.numHoehe.Value = 60
                        frm.numAbstandHorizontal.Value = 15
                        frm.TabPane1.SelectedPage = frm.TabNavPageOptionen
                        ' Übernehmen saves the choices without printing; this form is then
                        ' disposed without OK.
                        frm.btnUebernehmen.PerformClick()
                    End Using
                    ' The second form is never shown, yet the check expects the saved values in
                    ' its controls, so its constructor alone must load them.
                    Using frm As New frmPrintPrepare(_session, doc)
                        shownAgain.AddRange({frm.radHochformat.Checked, frm.txtZusatztext.Text, frm.chkUseLogo.Checked, frm.txtLogoFilename.Text, frm.radRechtsUnten.Checked, frm.numBreite.Value})
                    End Using
                End Sub, AddressOf CloseMessageBox)

            With Global.GARDALOR.FA367.Application.My.Settings
                Assert.Equal(logo, .Logo_Filename)
                Assert.Equal(CByte(2), .LogoPosition)   ' rechts unten
                ' The settings hold the sizes as Double, while the numeric boxes hold Decimal;
                ' that is why the check of the second form expects 120D.
                Assert.Equal({120.0, 60.0, 15.0}, { .LogoSizeX, .LogoSizeY, .LogoDistanceX})
                Assert.False(.LogoSize100)
                Assert.False(.OptionPrintOrientationLandscape)
            End With
            Assert.Equal(New Object() {True, "Zahlbar sofort.", True, logo, True, 120D}, shownAgain.ToArray())
        Finally
            ' Reset in Finally so a failing assertion does not leave a logo switched on for later
            ' tests sharing these settings.
            Global.GARDALOR.FA367.Application.My.Settings.Logo_Filename = ""
            Global.GARDALOR.FA367.Application.My.Settings.Save()
        End Try
    End Sub

    ''' <summary>
    ''' With the logo on, the PDF's page holds the logo as an image.
    ''' </summary>
    <Fact>
    Public Sub PdfWithTheLogoOnHoldsTheImage()
        Dim doc = Statement()
        ' A GIF, as a palette PNG or a grey JPEG, is read as an indexed image.
        Dim logo As String = Path.Combine(_dir, "logo.gif")
        Using bmp As New Bitmap(40, 20)
            bmp.Save(logo, Imaging.ImageFormat.Gif)
        End Using
        ' The Finally clears the saved logo name even when printing fails, for the same reason as
        ' in the test above.
        Try
            PrintWithDialog(doc,
                Sub(frm)
                    frm.chkUseLogo.Checked = True
                    frm.txtLogoFilename.Text = logo
                End Sub)
        Finally
            Global.GARDALOR.FA367.Application.My.Settings.Logo_Filename = ""
            Global.GARDALOR.FA367.Application.My.Settings.Save()
        End Try

        Dim page = PdfSharp.Pdf.IO.PdfReader.Open(Path.Combine(_dir, "Schmidt.pdf"), PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).Pages(0)
        ' Images drawn on a page are listed as XObjects in its resources; Single below fails
        ' unless the logo is the only one on page 0.
        Dim xObjects = page.Resources.Elements.GetDictionary("/XObject")
        Assert.NotNull(xObjects)
        ' The entries are indirect references. Value resolves one to its dictionary, whose
        ' /Subtype tells an image from a form XObject.
        Dim image = DirectCast(DirectCast(xObjects.Elements.Values.Single(), PdfSharp.Pdf.Advanced.PdfReference).Value, PdfSharp.Pdf.PdfDictionary)
        Assert.Equal("/Image", image.Elements.GetName("/Subtype"))
    End Sub

    <Fact>
    Public Sub RecommendationMailIsWrittenAsEml()
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' The files that exist beforehand are listed, so Except finds only the file this call
        ' writes, even if older mails are in My Documents.
        Dim before = Directory.GetFiles(folder, "*_FA367_Mail.eml")

        OnSta(AddressOf olMail.CreateEmpfehlung, AddressOf CloseMessageBox)

        ' Single fails if the call wrote no file or more than one.
        Dim eml As String = Directory.GetFiles(folder, "*_FA367_Mail.eml").Except(before).Single()
        Try
            Dim content As String = File.ReadAllText(eml)
            ' A mail's header ends at the first blank line. Both CRLF and LF endings are accepted,
            ' and a limit of 2 keeps the body in one piece.
            Dim parts = content.Split(New String() {vbCrLf & vbCrLf, vbLf & vbLf}, 2, StringSplitOptions.None)
            Assert.Matches("(?m)^Subject: Empfehlung Software zur Forderungsaufstellung", parts(0))
            ' X-Unsent: 1 makes mail programs open the file as an unsent draft.
            Assert.Matches("(?m)^X-Unsent: 1", parts(0))
            ' The body is decoded with whatever charset the header declares, so this test checks
            ' the content only; the next test pins the charset to UTF-8.
            Dim charset As String = Regex.Match(parts(0), "charset=([\w-]+)").Groups(1).Value
            ' Convert.FromBase64String skips line breaks, so a body wrapped into lines still
            ' decodes.
            Dim body As String = Text.Encoding.GetEncoding(charset).GetString(Convert.FromBase64String(parts(1)))
            Assert.Contains("Wir sind sehr zufrieden und empfehlen diese Software.", body)
            Assert.Contains(WebCalls.DownloadURL(), body)
        Finally
            File.Delete(eml)
        End Try
    End Sub

    ' The mail is written in UTF-8, which mail programs read (UTF-16 shows garbled or empty).
    <Fact>
    Public Sub RecommendationMailIsUtf8()
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim before = Directory.GetFiles(folder, "*_FA367_Mail.eml")

        OnSta(AddressOf olMail.CreateEmpfehlung, AddressOf CloseMessageBox)

        Dim eml As String = Directory.GetFiles(folder, "*_FA367_Mail.eml").Except(before).Single()
        Try
            Dim header As String = File.ReadAllText(eml).Split(New String() {vbCrLf & vbCrLf, vbLf & vbLf}, 2, StringSplitOptions.None)(0)
            ' Lower-cased because charset names are case-insensitive.
            Assert.Equal("utf-8", Regex.Match(header, "charset=([\w-]+)").Groups(1).Value.ToLowerInvariant())
        Finally
            File.Delete(eml)
        End Try
    End Sub

    ''' <summary>
    ''' Extras > Vorlagen E-Mails: a new template saved in the editor is offered in the template
    ''' choice and filled with the statement's values.
    ''' </summary>
    <Fact>
    Public Sub SavedMailTemplateIsOfferedWithTheStatementsValues()
        Dim doc = Statement()
        Dim settings = Global.GARDALOR.FA367.Application.My.Settings
        ' The user's document folder is kept and pointed at _dir, so whatever the editor writes
        ' below it lands in the temporary folder; it is restored in Finally.
        Dim documentFolder As String = settings.DocumentFolder
        settings.DocumentFolder = _dir
        Dim offered As New List(Of String)
        Dim subject As String = Nothing, body As String = Nothing
        Try
            OnSta(
                Sub()
                    Using editor As New frmCreateEditMailTemplate(EmailTemplates.ReceipientType.Schuldner)
                        editor.Show()
                        ' Buttons are found by their text, including the "&" mnemonic prefix.
                        Dim buttons = editor.Controls.OfType(Of Button)().ToList()
                        ' Neu comes first, so the texts typed next form a new template rather than
                        ' changing an existing one.
                        buttons.Single(Function(b) b.Text = "&Neu").PerformClick()
                        ' Name, subject and text in the order the editor lays them out.
                        Dim boxes = editor.Controls.OfType(Of TextBox)().ToList()
                        boxes(0).Text = "Zahlungserinnerung"
                        boxes(1).Text = "Erinnerung {AKTENZEICHEN}"
                        ' Placeholders in braces are replaced from the statement and its debtor:
                        ' {AKTENZEICHEN} becomes "AZ 7/24", {REST_GESAMT} 958,20 and {ZINSEN}
                        ' 8,20.
                        boxes(2).Text = "{ANREDE}," & vbCrLf & "offen sind noch {REST_GESAMT} EUR, davon Zinsen {ZINSEN} EUR."
                        buttons.Single(Function(b) b.Text = "&Speichern").PerformClick()
                    End Using
                    Using choice As New dxSelectEmailTemplate(EmailTemplates.ReceipientType.Schuldner, doc, doc.Head.Schuldner(0))
                        choice.Show()
                        offered.AddRange(choice.lstTemplate.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                        ' Selecting the item by its string fills the subject label and the body
                        ' box, which are read right after.
                        choice.lstTemplate.SelectedItem = "Zahlungserinnerung"
                        subject = choice.lblSubject.Text
                        body = choice.txtBody.Text
                    End Using
                End Sub, AddressOf CloseMessageBox)
        Finally
            settings.DocumentFolder = documentFolder
        End Try

        ' The built-in "Standard" is offered first, then the saved template; no other entries are
        ' expected.
        Assert.Equal({"Standard", "Zahlungserinnerung"}, offered)
        Assert.Equal("Erinnerung AZ 7/24", subject)
        ' EndsWith, because the salutation line from {ANREDE} comes first and its replacement is
        ' not checked.
        Assert.EndsWith("offen sind noch 958,20 EUR, davon Zinsen 8,20 EUR.", body)
    End Sub

End Class
