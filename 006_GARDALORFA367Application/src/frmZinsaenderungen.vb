''' <summary>
''' Lists the base-rate changes (Basiszinssätze) the program knows, newest first.
''' </summary>
Public Class frmZinsaenderungen
    Inherits Form

    Private ReadOnly lvZinsen As New ListView
    Private ReadOnly btnClose As New Button

    Public Sub New()
        Me.Text = "Zinsänderungen (Basiszinssätze)"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(300, 400)

        lvZinsen.View = View.Details
        lvZinsen.FullRowSelect = True
        lvZinsen.GridLines = True
        lvZinsen.Columns.Add("gültig ab", 130)
        lvZinsen.Columns.Add("Basiszinssatz", 130, HorizontalAlignment.Right)
        lvZinsen.SetBounds(12, 12, 276, 340)
        lvZinsen.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        btnClose.Text = "Schließen"
        btnClose.DialogResult = DialogResult.Cancel
        btnClose.SetBounds(188, 364, 100, 26)
        btnClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.CancelButton = btnClose
        Me.Controls.AddRange(New Control() {lvZinsen, btnClose})
    End Sub

    Private Sub frmZinsaenderungen_Load(sender As Object, e As EventArgs) Handles Me.Load
        lvZinsen.Items.Clear()
        If Not InterestManager.BaseRates_loaded Then Exit Sub
        Dim rates As New List(Of BaseRateDefinition.BaseRate)(InterestManager.BaseRates.Values)
        rates.Sort(Function(a, b) b.GueltigAb.CompareTo(a.GueltigAb))
        For Each br As BaseRateDefinition.BaseRate In rates
            Dim item As New ListViewItem(Format(br.GueltigAb, "dd.MM.yyyy"))
            item.SubItems.Add(Format(br.Zinssatz, "0.00") & " %")
            ' A change that is not yet in force is shown in blue.
            If br.GueltigAb > Today Then item.ForeColor = Color.Blue
            lvZinsen.Items.Add(item)
        Next
    End Sub

End Class
