' A dialog that lets the user pick an email template for one recipient type, shows a preview with
' placeholders filled from the given document and address, and hands the chosen template filename
' back through SelectedTemplate. On load it makes sure default templates exist, lists them by
' display name, preselects "Standard" or else the first entry, and renders that preview. The list
' holds display names while _templates holds filenames, so each lookup passes the shown name
' through GetFileName before loading. OK returns the selected filename, or "Standard.mail367" if
' nothing is selected; Cancel returns Nothing. The edit button opens the template editor modally
' and then rebuilds the list.
Imports DevExpress.Utils

Public Class dxSelectEmailTemplate
    ''' <summary>
    ''' Callers read this after the dialog closes: a filename after OK, Nothing after Cancel.
    ''' </summary>
    Public Property SelectedTemplate As String = Nothing

    Private _receipientType As ReceipientType
    Private _templates As List(Of String)
    Private _document As DocServer.Document
    Private _receipient As EVVONEX.DocServer.Adresse

    Public Sub New(receipientType As ReceipientType, document As DocServer.Document, receipient As EVVONEX.DocServer.Adresse)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Kept for RenderPreview, which uses the type to load templates and the document and
        ' address to fill placeholders.
        _receipientType = receipientType
        _document = document
        _receipient = receipient


        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub


    Private Sub dxSelectEmailTemplate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'first read all templates
            EnsureDefaultTemplates()
            ' _templates keeps filenames, so the Contains checks below compare against names like
            ' "Standard.mail367", not the display text.
            _templates = GetTemplateFiles(_receipientType)

            lstTemplate.Items.Clear()
            For Each template In _templates
                lstTemplate.Items.Add(GetDisplayName(template))

            Next

            'select Standard
            If _templates.Contains("Standard.mail367") Then
                ' Selecting by text only works if the display name of "Standard.mail367" is
                ' exactly "Standard"; otherwise the list stays unselected.
                lstTemplate.SelectedItem = "Standard"
                SelectedTemplate = "Standard.mail367"

            ElseIf _templates.Count > 0 Then
                lstTemplate.SelectedIndex = 0
                SelectedTemplate = _templates(0)

            End If

            'set Header
            Select Case _receipientType
                Case ReceipientType.Schuldner
                    Me.Text = "Email-Vorlage wählen (Schuldner)"

                Case ReceipientType.Gläubiger
                    Me.Text = "Email-Vorlage wählen (Gläubiger)"

                Case ReceipientType.Ohne
                    Me.Text = "Email-Vorlage wählen (Ohne Empfänger)"

            End Select

            'init preview
            If Not lstTemplate.SelectedItem Is Nothing Then
                Dim filename As String = GetFileName(lstTemplate.SelectedItem.ToString())
                RenderPreview(filename)
            End If

        Catch ex As Exception
            ' If loading fails, the standard filename is still returned, unless the user later
            ' picks an entry or cancels.
            SelectedTemplate = "Standard.mail367"

        End Try

    End Sub

    ''' <summary>
    ''' Preview rendern
    ''' </summary>
    ''' <param name="templateFilename"></param>
    Private Sub RenderPreview(templateFilename As String)
        Try
            Dim template As TemplateData = EmailTemplates.LoadTemplate(templateFilename, _receipientType)

            'render subject
            lblSubject.Text = ReplaceVariables(template.Subject, _receipient, _document)

            'render body
            Dim lines = template.Body.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
            Dim body As String = ""
            For Each l In lines
                Dim line = l.Trim
                If Not line = "" Then
                    'replace entry
                    line = ReplaceVariables(line, _receipient, _document)
                    ' Blank lines are kept as empty lines so paragraph breaks survive. The TrimEnd
                    ' below drops only the trailing ones.
                    body &= line & vbCrLf
                Else
                    'line without content
                    body &= vbCrLf

                End If
            Next
            txtBody.Text = body.TrimEnd

        Catch ex As Exception
            ' Errors appear in the preview instead of being raised, so a broken template leaves
            ' the dialog usable.
            lblSubject.Text = "Fehler beim Laden der Vorlage"
            txtBody.Text = ex.Message

        End Try

    End Sub

    ''' <summary>
    ''' Preview rendern
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub lstTemplate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstTemplate.SelectedIndexChanged
        If Not lstTemplate.SelectedItem Is Nothing Then
            Dim filename As String = GetFileName(lstTemplate.SelectedItem.ToString())
            RenderPreview(filename)
        End If

    End Sub

    ''' <summary>
    ''' Auswahl bestätigen, falls kein Template ausgewählt ist, dann Standard wählen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not lstTemplate.SelectedItem Is Nothing Then
            Dim disName As String = lstTemplate.SelectedItem.ToString()
            ' The shown display name is turned back into the filename the caller receives.
            SelectedTemplate = GetFileName(disName)
        Else
            SelectedTemplate = "Standard.mail367"

        End If

        DialogResult = DialogResult.OK
        Close()


    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Nothing tells the caller the dialog was cancelled.
        SelectedTemplate = Nothing

        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Template-Erstellen aufrufen
    ''' -danach Templates neu laden und auswählen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnEditTemplates_Click(sender As Object, e As EventArgs) Handles btnEditTemplates.Click
        Try
            ' The editor runs modally, and the list is rebuilt only after it closes, because
            ' templates may have been added or removed.
            Dim frm = New frmCreateEditMailTemplate(_receipientType)
            frm.ShowDialog()
            frm.Dispose()

            'reload
            _templates = GetTemplateFiles(_receipientType)
            lstTemplate.Items.Clear()
            For Each template In _templates
                lstTemplate.Items.Add(GetDisplayName(template))
            Next

            'select Standard
            If _templates.Contains("Standard.mail367") Then
                ' Unlike Load, this does not update SelectedTemplate; it is set again only by OK
                ' or Cancel.
                lstTemplate.SelectedItem = "Standard"

            ElseIf _templates.Count > 0 Then
                lstTemplate.SelectedIndex = 0

            End If

            'rerender
            If Not lstTemplate.SelectedItem Is Nothing Then
                Dim filename As String = GetFileName(lstTemplate.SelectedItem.ToString())
                RenderPreview(filename)
            End If


        Catch ex As Exception


            ' Errors from the editor or the reload are reported, and the dialog stays open.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
