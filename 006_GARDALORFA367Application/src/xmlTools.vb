Imports System.IO
Imports System.Text
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports GARDALOR.FA367.Toolbox

''' <summary>
''' Beschreibung zu xmlTools.
''' </summary>
Public Class xmlTools

    ''' <summary>
    ''' Text source of the AES key; it is padded or cut to KEYSIZE \ 8 characters before use.
    ''' </summary>
    Private Const DX_KEY As String = "CHANGE_ME"
    Private Const DX_IV As String = "CHANGE_ME_IV"

    ''' <summary>
    ''' Both sizes are in bits. KEYSIZE \ 8 = 16 gives the key length in characters, and since ASCII
    ''' encodes one byte per character, also in bytes. This matches AES-128 with its 128-bit block.
    ''' </summary>
    Private Shared KEYSIZE As Integer = 128
    Private Shared BLOCKSIZE As Integer = 128

    ''' <summary>
    ''' Deserializes the whole file into the caller's variable through ByRef. Unlike LoadDecryptXML,
    ''' a missing file or malformed XML throws to the caller; the Using block still closes the
    ''' stream.
    ''' </summary>
    Public Shared Sub LoadXML(Of T)(ByRef ObjectToLoad As T, ByVal Filename As String)
        Dim x As New XmlSerializer(GetType(T))
        Using fs As New FileStream(Filename, FileMode.Open)
            ObjectToLoad = x.Deserialize(fs)
            fs.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the deserialized object, read through the AES stream when IsEncrypted is True and
    ''' from the plain file otherwise. If the decryptor cannot be opened, or any error occurs, it
    ''' returns the default of T (Nothing for classes); errors also show a message box. ObjectToLoad
    ''' is ByVal, so callers must use the return value.
    ''' </summary>
    Public Shared Function LoadDecryptXML(Of T)(ByVal ObjectToLoad As T, ByVal Filename As String,
                                                Optional ByVal IsEncrypted As Boolean = True) As T
        Dim x As New XmlSerializer(GetType(T))
        Try
            If IsEncrypted Then
                Using fs As Stream = GetDecryptorStream(Filename)
                    If fs Is Nothing Then Return Nothing
                    ObjectToLoad = x.Deserialize(fs)
                    fs.Close()
                End Using
            Else
                Using fs As Stream = New FileStream(Filename, FileMode.Open, FileAccess.Read)
                    ObjectToLoad = x.Deserialize(fs)
                    fs.Close()
                End Using
            End If
            Return ObjectToLoad
        Catch ex As Exception
            Messaging.ShowErrBox("Fehler beim Lesen / entschlüsseln der Datei '" & Filename & "'!",
                       ex, MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Function
    ''' <summary>
    ''' Writes the data as XML of objType, encrypted or plain, replacing any existing file. It
    ''' returns True on success. On a serialization error it shows the message plus up to seven
    ''' inner exception messages, one per line, and returns False. Errors while opening the file are
    ''' not caught. In the encrypted case, End Using disposes the CryptoStream, which writes the
    ''' final padded block.
    ''' </summary>
    Public Shared Function SaveEncXML(ByRef Filename As String, ByVal DataToSerialize As Object,
                                      ByVal objType As Type,
                                      Optional ByVal Encrypted As Boolean = True) As Boolean
        If Encrypted Then
            Using fs As Stream = GetEncryptedXmlStream(Filename, DataToSerialize)
                Try
                    Dim x_fs As New XmlSerializer(objType)
                    x_fs.Serialize(fs, DataToSerialize)
                Catch ex As Exception
                    Dim iex As Exception = ex.InnerException
                    Dim i As Integer = 0
                    Dim N As String = ""
                    While iex IsNot Nothing And i < 7
                        N = N & vbCrLf & iex.Message
                        iex = iex.InnerException
                        i = i + 1
                    End While

                    MsgBox(ex.Message & N)
                    Exit Function
                End Try
            End Using
        Else
            Using fs As Stream = New FileStream(Filename, FileMode.Create)
                Try
                    Dim x_fs As New XmlSerializer(objType)
                    x_fs.Serialize(fs, DataToSerialize)
                Catch ex As Exception
                    Dim iex As Exception = ex.InnerException
                    Dim i As Integer = 0
                    Dim N As String = ""
                    While iex IsNot Nothing And i < 7
                        N = N & vbCrLf & iex.Message
                        iex = iex.InnerException
                        i = i + 1
                    End While

                    MsgBox(ex.Message & N)
                    Exit Function
                End Try
            End Using
        End If
        Return True
    End Function

    Public Enum EncryptionEnum
        FromFilename
        Encrypted
        NotEncrypted
    End Enum

    ''' <summary>
    ''' Concatenates str number times. Zero or a negative count gives an empty string; Repeat("0",
    ''' 3) gives "000".
    ''' </summary>
    Public Shared Function Repeat(ByVal str As String, ByVal number As Integer) As String
        Dim result As String = ""
        For i As Integer = 1 To number
            result = result & str
        Next
        Return result
    End Function

    ''' <summary>
    ''' Creates or overwrites the file and wraps it in a write-mode CryptoStream. The caller must
    ''' dispose the returned stream so the last block is flushed to disk.
    ''' </summary>
    Private Shared Function GetEncryptedXmlStream(ByVal FileName As String, ByVal DataToSerialize As Object) As Stream
        Dim fs As FileStream = New FileStream(FileName, FileMode.Create, FileAccess.Write)

        ' Appending sixteen "0" characters and keeping the left 16 always yields exactly 16
        ' characters. For example, a 10-character text becomes those 10 plus six zeros.
        Dim key As String = Left(DX_KEY & Repeat("0", KEYSIZE \ 8), KEYSIZE \ 8)

        Dim aes As ICryptoTransform
        ' KeySize and BlockSize are set before Key and IV, because changing a size discards any
        ' key or IV already assigned. The same 16 bytes serve as key and IV. GetDecryptorStream
        ' derives them identically, otherwise files written here could not be read.
        With New AesCryptoServiceProvider With {.BlockSize = BLOCKSIZE, .KeySize = KEYSIZE, .Padding = PaddingMode.PKCS7,
                                               .Key = Encoding.ASCII.GetBytes(Left(key, KEYSIZE \ 8)),
                                               .IV = Encoding.ASCII.GetBytes(Left(key, KEYSIZE \ 8))}
            aes = .CreateEncryptor
        End With
        Return New CryptoStream(fs, aes, CryptoStreamMode.Write)
    End Function


    ''' <summary>
    ''' Mirrors the encryption settings and opens the file read-only inside a read-mode
    ''' CryptoStream. If the file cannot be opened, it shows an error box and returns Nothing, which
    ''' LoadDecryptXML checks. A wrong key or damaged data only fails later, while reading during
    ''' deserialization.
    ''' </summary>
    Private Shared Function GetDecryptorStream(ByVal Filename As String) As Stream
        Try
            Dim aes_c As New AesCryptoServiceProvider()
            Dim key As String = Left(DX_KEY & Repeat("0", KEYSIZE \ 8), KEYSIZE \ 8)

            With aes_c
                .BlockSize = BLOCKSIZE
                .KeySize = KEYSIZE
                .Padding = PaddingMode.PKCS7
                .Key = Encoding.ASCII.GetBytes(Left(key, KEYSIZE \ 8))
                .IV = Encoding.ASCII.GetBytes(Left(key, KEYSIZE \ 8))
            End With

            Dim fs As New FileStream(Filename, FileMode.Open, FileAccess.Read)
            Dim aesDecrypt As ICryptoTransform = aes_c.CreateDecryptor(aes_c.Key, aes_c.IV)

            Return New CryptoStream(fs, aesDecrypt, CryptoStreamMode.Read)
        Catch ex As Exception
            Messaging.ShowErrBox("Fehler beim Lesen / entschlüsseln der Datei '" & Filename & "'!",
                       ex, MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Function


End Class
