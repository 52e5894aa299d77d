' Serializes a System.Net.Mail MailMessage into raw message text without contacting any server,
' either as a string (ToEml) or as a file (Save, SaveSmtp). ToEml and Save reach into the
' framework's non-public MailWriter type and MailMessage.Send method by reflection, so they depend
' on those internal names and signatures existing at run time. Save can also put an X-Unsent
' header first, then rereads its own output and rewrites the Subject line through EncodeSubject.
' Where MailWriter is missing, Save falls back to an SmtpClient writing into a temporary pickup
' folder.
Imports System
Imports System.Net.Mail
Imports System.Text
Imports System.Reflection
Imports System.IO
Imports System.Text.RegularExpressions

Module MailUtility

    ''' <summary>
    ''' Builds a MailWriter over a MemoryStream and lets the message write itself into it;
    ''' exceptions from Send are swallowed, so a failed message yields partial or empty text, and
    ''' ASCII decoding turns any byte above 127 into '?'.
    ''' </summary>
    Public Function ToEml(ByVal message As MailMessage) As String
        Dim mailWriterType As Type = GetType(SmtpClient).Assembly.GetType("System.Net.Mail.MailWriter")
        Using Stream As New MemoryStream()
            Dim mailWriter = mailWriterType.GetConstructor(BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(Stream)}, Nothing).Invoke({Stream})
            Dim Send As MethodInfo = GetType(MailMessage).GetMethod("Send", BindingFlags.Instance Or BindingFlags.NonPublic)
            Try
                ' The argument array must match the parameter list of the internal Send method on
                ' the running framework, or Invoke throws.
                Send.Invoke(message, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {mailWriter, True, True}, Nothing)
            Catch ex As Exception
            End Try
            ' Close completes the writer's output into the stream; ToArray is only read after it
            ' so that the trailing parts of the message are included.
            mailWriter.GetType().GetMethod("Close", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(mailWriter, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New [Object](-1) {}, Nothing)
            Return System.Text.Encoding.ASCII.GetString(Stream.ToArray())
        End Using
    End Function

    ''' <summary>
    ''' Only the directory part of filename is used: the client writes the message there under a
    ''' name it chooses itself, so no file named filename is created.
    ''' </summary>
    Public Sub SaveSmtp(ByVal message As MailMessage, ByVal filename As String)
        Using smtpClient As SmtpClient = New SmtpClient()
            smtpClient.UseDefaultCredentials = True
            smtpClient.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory
            smtpClient.PickupDirectoryLocation = Path.GetDirectoryName(filename)
            Try
                smtpClient.Send(message)
            Catch ex As Exception
                ' On failure the exception is written to the console and passed to the caller.
                Console.WriteLine("Exception caught: {0}", ex.ToString())
                Throw
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Produces an RFC 2047 encoded-word of the UTF-8 bytes, e.g. "Hi" gives bytes 48 69, Base64
    ''' "SGk=", result "=?UTF-8?B?SGk=?=".
    ''' </summary>
    Private Function EncodeSubject(subject As String) As String
        Dim base64 = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(subject))
        Return $"=?UTF-8?B?{base64}?="
    End Function


    Public Sub Save(ByVal message As MailMessage, ByVal filename As String, Optional ByVal addUnsentHeader As Boolean = True)
        ' Where System.Net.Mail has no MailWriter (Mono), an SmtpClient writes the message into a
        ' pickup folder of its own, under a name of its own, with the subject already encoded; it is
        ' copied to filename. (SaveSmtp's default credentials are not supported there.)
        If GetType(SmtpClient).Assembly.GetType("System.Net.Mail.MailWriter") Is Nothing Then
            ' A fresh random folder holds only the one file the client writes, which is why the
            ' first entry of GetFiles is taken as the message.
            Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
            Directory.CreateDirectory(folder)
            ' The header is added to the caller's message object itself, so it stays on that
            ' message after Save returns.
            If addUnsentHeader Then message.Headers.Add("X-Unsent", "1")
            Using smtpClient As New SmtpClient With {.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory, .PickupDirectoryLocation = folder}
                smtpClient.Send(message)
            End Using
            File.Copy(Directory.GetFiles(folder)(0), filename, True)
            Directory.Delete(folder, True)
            Return
        End If
        ' FileMode.Create truncates any existing file, and FileShare.Read lets others read it
        ' while it is being written.
        Using fs As FileStream = New FileStream(filename, FileMode.Create, FileAccess.Write, FileShare.Read)
            If (addUnsentHeader) Then
                Dim writer = New BinaryWriter(fs)
                ' Written straight to the stream before MailWriter starts, so "X-Unsent: 1"
                ' becomes the file's first header line.
                writer.Write(Encoding.UTF8.GetBytes("X-Unsent: 1" & Environment.NewLine))
            End If

            Dim mailWriterContentStream As Object = GetType(SmtpClient).Assembly.GetType("System.Net.Mail.MailWriter").GetConstructor(BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {GetType(Stream)}, Nothing).Invoke(New Object() {fs})

            Try
                GetType(MailMessage).GetMethod("Send", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(message, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Object() {mailWriterContentStream, True, True}, Nothing)
            Catch ex As Exception
                ' On failure the exception reaches the caller and the file keeps whatever was
                ' written up to then.
                Throw
            End Try

            ' Close must run before the Using disposes fs, so the writer's final output still
            ' reaches the open file.
            mailWriterContentStream.GetType().GetMethod("Close", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(mailWriterContentStream, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Object() {}, Nothing)
        End Using

        ' Rereads the file and replaces the first "Subject:" line with its encoded-word form, e.g.
        ' "Subject: Hi\r\n" becomes "Subject: =?UTF-8?B?SGk=?=\r\n", keeping the original line
        ' ending from group 2; any error here leaves the file as written.
        Try
            Dim fileContent = File.ReadAllBytes(filename)
            Dim fileContentString As String = Encoding.UTF8.GetString(fileContent)
            ' The lazy match stops at the first line break, so only the first physical line of the
            ' subject header is captured.
            Dim pattern = "Subject: (.+?)(\r\n|\n)"
            Dim matchResult = Regex.Match(fileContentString, pattern)

            If (matchResult.Success) Then
                Dim currentSubject = matchResult.Value
                Dim subject = matchResult.Groups(1).Value
                Dim newSubject = EncodeSubject(subject)
                Dim encodedTitle = "Subject: " & newSubject & matchResult.Groups(2).Value
                ' String.Replace changes every occurrence of the matched line in the whole file,
                ' not just the header.
                fileContentString = fileContentString.Replace(currentSubject, encodedTitle)
                File.WriteAllBytes(filename, Encoding.UTF8.GetBytes(fileContentString))
            End If
        Catch ex As Exception
        End Try
    End Sub


End Module
