Namespace FA367.Toolbox
''' <summary>
''' Meldungen und Fehler an den Benutzer ausgeben; Fehler werden zusätzlich ins Log geschrieben.
''' </summary>
Public Module Messaging

    ''' <summary>
    ''' Bitte an die Sitzungen, das Programm zu beenden (Session leitet es als Session.AbortProgram weiter).
    ''' </summary>
    Public Event AbortProgram(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Zeigt einen Fehler im eigenen Fehler-Formular (mit Stack-Trace und Senden-Knopf).
    ''' </summary>
    Public Sub ShowError(ByVal Message As String, ByVal Title As String, ByVal ex As Exception, ByVal LizenzTyp As String)
        LogTools.LogMessage(Message & If(ex Is Nothing, "", ": " & ex.ToString()))
        Dim frm As New frmShowError With {
            .Message = Message & If(ex Is Nothing, "", vbCrLf & ex.Message),
            .Exception = If(ex, New Exception(Message)),
            .Time = Now,
            .Version = Application.ProductVersion,
            .LizenzTyp = LizenzTyp}
        If Title <> "" Then frm.Text = Title
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Meldung mit der Fehlermeldung der Ausnahme als Message-Box.
    ''' </summary>
    Public Function ShowErrBox(ByVal Message As String, ByVal ex As Exception, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon) As DialogResult
        LogTools.LogMessage(Message & If(ex Is Nothing, "", ": " & ex.ToString()))
        Return MessageBox.Show(Message & If(ex Is Nothing, "", vbCrLf & vbCrLf & ex.Message), Application.ProductName, Buttons, Icon)
    End Function

    Public Function ShowMsgBox(ByVal Message As String, ByVal Buttons As MessageBoxButtons, ByVal Icon As MessageBoxIcon) As DialogResult
        Return MessageBox.Show(Message, Application.ProductName, Buttons, Icon)
    End Function

End Module
End Namespace
