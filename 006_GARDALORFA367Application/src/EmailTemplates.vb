' Manages e-mail templates stored as UTF-8 .mail367 files under DefaultFolder\.EMailVorlagen, one
' subfolder per ReceipientType, and turns them into HTML mail text. GetTemplateDir resolves and
' creates the folder, GetTemplateFiles lists it with the Standard file first, and LoadTemplate
' normalizes the requested name and falls back to Standard.mail367, letting EnsureDefaultTemplates
' write built-in texts when even that is missing. ParseTemplateContent splits a file into a
' subject from a leading "BETREFF:" line and a body. RenderTemplate turns body lines into
' paragraphs and fills placeholders via ReplaceVariables from the address, the document and
' ToolsSettings.
Option Explicit On

Imports GARDALOR.FA367
Imports GARDALOR.FA367.DocServer

''' <summary>
''' Modul zum Laden und Verwalten von E-Mail-Vorlagen.
''' Vorlagen liegen als .mail367-Dateien im Verzeichnis ".EMailVorlagen", je Empfängertyp in einem Unterordner.
''' 
''' Format der Vorlagen-Datei:
'''   Zeile 1:    BETREFF: Betreffzeile
'''   Zeile 2:    (leer)
'''   Ab Zeile 3: Email-Body (Zeilen werden zu HTML-Absätzen)
'''   
''' Platzhalter:
'''   {ANREDE}, {AN}, {TITEL}, {VORNAME}, {NAME}, {NAME2},
'''   {STRASSE}, {PLZ}, {ORT}, {EMAIL},
'''   {INSACHEN}, {AKTENZEICHEN}, {WVL}, {MAHNSTUFE},
'''   {GLÄUBIGER_NAME}, {SCHULDNER_NAME},
'''   {REST_GESAMT}, {SUMME}, {FORDERUNGEN}, {KOSTEN}, {ZINSEN}, {ZAHLUNGEN}, {TAGESZINSEN},
'''   {DATUM}, {OBJEKT}, {MIETERNUMMER}, {VERTRAGSNUMMER},
'''   {RVG_BETRAG_NETTO}, {RVG_BETRAG_BRUTTO}, {RVG_MWST_SATZ}, {RVG_BETRAG_MWST},
'''   {RA_EMAIL}, {RA_NAME}, {RA_STRASSE}, {RA_TELEFON}, {RA_FAX}, {RA_PLZ_ORT},
'''   {SCHULDNER_ZEICHEN}, {GLÄUBIGER_ZEICHEN}, {UEBERWEISUNG}, {KONTODATEN},
'''   {ABSENDERORT}, {ABSENDERQUER}
''' </summary>
Public Module EmailTemplates

    ''' <summary>
    ''' Result of ParseTemplateContent; both parts default to "" so a file without a subject line
    ''' gives an empty Subject instead of Nothing.
    ''' </summary>
    Public Class TemplateData
        Public Property Subject As String = ""
        Public Property Body As String = ""
    End Class

    ' ----------------------------------------------------------------
    '  Konstanten
    ' ----------------------------------------------------------------
    Public Const TEMPLATE_DIR As String = ".EMailVorlagen"
    ''' <summary>
    ''' GetDisplayName tests this ending case-sensitively while GetFileName and the load and save
    ''' paths ignore case, so "Brief.MAIL367" keeps its ending as a display name.
    ''' </summary>
    Public Const TEMPLATE_EXT As String = ".mail367"

    ' ----------------------------------------------------------------
    '  Feste Vorlagen-Namen
    ' ----------------------------------------------------------------

    Public Const DEFAULT_TEMPLATE As String = "Standard.mail367"
    ''' <summary>
    ''' Equals GetDisplayName(DEFAULT_TEMPLATE), the name shown for the fallback template.
    ''' </summary>
    Public Const DEFAULT_TEMPLATE_DISPLAYNAME As String = "Standard"

    ' Unterordner pro Empfängertyp
    Public Const SUBDIR_SCHULDNER As String = "Schuldner"
    Public Const SUBDIR_GLÄUBIGER As String = "Gläubiger"
    Public Const SUBDIR_OHNE As String = "Ohne"

    ' ----------------------------------------------------------------
    '  DisplayName <-> Dateiname Konvertierung
    ' ----------------------------------------------------------------

    ''' <summary>
    ''' DisplayName ist ohne die Endung ".mail367"
    ''' </summary>
    Public Function GetDisplayName(filename As String) As String
        ' "Standard.mail367" becomes "Standard"; a name without the ending is returned unchanged.
        If filename.EndsWith(TEMPLATE_EXT) Then
            Return filename.Substring(0, filename.Length - TEMPLATE_EXT.Length)
        Else
            Return filename
        End If
    End Function

    ''' <summary>
    ''' Dateiname ist immer mit der Endung ".mail367"
    ''' </summary>
    Public Function GetFileName(displayName As String) As String
        ' "Mahnung" becomes "Mahnung.mail367"; a name already ending in ".mail367" in any case is
        ' returned as is.
        If Not displayName.EndsWith(TEMPLATE_EXT, StringComparison.OrdinalIgnoreCase) Then
            Return displayName + TEMPLATE_EXT
        Else
            Return displayName
        End If
    End Function


    ''' <summary>
    ''' Vorlagendateien liegen je nach Empfängertyp (Schuldner, Gläubiger, Ohne) in Unterordnern
    ''' </summary>
    Public Function GetTemplateDir(Optional receipientType As ReceipientType = ReceipientType.Schuldner) As String
        ' The folder is created on every call if missing, so callers that list, load or save in it
        ' never need their own existence check.
        Dim baseDir As String = IO.Path.Combine(My.Application.DefaultFolder, TEMPLATE_DIR)
        Dim subDirName As String = GetSubdirName(receipientType)
        Dim dir As String = IO.Path.Combine(baseDir, subDirName)
        If Not IO.Directory.Exists(dir) Then
            IO.Directory.CreateDirectory(dir)
        End If
        Return dir
    End Function

    Public Function GetSubdirName(receipientType As ReceipientType) As String
        Select Case receipientType
            Case ReceipientType.Schuldner
                Return SUBDIR_SCHULDNER
            Case ReceipientType.Gläubiger
                Return SUBDIR_GLÄUBIGER
            Case ReceipientType.Ohne
                Return SUBDIR_OHNE
            ' Values outside the three known members share the Schuldner folder, the same as the
            ' optional default of GetTemplateDir.
            Case Else
                Return SUBDIR_SCHULDNER
        End Select
    End Function

    ' ----------------------------------------------------------------
    '  Empfängertyp
    ' ----------------------------------------------------------------
    Public Enum ReceipientType
        ''' <summary>
        ''' EnsureDefaultTemplates iterates all members, so a new member also needs a case in
        ''' GetSubdirName and GetDefaultTemplateContent; otherwise it maps to the Schuldner folder
        ''' and gets no built-in text.
        ''' </summary>
        Schuldner
        Gläubiger
        Ohne
    End Enum

    ' ----------------------------------------------------------------
    '  Laden
    ' ----------------------------------------------------------------

    Public Function GetTemplateFiles(receipientType As ReceipientType) As List(Of String)
        Dim dir = GetTemplateDir(receipientType)
        Dim list As New List(Of String)
        ' GetTemplateDir has just created the folder, so this mainly covers a creation that did
        ' not take effect; the caller then gets an empty list.
        If Not IO.Directory.Exists(dir) Then Return list
        ' Only bare file names are returned, ready to pass back to LoadTemplate or DeleteTemplate
        ' with the same recipient type.
        For Each fn In IO.Directory.GetFiles(dir, "*.mail367")
            list.Add(IO.Path.GetFileName(fn))
        Next
        ' The default template is compared case-sensitively and always sorts first, the rest
        ' ordinally ignoring case: {"b.mail367", "Standard.mail367", "A.mail367"} becomes
        ' Standard, A, b.
        list.Sort(Function(a, b)
                      If a = b Then Return 0
                      If a = DEFAULT_TEMPLATE Then Return -1
                      If b = DEFAULT_TEMPLATE Then Return 1
                      Return String.Compare(a, b, StringComparison.OrdinalIgnoreCase)
                  End Function)
        Return list
    End Function

    Public Function LoadTemplate(filename As String, receipientType As ReceipientType) As TemplateData
        Dim dir As String = GetTemplateDir(receipientType)
        ' Normalizing strips any directory part, so the requested name can only point into this
        ' type's folder.
        filename = NormalizeTemplateFilename(filename)
        Dim fullPath As String = IO.Path.Combine(dir, filename)
        If Not IO.File.Exists(fullPath) Then
            ' A missing requested file is not an error: the Standard template of the same type is
            ' used instead.
            fullPath = IO.Path.Combine(dir, DEFAULT_TEMPLATE)
            If Not IO.File.Exists(fullPath) Then
                ' EnsureDefaultTemplates writes Standard.mail367 into each type's folder, so the
                ' rebuilt path exists before the read below; read errors still propagate to the
                ' caller.
                EnsureDefaultTemplates()
                fullPath = IO.Path.Combine(dir, DEFAULT_TEMPLATE)
            End If
        End If
        ' Reading with UTF-8 matches the encoding SaveTemplate writes, so umlauts such as in
        ' "Gläubiger" survive a save and load round trip.
        Return ParseTemplateContent(IO.File.ReadAllText(fullPath, System.Text.Encoding.UTF8))
    End Function

    ''' <summary>
    ''' Null, empty or whitespace-only names fall back to the default; otherwise the name is
    ''' trimmed, reduced to its file part and given the ending, e.g. " sub\Brief " becomes
    ''' "Brief.mail367".
    ''' </summary>
    Private Function NormalizeTemplateFilename(filename As String) As String
        If String.IsNullOrWhiteSpace(filename) Then
            Return DEFAULT_TEMPLATE
        End If

        Dim result As String = IO.Path.GetFileName(filename.Trim())
        ' Covers input that is only a directory, such as "sub\", whose file part is empty.
        If String.IsNullOrWhiteSpace(result) Then
            Return DEFAULT_TEMPLATE
        End If
        If Not result.EndsWith(TEMPLATE_EXT, StringComparison.OrdinalIgnoreCase) Then
            result = GetFileName(result)
        End If
        Return result
    End Function

    ' ----------------------------------------------------------------
    '  Speichern und Löschen
    ' ----------------------------------------------------------------
    Public Sub SaveTemplate(filename As String, content As String, receipientType As ReceipientType)
        ' Unlike LoadTemplate the name is used as given apart from the ending, e.g. "Brief" is
        ' written as "Brief.mail367"; an existing file of that name is overwritten.
        Dim dir As String = GetTemplateDir(receipientType)
        Dim fullPath As String = IO.Path.Combine(dir, filename)
        If Not fullPath.EndsWith(TEMPLATE_EXT, StringComparison.OrdinalIgnoreCase) Then fullPath += TEMPLATE_EXT
        IO.File.WriteAllText(fullPath, content, System.Text.Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' No ending is appended here, so callers must pass the full file name as returned by
    ''' GetTemplateFiles; any failure, or a file that does not exist, yields False.
    ''' </summary>
    Public Function DeleteTemplate(filename As String, receipientType As ReceipientType) As Boolean
        Try
            Dim fullPath As String = IO.Path.Combine(GetTemplateDir(receipientType), filename)
            If IO.File.Exists(fullPath) Then
                IO.File.Delete(fullPath)
                Return True
            End If
        Catch ex As Exception
            ' Fehler ignorieren
        End Try
        Return False
    End Function

    ' ----------------------------------------------------------------
    '  Default-Vorlagen
    ' ----------------------------------------------------------------
    Public Sub EnsureDefaultTemplates()
        ' Only missing Standard files are written, so a default template edited by the user is
        ' never replaced.
        For Each recType As ReceipientType In [Enum].GetValues(GetType(ReceipientType))
            If Not IO.File.Exists(IO.Path.Combine(EmailTemplates.GetTemplateDir(recType), EmailTemplates.DEFAULT_TEMPLATE)) Then
                Dim defaultContent As String = GetDefaultTemplateContent(recType)
                SaveTemplate(DEFAULT_TEMPLATE, defaultContent, recType)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each text follows the file format ParseTemplateContent expects: "BETREFF:" line, blank line,
    ''' then body lines with placeholders. A value outside the three cases yields an empty string.
    ''' </summary>
    Public Function GetDefaultTemplateContent(receipientType As ReceipientType) As String
        Dim sb As New System.Text.StringBuilder
        Select Case receipientType
            Case ReceipientType.Schuldner
                sb.AppendLine("BETREFF: Forderungsaufstellung in Sachen {INSACHEN}, AZ {AKTENZEICHEN}")
                sb.AppendLine("")
                sb.AppendLine("{ANREDE},")
                sb.AppendLine("anbei erhalten Sie die Forderungsaufstellung zu benannter Sache.")
                sb.AppendLine("Bitte überweisen Sie den offenen Betrag von {REST_GESAMT} € innerhalb der gesetzten Frist.")
                sb.AppendLine("Mit freundlichen Grüßen")
            Case ReceipientType.Gläubiger
                sb.AppendLine("BETREFF: Forderungsaufstellung in Sachen {INSACHEN}, AZ {AKTENZEICHEN}")
                sb.AppendLine("")
                sb.AppendLine("{ANREDE},")
                sb.AppendLine("in Anlage übersende ich Ihnen die aktuelle Forderungsaufstellung in Sachen {INSACHEN}, AZ {AKTENZEICHEN}.")
                sb.AppendLine("Der aktuelle Forderungsstand beträgt {REST_GESAMT} €.")
                sb.AppendLine("Mit freundlichen Grüßen")
            Case ReceipientType.Ohne
                sb.AppendLine("BETREFF: Forderungsaufstellung")
                sb.AppendLine("")
                sb.AppendLine("Sehr geehrte Damen und Herren,")
                sb.AppendLine("anbei erhalten Sie die Forderungsaufstellung.")
                sb.AppendLine("Mit freundlichen Grüßen")
        End Select
        Return sb.ToString()
    End Function

    ' ----------------------------------------------------------------
    '  Platzhalter-Ersetzung
    ' ----------------------------------------------------------------
    Public Function RenderTemplate(templateText As String, receipient As EVVONEX.DocServer.Adresse, fa367Doc As DocServer.Document) As String

        ' vbCrLf is listed before vbLf so a CRLF pair counts as one break. A trailing newline
        ' gives a final empty element, so "A\r\nB\r\n" yields paragraphs A, B and one &nbsp;
        ' paragraph.
        Dim lines As String() = templateText.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
        Dim result As String = ""
        For Each l In lines
            ' Trimming removes indentation from the template file, so a line of only spaces counts
            ' as empty.
            l = l.Trim()
            If l = "" Then
                ' An empty line becomes a non-breaking-space paragraph so blank lines in the
                ' template stay visible in the HTML mail.
                result += "<p>&nbsp;</p>" + vbCrLf
            Else
                ' Placeholders are replaced per line after splitting, so a substituted value
                ' containing line breaks does not create further paragraphs.
                l = ReplaceVariables(l, receipient, fa367Doc)
                result += "<p>" & l & "</p>" + vbCrLf + vbCrLf
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Parst den Inhalt einer Vorlagen-Datei.
    ''' Extrahiert nur Betreff (aus "BETREFF:" am Anfang) und Email-Body (ab Leerzeile nach Betreff).
    ''' </summary>
    Private Function ParseTemplateContent(content As String) As TemplateData
        Dim result As New TemplateData

        Dim lines As String() = content.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)

        If lines.Length = 0 Then Return result

        Dim firstLine As String = lines(0).Trim()

        If firstLine.StartsWith("BETREFF:", StringComparison.OrdinalIgnoreCase) Then
            ' Eight characters is the length of "BETREFF:", and the check ignores case: "Betreff:
            ' Mahnung" gives the subject "Mahnung".
            result.Subject = firstLine.Substring(8).Trim()
            Dim startBody As Integer = 1
            ' Betreff; Leerzeile zwischen Betreff und Body üblich
            If lines.Length > 1 AndAlso lines(1).Trim() = "" Then
                startBody = 2
            End If
            If startBody < lines.Length Then
                Dim bodyLines As New List(Of String)
                For i As Integer = startBody To lines.Length - 1
                    bodyLines.Add(lines(i))
                Next
                ' Body lines are joined with CRLF, so a file with LF line ends comes back with
                ' CRLF line ends.
                result.Body = String.Join(vbCrLf, bodyLines)
            End If
        Else
            ' Keine Betreffzeile
            result.Subject = ""
            ' Without a subject line the whole content, first line included, is the body.
            result.Body = content
        End If
        Return result
    End Function

    ''' <summary>
    ''' Ersetzt die Platzhalter im übergebenen Text mit Werten.
    ''' </summary>
    Public Function ReplaceVariables(text As String, receipient As EVVONEX.DocServer.Adresse, fa367Doc As DocServer.Document) As String
        ' Each placeholder is replaced only when its source is present: with no address, no
        ' document head, a missing Gläubiger, Schuldner(0) or AccountManager, or an unset RA
        ' value, the literal placeholder such as {GLÄUBIGER_NAME} stays in the text.
        Dim result As String = text
        If receipient IsNot Nothing Then
            ' An empty computed salutation falls back to the generic form, so {ANREDE} is always
            ' filled when an address is given.
            If receipient.anrede() <> "" Then
                ' Adresse-Objekt hat eine Anredeberechnung
                result = result.Replace("{ANREDE}", receipient.anrede)
            Else
                result = result.Replace("{ANREDE}", "Sehr geehrte Damen und Herren")
            End If
            ' If(value, "") turns a Nothing field into an empty string, because String.Replace
            ' rejects Nothing as replacement.
            result = result.Replace("{AN}", If(receipient.An, ""))
            result = result.Replace("{TITEL}", If(receipient.Titel, ""))
            result = result.Replace("{VORNAME}", If(receipient.Vorname, ""))
            result = result.Replace("{NAME}", If(receipient.Name, ""))
            result = result.Replace("{NAME2}", If(receipient.Name2, ""))
            result = result.Replace("{STRASSE}", If(receipient.Strasse, ""))
            result = result.Replace("{PLZ}", If(receipient.PLZ, ""))
            result = result.Replace("{ORT}", If(receipient.Ort, ""))
            result = result.Replace("{EMAIL}", If(receipient.EMail, ""))
        End If

        If fa367Doc IsNot Nothing AndAlso fa367Doc.Head IsNot Nothing Then
            result = result.Replace("{INSACHEN}", If(fa367Doc.Head.InSachen, ""))
            result = result.Replace("{AKTENZEICHEN}", If(fa367Doc.Head.Aktenzeichen, ""))
            If fa367Doc.Head.WVL IsNot Nothing Then
                result = result.Replace("{WVL}", Format(fa367Doc.Head.WVL, "dd.MM.yyyy"))
            Else
                result = result.Replace("{WVL}", "")
            End If
            result = result.Replace("{MAHNSTUFE}", If(fa367Doc.Head.Mahnstufe, ""))
            If fa367Doc.Head.Gläubiger IsNot Nothing Then
                result = result.Replace("{GLÄUBIGER_NAME}", fa367Doc.Head.Gläubiger.DisplayName)
            End If
            If fa367Doc.Head.Schuldner(0) IsNot Nothing Then
                result = result.Replace("{SCHULDNER_NAME}", fa367Doc.Head.Schuldner(0).DisplayName)
            End If
        End If

        If fa367Doc IsNot Nothing Then
            ' Open balance = costs + debits + interests - payments, e.g. 100 + 1000 + 50 - 300 =
            ' 850; {REST_GESAMT} and {SUMME} get the same value.
            Dim sumTotal As Decimal = fa367Doc.SumOfCosts + fa367Doc.SumOfDebits + fa367Doc.SumOfInterests - fa367Doc.SumOfPayments
            result = result.Replace("{REST_GESAMT}", FormatBetrag(sumTotal))
            result = result.Replace("{SUMME}", FormatBetrag(sumTotal))
            Dim forderungen = fa367Doc.SumOfDebits
            result = result.Replace("{FORDERUNGEN}", FormatBetrag(forderungen))
            Dim kosten = fa367Doc.SumOfCosts
            result = result.Replace("{KOSTEN}", FormatBetrag(kosten))
            Dim zinsen = fa367Doc.SumOfInterests
            result = result.Replace("{ZINSEN}", FormatBetrag(zinsen))
            Dim zahlungen = fa367Doc.SumOfPayments
            result = result.Replace("{ZAHLUNGEN}", FormatBetrag(zahlungen))
            If fa367Doc.AccountManager IsNot Nothing Then
                Dim tagesZinsen = fa367Doc.AccountManager.DailyInterest
                result = result.Replace("{TAGESZINSEN}", FormatBetrag(tagesZinsen))
            End If
        End If
        ' The current date is filled in regardless of address or document.
        result = result.Replace("{DATUM}", Format(Today, "dd.MM.yyyy"))

        If fa367Doc IsNot Nothing AndAlso fa367Doc.Head IsNot Nothing Then
            result = result.Replace("{OBJEKT}", If(fa367Doc.Head.Objekt, ""))
            result = result.Replace("{MIETERNUMMER}", If(fa367Doc.Head.Mieternummer, ""))
            result = result.Replace("{VERTRAGSNUMMER}", If(fa367Doc.Head.VertragsNummer, ""))

            If fa367Doc.Head.WVL IsNot Nothing Then
                result = result.Replace("{WVL}", Format(fa367Doc.Head.WVL, "dd.MM.yyyy"))
            Else
                result = result.Replace("{WVL}", "")
            End If

            result = result.Replace("{MAHNSTUFE}", If(fa367Doc.Head.Mahnstufe, ""))
            If fa367Doc.Head.Schuldner(0) IsNot Nothing Then
                result = result.Replace("{SCHULDNER_ZEICHEN}", If(fa367Doc.Head.Schuldner(0).Zeichen, ""))
            End If
            If fa367Doc.Head.Gläubiger IsNot Nothing Then
                result = result.Replace("{GLÄUBIGER_ZEICHEN}", If(fa367Doc.Head.Gläubiger.Zeichen, ""))
            End If

            ' Whitespace-only account data is treated as none, which also decides whether it is
            ' appended to the transfer text below.
            Dim konto As String = Actions.KontodatenPrint(fa367Doc.Head.Gläubiger)
            If String.IsNullOrWhiteSpace(konto) Then konto = ""
            result = result.Replace("{KONTODATEN}", konto)

            Dim ueberweisung As String = Actions.Ueberweisung_Text(fa367Doc, fa367Doc.Head)
            If String.IsNullOrWhiteSpace(ueberweisung) Then
                ueberweisung = ""
            Else
                ' With account data the transfer text is trimmed and followed by a space, the
                ' account data and a period; without it the text is used unchanged.
                If konto <> "" Then
                    ueberweisung = ueberweisung.Trim() + " " + konto + "."
                End If
            End If
            result = result.Replace("{UEBERWEISUNG}", ueberweisung)
        End If

        If fa367Doc IsNot Nothing AndAlso fa367Doc.Gebuehren IsNot Nothing Then
            result = result.Replace("{RVG_BETRAG_NETTO}", Format(fa367Doc.Gebuehren.RvgBetragNetto, "#,##0.00"))
            result = result.Replace("{RVG_BETRAG_BRUTTO}", Format(fa367Doc.Gebuehren.RvgBetragBrutto, "#,##0.00"))
            ' The VAT rate uses "0.00" without thousands grouping, e.g. 19 becomes "19,00" under a
            ' German culture.
            result = result.Replace("{RVG_MWST_SATZ}", Format(fa367Doc.Gebuehren.RvgMwStSatz, "0.00"))
            If fa367Doc.Gebuehren.RvgMwSt Then
                result = result.Replace("{RVG_BETRAG_MWST}", Format(fa367Doc.Gebuehren.RvgBetragMwSt, "#,##0.00"))
            Else
                ' Without VAT the placeholder is removed instead of showing a zero amount.
                result = result.Replace("{RVG_BETRAG_MWST}", "")
            End If
        End If
        If ToolsSettings.RaDocumentValue("RA_EMAIL") IsNot Nothing Then
            result = result.Replace("{RA_EMAIL}", ToolsSettings.RaDocumentValue("RA_EMAIL"))
        End If
        If ToolsSettings.RaDocumentValue("RA_NAME") IsNot Nothing Then
            result = result.Replace("{RA_NAME}", ToolsSettings.RaDocumentValue("RA_NAME"))
        End If
        If ToolsSettings.RaDocumentValue("RA_Strasse") IsNot Nothing Then
            result = result.Replace("{RA_STRASSE}", ToolsSettings.RaDocumentValue("RA_Strasse"))
        End If
        If ToolsSettings.RaDocumentValue("RA_Telefon") IsNot Nothing Then
            result = result.Replace("{RA_TELEFON}", ToolsSettings.RaDocumentValue("RA_Telefon"))
        End If
        If ToolsSettings.RaDocumentValue("RA_Fax") IsNot Nothing Then
            result = result.Replace("{RA_FAX}", ToolsSettings.RaDocumentValue("RA_Fax"))
        End If
        If ToolsSettings.RaDocumentValue("RA_PLZ_ORT") IsNot Nothing Then
            result = result.Replace("{RA_PLZ_ORT}", ToolsSettings.RaDocumentValue("RA_PLZ_ORT"))
        End If
        If ToolsSettings.RaDocumentValue("RA_PLZ_ORT") IsNot Nothing AndAlso ToolsSettings.RaDocumentValue("RA_PLZ_ORT").Length > 6 Then
            ' Mid from position 6 skips a five-character postcode: "12345 Musterstadt" gives "
            ' Musterstadt", and LTrim leaves "Musterstadt"; values of six or fewer characters
            ' leave {ABSENDERORT} untouched.
            result = result.Replace("{ABSENDERORT}", LTrim(Mid(ToolsSettings.RaDocumentValue("RA_PLZ_ORT"), 6)))
        End If

        If ToolsSettings.RaDocumentValue("RA_NAME") IsNot Nothing AndAlso ToolsSettings.RaDocumentValue("RA_Strasse") IsNot Nothing AndAlso ToolsSettings.RaDocumentValue("RA_PLZ_ORT") IsNot Nothing Then
            ' Builds the one-line sender address, name, street and postcode with town separated by
            ' " * ", and only when all three settings exist.
            Dim Absender As String = ToolsSettings.RaDocumentValue("RA_NAME") + " * " + ToolsSettings.RaDocumentValue("RA_Strasse") + " * " + ToolsSettings.RaDocumentValue("RA_PLZ_ORT")
            result = result.Replace("{ABSENDERQUER}", Absender)
        End If

        Return result
    End Function


#Region "Hilfsformat"

    ''' <summary>
    ''' Format uses the current culture, so 1234.5 becomes "1.234,50" under a German culture and
    ''' "1,234.50" under an English one; negative amounts get a leading minus.
    ''' </summary>
    Private Function FormatBetrag(betrag As Decimal) As String
        Return Format(betrag, "#,##0.00")
    End Function

#End Region

End Module
