''' <summary>
''' Order dialog: shows the editions with their current prices and opens the order page. It only
''' informs; nothing here changes the licence.
''' </summary>
Public Class frmOrder
    Inherits Form

    Friend WithEvents radFA367 As New RadioButton
    Friend WithEvents radFM367 As New RadioButton
    Private ReadOnly lblInfo As New Label
    Private WithEvents lnkBestellseite As New LinkLabel
    Private WithEvents btnOrder As New Button
    Private ReadOnly btnClose As New Button

    Public Sub New()
        Me.Text = "Vollversion bestellen"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(480, 230)

        lblInfo.SetBounds(12, 12, 456, 40)
        lblInfo.Text = "Bitte wählen Sie die Edition. Die Bestellung erfolgt über unsere Bestellseite; Sie erhalten Ihren Lizenzschlüssel mit der Rechnung."

        radFA367.SetBounds(24, 60, 444, 24)
        ' PreisText(False) asks for the price of this edition and PreisText(True) for the
        ' Forderungsmanager edition; when no price can be got, the caption is just the edition
        ' name.
        radFA367.Text = "Forderungsaufstellung 367 (Professional Edition)" & PreisText(False)
        ' Pre-selecting this edition means one of the two radio buttons is always checked when the
        ' dialog opens.
        radFA367.Checked = True
        radFM367.SetBounds(24, 90, 444, 24)
        radFM367.Text = "Forderungsmanager (Professional Plus Edition)" & PreisText(True)

        lnkBestellseite.SetBounds(24, 130, 444, 20)
        lnkBestellseite.Text = "https://claims-statement.example/bestellung/"

        btnOrder.Text = "Zur &Bestellseite"
        btnOrder.SetBounds(256, 190, 110, 28)
        btnClose.Text = "Schließen"
        btnClose.DialogResult = DialogResult.Cancel
        btnClose.SetBounds(372, 190, 96, 28)
        ' Enter triggers btnOrder and Esc triggers btnClose, whose Cancel DialogResult closes the
        ' dialog without a click handler.
        Me.AcceptButton = btnOrder
        Me.CancelButton = btnClose
        Me.Controls.AddRange(New Control() {lblInfo, radFA367, radFM367, lnkBestellseite, btnOrder, btnClose})
    End Sub

    ''' <summary>
    ''' ": einmalig x,- Euro netto" for the edition, or "" when no price is known.
    ''' </summary>
    Private Shared Function PreisText(ByVal Forderungsmanager As Boolean) As String
        Try
            ' The "#,##0" pattern rounds to whole euros and groups thousands with the current
            ' culture's separator, e.g. 1490 under a German culture gives ": einmalig 1.490,- Euro
            ' netto".
            Return ": einmalig " & Format(My.Application.AktuellerPreisInEuro(Forderungsmanager), "#,##0") & ",- Euro netto"
        Catch ex As Exception
            ' Any failure of the price lookup or the formatting leaves the caption without a
            ' price, so the dialog still opens.
            Return ""
        End Try
    End Function

    Private Sub btnOrder_Click(sender As Object, e As EventArgs) Handles btnOrder.Click
        WebCalls.BestellSeite()
        ' OK is set only after the order page was requested, so the caller can tell the user went
        ' on to order.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lnkBestellseite_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkBestellseite.LinkClicked
        ' The link makes the same call as the button but leaves the dialog open and its
        ' DialogResult unchanged.
        WebCalls.BestellSeite()
    End Sub

End Class
