Imports System.Globalization
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.FA367.DocServer.PostingEnums

''' <summary>
''' Collects one RegularPostingData for a batch run over all visible or marked statements. The run
''' itself happens outside this form. PostingData is filled only when OK passes validation.
''' </summary>
Public Class frmBatchRegularPosting
    ' Properties to expose the posting data
    Public ReadOnly Property PostingData As RegularPostingData
        Get
            Return _postingData
        End Get
    End Property

    ' BatchHandler callback (für sofortige Ausführung)
    Private _batchExecutionCallback As Action(Of PostingData, Action(Of Integer, Integer, String)) = Nothing

    Public Sub SetBatchExecutionCallback(callback As Action(Of PostingData, Action(Of Integer, Integer, String)))
        _batchExecutionCallback = callback
    End Sub

    ' Form-level variables to simplify data flow
    Private _postingData As RegularPostingData
    Private _allowedPostingTypes As New DataTable
    ''' <summary>
    ''' These exist only to give UcEditInterestChange1 a document and a posting to edit. They are
    ''' never part of the result.
    ''' </summary>
    Private _dummySession As DocServer.Session
    Private _dummyDocument As DocServer.Document
    Private _dummyBuchung As DocServer.RegularPosting

    ' Datum + Wert für nächste Buchung einer neuen Serie merken
    Private Shared _lastDatum As Date = Today
    Private Shared _lastDatumBis As Date = Today
    Private Shared _lastBetrag As Decimal = 0D
    Private Shared _lastBetragBis As Decimal = 0
    Private Shared _lastText As String = ""
    Private Shared _lastPostingType As PostingTypeEnum = PostingTypeEnum.Forderungsänderung
    Private Shared _lastBatchMode As BatchMode = BatchMode.Add
    Private Shared _lastMarkingMode As MarkingMode = MarkingMode.NoChange
    Private Shared _lastClearMarksBeforeStart As Boolean = False

    ' Einstellungen der regelmäßigen Ausführung
    Private Shared _lastActive As Boolean = True
    Private Shared _lastLastExecutionDate As Date? = Nothing
    Private Shared _lastCycle As DateInterval = DateInterval.Month
    Private Shared _lastCycleUnits As Integer = 1

    ' Template data for regular series
    Private _initialData As RegularPostingData = Nothing

    ''' <summary>
    ''' Constructor for starting as a series - accepts template data
    ''' </summary>
    Public Sub New(Optional ByVal initialData As RegularPostingData = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Store template data for later use
        _initialData = initialData

        ' Create filtered posting types
        CreateFilteredPostingTypes()

        ' Initialize dummy DocServer objects for UcEditInterestChange
        Try
            ' If the session or document cannot be created, all three fields stay Nothing. Every
            ' later use checks for Nothing, and the interest editor stays hidden or empty.
            _dummySession = Server.NewSession(False)
            _dummyDocument = _dummySession.NewActiveDocument()
            _dummyBuchung = PostingFactory.CreateEmptyRegularPosting(_dummyDocument)
        Catch ex As Exception
            _dummySession = Nothing
            _dummyDocument = Nothing
            _dummyBuchung = Nothing
        End Try

        ' Create and initialize posting data
        _postingData = New RegularPostingData
        ' Load overwrites this with the template date or the last run's date.
        dtpDatum.Value = Today
    End Sub

    Public Sub LoadData(previousData As RegularPostingData)
        ' Nothing leaves every control at its current value.
        If previousData Is Nothing Then
            Return
        End If

        ' Load data into UI controls
        dtpDatum.Value = previousData.Datum
        ' Must run before the interest block below: changing the type fires SelectedIndexChanged,
        ' and UpdateUIBasedOnBuchungsTyp then rechecks chkVerzinsungWieInFA and reloads the
        ' template interest, which would overwrite values set earlier.
        cboBuchungsTyp.SelectedValue = CInt(previousData.PostingType)

        ' Set values and selections
        If previousData.Amount <> 0 Then
            ' A zero amount leaves the field blank rather than showing 0,00.
            txtBetrag.Text = previousData.Amount.ToString("N2")
        End If
        txtBezeichnung.Text = previousData.Text

        ' Verwende PostingData statt Buchung für Verzinsung
        If previousData.InterestType = InterestValue.InterestModeEnum.None Then
            chkVerzinsungWieInFA.Checked = True
        Else
            chkVerzinsungWieInFA.Checked = False
            ' Für UcEditInterestChange benötigen wir weiterhin die temporäre Buchung
            If _dummyBuchung IsNot Nothing AndAlso TypeOf _dummyBuchung Is InterestedAmount Then
                Try
                    With DirectCast(_dummyBuchung, DocServer.InterestedAmount)
                        .InterestType = previousData.InterestType
                        .InterestRateValue = previousData.InterestRateValue
                        UcEditInterestChange1.Initialize(_dummyDocument, DirectCast(_dummyBuchung, DocServer.InterestedAmount))
                    End With
                Catch ex As Exception
                    ' Fehlertoleranz: UcEditInterestChange bleibt leer
                End Try
            End If
        End If

        ' Set regular posting controls
        chkActive.Checked = previousData.Active
        ' Same 0 to 100 range as in Load. A CycleUnits value outside it throws
        ' ArgumentOutOfRangeException.
        numTimePeriod.Value = previousData.CycleUnits
        cboTimeScale.SelectedValue = CInt(previousData.Cycle)
        If previousData.LastExecutionDate.HasValue Then
            dtpLastExecution.Checked = True
            dtpLastExecution.Value = CType(previousData.LastExecutionDate.Value, Date)
        Else
            dtpLastExecution.Checked = False
        End If
    End Sub

    ''' Filtert die Buchungstypen auf die für Serienbuchungen erlaubten Typen.
    '''  _allowedPostingTypes - Alle erlaubten Buchungstypen
    Private Sub CreateFilteredPostingTypes()
        ' Clone copies only the columns. Rows are then imported one by one for the allowed types,
        ' so the column layout matches PostingTypes.
        _allowedPostingTypes = PostingEnums.PostingTypes.Clone
        _allowedPostingTypes.Clear()

        ' Filter posting types
        For Each typRow As DataRow In PostingEnums.PostingTypes.Rows
            ' Column 0 holds the type ID and column 2 holds the display text. The combo binding
            ' relies on these positions.
            Dim typ = CType(typRow.Item(0), PostingEnums.PostingTypeEnum)

            Select Case typ
                ' Zinsaenderung is allowed but carries no amount. ValidateInput leaves it out of
                ' the amount check, and UpdateUIBasedOnBuchungsTyp hides txtBetrag for it.
                Case PostingEnums.PostingTypeEnum.Forderungsänderung,
                     PostingEnums.PostingTypeEnum.Zahlung,
                     PostingEnums.PostingTypeEnum.festgesetzteKosten,
                     PostingEnums.PostingTypeEnum.verzinsteKosten,
                     PostingEnums.PostingTypeEnum.unverzinslicheKosten,
                     PostingEnums.PostingTypeEnum.Zinsänderung
                    _allowedPostingTypes.ImportRow(typRow)
            End Select
        Next
    End Sub

    Private Sub frmBatchRegularPosting_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Add event handlers for BatchMode radio buttons
        AddHandler radAddBuchung.CheckedChanged, AddressOf BatchMode_CheckedChanged
        AddHandler radRemoveBuchung.CheckedChanged, AddressOf BatchMode_CheckedChanged
        AddHandler radFindBuchung.CheckedChanged, AddressOf BatchMode_CheckedChanged

        ' Add tooltips for better user guidance
        ToolTip1.SetToolTip(radRemoveBuchung, "VORSICHT: Löscht Buchungen unwiderruflich aus allen sichtbaren FAs!")
        ToolTip1.SetToolTip(radFindBuchung, "Sucht Buchungen und markiert die entsprechenden FAs - ohne Änderungen")
        ToolTip1.SetToolTip(chkPrepareMasks, "Wenn aktiviert: Alle Markierungen werden VOR Beginn entfernt/gesetzt")

        ' Initialize default values
        radAddBuchung.Checked = True ' Default to Add mode

        ' Fill the posting types combobox with translated values
        With cboBuchungsTyp
            .ValueMember = _allowedPostingTypes.Columns(0).ColumnName ' The ID
            .DisplayMember = _allowedPostingTypes.Columns(2).ColumnName ' The German text value for display
            ' Assigning DataSource selects the first row and raises SelectedIndexChanged, which is
            ' the first full UpdateUIBasedOnBuchungsTyp run.
            .DataSource = _allowedPostingTypes.DefaultView
        End With
        ' Zuweisung mit real verfügbaren Typen
        cboBuchungsTyp.SelectedValue = CInt(PostingTypeEnum.Forderungsänderung)

        ' Füllung mit Datum Time Scale 
        Dim dt As New DataTable
        ' The Value column is typed DateInterval; SelectedValue is given the Integer value, which
        ' matches under Mono (it keeps an enum column's values as Integer) as well as under .NET.
        dt.Columns.Add("Value", GetType(DateInterval))
        dt.Columns.Add("Display", GetType(String))
        ' Hinzufügen der Einträge
        dt.Rows.Add(DateInterval.Day, "Tag(e)")
        dt.Rows.Add(DateInterval.WeekOfYear, "Woche(n)")
        dt.Rows.Add(DateInterval.Month, "Monat(e)")
        dt.Rows.Add(DateInterval.Year, "Jahr(e)")
        ' Füllung mit Daten
        With cboTimeScale
            .ValueMember = "Value"
            .DisplayMember = "Display"
            .DataSource = dt
            .SelectedValue = CInt(DateInterval.Month)
        End With

        ' Adjust sizes
        lblBetrag.Size = New Size(100, 20)
        txtBetrag.Size = New Size(100, 20)
        TextBox1.Size = New Size(100, 20)

        ' Verzinsung der Hauptforderung in die Vorlage-Buchung laden
        If _dummyDocument IsNot Nothing AndAlso _dummyBuchung IsNot Nothing Then
            Try
                If TypeOf _dummyBuchung Is InterestedAmount Then
                    With DirectCast(_dummyBuchung, InterestedAmount)
                        ' Seeds the template with the main claim interest from the dummy document
                        ' head.
                        .LoadValue(_dummyDocument.Head.Hauptforderung)
                        UcEditInterestChange1.Initialize(_dummyDocument, DirectCast(_dummyBuchung, DocServer.InterestedAmount))
                    End With
                End If
            Catch ex As Exception
                UcEditInterestChange1.Visible = False
            End Try
        Else
            UcEditInterestChange1.Visible = False
        End If

        ' Setup info
        UpdateUIBasedOnBuchungsTyp()

        ' Serien-Vorlage oder Werte der letzten Ausführung einsetzen
        If _initialData IsNot Nothing Then
            LoadData(_initialData)
        Else
            ' BATCH DATENÜBERNAHME
            ' Recall batch operation parameters from last execution

            ' BatchMode - Set radio button from stored Shared variable
            Select Case _lastBatchMode
                Case BatchMode.Add
                    radAddBuchung.Checked = True
                Case BatchMode.Remove
                    radRemoveBuchung.Checked = True
                Case BatchMode.Search
                    radFindBuchung.Checked = True
            End Select

            ' Datum und Betrag von letzter Verarbeitung
            dtpDatum.Value = _lastDatum
            DateTimePicker1.Value = _lastDatumBis

            ' Pre-fill amount field with last entered value to speed up data entry
            ' But only if it's not the default value (0) to avoid confusion
            If _lastBetrag > 0 Then
                txtBetrag.Text = _lastBetrag.ToString("N2")
            End If
            ' Shown only when it differs from the amount, because btnOK stores Amount as BetragBis
            ' whenever the "bis" field is empty.
            If _lastBetragBis > 0 AndAlso _lastBetragBis <> _lastBetrag Then
                TextBox1.Text = _lastBetragBis.ToString("N2")
            End If

            ' Bemerkung
            ' Pre-fill text field with last entered value to speed up data entry
            txtBezeichnung.Text = _lastText

            ' Buchungstyp control aufstellen
            Try
                cboBuchungsTyp.SelectedValue = CInt(_lastPostingType)
            Catch
                ' Type nicht in der Liste vorhanden (manuelle Änderung)
            End Try

            ' MarkingMode und ClearMarksBeforeStart aufstellen
            Select Case _lastMarkingMode
                Case MarkingMode.NoChange
                    radMarksNoChange.Checked = True
                Case MarkingMode.Mark
                    radMarksSetMarkWhenDone.Checked = True
                Case MarkingMode.Unmark
                    radMarksRemoveMarkWhenDone.Checked = True
            End Select

            ' ClearMarksBeforeStart
            chkPrepareMasks.Checked = _lastClearMarksBeforeStart

            ' End BATCH DATENÜBERNAHME

            ' Regelmäßige Ausführung
            chkActive.Checked = _lastActive
            ' NumericUpDown keeps its default range of 0 to 100 here. A stored value outside that
            ' range throws ArgumentOutOfRangeException, and this line is not inside the Try.
            numTimePeriod.Value = _lastCycleUnits
            Try
                cboTimeScale.SelectedValue = CInt(_lastCycle)
            Catch
                ' Type nicht in der Liste vorhanden - bleibt leer
            End Try
            If _lastLastExecutionDate.HasValue Then
                dtpLastExecution.Checked = True
                dtpLastExecution.Value = _lastLastExecutionDate.Value
            Else
                dtpLastExecution.Checked = False
            End If
        End If

        ' Set focus to the first control
        dtpDatum.Focus()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Validate input
        If Not ValidateInput() Then Return

        ' Werte aus den Steuerelementen übernehmen
        With _postingData
            ' Format yields day.month.year text, so any time of day held by the picker is not
            ' carried over.
            .Datum = Format(dtpDatum.Value, "dd.MM.yyyy")
            .PostingType = CInt(cboBuchungsTyp.SelectedValue)

            ' Set values and selections
            If txtBetrag.Text.Trim.Length > 0 Then
                Try
                    txtBetrag.Text = Toolbox.Tools.CharOnly(txtBetrag.Text, "0123456789.,-+")
                    ' The text is converted implicitly. A failed conversion lands in the Catch and
                    ' yields 0. The cleaned text is also written back into the visible field.
                    .Amount = txtBetrag.Text
                Catch ex As Exception
                    .Amount = 0
                End Try
            Else
                .Amount = 0
            End If
            ' Whitespace-only text is stored as an empty string.
            If RTrim(txtBezeichnung.Text) = "" Then
                .Text = ""
            Else
                .Text = txtBezeichnung.Text
            End If

            ' Verzinsung - nur wichtig für Add-Modus mit verzinslichen Buchungstypen
            ' Bei Remove/Find-Modus oder unverzinslichen Buchungen: immer vomFA (Kopfdaten)
            If chkVerzinsungWieInFA.Checked Then
                .InterestType = InterestValue.InterestModeEnum.None
                .InterestRateValue = 0
            Else
                ' Verzinsung aus den eingegebenen Werten
                If UcEditInterestChange1.Visible AndAlso _dummyBuchung IsNot Nothing Then
                    Try
                        ' Writes the control's values into the template posting, which is then
                        ' read back into _postingData.
                        UcEditInterestChange1.SaveData(_dummyBuchung)
                        If TypeOf _dummyBuchung Is InterestedAmount Then
                            Dim interested As InterestedAmount = DirectCast(_dummyBuchung, InterestedAmount)
                            .InterestType = interested.InterestType
                            .InterestRateValue = interested.InterestRateValue
                        End If
                    Catch ex As Exception
                        .InterestType = InterestValue.InterestModeEnum.None
                        .InterestRateValue = 0
                    End Try
                Else
                    .InterestType = InterestValue.InterestModeEnum.None
                    .InterestRateValue = 0
                End If
            End If

            ' Batch-specific properties
            If radAddBuchung.Checked Then
                .BatchMode = BatchMode.Add
            ElseIf radRemoveBuchung.Checked Then
                .BatchMode = BatchMode.Remove
            ElseIf radFindBuchung.Checked Then
                .BatchMode = BatchMode.Search
            Else
                .BatchMode = BatchMode.Add ' Default when no radio is checked
            End If

            If radMarksSetMarkWhenDone.Checked Then
                .MarkingMode = MarkingMode.Mark
            ElseIf radMarksRemoveMarkWhenDone.Checked Then
                .MarkingMode = MarkingMode.Unmark
            Else
                .MarkingMode = MarkingMode.NoChange
            End If

            ' A disabled checkbox counts as unchecked. NoChange mode disables it, so
            ' ClearMarksBeforeStart is always False in that mode.
            .ClearMarksBeforeStart = If(chkPrepareMasks.Enabled AndAlso chkPrepareMasks.Checked, True, False)

            ' Datum Bis wenn sichtbar, sonst von
            If DateTimePicker1.Visible Then
                .DatumBis = Format(DateTimePicker1.Value, "dd.MM.yyyy")
            Else
                .DatumBis = .Datum
            End If
            ' Betrag Bis wenn sichtbar ( Betrag gibt es immer ), sonst von
            If TextBox1.Visible AndAlso TextBox1.Text.Trim.Length > 0 Then
                Try
                    TextBox1.Text = Toolbox.Tools.CharOnly(TextBox1.Text, "0123456789.,-+")
                    .BetragBis = TextBox1.Text
                Catch ex As Exception
                    .BetragBis = .Amount
                End Try
            Else
                .BetragBis = .Amount
            End If

            ' Activate
            .Active = chkActive.Checked
            ' TimeCycle Units
            .CycleUnits = numTimePeriod.Value
            ' TimeCycle Scale here
            .Cycle = CType(cboTimeScale.SelectedValue, DateInterval)
            ' Last execution date
            If dtpLastExecution.Checked Then
                .LastExecutionDate = dtpLastExecution.Value
            Else
                .LastExecutionDate = Nothing
            End If
        End With

        ' Daten für Folgeserie aufbewahren
        _lastDatum = _postingData.Datum
        _lastDatumBis = _postingData.DatumBis
        _lastBetrag = _postingData.Amount
        _lastBetragBis = _postingData.BetragBis
        _lastText = _postingData.Text
        _lastPostingType = _postingData.PostingType
        _lastBatchMode = _postingData.BatchMode
        _lastMarkingMode = _postingData.MarkingMode
        _lastClearMarksBeforeStart = _postingData.ClearMarksBeforeStart
        _lastActive = _postingData.Active
        _lastCycleUnits = _postingData.CycleUnits
        _lastCycle = _postingData.Cycle
        _lastLastExecutionDate = _postingData.LastExecutionDate

        ' Close the dialog with OK result
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Close the dialog with Cancel result
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function ValidateInput() As Boolean
        ' Check if a posting type is selected (PFLICHT)
        If cboBuchungsTyp.SelectedValue Is Nothing Then
            MsgBox("Sie müssen einen Buchungstyp auswählen!", MsgBoxStyle.Exclamation, "Eingabe fehlt")
            cboBuchungsTyp.Focus()
            Return False
        End If

        ' Betragspflicht prüfen (Forderung, Verrechnung, Zahlung, Kosten, Gebühren)
        Dim selectedPostingType = CType(cboBuchungsTyp.SelectedValue, PostingTypeEnum)
        Select Case selectedPostingType
            Case PostingTypeEnum.Forderungsänderung,
                 PostingTypeEnum.Zahlung,
                 PostingTypeEnum.festgesetzteKosten,
                 PostingTypeEnum.verzinsteKosten,
                 PostingTypeEnum.unverzinslicheKosten
                ' Only zero versus non-zero matters here. The leading "0" makes input such as ",5"
                ' convert to 0.5. Text that cannot be converted counts as a missing amount. An empty
                ' field is accepted outside Add mode. Zinsaenderung is exempt because its amount field is hidden.
                Dim betragText = txtBetrag.Text.Replace(",", ".")
                Dim betragWert As Decimal = 0D
                Dim betragUngueltig = Not Decimal.TryParse("0" + betragText, NumberStyles.Any, CultureInfo.CurrentCulture, betragWert) AndAlso
                    Not Decimal.TryParse(betragText, NumberStyles.Any, CultureInfo.CurrentCulture, betragWert)
                If (txtBetrag.Text.Trim = "" AndAlso radAddBuchung.Checked) OrElse (txtBetrag.Text.Trim <> "" AndAlso (betragUngueltig OrElse betragWert = 0)) Then
                    MsgBox("Eine Forderung oder Zahlung muss einen Betrag haben!", MsgBoxStyle.Critical, "Betrag fehlt")
                    txtBetrag.Focus()
                    Return False
                End If
        End Select

        ' Prüfen des Datumfeldes - Datum in die Zukunft (WARNUNG)
        If dtpDatum.Value > Today Then
            Dim answer = MsgBox("Das eingegebene Datum liegt in der Zukunft! Fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Datum in Zukunft")
            If answer = MsgBoxResult.No Then
                dtpDatum.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    Private Sub cboBuchungsTyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBuchungsTyp.SelectedIndexChanged
        ' Update UI based on selected posting type
        UpdateUIBasedOnBuchungsTyp()
    End Sub

    ''' <summary>
    ''' Runs on every type change and on every switch to Add mode. For interest-bearing types it
    ''' rechecks chkVerzinsungWieInFA, so a user's unchecked state is lost whenever the type
    ''' changes.
    ''' </summary>
    Private Sub UpdateUIBasedOnBuchungsTyp()
        If cboBuchungsTyp.SelectedValue Is Nothing Then Return

        Dim selectedType As PostingTypeEnum = CInt(cboBuchungsTyp.SelectedValue)

        ' Update Amount field based on posting type
        If selectedType = PostingTypeEnum.Zinsänderung Then
            txtBetrag.Visible = False
            txtBetrag.Enabled = False
            lblBetrag.Visible = False
        Else
            txtBetrag.Visible = True
            txtBetrag.Enabled = True
            lblBetrag.Visible = True
        End If

        ' Verzinsung je nach Buchungstyp
        Select Case selectedType
            ' Verzinsliche Buchungstypen: Forderung, festgesetzte Kosten, Kosten
            Case PostingTypeEnum.Forderungsänderung, PostingTypeEnum.festgesetzteKosten, PostingTypeEnum.verzinsteKosten
                chkVerzinsungWieInFA.Visible = True
                chkVerzinsungWieInFA.Enabled = True
                chkVerzinsungWieInFA.Checked = True
                UcEditInterestChange1.Visible = True
                ' Disabled while "Verzinsung wie in FA" is checked. The CheckedChanged handler
                ' enables it when the box is cleared.
                UcEditInterestChange1.Enabled = False
                ' Update title based on posting type
                UpdateInterestControlTitle(selectedType)
            Case PostingTypeEnum.Zinsänderung
                ' Zinsänderungen wirken auf alle Forderungsaufstellungen
                chkVerzinsungWieInFA.Visible = False
                ' Hidden and unchecked, so btnOK takes the interest from UcEditInterestChange1 and
                ' not from vomFA.
                chkVerzinsungWieInFA.Checked = False
                UcEditInterestChange1.Visible = True
                UcEditInterestChange1.Enabled = True
                UcEditInterestChange1.Title = "&Verzinsung (für alle Hauptforderungen)"
            Case Else
                ' Unverzinsliche Buchungstypen
                chkVerzinsungWieInFA.Visible = False
                UcEditInterestChange1.Visible = False
        End Select

        ' Verzinsung der Vorlage-Buchung passend zum Buchungstyp laden
        If _dummyDocument IsNot Nothing AndAlso _dummyBuchung IsNot Nothing Then
            Try
                If TypeOf _dummyBuchung Is InterestedAmount Then
                    With DirectCast(_dummyBuchung, InterestedAmount)
                        ' The type is set on the template before Initialize, so the control edits
                        ' a posting of the selected kind.
                        DirectCast(_dummyBuchung, Posting).PostingType = selectedType
                        Select Case selectedType
                            ' Forderung and Zinsaenderung take the head's main claim interest, and
                            ' the cost types take the cost interest. Any other type keeps whatever
                            ' the template held before.
                            Case PostingEnums.PostingTypeEnum.Forderungsänderung, PostingEnums.PostingTypeEnum.Zinsänderung
                                .LoadValue(_dummyDocument.Head.Hauptforderung)
                            Case PostingEnums.PostingTypeEnum.festgesetzteKosten, PostingEnums.PostingTypeEnum.verzinsteKosten
                                .LoadValue(_dummyDocument.Head.festgesetzteKosten)
                        End Select
                        UcEditInterestChange1.Initialize(_dummyDocument, DirectCast(_dummyBuchung, DocServer.InterestedAmount))
                    End With
                End If
            Catch ex As Exception
                ' Fehlertoleranz: UcEditInterestChange bleibt leer
            End Try
        End If

        ' Enhanced info text for all posting types
        UpdateInfoLabel(selectedType)
    End Sub

    Private Sub UpdateInterestControlTitle(typ As PostingTypeEnum)
        Select Case typ
            Case PostingEnums.PostingTypeEnum.Forderungsänderung
                UcEditInterestChange1.Title = "&Verzinsung Hauptforderung"

            Case PostingEnums.PostingTypeEnum.festgesetzteKosten,
                 PostingEnums.PostingTypeEnum.verzinsteKosten
                UcEditInterestChange1.Title = "&Verzinsung Kosten"

            Case Else
                UcEditInterestChange1.Title = "&Verzinsung"

        End Select
    End Sub

    Private Sub UpdateInfoLabel(typ As PostingTypeEnum)
        Select Case typ
            Case PostingTypeEnum.Zahlung
                lblInfo.Text = "Verrechnung nach §367 BGB (Kosten → Zinsen → Hauptforderung)"

            Case PostingTypeEnum.Zahlung
                lblInfo.Text = "Zahlung wird direkt auf die Hauptforderung verrechnet"

            Case PostingTypeEnum.Forderungsänderung
                lblInfo.Text = "Buchung wird hinzugefügt"

            Case PostingTypeEnum.festgesetzteKosten,
                 PostingTypeEnum.verzinsteKosten
                lblInfo.Text = "Buchung wird hinzugefügt"

            Case PostingTypeEnum.unverzinslicheKosten
                lblInfo.Text = "Buchung wird hinzugefügt (unverzinslich)"

            Case PostingTypeEnum.Zinsänderung
                lblInfo.Text = "Zinsänderung wird auf ALLE Hauptforderungen angewendet"

            Case Else
                lblInfo.Text = "Buchung wird ohne Referenzen/Bezüge hinzugefügt"
        End Select
    End Sub

    Private Sub chkVerzinsungWieInFA_CheckedChanged(sender As Object, e As EventArgs) Handles chkVerzinsungWieInFA.CheckedChanged
        ' Enable/disable UcEditInterestChange based on checkbox
        If chkVerzinsungWieInFA.Checked Then
            UcEditInterestChange1.Enabled = False
        Else
            UcEditInterestChange1.Enabled = True
        End If
    End Sub

    ' Set when the key-down of Enter reached this form, so a key-up left over from a message box is ignored
    Private _enterKeyDown As Boolean = False

    Private Sub frmBatchRegularPosting_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown, dtpDatum.KeyDown, cboBuchungsTyp.KeyDown, txtBetrag.KeyDown, txtBezeichnung.KeyDown
        If e.KeyCode = Keys.Enter Then _enterKeyDown = True
    End Sub

    Private Sub frmBatchRegularPosting_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp, dtpDatum.KeyUp, cboBuchungsTyp.KeyUp, txtBetrag.KeyUp, txtBezeichnung.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' Only an Enter whose key-down reached this form confirms the dialog
                If Not _enterKeyDown Then Return
                _enterKeyDown = False
                ' Check if the event source is a multiline TextBox
                If TypeOf sender Is TextBox AndAlso CType(sender, TextBox).Multiline Then
                    Return
                End If
                btnOK_Click(sender, e)
            Case Keys.Escape
                btnCancel_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Only allow digits, decimal separators and navigation keys
    ''' </summary>
    Private Sub txtBetrag_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBetrag.KeyDown
        ' Only KeyCode is checked, so modifiers such as Shift are ignored. Plus, minus, period,
        ' Home and End are suppressed, and pasted text is not filtered here.
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Escape
                ' Enter and Esc are allowed
            Case Keys.Tab, Keys.Left, Keys.Right
                ' Tab, Left and Right arrow keys allowed here
            Case Keys.Back, Keys.Delete
                ' Back and Delete allowed
            Case Keys.D0, Keys.D1, Keys.D2, Keys.D3, Keys.D4, Keys.D5, Keys.D6, Keys.D7, Keys.D8, Keys.D9
                ' Only numbers allowed.
            Case Keys.NumPad0, Keys.NumPad1, Keys.NumPad2, Keys.NumPad3, Keys.NumPad4, Keys.NumPad5, Keys.NumPad6, Keys.NumPad7, Keys.NumPad8, Keys.NumPad9
                ' Only numbers allowed.
            Case Keys.Decimal, Keys.Oemcomma ' Numpad decimal and german decimal separator
                ' Decimal separator allowed
            Case Else
                'Other Keystrokes Not Acceptable
                e.SuppressKeyPress = True
        End Select
        Exit Sub
    End Sub

    Private Sub picHeute_Click(sender As Object, e As EventArgs) Handles picHeute.Click
        ' Set the date to today
        dtpDatum.Value = Today
    End Sub

    ''' <summary>
    ''' Called at the beginning of batch processing to disable UI
    ''' </summary>
    Public Sub StartProcessing(totalCount As Integer)
        ' Disable UI during processing
        GroupBox1.Enabled = False
        btnOK.Enabled = False
        btnCancel.Enabled = False

        ' Processes pending messages so the disabled controls repaint before the caller's long
        ' work starts.
        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Fires twice per switch, once for the button losing the check and once for the one gaining
    ''' it. It only reads the current state, so both calls end in the same layout. Each switch
    ''' resets the marking choice, so restore marking after batch mode.
    ''' </summary>
    Private Sub BatchMode_CheckedChanged(sender As Object, e As EventArgs)
        If radAddBuchung.Checked Then
            ' Add mode: Hinzufügen von Buchungen zu allen sichtbaren Zeilen
            GroupBox1.Text = "Buchung auf alle sichtbaren/markierten Forderungsaufstellungen anwenden"
            GroupBox1.BackColor = Color.FromArgb(213, 253, 213) ' Hellgrüne Farbe
            GroupBox1.ForeColor = SystemColors.ControlText

            ' Labels: "Datum", "Buchungstyp", "Bezeichnung", "Betrag"
            Label2.Text = "Datum:"
            Label3.Text = "Buchungstyp:"
            Label5.Text = "Bezeichnung:"
            lblBetrag.Text = "Betrag:"

            ' DTP "bis", Label "bis" und TextBox "bis" verbergen
            DateTimePicker1.Visible = False
            lblBis.Visible = False
            TextBox1.Visible = False
            Label4.Visible = False

            ' Hinweistext Add-Modus
            lblInfo.Text = "Buchung wird zu allen sichtbaren Forderungsaufstellungen hinzugefügt."
            lblInfo.ForeColor = Color.Blue
            lblInfo.Font = New Font(lblInfo.Font, FontStyle.Regular)

            ' Steuerelemente aktualisieren entsprechend gewähltem Buchungstyp
            UpdateUIBasedOnBuchungsTyp()

            ' Markierungskontrolle anpassen
            radMarksNoChange.Checked = True

        ElseIf radRemoveBuchung.Checked Then
            ' Remove mode: Entfernen von Buchungen nach Suche (gleiche Kriterien wie bei Find)
            GroupBox1.Text = "⚠ ACHTUNG: Buchungen werden GELÖSCHT! (Filter-Kriterien)"
            GroupBox1.BackColor = Color.LightYellow
            GroupBox1.ForeColor = Color.DarkRed

            ' Labels: "Datum (von)", "Buchungstyp (Pflicht)", "Text enthält (optional)", "Betrag (von, optional)"
            Label2.Text = "Datum (von):"
            Label3.Text = "Buchungstyp (Pflicht):"
            Label5.Text = "Text enthält (optional):"
            lblBetrag.Text = "Betrag (von, optional):"

            ' DTP "bis" und Label "bis" SICHTBAR für Intervall
            DateTimePicker1.Visible = True
            lblBis.Visible = True
            TextBox1.Visible = True
            Label4.Visible = True

            ' DateTimePicker-Initialisierung für "bis"
            DateTimePicker1.Value = dtpDatum.Value

            ' Hinweistext NICHT ausblenden (User muss Kriterien sehen)
            lblInfo.Text = "⚠ Es wird MAXIMAL 1 Buchung pro FA gelöscht!" & vbCrLf &
                          "Leere Felder (Text/Betrag) werden ignoriert. Range: Datum von/bis, Betrag von/bis."
            lblInfo.ForeColor = Color.DarkRed
            lblInfo.Font = New Font(lblInfo.Font, FontStyle.Bold)

            ' Remove-Modus: Keine Verzinsung
            chkVerzinsungWieInFA.Visible = False
            UcEditInterestChange1.Visible = False

            ' Markierungskontrolle anpassen - Aber erlaube dem Benutzer zu überschreiben
            radMarksNoChange.Checked = True

        ElseIf radFindBuchung.Checked Then
            ' Find mode: Suchen von Buchungen und Markieren von FAs
            GroupBox1.Text = "Buchungen finden und FAs markieren (keine Änderungen)"
            GroupBox1.BackColor = Color.LightCyan
            GroupBox1.ForeColor = SystemColors.ControlText

            ' Labels: "Datum (von)", "Buchungstyp (Pflicht)", "Text enthält (optional)", "Betrag (von, optional)"
            Label2.Text = "Datum (von):"
            Label3.Text = "Buchungstyp (Pflicht):"
            Label5.Text = "Text enthält (optional):"
            lblBetrag.Text = "Betrag (von, optional):"

            ' DTP "bis" und Label "bis" SICHTBAR für Intervall
            DateTimePicker1.Visible = True
            lblBis.Visible = True
            TextBox1.Visible = True
            Label4.Visible = True

            ' DateTimePicker-Initialisierung für "bis"
            DateTimePicker1.Value = dtpDatum.Value

            ' Hinweistext aktualisieren
            lblInfo.Text = "FAs mit passenden Buchungen werden NUR markiert - keine Änderungen an Dokumenten."
            lblInfo.ForeColor = Color.Blue
            lblInfo.Font = New Font(lblInfo.Font, FontStyle.Regular)

            ' Find-Modus: Keine Verzinsung verfügbar (nur Suchen, keine Änderungen)
            chkVerzinsungWieInFA.Visible = False
            UcEditInterestChange1.Visible = False

            ' Markierungskontrolle anpassen - Find sollte für bessere Visualisierung markieren
            radMarksSetMarkWhenDone.Checked = True

        End If
    End Sub

    Private Sub MarkingMode_CheckedChanged(sender As Object, e As EventArgs) _
                                              Handles radMarksNoChange.CheckedChanged, radMarksSetMarkWhenDone.CheckedChanged, radMarksRemoveMarkWhenDone.CheckedChanged
        ' Basierend auf gewähltem MarkingMode - Vorbereitung zur Einstellung der Markings
        If radMarksNoChange.Checked Then
            ' Markierungen nicht ändern => keine Vorbereitung möglich
            chkPrepareMasks.Enabled = False
            chkPrepareMasks.Checked = False
            chkPrepareMasks.Text = "Vor Beginn alle Markierungen der Sichtbaren entfernen"
        ElseIf radMarksSetMarkWhenDone.Checked Then
            ' Gesetzte Markierung möglich => Danach Markierung setzen
            chkPrepareMasks.Enabled = True
            chkPrepareMasks.Text = "Vor Beginn alle Markierungen der Sichtbaren entfernen"
        ElseIf radMarksRemoveMarkWhenDone.Checked Then
            ' Gesetzte Markierungen möglich => Alle zu Beginn setzen
            chkPrepareMasks.Enabled = True
            ' Only the caption changes. The stored flag is the same ClearMarksBeforeStart boolean,
            ' and whether it clears or sets marks depends on MarkingMode. With Mark it clears
            ' them, with Unmark it sets them.
            chkPrepareMasks.Text = "Vor Beginn alle Markierungen der Sichtbaren setzen"
        End If
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
