' Runs file-level actions on the .367 files listed in the files grid. It deletes a file along with
' its cache record and table row, runs an action delegate on the focused row or on each visible
' (optionally selected) row, sets the WVL date, and rebuilds the cache. Every row action takes the
' same path: read the filename and flags from the row, check that the file exists and ends in
' .367, open it in a new DocServer session, and hand the session and document to the delegate.
' Cache rebuilds are guarded by an interlocked flag, so TryBeginCacheRefresh must succeed first
' and EndCacheRefresh must follow on both success and failure. The payment-entry controls enable
' the booking button only for valid input and make it the main form's accept button while one of
' them has focus.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.Data.ExpressionEditor
Imports DevExpress.Utils.About
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ButtonPanel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.FA367.FManager
Imports GARDALOR.FA367.Toolbox
Imports GARDALOR.FA367.Toolbox.LogTools
Imports GARDALOR.Recht.Api.BusinessLogic

Partial Public Class UcPanelNewPremium

    Inherits UserControl

    ''' <summary>
    ''' ReCreateCache sets this field to Nothing before ShowList runs, so any member that reads
    ''' Cache in between sees Nothing.
    ''' </summary>
    Private WithEvents _Cache As FManager.Cache

    Public ReadOnly Property Cache As FManager.Cache
        Get
            Return _Cache
        End Get
    End Property

    ''' <summary>
    ''' The file is removed from disk first, and the cache record and table row are dropped only
    ''' after Kill succeeds, so a failed delete leaves the list entry in place. A missing file only
    ''' produces a message, and exceptions are logged and shown instead of propagated.
    ''' </summary>
    Private Sub DeleteFA(Filename As String)

        Try
            LogMessage($"DeleteFA (start): {Filename}")
            If IO.File.Exists(Filename) Then
                Kill(Filename)
                LogMessage($"DeleteFA: Datei gelöscht: {Filename}")

                RemoveCacheAndDataRowEntry(Filename)

            Else
                LogMessage($"DeleteFA: Datei nicht gefunden {Filename}")
                MsgBox("Datei nicht gefunden: " & vbCrLf & Filename)
            End If
        Catch ex As Exception

            LogMessage($"DeleteFA: Fehler beim Löschen der Datei {Filename}")
            ShowError("Fehler beim Löschen der Datei " & Filename, "Forderungsmanager", ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Drops the file from both the cache record list and the dtFiles table behind the grid, then
    ''' refreshes the grid so the row disappears at once.
    ''' </summary>
    Private Sub RemoveCacheAndDataRowEntry(filename As String)
        Try
            Dim CR = _Cache.GetCacheRecordByFullpath(filename, False)

            _Cache.CacheRecordList.Remove(CR)

            Dim DR As DataRow = _Cache.GetDataRow(filename)
            If DR IsNot Nothing Then

                LogMessage($"RemoveCacheAndDataRowEntry: DR gefunden, VOR Synclock")
                ' Locking on dtFiles serialises this change with any other code that locks on the
                ' same table while rows are removed and committed.
                SyncLock _Cache.dtFiles
                    _Cache.dtFiles.Rows.Remove(DR)

                    LogMessage($"RemoveCacheAndDataRowEntry: dtfiles::DR entfernt")
                    ' AcceptChanges commits every pending change on the table, not just this
                    ' removal.
                    _Cache.dtFiles.AcceptChanges()

                    LogMessage($"RemoveCacheAndDataRowEntry: dtfiles AcceptChanges gelaufen")
                    Me.dxGridViewFiles.RefreshData()
                    LogMessage($"RemoveCacheAndDataRowEntry: Me.dxGridViewFiles.RefreshData() gelaufen")
                    Me.Refresh()
                End SyncLock
            Else
                LogMessage($"RemoveCacheAndDataRowEntry: DR NICHT gefunden")
            End If
        Catch
            LogMessage($"RemoveCacheAndDataRowEntry: DR NICHT gefunden")

        End Try
    End Sub

    Private Sub GläubigerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GläubigerSendenToolStripMenuItem.Click
        SendCurrentMailTo(EmpfaengerEnum.Gläubiger)
    End Sub

    Private Sub SendCurrentMailTo(GlaeubigerSchuldner As EmpfaengerEnum)
        ShowPrereleaseInfo(Nothing)
    End Sub

    ''' <summary>
    ''' Returns "" when no row is focused, when the chosen e-mail column holds DBNull, or for an
    ''' enum value other than the two handled cases.
    ''' </summary>
    Private Function GetCurrentMail(GlaeubigerSchuldner As EmpfaengerEnum) As String

        Dim DRV = CurrentRow()
        If DRV Is Nothing Then
            Return ""
        End If

        Dim result As String = ""
        Select Case GlaeubigerSchuldner
            Case EmpfaengerEnum.Gläubiger
                If Not IsDBNull(DRV.Item("GlaeubigerEMail")) Then
                    result = CStr(DRV.Item("GlaeubigerEMail"))
                End If

            Case EmpfaengerEnum.Schuldner
                If Not IsDBNull(DRV.Item("SchuldnerEMail")) Then
                    result = CStr(DRV.Item("SchuldnerEMail"))
                End If
        End Select
        Return result
    End Function

    Private Sub SchuldnerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchuldnerSendenToolStripMenuItem.Click
        SendCurrentMailTo(EmpfaengerEnum.Schuldner)
    End Sub

    Private Sub MahnschreibenErstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MahnschreibenErstellenToolStripMenuItem.Click, MahnschreibenErstellenToolStripMenuItem1.Click
        SendMahnschreibenTo(EmpfaengerEnum.Schuldner)
    End Sub

    Private Sub DruckenPDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DruckenPDFToolStripMenuItem.Click
        DoActionToCurrent(AddressOf SaveAsPDF, Nothing, Nothing)
    End Sub

    Private Sub DruckenWordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DruckenWordToolStripMenuItem.Click
        DoActionToCurrent(AddressOf PrintToWord, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Rows come back in the grid's current visible order, so the view's filter and sort decide
    ''' both which rows are returned and their sequence. With SelectedOnly, a row is kept only if
    ''' its Selected column is true.
    ''' </summary>
    Private Function GetVisibleRows(SelectedOnly As Boolean) As List(Of System.Data.DataRow)
        Dim result As New List(Of DataRow)()

        ' The loop walks visible positions 0 to RowCount-1 and maps each one to a row handle.
        ' Negative handles are group rows and have no DataRow, so they are skipped.
        For i = 0 To dxGridViewFiles.RowCount - 1

            Dim visibleRowHandle = dxGridViewFiles.GetVisibleRowHandle(i)
            If visibleRowHandle >= 0 Then

                Dim DR As DataRow = dxGridViewFiles.GetDataRow(visibleRowHandle)

                If DR IsNot Nothing Then
                    If SelectedOnly Then
                        If DR.Item("Selected") IsNot Nothing AndAlso CBool(DR.Item("Selected")) Then
                            result.Add(DR)
                        End If
                    Else
                        result.Add(DR)
                    End If
                End If

            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' Returns the full names of the files the action ran on. Rows that fail the checks in
    ''' DoActionToDataRow or throw return "" and are left out. For example, with 5 visible rows of
    ''' which 3 are selected and one selected file is not .367, the list has 2 entries.
    ''' </summary>
    Private Function DoActionToAllVisible(Method As ActionDelegate,
                                          posting As PostingData, ByVal SelectedOnly As Boolean,
                                          Optional ByVal Cancelled As Boolean = False,
                                          Optional VorliegendeForderungenOnly As Boolean = False,
                                          Optional askFilename As Boolean = False) As List(Of String)

        Dim result As New List(Of String)()

        LogMessage($"DoActionToAllVisible: SelectedOnly = {SelectedOnly}")
        ' AnySelected scans every row of dtFiles, whether or not the grid shows it.
        If SelectedOnly AndAlso Not AnySelected() Then
            MsgBox("Es sind keine sichtbaren Datensätze markiert. Bitte markieren Sie zunächst die Forderungsaufstellungen, bei denen die Aktion durchgeführt werden soll.")
            Return result
        End If

        Dim DRVList = GetVisibleRows(SelectedOnly)

        For Each DR As DataRow In DRVList
            Dim fullname As String = ""
            LogMessage($"DoActionToAllVisible: DoActionToDataRow wird aufgerufen für {DR.Item("dateiname")}")
            ' DoRefresh and SingleAction are passed as False here, so the delegate is told it runs
            ' as part of a batch.
            fullname = DoActionToDataRow(Method, DR, posting, Cancelled, SelectedOnly, False, VorliegendeForderungenOnly, Nothing, askFilename, False)

            LogMessage($"Ergebnis ist {fullname}")
            If fullname <> "" Then
                result.Add(fullname)
            End If

            ' Only the first row can receive askFilename as True; each later row gets False.
            askFilename = False
        Next

        Return result
    End Function

    ''' <summary>
    ''' Returns the focused row's filename when the delegate returned without throwing. It returns
    ''' "" when no row is focused, the file is missing, the row fails the SelectedOnly or
    ''' VorliegendeForderungenOnly filter, the name lacks the .367 ending, or anything throws.
    ''' </summary>
    Private Function DoActionToCurrent(ByVal Method As ActionDelegate,
                                       posting As PostingData,
                                       Optional ByRef Cancelled As Boolean = False,
                                       Optional SelectedOnly As Boolean = False,
                                       Optional DoRefresh As Boolean = True,
                                       Optional VorliegendeForderungenOnly As Boolean = False,
                                       Optional Empfaenger As Adresse = Nothing,
                                       Optional askFilename As Boolean = False,
                                       Optional SingleAction As Boolean = True,
                                       Optional DateValue As Date? = Nothing) As String
        Dim Filename As String = ""
        Dim result As String = ""
        Try

            Dim DRV = CurrentRow()
            If DRV Is Nothing Then Return ""

            Filename = Cache.GetDateinameFromDRV(DRV)

            Dim Selected = GetSelectedFromDRV(DRV)
            Dim HasVorliegendeForderungen = GetHasVorliegendeForderungenFromDRV(DRV)
            ' Each filter applies only when its flag is set. For example, SelectedOnly = True with
            ' an unselected row goes to the log branch and returns "".
            If IO.File.Exists(Filename) AndAlso (Not SelectedOnly OrElse Selected) AndAlso (Not VorliegendeForderungenOnly OrElse HasVorliegendeForderungen) Then

                ' The test is case-insensitive and ignores surrounding spaces, so "X.ABC.367"
                ' passes and "X.367.bak" does not.
                If Not Filename.Trim.ToLower.EndsWith(".367") Then Return ""
                Dim F367 = New IO.FileInfo(Filename)
                Try


                    ' Each call opens the file in a new session, and the delegate receives both
                    ' the session and the document it opened.
                    Dim Session = DocServer.Server.NewSession(False)
                    Dim doc = Session.Open(Filename, "", False, False)


                    Method(Session, doc, askFilename, posting, False, SingleAction)
                    result = Filename

                Catch ex As Exception
                    LogMessage($"DoActionToCurrent: Fehler beim Ausführen der Aktion: {ex.Message}", "", LogLevelEnum.Errors)
                    result = ""
                    Return ""
                End Try

            Else
                LogMessage($"DoActionToCurrent: Current passt nicht! SelectedOnly={SelectedOnly}, VorliegendeForderungenOnly={VorliegendeForderungenOnly}, HasVorliegendeForderungen = {HasVorliegendeForderungen}")
            End If

        Catch ex As Exception

        End Try
        Return result
    End Function

    ''' <summary>
    ''' Follows the same steps as DoActionToCurrent but for a given DataRow. DoActionToAllVisible
    ''' calls it once per row.
    ''' </summary>
    Private Function DoActionToDataRow(ByVal Method As ActionDelegate,
                                       DR As DataRow,
                                       posting As PostingData,
                                       Optional ByRef Cancelled As Boolean = False,
                                       Optional SelectedOnly As Boolean = False,
                                       Optional DoRefresh As Boolean = True,
                                       Optional VorliegendeForderungenOnly As Boolean = False,
                                       Optional Empfaenger As Adresse = Nothing,
                                       Optional askFilename As Boolean = False,
                                       Optional SingleAction As Boolean = True,
                                       Optional DateValue As Date? = Nothing) As String
        Dim Filename As String = ""
        Dim result As String = ""
        Try


            If DR Is Nothing Then Return ""

            Filename = Cache.GetDateinameFromDRV(DR)

            Dim Selected = GetSelectedFromDRV(DR)
            Dim HasVorliegendeForderungen = GetHasVorliegendeForderungenFromDRV(DR)
            If IO.File.Exists(Filename) AndAlso (Not SelectedOnly OrElse Selected) AndAlso (Not VorliegendeForderungenOnly OrElse HasVorliegendeForderungen) Then

                If Not Filename.Trim.ToLower.EndsWith(".367") Then Return ""
                Dim F367 = New IO.FileInfo(Filename)
                Try


                    Dim Session = DocServer.Server.NewSession(False)
                    Dim doc = Session.Open(Filename, "", False, False)


                    Method(Session, doc, askFilename, posting, False, SingleAction)
                    result = Filename

                Catch ex As Exception
                    LogMessage($"DoActionToDataRow: Fehler beim Ausführen der Aktion: {ex.Message}", "", LogLevelEnum.Errors)
                    result = ""
                    Return ""
                End Try

            Else
                LogMessage($"DoActionToCurrent: DataRow passt nicht! SelectedOnly={SelectedOnly}, VorliegendeForderungenOnly={VorliegendeForderungenOnly}, HasVorliegendeForderungen = {HasVorliegendeForderungen}")
            End If

        Catch ex As Exception

        End Try
        Return result
    End Function

    ''' <summary>
    ''' Changes the focused row's WVL date, saves the document and mirrors the saved value into its
    ''' cache record. A nonzero AddValue shifts the existing WVL by that many days, or counts from
    ''' today when WVL is empty. For example, AddValue 7 turns 10 March into 17 March, and with no
    ''' WVL it gives today plus 7. With AddValue 0, DateValue is stored as given, and Nothing clears
    ''' the date.
    ''' </summary>
    Private Function SetWvlToCurrent(ByVal DateValue As Date?,
                                     Optional DoRefresh As Boolean = True,
                                     Optional AddValue As Integer = 0) As Date?

        Dim result As Date? = Nothing

        Try


            Dim DRV = CurrentRow()
            If DRV Is Nothing Then Return Nothing

            Dim Filename = Cache.GetDateinameFromDRV(DRV)

            Dim Selected = GetSelectedFromDRV(DRV)
            Dim HasVorliegendeForderungen = GetHasVorliegendeForderungenFromDRV(DRV)
            If IO.File.Exists(Filename) AndAlso Filename.Trim.ToLower.EndsWith(".367") Then
                Dim F367 = New IO.FileInfo(Filename)

                Try
                    Dim Session = DocServer.Server.NewSession(False)
                    Dim doc = Session.Open(Filename, "", False, False)

                    If AddValue <> 0 Then
                        If doc.Head.WVL.HasValue Then
                            Dim newValue As Date = DateAdd(DateInterval.Day, AddValue, doc.Head.WVL.Value)
                            doc.Head.WVL = newValue
                            result = doc.Head.WVL
                        Else
                            doc.Head.WVL = DateAdd(DateInterval.Day, AddValue, Date.Today)
                            result = doc.Head.WVL
                        End If
                    Else
                        doc.Head.WVL = DateValue
                    End If

                    ' Clearing result before SaveDoc makes a failed save return Nothing, even
                    ' though the document in memory was already changed.
                    result = Nothing
                    SaveDoc(Session, doc)

                    Dim CR = _Cache.GetCacheRecordByFullpath(doc.Filename, False)

                    ' The value is read back from the document after the save, so the cache gets
                    ' what was written.
                    result = doc.Head.WVL
                    CR.WVL = result

                    If _Cache IsNot Nothing Then
                        ' Only with DoRefresh is the record queued through
                        ' EnqueueCacheRecordPriority; otherwise just the in-memory WVL of the
                        ' record changes.
                        If DoRefresh Then
                            _Cache.EnqueueCacheRecordPriority(CR)
                        End If
                    End If


                Catch
                End Try

            End If

        Catch
        End Try
        Return result
    End Function

    ''' <summary>
    ''' The column layout is saved before the grid is unbound and loaded again after ShowList, so
    ''' column settings survive the rebuild. With DeleteCache the cache file is deleted as well,
    ''' while both branches clear the files through CacheTools. If another refresh is already
    ''' running, the call does nothing beyond a debug log.
    ''' </summary>
    Public Sub ReCreateCache(Optional DeleteCache As Boolean = True)

        If TryBeginCacheRefresh("ReCreateCache") Then

            Try
                SaveFMColumns(False)
                If DeleteCache Then
                    CacheTools.ClearFiles()
                    Cache.DeleteCacheFile()
                Else
                    CacheTools.ClearFiles()

                End If
                _Cache = Nothing
                Me.dxGridControlFiles.DataSource = Nothing
                ' DoEvents may run other UI handlers here. A second ReCreateCache started from one
                ' of them is turned away by the refresh flag.
                My.Application.DoEvents()
                ShowList()
                LoadFMColumns(False)
                EndCacheRefresh("ReCreateCache")
            Catch ex As Exception
                LogMessage($"Fehler bei ucPanelNewPremium.ReCreateCache: {ex.Message}", "", LogLevelEnum.Errors)
                EndCacheRefresh("ReCreateCache")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the list while keeping the cache file.
    ''' </summary>
    Public Sub ReloadCache()
        ReCreateCache(False)

    End Sub

    ''' <summary>
    ''' True when no other cache refresh is running; the caller then ends it with EndCacheRefresh.
    ''' </summary>
    Private Function TryBeginCacheRefresh(caller As String) As Boolean
        ' CompareExchange sets the flag to 1 only if it was 0 and returns the old value in one
        ' atomic step, so 0 means this caller started the refresh. When two calls race, the first
        ' sees 0 and sets 1, and the second sees 1 and gets False.
        Dim started As Boolean = Threading.Interlocked.CompareExchange(_cacheRefreshInProgress, 1, 0) = 0
        If Not started Then LogMessage($"{caller}: Cache-Aktualisierung läuft bereits", "", LogLevelEnum.Debug)
        Return started
    End Function

    Private Sub EndCacheRefresh(caller As String)
        ' The flag is reset to 0 unconditionally, so call this only after TryBeginCacheRefresh
        ' returned True, or another caller's refresh would be marked finished.
        Threading.Interlocked.Exchange(_cacheRefreshInProgress, 0)
    End Sub



    ''' <summary>
    ''' A blank or Nothing folder is ignored. Without a cache or a cache folder, ShowList builds the
    ''' list directly; otherwise the cache is saved before its folder changes and the list is
    ''' rebuilt without deleting the cache file.
    ''' </summary>
    Public Sub CheckCache(newFolder As String)

        If newFolder Is Nothing OrElse newFolder.Trim = "" Then Return
        If _Cache Is Nothing OrElse _Cache.Folder Is Nothing OrElse _Cache.Folder = "" Then
            ShowList()
            Return
        End If

        Cache.SaveCache("")
        Cache.Folder = My.Application.DefaultFolder
        ReCreateCache(False)
    End Sub
    ''' <summary>
    ''' Up/PageUp and Down/PageDown move the grid focus while the user types in the payment fields.
    ''' Setting Handled stops the text box from also processing the key.
    ''' </summary>
    Private Sub txtBoxBetrag_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBoxBetrag.KeyDown, txtZahlungText.KeyDown
        Select Case e.KeyCode
            Case Keys.Up, Keys.PageUp
                SelectNext(-1)
                e.Handled = True

            Case Keys.Down, Keys.PageDown
                SelectNext(1)
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Returns False on an empty grid so callers can skip work that needs a focused row.
    ''' </summary>
    Private Function MoveFirst() As Boolean
        If dxGridViewFiles.RowCount = 0 Then Return False
        dxGridViewFiles.MoveFirst()
        My.Application.DoEvents()
        Return True
    End Function

    ''' <summary>
    ''' Compares FocusedRowHandle with the RowCount bounds and returns False at either end or when
    ''' no data row is focused. For example, with RowCount 5 and handle 4, Direction 1 returns
    ''' False.
    ''' </summary>
    Private Function SelectNext(Direction As Short) As Boolean
        If dxGridViewFiles.GetFocusedDataRow() Is Nothing Then
            Return False
        End If

        Dim current = dxGridViewFiles.FocusedRowHandle

        If Direction > 0 AndAlso current < dxGridViewFiles.RowCount - 1 Then
            dxGridViewFiles.MoveNext()
            My.Application.DoEvents()
            Return True

        ElseIf Direction < 0 AndAlso current > 0 Then
            dxGridViewFiles.MovePrev()
            My.Application.DoEvents()
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Runs on focus changes rather than on text changes. While any of the three payment controls
    ''' has focus, Enter on the main form triggers the booking button, and checking all three keeps
    ''' that assignment when focus moves between them.
    ''' </summary>
    Private Sub txtBoxBetrag_TextChanged(sender As Object, e As EventArgs) Handles txtBoxBetrag.GotFocus, txtZahlungText.GotFocus, dtpZahlung.GotFocus, txtBoxBetrag.LostFocus, dtpZahlung.LostFocus, txtZahlungText.LostFocus
        If txtBoxBetrag.Focused OrElse dtpZahlung.Focused OrElse txtZahlungText.Focused Then
            My.Forms.frmMain.AcceptButton = btnZahlungseingangBuchen
        Else
            My.Forms.frmMain.AcceptButton = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Enables booking only when the amount parses to a nonzero value, the text is not blank and
    ''' the date lies from 01.01.1900 up to Tomorrow(). A failed TryParse leaves Betrag at 0, so
    ''' "abc" disables the button, while negative amounts pass because only zero is excluded. CDate
    ''' parses the lower bound with the current culture.
    ''' </summary>
    Private Sub CheckEnabledZahlungsButton()
        Dim Betrag As Decimal = 0

        Decimal.TryParse(txtBoxBetrag.Text, Betrag)
        If Betrag <> 0 AndAlso txtZahlungText.Text.Trim <> "" AndAlso
        dtpZahlung.Value <= Tomorrow() AndAlso
        dtpZahlung.Value >= CDate("01.01.1900") Then
            Me.btnZahlungseingangBuchen.Enabled = True
        Else
            Me.btnZahlungseingangBuchen.Enabled = False
        End If
    End Sub
    Private Sub txtBoxBetrag_TextChanged_1(sender As Object, e As EventArgs) Handles txtZahlungText.TextChanged, txtBoxBetrag.TextChanged, dtpZahlung.ValueChanged
        CheckEnabledZahlungsButton()
    End Sub

    ''' <summary>
    ''' The result is tomorrow at 00:00, so a picker value of tomorrow 10:00 is greater than it and
    ''' disables booking.
    ''' </summary>
    Private Function Tomorrow() As Date
        Return DateAdd(DateInterval.Day, 1, Today())
    End Function

    ''' <summary>
    ''' Any exception, such as CBool on a DBNull Selected value, is treated as nothing selected.
    ''' </summary>
    Private Function AnySelected() As Boolean
        Try
            If _Cache IsNot Nothing AndAlso _Cache.dtFiles IsNot Nothing AndAlso _Cache.dtFiles.Rows IsNot Nothing AndAlso _Cache.dtFiles.Rows.Count > 0 Then

                For Each row As DataRow In _Cache.dtFiles.Rows
                    If CBool(row.Item("Selected")) Then Return True
                Next
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Sub btnReload_DoubleClick(sender As Object, e As EventArgs) Handles btnReload.DoubleClick
        ' Does a full rebuild that also deletes the cache file.
        ReCreateCache()

    End Sub

    Private Sub ListeNeuAufbauenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListeNeuAufbauenToolStripMenuItem.Click, ListeNeuAufbauenToolStripMenuItem1.Click
        ReCreateCache()
    End Sub

    Private Sub ÜbernehmenVorliegendeZahlungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜbernehmenVorliegendeZahlungenToolStripMenuItem.Click
        LogMessage("ÜbernehmenVorliegendeZahlungenToolStripMenuItem_Click")
        If CurrentRow() Is Nothing Then Exit Sub

        Dim posting As New PostingData
        posting.PostingType = DocServer.PostingEnums.PostingTypeEnum.Zahlung
        Try
            ' The handler is attached only while the action runs, so ActionDocumentSaved reacts to
            ' saves it causes. Finally detaches it even on error, so repeated clicks never stack
            ' handlers.
            AddHandler DocumentSaved, AddressOf ActionDocumentSaved
            DoActionToCurrent(AddressOf VorliegendeBuchungenUebernehmen, posting, , , False)
        Catch ex As Exception
            LogMessage($"Fehler bei ÜbernehmenVorliegendeZahlungenToolStripMenuItem_Click: {ex.Message}", "", LogLevelEnum.Errors)
        Finally
            RemoveHandler DocumentSaved, AddressOf ActionDocumentSaved
        End Try

    End Sub

    Private Sub LöschenVorliegendeZahlungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenVorliegendeZahlungenToolStripMenuItem.Click
        If CurrentRow() Is Nothing Then Exit Sub

        Dim posting As New PostingData
        posting.PostingType = DocServer.PostingEnums.PostingTypeEnum.Zahlung
        Try
            AddHandler DocumentSaved, AddressOf ActionDocumentSaved
            ' The False in the DoRefresh position matches the take-over handler, and the handler
            ' is attached and detached the same way.
            DoActionToCurrent(AddressOf VorliegendeBuchungenLoeschen, posting, , , False)
        Catch ex As Exception
            LogMessage($"Fehler bei ÜbernehmenToolStripMenuItem_Click: {ex.Message}", "", LogLevelEnum.Errors)
        Finally
            RemoveHandler DocumentSaved, AddressOf ActionDocumentSaved
        End Try

    End Sub

End Class
