''' <summary>
''' The Datei menu: new, open, save, close and exit, Word import, CSV export, anonymised copy and
''' the example; the case folder, the orgAnice link, and what the main window shows when the
''' session opens or recalculates a document. The command line's actions use the same methods.
''' </summary>
Partial Public Class frmMain

    Private Sub MenuDateiNeuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiNeuToolStripMenuItem.Click
        _application.FileNew()
    End Sub

    Private Sub MenuDateiÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiÖffnenToolStripMenuItem.Click
        _application.FileOpenDialog(FaApplication.openMergeEnum.Open)
    End Sub

    Private Sub MenuDateiSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiSpeichernToolStripMenuItem.Click
        If _application.FileSave() Then ShowTitle()
    End Sub

    Private Sub MenuDateiSpeichernUnterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiSpeichernUnterToolStripMenuItem.Click
        If _application.FileSaveAs() Then ShowTitle()
    End Sub

    ''' <summary>
    ''' The statement written to another file; the open statement keeps its file name and its
    ''' unsaved state.
    ''' </summary>
    Private Sub KopieSpeichernUnterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopieSpeichernUnterToolStripMenuItem.Click
        If _session.ActiveDocument Is Nothing Then Exit Sub
        With SaveFileDialog1
            .Filter = "Forderungsaufstellungen (*.367)|*.367"
            .DefaultExt = "367"
            .FileName = ""
            .InitialDirectory = If(_session.DocPath, My.Application.DefaultFolder)
            If .ShowDialog(Me) = DialogResult.OK Then DocServer.Session.XmlWrite(.FileName, _session.ActiveDocument, saveCopyAs:=True)
        End With
    End Sub

    ''' <summary>
    ''' The title bar names the file of the active document, or the new statement's case title.
    ''' </summary>
    Private Sub ShowTitle()
        Dim doc As Document = _session.ActiveDocument
        If doc Is Nothing Then
            Me.Text = My.Application.Info.Title
        ElseIf doc.Filename Is Nothing OrElse doc.Filename = "" Then
            Me.Text = My.Application.Info.Title & " - " & doc.Head.InSachen
        Else
            Me.Text = My.Application.Info.Title & " - " & doc.Filename
        End If
    End Sub

    Private Sub _session_DocOpened(Sender As Session, e As Session.SessionFileEventArgs) Handles _session.DocOpened
        ShowTitle()
        ' A silent command-line run shows no question.
        If Not My.Application.Silent Then CheckInterestExpriation()
    End Sub

    ''' <summary>
    ''' A change of the interest days recalculates the document: the views keep their mode.
    ''' </summary>
    Private Sub _session_Recalculated(sender As Session, e As Session.SessionFileEventArgs) Handles _session.Recalculated
        LoadData(False)
    End Sub

    Private Sub _application_OnDocNewFinished() Handles _application.OnDocNewFinished
        ShowTitle()
        SetDisplayMode(DisplayMode.Journal)
    End Sub

    ''' <summary>
    ''' The items that need a statement follow whether one is open when the menu opens.
    ''' </summary>
    Private Sub MenuDateiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiToolStripMenuItem.Click, MenuDateiToolStripMenuItem.VisibleChanged
        setMenuItemsEnabled()
    End Sub

#Region "Close, exit, discard"

    ''' <summary>
    ''' A changed statement is offered for saving first (FaApplication answers the session's
    ''' question); Cancel keeps it open.
    ''' </summary>
    Private Sub MenuDateiSchließenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiSchließenToolStripMenuItem.Click
        Dim cancel As Boolean = False
        _session.CheckDirty(cancel)
        If cancel Then Exit Sub
        _session.CloseDocument()
        ShowTitle()
    End Sub

    Private Sub MenuDateiBeendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiBeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim cancel As Boolean = False
        _session.CheckDirty(cancel)
        e.Cancel = cancel
    End Sub

    ''' <summary>
    ''' The statement is read again from its file; one never saved has no saved state.
    ''' </summary>
    Private Sub MenuBearbeitenAlleÄnderungenVerwerfenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuBearbeitenAlleÄnderungenVerwerfenToolStripMenuItem.Click
        Dim doc As Document = _session.ActiveDocument
        If doc Is Nothing OrElse doc.Filename Is Nothing OrElse doc.Filename = "" Then Exit Sub
        ' Closed first, so the session does not ask to save what is to be dropped.
        _session.CloseDocument()
        _application.OpenFile(doc.Filename, FaApplication.openMergeEnum.Open)
    End Sub

#End Region

#Region "Recent files"

    ''' <summary>
    ''' The statements opened or saved last, newest first, at most nine.
    ''' </summary>
    Private Function FileMRU() As List(Of String)
        Return My.Settings.FileMRU.Split("|"c).Where(Function(f) f <> "").Take(9).ToList()
    End Function

    ''' <summary>
    ''' The statement opened or saved goes first in the list.
    ''' </summary>
    Private Sub _session_DocOpenedSaved(sender As Session, e As Session.SessionFileEventArgs) Handles _session.DocOpened, _session.DocSaved, _session.DocSavedAs
        If e.document Is Nothing OrElse String.IsNullOrEmpty(e.document.Filename) Then Exit Sub
        Dim mru As List(Of String) = FileMRU()
        mru.RemoveAll(Function(f) String.Equals(f, e.document.Filename, StringComparison.OrdinalIgnoreCase))
        mru.Insert(0, e.document.Filename)
        My.Settings.FileMRU = String.Join("|", mru.Take(9))
        SettingsHelper.SafeSave(My.Settings)
    End Sub

    Private Sub MenuDateiZuletztGeöffnetToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles MenuDateiZuletztGeöffnetToolStripMenuItem.DropDownOpening
        Dim mru As List(Of String) = FileMRU()
        Dim items() As ToolStripMenuItem = {MRU1ToolStripMenuItem, MRU2ToolStripMenuItem, MRU3ToolStripMenuItem, MRU4ToolStripMenuItem, MRU5ToolStripMenuItem, MRU6ToolStripMenuItem, MRU7ToolStripMenuItem, MRU8ToolStripMenuItem, MRU9ToolStripMenuItem}
        For i As Integer = 0 To items.Length - 1
            items(i).Visible = i < mru.Count
            If i < mru.Count Then
                items(i).Text = mru(i)
                items(i).Tag = mru(i)
            End If
        Next
        ListeLöscheToolStripMenuItem.Enabled = mru.Count > 0
    End Sub

    ''' <summary>
    ''' Opened as Datei > Öffnen opens it: a changed statement is offered for saving first.
    ''' </summary>
    Private Sub MRU1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MRU1ToolStripMenuItem.Click, MRU2ToolStripMenuItem.Click, MRU3ToolStripMenuItem.Click, MRU4ToolStripMenuItem.Click, MRU5ToolStripMenuItem.Click, MRU6ToolStripMenuItem.Click, MRU7ToolStripMenuItem.Click, MRU8ToolStripMenuItem.Click, MRU9ToolStripMenuItem.Click
        _application.OpenFile(CStr(DirectCast(sender, ToolStripMenuItem).Tag), FaApplication.openMergeEnum.Open)
    End Sub

    Private Sub ListeLöscheToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListeLöscheToolStripMenuItem.Click
        My.Settings.FileMRU = ""
        SettingsHelper.SafeSave(My.Settings)
    End Sub

#End Region

#Region "Import, export, copies, example"

    ''' <summary>
    ''' A statement of the old Word format becomes a new statement: the session asks for the
    ''' import (ImportRequest), WordImport reads the document and saves it as .367 beside it.
    ''' </summary>
    Private Sub MenuDateiImportierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiImportierenToolStripMenuItem.Click
        With OpenFileDialog1
            .Filter = "Word-Dokumente (*.doc;*.docx)|*.doc;*.docx|Alle Dateien (*.*)|*.*"
            .FileName = ""
            .InitialDirectory = If(_session.DocPath, My.Application.DefaultFolder)
            If .ShowDialog(Me) = DialogResult.OK Then _session.Import(.FileName)
        End With
    End Sub

    Private Sub _session_ImportRequest(sender As Session, e As Session.SessionImportEventArgs) Handles _session.ImportRequest
        Dim previous As Document = sender.ActiveDocument
        Try
            e.document = WordImport.WinwordDocImport(e.Filename, sender)
        Catch ex As Exception
            Messaging.ShowError("Fehler beim Import der Word-Datei " & e.Filename & "!", "Word-Import", ex, "")
            ' The progress window and the statement the import had begun go again.
            For Each info As frmInfo In System.Windows.Forms.Application.OpenForms.OfType(Of frmInfo).ToList()
                info.Close()
            Next
            If sender.ActiveDocument IsNot previous Then sender.CloseDocument()
        End Try
        e.Cancelled = e.document Is Nothing
    End Sub

    ''' <summary>
    ''' The import needs Word: shown in the opened menu, it is offered while Word is registered.
    ''' </summary>
    Private Sub MenuDateiImportierenToolStripMenuItem_VisibleChanged(sender As Object, e As EventArgs) Handles MenuDateiImportierenToolStripMenuItem.VisibleChanged
        If MenuDateiImportierenToolStripMenuItem.Visible Then MenuDateiImportierenToolStripMenuItem.Enabled = FA367.Toolbox.Tools.WordVersion() <> "not installed"
    End Sub

    ''' <summary>
    ''' Delimiter, quote character and "open afterwards" from the options dialog, then the file
    ''' name; csvOUT writes one line per posting.
    ''' </summary>
    Private Sub MenuDateiExportierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiExportierenToolStripMenuItem.Click
        If _session.ActiveDocument Is Nothing Then Exit Sub
        Using dlg As New CsvExportOptionsDialog
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            With SaveFileDialog1
                .Filter = "CSV-Dateien (*.csv)|*.csv"
                .DefaultExt = "csv"
                .FileName = IO.Path.GetFileNameWithoutExtension(If(_session.ActiveDocument.Filename, "")) & ".csv"
                .InitialDirectory = If(_session.DocPath, My.Application.DefaultFolder)
                If .ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                If ExportCsv(.FileName, dlg.Delimiter, dlg.QuoteCharacter) AndAlso dlg.OpenAfterExport Then CallFile(.FileName)
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Without delimiter and quote character, csvOUT's own (; and ") apply.
    ''' </summary>
    Friend Function ExportCsv(filename As String, Optional delimiter As String = Nothing, Optional quoteCharacter As String = Nothing) As Boolean
        Dim csv As New csvOUT(_session) With {.Delimiter = delimiter, .QuoteCharacter = quoteCharacter}
        If Not csv.CreateNewDocument(filename) Then Return False
        Try
            csv.FillCsvDocument(_session.ActiveDocument)
        Finally
            csv.CloseDocument()
        End Try
        Return True
    End Function

    Private Sub AnonymisierteKopieDerForderungsaufstellungSpeichernUnterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnonymisierteKopieDerForderungsaufstellungSpeichernUnterToolStripMenuItem.Click
        If _session.ActiveDocument Is Nothing Then Exit Sub
        With SaveFileDialog1
            .Filter = "Forderungsaufstellungen (*.367)|*.367"
            .DefaultExt = "367"
            .FileName = "Anonymisiert.367"
            .InitialDirectory = If(_session.DocPath, My.Application.DefaultFolder)
            If .ShowDialog(Me) = DialogResult.OK Then SaveAnonymisedCopy(.FileName)
        End With
    End Sub

    ''' <summary>
    ''' A copy of the statement, read back in a session of its own, gets the placeholder data of
    ''' Adresse.Anonymisieren for creditor and debtors and neutral file data; the open statement
    ''' stays as it is.
    ''' </summary>
    Friend Sub SaveAnonymisedCopy(filename As String)
        DocServer.Session.XmlWrite(filename, _session.ActiveDocument, True)
        Dim copy As Document = Server.NewSession(False).Open(filename, "", True, True)
        With copy.Head
            .Gläubiger.Anonymisieren()
            For Each schuldner As Adresse In .SchuldnerListe
                schuldner.Anonymisieren()
            Next
            .InSachen = .Gläubiger.Name & " ./. " & .Schuldner(0).Name
            .Aktenzeichen = "XYZ/2000"
            .AktePfad = ""
        End With
        DocServer.Session.XmlWrite(filename, copy)
    End Sub

    ''' <summary>
    ''' The example statement the build puts beside the program.
    ''' </summary>
    Private Sub BeispielÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeispielÖffnenToolStripMenuItem.Click
        _application.OpenFile(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "Beispiel.367"), FaApplication.openMergeEnum.Open)
    End Sub

#End Region

#Region "Case folder, orgAnice"

    ''' <summary>
    ''' The folder of the case is stored in the statement (Kopfdaten.AktePfad).
    ''' </summary>
    Private Sub btnAktePfad_Click(sender As Object, e As EventArgs) Handles btnAktePfad.Click, AktePfadToolStripMenuItem.Click
        If _session.ActiveDocument Is Nothing Then Exit Sub
        Using dlg As New FolderBrowserDialog
            dlg.Description = "Verzeichnis der Akte auswählen"
            ' Without a folder yet, the dialog starts in the folder of the statement's file.
            dlg.SelectedPath = If(String.IsNullOrEmpty(_session.ActiveDocument.Head.AktePfad), If(_session.DocPath, ""), _session.ActiveDocument.Head.AktePfad)
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            _session.ActiveDocument.Head.AktePfad = dlg.SelectedPath
        End Using
        ShowAktePfad()
        RaiseEvent AktePfadSelected(_session.ActiveDocument.Head.AktePfad)
    End Sub

    Private Sub LinkAktePfad_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkAktePfad.LinkClicked
        If LinkAktePfad.Text <> "" Then CallFile(LinkAktePfad.Text)
    End Sub

    ''' <summary>
    ''' orgAnice is reached through the session's DDEConnector; the status line and the orgAnice
    ''' menu follow the result.
    ''' </summary>
    Private Sub MenuDateiVerbindungZuOrgAniceHerstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiVerbindungZuOrgAniceHerstellenToolStripMenuItem.Click
        _session.orgConnection.Connect()
        LoadStatus()
        MenuDateiOrgAniceToolStripMenuItem.Enabled = _session.orgConnection.Connected
        If _session.orgConnection.Connected Then
            MessageBox.Show(Me, "Die Verbindung zu orgAnice ist hergestellt.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(Me, "Die Verbindung zu orgAnice konnte nicht hergestellt werden. Starten Sie zunächst orgAnice und wählen dann erneut 'Datei - Verbindung zu orgAnice herstellen'.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

#End Region

#Region "Command line"

    ''' <summary>
    ''' One posting in the form of the help text: Typ, Datum, Betrag[, Verzinsung][, "Text"], e.g.
    ''' 'Forderung, 01.02.2021, 251.70, 8.00%üB, "Rechnung"'; ZinsänderungHF and ZinsänderungKosten
    ''' take the rate in place of the amount. A rate holds "%"; with "üB" it lies over the base
    ''' rate. A claim or fixed costs without a rate take the rate of the header.
    ''' </summary>
    Friend Sub AddPostingLine(line As String)
        Dim doc As Document = _session.ActiveDocument
        Dim fields As String()
        Using parser As New FileIO.TextFieldParser(New IO.StringReader(line)) With {.Delimiters = {","}, .HasFieldsEnclosedInQuotes = True, .TrimWhiteSpace = True}
            fields = parser.ReadFields()
        End Using
        Dim typ As String = fields(0).ToLower
        Dim jp As JournalPosting = PostingFactory.CreateEmptyJournalPosting(doc)
        jp.PostingType = PostingTypeDetector.PostingBaseAndType(If(typ = "zahlunghf", "zahlung auf hf", typ)).PostingType
        jp.Date = CDate(fields(1))
        Select Case jp.PostingType
            Case PostingEnums.PostingTypeEnum.Forderungsänderung
                jp.LoadValue(doc.Head.Hauptforderung)
            Case PostingEnums.PostingTypeEnum.festgesetzteKosten
                jp.LoadValue(doc.Head.festgesetzteKosten)
        End Select
        jp.Text = PostingTypeDetector.PostingTypeName(jp.PostingType)
        For i As Integer = 2 To fields.Length - 1
            ' The rate is the number before "%".
            If fields(i).Contains("%") AndAlso fields(i).ToLower.Contains("üb") Then
                jp.SetVariableInterestRate(FA367.Toolbox.Tools.XVal(fields(i).Split("%"c)(0)))
            ElseIf fields(i).Contains("%") Then
                jp.SetFixedInterestRate(FA367.Toolbox.Tools.XVal(fields(i).Split("%"c)(0)))
            ElseIf i = 2 Then
                jp.Amount = FA367.Toolbox.Tools.XVal(fields(i))
            Else
                jp.Text = fields(i)
            End If
        Next
        ' A payment on the main claim and a change of its rate refer to the main claim, a change
        ' of the cost rate to the interest-bearing costs.
        Select Case typ
            Case "zahlunghf", "zinsänderunghf"
                jp.AddReferenceGroup(doc, AccountGroup.AccountGroupEnum.MainDebit)
            Case "zinsänderungkosten"
                jp.AddReferenceGroup(doc, AccountGroup.AccountGroupEnum.InterestedCosts)
        End Select
        doc.Journal.Add(jp, PostingEnums.PostingAddFlags.NORMAL)
        doc.Recalculate()
    End Sub

    ''' <summary>
    ''' The statement as PDF in landscape with the print options saved in the settings.
    ''' </summary>
    Private Sub PrintPdf(filename As String)
        Dim doc As Document = _session.ActiveDocument
        Dim pdf As New PdfOutQuerformat(_session)
        pdf.CreateNewDocument(filename)
        pdf.FillDocument(doc, doc.Head, Actions.StoredPrintOptions(doc))
    End Sub

#End Region

End Class
