' Builds a one-page A4 PDF order form for a support and update service with PdfSharp, either blank
' for signing by hand or prefilled with a client's address and the name of the person ordering.
' The constructors normalise the inputs, take a customer ID from the license key and compute
' prices for terms of one, two and three years in advance. Erstellen creates the document, page
' and graphics context, then calls the drawing methods in a fixed order. Each drawing method
' writes at the shared vertical cursor _yPos and moves it down, so the call order sets the layout.
' The finished file is saved under a timestamped name in the user's Personal folder, and its path
' is returned.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

''' <summary>
''' Erzeugt ein professionell gestaltetes SUS-Bestellformular als PDF.
''' Unterstützt wahlweise blanko (zum Ausfüllen) oder vorausgefüllt bei Kunden-Bestellung.
''' A4 Hochformat, Logo oben rechts, Arial, Farbschema, Tabellen mit grauen Rahmen.
''' </summary>
Public Class SusBestellPdf

    Private ReadOnly _susAblaufDatum As Date
    Private ReadOnly _isForderungsmanager As Boolean
    Private ReadOnly _anzahlLizenzen As Integer
    Private ReadOnly _licenseKey As String
    Private ReadOnly _customerID As String
    Private ReadOnly _laufzeitJahre As Integer
    ''' <summary>
    ''' Only the prefilling constructor sets this flag. It switches on the address block, swaps the
    ''' signature lines for an electronic confirmation, and changes the second footer line.
    ''' </summary>
    Private ReadOnly _autoFill As Boolean = False
    ''' <summary>
    ''' In a blank form the address fields stay empty, and ZeichneKanzleiBlock is never reached for
    ''' them. In a prefilled form, null arguments are turned into empty strings, and empty fields
    ''' are skipped when drawing.
    ''' </summary>
    Private _kanzleiName As String = ""
    Private _kanzleiZusatz As String = ""
    Private _kanzleiStrasse As String = ""
    Private _kanzleiPlzOrt As String = ""
    Private _kanzleiEmail As String = ""
    Private _kanzleiTelefon As String = ""
    Private _bearbeiterName As String = ""

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds three entries. Index i holds the calculation
    ''' for a term of i+1 years. The constructor fills it, and ZeichnePreisBlock reads it row by
    ''' row.
    ''' </summary>
    Private ReadOnly _berechnungen As Toolbox.SusPreisBerechnung() = New Toolbox.SusPreisBerechnung(2) {}

    ''' <summary>
    ''' Drawing state exists only while Erstellen runs. Every Zeichne method, GetSpaceWidth and CW
    ''' depend on it, so calling them before Erstellen has set these fields would fail.
    ''' </summary>
    Private _doc As PdfDocument
    Private _page As PdfPage
    Private _gfx As XGraphics
    ''' <summary>
    ''' Y position in points from the top of the page, used as the text baseline. Each drawing step
    ''' draws relative to it and then advances it.
    ''' </summary>
    Private _yPos As Double

    ' Schriften und Farbschema
    Private ReadOnly _fTitel As New XFont("Arial", 16, XFontStyle.Bold)
    Private ReadOnly _fUntertitel As New XFont("Arial", 11, XFontStyle.Regular)
    Private ReadOnly _fNormal As New XFont("Arial", 9.5, XFontStyle.Regular)
    Private ReadOnly _fBold As New XFont("Arial", 9.5, XFontStyle.Bold)
    Private ReadOnly _fKlein As New XFont("Arial", 8.0, XFontStyle.Regular)
    Private ReadOnly _fKleinBold As New XFont("Arial", 8.0, XFontStyle.Bold)
    Private ReadOnly _fTabHead As New XFont("Arial", 8.0, XFontStyle.Bold)
    Private ReadOnly _fTab As New XFont("Arial", 9.0, XFontStyle.Regular)
    Private ReadOnly _fTabBold As New XFont("Arial", 9.0, XFontStyle.Bold)
    Private ReadOnly _fX As New XFont("Arial", 11, XFontStyle.Bold)

    ''' <summary>
    ''' Warm light fill for table header rows, with alpha 255, i.e. fully opaque.
    ''' </summary>
    Private ReadOnly _headerBg As XBrush = New XSolidBrush(XColor.FromArgb(255, 252, 235, 192))
    Private ReadOnly _cellPen As New XPen(XColor.FromArgb(160, 160, 160), 0.4)
    Private ReadOnly _subtitleBrush As XBrush = New XSolidBrush(XColor.FromArgb(255, 80, 130, 160))

    ''' <summary>
    ''' Page margins in points. Text columns start at ML, and right-aligned content ends at page
    ''' width minus MR.
    ''' </summary>
    Private Const ML As Double = 55.0
    Private Const MR As Double = 50.0
    Private Const MT As Double = 50.0
    ''' <summary>
    ''' Usable content width. For an A4 page of about 595 pt width this is roughly 595 − 55 − 50 =
    ''' 490 pt.
    ''' </summary>
    Private ReadOnly Property CW As Double
        Get
            Return _page.Width.Point - ML - MR
        End Get
    End Property

    ''' <summary>Konstruktor für blankes Formular (zum Ausfüllen).</summary>
    Public Sub New(ByVal susAblaufDatum As Date, ByVal isForderungsmanager As Boolean,
                   ByVal anzahlLizenzen As Integer, ByVal licenseKey As String,
                   ByVal laufzeitJahre As Integer)
        Me._susAblaufDatum = susAblaufDatum
        Me._isForderungsmanager = isForderungsmanager
        Me._anzahlLizenzen = anzahlLizenzen
        Me._licenseKey = If(licenseKey, "")
        ' Terms outside 1..3 fall back to 1, so for example 0 or 5 marks the one-year row. This
        ' value only chooses which price row gets the X; all three rows are always computed.
        Me._laufzeitJahre = If(laufzeitJahre >= 1 AndAlso laufzeitJahre <= 3, laufzeitJahre, 1)

        ' Kundennummer aus License-Key extrahieren (5. Segment)
        Try
            ' The customer ID is the fifth hyphen-separated segment of the key. For example
            ' "A-B-C-D-E-F" gives "E", while a key with fewer than five segments is used whole.
            Dim parts = Me._licenseKey.Split("-"c)
            Me._customerID = If(parts.Length > 4, parts(4), Me._licenseKey)
        Catch
            Me._customerID = Me._licenseKey
        End Try

        ' All three terms are calculated whatever term was chosen, because the price table always
        ' shows one row per term. Berechnen runs only after every input property is set.
        For i As Integer = 0 To 2
            Me._berechnungen(i) = New Toolbox.SusPreisBerechnung() With {
                .SusAblaufDatum = susAblaufDatum,
                .IsForderungsmanager = isForderungsmanager,
                .AnzahlLizenzen = anzahlLizenzen,
                .LaufzeitJahre = i + 1
            }
            Me._berechnungen(i).Berechnen()
        Next
    End Sub

    ''' <summary>Konstruktor für vorausgefüllte Bestellung.</summary>
    Public Sub New(ByVal susAblaufDatum As Date, ByVal isForderungsmanager As Boolean,
                   ByVal anzahlLizenzen As Integer, ByVal licenseKey As String,
                   ByVal laufzeitJahre As Integer,
                   ByVal kanzleiName As String, ByVal kanzleiZusatz As String,
                   ByVal kanzleiStrasse As String, ByVal kanzleiPlzOrt As String,
                   ByVal kanzleiEmail As String, ByVal kanzleiTelefon As String,
                   ByVal bearbeiterName As String)
        ' Chains to the blank-form constructor first, so the customer ID and all three
        ' calculations exist before the prefill data is stored.
        Me.New(susAblaufDatum, isForderungsmanager, anzahlLizenzen, licenseKey, laufzeitJahre)
        Me._autoFill = True
        Me._kanzleiName = If(kanzleiName, "")
        Me._kanzleiZusatz = If(kanzleiZusatz, "")
        Me._kanzleiStrasse = If(kanzleiStrasse, "")
        Me._kanzleiPlzOrt = If(kanzleiPlzOrt, "")
        Me._kanzleiEmail = If(kanzleiEmail, "")
        Me._kanzleiTelefon = If(kanzleiTelefon, "")
        Me._bearbeiterName = If(bearbeiterName, "")
    End Sub

    ''' <summary>Erstellt das PDF und gibt den Dateipfad zurück.</summary>
    Public Function Erstellen() As String
        ' Each call builds a fresh document and overwrites the shared drawing fields, so the
        ' instance can produce several files in turn.
        _doc = New PdfDocument()
        _doc.Info.Title = "SUS-Bestellformular"
        _doc.Info.Author = "Forderungsaufstellung 367"

        ' A4 Hochformat
        _page = _doc.AddPage()
        _page.Size = PageSize.A4
        _gfx = XGraphics.FromPdfPage(_page)
        ' The cursor starts at the top margin. ZeichneFusszeile is the only method that ignores it
        ' and places itself from the page bottom.
        _yPos = MT

        ZeichneKopf()
        ZeichneLizenzBlock()
        ZeichneSusBeschreibung()
        ZeichnePreisBlock()
        ZeichneKanzleiBlock()
        ZeichneFussnoten()
        ZeichneUnterschrift()
        ZeichneFusszeile()

        ' The timestamp in the file name has second resolution.
        Dim filePath = System.IO.Path.Combine(
            Environment.GetFolderPath(Environment.SpecialFolder.Personal),
            $"SUS-Bestellformular_{DateTime.Now:yyyy-MM-dd_HHmmss}.pdf")
        _doc.Save(filePath)
        Return filePath
    End Function

    ' ──────────────────────────────────────────────────────
    '  KOPF: Logo rechts + Titel links
    ' ──────────────────────────────────────────────────────
    Private Sub ZeichneKopf()
        ' Logo oben rechts (50pt hoch)
        Try
            ' The logo is scaled to 50 pt height while keeping its aspect ratio; a 200×100 pixel
            ' bitmap becomes 100×50 pt. It is right-aligned at the margin and lifted 12 pt above
            ' the title baseline. Any error while loading or drawing it is caught, so the form is
            ' still produced without a logo.
            Using bmp = My.Resources.Logo367
            If bmp IsNot Nothing Then
                Dim logoH = 50.0
                Dim logoW = bmp.Width * (logoH / bmp.Height)
                Dim ms As New System.IO.MemoryStream()
                ' The bitmap is re-encoded as PNG into memory so that PdfSharp can load it through
                ' XImage.FromStream.
                bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                Using xImg = XImage.FromStream(ms)
                    Dim xLogo = _page.Width.Point - MR - logoW
                    _gfx.DrawImage(xImg, xLogo, _yPos - 12, logoW, logoH)
                End Using
            End If
            End Using
        Catch ex As Exception
        End Try

        ' Titel links
        _gfx.DrawString("Forderungsaufstellung 367", _fTitel, XBrushes.Black, ML, _yPos)
        _yPos += 22

        ' Untertitel in Hellblau
        _gfx.DrawString("Bestellung Support- und Update-Service (SUS)",
                        _fUntertitel, _subtitleBrush, ML, _yPos)
        _yPos += 28
    End Sub

    ' ──────────────────────────────────────────────────────
    '  LIZENZEN-TABELLE
    ' ──────────────────────────────────────────────────────
    Private Sub ZeichneLizenzBlock()
        ' Einleitungstext: "Hiermit bestellen wir verbindlich für unsere vorhandene(n) Lizenz(en)"
        ' Fett: "für unsere vorhandene(n)"
        ' Normal: "Hiermit bestellen wir verbindlich", "Lizenz(en)"
        Dim spW = GetSpaceWidth(_fNormal)
        ' The mixed-weight sentence is built from separately drawn pieces. Each piece is measured
        ' and then followed by one space width of its own font, so the bold middle part lines up
        ' as if it were running text.
        Dim spBW = GetSpaceWidth(_fBold)
        Dim x1 = ML

        Dim t1 = "Hiermit bestellen wir verbindlich"
        Dim t2 = "für unsere vorhandene(n)"
        Dim t3 = "Lizenz(en)"

        _gfx.DrawString(t1, _fNormal, XBrushes.Black, x1, _yPos)
        x1 += _gfx.MeasureString(t1, _fNormal).Width + spW

        _gfx.DrawString(t2, _fBold, XBrushes.Black, x1, _yPos)
        x1 += _gfx.MeasureString(t2, _fBold).Width + spBW

        _gfx.DrawString(t3, _fNormal, XBrushes.Black, x1, _yPos)
        _yPos += 20

        ' Tabelle: Anzahl | Typ | ID-Code | Aktueller/letzter SUS bis
        Const wAnzahl As Double = 50
        Const wTyp As Double = 160
        Const wId As Double = 100
        Dim xAnzahl = ML
        Dim xTyp = xAnzahl + wAnzahl
        Dim xId = xTyp + wTyp
        Dim xSus = xId + wId
        ' Same as CW: the table spans the full content width, and the last column takes whatever
        ' width is left after the three fixed columns.
        Dim tblW = _page.Width.Point - MR - ML
        ' The header box starts 11 pt above the baseline, so the 8 pt header text sits inside the
        ' 16 pt high box.
        Dim hdrH = 16.0

        ' Header-Zeile zeichnen
        _gfx.DrawRectangle(_headerBg, xAnzahl, _yPos - 11, tblW, hdrH)
        _gfx.DrawRectangle(_cellPen, xAnzahl, _yPos - 11, tblW, hdrH)
        _gfx.DrawString("Anzahl", _fTabHead, XBrushes.Black, xAnzahl + 3, _yPos)
        _gfx.DrawString("Typ", _fTabHead, XBrushes.Black, xTyp + 3, _yPos)
        _gfx.DrawString("ID-Code", _fTabHead, XBrushes.Black, xId + 3, _yPos)
        _gfx.DrawString("Aktueller/letzter SUS bis", _fTabHead, XBrushes.Black, xSus + 3, _yPos)
        ' Spaltentrennlinien
        _gfx.DrawLine(_cellPen, xTyp, _yPos - 11, xTyp, _yPos - 11 + hdrH)
        _gfx.DrawLine(_cellPen, xId, _yPos - 11, xId, _yPos - 11 + hdrH)
        _gfx.DrawLine(_cellPen, xSus, _yPos - 11, xSus, _yPos - 11 + hdrH)
        ' Header endet bündig auf der gleichen Y-Position wie Datenzeilenoberkante
        _yPos += (hdrH - 8)

        ' Datenzeile (höher, kein Rahmenüberstand)
        Dim typ = If(_isForderungsmanager, "Lizenz(en) des" & vbLf & "Forderungsmanagers" & vbLf & "(Professional Plus Edition)...",
                                           "Lizenz(en) der" & vbLf & "Forderungsaufstellung" & vbLf & "(Professional Edition)...")
        ' 40 pt holds three lines: their baselines sit at +5, +17 and +29 from the cursor, while
        ' the box runs from −3 to +37.
        Dim rowH = 40.0
        ' Zeile darunter beginnt bündig auf der Linie unter dem Header
        ' Zeilenhöhe für 3 Zeilen Typ-Text
        _gfx.DrawRectangle(_cellPen, xAnzahl, _yPos - 3, tblW, rowH)
        _gfx.DrawLine(_cellPen, xTyp, _yPos - 3, xTyp, _yPos - 3 + rowH)
        _gfx.DrawLine(_cellPen, xId, _yPos - 3, xId, _yPos - 3 + rowH)
        _gfx.DrawLine(_cellPen, xSus, _yPos - 3, xSus, _yPos - 3 + rowH)
        ' Anzahl etwa mittig zum Typ-Text
        _gfx.DrawString(CStr(_anzahlLizenzen), _fTab, XBrushes.Black, xAnzahl + 15, _yPos + 14)
        Dim typLines = typ.Split(ControlChars.Lf)
        Dim lineY = _yPos + 5
        For Each tl In typLines
            _gfx.DrawString(tl, _fTab, XBrushes.Black, xTyp + 5, lineY)
            lineY += 12
        Next
        ' ID-Code etwa mittig zum Typ-Text
        _gfx.DrawString(_customerID, _fTabBold, XBrushes.Black, xId + 5, _yPos + 14)
        ' Datum des aktuellen SUS-Ablaufs
        _gfx.DrawString(Format(_susAblaufDatum, "dd.MM.yyyy"), _fTabBold, XBrushes.Black, xSus + 5, _yPos + 14)
        ' Moves below the data row box and adds a 10 pt gap before the following sentence.
        _yPos += rowH + 10

        ' Text: "Ihren Support- und Update-Service (SUS) gemäß Ihrer Lizenzbedingungen"
        Dim spW2 = GetSpaceWidth(_fNormal)
        Dim spBW2 = GetSpaceWidth(_fBold)
        Dim x2 = ML
        Dim s1 = "Ihren"
        Dim s2 = "Support- und Update-Service (SUS)"
        Dim s3 = "gemäß Ihrer Lizenzbedingungen."
        _gfx.DrawString(s1, _fNormal, XBrushes.Black, x2, _yPos)
        x2 += _gfx.MeasureString(s1, _fNormal).Width + spW2
        _gfx.DrawString(s2, _fBold, XBrushes.Black, x2, _yPos)
        x2 += _gfx.MeasureString(s2, _fBold).Width + spBW2
        _gfx.DrawString(s3, _fNormal, XBrushes.Black, x2, _yPos)
        _yPos += 18
    End Sub

    ''' <summary>Breite eines Leerzeichens in der gegebenen Schriftart.</summary>
    Private Function GetSpaceWidth(font As XFont) As Double
        ' The space width is the difference between "o o" and "oo", which isolates the spacing a
        ' space adds between two glyphs. It needs _gfx and so works only during Erstellen.
        Return _gfx.MeasureString("o o", font).Width - _gfx.MeasureString("oo", font).Width
    End Function

    ' ──────────────────────────────────────────────────────
    '  SUS-BESCHREIBUNG
    ' ──────────────────────────────────────────────────────
    Private Sub ZeichneSusBeschreibung()
        _gfx.DrawString("Dieser beinhaltet während der Laufzeit des Vertrages",
                        _fNormal, XBrushes.Black, ML, _yPos)
        _yPos += 16

        ' Item numbers stand at x = 60 and their text is indented to 75. The wrap width is reduced
        ' by 20, matching the 20 pt shift from ML, so the text still ends at the right margin.
        Dim etX = 75.0

        ' Punkt 1
        _gfx.DrawString("1.", _fNormal, XBrushes.Black, 60, _yPos)
        ' DrawWrapped advances _yPos per drawn line itself; the small increments that follow only
        ' add paragraph spacing.
        DrawWrapped("Den Anspruch auf Updates der vorhandenen Lizenzen auf die jeweils zu den Update-Terminen geplanten Versionen (jeweils 01.01. und 01.07., unabhängig vom tatsächlichen Erscheinungsdatum)",
                 _fKlein, etX, CW - 20)
        _yPos += 4

        ' Punkt 2
        _gfx.DrawString("2.", _fNormal, XBrushes.Black, 60, _yPos)
        DrawWrapped("Kostenfreien technischen Support sowie Anwender-Support per Fernwartung oder per Telefon bzw. per E-Mail. *)",
                 _fKlein, etX, CW - 20)
        _yPos += 6

        ' Hinweise
        DrawWrapped("Nach Durchführung der jeweiligen Updates können Sie die dann aktuelle Version zeitlich unbegrenzt nutzen.",
                    _fKlein, ML, CW)
        _yPos += 4
        DrawWrapped("Der Service verlängert sich NICHT automatisch und muss dann rechtzeitig vor Ablauf neu bestellt werden, damit Sie dann in Zukunft weiterhin von Updates und Support profitieren können. Sie erhalten dann vor Ablauf ein entsprechendes Angebot.",
                    _fKlein, ML, CW)
        _yPos += 14

        ' This sentence leads into the price table below, where the chosen term is marked.
        _gfx.DrawString("Wir bestellen den Service bis zum", _fNormal, XBrushes.Black, ML, _yPos)
        _yPos += 18
    End Sub

    ' ──────────────────────────────────────────────────────
    '  PREISTABELLE
    ' ──────────────────────────────────────────────────────
    Private Sub ZeichnePreisBlock()
        ' Fixed column borders in points: X mark, end date, scope, back-charge, price per licence,
        ' net total. xR is the right margin edge.
        Dim x0 = ML
        Dim x1 = 80.0
        Dim x2 = 150.0
        Dim x3 = 270.0
        Dim x4 = 365.0
        Dim x5 = 465.0
        Dim xR = _page.Width.Point - MR

        Dim cellH = 26.0
        ' The header is taller than a data row because the price column heading takes two lines,
        ' 11 pt apart.
        Dim hdrH = 28.0

        ' Header-Zeile der Preistabelle
        _gfx.DrawRectangle(_headerBg, x0, _yPos - 10, xR - x0, hdrH)
        _gfx.DrawRectangle(_cellPen, x0, _yPos - 10, xR - x0, hdrH)
        _gfx.DrawLine(_cellPen, x1, _yPos - 10, x1, _yPos - 10 + hdrH)
        _gfx.DrawLine(_cellPen, x2, _yPos - 10, x2, _yPos - 10 + hdrH)
        _gfx.DrawLine(_cellPen, x3, _yPos - 10, x3, _yPos - 10 + hdrH)
        _gfx.DrawLine(_cellPen, x4, _yPos - 10, x4, _yPos - 10 + hdrH)
        _gfx.DrawLine(_cellPen, x5, _yPos - 10, x5, _yPos - 10 + hdrH)

        _gfx.DrawString("X", _fTabHead, XBrushes.Black, x0 + 8, _yPos)
        _gfx.DrawString("bis zum", _fTabHead, XBrushes.Black, x1 + 4, _yPos)
        _gfx.DrawString("für ...", _fTabHead, XBrushes.Black, x2 + 4, _yPos)
        _gfx.DrawString("Nachberechnung", _fTabHead, XBrushes.Black, x3 + 4, _yPos)
        _gfx.DrawString("Preis pro Lizenz", _fTabHead, XBrushes.Black, x4 + 4, _yPos)
        _gfx.DrawString("Summe netto", _fTabHead, XBrushes.Black, x5 + 4, _yPos)
        _yPos += 11
        _gfx.DrawString("pro Jahr", _fTabHead, XBrushes.Black, x4 + 4, _yPos)

        ' Oberkante der Datenzeilen etwas nach oben verschieben, damit die
        ' Linien unter dem Header bündig beginnen
        _yPos += (hdrH - 14)

        ' Singular for exactly one licence, plural otherwise, including 0.
        Dim lizText = If(_anzahlLizenzen = 1, "1 Lizenz", _anzahlLizenzen & " Lizenzen")

        For i As Integer = 0 To 2
            Dim b = Me._berechnungen(i)
            Dim n = i + 1

            ' Each row advances the cursor by exactly cellH, so the rows stack without gaps. Text
            ' baselines sit 16 pt below the row top, and the larger X sits 17 pt below it.
            Dim rowTop = _yPos - 8
            _gfx.DrawRectangle(_cellPen, x0, rowTop, xR - x0, cellH)
            _gfx.DrawLine(_cellPen, x1, rowTop, x1, rowTop + cellH)
            _gfx.DrawLine(_cellPen, x2, rowTop, x2, rowTop + cellH)
            _gfx.DrawLine(_cellPen, x3, rowTop, x3, rowTop + cellH)
            _gfx.DrawLine(_cellPen, x4, rowTop, x4, rowTop + cellH)
            _gfx.DrawLine(_cellPen, x5, rowTop, x5, rowTop + cellH)

            Dim txtY = rowTop + 16
            Dim bY = rowTop + 17

            ' Since _laufzeitJahre is forced into 1..3, exactly one of the three rows is marked.
            If n = _laufzeitJahre Then _gfx.DrawString("X", _fX, XBrushes.Black, x0 + 7, bY)

            _gfx.DrawString(Format(b.NeueSusLaufzeitBis, "dd.MM.yyyy"), _fTab, XBrushes.Black, x1 + 4, txtY)
            Dim col3 = lizText & ", " & n & If(n = 1, " Jahr", " Jahre")
            _gfx.DrawString(col3, _fTab, XBrushes.Black, x2 + 4, txtY)

            ' A back-charge of zero or less prints "entfällt" instead of an amount. Amounts are
            ' right-aligned by subtracting their measured width from the next column border, minus
            ' 4 pt padding.
            Dim nachStr = If(b.NachberechnungGesamt <= 0, "entfällt", Format(b.NachberechnungGesamt, "#,##0") & ",- EUR")
            Dim nSz = _gfx.MeasureString(nachStr, _fTab)
            _gfx.DrawString(nachStr, _fTab, XBrushes.Black, x4 - nSz.Width - 4, txtY)

            ' The price per licence keeps two decimals, while the back-charge and the total are
            ' shown whole with ",-".
            Dim ppStr = Format(b.BasisJahrespreis, "#,##0.00") & " EUR"
            Dim ppSz = _gfx.MeasureString(ppStr, _fTab)
            _gfx.DrawString(ppStr, _fTab, XBrushes.Black, x5 - ppSz.Width - 4, txtY)

            ' The bold total is measured with the bold font, so its right alignment at xR matches
            ' the width that is actually drawn.
            Dim sumStr = Format(b.GesamtpreisNetto, "#,##0") & ",- EUR"
            Dim sSz = _gfx.MeasureString(sumStr, _fTabBold)
            _gfx.DrawString(sumStr, _fTabBold, XBrushes.Black, xR - sSz.Width - 4, txtY)

            _yPos += cellH
        Next

        _yPos += 12

        ' The tariff status date is drawn small, in gray and right-aligned at the margin under the
        ' table.
        Dim stdFont As New XFont("Arial", 6.5, XFontStyle.Regular)
        Dim stdText = "Stand " & Toolbox.SusTarif.StandDatum & " · Preise freibleibend"
        Dim stdW = _gfx.MeasureString(stdText, stdFont).Width
        _gfx.DrawString(stdText, stdFont, XBrushes.Gray, xR - stdW, _yPos)
        _yPos += 18
    End Sub

    ' ──────────────────────────────────────────────────────
    '  KANZLEI-FELD (nur bei vorausgefüllter Bestellung)
    ' ──────────────────────────────────────────────────────
    Private Sub ZeichneKanzleiBlock()
        ' Empty fields draw nothing and take no space, so the block shrinks without blank lines.
        ' Normal-size lines advance 13 pt, and the small gray contact lines advance 11 pt.
        If _autoFill Then
            _yPos += 4 ' Etwas Luft vor dem Auftraggeber-Abschnitt
            _gfx.DrawString("Auftraggeber / Rechnungsempfänger:", _fBold, XBrushes.Black, ML, _yPos)
            _yPos += 14
            If _kanzleiName <> "" Then
                _gfx.DrawString(_kanzleiName, _fNormal, XBrushes.Black, ML, _yPos)
                _yPos += 13
            End If
            If _kanzleiZusatz <> "" Then
                _gfx.DrawString(_kanzleiZusatz, _fNormal, XBrushes.Black, ML, _yPos)
                _yPos += 13
            End If
            If _kanzleiStrasse <> "" Then
                _gfx.DrawString(_kanzleiStrasse, _fNormal, XBrushes.Black, ML, _yPos)
                _yPos += 13
            End If
            If _kanzleiPlzOrt <> "" Then
                _gfx.DrawString(_kanzleiPlzOrt, _fNormal, XBrushes.Black, ML, _yPos)
                _yPos += 13
            End If
            If _kanzleiEmail <> "" Then
                _gfx.DrawString("E-Mail: " & _kanzleiEmail, _fKlein, XBrushes.Gray, ML, _yPos)
                _yPos += 11
            End If
            If _kanzleiTelefon <> "" Then
                _gfx.DrawString("Telefon: " & _kanzleiTelefon, _fKlein, XBrushes.Gray, ML, _yPos)
                _yPos += 11
            End If
            _yPos += 6
        End If
    End Sub

    ' ──────────────────────────────────────────────────────
    '  FUSSNOTEN
    ' ──────────────────────────────────────────────────────
    Private Sub ZeichneFussnoten()
        _gfx.DrawString("*) Es können Telekommunikationsgebühren anfallen, lediglich der geleistete Support ist kostenfrei.",
                        _fKlein, XBrushes.Black, ML, _yPos)
        _yPos += 14

        ' The offer validity date is computed at generation time as today plus 10 days; a form
        ' made on the 1st is valid until the 11th.
        Dim gueltigBis = Format(Today.AddDays(10), "dd.MM.yyyy")
        DrawWrapped("Die Preise verstehen sich zzgl. der aktuellen MwSt., zahlbar 10 Tage nach Rechnungsstellung ohne Abzug. Die Preise gelten bei Bestellung bis spätestens " & gueltigBis & ".",
                    _fKlein, ML, CW)
        _yPos += 20
    End Sub

    ' ──────────────────────────────────────────────────────
    '  UNTERSCHRIFT / STEMPEL-BLOCK
    ' ──────────────────────────────────────────────────────
    Private Sub ZeichneUnterschrift()
        _gfx.DrawString("Hiermit bestelle ich verbindlich den o.g. Support- und Update-Service.",
                        _fBold, XBrushes.Black, ML, _yPos)
        _yPos += 20

        ' The prefilled form replaces the signature area with an electronic confirmation, the
        ' ordering person's name and the generation time, then returns before any signature lines
        ' are drawn.
        If _autoFill Then
            DrawWrapped("Dieses Dokument wurde elektronisch erstellt und dient der Dokumentation der Bestellung. Durch das Absenden per E-Mail kommt ein rechtsgültiger Vertrag zustande. Der Auftraggeber hat die Angaben geprüft und bestellt die Leistungen gemäß der hier gemachten Angaben.",
                        _fKlein, ML, CW)
            _yPos += 10
            _gfx.DrawString(_bearbeiterName & ", " & DateTime.Now.ToString("dd.MM.yyyy HH:mm"),
                            _fNormal, XBrushes.Black, ML, _yPos)
            _yPos += 14
            _gfx.DrawString("(elektronisch bestellt)", _fKlein, XBrushes.Gray, ML, _yPos)
            Return
        End If

        ' Leaves 30 pt of room for handwriting above the two lines: place and date on the left
        ' from ML to 235, and stamp and signature on the right from 335 to the margin.
        _yPos += 30

        ' Unterschriftslinie links (Ort, Datum)
        _gfx.DrawLine(New XPen(XColors.Black, 0.5), ML, _yPos, 235, _yPos)
        ' Stempelfeld rechts
        _gfx.DrawLine(New XPen(XColors.Black, 0.5), 335, _yPos, _page.Width.Point - MR, _yPos)
        _yPos += 12
        _gfx.DrawString("Ort, Datum", _fKlein, XBrushes.Black, ML, _yPos)
        _gfx.DrawString("Stempel / Unterschrift", _fKlein, XBrushes.Black, 385, _yPos)
    End Sub

    ' ──────────────────────────────────────────────────────
    '  FUSSZEILE
    ' ──────────────────────────────────────────────────────
    Private Sub ZeichneFusszeile()
        ' The footer is anchored 40 pt above the page bottom and does not read or change _yPos.
        ' The separator line is drawn 8 pt above the first footer baseline.
        Dim footerY = _page.Height.Point - 40
        _gfx.DrawLine(New XPen(XColor.FromArgb(180, 180, 180), 0.5),
                      ML, footerY - 8, _page.Width.Point - MR, footerY - 8)

        _gfx.DrawString("Beispiel Software GmbH  |  (01234) 567 89 0  |  info@beispiel.example  |  www.beispiel.example",
                        _fKlein, XBrushes.Gray, ML, footerY)
        If _autoFill Then
            _gfx.DrawString("Dieses Bestellformular wurde elektronisch erstellt und per E-Mail versendet.",
                            _fKlein, XBrushes.Gray, ML, footerY + 11)
        Else
            _gfx.DrawString("Bitte senden Sie dieses Formular unterschrieben per E-Mail an info@beispiel.example",
                            _fKlein, XBrushes.Gray, ML, footerY + 11)
        End If

        ' The generation timestamp is right-aligned on the same baseline as the second footer
        ' line.
        Dim genText = "Erstellt am " & DateTime.Now.ToString("dd.MM.yyyy HH:mm")
        Dim genW = _gfx.MeasureString(genText, New XFont("Arial", 6.5)).Width
        _gfx.DrawString(genText, New XFont("Arial", 6.5), XBrushes.LightGray,
                        _page.Width.Point - MR - genW, footerY + 11)
    End Sub

    ' ──────────────────────────────────────────────────────
    '  WORD-UMBRUCH
    ' ──────────────────────────────────────────────────────
    Private Sub DrawWrapped(ByVal text As String, ByVal font As XFont,
                            ByVal x As Double, ByVal maxW As Double)
        ' Greedy word wrap: words are added to the line while it fits within maxW, and the line is
        ' drawn as soon as the next word would overflow. A single word wider than maxW still gets
        ' its own line, unbroken, because an empty line is never flushed. Empty text draws
        ' nothing. Line spacing is fixed at 11 pt whatever the font.
        Dim words = text.Split(" "c)
        Dim line = ""
        For Each word In words
            Dim candidate = If(line = "", word, line & " " & word)
            If _gfx.MeasureString(candidate, font).Width > maxW AndAlso line <> "" Then
                _gfx.DrawString(line, font, XBrushes.Black, x, _yPos)
                _yPos += 11
                line = word
            Else
                line = candidate
            End If
        Next
        If line <> "" Then
            _gfx.DrawString(line, font, XBrushes.Black, x, _yPos)
            _yPos += 11
        End If
    End Sub

End Class
