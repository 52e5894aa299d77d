''' <summary>
''' Shows a dialog that asks which party of a DocServer document an email goes to: the first
''' Schuldner (Yes), the Gläubiger (No), no party (Ignore), or cancel. On load it shows each party's
''' email address and disables the button of any party without one. Each party button resolves a
''' template name through HandleTemplateSelection and closes the form only if that succeeds. Every
''' path that closes the form through a button first writes the checkbox state to the
''' OfferCreateMail setting. The caller reads DialogResult and SelectedTemplate after the dialog
''' closes.
''' </summary>
Public Class dxSelectReceipient

    ''' <summary>
    ''' Remains Nothing after Cancel, because the cancel path never assigns it.
    ''' </summary>
    Public Property SelectedTemplate As String = Nothing
    Dim _document As DocServer.Document

    Sub New(document As DocServer.Document)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _document = document

    End Sub

    ''' <summary>
    ''' TopMost keeps the dialog above other windows while it is open, and FormClosing clears it
    ''' again.
    ''' </summary>
    Private Sub dxSelectReceipient_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.TopMost = True
        Me.BringToFront()
        Me.Activate()
    End Sub

    Private Sub dxSelectReceipient_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.TopMost = False
    End Sub

    Private Sub btnNo_Click(sender As Object, e As EventArgs) Handles btnNo.Click
        If HandleTemplateSelection(EmailTemplates.ReceipientType.Gläubiger) Then
            SetOfferCreateMail()
            Me.DialogResult = DialogResult.No
            Me.Close()
        End If
    End Sub

    Private Sub btnYes_Click(sender As Object, e As EventArgs) Handles btnYes.Click
        If HandleTemplateSelection(EmailTemplates.ReceipientType.Schuldner) Then
            SetOfferCreateMail()
            Me.DialogResult = DialogResult.Yes
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Also handles SimpleButton2, so both buttons cancel the same way.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click, SimpleButton2.Click
        SetOfferCreateMail()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnIgnore_Click(sender As Object, e As EventArgs) Handles btnIgnore.Click
        If HandleTemplateSelection(EmailTemplates.ReceipientType.Ohne) Then
            SetOfferCreateMail()
            Me.DialogResult = DialogResult.Ignore
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when the template picker is not confirmed with OK; the caller then leaves
    ''' this dialog open so the user can choose again. If neither radio button is checked, it falls
    ''' back to the default template name.
    ''' </summary>
    Private Function HandleTemplateSelection(receipientType As EmailTemplates.ReceipientType) As Boolean
        If radUseDefaultTemplate.Checked Then
            SelectedTemplate = "Standard.mail367"
            Return True
        ElseIf radChooseTemplate.Checked Then
            Dim adresse As EVVONEX.DocServer.Adresse = Nothing
            Select Case receipientType
                Case EmailTemplates.ReceipientType.Schuldner
                    adresse = _document.Head.Schuldner(0)
                Case EmailTemplates.ReceipientType.Gläubiger
                    adresse = _document.Head.Gläubiger
                ' Ohne has no address of its own, so the picker gets the first Schuldner's
                ' address.
                Case EmailTemplates.ReceipientType.Ohne
                    adresse = _document.Head.Schuldner(0)
            End Select
            Using dlg As New dxSelectEmailTemplate(receipientType, _document, adresse)
                If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Me.SelectedTemplate = dlg.SelectedTemplate
                    Return True
                Else
                    Return False
                End If
            End Using
        Else
            SelectedTemplate = "Standard.mail367"
            Return True
        End If

    End Function

    ''' <summary>
    ''' Any exception here is swallowed, so controls after the failing step keep their designer
    ''' state.
    ''' </summary>
    Private Sub dxSelectReceipient_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            chkShowOnPrint.Checked = My.Settings.OfferCreateMail

            radUseDefaultTemplate.Checked = True

            If _document.Head.Schuldner(0) IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(_document.Head.Schuldner(0).EMail) Then
                lblSchuldner.Text = _document.Head.Schuldner(0).EMail
                btnYes.Enabled = True
            Else
                lblSchuldner.Text = "Bitte E-Mail erfassen!"
                btnYes.Enabled = False
            End If

            If _document.Head.Gläubiger IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(_document.Head.Gläubiger.EMail) Then
                lblGlaeubiger.Text = _document.Head.Gläubiger.EMail
                btnNo.Enabled = True
            Else
                lblGlaeubiger.Text = "Bitte E-Mail erfassen!"
                btnNo.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetOfferCreateMail()
        Try
            ' Saves only when the value changed, which avoids needless writes.
            If My.Settings.OfferCreateMail <> chkShowOnPrint.Checked Then
                My.Settings.OfferCreateMail = chkShowOnPrint.Checked
                Toolbox.SettingsHelper.SafeSave(My.Settings)
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
