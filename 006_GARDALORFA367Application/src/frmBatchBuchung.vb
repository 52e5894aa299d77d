Imports GARDALOR.FA367.DocServer.PostingEnums
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.FA367.Toolbox

''' <summary>
''' Collects one PostingData for a batch run. The shared _last fields carry the last accepted
''' entries to every later instance in the process.
''' </summary>
Public Class frmBatchBuchung
    Private _postingData As PostingData
    ' Datenstrukturen für Buchungen
    Private _allowedPostingTypes As New DataTable()
    ' Dummy-Buchung zum Laden von Standardeinstellungen
    Private _dummySession As DocServer.Session
    Private _dummyDocument As DocServer.Document
    Private _dummyBuchung As DocServer.JournalPosting
    ''' <summary>
    ''' When set, Load fills the form from this data instead of the shared values of the last run.
    ''' </summary>
    Private _initialData As PostingData = Nothing ' Für "Letzte Buchung duplizieren"
    ' Callback für Batch-Ausführung (wird vom Aufrufer registriert)
    Private _batchExecutionCallback As Action(Of PostingData, System.Action(Of Integer, Integer, String)) = Nothing

    ' Werte des letzten Laufs für den nächsten Form-Aufruf
    Private Shared _lastDatum As Date = Today
    Private Shared _lastDatumBis As Date = Today
    Private Shared _lastBetrag As Decimal = 0D
    Private Shared _lastBetragBis As Decimal = 0D
    Private Shared _lastText As String = ""
    Private Shared _lastPostingType As PostingEnums.PostingTypeEnum = PostingEnums.PostingTypeEnum.Forderungsänderung
    Private Shared _lastBatchMode As BatchMode = BatchMode.Add
    Private Shared _lastMarkingMode As MarkingMode = MarkingMode.NoChange
    Private Shared _lastClearMarksBeforeStart As Boolean = False

    Public ReadOnly Property PostingData As PostingData
        Get
            Return _postingData
        End Get
    End Property

    Public Sub SetBatchExecutionCallback(callback As Action(Of PostingData, System.Action(Of Integer, Integer, String)))
        _batchExecutionCallback = callback
    End Sub
    ''' <summary>
    ''' Initialisiert einen neuen Batch-Buchung-Dialog
    ''' </summary>
    ''' <param name="initialData">Optional: Daten zur Vorausfüllung (z.B. "Letzter Eintrag")</param>
    Public Sub New(Optional initialData As PostingData = Nothing)
        InitializeComponent()

        ' Übernehme initiale Daten falls vorhanden
        _initialData = initialData

        ' Filtere die verfügbaren Buchungstypen
        CreateFilteredPostingTypes()

        ' Initialisiere Dummy-Buchung für Verzinsungseinstellungen
        Try
            ' The dummy session, document and posting exist only to feed UcEditInterestChange1. If
            ' any step throws, all three stay Nothing and Load hides the editor.
            _dummySession = DocServer.Server.NewSession(False)
            _dummyDocument = _dummySession.NewActiveDocument()
            _dummyBuchung = PostingFactory.CreateDefaultJournalPosting(_dummyDocument, False)
        Catch ex As Exception
            _dummySession = Nothing
            _dummyDocument = Nothing
            _dummyBuchung = Nothing
        End Try

        ' PostingData returns this instance. It is filled only when btnOK_Click passes validation.
        _postingData = New PostingData

        ' Setze das Datum auf heute
        Me.dtpDatum.Value = Today
    End Sub
    Public Sub LoadData(previousData As PostingData)
        If previousData IsNot Nothing Then
            ' Kopiere alle Daten
            Me.dtpDatum.Value = previousData.Datum
            ' The type must be set before the interest fields. Changing it runs
            ' UpdateUIBasedOnBuchungsTyp, which re-checks chkVerzinsungWieInFA for Forderung and
            ' the cost types and reloads the editor from the document head.
            Me.cboBuchungsTyp.SelectedValue = CInt(previousData.PostingType)
            If previousData.Amount <> 0 Then
                Me.txtBetrag.Text = previousData.Amount.ToString("N2")
            End If
            Me.txtBezeichnung.Text = previousData.Text

            ' Lade die Verzinsungsdaten, falls vorhanden
            If previousData.InterestType = InterestValue.InterestModeEnum.None Then
                Me.chkVerzinsungWieInFA.Checked = True
                ' UcEditInterestChange1 wird in Me.chkVerzinsungWieInFA_CheckedChanged deaktiviert
            Else
                Me.chkVerzinsungWieInFA.Checked = False
                ' Without a dummy interest posting, a non-default interest mode is not shown in
                ' the editor.
                If _dummyBuchung IsNot Nothing AndAlso TypeOf (_dummyBuchung) Is InterestedAmount Then
                    Try
                        Dim interestPosting = DirectCast(_dummyBuchung, InterestedAmount)
                        interestPosting.InterestType = previousData.InterestType
                        interestPosting.InterestRateValue = previousData.InterestRateValue
                        ' The values are written into the dummy posting first, because the editor
                        ' reads them from the posting it is given.
                        Me.UcEditInterestChange1.Initialize(_dummyDocument, interestPosting)
                        ' UcEditInterestChange1 wird in Me.chkVerzinsungWieInFA_CheckedChanged aktiviert
                    Catch ex As Exception
                        ' Fehler ignorieren, da wir noch im Initialisierungsprozess sind
                    End Try
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Erstellt eine gefilterte Liste der erlaubten Buchungstypen basierend auf dem Dokumenttyp
    ''' </summary>
    Private Sub CreateFilteredPostingTypes()
        ' Kopiere die Struktur der Enum-Werte
        _allowedPostingTypes = PostingEnums.PostingTypes.Clone()
        ' Clone copies the schema of PostingTypes. The table starts empty before matching rows are
        ' imported.
        _allowedPostingTypes.Clear()

        For Each rowpostt As DataRow In PostingEnums.PostingTypes.Rows
            ' Column 0 holds the enum's integer value and column 2 the display text, as used for
            ' the combo box members.
            Dim val As PostingEnums.PostingTypeEnum = CInt(rowpostt(0))
            Select Case val
                ' Only these seven types are offered. Case Else drops every other row.
                Case PostingEnums.PostingTypeEnum.Forderungsänderung,
                    PostingEnums.PostingTypeEnum.Zahlung,
                    PostingEnums.PostingTypeEnum.unverzinslicheKosten,
                    PostingEnums.PostingTypeEnum.festgesetzteKosten,
                    PostingEnums.PostingTypeEnum.verzinsteKosten,
                    PostingEnums.PostingTypeEnum.Zinsänderung
                    _allowedPostingTypes.ImportRow(rowpostt)
                Case Else
            End Select
        Next rowpostt
    End Sub

    ''' <summary>
    ''' Initialisiert das Formular
    ''' </summary>
    Private Sub frmBatchBuchung_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' RadioButtons Event-Handler zuweisen
        AddHandler radAddBuchung.CheckedChanged, AddressOf BatchMode_CheckedChanged
        AddHandler radRemoveBuchung.CheckedChanged, AddressOf BatchMode_CheckedChanged
        AddHandler radFindBuchung.CheckedChanged, AddressOf BatchMode_CheckedChanged

        ' Tooltips für RadioButtons
        Me.ToolTip1.SetToolTip(Me.radRemoveBuchung,
            "VORSICHT: Löscht Buchungen unwiderruflich aus allen sichtbaren FAs!")
        Me.ToolTip1.SetToolTip(Me.radFindBuchung,
            "Sucht Buchungen und markiert die entsprechenden FAs - ohne Änderungen")

        ' Tooltips für Checkboxen zuweisen (zur Sicherheit)
        Me.ToolTip1.SetToolTip(Me.chkPrepareMasks,
            "Wenn aktiviert: Alle Markierungen werden VOR Beginn entfernt/gesetzt")
        ' Setze Hinzufügen als Standard-Aktion
        Me.radAddBuchung.Checked = True

        ' Initialisiere das Dropdown mit Buchungstypen
        With cboBuchungsTyp
            ' ValueMember is column 0 (enum integer) and DisplayMember is column 2 (text).
            .ValueMember = _allowedPostingTypes.Columns(0).ColumnName
            .DisplayMember = _allowedPostingTypes.Columns(2).ColumnName
            ' DataSource is assigned after ValueMember and DisplayMember, so the SelectedValue set
            ' next is compared against column 0.
            .DataSource = _allowedPostingTypes.DefaultView
            'set default posting type to Forderung
            Me.cboBuchungsTyp.SelectedValue = CInt(PostingEnums.PostingTypeEnum.Forderungsänderung)
        End With

        ' Setze Standardwerte und Sichtbarkeit
        Me.lblBetrag.Size = New System.Drawing.Size(100, 20)
        ' These sizes replace the designer's widths at runtime.
        Me.txtBetrag.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)

        ' Initialisiere die Verzinsung mit Standardwerten
        If _dummyDocument IsNot Nothing AndAlso _dummyBuchung IsNot Nothing Then
            ' Defaults come from the interest of the document head's Hauptforderung.
            ' UpdateUIBasedOnBuchungsTyp below still sets the editor's visibility per posting
            ' type.
            Try
                If TypeOf (_dummyBuchung) Is InterestedAmount Then
                    Dim interestPosting = DirectCast(_dummyBuchung, InterestedAmount)
                    interestPosting.LoadValue(_dummyDocument.Head.Hauptforderung)
                    Me.UcEditInterestChange1.Initialize(_dummyDocument, interestPosting)
                End If
            Catch ex As Exception
                ' Ignorieren, wenn keine Standardwerte geladen werden konnten
                Me.UcEditInterestChange1.Visible = False
            End Try
        Else
            Me.UcEditInterestChange1.Visible = False
        End If

        ' Aktualisiere die UI basierend auf dem ausgewählten Buchungstyp
        Me.UpdateUIBasedOnBuchungsTyp()

        ' Lade Initial-Data oder gespeicherte Daten
        If _initialData IsNot Nothing Then
            ' "Letzter Eintrag kopieren" - verwende die initialisierten Daten aus PostingData
            LoadData(_initialData)
        Else
            ' Kein initialData - lade letzten Lauf oder verwende Defaults

            ' Lade gespeicherte RadioButton-Zustände
            Select Case _lastBatchMode
                ' Checking a batch-mode radio runs BatchMode_CheckedChanged, which resets the
                ' marking radios and copies dtpDatum into DateTimePicker1. That is why the dates
                ' and the marking mode are restored only after this Select.
                Case BatchMode.Add : Me.radAddBuchung.Checked = True
                Case BatchMode.Remove : Me.radRemoveBuchung.Checked = True
                Case BatchMode.Search : Me.radFindBuchung.Checked = True
            End Select

            ' Lade letzte Daten
            Me.dtpDatum.Value = _lastDatum
            If _lastBatchMode <> BatchMode.Add Then
                ' In Add mode DateTimePicker1 is hidden, is not written and keeps the value
                ' copied from dtpDatum when the batch mode was set.
                Me.DateTimePicker1.Value = _lastDatumBis
            End If
            ' Zero or negative amounts are not restored, so the field stays empty.
            If _lastBetrag > 0D Then
                Me.txtBetrag.Text = _lastBetrag.ToString("N2")
            End If
            ' The upper amount is restored only when it is positive and differs from the lower
            ' one.
            If _lastBetragBis > 0D AndAlso _lastBetragBis <> _lastBetrag Then
                Me.TextBox1.Text = _lastBetragBis.ToString("N2")
            End If
            Me.txtBezeichnung.Text = _lastText
            ' Errors while restoring the saved type are ignored.
            Try
                Me.cboBuchungsTyp.SelectedValue = CInt(_lastPostingType)
            Catch
            End Try

            ' Lade gespeicherte Marking/Batch-Optionen
            Select Case _lastMarkingMode
                ' Restored after the batch mode, because the batch-mode handler overwrites the
                ' marking radios.
                Case MarkingMode.NoChange : Me.radMarksNoChange.Checked = True
                Case MarkingMode.Mark : Me.radMarksSetMarkWhenDone.Checked = True
                Case MarkingMode.Unmark : Me.radMarksRemoveMarkWhenDone.Checked = True
            End Select
            Me.chkPrepareMasks.Checked = _lastClearMarksBeforeStart
        End If
        Me.dtpDatum.Focus()
    End Sub
    ''' <summary>
    ''' Fenster mit OK akzeptieren
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If ValidateInput() Then
            ' Übernehme Werte in das Ergebnis
            With _postingData
                ' The dd.MM.yyyy format drops the time part of the picker value.
                .Datum = Format(Me.dtpDatum.Value, "dd.MM.yyyy")
                .PostingType = CInt(Me.cboBuchungsTyp.SelectedValue)
                ' Betrag und ggf. Text übernehmen
                If txtBetrag.Text.Trim.Length > 0 Then
                    Try
                        ' The filtered text is written back into the box. If CDec cannot convert
                        ' it, the amount becomes 0.
                        txtBetrag.Text = Toolbox.Tools.CharOnly(txtBetrag.Text, "0123456789.,-+")
                        .Amount = CDec(txtBetrag.Text)
                    Catch ex As Exception
                        .Amount = 0D
                    End Try
                Else
                    .Amount = 0D
                End If
                If RTrim(txtBezeichnung.Text) = "" Then
                    .Text = ""
                Else
                    .Text = txtBezeichnung.Text
                End If
                ' Verzinsungseinstellungen übernehmen
                If chkVerzinsungWieInFA.Checked Then
                    ' Wenn "Verzinsung wie Forderung" aktiviert ist, verwende default Werte
                    .InterestType = InterestValue.InterestModeEnum.None
                    ' WieHauptforderung with rate 0 means each statement uses the interest stored
                    ' in its own head.
                    .InterestRateValue = 0D
                ElseIf Me.UcEditInterestChange1.Visible AndAlso _dummyBuchung IsNot Nothing Then
                    ' Ansonsten die Daten aus UcEditInterestChange1 kopieren, falls sichtbar
                    Try
                        ' SaveData writes the editor values into the dummy posting, and they are
                        ' read back from there.
                        UcEditInterestChange1.SaveData(_dummyBuchung)
                        ' Zinseinstellungen von der Dummy-Buchung übernehmen
                        If TypeOf (_dummyBuchung) Is InterestedAmount Then
                            Dim interestPosting = DirectCast(_dummyBuchung, InterestedAmount)
                            .InterestType = interestPosting.InterestType
                            .InterestRateValue = interestPosting.InterestRateValue
                        End If
                    Catch ex As Exception
                        ' Fehler bei der Übernahme der Verzinsungseinstellungen
                        .InterestType = InterestValue.InterestModeEnum.None
                        .InterestRateValue = 0D
                    End Try
                Else
                    ' Fallback auf Standard
                    .InterestType = InterestValue.InterestModeEnum.None
                    .InterestRateValue = 0D
                End If

                ' Batch-Modus speichern
                If Me.radAddBuchung.Checked Then
                    .BatchMode = BatchMode.Add
                ElseIf Me.radRemoveBuchung.Checked Then
                    .BatchMode = BatchMode.Remove
                ElseIf Me.radFindBuchung.Checked Then
                    .BatchMode = BatchMode.Search
                Else
                    .BatchMode = BatchMode.Add ' Fallback
                End If
                ' Markierungs-Modus speichern
                If Me.radMarksSetMarkWhenDone.Checked Then
                    .MarkingMode = MarkingMode.Mark
                ElseIf Me.radMarksRemoveMarkWhenDone.Checked Then
                    .MarkingMode = MarkingMode.Unmark
                Else
                    .MarkingMode = MarkingMode.NoChange
                End If
                ' Vorbereitung: Markierungen löschen
                .ClearMarksBeforeStart = Me.chkPrepareMasks.Enabled AndAlso Me.chkPrepareMasks.Checked
                ' Bis-Datum übernehmen
                If DateTimePicker1.Visible Then
                    ' DateTimePicker1 is visible only in Remove and Search mode. In Add mode
                    ' DatumBis equals Datum, a single-day range.
                    .DatumBis = Format(Me.DateTimePicker1.Value, "dd.MM.yyyy")
                Else
                    .DatumBis = .Datum ' Fallback: Gleich wie Von-Datum
                End If

                ' Bis-Betrag übernehmen (OPTIONAL)
                If TextBox1.Visible AndAlso TextBox1.Text.Trim.Length > 0 Then
                    Try
                        TextBox1.Text = Toolbox.Tools.CharOnly(TextBox1.Text, "0123456789.,-+")
                        .BetragBis = CDec(TextBox1.Text)
                    Catch ex As Exception
                        ' A Bis amount that cannot be converted falls back to the Von amount, e.g.
                        ' Von 100,00 gives Bis 100,00.
                        .BetragBis = .Amount ' Fallback: Wie Von-Betrag
                    End Try
                Else
                    .BetragBis = .Amount ' Fallback: Wie Von-Betrag
                End If
            End With

            ' Speichere für nächsten Form-Aufruf
            _lastDatum = _postingData.Datum
            _lastDatumBis = _postingData.DatumBis
            _lastBetrag = _postingData.Amount
            _lastBetragBis = _postingData.BetragBis
            _lastText = _postingData.Text
            _lastPostingType = _postingData.PostingType
            _lastBatchMode = _postingData.BatchMode
            _lastMarkingMode = _postingData.MarkingMode
            _lastClearMarksBeforeStart = _postingData.ClearMarksBeforeStart

            ' DialogResult is set before Close so the caller sees OK.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fenster mit Cancel abbrechen
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validiert die Eingabe
    ''' </summary>
    Private Function ValidateInput() As Boolean
        ' Prüfe, ob ein Buchungstyp ausgewählt wurde
        If Me.cboBuchungsTyp.SelectedValue Is Nothing Then
            MsgBox("Sie müssen einen Buchungstyp auswählen!",
                  vbExclamation, "Eingabe fehlt")
            Me.cboBuchungsTyp.Focus()
            Return False
        End If

        ' Hole den ausgewählten Buchungstyp als PostingTypeEnum
        Dim ausgewaehlterTyp As PostingEnums.PostingTypeEnum = CInt(Me.cboBuchungsTyp.SelectedValue)

        ' Prüfe, ob ein Betrag eingegeben wurde, außer bei "Zinsänderung"
        Select Case ausgewaehlterTyp
            Case PostingEnums.PostingTypeEnum.Forderungsänderung,
                PostingEnums.PostingTypeEnum.unverzinslicheKosten,
                PostingEnums.PostingTypeEnum.Zahlung,
                PostingEnums.PostingTypeEnum.festgesetzteKosten,
                PostingEnums.PostingTypeEnum.verzinsteKosten

                ' Remove and Search accept an empty amount (no amount filter). Only zero versus
                ' non-zero matters here; the stored amount is parsed again in btnOK_Click.
                If (Me.txtBetrag.Text.Trim = "" AndAlso Me.radAddBuchung.Checked) OrElse
                (Me.txtBetrag.Text.Trim <> "" AndAlso Val(Me.txtBetrag.Text.Replace(",", ".")) = 0) Then
                    MsgBox("Eine Forderung oder Zahlung muss einen Betrag haben!",
                        vbCritical, "Betrag fehlt")
                    Me.txtBetrag.Focus()
                    Return False
                End If
        End Select

        ' Prüfe, ob das Datum in der Zukunft liegt
        If Me.dtpDatum.Value > Today Then
            ' A future date is allowed once confirmed. Answering No returns to the date field.
            If MsgBox("Das eingegebene Datum liegt in der Zukunft! Fortfahren?",
                      vbQuestion + vbYesNo, "Datum in Zukunft") = vbNo Then
                Me.dtpDatum.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Wird ausgelöst, wenn der Buchungstyp geändert wird
    ''' </summary>
    Private Sub cboBuchungsTyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBuchungsTyp.SelectedIndexChanged
        ' Buchungstyp hat sich geändert, aktualisiere UI-Elemente
        UpdateUIBasedOnBuchungsTyp()
    End Sub

    ''' <summary>
    ''' Aktualisiert die UI basierend auf dem gewählten Buchungstyp
    ''' </summary>
    Private Sub UpdateUIBasedOnBuchungsTyp()
        If Me.cboBuchungsTyp.SelectedValue Is Nothing Then Exit Sub

        ' Hole den ausgewählten Buchungstyp als PostingTypeEnum
        Dim ausgewaehlterTyp As PostingEnums.PostingTypeEnum = CInt(Me.cboBuchungsTyp.SelectedValue)

        ' Aktualisiere die Sichtbarkeit des Betragsfeldes basierend auf dem Buchungstyp
        ' Nur bei "Zinsänderung" soll der Betrag ausgeblendet werden
        If ausgewaehlterTyp = PostingEnums.PostingTypeEnum.Zinsänderung Then
            Me.txtBetrag.Visible = False
            Me.txtBetrag.Enabled = False
            Me.lblBetrag.Visible = False
        Else
            Me.txtBetrag.Visible = True
            Me.txtBetrag.Enabled = True
            Me.lblBetrag.Visible = True
        End If

        ' Für bestimmte Buchungstypen die Verzinsungseinstellungen ein-/ausblenden
        Select Case ausgewaehlterTyp
            Case PostingEnums.PostingTypeEnum.Forderungsänderung,
                PostingEnums.PostingTypeEnum.festgesetzteKosten,
                PostingEnums.PostingTypeEnum.verzinsteKosten
                Me.chkVerzinsungWieInFA.Visible = True
                Me.chkVerzinsungWieInFA.Enabled = True
                ' Selecting one of these types always re-checks the box, so a custom interest
                ' choice made earlier is discarded.
                Me.chkVerzinsungWieInFA.Checked = True
                Me.UcEditInterestChange1.Visible = True
                Me.UcEditInterestChange1.Enabled = False
                ' Aktualisiere den Titel der Verzinsungskontrolle basierend auf dem Buchungstyp
                UpdateInterestControlTitle(ausgewaehlterTyp)
            Case PostingEnums.PostingTypeEnum.Zinsänderung
                ' Bei "Zinsänderung": Kontrolle aktivieren, Checkbox verstecken
                Me.chkVerzinsungWieInFA.Visible = False
                ' Unchecking fires chkVerzinsungWieInFA_CheckedChanged, which enables the editor.
                Me.chkVerzinsungWieInFA.Checked = False
                Me.UcEditInterestChange1.Visible = True
                Me.UcEditInterestChange1.Enabled = True
                Me.UcEditInterestChange1.Title = "&Verzinsung (für alle Hauptforderungen)"
            Case Else
                Me.chkVerzinsungWieInFA.Visible = False
                Me.UcEditInterestChange1.Visible = False
        End Select

        ' Dummy-Buchung aktualisieren, falls möglich
        If _dummyDocument IsNot Nothing AndAlso _dummyBuchung IsNot Nothing Then
            Try
                ' Buchungstyp in der Dummy-Buchung aktualisieren
                If TypeOf (_dummyBuchung) Is InterestedAmount Then
                    Dim interestPosting = DirectCast(_dummyBuchung, InterestedAmount)
                    ' The type is set on the dummy posting before LoadValue so the editor shows
                    ' interest for that type.
                    _dummyBuchung.PostingType = ausgewaehlterTyp

                    ' Für Zinsänderung: Wie Forderungsaufstellung verwenden
                    Select Case ausgewaehlterTyp
                        ' Forderung and Zinsaenderung take the Hauptforderung interest, the cost
                        ' types take festgesetzteKosten. Other types keep the posting's previous
                        ' values.
                        Case PostingEnums.PostingTypeEnum.Forderungsänderung,
                             PostingEnums.PostingTypeEnum.Zinsänderung
                            interestPosting.LoadValue(_dummyDocument.Head.Hauptforderung)
                        Case PostingEnums.PostingTypeEnum.festgesetzteKosten,
                             PostingEnums.PostingTypeEnum.verzinsteKosten
                            interestPosting.LoadValue(_dummyDocument.Head.festgesetzteKosten)
                    End Select
                    Me.UcEditInterestChange1.Initialize(_dummyDocument, interestPosting)
                End If
            Catch ex As Exception
                ' Ignorieren, wenn keine Standardwerte geändert werden konnten
            End Try
        End If

        ' Info-Label aktualisieren
        UpdateInfoLabel(ausgewaehlterTyp)
    End Sub

    ''' <summary>
    ''' Aktualisiert den Titel der Verzinsungskontrolle basierend auf dem Buchungstyp
    ''' </summary>
    Private Sub UpdateInterestControlTitle(typ As PostingEnums.PostingTypeEnum)
        Select Case typ
            Case PostingEnums.PostingTypeEnum.Forderungsänderung
                Me.UcEditInterestChange1.Title = "&Verzinsung Hauptforderung"
            Case PostingEnums.PostingTypeEnum.festgesetzteKosten,
                 PostingEnums.PostingTypeEnum.verzinsteKosten
                Me.UcEditInterestChange1.Title = "&Verzinsung Kosten"
            Case Else
                Me.UcEditInterestChange1.Title = "&Verzinsung"
        End Select
    End Sub
    ''' <summary>
    ''' Aktualisiert das Info-Label basierend auf dem Buchungstyp
    ''' </summary>
    Private Sub UpdateInfoLabel(typ As PostingEnums.PostingTypeEnum)
        Select Case typ
            Case PostingEnums.PostingTypeEnum.Zahlung
                Me.lblInfo.Text = "Verrechnung nach §367 BGB (Kosten → Zinsen → Hauptforderung)"
            Case PostingEnums.PostingTypeEnum.Zahlung
                Me.lblInfo.Text = "Zahlung wird direkt auf die Hauptforderung verrechnet"
            Case PostingEnums.PostingTypeEnum.Forderungsänderung
                Me.lblInfo.Text = "Buchung wird hinzugefügt"
            Case PostingEnums.PostingTypeEnum.festgesetzteKosten,
                 PostingEnums.PostingTypeEnum.verzinsteKosten
                Me.lblInfo.Text = "Buchung wird hinzugefügt"
            Case PostingEnums.PostingTypeEnum.unverzinslicheKosten
                Me.lblInfo.Text = "Buchung wird hinzugefügt (unverzinslich)"
            Case PostingEnums.PostingTypeEnum.Zinsänderung
                Me.lblInfo.Text = "Zinsänderung wird auf ALLE Hauptforderungen angewendet"
            Case Else
                Me.lblInfo.Text = "Buchung wird ohne Referenzen/Bezüge hinzugefügt"
        End Select
    End Sub
    ''' <summary>
    ''' Verzinsung wie in Forderungsaufstellung
    ''' </summary>
    Private Sub chkVerzinsungWieInFA_CheckedChanged(sender As Object, e As EventArgs) Handles chkVerzinsungWieInFA.CheckedChanged
        ' Aktivieren/Deaktivieren der Verzinsungskontrolle
        ' Diese Funktion wird auch aufgerufen, wenn chkVerzinsungWieInFA.Checked programmiert geändert wird
        ' (z.B. im loadData-Methode oder UpdateUIBasedOnBuchungsTyp)
        If Me.chkVerzinsungWieInFA.Checked Then
            Me.UcEditInterestChange1.Enabled = False
        Else
            Me.UcEditInterestChange1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reagiert auf Tastatureingaben im Formular
    ''' </summary>
    Private Sub frmBatchBuchung_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown, dtpDatum.KeyDown, txtBezeichnung.KeyDown, txtBetrag.KeyDown, cboBuchungsTyp.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Prüfen, ob es eine mehrzeilige Textbox ist
                Dim isMultilineTextBox As Boolean = False
                ' None of the hooked text boxes is multiline in the designer, so Enter always
                ' calls btnOK_Click here.
                If TypeOf (sender) Is TextBox Then
                    isMultilineTextBox = DirectCast(sender, TextBox).Multiline
                End If

                ' ENTER nicht verarbeiten, wenn die Textbox mehrzeilig ist
                If Not isMultilineTextBox Then
                    btnOK_Click(sender, e)
                End If
            Case Keys.Escape
                btnCancel_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Reagiert auf Tastatureingaben für das Betragsfeld
    ''' </summary>
    Private Sub txtBetrag_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBetrag.KeyDown
        ' Letters, minus, the main-keyboard period and Ctrl+V are suppressed. Only digits, the
        ' numpad decimal key and the comma can be typed.
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Escape
            Case Keys.Tab, Keys.Left, Keys.Right
            Case Keys.Back, Keys.Delete
            Case Keys.NumPad0 To Keys.NumPad9, Keys.D0 To Keys.D9  ' Ziffern-Tasten
            Case Keys.Decimal

            Case Keys.Oemcomma                ' Komma

            Case Else
                ' SuppressKeyPress also stops the KeyPress event, so the character never reaches
                ' the box.
                e.SuppressKeyPress = True
        End Select
    End Sub

    ''' <summary>
    ''' Setzt das Datum auf heute
    ''' </summary>
    Private Sub picHeute_Click(sender As Object, e As EventArgs) Handles picHeute.Click
        Me.dtpDatum.Value = Today
    End Sub

    ''' <summary>
    ''' Startet den Verarbeitungslauf - deaktiviert die Buttons
    ''' </summary>
    Public Sub StartProcessing(totalCount As Integer)
        ' Button-System während Verarbeitung deaktivieren
        GroupBox1.Enabled = False
        ' Cancel is disabled too, so the dialog cannot be closed through its buttons during a run.
        btnOK.Enabled = False
        btnCancel.Enabled = False

        ' Formular aktualisieren
        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Handler für BatchMode RadioButtons - passt alle UI-Elemente an
    ''' </summary>
    Private Sub BatchMode_CheckedChanged(sender As Object, e As EventArgs)
        ' Fires for both the button that was unchecked and the one that was checked. The branch
        ' for the current selection can therefore run twice; each branch only assigns state.
        If radAddBuchung.Checked Then
            ' NEUE BUCHUNG HINZUFÜGEN
            Me.GroupBox1.Text = "Buchung auf alle sichtbaren/markierten Forderungsaufstellungen anwenden"
            Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
            Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText

            Label2.Text = "Datum:"
            Label3.Text = "Buchungstyp:"
            Label5.Text = "Bezeichnung:"
            lblBetrag.Text = "Betrag:"

            DateTimePicker1.Visible = False
            lblBis.Visible = False
            TextBox1.Visible = False
            Label4.Visible = False

            lblInfo.Text = "Buchung wird zu allen sichtbaren Forderungsaufstellungen hinzugefügt."
            lblInfo.ForeColor = System.Drawing.Color.Blue
            lblInfo.Font = New Font(lblInfo.Font, FontStyle.Regular)

            ' This also rewrites lblInfo through UpdateInfoLabel, which replaces the text set
            ' above whenever a posting type is selected.
            UpdateUIBasedOnBuchungsTyp()

            ' Setze Defaults
            Me.radMarksNoChange.Checked = True

        ElseIf radRemoveBuchung.Checked Then
            ' BUCHUNG ENTFERNEN (Löschen)
            GroupBox1.Text = "⚠ ACHTUNG: Buchungen werden GELÖSCHT! (Filter-Kriterien)"
            GroupBox1.BackColor = System.Drawing.Color.LightYellow
            GroupBox1.ForeColor = System.Drawing.Color.DarkRed

            Label2.Text = "Datum (von):"
            Label3.Text = "Buchungstyp (Pflicht):"
            Label5.Text = "Text enthält (optional):"
            lblBetrag.Text = "Betrag (von, optional):"

            DateTimePicker1.Visible = True
            lblBis.Visible = True
            TextBox1.Visible = True
            Label4.Visible = True
            ' The Bis date starts equal to the Von date, giving a one-day range until it is
            ' changed.
            DateTimePicker1.Value = dtpDatum.Value
            lblInfo.Text =
                    "⚠ Es wird MAXIMAL 1 Buchung pro FA gelöscht!" & vbCrLf &
                    "Leere Felder (Text/Betrag) werden ignoriert. Range: Datum von/bis, Betrag von/bis."
            lblInfo.ForeColor = System.Drawing.Color.DarkRed
            lblInfo.Font = New Font(lblInfo.Font, FontStyle.Bold)

            chkVerzinsungWieInFA.Visible = False
            UcEditInterestChange1.Visible = False

            ' Setze Defaults
            Me.radMarksNoChange.Checked = True

        ElseIf radFindBuchung.Checked Then
            ' BUCHUNG FINDEN (Suchen, keine Änderungen)
            GroupBox1.Text = "Buchungen finden und FAs markieren (keine Änderungen)"
            GroupBox1.BackColor = System.Drawing.Color.LightCyan
            GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText

            Label2.Text = "Datum (von):"
            Label3.Text = "Buchungstyp (Pflicht):"
            Label5.Text = "Text enthält (optional):"
            lblBetrag.Text = "Betrag (von, optional):"

            DateTimePicker1.Visible = True
            lblBis.Visible = True
            TextBox1.Visible = True
            Label4.Visible = True
            DateTimePicker1.Value = dtpDatum.Value

            lblInfo.Text = "FAs mit passenden Buchungen werden NUR markiert - keine Änderungen an Dokumenten."
            lblInfo.ForeColor = System.Drawing.Color.Blue
            lblInfo.Font = New Font(lblInfo.Font, FontStyle.Regular)

            chkVerzinsungWieInFA.Visible = False
            UcEditInterestChange1.Visible = False

            ' Setze Defaults
            Me.radMarksSetMarkWhenDone.Checked = True

        End If

    End Sub

    ''' <summary>
    ''' Handler für MarkingMode RadioButtons - passt Vorbereitungs-Checkbox an
    ''' </summary>
    Private Sub MarkingMode_CheckedChanged(sender As Object, e As EventArgs) Handles radMarksRemoveMarkWhenDone.CheckedChanged, radMarksSetMarkWhenDone.CheckedChanged, radMarksNoChange.CheckedChanged
        If radMarksNoChange.Checked Then
            ' Keine Markierung danach → keine Vorbereitung nötig
            chkPrepareMasks.Enabled = False
            chkPrepareMasks.Checked = False
            ' NoChange also clears the check, so no preparation step is passed on.
            chkPrepareMasks.Text = "Vor Beginn alle Markierungen der Sichtbaren entfernen"
        ElseIf radMarksSetMarkWhenDone.Checked Then
            ' Markierung setzen nach erfolgreichem Hinzufügen → Vorbereitung: Alles entfernen
            chkPrepareMasks.Enabled = True
            chkPrepareMasks.Text = "Vor Beginn alle Markierungen der Sichtbaren entfernen"
        ElseIf radMarksRemoveMarkWhenDone.Checked Then
            ' Markierung entfernen nach erfolgreichem Hinzufügen → Vorbereitung: Alles setzen
            chkPrepareMasks.Enabled = True
            ' For Unmark, the preparation step sets marks instead of removing them, so the text
            ' changes with the mode.
            chkPrepareMasks.Text = "Vor Beginn alle Markierungen der Sichtbaren setzen"
        End If
    End Sub

End Class
