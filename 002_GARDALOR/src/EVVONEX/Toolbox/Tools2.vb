' Shared helper routines for a Windows Forms application: sending the application version to a
' licensing URL, resolving program, data and document folders, checking and cleaning names, file
' names and e-mail addresses, and spelling numbers out as German words. Every method is Shared and
' keeps no state, reading only application metadata, the registry, the file system or its
' arguments. The folder helpers form a chain: InstallationSourceFolder and HilfeAnzeigen build on
' ProgramDataPath, which picks its folder from the result of RunInVisualStudio. BetragInWorten
' splits a number into three-digit groups and hands each to GetGruppe, and CouldBeVariableName
' relies on CharOnly.
Imports System.Dynamic
Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Windows.Forms
Imports HtmlAgilityPack
Imports Microsoft.Win32

Namespace EVVONEX.Toolbox
Public Class Tools2
    Private Const TeamviewerExeName As String = "TeamViewerQS_de_solremex.exe"

    ''' <summary>
    ''' Base address for Test and Test2; it ends in "lic=", so whatever is appended becomes the
    ''' value of that query parameter.
    ''' </summary>
    Public Const baseL = "https://licensing.example/check.php?lic="

    ''' <summary>
    ''' Sends one GET request carrying the license placeholder, the application version and a fixed
    ''' status suffix, and ignores the reply. Every exception is swallowed, so a caller never sees a
    ''' network failure.
    ''' </summary>
    Public Shared Sub Test()
        Dim wrs As HttpWebResponse = Nothing
        Dim wrq As HttpWebRequest = Nothing
        Dim lic As String = ""
        Dim stacktxt = "_UpdateCheck__EXC__OK__STACK__None)"

        Try
            lic = baseL & "YOUR-LICENSE-ID&ver=" & My.Application.Info.Version.ToString & stacktxt
            Debug.Print(lic)
            wrq = HttpWebRequest.Create(lic)
            ' The timeout is 1000 ms, so an unreachable server delays the caller by about a second
            ' at most.
            wrq.Timeout = 1000
            wrs = wrq.GetResponse
        Catch ex As Exception
            Dim i = 0
        End Try

        ' Closing the response stream releases the connection. If the request failed, wrs is still
        ' Nothing and this Try absorbs the resulting exception.
        Try
            wrs.GetResponseStream.Close()
        Catch ex As Exception
            Dim i = 0
        End Try

    End Sub

    ''' <summary>
    ''' Same request as Test, but an optional text is cleaned and appended after the version with an
    ''' "__EXEC__" marker. The timeout is 500 ms.
    ''' </summary>
    Public Shared Sub Test2(Optional Zusatz As String = "")
        Dim wrs As HttpWebResponse = Nothing
        Dim wrq As HttpWebRequest = Nothing
        Dim lic As String = ""

        Try
            If Zusatz = "" Then
                lic = baseL & "YOUR-LICENSE-ID&ver=" & My.Application.Info.Version.ToString
            ElseIf Zusatz <> "" Then
                ' CRLF pairs are replaced first so that each pair becomes a single "_". Afterwards
                ' a leftover lone CR becomes "." and a lone LF is left as it is. Example: "Fehler
                ' in Modul/A" becomes "Fehler_in_Modul#A".
                Dim k = Replace(Zusatz, vbCrLf, "_")
                k = Replace(k, vbCr, ".")
                k = Replace(k, "/", "#")
                k = Replace(k, " ", "_")
                lic = baseL & "YOUR-LICENSE-ID&ver=" & My.Application.Info.Version.ToString & "_" & k & "__EXEC__"
            End If

            Debug.Print(lic)
            wrq = HttpWebRequest.Create(lic)
            wrq.Timeout = 500
            wrs = wrq.GetResponse
        Catch ex As Exception
            Dim i = 0
        End Try

        Try
            wrs.GetResponseStream.Close()
        Catch ex As Exception
            Dim i = 0
        End Try


    End Sub

    ''' <summary>
    ''' CodeBase is a file URI. UriBuilder.Path returns the escaped path, UnescapeDataString turns
    ''' sequences such as %20 back into spaces, and GetDirectoryName drops the assembly file name.
    ''' </summary>
    Public Shared Function GetProgramPath() As String
        Dim CodeBase = Reflection.Assembly.GetExecutingAssembly().CodeBase
        Dim UriBuilderCodeBase = New UriBuilder(CodeBase)
        Dim CodeBase_Path = Uri.UnescapeDataString(UriBuilderCodeBase.Path)
        Dim executingAssemblyPath As String = Path.GetDirectoryName(CodeBase_Path)
        Return executingAssemblyPath
    End Function


    ''' <summary>
    ''' Returns True only for a non-empty name that starts with a letter a to z, in either case, and
    ''' contains only those letters, ö, ä, ü, ß, digits and underscore. An umlaut as the first
    ''' character is rejected. The filtered copy matches the lowered name only when CharOnly removed
    ''' nothing.
    ''' </summary>
    Public Shared Function CouldBeVariableName(Name As String) As Boolean
        If Len(Name) > 0 AndAlso InStr("abcdefghijklmnopqrstuvwxyz", Left(Name, 1).ToLower) > 0 Then
            If CharOnly(Name.ToLower, "abcdefghijklmnopqrstuvwxyzöäüß1234567890_") = Name.ToLower Then
                Return True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Keeps each character of Expression that occurs in ValidChars and preserves their order, so
    ''' CharOnly("a-b1", "ab") gives "ab". The test is case-sensitive, and an empty Expression gives
    ''' "".
    ''' </summary>
    Public Shared Function CharOnly(Expression As String, ValidChars As String) As String
        Dim strResult As String = ""
        Dim strChar As String
        Dim i As Integer

        For i = 1 To Expression.Length
            strChar = Mid(Expression, i, 1)
            If InStr(ValidChars, strChar) > 0 Then strResult += strChar
        Next i

        CharOnly = strResult
    End Function

    ''' <summary>
    ''' Reads the identifier of processor 0 from the registry. Any identifier that contains "x86"
    ''' yields "32", and every other value yields "64".
    ''' </summary>
    Public Shared Function GetSystemArchitecture() As String
        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("Hardware\Description\System\CentralProcessor\0")
        Dim processorName = key.GetValue("Identifier").ToString()
        If processorName.Contains("x86") Then
            Return "32"
        Else
            Return "64"
        End If
    End Function

    Public Shared Function InstallationSourceFolder(Optional filename As String = "") As String
        ' A leading backslash would make Path.Combine treat filename as rooted and discard the
        ' earlier parts, so one is stripped. For example, "\setup.exe" becomes
        ' ProgramDataPath\ProductName\setup.exe.
        If Left(filename, 1) = "\" Then filename = Mid(filename, 2)
        Dim ProgrammDataPath = ProgramDataPath()
        Dim fileN = Path.Combine(ProgrammDataPath, My.Application.Info.ProductName, filename)
        Return fileN
    End Function

    Public Shared Function ValidFileName(ByVal psFileName As String) As String
        Dim pnCount As Integer = 0
        Dim pnCount2 As Integer = 0
        Dim pnPos As Integer = 0
        Dim ValidChars As String
        Dim InvalidChars As String
        Dim InvalidChar As String
        Dim ReplaceChar As String
        'IN: psFileName   - Filename (short or full filename to be verified)
        'OUT:ValidFileName- Filename but all invalid characters are replaced with replace character

        ValidChars = "[a]-[z][A]-[Z]0123456789_."
        ' Each of these characters, including space, double quote, CR and LF, is replaced by "_".
        InvalidChars = "@/:*?<>|, """ & vbCr & vbLf
        ReplaceChar = "_"

        'Initialize result with input
        ValidFileName = psFileName

        For pnCount = 1 To Len(InvalidChars)
            InvalidChar = Mid(InvalidChars, pnCount, 1)
            ' The first search runs on psFileName and later ones on ValidFileName. This works
            ' because each replacement keeps the length, so positions stay aligned.
            pnPos = InStr(psFileName, InvalidChar)
            Do While pnPos > 0
                ValidFileName = Left(ValidFileName, pnPos - 1) + ReplaceChar + _
                Mid(ValidFileName, pnPos + 1, Len(ValidFileName))
                pnPos = InStr(ValidFileName, InvalidChar)
            Loop
        Next pnCount

        'possible only one replace char betwheen two valid chars
        Dim result As String = ""
        ' Repeats until a full pass changes nothing, so runs of "_" and dots next to "_" collapse
        ' to one "_". Example: "my file?.txt" becomes "my_file_.txt" and then "my_file_txt", which
        ' drops the dot before the extension.
        Do Until result = ValidFileName
            result = ValidFileName
            ValidFileName = Replace(ValidFileName, "_._", "_")
            ValidFileName = Replace(ValidFileName, "._", "_")
            ValidFileName = Replace(ValidFileName, "_.", "_")
            ValidFileName = Replace(ValidFileName, "__", "_")
        Loop

    End Function

    Public Shared Function DirExists(ByVal DirName As String) As Boolean
        ' If the check raises an error, the function returns its default value of False.
        On Error Resume Next ' Ignore possible error

        DirExists = My.Computer.FileSystem.DirectoryExists(
            DirName)
    End Function

    Public Shared Function IsValidEMail(mail As String) As Boolean
        If Not IsNothing(mail) Then
            Dim mailTrim = mail.Trim
            Dim whereAt = InStr(mailTrim, "@")
            If whereAt < 2 Then Return False
            Dim xh = CountCharacter(mail, "@"c)
            If xh <> 1 Then Return False

            Dim whereDot As Integer = InStr(StrReverse(mailTrim), ".")
            If whereDot < 3 Then Return False
            Return True
        End If
        Return False
    End Function

    Public Shared Function CountCharacter(value As String, ch As Char) As Integer
        Return value.Count(Function(c As Char) c = ch)
    End Function

    ''' <summary>
    ''' Opens the contract PDF in the program data folder with the shell's associated application. A
    ''' missing file gives an information message. If the start fails, the user is told to install a
    ''' PDF reader and a download page opens in the default browser.
    ''' </summary>
    Public Shared Sub HilfeAnzeigen()
        Dim dateipfad As String = Path.Combine(ProgramDataPath(), "fenvodorVertrag.pdf")

        If System.IO.File.Exists(dateipfad) = False Then
            Messaging.ShowMsgBox(
                "Das System kann die Datei '" & dateipfad &
                "' nicht finden. Bitte überprüfen Sie Ihre Installation oder wenden Sie sich an fenbeBex!" & vbNewLine &
                "Sie erreichen uns telefonisch unter +49 (30) 1234 5678 oder per EMail an info@vendor.example",
                MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            'Kann Datei geöffnet werden?
            Try
                System.Diagnostics.Process.Start(dateipfad)
            Catch ex As Exception
                Messaging.ShowMsgBox(
                    "Die Hilfe-Datei konnte nicht geöffnet werden! Bitte installieren Sie eine Anwendung zum Öffnen von PDF-Dateien," &
                    " z.B. den kostenlosen Foxit Reader!",
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim fr As String = "http://www.foxitsoftware.com/german/downloads/"
                System.Diagnostics.Process.Start(fr)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the executable folder is on drive P:\ (in any case). It also returns True
    ''' on "F:\" (exact case) when the path contains "\source\solution\" or "\source.solution", plus
    ''' "\bin", plus "\debug" or "\release". Every other location gives False.
    ''' </summary>
    Public Shared Function RunInVisualStudio() As Boolean
        Dim Pfad As String
        Pfad = Path.GetDirectoryName(Application.ExecutablePath)
        'Aufruf aus Visual Studio:
        If Left(Pfad, 3).ToUpper <> "P:\" Then
            If Left(Pfad, 3) = "F:\" Then
                If Pfad.ToLower.Contains("\source\solution\") OrElse Pfad.ToLower.Contains("\source" & ".solution") Then
                    If Pfad.ToLower.Contains("\bin") Then
                        Return Pfad.ToLower.Contains("\debug") OrElse Pfad.ToLower.Contains("\release")
                    End If
                End If
            End If
            Return False
        End If
        Return True
    End Function

    Public Shared Function ProgramDataPath() As String

        Dim ProgrammePfad As String
        Dim CommonApplicationDataHier As String = System.Environment.GetFolderPath(
            Environment.SpecialFolder.ProgramFilesX86)
        Dim AppDataHierSub = Path.Combine(CommonApplicationDataHier, My.Application.Info.CompanyName, My.Application.Info.ProductName)


        Dim x = My.Application.Info.DirectoryPath
        ' The assembly is located through GetType(Tools), so the folder is that of the assembly
        ' defining Tools.
        Dim x1 = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetAssembly(GetType(Tools)).Location)
        Dim x2 = Path.GetDirectoryName(Application.ExecutablePath)

        ' Inside the development layout the path is ProgramFilesX86\CompanyName\ProductName.
        ' Everywhere else it is the deployed assembly folder.
        If RunInVisualStudio() = True Then
            ProgrammePfad = AppDataHierSub
        Else
            ProgrammePfad = x1
        End If

        Return ProgrammePfad
    End Function

    Public Shared Function ProgramDocumentPath() As String
        Dim ProgDocPath As String = Path.Combine(
            System.Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments),
            My.Application.Info.CompanyName,
            My.Application.Info.ProductName)
        ' If the common documents folder came back without a drive, the path is rooted at C:\.
        If ProgDocPath.Contains(":\") = False Then
            ProgDocPath = Path.Combine("C:\", ProgDocPath)
        End If
        Return ProgDocPath
    End Function

    ''' <summary>
    ''' Pads with zeros and keeps the last digits characters. strzero(42, 5) builds "0000042" and
    ''' returns "00042". A number with more digits is cut from the left, so strzero(12345, 3) gives
    ''' "345".
    ''' </summary>
    Public Shared Function strzero(ByVal Number As Integer, ByVal digits As Integer) As String
        'Funktion setzt Nullen vor eine Zahl
        Dim nret As String = Repeat("0", digits) & Number
        Return Right(nret, digits)

    End Function
    Public Shared Function Repeat(ByVal str As String, ByVal numberOfTimes As Integer) As String
        'Funktion setzt einen Text n-mal hintereinander
        Dim s As String = ""
        For i = 1 To numberOfTimes
            s = s & str
        Next
        Return s

    End Function
    ''' <summary>
    ''' Fix drops the fractional part, and the absolute value is padded to 12 digits and read as
    ''' four three-digit groups: billions, millions, thousands and units. Example: 2001 becomes
    ''' "000000002001". Group 3 "002" gives "zwei"+"tausend" and group 4 "001" gives "eins", so the
    ''' result is "zweitausendeins".
    ''' </summary>
    Public Shared Function BetragInWorten(ByVal Betrag As Double) As String
        'Funktion gibt eine Zahl in Worten aus
        Dim n As Integer, Gruppe As String
        Dim Deutsch(3) As String, Deutsch2(3) As String, Ausgabe(4) As String
        If Betrag = 0 Then
            Return "null"
        End If

        Deutsch(1) = "einemilliarde"
        Deutsch2(1) = "milliarden"
        Deutsch(2) = "einemillion"
        Deutsch2(2) = "millionen"
        Deutsch(3) = "eintausend"
        Deutsch2(3) = "tausend"
        'Zahl in Gruppen zu je 3 Stellen formatieren und als String-Wert zurückgeben
        Dim Input = LTrim(Str(Fix(Math.Abs(Betrag))))
        Input = Repeat("0", 12 - Len(Input)) & Input

        For n = 1 To 4
            Gruppe = Mid(Input, (n - 1) * 3 + 1, 3)
            If Gruppe <> "000" Then
                If n <> 4 Then
                    ' A group of exactly one takes the singular word, such as "einemillion",
                    ' instead of "eins"+"millionen".
                    If Gruppe = "001" Then
                        Ausgabe(n) = Deutsch(n)
                    Else
                        Ausgabe(n) = GetGruppe(Gruppe) & Deutsch2(n)
                    End If
                Else
                    Ausgabe(n) = GetGruppe(Gruppe)
                End If
            End If
        Next
        Return If(Betrag < 0, "minus", "") & Ausgabe(1) & Ausgabe(2) & Ausgabe(3) & Ausgabe(4)
    End Function
    ''' <summary>
    ''' Puts a space before every capital A to Z, Ä, Ü or Ö except the first character.
    ''' "KundenAdresse" becomes "Kunden Adresse", and consecutive capitals are split one by one, so
    ''' "ABC" becomes "A B C".
    ''' </summary>
    Public Shared Function SeperateCamelCase(Text As String) As String
        'Funktion trennt alles was groß ist mit " " ab
        Dim sblind As String = ""
        Dim counter = 0
        For Each c As Char In Text
            If (counter > 0) Then
                Select Case c
                    Case "A"c To "Z"c, "Ä"c, "Ü"c, "Ö"c
                        sblind = sblind & " "
                    Case Else
                End Select

            End If
            counter = counter + 1
            sblind = sblind & c
        Next

        Return sblind

    End Function
    ''' <summary>
    ''' Choose is 1-based, so digits are offset by +1, teens by -9 (10 maps to "zehn") and tens by
    ''' -1 (2 maps to "zwanzig"). Example "345": "dreihundert", then units "fünf"+"und", then tens
    ''' "vierzig", which joins to "dreihundertfünfundvierzig".
    ''' </summary>
    Private Shared Function GetGruppe(ByVal Gruppe As String) As String
        'Funktion gibt einen Dreier-Block in Worten aus.
        Dim Einer As String = "", Zehner As String = "", Zehner2 As String = ""

        'Hunderte
        If Val(Mid(Gruppe, 1, 1)) > 0 Then
            If Mid(Gruppe, 1, 1) = "1" Then
                Einer = "einhundert"
            Else
                Einer = CStr(Choose(Val(Mid(Gruppe, 1, 1)) + 1, "null", "eins", "zwei", "drei", "vier", "fünf", "sechs", "sieben", "acht", "neun")) & "hundert"
            End If
        End If
        If Val(Right(Gruppe, 2)) >= 10 And Val(Right(Gruppe, 2)) < 20 Then
            'Zahlen von 10 bis 19
            Zehner2 = CStr(Choose(Val(Right(Gruppe, 2)) - 9, "zehn", "elf", "zwölf", "dreizehn", "vierzehn", "fünfzehn", "sechzehn", "siebzehn", "achtzehn", "neunzehn"))
        Else
            If Val(Mid(Gruppe, 2, 1)) > 1 Then
                'Zehner zwischen 20 und 99
                Zehner = CStr(Choose(Val(Mid(Gruppe, 2, 1)) - 1, "zwanzig", "dreißig", "vierzig", "fünfzig", "sechzig", "siebzig", "achtzig", "neunzig"))
            End If
            If Val(Mid(Gruppe, 3, 1)) > 0 Then
                If Zehner = "" Then
                    'Einzahl
                    Zehner2 = CStr(Choose(Val(Mid(Gruppe, 3, 1)) + 1, "null", "eins", "zwei", "drei", "vier", "fünf", "sechs", "sieben", "acht", "neun"))
                Else
                    'Mehrzahlen
                    If Mid(Gruppe, 3, 1) = "1" Then
                        ' A units digit of 1 before a tens word becomes "einund", as in
                        ' "einundzwanzig", rather than "einsund".
                        Zehner2 = "einund"
                    Else
                        Zehner2 = CStr(Choose(Val(Mid(Gruppe, 3, 1)) + 1, "null", "eins", "zwei", "drei", "vier", "fünf", "sechs", "sieben", "acht", "neun")) & "und"
                    End If
                End If
            End If
        End If
        ' Units are placed before tens, as German word order requires.
        Return Einer & Zehner2 & Zehner
    End Function

    ''' <summary>
    ''' Without explicit values these members are 0 and 1.
    ''' </summary>
    Public Enum StichwortTabelle
        StichwortAdr
        StichwortAp
    End Enum

    Public Enum OKButtonText
        Auswertung
        Hinzufügen
    End Enum

End Class
End Namespace
