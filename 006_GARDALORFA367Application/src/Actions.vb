''' <summary>
''' The actions the file-list panel runs on one statement file, each on the document opened in
''' its own session, and the texts the outputs share. Every action that changes a document saves
''' it with SaveDoc, which raises DocumentSaved.
''' </summary>
Public Module Actions

    Public Delegate Sub ActionDelegate(session As Session, doc As Document, askFilename As Boolean, posting As PostingData, DoRefresh As Boolean, SingleAction As Boolean)

    Public Event DocumentSaved(session As Session, doc As Document)

    Public Sub SaveDoc(session As Session, doc As Document)
        DocServer.Session.XmlWrite(doc.Filename, doc)
        session.OnDocSaved(doc)
        RaiseEvent DocumentSaved(session, doc)
    End Sub

    ''' <summary>
    ''' Brings the saved file's row of the file list up to date.
    ''' </summary>
    Public Sub ActionDocumentSaved(session As Session, doc As Document)
        My.Application.FM_Cache.OnFileSaved(doc.Filename, session)
    End Sub

#Region "Postings"

    Public Sub AddPosting(session As Session, doc As Document, askFilename As Boolean, posting As PostingData, DoRefresh As Boolean, SingleAction As Boolean)
        Dim jp As JournalPosting = PostingFactory.CreateDefaultJournalPosting(doc, False)
        With jp
            .PostingType = posting.PostingType
            .Date = posting.Datum
            .Amount = posting.Amount
            .Text = posting.Text
            .InterestType = posting.InterestType
            .InterestRateValue = posting.InterestRateValue
        End With
        doc.Journal.Add(jp, PostingEnums.PostingAddFlags.NORMAL)
        doc.Recalculate()
        SaveDoc(session, doc)
    End Sub

    Public Sub AddRegularPosting(session As Session, doc As Document, askFilename As Boolean, posting As RegularPostingData)
        Dim rp As RegularPosting = doc.NewDefaultRegularPosting(doc)
        With rp
            .PostingType = posting.PostingType
            .Date = posting.Datum
            .Amount = posting.Amount
            .Text = posting.Text
            .InterestType = posting.InterestType
            .InterestRateValue = posting.InterestRateValue
            .Repitition.NextDate = posting.Datum
            .Repitition.Cycle = posting.Cycle
            .Repitition.CycleUnits = posting.CycleUnits
            .Repitition.Active = posting.Active
            .Repitition.LastDate = posting.LastExecutionDate
        End With
        doc.RegularPostings.Add(rp, PostingEnums.PostingAddFlags.NORMAL)
        SaveDoc(session, doc)
    End Sub

    ''' <summary>
    ''' The suggested ("vorliegende") postings go into the journal.
    ''' </summary>
    Public Sub VorliegendeBuchungenUebernehmen(session As Session, doc As Document, askFilename As Boolean, posting As PostingData, DoRefresh As Boolean, SingleAction As Boolean)
        If doc.SuggestedPostings.Count = 0 Then Exit Sub
        For Each p As JournalPosting In New List(Of JournalPosting)(doc.SuggestedPostings.GetAllListEntries)
            doc.ShiftSuggestedPosting(p)
        Next
        doc.Recalculate()
        SaveDoc(session, doc)
    End Sub

    Public Sub VorliegendeBuchungenLoeschen(session As Session, doc As Document, askFilename As Boolean, posting As PostingData, DoRefresh As Boolean, SingleAction As Boolean)
        If doc.SuggestedPostings.Count = 0 Then Exit Sub
        For Each p As JournalPosting In New List(Of JournalPosting)(doc.SuggestedPostings.GetAllListEntries)
            doc.SuggestedPostings.RemoveItem(p)
        Next
        SaveDoc(session, doc)
    End Sub

    ''' <summary>
    ''' A journal posting of the filter's type, dated from Datum to DatumBis, with an amount from
    ''' Amount to BetragBis (an amount of 0 filters none) and containing the filter's text.
    ''' </summary>
    Public Function MatchesFilter(item As JournalPosting, posting As PostingData) As Boolean
        If item.IsTemporary OrElse item.PostingType <> posting.PostingType Then Return False
        If item.Date.Date < posting.Datum.Date OrElse item.Date.Date > posting.DatumBis.Date Then Return False
        If posting.Amount <> 0 AndAlso (Math.Abs(item.Amount) < Math.Abs(posting.Amount) OrElse Math.Abs(item.Amount) > Math.Max(Math.Abs(posting.Amount), Math.Abs(posting.BetragBis))) Then Return False
        Return String.IsNullOrEmpty(posting.Text) OrElse If(item.Text, "").IndexOf(posting.Text, StringComparison.OrdinalIgnoreCase) >= 0
    End Function

    ''' <summary>
    ''' Removes the first posting that matches the filter (at most one per file) and counts the
    ''' file in successCount.
    ''' </summary>
    Public Sub FindAndRemovePostings(session As Session, doc As Document, posting As PostingData, ByRef successCount As Integer)
        Dim match As JournalPosting = doc.Journal.GetAllListEntries.FirstOrDefault(Function(p) MatchesFilter(p, posting))
        If match Is Nothing Then Exit Sub
        doc.Journal.RemoveItem(match)
        doc.Recalculate()
        SaveDoc(session, doc)
        successCount += 1
    End Sub

    ''' <summary>
    ''' What FindAndRemovePostings would do on the files, without changing them.
    ''' </summary>
    Public Function PreviewRemovePostings(posting As PostingData, files As List(Of String)) As RemovePreview
        Dim preview As New RemovePreview
        For Each filename As String In files
            preview.TotalDocuments += 1
            Dim doc As Document = Server.NewSession(False).Open(filename, "", True, True)
            If doc Is Nothing Then Continue For
            Dim matches As List(Of JournalPosting) = doc.Journal.GetAllListEntries.Where(Function(p) MatchesFilter(p, posting)).ToList
            If matches.Count > 0 Then
                preview.DocumentsWithMatches += 1
                preview.TotalMatchesFound += matches.Count
                preview.WillBeDeleted += 1
                If preview.Examples.Count < 5 Then
                    preview.Examples.Add(System.IO.Path.GetFileName(filename) & ": " & Format(matches(0).Date, "dd.MM.yyyy") & " " & Format(matches(0).Amount, "#,##0.00") & " € " & matches(0).Text)
                End If
            End If
        Next
        Return preview
    End Function

#End Region

#Region "Documents"

    ''' <summary>
    ''' The template of the last dunning letter. A run over several files (not SingleAction)
    ''' asks for it at the first file (askFilename) only; the others take it.
    ''' </summary>
    Public Property MahnschreibenVorlage As String = ""

    ''' <summary>
    ''' A dunning letter from a Word template the user picks, stored next to the statement file
    ''' and opened.
    ''' </summary>
    Public Sub MahnschreibenErstellen(session As Session, doc As Document, askFilename As Boolean, posting As PostingData, DoRefresh As Boolean, SingleAction As Boolean)
        If askFilename OrElse SingleAction Then
            MahnschreibenVorlage = ""
            Using dlg As New OpenFileDialog
                dlg.Title = "Vorlage für das Mahnschreiben auswählen"
                dlg.Filter = "Word-Dokumente und -Vorlagen (*.doc;*.docx;*.dot;*.dotx)|*.doc;*.docx;*.dot;*.dotx|Alle Dateien (*.*)|*.*"
                dlg.InitialDirectory = My.Application.MahnvorlagenFolder
                If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                MahnschreibenVorlage = dlg.FileName
            End Using
        End If
        If MahnschreibenVorlage = "" Then Exit Sub
        Dim mahnung As Documents.Mahnschreiben = doc.Dokumente.Mahnungen.NeueMahnung(MahnschreibenVorlage)
        If mahnung Is Nothing Then Exit Sub
        SaveDoc(session, doc)
        Try
            Process.Start(mahnung.Dateiname)
        Catch ex As Exception
            MsgBox("Das Mahnschreiben konnte nicht geöffnet werden: " & vbCrLf & mahnung.Dateiname & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The statement as PDF in landscape next to the statement file (askFilename asks for the
    ''' name), with the print options last saved in the print dialog.
    ''' </summary>
    Public Sub SaveAsPDF(session As Session, doc As Document, askFilename As Boolean, posting As PostingData, DoRefresh As Boolean, SingleAction As Boolean)
        PrintPdf(New PdfOutQuerformat(session), doc, askFilename)
    End Sub

    Public Sub PrintToPDFPortrait(session As Session, doc As Document, askFilename As Boolean, posting As PostingData, DoRefresh As Boolean, SingleAction As Boolean)
        PrintPdf(New PdfOutHochformat(session), doc, askFilename)
    End Sub

    Private Sub PrintPdf(pdf As PdfOut, doc As Document, askFilename As Boolean)
        Dim filename As String = System.IO.Path.ChangeExtension(doc.Filename, ".pdf")
        If askFilename Then
            Using dlg As New SaveFileDialog With {.Filter = "PDF-Dateien (*.pdf)|*.pdf", .FileName = filename}
                If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
                filename = dlg.FileName
            End Using
        End If
        pdf.CreateNewDocument(filename)
        pdf.FillDocument(doc, doc.Head, StoredPrintOptions(doc))
    End Sub

    ''' <summary>
    ''' The print dialog's choices as saved in the settings, for the whole statement as of now;
    ''' what the settings do not hold is taken as the dialog's defaults.
    ''' </summary>
    Friend Function StoredPrintOptions(doc As Document) As PrintPrepareDecorator
        Dim s = My.Settings
        Dim ppd As New PrintPrepareDecorator With {
            .fa367 = doc,
            .radAll = New RadioButton With {.Checked = True},
            .radExcerpt = New RadioButton,
            .radPreview = New RadioButton,
            .txtTitel = New TextBox With {.Text = s.OptionPrintTitleForderungsaufstellung},
            .radZinsAbsolut = New RadioButton With {.Checked = s.OptionPrintAusgabeZinssatzAbsolut},
            .chkDelayedPayment = New CheckBox With {.Checked = s.OptionPrintDelayedPayment},
            .chkRaBankdaten = New CheckBox With {.Checked = s.OptionPrintRaBankdaten},
            .chkGlaeubigerBankdaten = New CheckBox With {.Checked = s.OptionPrintGlaeubigerBankdaten},
            .chkWeitererText = New CheckBox With {.Checked = s.OptionPrintWeiterenTextAusgeben},
            .txtWeitererText = New TextBox With {.Text = s.OptionPrintWeiterenText},
            .chkZusatztext = New CheckBox With {.Checked = s.OptionPrintZusatzTextAusgeben},
            .txtZusatztext = New TextBox With {.Text = s.OptionPrintZusatzText},
            .chkSums = New CheckBox With {.Checked = True},
            .chkZuZahlenderBetrag = New CheckBox With {.Checked = True},
            .chkStand = New CheckBox With {.Checked = True},
            .TimeOfPrint = Now}
        ppd.TimeOfPrintText = "Stand " & Format(ppd.TimeOfPrint, ppd.TimeOfPrintFormat)
        Return ppd
    End Function

    ''' <summary>
    ''' The statement's postings typed into a new Word document.
    ''' </summary>
    Public Sub PrintToWord(session As Session, doc As Document, askFilename As Boolean, posting As PostingData, DoRefresh As Boolean, SingleAction As Boolean)
        Dim word As Microsoft.Office.Interop.Word.Application = WordApp.Application
        Dim wordDoc As Microsoft.Office.Interop.Word.Document = word.Documents.Add()
        cWinwordWordBasic.TextEinfügen(wordDoc, PrintPrepareDecorator.DefaultTitle & vbCr & "In Sachen " & doc.Head.InSachen & vbCr & vbCr, True)
        For Each p As JournalPosting In doc.Journal.GetAllListEntries
            cWinwordWordBasic.TextEinfügen(wordDoc, Format(p.Date, "dd.MM.yyyy") & vbTab & PostingEnums.PostingTypeDisplay(p.PostingType) & vbTab & p.Text & vbTab & Format(p.Amount, "#,##0.00") & vbCr, False)
        Next
        word.Visible = True
    End Sub

#End Region

#Region "Texts"

    ''' <summary>
    ''' The request to pay the open amount, e.g. "Bitte überweisen Sie den offenen Betrag von
    ''' 850,00 € unter Angabe des Aktenzeichens 12/24"; empty when nothing is open.
    ''' </summary>
    Public Function Ueberweisung_Text(docu As Document, head As Kopfdaten) As String
        Dim rest As Decimal = docu.SumOfCosts + docu.SumOfDebits + docu.SumOfInterests - docu.SumOfPayments
        If rest <= 0 Then Return ""
        Dim text As String = "Bitte überweisen Sie den offenen Betrag von " & Format(rest, "#,##0.00") & " €"
        If Trim(head.Aktenzeichen) <> "" Then text &= " unter Angabe des Aktenzeichens " & head.Aktenzeichen
        Return text
    End Function

    ''' <summary>
    ''' The account of the address, e.g. "auf das Konto IBAN DE.., BIC .. bei der Bank"; empty
    ''' without an IBAN.
    ''' </summary>
    Public Function KontodatenPrint(adresse As Adresse) As String
        If adresse Is Nothing OrElse Trim(adresse.IBAN) = "" Then Return ""
        Dim text As String = "auf das Konto IBAN " & adresse.IBAN
        If Trim(adresse.BIC) <> "" Then text &= ", BIC " & adresse.BIC
        If Trim(adresse.BANK) <> "" Then text &= " bei der " & adresse.BANK
        Return text
    End Function

#End Region

End Module
