''' <summary>
''' Lists the base-rate changes (Basiszinssätze) the program knows, newest first, in a table the
''' user may edit (change, add, delete rows). With OK, dtZinsaenderungen holds the edited table in
''' the columns InterestManager.ReadEZBDataTable reads.
''' </summary>
Public Class frmZinsaenderungen
    Inherits Form

    Friend ReadOnly dtZinsaenderungen As New DataTable("Zinsaenderungen")
    Private ReadOnly dgvZinsen As New DataGridView
    Private ReadOnly btnOK As New Button
    Private ReadOnly btnClose As New Button

    Public Sub New()
        Me.Text = "Zinsänderungen (Basiszinssätze)"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(300, 400)

        dtZinsaenderungen.Columns.Add("GültigAb", GetType(Date))
        dtZinsaenderungen.Columns.Add("Zinssatz", GetType(Decimal))
        dgvZinsen.AutoGenerateColumns = False
        dgvZinsen.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "GültigAb", .DataPropertyName = "GültigAb", .HeaderText = "gültig ab"})
        dgvZinsen.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Zinssatz", .DataPropertyName = "Zinssatz", .HeaderText = "Basiszinssatz %"})
        dgvZinsen.Columns("Zinssatz").DefaultCellStyle.Format = "0.00"
        dgvZinsen.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvZinsen.DataSource = dtZinsaenderungen
        dgvZinsen.SetBounds(12, 12, 276, 340)
        dgvZinsen.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        btnOK.Text = "OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(82, 364, 100, 26)
        btnOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnClose.Text = "Abbrechen"
        btnClose.DialogResult = DialogResult.Cancel
        btnClose.SetBounds(188, 364, 100, 26)
        btnClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.CancelButton = btnClose
        Me.Controls.AddRange(New Control() {dgvZinsen, btnOK, btnClose})
    End Sub

    Private Sub frmZinsaenderungen_Load(sender As Object, e As EventArgs) Handles Me.Load
        dtZinsaenderungen.Clear()
        If Not InterestManager.BaseRates_loaded Then Exit Sub
        Dim rates As New List(Of BaseRateDefinition.BaseRate)(InterestManager.BaseRates.Values)
        rates.Sort(Function(a, b) b.GueltigAb.CompareTo(a.GueltigAb))
        For Each br As BaseRateDefinition.BaseRate In rates
            dtZinsaenderungen.Rows.Add(br.GueltigAb, br.Zinssatz)
        Next
        dtZinsaenderungen.AcceptChanges()
        ' A change that is not yet in force is shown in blue.
        For Each row As DataGridViewRow In dgvZinsen.Rows
            If Not row.IsNewRow AndAlso CDate(row.Cells("GültigAb").Value) > Today Then row.DefaultCellStyle.ForeColor = Color.Blue
        Next
    End Sub

    ''' <summary>
    ''' With OK, rows lacking a date or a rate are dropped; a date that stands twice keeps the
    ''' dialog open, since the program holds one rate a date.
    ''' </summary>
    Private Sub frmZinsaenderungen_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult <> DialogResult.OK Then Exit Sub
        dgvZinsen.EndEdit()
        dgvZinsen.BindingContext(dtZinsaenderungen).EndCurrentEdit()
        For Each row As DataRow In dtZinsaenderungen.Select("GültigAb IS NULL OR Zinssatz IS NULL")
            row.Delete()
        Next
        Dim twice = dtZinsaenderungen.Select().GroupBy(Function(r) CDate(r("GültigAb"))).FirstOrDefault(Function(g) g.Count > 1)
        If twice IsNot Nothing Then
            MsgBox("Der " & Format(twice.Key, "dd.MM.yyyy") & " steht mehrfach in der Tabelle. Bitte tragen Sie jedes Datum nur einmal ein.", MsgBoxStyle.Exclamation)
            e.Cancel = True
        End If
    End Sub

End Class
