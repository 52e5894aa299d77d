' Shows a form where the user sets up how the columns of a bank statement export (CSV or TXT) map
' to payment fields, and then imports and books those payments. One ImportPaymentDefinition field
' holds the mapping and encoding. The definition can be passed in, loaded from a JSON file or
' auto-detected from a chosen file's header, and it is written back from the controls through
' UpdateImportDefinition before saving, logging or importing. The _loading flag is set while
' ShowDefinition fills the controls and is cleared once the form is shown, so that combo events do
' not write partly loaded values back. CheckOK decides whether the OK button is offered.
Imports System.IO
Partial Public Class dxZahlungsImport
    Inherits DevExpress.XtraEditors.XtraForm

    Public Property ImportDefinition As ImportPaymentDefinition
        Get
            Return _importDefinition
        End Get
        Set(value As ImportPaymentDefinition)
            _importDefinition = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the given definition and, only if it is not Nothing, fills the controls and logs its
    ''' mapping. With Nothing the field stays empty until the Load handler creates a new default
    ''' definition.
    ''' </summary>
    Public Sub initialize(importDefintion As ImportPaymentDefinition)
        _importDefinition = importDefintion

        If Not _importDefinition Is Nothing Then
            LoadValues()
            Analyze("Analyze")
        End If
    End Sub

    ''' <summary>
    ''' Writes the column mapping of the loaded definition to the log; caller names the loading step.
    ''' </summary>
    Private Sub Analyze(caller As String)
        If _importDefinition Is Nothing Then Return
        With _importDefinition
            LogTools.LogMessage($"dxZahlungsImport.Analyze({caller}): {.Name}: Datum={.ColumnDatum}, Betrag={.ColumnBetrag}, Auftraggeber={.ColumnAuftraggeber}, Verwendungszweck={.ColumnVerwendungszweck}, IBAN={.ColumnIBAN}", "", GlobalConfig.LogLevelEnum.Debug)
        End With
    End Sub

    ''' <summary>
    ''' The file's encodings to choose from; the definition's own is selected.
    ''' </summary>
    Private Sub dxZahlungsImport_Load(sender As Object, e As EventArgs) Handles Me.Load
        _SpaltenCombos.AddRange({cboDatumSpalte, cboBetragSpalte, cboAuftraggeberSpalte, cboVerwendungszweckSpalte, cboIBANSpalte})
        cboEncoding.Items.AddRange({"utf-8", "iso-8859-1", "Windows-1252", "utf-16"})
        ' From here on _importDefinition is never Nothing, so the button handlers below use it
        ' without checks.
        If _importDefinition Is Nothing Then _importDefinition = New ImportPaymentDefinition
        ' An encoding missing from the preset list, such as one from a loaded definition, is
        ' appended so that the selection below can find it.
        If Not cboEncoding.Items.Contains(_importDefinition.FileEncoding) Then cboEncoding.Items.Add(_importDefinition.FileEncoding)
        cboEncoding.SelectedItem = _importDefinition.FileEncoding
        tslblKonfigFilename.Text = _importDefinition.Filename
        tsLblKonfigDefault.Text = My.Application.ImportDefinitionsFolder
    End Sub

    ''' <summary>
    ''' From here on a change of a column choice goes into the definition.
    ''' </summary>
    Private Sub dxZahlungsImport_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        _loading = False
        CheckOK()
    End Sub

    Private Sub ShowDefinition()
        ' LoadValues changes the combos and raises their SelectedIndexChanged. The flag makes that
        ' handler return early instead of copying half-filled controls into the definition.
        _loading = True
        LoadValues()
        _loading = False
        tslblKonfigFilename.Text = _importDefinition.Filename
        CheckOK()
    End Sub

    ''' <summary>
    ''' The import needs a bank statement file and its date and amount columns.
    ''' </summary>
    Private Sub CheckOK()
        ' Example: the file exists and a date column is chosen, but the amount combo is empty, so
        ' OK stays hidden.
        btnOK.Visible = File.Exists(txtFilename.Text) AndAlso cboDatumSpalte.Text <> "" AndAlso cboBetragSpalte.Text <> ""
    End Sub

    ''' <summary>
    ''' The columns of the chosen bank statement are read and those of known names assigned.
    ''' </summary>
    Private Sub btnChooseFile_Click(sender As Object, e As EventArgs) Handles btnChooseFile.Click
        OpenFileDialog1.Filter = "Konto-Export (*.csv;*.txt)|*.csv;*.txt|Alle Dateien (*.*)|*.*"
        OpenFileDialog1.FileName = ""
        ' Opens in the definition's export directory if it exists, and otherwise in the
        ' application's import folder.
        OpenFileDialog1.InitialDirectory = If(Directory.Exists(_importDefinition.ExportDirectory), _importDefinition.ExportDirectory, My.Application.ImportInFolder)
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Return
        txtFilename.Text = OpenFileDialog1.FileName
        UpdateImportDefinition()
        ReadColumns()
    End Sub

    ''' <summary>
    ''' The column assignment is made anew from the file's header.
    ''' </summary>
    Private Sub btnReReadColumns_Click(sender As Object, e As EventArgs) Handles btnReReadColumns.Click
        If Not File.Exists(txtFilename.Text) Then Return
        UpdateImportDefinition()
        With _importDefinition
            ' Emptied before detection, so any column that detection does not assign stays empty
            ' instead of keeping its old name.
            .ColumnDatum = "" : .ColumnAuftraggeber = "" : .ColumnVerwendungszweck = "" : .ColumnIBAN = "" : .ColumnBetrag = ""
        End With
        ReadColumns()
    End Sub

    Private Sub ReadColumns()
        Try
            ImportPaymentController.AutoDetectDefinition(txtFilename.Text, _importDefinition)
        Catch ex As Exception
            ' After an error the flow continues, and the definition is shown as far as detection
            ' got.
            Messaging.ShowErrBox("Die Spalten der Datei " & txtFilename.Text & " konnten nicht gelesen werden", ex, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Detection may have set an encoding that is not yet in the list.
        If Not cboEncoding.Items.Contains(_importDefinition.FileEncoding) Then cboEncoding.Items.Add(_importDefinition.FileEncoding)
        ShowDefinition()
    End Sub

    Private Sub btnLoadIniFile_Click(sender As Object, e As EventArgs) Handles btnLoadIniFile.Click
        Using dlg As New OpenFileDialog With {.Filter = "Importdefinition (Zahlungsimport-*.json)|Zahlungsimport-*.json|Alle Dateien (*.*)|*.*", .InitialDirectory = My.Application.ImportDefinitionsFolder}
            If dlg.ShowDialog() <> DialogResult.OK Then Return
            Try
                ' If loading fails, the method returns and the previous definition stays in use.
                _importDefinition = ImportPaymentDefinition.Load(dlg.FileName)
            Catch ex As Exception
                Messaging.ShowErrBox(ex.Message, ex, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End Try
            ' Path of the definition file that was last loaded successfully.
            _iniFileLoaded = dlg.FileName
        End Using
        If Not cboEncoding.Items.Contains(_importDefinition.FileEncoding) Then cboEncoding.Items.Add(_importDefinition.FileEncoding)
        ShowDefinition()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        UpdateImportDefinition()
        ' The definition is brought up to date from the form before it is written.
        _importDefinition.Save()
    End Sub

    Private Sub cboDatumSpalte_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDatumSpalte.SelectedIndexChanged, cboBetragSpalte.SelectedIndexChanged, cboAuftraggeberSpalte.SelectedIndexChanged
        ' Ignores the events raised while ShowDefinition or the form's loading fills the combos.
        If _loading Then Return
        UpdateImportDefinition()
        ' The name of the combo that changed is logged as the caller.
        Analyze(DirectCast(sender, Control).Name)
        CheckOK()
    End Sub

    ''' <summary>
    ''' The definition is saved, the bank statement's payments are matched to the statements of the
    ''' file list and each one found is booked there.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        UpdateImportDefinition()
        Try
            ' Saved before the import, so the mapping is kept even if the booking fails.
            _importDefinition.Save()
            ' Returns the number of payments booked. An exception skips the count message and
            ' shows the error box instead.
            Dim booked As Integer = ImportPaymentController.ImportAndBook(txtFilename.Text, _importDefinition, txtBuchungstext.Text)
            MsgBox($"{booked} Zahlung(en) wurden in ihrer Forderungsaufstellung gebucht.", MsgBoxStyle.Information, "Zahlungsimport")
        Catch ex As Exception
            Messaging.ShowErrBox("Beim Zahlungsimport ist ein Fehler aufgetreten", ex, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
