' Shows an error report dialog that lets the user send the error details by e-mail. The caller
' sets Exception, Message, Time, Version and the other properties before showing the form. Load
' pre-fills the user note, and Shown copies Message and the stack trace into the text boxes. The
' Send button tries a direct MAPI send first and falls back to a mailto link. SendOutlook and
' CreateMail build a plain-text report and hand it to the default mail handler through a mailto
' URL.
Namespace FA367.Toolbox
Public Class frmShowError
    ''' <summary>
    ''' Created in Load from the header label and the minimise picture, and held in a field for as
    ''' long as the form exists.
    ''' </summary>
    Private _mover As FormMoveSize

    ''' <summary>
    ''' Must be set before the form is shown, because Shown and all three send paths read
    ''' Exception.StackTrace without a null check.
    ''' </summary>
    Public Property Exception As Exception

    ''' <summary>
    ''' Das Ergebnis welche Taste gedrückt wurde.
    ''' </summary>
    Public Property Result As MsgBoxResult

    ''' <summary>
    ''' Die Meldung was ausgegeben werden soll.
    ''' </summary>
    Public Property [Message] As String

    Public Property Time As DateTime

    Public Property Version As String

    ''' <summary>
    ''' Read only by SendOutlook, where it fills the "Typ" line of the report.
    ''' </summary>
    Public Property LizenzTyp As String

    Public Property User As String

    ''' <summary>
    ''' SendMapi2 catches its own send failures and copies the text to the clipboard instead. The
    ''' mailto path in SendMapi therefore runs only if that clipboard or message-box fallback
    ''' throws.
    ''' </summary>
    Private Sub btnSend_Click(sender As System.Object, e As System.EventArgs) Handles btnSend.Click
        Try
            SendMapi2()
        Catch ex As Exception
            SendMapi()
        End Try
    End Sub

    Private Sub SendMapi()
        ' Line breaks are written as %0A because this text goes into a URL. Only Message is
        ' escaped here; spaces in the version and OS fields are converted further down.
        Dim strHeader As String = "Programmversion: " & Version & "%0AWinword: " & GARDALOR.FA367.Toolbox.Tools.WordVersion() & "%0AMailclient: " & Tools.DefaultMailClient() & "%0AWindows: " & Environment.OSVersion.ToString() & " /" & Tools.GetSystemArchitecture() & "%0AZeit: " & Format(Time, "yyyy-MM-dd HH:mm:ss") & "%0A" & System.Uri.EscapeDataString(If(Message, "")) & "%0A"

        ' This string becomes a mailto URL. Line breaks become %0A here and spaces become %20 on
        ' the next line. Message, stack trace and user note are escaped in full beforehand.
        Dim strBody As String = Replace("mailto:it@firma.example?subject=" & "Fehler in der Forderungsaufstellung" _
                & "&body=" _
                & "Fehler in der Forderungsaufstellung:%0A" _
                & strHeader _
                & System.Uri.EscapeDataString(If(Exception.StackTrace, "")) _
                & "%0A" _
                & System.Uri.EscapeDataString(If(txtErrorMessage.Text, "")) _
                , vbCrLf, "%0A")
        ' EscapeDataString has already encoded spaces in the escaped parts, so this replacement
        ' only affects the literal labels and the unescaped header fields.
        strBody = Replace(strBody, " ", "%20")
        ' The TopMost dialog is closed before the mail client is launched.
        Me.Close()
        Process.Start(strBody)
    End Sub

    Private Sub SendMapi2()
        Dim actProzessId As Integer = 1
        Dim winProzessId As Integer = 0

        Try
            actProzessId = Diagnostics.Process.GetProcessesByName(Diagnostics.Process.GetCurrentProcess.ProcessName).Length
        Catch ex As Exception
        End Try

        Try
            winProzessId = Diagnostics.Process.GetProcessesByName("WINWORD").Length
        Catch ex As Exception
        End Try


        Try
            Dim mapiobject As New MAPI()
            ' This version uses real CRLF line breaks because the text is passed to MAPI, not
            ' placed in a URL. The trailing blank line separates the header from the exception
            ' text.
            Dim strHeader As String = "Programmversion: " & Version & vbCrLf &
                "Winword: " & GARDALOR.FA367.Toolbox.Tools.WordVersion() & vbCrLf &
                "Mailclient: " & Tools.DefaultMailClient() & vbCrLf &
                "Windows: " & Environment.OSVersion.ToString & " /" & Tools.GetSystemArchitecture() & vbCrLf &
                "Zeit: " & Format(Time, "yyyy-MM-dd HH:mm:ss") & vbCrLf & vbCrLf

            mapiobject.AddRecipientTo("it@firma.example")
            ' The box is modal, so the send starts only after the user has read the warning about
            ' a possible system security prompt.
            MsgBox("Die Forderungsaufstellung schickt nun eine E-Mail mit den Informationen zu dem aufgetretenen Fehler." & vbCrLf & "Dabei kann es zu einer Sicherheitswarnung vom System kommen. Dies ist normal. Bitte erlauben Sie der Anwendung die E-Mail zu verschicken, damit uns die Informationen erreichen." & vbCrLf & vbCrLf & "Herzlichen Dank!" & vbCrLf & vbCrLf & "Max Mustermann")


            ' The body is taken from the text boxes that Shown filled, so it matches what the
            ' dialog displayed.
            mapiobject.SendMailDirect("Fehler in der Forderungsaufstellung",
                "Sehr geehrter Herr Mustermann, " & vbCrLf & vbCrLf &
                "anbei die soeben aufgetretene Fehlermeldung: " & vbCrLf & vbCrLf & strHeader &
                txtException.Text & vbCrLf & vbCrLf & "Stack-Trace: " & vbCrLf &
                txtStacktrace.Text & vbCrLf & vbCrLf & "Viele Grüße" & vbCrLf & vbCrLf &
                "-- Diese E-Mail wurde automatisch aus der Forderungsaufstellung erstellt. --")
            MsgBox("Die E-Mail wurde verschickt!" & vbCrLf & "Sie finden sie in Ihrem Mail-Programm vermutlich unter 'Gesendete Objekte'" & vbCrLf & vbCrLf & "Danke, dass Sie uns untertstützen!")
        Catch ex As Exception
            ' If any MAPI step fails, a comparable text is copied to the clipboard, using Message
            ' rather than txtException. The user is then told to paste it into a new e-mail by
            ' hand.
            Clipboard.SetText("Sehr geehrter Herr Mustermann, " & vbCrLf & vbCrLf & "anbei die soeben aufgetretene Fehlermeldung: " & vbCrLf & vbCrLf & Message & vbCrLf & vbCrLf & "Stack-Trace: " & vbCrLf & txtStacktrace.Text & vbCrLf & vbCrLf & "Viele Grüße" & vbCrLf & vbCrLf)
            MsgBox("Es gab Fehler beim Senden der E-Mail. " & vbCrLf & "Der Text der EMail befindet sich in der Zwischenablage. Bitte erstellen Sie eine neue E-Mail, fügen den Text dort ein und verschicken diese dann an:" & vbCrLf & vbCrLf & "it@firma.example")
        End Try

    End Sub

    Private Sub SendOutlook()
        Dim actProzessId As Integer = 1
        Dim winProzessId As Integer = 0

        Try
            ' The count includes this process itself, so a single running instance reports 1. If
            ' the lookup fails, the defaults of 1 and 0 are kept.
            actProzessId = Diagnostics.Process.GetProcessesByName(Diagnostics.Process.GetCurrentProcess.ProcessName).Length
        Catch ex As Exception
        End Try

        Try
            winProzessId = Diagnostics.Process.GetProcessesByName("WINWORD").Length
        Catch ex As Exception
        End Try


        ' The report is built as plain text with dashed separator lines; CreateMail URL-escapes it
        ' later as a whole.
        Dim strBody As String = ""
        strBody = strBody & "--------------------------------------------------------------" & vbCrLf
        strBody = strBody & "Fehler in " & My.Application.Info.ProductName & ":" & vbCrLf
        strBody = strBody & "Typ: " & LizenzTyp & vbCrLf
        strBody = strBody & "Version: " & Version & String.Format(", Prozesse {0}", actProzessId) & vbCrLf
        strBody = strBody & "Winword: " & GARDALOR.FA367.Toolbox.Tools.WordVersion() & String.Format(", Prozesse {0}", winProzessId) & vbCrLf
        strBody = strBody & "Windows: " & Environment.OSVersion.ToString() & vbCrLf
        strBody = strBody & "         " & Tools.GetSystemArchitecture() & " bit" & vbCrLf
        strBody = strBody & "Zeit: " & Format(Time, "yyyy-MM-dd HH:mm:ss") & vbCrLf
        strBody = strBody & "--------------------------------------------------------------" & vbCrLf


        ' The note section is included only if the note is non-blank after trimming. Load
        ' pre-fills the note, so it is left out only when the user clears it.
        If txtErrorMessage.Text.Trim() <> "" Then
            strBody = strBody & "Benutzer-Nachricht:" & vbCrLf
            strBody = strBody & txtErrorMessage.Text & vbCrLf
            strBody = strBody & "--------------------------------------------------------------" & vbCrLf
        End If

        strBody = strBody & "Fehlermeldung:" & vbCrLf
        strBody = strBody & Message & vbCrLf
        strBody = strBody & "--------------------------------------------------------------" & vbCrLf
        strBody = strBody & "Stack-Trace: " & vbCrLf
        strBody = strBody & Exception.StackTrace & vbCrLf
        strBody = strBody & "--------------------------------------------------------------" & vbCrLf

        CreateMail("it@firma.example", "Fehler in Fenvodor-KV", strBody)

        Me.Close()

    End Sub

    ''' <summary>
    ''' E-Mails erstellen... 
    ''' </summary>
    Public Shared Sub CreateMail(ByVal MailTo As String, ByVal Subject As String, ByVal Body As String)
        ' Each part is escaped on its own, so ampersands, question marks and line breaks in the
        ' body cannot end the query early. A failure shows an error box and is not rethrown.
        Try
            Process.Start("mailto:" & System.Uri.EscapeDataString(MailTo) _
             & "?subject=" & System.Uri.EscapeDataString(Subject) _
             & "&body=" & System.Uri.EscapeDataString(Body))
        Catch ex As System.Exception
            Messaging.ShowErrBox("E-Mail konnte nicht erstellt werden. Bitte pruefen Sie, ob ein E-Mail-Programm installiert ist.", ex, MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    Private Sub frmShowError_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' If Message is Nothing or empty, the text box keeps its designer text, because VB string
        ' comparison treats Nothing as equal to "".
        If Message <> String.Empty Then
            Me.txtException.Text = Message
        End If
        Me.txtStacktrace.Text = Exception.StackTrace

        txtErrorMessage.Focus()
        Me.BringToFront()
        ' The dialog starts on top; chkAlwaysOnTop can turn this off.
        Me.TopMost = True
    End Sub

    Private Sub fShowMove_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Opacity below 1 requires AllowTransparency to be set first.
        Me.AllowTransparency = True
        Me.Opacity = 0.98
        Me.BringToFront()
        _mover = New FormMoveSize(Me, Me.lblHeader, Nothing, Me.picMin, Nothing)

        ' The note is pre-filled with a prompt, which is why SendOutlook usually includes a
        ' user-note section.
        txtErrorMessage.Text = "Bevor der Fehler auftrag, tat ich folgendes: " & vbCrLf & "(Bitte beschreiben Sie hier, was Sie gerade gemacht haben oder machen wollten... DANKE!)"
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' Only Cancel sets DialogResult before closing; OK and the close picture just call Close.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub chkAlwaysOnTop_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAlwaysOnTop.CheckedChanged
        Me.TopMost = chkAlwaysOnTop.Checked
    End Sub

    Private Sub picClose_Click(sender As System.Object, e As System.EventArgs) Handles picClose.Click
        Me.Close()
    End Sub

    Private Sub btnTeamviewer_Click(sender As System.Object, e As System.EventArgs) Handles btnTeamviewer.Click
        Tools.TeamviewerStarten()
    End Sub
End Class
End Namespace
