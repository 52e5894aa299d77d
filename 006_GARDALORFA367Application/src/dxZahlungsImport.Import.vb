' Settings for a payment import are copied in both directions between this form's controls and the
' ImportPaymentDefinition held in _importDefinition. UpdateImportDefinition writes every control
' value into the definition and creates the definition first if none exists. LoadValues does the
' reverse: it fills the five column combo boxes from the definition's column dictionary, restores
' the CSV options, selects the stored column names and restores scores and filters. LoadValues
' calls Analyze three times: after the column lists are filled, after the CSV options are set, and
' at the end. Two nested helper types hold per-row import data and link a posting type to its
' input controls.
Imports System.IO
Imports GARDALOR.FA367.Toolbox
Imports DevExpress.Spreadsheet
Imports GARDALOR.FA367.DocServer

Partial Public Class dxZahlungsImport
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The numbers are explicit, so casts to and from Integer stay stable. None is 0, which is also
    ''' what an unassigned variable of this enum holds.
    ''' </summary>
    Public Enum BetragSignDetection
        None = 0
        NegativeMatch = 1
        PositiveMatch = 2
        ZeroMatch = 3
    End Enum

    ''' <summary>
    ''' Links one posting type to the combo box and text box that edit it. Both controls are
    ''' declared WithEvents, so assigning a different control to a field moves any Handles-bound
    ''' handlers from the old control to the new one.
    ''' </summary>
    Private Class VorzeichenComboText
        Public BuchungsTyp As DocServer.PostingEnums.PostingTypeEnum
        Public WithEvents comboBox As ComboBox
        Public WithEvents textBox As TextBox

        Public Sub New(buchungstyp As DocServer.PostingEnums.PostingTypeEnum, comboBox As ComboBox, textBox As TextBox)
            Me.BuchungsTyp = buchungstyp
            Me.comboBox = comboBox
            Me.textBox = textBox
        End Sub
    End Class

    ''' <summary>
    ''' Holds the state of one imported spreadsheet row: the Row itself, the JournalPosting built
    ''' for it, the raw date and posting-type text, the amount, and two flags. Only the constructor
    ''' sets the row, and no property exposes it.
    ''' </summary>
    Private Class ImportRecord
        Private _row As Row
        Private _strDatum As String

        Private _strBuchungsTyp As String
        ''' <summary>
        ''' The amount is kept both as Double? and as Decimal?. Both start as Nothing, and nothing
        ''' in this class keeps them in sync, so a caller that sets one must set the other as well
        ''' if both are read.
        ''' </summary>
        Private _dblBetrag As Double?
        Private _decBetrag As Decimal?
        Private _posting As DocServer.JournalPosting
        Private _DoImport As Boolean
        Private _StopImport As Boolean

        ''' <summary>
        ''' The posting is assigned through its property. Every other field keeps its default:
        ''' Nothing for the strings and the amounts, False for both flags.
        ''' </summary>
        Public Sub New(row As Row, posting As DocServer.JournalPosting)
            _row = row
            Me.posting = posting
        End Sub

        Public Property strDatum As String
            Get
                Return _strDatum
            End Get
            Set(value As String)
                _strDatum = value
            End Set
        End Property


        Public Property strBuchungsTyp As String
            Get
                Return _strBuchungsTyp
            End Get
            Set(value As String)
                _strBuchungsTyp = value
            End Set
        End Property

        Public Property dblBetrag As Double?
            Get
                Return _dblBetrag
            End Get
            Set(value As Double?)
                _dblBetrag = value
            End Set
        End Property

        Public Property decBetrag As Decimal?
            Get
                Return _decBetrag
            End Get
            Set(value As Decimal?)
                _decBetrag = value
            End Set
        End Property

        Public Property posting As JournalPosting
            Get
                Return _posting
            End Get
            Set(value As JournalPosting)
                _posting = value
            End Set
        End Property

        ''' <summary>
        ''' DoImport and StopImport are independent flags that both start as False. This class does
        ''' not stop both from being True at once.
        ''' </summary>
        Public Property DoImport As Boolean
            Get
                Return _DoImport
            End Get
            Set(value As Boolean)
                _DoImport = value
            End Set
        End Property

        Public Property StopImport As Boolean
            Get
                Return _StopImport
            End Get
            Set(value As Boolean)
                _StopImport = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Each CInt conversion of a numeric control rounds to the nearest integer, with ties going to
    ''' the even number. For example, 2.5 is stored as 2 and 3.5 as 4. Calling this method again
    ''' overwrites every field of an existing definition; it never merges values.
    ''' </summary>
    Private Sub UpdateImportDefinition()

        If _importDefinition Is Nothing Then
            _importDefinition = New ImportPaymentDefinition()
        End If

        With _importDefinition

            .Name = txtName.Text

            .FileSpec = txtFileSpec.Text
            .ExportDirectory = txtExportFolder.Text
            .CsvStartLine = CInt(numUeberschriften.Value)
            .CsvSortedDescending = chkDescending.Checked
            .CsvUseQuotes = chkUseQuotes.Checked
            ' Column choices are stored by their visible text, not by index. LoadValues later
            ' finds each one again with Items.IndexOf, so the stored text must exactly match an
            ' entry in the combo's item list.
            .ColumnDatum = cboDatumSpalte.Text
            .ColumnAuftraggeber = cboAuftraggeberSpalte.Text
            .ColumnVerwendungszweck = cboVerwendungszweckSpalte.Text
            .ColumnIBAN = cboIBANSpalte.Text
            .ColumnBetrag = cboBetragSpalte.Text

            With .Scores
                .ScoreAutoForderung = CInt(numAutoForderungScore.Value)
                .ScoreAutoZahlung = CInt(numAutoZahlungScore.Value)
                .ScoreRestForderungen = CInt(numRestForderungScore.Value)
                .ScoreRestForderungenInvers = CInt(numRestForderungScoreInvers.Value)

                .ScoreIBAN = CInt(numIbanScore.Value)
                .ScoreIBANTolerant = CInt(numIbanScoreTolerant.Value)
                .ScoreKontoinhaber = CInt(numKontoinhaberScore.Value)
                .ScoreKontoinhaberTolerant = CInt(numKontoinhaberScoreTolerant.Value)

                .ScoreSchuldnerVornameNameAuftraggeber = CInt(numVornameNameAuftraggeberScore.Value)
                .ScoreSchuldnerVornameNameAuftraggeberTolerant = CInt(numVornameNameAuftraggeberScoreTolerant.Value)
                .ScoreSchuldnerNameAuftraggeber = CInt(numNameAuftraggeberScore.Value)
                .ScoreSchuldnerNameAuftraggeberTolerant = CInt(numNameAuftraggeberScoreTolerant.Value)

                .ScoreSchuldnerVornameNameVWZ = CInt(numVornameNameVWZScore.Value)
                .ScoreSchuldnerVornameNameVWZTolerant = CInt(numVornameNameVWZScoreTolerant.Value)
                .ScoreSchuldnerNameVWZ = CInt(numNameVWZScore.Value)
                .ScoreSchuldnerNameVWZTolerant = CInt(numNameVWZScoreTolerant.Value)

                .ScoreObjektsuche = CInt(numObjektSucheScore.Value)
                .ScoreObjektsucheTolerant = CInt(numObjektSucheScoreTolerant.Value)
                .ScoreVertragsnummer = CInt(numVertragsnummerScore.Value)
                .ScoreVertragsnummerTolerant = CInt(numVertragsnummerScoreTolerant.Value)
                .ScoreAktenzeichen = CInt(numAktenzeichenScore.Value)
                .ScoreAktenzeichenTolerant = CInt(numAktenzeichenScoreTolerant.Value)
                .ScoreDebitor = CInt(numDebitorScore.Value)
                .ScoreDebitorTolerant = CInt(numDebitorScoreTolerant.Value)


                .ScoreSchwellenwert = CInt(numSchwellwert.Value)
                .ScoreMindestabstand = CInt(numMindestdifferenz.Value)
                ' The account group is the combo's position cast to the enum, so the combo's items
                ' must stay in the same order as the enum values. With nothing selected, -1 is
                ' cast and stored. LoadValues clamps it with Math.Max, so that value reloads as
                ' the first item.
                .AccountGroup = CType(cboAccountGroup.SelectedIndex, AccountGroup.AccountGroupEnum)
            End With

            .Whitelist = txtWhitelist.Text
            .Blacklist = txtBlacklist.Text

            ' An unchecked box stores Nothing, which means no lower limit; the numeric value is
            ' then ignored. LoadValues uses HasValue to decide whether to tick the box again.
            If chkMindestbetrag.Checked Then
                .BetragMin = numMindestbetrag.Value
            Else
                .BetragMin = Nothing
            End If

            If chkMaximalbetrag.Checked Then
                .BetragMax = numMaximalbetrag.Value
            Else
                .BetragMax = Nothing
            End If

            ' The null-conditional operator stores Nothing when no encoding is selected, instead
            ' of throwing on ToString.
            .FileEncoding = cboEncoding.SelectedItem?.ToString()

        End With
    End Sub

    ''' <summary>
    ''' If there is no definition, the method shows an error and leaves every control unchanged.
    ''' Otherwise each setting, or small group of settings, has its own Try block. A value a control
    ''' rejects then produces one message, and the rest of the settings are still applied.
    ''' </summary>
    Private Sub LoadValues()

        If _importDefinition Is Nothing Then
            MessageBox.Show("Die ImportDefinition ist leer oder nicht initialisiert.", "Fehler", MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Return
        End If

        With _importDefinition

            txtFileSpec.Text = _importDefinition.FileSpec
            txtExportFolder.Text = _importDefinition.ExportDirectory
            txtName.Text = _importDefinition.Name
            ' Spaltenüberschriften setzen
            Try
                ' Each key of ColumnsDict becomes an item in all five column combos, in the
                ' dictionary's enumeration order; the integer values are not used here. Clearing
                ' first keeps repeated loads from adding duplicates. If the dictionary is Nothing,
                ' the combos keep their previous items.
                Dim dict As Dictionary(Of String, Integer) = _importDefinition.ColumnsDict
                If (dict IsNot Nothing) Then
                    For Each combo As ComboBox In {cboDatumSpalte, cboAuftraggeberSpalte, cboVerwendungszweckSpalte, cboIBANSpalte, cboBetragSpalte}
                        combo.Items.Clear()

                        For Each kvp As KeyValuePair(Of String, Integer) In dict
                            combo.Items.Add(kvp.Key)
                        Next
                    Next

                End If

                Analyze("Analyze")

            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen der Spaltenlisten: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            Try
                ' The start line is assigned before the sort-order and quote options. All three
                ' are applied before the second Analyze call and before the column selections are
                ' restored.
                numUeberschriften.Value = _importDefinition.CsvStartLine
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen der Header-Zeile: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            Try
                chkDescending.Checked = _importDefinition.CsvSortedDescending
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen der Reihenfolge: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            Try
                chkUseQuotes.Checked = _importDefinition.CsvUseQuotes
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen der Quotes-Option: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            ' This call comes after the CSV options are set and before the column selections are
            ' restored, so each stored column name is looked up in the combo items as they stand
            ' after this call.
            Analyze("II")
            ' Datum Spalte
            Try
                ' An empty stored name clears the selection with -1. A name that is not among the
                ' items also returns -1 from IndexOf, so the selection is cleared silently. For
                ' example, a stored "Datum" with no "Datum" item leaves the combo unselected and
                ' shows no message.
                cboDatumSpalte.SelectedIndex = If(String.IsNullOrEmpty(_importDefinition.ColumnDatum), -1,
                                                  cboDatumSpalte.Items.IndexOf(_importDefinition.ColumnDatum))
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen der Datum-Spalte: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            Try
                cboAuftraggeberSpalte.SelectedIndex = If(String.IsNullOrEmpty(_importDefinition.ColumnAuftraggeber),
                                                         -1,
                                                         cboAuftraggeberSpalte.Items.IndexOf(
                                                             _importDefinition.ColumnAuftraggeber))
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen der Auftraggeber-Spalte: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            Try
                cboVerwendungszweckSpalte.SelectedIndex =
                    If(String.IsNullOrEmpty(_importDefinition.ColumnVerwendungszweck), -1,
                       cboVerwendungszweckSpalte.Items.IndexOf(_importDefinition.ColumnVerwendungszweck))
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen der Verwendungszweck-Spalte: {ex.Message}", "Fehler",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' IBAN Spalte
            Try
                cboIBANSpalte.SelectedIndex = If(String.IsNullOrEmpty(_importDefinition.ColumnIBAN), -1,
                                                 cboIBANSpalte.Items.IndexOf(_importDefinition.ColumnIBAN))
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen der IBAN-Spalte: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            ' Betrag Spalte
            Try
                cboBetragSpalte.SelectedIndex = If(String.IsNullOrEmpty(_importDefinition.ColumnBetrag), -1,
                                                   cboBetragSpalte.Items.IndexOf(_importDefinition.ColumnBetrag))
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen der Betrag-Spalte: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            ' Scores setzen
            Try
                ' Each score is assigned straight to its numeric control. A stored value outside
                ' the control's allowed range throws and shows that group's message instead.
                numAutoForderungScore.Value = _importDefinition.Scores.ScoreAutoForderung
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen des Auto-Forderung Scores: {ex.Message}", "Fehler",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Try
                numAutoZahlungScore.Value = _importDefinition.Scores.ScoreAutoZahlung
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen des Auto-Zahlung Scores: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            ' The normal and inverse remaining-claim scores share one Try block. If the first
            ' assignment fails, the second is not attempted.
            Try
                numRestForderungScore.Value = _importDefinition.Scores.ScoreRestForderungen
                numRestForderungScoreInvers.Value = _importDefinition.Scores.ScoreRestForderungenInvers
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen des Restforderungen Scores: {ex.Message}", "Fehler",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Try
                numIbanScore.Value = _importDefinition.Scores.ScoreIBAN
                numIbanScoreTolerant.Value = _importDefinition.Scores.ScoreIBANTolerant
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen des IBAN Scores: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            Try
                numKontoinhaberScore.Value = _importDefinition.Scores.ScoreKontoinhaber
                numKontoinhaberScoreTolerant.Value = _importDefinition.Scores.ScoreKontoinhaberTolerant
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen des Kontoinhaber Scores: {ex.Message}", "Fehler",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Try
                numObjektSucheScore.Value = _importDefinition.Scores.ScoreObjektsuche
                numObjektSucheScoreTolerant.Value = _importDefinition.Scores.ScoreObjektsucheTolerant
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen des Objekt-Scores: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            Try
                numVertragsnummerScore.Value = _importDefinition.Scores.ScoreVertragsnummer
                numVertragsnummerScoreTolerant.Value = _importDefinition.Scores.ScoreVertragsnummerTolerant
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen des Vertragsnummer Scores: {ex.Message}", "Fehler",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Try
                numAktenzeichenScore.Value = _importDefinition.Scores.ScoreAktenzeichen
                numAktenzeichenScoreTolerant.Value = _importDefinition.Scores.ScoreAktenzeichenTolerant
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen des Aktenzeichen Scores: {ex.Message}", "Fehler",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' The ten name and debtor scores share one Try block. A failure partway through leaves
            ' the earlier controls with their new values and the later ones with their old values.
            Try
                numVornameNameAuftraggeberScore.Value = _importDefinition.Scores.ScoreSchuldnerVornameNameAuftraggeber
                numVornameNameAuftraggeberScoreTolerant.Value = _importDefinition.Scores.ScoreSchuldnerVornameNameAuftraggeberTolerant
                numNameAuftraggeberScore.Value = _importDefinition.Scores.ScoreSchuldnerNameAuftraggeber
                numNameAuftraggeberScoreTolerant.Value = _importDefinition.Scores.ScoreSchuldnerNameAuftraggeberTolerant
                numVornameNameVWZScore.Value = _importDefinition.Scores.ScoreSchuldnerVornameNameVWZ
                numVornameNameVWZScoreTolerant.Value = _importDefinition.Scores.ScoreSchuldnerVornameNameVWZTolerant
                numNameVWZScore.Value = _importDefinition.Scores.ScoreSchuldnerNameVWZ
                numNameVWZScoreTolerant.Value = _importDefinition.Scores.ScoreSchuldnerNameVWZTolerant
                numDebitorScore.Value = _importDefinition.Scores.ScoreDebitor
                numDebitorScoreTolerant.Value = _importDefinition.Scores.ScoreDebitorTolerant
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen der Namens- und Debitor-Scores: {ex.Message}", "Fehler",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Try
                ' The threshold and the minimum gap are restored separately. A failure in one does
                ' not block the other.
                numSchwellwert.Value = _importDefinition.Scores.ScoreSchwellenwert
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen des Schwellenwertes: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            Try
                numMindestdifferenz.Value = _importDefinition.Scores.ScoreMindestabstand
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen der Mindestdifferenz: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try


            ' Encoding setzen
            Try
                ' The stored encoding string is matched against the combo's items. It must equal
                ' the text that UpdateImportDefinition got from SelectedItem.ToString.
                cboEncoding.SelectedItem = _importDefinition.FileEncoding
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Setzen des Encodings: {ex.Message}", "Fehler", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End Try

            ' Filter-Eigenschaften setzen
            Try
                ' Math.Max turns a stored -1, or any negative value, into 0, so the first account
                ' group is selected. For example, a definition saved with no group selected
                ' reloads with index 0.
                cboAccountGroup.SelectedIndex = Math.Max(CInt(_importDefinition.Scores.AccountGroup), 0)
                ' Changing Checked raises CheckedChanged, which runs Checkenabled, so each numeric
                ' field's enabled state follows its box here. Without a stored limit the field is
                ' reset to 0 and its box is cleared.
                If _importDefinition.BetragMax.HasValue Then
                    chkMaximalbetrag.Checked = True
                    numMaximalbetrag.Value = _importDefinition.BetragMax.Value
                Else
                    numMaximalbetrag.Value = 0
                    chkMaximalbetrag.Checked = False
                End If

                If _importDefinition.BetragMin.HasValue Then
                    chkMindestbetrag.Checked = True
                    numMindestbetrag.Value = _importDefinition.BetragMin.Value
                Else
                    numMindestbetrag.Value = 0
                    chkMindestbetrag.Checked = False
                End If

                ' Inside the With block, .Blacklist and .Whitelist read from _importDefinition.
                ' These assignments share the Try block with the amount filters, so they are
                ' skipped if an earlier filter assignment throws. The empty Catch shows no message
                ' in that case.
                txtBlacklist.Text = .Blacklist
                txtWhitelist.Text = .Whitelist
            Catch ex As Exception

            End Try

            ' The final Analyze runs after every control has been restored, including the encoding
            ' and the filters.
            Analyze("Analyze")

        End With

    End Sub

    ''' <summary>
    ''' Each amount field can be edited only while its checkbox is ticked. This matches
    ''' UpdateImportDefinition, which ignores an unticked field and stores Nothing.
    ''' </summary>
    Private Sub Checkenabled()
        numMaximalbetrag.Enabled = chkMaximalbetrag.Checked
        numMindestbetrag.Enabled = chkMindestbetrag.Checked
    End Sub


    ''' <summary>
    ''' One handler serves both checkboxes and re-evaluates both fields each time, so it does not
    ''' need to check which box raised the event.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) _
        Handles chkMindestbetrag.CheckedChanged, chkMaximalbetrag.CheckedChanged
        Checkenabled()
    End Sub


    ''' <summary>
    ''' The dialog starts in the current export folder only if that folder still exists. The chosen
    ''' path is checked for existence again before it is written, so the text box is only set to a
    ''' folder that exists at that moment.
    ''' </summary>
    Private Sub btnChooseExportFolder_Click(sender As Object, e As EventArgs) _
        Handles btnChooseExportFolder.Click
        Using folderDialog As New FolderBrowserDialog()
            ' Optional: Setzen Sie den Startpfad des Dialogs
            If Not String.IsNullOrWhiteSpace(txtExportFolder.Text) AndAlso Directory.Exists(txtExportFolder.Text) Then
                folderDialog.SelectedPath = txtExportFolder.Text
            End If

            ' Dialog anzeigen und prüfen, ob der Benutzer einen Ordner ausgewählt hat
            If folderDialog.ShowDialog() = DialogResult.OK Then
                ' Validieren, ob der ausgewählte Ordner existiert
                If Directory.Exists(folderDialog.SelectedPath) Then
                    ' Den ausgewählten Ordnerpfad im TextBox einfügen
                    txtExportFolder.Text = folderDialog.SelectedPath
                Else
                    MessageBox.Show("Der ausgewählte Ordner existiert nicht.", "Fehler", MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Resets the file pattern to match every file with the .csv extension.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) _
        Handles btnClearFileSpec.Click
        txtFileSpec.Text = "*.csv"
    End Sub

    Private Sub btnSetDefaultScoring_Click_1(sender As Object, e As EventArgs) _
        Handles btnSetDefaultScoring.Click
    End Sub

    Private Sub btnLoadDefaultScoring_Click_1(sender As Object, e As EventArgs) _
        Handles btnLoadDefaultScoring.Click
    End Sub
End Class
