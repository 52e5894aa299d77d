' Provides the tools-menu actions of the premium panel: saving the current column widths as a
' lettered view, toggling the ask-on-change setting, showing technical details for the current
' row, and a batch run that adds, removes or searches one posting across all visible claim
' statements. The batch run loops over an input dialog, builds a confirmation message that depends
' on the chosen mode, and then opens each visible .367 file in its own session. Successful
' documents are marked through the rows' "Selected" column. The input from the last round is kept
' between rounds, and the DocumentSaved handler is attached only while the documents are
' processed.
Option Strict Off
Option Explicit On
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.FA367.DocServer.DokumentDaten
Imports GARDALOR.FA367.DocServer.PostingEnums
Imports GARDALOR.FA367.FManager
Imports GARDALOR.FA367.Toolbox
Imports GARDALOR.FA367.Toolbox.LogTools
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Menu
Imports System.IO

Partial Public Class UcPanelNewPremium
    Inherits System.Windows.Forms.UserControl

#Region "Core Tools Menu"

    ''' <summary>
    ''' One handler serves all four view items (A to D), so the item's Tag, not its name, decides
    ''' under which view name the widths are stored.
    ''' </summary>
    Private Sub AnsichtAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnsichtCToolStripMenuItem.Click, AnsichtBToolStripMenuItem.Click, AnsichtAToolStripMenuItem.Click, AnsichtDToolStripMenuItem.Click

        ' A direct cast is used, so the handler relies on being wired only to ToolStripMenuItem
        ' clicks; any other sender type would throw an InvalidCastException.
        Dim oItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        ' Items whose Tag is missing, not a String, empty or "Standard" do nothing. Any other
        ' Tag saves the current widths as the view of that letter.
        If Not oItem.Tag Is Nothing AndAlso
        TypeOf oItem.Tag Is String AndAlso
        CType(oItem.Tag, String) <> "" AndAlso
        CType(oItem.Tag, String) <> "Standard" Then
            SaveFMColumns(False, CStr(oItem.Tag))
        End If
    End Sub

    Private Sub BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem.Click
        ' The check mark itself holds the state: it is flipped first and then copied into
        ' FMColumnsAskOnChange, so the menu and the setting always end up with the same value.
        Me.BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem.Checked = Not Me.BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem.Checked
        My.Settings.FMColumnsAskOnChange = Me.BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem.Checked
        ' The settings are saved at once, so the choice is written out when it is clicked and not
        ' only when the settings are saved later.
        SettingsHelper.SafeSave(My.Settings)
    End Sub

#If False Then ' repeat: the handled copy in UcPanelNewPremium.PaymentEntryAndPanels.vb is built
    Private Sub StandardbreitenSetzenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        SetStandardColumnSize()
        SaveAutoWidthSettings()
    End Sub
#End If

    Private Sub TechnischeInformationenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TechnischeInformationenToolStripMenuItem.Click
        Dim DRV As DataRowView = CurrentRow()
        ' Without a current row there is nothing to describe, so the dialog is not shown at all.
        If DRV Is Nothing Then Return

        Dim dateiname As String = Cache.GetDateinameFromDRV(DRV)
        Call GetSelectedFromDRV(DRV)

        ' The technical-info dialog works on the same row view that was read above, handed over
        ' through its DRV property.
        Dim frmTech As New frmTechInfos() With {
            .DRV = DRV
        }

        Dim result = frmTech.ShowDialog()

        ' Only OK triggers any follow-up; every other dialog result falls through without action.
        Select Case result
            ' The focused row of the files grid is read again after the dialog closes instead of
            ' reusing DRV, so FileOpen gets whatever row has focus at that moment, and nothing
            ' happens if none is focused.
            Case DialogResult.OK
                'OK
                If dxGridViewFiles.GetFocusedDataRow() IsNot Nothing Then FileOpen(dxGridViewFiles.GetFocusedDataRow())

            Case DialogResult.Cancel
                'Abbruch

            Case DialogResult.Abort
                'An sich hier nicht vorstellbar

            Case DialogResult.Retry
                'Nochmals

            Case DialogResult.Ignore
                'Ignorieren

            Case DialogResult.Yes
                'Ja

            Case Else
                Return

        End Select


    End Sub

#End Region 'Core Tools Menu

    Private Sub btnSaveCache_Click(sender As Object, e As EventArgs)
        _Cache.SaveCache("")
    End Sub


    ' Handler zum Aufrufen des Batch-Dialogs
    Private Sub BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem.Click
        ' The outer Try covers the whole dialog loop, so an exception that is not caught per
        ' document (dialog, preview, message boxes) ends the loop, is logged and is reported in a
        ' message box.
        Try
            ' KORREKTUR: Variable visibleRows jetzt mit korrektem Typ deklarieren
            Call LogMessage($"Buchung auf alle sichtbaren anwenden...", "", GlobalConfig.LogLevelEnum.Debug, GlobalConfig.LogLevelEnum.Debug)
            ' The visible rows are fetched once here only to refuse an empty view before any
            ' dialog opens; they are fetched again after each confirmed input.
            Dim visibleRows As List(Of DataRow) = GetVisibleRows(False)
            If visibleRows.Count = 0 Then
                MsgBox("Es sind keine Forderungsaufstellungen sichtbar!", MsgBoxStyle.Exclamation, "Keine Aufstellungen")
                Return
            End If

            ' Dialog-Schleife: Bei "Nein" wieder anzeigen
            Dim showDialog As Boolean = True
            ' Starts as Nothing for the first round and then holds the last confirmed input, so a
            ' "No" answer or an empty remove preview reopens the batch dialog with the previous
            ' values.
            Dim lastPostingData As PostingData = Nothing

            ' The loop ends only by setting showDialog to False (after a run, on Cancel, or when
            ' the batch dialog itself is not confirmed) or by an exception; Continue While and a
            ' "No" answer start another round.
            While showDialog
                ' A fresh batch dialog is created and disposed in every round; only the
                ' PostingData object outlives it.
                Using frmBatch As New frmBatchBuchung(lastPostingData)
                    If frmBatch.ShowDialog() = DialogResult.OK Then
                        ' Benutzer hat bestätigt
                        Dim batchPosting As PostingData = frmBatch.PostingData
                        lastPostingData = batchPosting ' Eingabe merken für nächstes Mal

                        ' The row list is refreshed after the dialog closes, so affectedCount, the
                        ' remove preview and the processing loop all work on the same current set
                        ' of rows.
                        visibleRows = GetVisibleRows(False) ' Nochmal aktualisieren, da sich die Anzahl der sichtbaren Zeilen end Filter geändert haben könnte

                        Dim affectedCount As Integer = visibleRows.Count

                        ' Buchungstyp-Name für Meldungen ermitteln
                        Dim postingTypeName As String = batchPosting.Text
                        Try
                            ' The posting type's display name comes from the PostingTypes table by
                            ' its integer code, e.g. PostingType 3 gives the filter "BuchungsArt =
                            ' 3" and the first match's BuchungsTyp column; if nothing matches or
                            ' the Select throws, the text from the dialog stays.
                            Dim typeRows() As DataRow = PostingTypes(False).Select($"BuchungsArt = {CInt(batchPosting.PostingType)}")
                            If typeRows.Length > 0 Then
                                postingTypeName = typeRows(0)("BuchungsTyp").ToString
                            End If
                        Catch ex As Exception
                            ' Fallback: Verwende den Standard-Text
                        End Try

                        ' NEUE LOGIK: Verzinsungs-Info für Zinsen-Buchungen
                        Dim verzinsungsInfo As String = ""

                        ' The interest note built here appears only in the Add confirmation; the
                        ' Remove and Search messages do not use it.
                        If batchPosting.InterestType <> InterestValue.InterestModeEnum.None Then
                            ' Verzinsung ist muss einheitlich sein (einheitlich oder EZB + x)
                            Dim ezbInfo As String = If(batchPosting.InterestType = InterestValue.InterestModeEnum.EZB, "EZB + ", "")
                            ' Produces a second line such as "Verzinsung: EZB + 5% (einheitlich
                            ' für alle)" for ECB-based interest, or the same text without "EZB + "
                            ' for a fixed rate.
                            verzinsungsInfo = $"{vbCrLf}{$"Verzinsung: {ezbInfo}{batchPosting.InterestRateValue}% (einheitlich für alle)"}"
                        Else
                            ' Without a uniform interest mode, only these four posting types get
                            ' the note that each statement keeps its own interest setting; all
                            ' other types add no interest line.
                            Select Case batchPosting.PostingType
                                Case PostingTypeEnum.Forderungsänderung,
                                     PostingTypeEnum.festgesetzteKosten,
                                     PostingTypeEnum.verzinsteKosten,
                                     PostingTypeEnum.Zinstitulierung
                                    ' KEINE einheitliche Verzinsung - jede FA hat andere Zins-Tage
                                    verzinsungsInfo = $"{vbCrLf}Verzinsung: wie in jeweiliger FA hinterlegt"
                            End Select
                        End If

                        ' Bestätigung anzeigen (unterschiedlich für Add/Remove/Search)
                        Dim result As MsgBoxResult

                        ' Remove is the only mode that builds a preview before asking, so the user
                        ' sees real match counts before any document is changed.
                        If batchPosting.BatchMode = BatchMode.Remove Then
                            ' PREVIEW für Remove
                            Dim filesToPreview As New List(Of String)
                            ' The preview gets the same filter as the processing loop (existing
                            ' file ending in .367), so its counts refer to the files that will
                            ' later be opened.
                            For Each row As DataRow In visibleRows
                                Dim dateiname As String = FManager.Cache.GetDateinameFromDRV(row)
                                If File.Exists(dateiname) AndAlso dateiname.Trim.ToLower.EndsWith(".367") Then
                                    filesToPreview.Add(dateiname)
                                End If
                            Next

                            Dim preview As RemovePreview = Actions.PreviewRemovePostings(batchPosting, filesToPreview)

                            ' With nothing to delete, the user is sent back to the batch dialog
                            ' instead of being asked to confirm an empty run.
                            If preview.WillBeDeleted = 0 Then
                                MsgBox("Es wurden keine Buchungen gefunden, die den Filter-Kriterien entsprechen.",
                                       MsgBoxStyle.Information, "Keine Treffer")
                                Continue While ' Zurück zum Dialog
                            End If

                            ' The counts come straight from the preview object: matches found,
                            ' documents with matches, documents checked, and how many will
                            ' actually be deleted.
                            Dim message As String = $"ACHTUNG: UNWIDERRUFLICHES LÖSCHEN!" & vbCrLf & vbCrLf &
                                                    $"Es wurden {preview.TotalMatchesFound} Buchungen in {preview.DocumentsWithMatches}" & vbCrLf &
                                                    $"von {preview.TotalDocuments} Forderungsaufstellungen gefunden." & vbCrLf & vbCrLf &
                                                    $"GELÖSCHT werden: {preview.WillBeDeleted} Buchungen (max. 1 pro FA)" & vbCrLf & vbCrLf

                            ' The example lines are included only when the preview supplied some,
                            ' each on its own line.
                            If preview.Examples.Count > 0 Then
                                message &= "Beispiele der zu löschenden Buchungen:" & vbCrLf
                                For Each example As String In preview.Examples
                                    message &= example & vbCrLf
                                Next
                                message &= vbCrLf
                            End If

                            message &= "DIESE AKTION KANN NICHT RÜCKGÄNGIG GEMACHT WERDEN!" & vbCrLf & vbCrLf &
                                       "Möchten Sie diese Buchungen WIRKLICH UNWIDERRUFLICH löschen?"

                            Dim confirmResult As MsgBoxResult = MsgBox(message,
                                                                       MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2,
                                                                       "WARNUNG: Buchungen löschen")

                            ' DefaultButton2 makes "No" the default, and any answer other than Yes
                            ' returns to the batch dialog with the input kept.
                            If confirmResult <> MsgBoxResult.Yes Then
                                Continue While ' Zurück zum Dialog
                            End If

                            ' Sets result to Yes because the Remove confirmation has already been
                            ' given; this sends Remove into the same processing branch as the
                            ' other modes without asking a second time.
                            result = MsgBoxResult.Yes

                        ElseIf batchPosting.BatchMode = BatchMode.Search Then
                            ' Suchbetrag formatieren
                            ' Betrag-Anzeige formatieren
                            Dim betragText As String
                            ' A range is shown only when an upper amount is set and differs from
                            ' the lower one by more than 0.001, e.g. 100 and 150 show "100,00 €
                            ' bis 150,00 €", while an upper amount of 0 or 100.0004 shows only the
                            ' single amount.
                            If batchPosting.BetragBis > 0 AndAlso Math.Abs(batchPosting.BetragBis - batchPosting.Amount) > 0.001 Then
                                ' Von-Bis-Bereich
                                betragText = $"{batchPosting.Amount:N2} € bis {batchPosting.BetragBis:N2} €"
                            Else
                                ' Einzelbetrag
                                betragText = $"{batchPosting.Amount:N2} €"
                            End If

                            ' MsgBoxStyle.OkCancel (1) Or MsgBoxStyle.AbortRetryIgnore (2) gives
                            ' 3, the YesNoCancel button set, which is why the answer is later
                            ' compared against Yes, No and Cancel; the Add message below combines
                            ' the same two values.
                            result = MsgBox($"Es wird nun in {affectedCount} Forderungsaufstellung(en) nach folgender Buchung gesucht:" & vbCrLf & vbCrLf &
                                            $"Datum: {batchPosting.Datum.ToString("dd.MM.yyyy")} bis {batchPosting.DatumBis.ToString("dd.MM.yyyy")}" & vbCrLf &
                                            $"Typ: {postingTypeName}" & vbCrLf &
                                            $"Betrag: {betragText}" & vbCrLf & vbCrLf &
                                            $"Forderungsaufstellungen mit Treffern werden markiert." & vbCrLf &
                                            $"Es werden KEINE Änderungen an den Dokumenten vorgenommen." & vbCrLf & vbCrLf &
                                            $"Suche starten?",
                                            MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question,
                                            "Buchungen in allen sichtbaren suchen")
                        Else
                            ' Add-Modus (wie bisher)
                            result = MsgBox($"Die erfasste Buchung wird nun zu {affectedCount} Forderungsaufstellung(en) hinzugefügt." & vbCrLf & vbCrLf &
                                            $"Datum: {batchPosting.Datum.ToString("dd.MM.yyyy")}" & vbCrLf &
                                            $"Typ: {postingTypeName}" & vbCrLf &
                                            $"Betrag: {batchPosting.Amount:N2} €{verzinsungsInfo}" &
                                            vbCrLf & vbCrLf &
                                            "Sind Sie sicher?",
                                            MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2,
                                            "Buchung zu allen sichtbaren hinzufügen")
                        End If

                        ' Yes runs the batch, No leaves showDialog True so the input dialog
                        ' returns, and Cancel ends the loop; the Remove path always arrives here
                        ' as Yes.
                        Select Case result
                            Case MsgBoxResult.Yes
                                ' Benutzer hat bestätigt - jetzt Progress-Dialog anzeigen
                                Dim progressForm As New frmBatchProgress()
                                Try
                                    ' WICHTIG: selected-Status VOR dem Hinzufügen zurücksetzen, sonst bleiben nur die bisherigen markierte Zeilen aktiv!!!
                                    If batchPosting.ClearMarksBeforeStart Then
                                        ' When clearing is requested, every visible row is first
                                        ' set to the opposite of the marking mode: with Unmark all
                                        ' rows become selected, with any other mode all become
                                        ' unselected. Only documents that succeed are then
                                        ' switched to the mode's value.
                                        Dim newSelection As Boolean = batchPosting.MarkingMode = MarkingMode.Unmark
                                        For Each aktuRow As DataRow In visibleRows
                                            If aktuRow IsNot Nothing Then
                                                aktuRow("Selected") = newSelection
                                            End If
                                        Next
                                    End If

                                    ' Titel je nach Modus setzen
                                    Dim progressTitle As String = "Buchungen werden verarbeitet..."
                                    ' This only chooses the title for the progress window; any
                                    ' mode not listed keeps the general title.
                                    Select Case batchPosting.BatchMode
                                        Case BatchMode.Add : progressTitle = "Buchungen werden hinzugefügt..."
                                        Case BatchMode.Remove : progressTitle = "Buchungen werden entfernt..."
                                        Case BatchMode.Search : progressTitle = "Buchungen werden gesucht..."
                                    End Select

                                    ' The progress total is the full visible row count, including
                                    ' rows that the file filter below skips.
                                    progressForm.Initialize(affectedCount, progressTitle)
                                    progressForm.Show(Me)
                                    ' Pending window messages are processed so the progress
                                    ' window, which was just shown modeless, is drawn before the
                                    ' loop keeps the UI thread busy.
                                    My.Application.DoEvents()

                                    ' Event-Handler registrieren
                                    AddHandler Actions.DocumentSaved, AddressOf ActionDocumentSaved

                                    ' Batch-Operation durchführen - DOKUMENTZÄHLER
                                    Dim successCount As Integer = 0
                                    ' processedCount counts every visible row, while successCount
                                    ' counts only documents where the mode actually did something,
                                    ' so both can differ at the end.
                                    Dim processedCount As Integer = 0

                                    For Each row As DataRow In visibleRows
                                        ' Counting before the file filter lets skipped rows
                                        ' advance the position too; e.g. with 10 rows of which 2
                                        ' have no file, the position still reaches 10 while
                                        ' successCount is at most 8.
                                        processedCount += 1
                                        Dim dateiname As String = FManager.Cache.GetDateinameFromDRV(row)

                                        ' Only existing files whose trimmed, lower-cased name ends
                                        ' in ".367" are opened; all other rows are silently
                                        ' skipped, are never marked and add nothing to
                                        ' successCount.
                                        If File.Exists(dateiname) AndAlso dateiname.Trim.ToLower.EndsWith(".367") Then
                                            ' Each document has its own Try, so one failing file
                                            ' is logged and skipped while the others are still
                                            ' processed; a failed document is neither counted nor
                                            ' marked.
                                            Try
                                                ' Progress aktualisieren
                                                progressForm.UpdateProgress(processedCount, affectedCount, dateiname)

                                                ' Abbruch prüfen
                                                If progressForm.IsCancelled Then
                                                    ' The cancel check comes after the progress update
                                                    ' and before the document is opened, so the file
                                                    ' shown last is not processed when the user cancels.
                                                    LogMessage($"Batch-Buchung vom User abgebrochen nach {successCount} von {affectedCount} Dokumenten", "", GlobalConfig.LogLevelEnum.Info, GlobalConfig.LogLevelEnum.Debug)
                                                    Exit For
                                                End If

                                                ' Each document is opened in a new session from the
                                                ' server, and all mode actions below get that
                                                ' session together with the opened document.
                                                Dim docSession As Session = Server.NewSession(False)
                                                Dim doc As Document = docSession.Open(dateiname, "", False, False)
                                                Dim wasSuccessful As Boolean = False ' Erfolgsstatus des aktuellen Dokuments

                                                Select Case batchPosting.BatchMode
                                                    Case BatchMode.Add
                                                        ' In Add mode a document counts as successful as
                                                        ' soon as AddPosting returns without an exception.
                                                        Actions.AddPosting(docSession, doc, False, batchPosting, False, False)
                                                        successCount += 1
                                                        wasSuccessful = True ' Add erfolgt, wenn AddPosting ausgeführt wird

                                                    Case BatchMode.Remove
                                                        ' NEUE VERSION: Objektbasierte FindAndRemovePostings Methode verwenden
                                                        Dim beforeCountRemove As Integer = successCount
                                                        Actions.FindAndRemovePostings(docSession, doc, batchPosting, successCount)
                                                        ' Success for Remove is read from whether
                                                        ' successCount grew during the FindAndRemovePostings
                                                        ' call, so a document without matching postings
                                                        ' stays unmarked.
                                                        wasSuccessful = successCount > beforeCountRemove ' Erfolg nur wenn Buchungen tatsächlich entfernt wurden

                                                    Case BatchMode.Search
                                                        ' Nur suchen, nichts ändern
                                                        Dim matchFound As Boolean = False
                                                        ' Search reads the journal only and stops at the
                                                        ' first entry matching the filter, so successCount
                                                        ' counts documents with at least one match, not the
                                                        ' matching postings.
                                                        For Each item As JournalPosting In doc.Journal.GetAllListEntries()
                                                            If Actions.MatchesFilter(item, batchPosting) Then
                                                                matchFound = True
                                                                Exit For
                                                            End If
                                                        Next

                                                        If matchFound Then
                                                            successCount += 1
                                                            wasSuccessful = True
                                                        End If
                                                End Select

                                                ' Selected-Status aktualisieren: Nur wenn die Aktion auch erfolgreich war

                                                If wasSuccessful Then
                                                    ' Marking follows the mode: Mark selects and Unmark
                                                    ' deselects the row; any other marking mode leaves
                                                    ' the row's selection as it is.
                                                    Select Case batchPosting.MarkingMode
                                                        Case MarkingMode.Mark
                                                            row("Selected") = True
                                                        Case MarkingMode.Unmark
                                                            row("Selected") = False
                                                    End Select
                                                End If
                                            Catch ex As Exception
                                                ' Einzelfehler protokollieren, aber weitermachen
                                                LogMessage($"Fehler beim Verarbeiten von {dateiname}: {ex.Message}", "", GlobalConfig.LogLevelEnum.Errors, GlobalConfig.LogLevelEnum.Debug)
                                            End Try
                                        End If
                                    Next

                                    ' NEU: Ergebnis-Meldung je nach Status
                                    If progressForm.IsCancelled Then
                                        ' User hat abgebrochen
                                        If successCount > 0 Then
                                            ' Cancellation is checked before the success count, so
                                            ' a run that was stopped is reported as cancelled even
                                            ' if some documents succeeded.
                                            Dim actionText As String = "verarbeitet"
                                            Select Case batchPosting.BatchMode
                                                Case BatchMode.Add : actionText = "hinzugefügt"
                                                Case BatchMode.Remove : actionText = "entfernt"
                                                Case BatchMode.Search : actionText = "gefunden und markiert"
                                            End Select
                                            MsgBox($"Verarbeitung abgebrochen.{vbCrLf}{vbCrLf}" &
                                                   $"Die Buchung wurde in {successCount} von {affectedCount} Forderungsaufstellung(en) {actionText}.",
                                                   MsgBoxStyle.Information, "Abgebrochen")
                                            LogMessage($"Batch-Operation abgebrochen - {successCount} von {affectedCount} Dokumente verarbeitet", "", GlobalConfig.LogLevelEnum.Info, GlobalConfig.LogLevelEnum.Debug)
                                        Else
                                            ' This text is shown whenever nothing succeeded before
                                            ' the cancel.
                                            MsgBox("Verarbeitung abgebrochen. Es wurden keine Änderungen vorgenommen.",
                                                   MsgBoxStyle.Information, "Abgebrochen")
                                        End If
                                    ElseIf successCount > 0 Then
                                        ' Erfolg
                                        Dim resultMessage As String = ""
                                        ' The result text and title depend on the mode; the counts
                                        ' always refer to documents, not single postings.
                                        Dim resultTitle As String = ""

                                        Select Case batchPosting.BatchMode
                                            Case BatchMode.Add
                                                resultMessage = $"Die Buchung wurde erfolgreich zu {successCount} Forderungsaufstellung(en) hinzugefügt."
                                                resultTitle = "Buchung hinzugefügt"
                                            Case BatchMode.Remove
                                                resultMessage = $"Die Buchung wurde aus {successCount} Forderungsaufstellung(en) entfernt."
                                                resultTitle = "Buchung entfernt"
                                            Case BatchMode.Search
                                                resultMessage = $"Die Buchung wurde in {successCount} Forderungsaufstellung(en) gefunden und markiert."
                                                resultTitle = "Buchung gefunden"
                                        End Select

                                        ' The success message is shown only when the run was not
                                        ' cancelled and at least one document succeeded.
                                        MsgBox(resultMessage, MsgBoxStyle.Information, resultTitle)
                                        LogMessage($"Batch-Operation erfolgreich auf {successCount} Dokumente angewendet", "", GlobalConfig.LogLevelEnum.Info, GlobalConfig.LogLevelEnum.Debug)
                                    Else
                                        ' Kein Erfolg
                                        Select Case batchPosting.BatchMode
                                            ' With no success, only Add is treated as an error and
                                            ' offers to open the log folder, because the
                                            ' per-document errors above were written only to the
                                            ' log; for Remove and Search, no hits is a normal
                                            ' result.
                                            Case BatchMode.Add
                                                LogMessage($"Batch-Buchung fehlgeschlagen - keine Dokumente verarbeitet", "", GlobalConfig.LogLevelEnum.Warnings, GlobalConfig.LogLevelEnum.Debug)
                                                Dim openLog As MsgBoxResult = MsgBox(
                                                "Die Buchung konnte nicht hinzugefügt werden." & vbCrLf & vbCrLf &
                                                "Möchten Sie den Log-Ordner öffnen, um die Fehlerdetails zu sehen?",
                                                MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question,
                                                "Fehler")
                                                ' The log folder is opened only on an explicit Yes.
                                                If openLog = MsgBoxResult.Yes Then LogTools.OpenLogFolder()
                                            Case BatchMode.Remove
                                                MsgBox("Es wurden keine passenden Buchungen zum Entfernen gefunden.", MsgBoxStyle.Information, "Keine Buchungen gefunden")
                                                LogMessage("Batch-Remove: Keine passenden Buchungen gefunden", "", GlobalConfig.LogLevelEnum.Info, GlobalConfig.LogLevelEnum.Debug)
                                            Case BatchMode.Search
                                                MsgBox("Es wurden keine passenden Buchungen gefunden.", MsgBoxStyle.Information, "Keine Buchungen gefunden")
                                                LogMessage("Batch-Search: Keine passenden Buchungen gefunden", "", GlobalConfig.LogLevelEnum.Info, GlobalConfig.LogLevelEnum.Debug)
                                        End Select
                                    End If

                                Finally
                                    ' The progress window is closed and disposed and the
                                    ' DocumentSaved handler is detached even when the run throws,
                                    ' so no handler stays attached after the run.
                                    progressForm.SafeClose()
                                    progressForm.Dispose()
                                    RemoveHandler Actions.DocumentSaved, AddressOf ActionDocumentSaved
                                End Try
                                ' This is reached only after the run finished without an
                                ' exception; an exception skips it and goes to the outer Catch,
                                ' which ends the loop as well.
                                showDialog = False ' Dialog-Schleife beenden
                            ' No needs no code: showDialog stays True, so the While loop opens the
                            ' batch dialog again with lastPostingData.
                            Case MsgBoxResult.No
                                LogMessage($"Batch-Buchung: User wählt 'Nein' - zurück zur Eingabe", "", GlobalConfig.LogLevelEnum.Debug, GlobalConfig.LogLevelEnum.Debug)
                                ' Dialog-Schleife fortsetzen (erneut anzeigen)
                            Case MsgBoxResult.Cancel
                                ' Cancel ends the loop without changing any document or row.
                                LogMessage($"Batch-Buchung abgebrochen vom User", "", GlobalConfig.LogLevelEnum.Info, GlobalConfig.LogLevelEnum.Debug)
                                showDialog = False ' Dialog-Schleife beenden
                        End Select
                    Else
                        ' User hat Dialog abgebrochen
                        showDialog = False ' Dialog-Schleife beenden
                    End If
                End Using
            End While

        Catch ex As Exception
            ' Errors are logged first and then shown with their message, whatever mode was
            ' running.
            LogMessage($"Exception in BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem_Click: {ex.Message }", "", GlobalConfig.LogLevelEnum.Errors, GlobalConfig.LogLevelEnum.Debug)
            MsgBox($"Fehler beim Hinzufügen der Buchung: {ex.Message}", MsgBoxStyle.Critical, "Fehler")
        Finally
            ' Event-Handler immer deregistrieren
            RemoveHandler Actions.DocumentSaved, AddressOf ActionDocumentSaved
        End Try
    End Sub

End Class
