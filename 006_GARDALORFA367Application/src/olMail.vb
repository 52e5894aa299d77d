' Builds an e-mail as a .eml file in the user's Documents folder and opens it with the program
' associated with that file type. If any step fails, it falls back to starting a mailto: URI, and
' only if that also fails is an error box shown. The sender comes from GetFromAddress.
' CreateEmpfehlung composes a plain-text recommendation signed with GetUserName and passes it on
' with no recipient.
Imports GARDALOR.FA367.Toolbox
Imports System.Security.Principal
Imports System.IO

Public Class olMail

    ''' <summary>
    ''' Any exception while building, saving or opening the file jumps to the mailto label; the Exit
    ''' Sub after the Try keeps a successful run from reaching that fallback.
    ''' </summary>
    Public Shared Sub CreateMail(MailTo As String, Subject As String, Body As String, Optional IsHtml As Boolean = False, Optional AttachmentPaths() As String = Nothing)
        Try
            Using mailMessage As New Net.Mail.MailMessage
            Dim from = GetFromAddress()
            mailMessage.From = New Net.Mail.MailAddress(from)
            '    ' ggf. flexibler gestalten
            If Not String.IsNullOrEmpty(MailTo) Then
                mailMessage.To.Add(New Net.Mail.MailAddress(MailTo))
            End If

            ' UTF-8 is used for headers, subject and body.
            mailMessage.HeadersEncoding = System.Text.Encoding.UTF8
            mailMessage.SubjectEncoding = System.Text.Encoding.UTF8
            mailMessage.BodyEncoding = System.Text.Encoding.UTF8
            mailMessage.Subject = Subject
            mailMessage.IsBodyHtml = IsHtml
            mailMessage.Body = Body
            ' Paths that do not exist are skipped silently instead of failing the whole mail.
            If AttachmentPaths IsNot Nothing Then
                For Each path In AttachmentPaths
                    If File.Exists(path) Then
                        mailMessage.Attachments.Add(New Net.Mail.Attachment(path))
                    End If
                Next
            End If
            '    ' Ablegen unter einem eindeutigen Namen
            Dim batchFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            ' The name is a timestamp down to the second, so two mails created within the same
            ' second get the same file name.
            Dim now = DateTime.Now.ToString("yyyy-MM-dd_HHmmss")
                Dim emlPath As String = System.IO.Path.Combine(batchFolder, $"{now}_FA367_Mail.eml")
                MailUtility.Save(mailMessage, emlPath, True)
                ' The file is only opened if the save actually produced it.
                If File.Exists(emlPath) Then System.Diagnostics.Process.Start(emlPath)
            End Using

        Catch ex As Exception
            ' fallback to mailto handling
            GoTo mailto
        End Try
        Exit Sub
mailto:
        Try
            Dim _Mailaddress As String = "mailto:"
            If Not String.IsNullOrEmpty(MailTo) Then
                _Mailaddress &= Uri.EscapeDataString(MailTo)
            End If
            _Mailaddress &= "?subject=" & Uri.EscapeDataString(Subject)
            ' EscapeDataString percent-encodes the parts, e.g. subject "A B" becomes
            ' "?subject=A%20B"; HTML bodies are left out, so only the subject reaches the mail
            ' program.
            If Not IsHtml Then
                _Mailaddress &= "&body=" & Uri.EscapeDataString(Body)
            End If
            System.Diagnostics.Process.Start(_Mailaddress)
        Catch ex As Exception
                Messaging.ShowErrBox("E-Mail konnte nicht erstellt werden. Bitte pruefen Sie, ob ein E-Mail-Programm installiert ist.", ex, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Preference order: Sender_EMail unless it is empty or equal to the placeholder value, then
    ''' RA_EMAIL, then a fixed local fallback; errors while reading settings also lead to the
    ''' fallback.
    ''' </summary>
    Private Shared Function GetFromAddress() As String
        Try
            If Not String.IsNullOrEmpty(My.Settings.Sender_EMail) AndAlso My.Settings.Sender_EMail <> "test@example.com" Then
                Return My.Settings.Sender_EMail
            End If

            If Not String.IsNullOrEmpty(My.Settings.RA_EMAIL) Then
                Return My.Settings.RA_EMAIL
            End If

        Catch
            ' keine Settings vorhanden -> Fallback
        End Try

        Return "noreply@local"
    End Function

    Private Shared Function GetUserName() As String
        Try
            Dim principal = My.User.CurrentPrincipal
            If TypeOf principal Is WindowsPrincipal Then
                ' Für Windows-Authentifizierung: "DOMÄNE\Benutzername"
                Dim parts = Split(My.User.Name, "\")
                Return parts(1)
            Else
                Return My.User.Name
            End If
        Catch ex As Exception
            Return "Anwalt / Anwältin"
        End Try
    End Function

    ''' <summary>
    ''' The body is plain text with no recipient, so even the mailto fallback carries the full body.
    ''' </summary>
    Public Shared Sub CreateEmpfehlung()
        Try
            Dim body As String = ""
            body = "Sehr geehrte Kollegin / sehr geehrter Kollege, " & vbCrLf & vbCrLf
            body += "seit einiger Zeit nutzen wir die Software 'Forderungsaufstellung 367', die wir im Internet gefunden haben." & vbCrLf
            body += "Die Software ist übersichtlich, umfangreich, einfach zu bedienen und kostengünstig." & vbCrLf
            body += "Wir sind sehr zufrieden und empfehlen diese Software." & vbCrLf & vbCrLf

            body += "Sie können eine kostenlose Testlizenz herunterladen unter folgendem Link: " & vbCrLf & WebCalls.DownloadURL() & vbCrLf
            body += "Bitte wählen Sie den ersten Link ('Download Setup')." & vbCrLf & vbCrLf
            body += "Informationen zur Software findet man auch unter:" & vbCrLf & "https://software-info.example" & vbCrLf & vbCrLf

            body += "Mit freundlichem Gruß" & vbCrLf & vbCrLf & GetUserName()
            CreateMail("", "Empfehlung Software zur Forderungsaufstellung", body, False, Nothing)
        Catch ex As Exception
                Messaging.ShowErrBox("E-Mail konnte nicht erstellt werden. Bitte pruefen Sie, ob ein E-Mail-Programm installiert ist.", ex, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub
End Class
