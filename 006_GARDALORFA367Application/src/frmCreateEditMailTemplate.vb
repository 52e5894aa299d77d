''' <summary>
''' Creates, edits and deletes the e-mail templates (*.mail367) of one recipient type. A template
''' file holds the line "BETREFF: subject", a blank line and the body with placeholders such as
''' {ANREDE}.
''' </summary>
Public Class frmCreateEditMailTemplate
    Inherits Form

    ''' <summary>
    ''' Fixed at construction and passed to every load, save and delete, so the dialog only ever
    ''' works on the templates of this one recipient type.
    ''' </summary>
    Private ReadOnly _receipientType As ReceipientType

    Private WithEvents lstTemplates As New ListBox
    Private ReadOnly txtName As New TextBox
    Private ReadOnly txtSubject As New TextBox
    Private ReadOnly txtBody As New TextBox
    Private ReadOnly lblPlatzhalter As New Label
    Private WithEvents btnNew As New Button
    Private WithEvents btnSave As New Button
    Private WithEvents btnDelete As New Button
    Private ReadOnly btnClose As New Button

    Public Sub New(ByVal receipientType As ReceipientType)
        _receipientType = receipientType

        ' The title shows the name GetSubdirName returns for the type.
        Me.Text = "E-Mail-Vorlagen bearbeiten (" & GetSubdirName(receipientType) & ")"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(760, 480)

        Dim lblVorlagen As New Label With {.Text = "Vorlagen", .AutoSize = True, .Location = New Point(12, 12)}
        lstTemplates.SetBounds(12, 32, 200, 400)
        lstTemplates.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left

        Dim lblName As New Label With {.Text = "Name", .AutoSize = True, .Location = New Point(228, 12)}
        txtName.SetBounds(228, 32, 520, 22)
        txtName.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Dim lblSubject As New Label With {.Text = "Betreff", .AutoSize = True, .Location = New Point(228, 60)}
        txtSubject.SetBounds(228, 80, 520, 22)
        txtSubject.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Dim lblBody As New Label With {.Text = "Text", .AutoSize = True, .Location = New Point(228, 108)}
        txtBody.Multiline = True
        txtBody.AcceptsReturn = True
        txtBody.ScrollBars = ScrollBars.Vertical
        txtBody.SetBounds(228, 128, 520, 240)
        txtBody.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        lblPlatzhalter.SetBounds(228, 372, 520, 60)
        lblPlatzhalter.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        ' The placeholder list is shown as a hint only; nothing in this form checks the body
        ' against it.
        lblPlatzhalter.Text = "Platzhalter: {ANREDE} {NAME} {VORNAME} {TITEL} {STRASSE} {PLZ} {ORT} {EMAIL} {INSACHEN} {AKTENZEICHEN} " &
            "{GLÄUBIGER_NAME} {SCHULDNER_NAME} {FORDERUNGEN} {ZINSEN} {KOSTEN} {ZAHLUNGEN} {REST_GESAMT} {TAGESZINSEN} {KONTODATEN} {DATUM} {RA_NAME}"

        btnNew.Text = "&Neu"
        btnNew.SetBounds(228, 442, 100, 26)
        btnSave.Text = "&Speichern"
        btnSave.SetBounds(336, 442, 100, 26)
        btnDelete.Text = "&Löschen"
        btnDelete.SetBounds(444, 442, 100, 26)
        btnClose.Text = "Schließen"
        ' Together with CancelButton, Escape or this button closes the dialog when it is shown
        ' modally, with no Click handler needed.
        btnClose.DialogResult = DialogResult.Cancel
        btnClose.SetBounds(648, 442, 100, 26)
        ' The loop anchors all four buttons to the bottom-left first, so the line after it can
        ' move only btnClose to the right.
        For Each b As Button In New Button() {btnNew, btnSave, btnDelete, btnClose}
            b.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Next
        btnClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.CancelButton = btnClose

        Me.Controls.AddRange(New Control() {lblVorlagen, lstTemplates, lblName, txtName, lblSubject, txtSubject, lblBody, txtBody, lblPlatzhalter, btnNew, btnSave, btnDelete, btnClose})
    End Sub

    Private Sub frmCreateEditMailTemplate_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The defaults are ensured before the list is filled, so the default name can be selected;
        ' if it is missing, LoadList falls back to the first entry.
        EnsureDefaultTemplates()
        LoadList(DEFAULT_TEMPLATE_DISPLAYNAME)
    End Sub

    ''' <summary>
    ''' Fills the list with the templates and selects the one named selectName, if present.
    ''' </summary>
    Private Sub LoadList(ByVal selectName As String)
        lstTemplates.Items.Clear()
        For Each template In GetTemplateFiles(_receipientType)
            lstTemplates.Items.Add(GetDisplayName(template))
        Next
        ' Setting the selection raises SelectedIndexChanged, which loads that template into the
        ' editors. If the list is empty, nothing is selected and the editors keep their text.
        If lstTemplates.Items.Contains(selectName) Then
            lstTemplates.SelectedItem = selectName
        ElseIf lstTemplates.Items.Count > 0 Then
            lstTemplates.SelectedIndex = 0
        End If
    End Sub

    Private Sub lstTemplates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstTemplates.SelectedIndexChanged
        ' Clearing the list or the selection leaves SelectedItem as Nothing, and such changes must
        ' not overwrite the editors.
        If lstTemplates.SelectedItem Is Nothing Then Exit Sub
        Dim name As String = lstTemplates.SelectedItem.ToString
        ' The list holds display names, so GetFileName maps a name back before the template is
        ' loaded.
        Dim template As TemplateData = LoadTemplate(GetFileName(name), _receipientType)
        txtName.Text = name
        txtSubject.Text = template.Subject
        txtBody.Text = template.Body
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' With no selection, Save writes under the name typed in, and Delete does nothing until an
        ' entry is picked again.
        lstTemplates.ClearSelected()
        txtName.Text = "Neue Vorlage"
        txtSubject.Text = ""
        txtBody.Text = ""
        txtName.Focus()
        txtName.SelectAll()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim name As String = txtName.Text.Trim
        ' Each character not allowed in a file name becomes "_". For example, "Mahnung 1/2" is
        ' saved as "Mahnung 1_2".
        For Each c As Char In IO.Path.GetInvalidFileNameChars
            name = name.Replace(c, "_"c)
        Next
        ' Only a name that is empty or all blanks fails here; a name made only of invalid
        ' characters becomes underscores and passes.
        If name = "" Then
            MsgBox("Bitte geben Sie einen Namen für die Vorlage ein.", MsgBoxStyle.Exclamation)
            txtName.Focus()
            Exit Sub
        End If
        ' The subject is trimmed but the body is kept as typed; the two CRLFs form the blank line
        ' between them.
        Dim content As String = "BETREFF: " & txtSubject.Text.Trim & vbCrLf & vbCrLf & txtBody.Text
        Try
            SaveTemplate(GetFileName(name), content, _receipientType)
        Catch ex As Exception
            MsgBox("Die Vorlage konnte nicht gespeichert werden: " & ex.Message, MsgBoxStyle.Critical)
            ' On failure the list is not reloaded, so the user's input stays in the editors.
            Exit Sub
        End Try
        ' The name goes through GetFileName and GetDisplayName so that it matches the list entry
        ' for the saved file.
        LoadList(GetDisplayName(GetFileName(name)))
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If lstTemplates.SelectedItem Is Nothing Then Exit Sub
        Dim name As String = lstTemplates.SelectedItem.ToString
        ' Any answer other than Yes keeps the template.
        If MsgBox("Soll die Vorlage '" & name & "' gelöscht werden?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        DeleteTemplate(GetFileName(name), _receipientType)
        ' A deleted Standard template is written again with its default text.
        EnsureDefaultTemplates()
        ' After a delete, the default template is selected again, or the first entry if it is
        ' absent.
        LoadList(DEFAULT_TEMPLATE_DISPLAYNAME)
    End Sub

End Class
