''' <summary>
''' Shows a Kopfdaten object's Mieternummer, FenvodorNr and VaNr in three text boxes, filled once
''' when the form is built.
''' </summary>
Public Class frmFENVODORDaten

    ''' <summary>
    ''' InitializeComponent must run first so the text boxes exist before LoadData writes to them.
    ''' </summary>
    Sub New(ByVal head As GARDALOR.FA367.DocServer.Kopfdaten)
        InitializeComponent()
        LoadData(head)
    End Sub

    Private Sub LoadData(ByVal head As GARDALOR.FA367.DocServer.Kopfdaten)
        With head
            txtMieterNummer.Text = .Mieternummer
            txtFENVODORNr.Text = .FenvodorNr
            txtVaNr.Text = .VaNr
        End With
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' OK only hides the form, like Cancel, and copies no edited text back to the Kopfdaten object.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Hide()
    End Sub
End Class
