''' <summary>
''' Output of the statement (Datei > Drucken (PDF)), the recommendation mail (Empfehlung > per
''' E-Mail) and the templates of e-mails and dunning letters (Extras).
''' </summary>
Partial Public Class frmMain

    Private Sub MenuDruckPdfToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDruckPdfToolStripMenuItem.Click
        Using frm As New frmPrintPrepare(_session, _session.ActiveDocument)
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' The statement typed into a new Word document, as the file list's Drucken (Word) does.
    ''' </summary>
    Private Sub DruckenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DruckenToolStripMenuItem.Click
        Actions.PrintToWord(_session, _session.ActiveDocument, False, Nothing, False, True)
    End Sub

    Private Sub PerEMailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PerEMailToolStripMenuItem.Click
        olMail.CreateEmpfehlung()
    End Sub

    ''' <summary>
    ''' The editor of the e-mail templates to the debtor, the recipient the templates are kept for
    ''' first (EmailTemplates.GetTemplateDir).
    ''' </summary>
    Private Sub VorlagenEMailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorlagenEMailsToolStripMenuItem.Click
        Using frm As New frmCreateEditMailTemplate(EmailTemplates.ReceipientType.Schuldner)
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' The folder the dunning letters' Word templates are chosen from (Actions.MahnschreibenErstellen).
    ''' </summary>
    Private Sub VorlagenMahnschreibenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorlagenMahnschreibenToolStripMenuItem.Click
        Process.Start(My.Application.DefaultFolder)
    End Sub

End Class
