''' <summary>
''' Shows every field of one file-list row (cache record) as name and value. OK asks the caller to
''' open the file.
''' </summary>
Public Class frmTechInfos
    Inherits Form

    Private ReadOnly lvInfos As New ListView
    Private ReadOnly btnOK As New Button
    Private ReadOnly btnCancel As New Button

    ''' <summary>
    ''' Set this before showing the form, because Load reads it; Nothing gives an empty list.
    ''' </summary>
    Public Property DRV As DataRowView

    Public Sub New()
        Me.Text = "Technische Informationen"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(560, 420)

        lvInfos.View = View.Details
        lvInfos.FullRowSelect = True
        lvInfos.GridLines = True
        lvInfos.Columns.Add("Feld", 180)
        lvInfos.Columns.Add("Wert", 350)
        lvInfos.SetBounds(12, 12, 536, 360)
        ' Anchoring on all four sides lets the list grow with the window, while the buttons stay
        ' pinned to the bottom right.
        lvInfos.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        btnOK.Text = "Datei öffnen"
        ' The OK result closes the dialog by itself; opening the file is left to the caller that
        ' reads the result.
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(336, 384, 100, 26)
        btnOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnCancel.Text = "Schließen"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(448, 384, 100, 26)
        btnCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {lvInfos, btnOK, btnCancel})
    End Sub

    Private Sub frmTechInfos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Clearing first keeps a repeated Load from adding every row twice.
        lvInfos.Items.Clear()
        If DRV Is Nothing Then Exit Sub
        ' One list line per column of the row's table, in column order, so the list shows every
        ' field even when it is empty.
        For Each col As DataColumn In DRV.Row.Table.Columns
            Dim value As Object = DRV.Row(col)
            Dim item As New ListViewItem(col.ColumnName)
            ' Nothing and DBNull both show as empty text; other values use ToString, so dates and
            ' numbers follow the current culture.
            item.SubItems.Add(If(value Is Nothing OrElse IsDBNull(value), "", value.ToString))
            lvInfos.Items.Add(item)
        Next
    End Sub

End Class
