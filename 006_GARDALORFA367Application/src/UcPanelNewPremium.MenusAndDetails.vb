' Drives the file list's context menu, the marking of files, the totals and detail labels, the
' search filter, the Excel export and the booking actions on files in the grid. Totals come from
' walking the grid's rows and looking each file up in `_Cache`, and the results are written back
' through helpers that use `Invoke` when called from another thread. Booking actions open each
' qualifying `.367` file in its own `DocServer` session and pass it to an `ActionDelegate`. While
' a booking runs, a handler on `Actions.DocumentSaved` is attached and then removed in `Finally`.
' After the work, `DoSum` recomputes the totals.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports GARDALOR.FA367.FManager
Imports GARDALOR.FA367.Toolbox
Imports GARDALOR.FA367.Application.Actions
Imports GARDALOR.FA367.DocServer.PostingEnums

Partial Public Class ucPanelNewPremium
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each time the menu opens, it starts disabled and is enabled only when the focused row names
    ''' a file that exists on disk. The remaining items are then adjusted for that row. This handler
    ''' only ever sets their `Enabled` to `False` itself.
    ''' </summary>
    Private Sub cmsFM_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsFM.Opening
        EnableContextMenu(False)
        Dim DataRow As DataRow = dxGridViewFiles.GetFocusedDataRow
        ' With no focused row, the menu stays fully disabled.
        If DataRow Is Nothing Then Exit Sub

        Dim Filename As String = GetDateinameFromDRV(DataRow)

        If IsDBNull(Filename) OrElse (Filename.Trim = "") Then Exit Sub

        If IO.File.Exists(Filename) Then
            EnableContextMenu(True)

            ' The check mark mirrors the row's `Selected` column, and `DBNull` counts as not
            ' marked.
            If Not IsDBNull(DataRow.Item("Selected")) Then
                MarkierenToolStripMenuItem.Checked = CBool(DataRow.Item("Selected"))
            Else
                MarkierenToolStripMenuItem.Checked = False
            End If

            ' A missing or zero amount disables the item. For example, `DBNull` or 0 turns it off,
            ' while 12.50 leaves it as it was.
            If IsDBNull(DataRow.Item("VorliegendeZahlungen")) OrElse CDec(DataRow.Item("VorliegendeZahlungen")) = 0 Then
                VorliegendeZahlungenToolStripMenuItem.Enabled = False
            End If

            If IsDBNull(DataRow.Item("VorliegendeForderungen")) OrElse CDec(DataRow.Item("VorliegendeForderungen")) = 0 Then
                VorliegendeForderungenToolStripMenuItem.Enabled = False
            End If

            Try
                Dim glaeubigerEMail = DataRow.Item("GlaeubigerEMail")

                ' There are four cases. With neither address present, the whole send submenu is
                ' disabled. With only a debtor address, the creditor item is disabled and shows
                ' "(...)". With only a creditor address, it is the other way round. With both
                ' present, each item shows its trimmed address.
                If (IsDBNull(DataRow.Item("GlaeubigerEMail")) OrElse CStr(DataRow.Item("GlaeubigerEMail")).Trim = "") AndAlso
                    (IsDBNull(DataRow.Item("SchuldnerEMail")) OrElse CStr(DataRow.Item("SchuldnerEMail")).Trim = "") Then
                    PerEMailSendenAnToolStripMenuItem.Enabled = False
                ElseIf IsDBNull(DataRow.Item("GlaeubigerEMail")) OrElse CStr(DataRow.Item("GlaeubigerEMail")).Trim = "" Then
                    GläubigerSendenToolStripMenuItem.Enabled = False
                    GläubigerSendenToolStripMenuItem.Text = "Gläubiger (...)"
                    SchuldnerSendenToolStripMenuItem.Text = "Schuldner (" & CStr(DataRow.Item("SchuldnerEMail")).Trim & ")"

                ElseIf IsDBNull(DataRow.Item("SchuldnerEMail")) OrElse CStr(DataRow.Item("SchuldnerEMail")).Trim = "" Then
                    SchuldnerSendenToolStripMenuItem.Enabled = False
                    SchuldnerSendenToolStripMenuItem.Text = "Schuldner (...)"
                    GläubigerSendenToolStripMenuItem.Text = "Gläubiger (" & CStr(DataRow.Item("GlaeubigerEMail")).Trim & ")"

                Else
                    SchuldnerSendenToolStripMenuItem.Text = "Schuldner (" & CStr(DataRow.Item("SchuldnerEMail")).Trim & ")"
                    GläubigerSendenToolStripMenuItem.Text = "Gläubiger (" & CStr(DataRow.Item("GlaeubigerEMail")).Trim & ")"
                End If

            Catch ex As Exception
                ' Any failure while reading these columns, such as a column missing from the row's
                ' table, switches off all three send items.
                PerEMailSendenAnToolStripMenuItem.Enabled = False
                GläubigerSendenToolStripMenuItem.Enabled = False
                SchuldnerSendenToolStripMenuItem.Enabled = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Toggles the focused row's `Selected` value and refreshes the grid so the change is drawn,
    ''' then returns the new state. It returns `False` when no row is focused or the toggle throws,
    ''' for instance when `CBool` meets a `DBNull`; in that case the row is left unchanged.
    ''' </summary>
    Private Function SwapSelectedCurrent() As Boolean
        If dxGridViewFiles.GetFocusedDataRow Is Nothing Then Return False

        Dim R As DataRow = dxGridViewFiles.GetFocusedDataRow
        Try
            If Not R Is Nothing Then
                R.Item("Selected") = Not CBool(R.Item("Selected"))
                dxGridViewFiles.RefreshData()
                Return CBool(R.Item("Selected"))
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub MarkierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MarkierenToolStripMenuItem.Click
        ' The check mark takes the returned state, so it reads unchecked after a failed toggle.
        MarkierenToolStripMenuItem.Checked = SwapSelectedCurrent()
    End Sub

    Private Sub SumVisible()

    End Sub

    ''' <summary>
    ''' Closing the video panel also unchecks its menu item and stores the choice in the user
    ''' setting `FM_ShowVideos`.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCloseVideos.Click
        ShowVideoPanel(False)
        VideosAnzeigenToolStripMenuItem.Checked = False
        My.Settings.FM_ShowVideos = False
    End Sub

    ''' <summary>
    ''' Adds up the amounts of every data row in the grid view. Each row is looked up in the cache
    ''' by file name, and only non-null values are added. For example, two rows with `Restschuld`
    ''' 100.5 and `DBNull` give 100.50. The search boxes' completion lists are fed along the way.
    ''' When a cache exists, both action buttons are enabled even with zero rows, and the totals
    ''' then show 0.00.
    ''' </summary>
    Private Sub DoSum()
        Dim mySum As New CacheRecord
        If _Cache IsNot Nothing AndAlso _Cache.dtFiles IsNot Nothing Then
            Dim MyRow As DataRow
            If dxGridViewFiles.DataRowCount > 0 Then
                For i = 0 To dxGridViewFiles.DataRowCount - 1
                    MyRow = dxGridViewFiles.GetDataRow(i)

                    Dim Dateiname As String = CurrentRowFilename(MyRow)

                    ' A file with no row in the cache adds nothing to any total.
                    Dim MyCacheRow As DataRow = _Cache.GetDataRow(Dateiname)
                    With mySum
                        If Not MyCacheRow Is Nothing Then
                            'suggestive Foderungen -> Summe (Vorliegende Zahlungen)
                            'gerechnete Forderung aus FA -> Restschuld

                            If Not IsDBNull(MyCacheRow.Item("Restschuld")) Then
                                .Restschuld += CDbl(MyCacheRow.Item("Restschuld"))
                            End If
                            If Not IsDBNull(MyCacheRow.Item("Zahlungen")) Then
                                .Zahlungen += CDbl(MyCacheRow.Item("Zahlungen"))
                            End If
                            If Not IsDBNull(MyCacheRow.Item("Forderungen")) Then
                                .Forderungen += CDbl(MyCacheRow.Item("Forderungen"))
                            End If
                            If Not IsDBNull(MyCacheRow.Item("Zinsen")) Then
                                .Zinsen += CDbl(MyCacheRow.Item("Zinsen"))
                            End If
                            If Not IsDBNull(MyCacheRow.Item("Kosten")) Then
                                .Kosten += CDbl(MyCacheRow.Item("Kosten"))
                            End If
                            Try
                                ' `IsNumeric` skips text that is not a number, and the `Try` keeps
                                ' one bad value from stopping the rest of the loop.
                                If IsNumeric(MyCacheRow.Item("VorliegendeZahlungen")) Then
                                    .VorliegendeZahlungen += CDbl(MyCacheRow.Item("VorliegendeZahlungen"))
                                End If
                            Catch ex As Exception
                                Dim cbc As Integer = 0
                            End Try
                            Try
                                If IsNumeric(MyCacheRow.Item("VorliegendeForderungen")) Then
                                    .VorliegendeForderungen += CDbl(MyCacheRow.Item("VorliegendeForderungen"))
                                End If
                            Catch ex As Exception
                                Dim cbc As Integer = 0
                            End Try
                            ' Names and file numbers seen here become completion suggestions in
                            ' the three search boxes.
                            AddAutoCompletion(txtSearchGläubiger, MyCacheRow.Item("Gläubiger"))
                            AddAutoCompletion(txtSearchSchuldner, MyCacheRow.Item("Schuldner"))
                            AddAutoCompletion(txtSearchAktenzeichen, MyCacheRow.Item("Aktenzeichen"))
                        End If
                    End With
                Next
            End If
            With mySum
                SetTextBoxValue(txtSummeForderungen, .Forderungen)
                SetTextBoxValue(txtSummeRestschuld, .Restschuld)
                SetTextBoxValue(txtSummeZinsen, .Zinsen)
                SetTextBoxValue(txtSummeZahlungen, .Zahlungen)
                SetTextBoxValue(txtSummeKosten, .Kosten)
                SetTextBoxValue(txtSummeVorliegendeForderungen, .VorliegendeForderungen)
                SetTextBoxValue(txtSummeVorliegendeZahlungen, .VorliegendeZahlungen)

                ButtonEnable(btnAcceptSuggestedDebits, True)
                ButtonEnable(btnMahnschreiben, True)

            End With
        Else
            ' Without a cache the two buttons are disabled, and the total boxes keep whatever they
            ' showed before.
            ButtonEnable(btnAcceptSuggestedDebits, False)
            ButtonEnable(btnMahnschreiben, False)
        End If
    End Sub

    ''' <summary>
    ''' When called off the UI thread, re-enters itself on the box's owning thread through `Invoke`,
    ''' and only there touches `AutoCompleteCustomSource`.
    ''' </summary>
    Private Sub SetAutoCompletion(Box As TextBox, Value As String)
        'https://www.mycsharp.de/wbb2/thread.php?threadid=42807

        If Box.InvokeRequired Then
            Dim d As New SetAutoCompletionDelegate(AddressOf SetAutoCompletion)
            Box.Invoke(d, Box, Value)
        Else
            Box.AutoCompleteCustomSource.Add(Value)
        End If
    End Sub

    Private Sub AddAutoCompletion(textBox As TextBox, value As Object)
        ' Only `String` values are added, so `Nothing`, `DBNull` and numbers are ignored. The
        ' `Contains` check stops repeated `DoSum` runs from adding duplicates.
        If value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso TypeOf value Is String Then
            If Not textBox.AutoCompleteCustomSource.Contains(CStr(value)) Then
                SetAutoCompletion(textBox, CStr(value))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same `Invoke` pattern as `SetAutoCompletion`, so `Enabled` is only set on the
    ''' control's own thread.
    ''' </summary>
    Private Sub ButtonEnable(btn As Control, Value As Boolean)
        'https://www.mycsharp.de/wbb2/thread.php?threadid=42807

        If btn.InvokeRequired Then
            Dim d As New btnEnableDelegate(AddressOf ButtonEnable)
            btn.Invoke(d, btn, Value)
        Else
            btn.Enabled = Value
        End If
    End Sub

    ''' <summary>
    ''' Formats the value with the current culture through the same `Invoke` pattern. For example,
    ''' 1234.5 becomes "1,234.50" under English settings and "1.234,50" under German ones.
    ''' </summary>
    Private Sub SetTextBoxValue(Box As TextBox, value As Double)
        'https://www.mycsharp.de/wbb2/thread.php?threadid=42807

        If Box.InvokeRequired Then
            Dim d As New TextboxValueDelegate(AddressOf SetTextBoxValue)
            Box.Invoke(d, Box, value)
        Else
            Box.Text = Format(value, "#,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Clears the four labels first, so they stay empty when there is no cache, file table or
    ''' focused row.
    ''' </summary>
    Private Sub SetDetailData()
        lblGläubiger.Text = ""
        lblSchuldner.Text = ""
        lblAZ.Text = ""
        lblRest.Text = ""

        If _Cache Is Nothing OrElse _Cache.dtFiles Is Nothing OrElse dxGridViewFiles.GetFocusedDataRow Is Nothing Then Exit Sub

        Dim R As DataRow = dxGridViewFiles.GetFocusedDataRow
        If R Is Nothing Then Exit Sub

        ' `_CurrentRow` is only replaced when a row is focused. An early exit above leaves it
        ' holding the previous row.
        _CurrentRow = R

        ' The label's `Text` property is passed `ByRef`. Visual Basic copies the value back after
        ' the call, which is how the label receives the result.
        SetTextValue(R.Item("Gläubiger"), lblGläubiger.Text)
        SetTextValue(R.Item("Schuldner"), lblSchuldner.Text)
        SetTextValue(R.Item("Aktenzeichen"), lblAZ.Text)
        SetTextValue(R.Item("Restschuld"), lblRest.Text)
    End Sub

    ''' <summary>
    ''' `DBNull` or `Nothing` gives an empty string. A `Double` gets two decimals, so 5.0 becomes
    ''' "5.00". Any other type goes through `CStr`, so a `Decimal` 12.5 gives "12.5" with no fixed
    ''' decimals.
    ''' </summary>
    Private Sub SetTextValue(Value As Object, ByRef Text As String)
        If Value Is Nothing OrElse IsDBNull(Value) Then
            Text = ""
        ElseIf TypeOf Value Is Double Then
            Text = Format(Value, "#,##0.00")
        Else
            Text = CStr(Value)
        End If
    End Sub

    Private Sub txtSearchAktenzeichen_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchAktenzeichen.KeyDown
        Dim KeyCode As Keys = e.KeyCode
        Select Case KeyCode
            Case Keys.Return
            Case Else
        End Select
    End Sub

    Private Sub ÖffnenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        If dxGridViewFiles.GetFocusedDataRow Is Nothing Then Exit Sub
        ' Does nothing without a focused row; otherwise it opens that row's file.
        FileOpen(dxGridViewFiles.GetFocusedDataRow)
    End Sub

    ''' <summary>
    ''' This one handler serves all three search boxes, and pressing Return in any of them applies
    ''' the filter.
    ''' </summary>
    Private Sub txtSearchAktenzeichen_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        txtSearchSchuldner.KeyUp, txtSearchGläubiger.KeyUp, txtSearchAktenzeichen.KeyUp
        Dim KeyCode As Keys = e.KeyCode
        Select Case KeyCode
            Case Keys.Return
                DoFilter()
            Case Else

        End Select
    End Sub

    Private Sub SendMahnschreibenTo(GlaeubigerSchuldner As EmpfaengerEnum)
        ' Goes through the license and availability checks in `ShowPrereleaseInfo`, with the
        ' letter-creating action supplied.
        ShowPrereleaseInfo(AddressOf Actions.MahnschreibenErstellen)

    End Sub

    Private Sub btnMahnschreiben_Click(sender As System.Object, e As System.EventArgs) Handles btnMahnschreiben.Click
        SendMahnschreibenTo(EmpfaengerEnum.Schuldner)
    End Sub

    ''' <summary>
    ''' Builds a fresh `.xls` path in the temp folder. `GetTempFileName` creates an empty file,
    ''' which is deleted so that only its unique name is used.
    ''' </summary>
    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        'Ermitteln des TempPath 
        'https://msdn.microsoft.com/de-de/library/system.io.path.gettempfilename%28v=vs.80%29.aspx
        Dim TempFile As String = IO.Path.GetTempFileName
        IO.File.Delete(TempFile)

        Dim NewName As String = TempFile & ".xls"

        NewName = Replace(NewName, ".367.", ".")

        Dim Success As Boolean = False
        Dim i As Integer = 0
        Do While Not Success
            ' If the target exists and cannot be deleted, a counter is appended to the base name
            ' and the loop tries again. For example, a locked "tmpA.tmp.xls" leads to
            ' "tmpA.tmp1.xls". After more than 100 failures an error is shown and the export is
            ' abandoned.
            If IO.File.Exists(NewName) Then
                Try
                    Kill(NewName)
                    Success = True
                Catch ex As Exception
                    i += 1
                    NewName = TempFile & i & ".xls"
                    NewName = Replace(NewName, ".367.", ".")
                    If i > 100 Then
                        Messaging.ShowErrBox("Fehler beim Löschen der Datei " & vbCrLf & NewName & vbCrLf & "Möglicherweise ist die Datei bereits geöffnet. Bitte schließen Sie alle Excel-Dateien!", ex, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        Exit Sub
                    End If

                End Try
            Else
                Success = True
            End If
        Loop


        ' Exports the grid view as displayed, then opens the file with the program associated with
        ' `.xls`.
        dxGridViewFiles.ExportToXls(NewName)
        Try
            Process.Start(NewName)
        Catch ex As Exception
            MsgBox("Die exportierte Liste konnte nicht geöffnet werden: " & vbCrLf & NewName & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub btnAcceptSuggestedDebits_Click(sender As System.Object, e As System.EventArgs) Handles btnAcceptSuggestedDebits.Click
        Dim Posting As New PostingData
        Posting.PostingType = PostingTypeEnum.Forderungsänderung
        ' Nothing is booked unless the user confirms with OK.
        If MsgBox("Sollen jetzt alle vorliegenden Forderungen aller sichtbaren und markierten Forderungsaufstellungen übernommen werden?", vbOKCancel) = MsgBoxResult.Ok Then
            ' The rows of the saved files are brought up to date, as for all visible files.
            AddHandler Actions.DocumentSaved, AddressOf ActionDocumentSaved
            Try
                DoActionToAllVisible(AddressOf Actions.VorliegendeBuchungenUebernehmen, Posting, True, , True)
            Finally
                ' Removing the handler in `Finally` keeps repeated clicks from stacking handlers,
                ' even when the action throws.
                RemoveHandler Actions.DocumentSaved, AddressOf ActionDocumentSaved
            End Try
            ' Totals are recomputed after the booking so they reflect the updated files.
            DoSum()
        End If

    End Sub

    Private Sub btnZahlungseingangBuchen_Click(sender As System.Object, e As System.EventArgs) Handles btnZahlungseingangBuchen.Click
        Dim Posting As New PostingData
        Posting.PostingType = PostingTypeEnum.Zahlung
        ' An amount text that does not parse under the current culture is rejected before
        ' booking.
        If Not Decimal.TryParse(txtBoxBetrag.Text, Posting.Amount) Then
            MsgBox("Bitte geben Sie einen gültigen Betrag ein!")
            Exit Sub
        End If
        ' Date and booking text come from the payment fields next to the amount.
        Posting.Datum = dtpZahlung.Value
        Posting.Text = txtZahlungText.Text

        ' This books only onto the focused row; marking is not required. The row shows the new
        ' balance once the file is saved.
        AddHandler Actions.DocumentSaved, AddressOf ActionDocumentSaved
        Try
            DoActionToCurrent(AddressOf Actions.AddPosting, Posting, , False, True)
        Finally
            RemoveHandler Actions.DocumentSaved, AddressOf ActionDocumentSaved
        End Try
        DoSum()
    End Sub

    ''' <summary>
    ''' Demo licenses are stopped at the start and shown the order form with `radFM367` preselected.
    ''' Otherwise, no action produces a "not yet available" message, `AllMarked` runs the action
    ''' over all visible marked files, and the default case needs a focused row.
    ''' </summary>
    Private Sub ShowPrereleaseInfo(Optional Action As Actions.ActionDelegate = Nothing, Optional AllMarked As Boolean = False)

        If My.Application.License.LicenseVersion = LicenseCheck.LicenseVersionEnum.Demo Then
            MsgBox("Diese Funktion ist in der DEMO-Version nicht möglich. Bitte erwerben Sie eine Vollversion!")
            Dim f As New frmOrder
            f.radFM367.Checked = True
            f.ShowDialog()
            Exit Sub
        End If

        If Action Is Nothing Then
            MsgBox("Diese Funktion ist in der Vorabversion leider noch nicht umgesetzt. Bitte verwenden Sie ein Update, sobald dieses verfügbar ist. Dies wird voraussichtlich Ende Februar der Fall sein.")
        ElseIf AllMarked Then
            ' The template is asked for the first marked file only.
            DoActionToAllVisible(Action, Nothing, True, , , True)
        Else
            Dim R As DataRowView = Nothing

            If dxGridViewFiles.GetFocusedDataRow IsNot Nothing Then
                ' This branch always runs `Actions.MahnschreibenErstellen` on the focused row.
                DoActionToCurrent(AddressOf Actions.MahnschreibenErstellen, Nothing)
            Else
                MsgBox("Die Funktion erfordert einen aktuellen Datensatz bzw. Mindestens einen Listeneintrag. Bitte wählen Sie einen Eintrag aus!")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Empties all three search boxes and reapplies the filter, which shows the unfiltered list.
    ''' </summary>
    Private Sub btnClearFilter_Click(sender As System.Object, e As System.EventArgs) Handles btnClearFilter.Click
        txtSearchAktenzeichen.Text = ""
        txtSearchGläubiger.Text = ""
        txtSearchSchuldner.Text = ""
        DoFilter()
    End Sub

    ''' <summary>
    ''' Asks once before deleting. A second confirmation is required when `Restschuld` is non-zero:
    ''' a balance of 0 or `DBNull` needs one Yes, while 250.00 needs two.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        Dim R As DataRowView = CurrentRow()
        If R Is Nothing Then Exit Sub

        If MsgBox("Sind Sie sicher, dass Sie die aktuelle Forderungsaufstellung (" & CStr(R.Item("Dateiname")) & ") löschen wollen?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If Not IsDBNull(R.Item("Restschuld")) AndAlso CDbl(R.Item("Restschuld")) <> 0 Then
                If MsgBox("Sind Sie ganz sicher? Die Forderungsaufstellung enthält Daten und die Restschuld ist nicht getilgt!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    DeleteFA(Cache.GetDateinameFromDRV(R))
                End If
            Else
                DeleteFA(Cache.GetDateinameFromDRV(R))
            End If
        End If
        ' The sums follow the rows left, as after moving a file into the archive.
        DoSum()
    End Sub

#If False Then ' repeats: DeleteFA to CheckCache are built from UcPanelNewPremium.FileActions.vb
    ''' <summary>
    ''' Deletes the file, or reports that it is missing, and reports any error. The cache list is
    ''' reloaded in every case so the grid matches the disk.
    ''' </summary>
    Private Sub DeleteFA(Filename As String)
        Try
            If IO.File.Exists(Filename) Then
                Kill(Filename)
            Else
                MsgBox("Datei nicht gefunden: " & vbCrLf & Filename)
            End If

        Catch ex As Exception
            Messaging.ShowError("Fehler beim Löschen der Datei " & Filename, "Forderungsmanager", ex, "")
        End Try

        If _Cache IsNot Nothing Then
            _Cache.RefreshList(My.Settings.FM_MaxSubDirs)
        End If

    End Sub

    Private Sub GläubigerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GläubigerSendenToolStripMenuItem.Click
        SendCurrentMailTo(EmpfaengerEnum.Gläubiger)
    End Sub

    Private Sub SendCurrentMailTo(GlaeubigerSchuldner As EmpfaengerEnum)
        ' Called without an action, so the user gets either the demo notice or the "not yet
        ' available" message.
        ShowPrereleaseInfo()
        Dim IsCC As Boolean = False
    End Sub

    ''' <summary>
    ''' Returns the chosen party's address for the current row. It returns an empty string when
    ''' there is no row, the column is `DBNull`, or the value matches neither case.
    ''' </summary>
    Private Function GetCurrentMail(GlaeubigerSchuldner As EmpfaengerEnum) As String
        Dim R As DataRowView = CurrentRow()
        If R Is Nothing Then
            Return ""
        End If

        Dim EMail As String = ""
        Select Case GlaeubigerSchuldner
            Case EmpfaengerEnum.Gläubiger
                If Not IsDBNull(R.Item("GlaeubigerEMail")) Then
                    EMail = CStr(R.Item("GlaeubigerEMail"))
                End If
            Case EmpfaengerEnum.Schuldner
                If Not IsDBNull(R.Item("SchuldnerEMail")) Then
                    EMail = CStr(R.Item("SchuldnerEMail"))
                End If
        End Select

        Return EMail

    End Function

    Private Sub SchuldnerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SchuldnerSendenToolStripMenuItem.Click
        SendCurrentMailTo(EmpfaengerEnum.Schuldner)
    End Sub

    Private Sub MahnschreibenErstellenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MahnschreibenErstellenToolStripMenuItem.Click
        SendMahnschreibenTo(EmpfaengerEnum.Schuldner)
    End Sub

    Private Sub DruckenPDFToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DruckenPDFToolStripMenuItem.Click
        DoActionToCurrent(AddressOf Actions.PrintToPDF, Nothing)
    End Sub

    Private Sub DruckenWordToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DruckenWordToolStripMenuItem.Click
        DoActionToCurrent(AddressOf Actions.PrintToWord, Nothing)
    End Sub

    ''' <summary>
    ''' When marking is required and nothing visible is marked, the user is told so and nothing
    ''' runs. Otherwise focus walks from the first row through `SelectNext(1)`, and the action is
    ''' applied to each current row. `DoRefresh` is passed as `False`, so the cache is reloaded once
    ''' at the end rather than once per file.
    ''' </summary>
    Private Sub DoActionToAllVisible(Method As ActionDelegate, Posting As PostingData, SelectedOnly As Boolean, Optional VorliegendeForderungenOnly As Boolean = False)

        If SelectedOnly AndAlso Not AnySelected() Then
            MsgBox("Es sind keine sichtbaren Datensätze markiert. Bitte markieren Sie zunächst die Forderungsaufstellungen, bei denen die Aktion durchgeführt werden soll.")
            Exit Sub
        End If

        If MoveFirst() Then
            Do
                DoActionToCurrent(Method, Posting, SelectedOnly, False, VorliegendeForderungenOnly)
            Loop While SelectNext(1)
            _Cache.RefreshList(My.Settings.FM_MaxSubDirs)
        End If
    End Sub


    ''' <summary>
    ''' A row is processed only if its file exists, it is marked when `SelectedOnly` is set, and it
    ''' has pending claims when `VorliegendeForderungenOnly` is set. For example, with
    ''' `SelectedOnly` set and `Selected` `False`, the row is skipped.
    ''' </summary>
    Private Sub DoActionToCurrent(Method As ActionDelegate, Posting As PostingData, Optional SelectedOnly As Boolean = False, Optional DoRefresh As Boolean = True, Optional VorliegendeForderungenOnly As Boolean = False)
        Try
            Dim R As DataRowView = CurrentRow()

            If R Is Nothing Then
                Exit Sub
            End If

            Dim Dateiname As String = GetDateinameFromDRV(R)
            Dim Selected As Boolean = GetSelectedFromDRV(R)
            Dim hasVorliegendeForderungen As Boolean = GetHasVorliegendeForderungenFromDRV(R)


            If IO.File.Exists(Dateiname) AndAlso (Not SelectedOnly OrElse Selected) AndAlso (Not VorliegendeForderungenOnly OrElse hasVorliegendeForderungen) Then
                ' Only paths ending in `.367` are opened, compared trimmed and case-insensitively.
                If Dateiname.Trim.ToLower.EndsWith(".367") Then
                    Dim MyFileInfo As New IO.FileInfo(Dateiname)
                    Try
                        ' Each file gets a new `DocServer` session, and the opened document is
                        ' handed to `Method`. Exceptions are swallowed so that a loop over many
                        ' files keeps going.
                        Dim MySession As DocServer.Session = DocServer.Server.NewSession(False)
                        Dim MyFM As DocServer.Document = MySession.Open(Dateiname, "")
                        Method(MySession, MyFM, False, Posting)
                    Catch ex As Exception
                        Dim cbc As Integer = 0
                    End Try
                    ' The cache is reloaded after each file only when `DoRefresh` is set.
                    If _Cache IsNot Nothing AndAlso DoRefresh Then
                        _Cache.RefreshList(My.Settings.FM_MaxSubDirs)
                    End If
                End If
            End If
        Catch ex As Exception
            Dim cbc As Integer = 0
        End Try
    End Sub


    ''' <summary>
    ''' Drops the in-memory cache, deletes its file and detaches the grid's data source before
    ''' `ShowList` builds the list again. `DoEvents` lets the grid handle the detach first.
    ''' </summary>
    Public Sub ReCreateCache()
        'Das aktuelle Objekt aus dem Speicher entfernen
        _Cache = Nothing
        'Die CacheFile löschen
        Cache.DeleteCacheFile()
        'Das Bindeglied zum GridControl entfernen, so dass dieses alles freigeben kann
        dxGridControlFiles.DataSource = Nothing

        My.Application.DoEvents()
        'und neu anzeigen
        ShowList()
    End Sub

    Public Sub CheckCache(NewFolder As String)
        ' A `Nothing` or blank folder is ignored.
        If NewFolder Is Nothing OrElse NewFolder.Trim = "" Then
            Exit Sub
        End If
        If _Cache IsNot Nothing AndAlso _Cache.Folder IsNot Nothing AndAlso _Cache.Folder <> "" Then
            ' Folders are compared trimmed and case-insensitively. For example, "C:\FA " and
            ' "c:\fa" count as the same, so no rebuild happens.
            If _Cache.Folder.Trim.ToLower <> NewFolder.Trim.ToLower Then
                ReCreateCache()
            End If
        Else
            ' With no cache or no folder recorded yet, the list is simply shown.
            ShowList()
        End If
    End Sub
#End If

End Class
