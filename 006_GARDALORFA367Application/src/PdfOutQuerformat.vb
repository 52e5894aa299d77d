' Renders a claim statement as landscape PDF pages with PdfSharp, on top of PdfOut and its
' 17-column posting table. initialize fills the column list, fonts and string formats.
' InsertHeader opens a landscape page, draws the sender block, title, party data and column
' headers, and records TableTop. InsertLine then draws one posting per row, left to right across
' the same columns. InsertFooter closes the document with optional sections chosen on the
' PrintPrepareDecorator, then page numbers and the footer. The methods share LinePosition,
' LineDistance, _colnum, _Left and _ppd, and the ZinsVerrechnungenAusgebenImQuerformat setting
' changes both row grouping and how the offset columns are filled.
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.FA367.Toolbox
Imports PdfSharp.Drawing
Imports GARDALOR.FA367.Application.baseOUT

Public Class PdfOutQuerformat
    Inherits PdfOut

    Public Sub New(session As DocServer.Session)
        MyBase.New(session)
    End Sub

    ''' <summary>
    ''' Row limit per landscape page. The property below returns it to the base class, and
    ''' InsertFooter also uses it to decide whether a page footer is still missing.
    ''' </summary>
    Private _MaxLinesPerPage As Integer = 28
    Protected Overrides ReadOnly Property MaxLinesPerPage As Integer
        Get
            Return _MaxLinesPerPage
        End Get
    End Property

    ''' <summary>
    ''' Returns 1 when the landscape offset-detail setting is on and 4 otherwise. Both branches
    ''' depend only on that one setting, so the value cannot change between calls unless the setting
    ''' does.
    ''' </summary>
    Protected Overrides ReadOnly Property groupEvery_Line As Integer
        Get
            If My.Settings.ZinsVerrechnungenAusgebenImQuerformat Then
                Return 1
            Else
                Return 4
            End If
        End Get
    End Property

    ''' <summary>
    ''' Prepares the table layout and fonts before any page is drawn. It must run before
    ''' InsertHeader and InsertLine, which read columnHeadersBuchungen and the font fields.
    ''' </summary>
    Friend Overrides Sub initialize()
        MyBase.headerFontName = My.Settings.BASEOUT_headerFontName
        MyBase.tableFontName = My.Settings.BASEOUT_tableFontName

        ' The order of this list must match the order of OutPut calls in InsertLine, because each
        ' call moves on to the next column: date, text, rate, amount, days, new interest, five
        ' offset columns, five rest columns, total. The widths add up to 27.32 and are scaled by
        ' widthFactor when drawn.
        With MyBase.columnHeadersBuchungen
            .Add(New column("Datum", 1.1D, 0))
            .Add(New column("Bezeichnung", 2.54D, 0))
            .Add(New column("Zins-" & vbNewLine & "satz" & vbNewLine & "% Pp", 0.95D, 0))
            .Add(New column("Forderg. (+)" & vbNewLine & "Zahlung (-)", 1.75D, 0))
            .Add(New column("Zins" & vbNewLine & "tage", 0.66D, 0))
            .Add(New column("neue Zinsen", 1.63D, 0))
            .Add(New column("Verrechng. " & vbNewLine & "Kosten", 1.63D, 0))
            .Add(New column("Verrechng. " & vbNewLine & "Kosten-" & vbNewLine & "Zinsen", 1.63D, 0))
            .Add(New column("Verrechng. " & vbNewLine & "verz. Kosten", 1.63D, 0))
            .Add(New column("Verrechng. " & vbNewLine & "Zinsen" & vbNewLine & "Forderg.", 1.63D, 0))
            .Add(New column("Verrechng. " & vbNewLine & "Forderung", 1.85D, 0))
            .Add(New column("Rest Kosten ", 1.63D, 0))
            .Add(New column("Rest Kosten-" & vbNewLine & "Zinsen", 1.63D, 0))
            .Add(New column("Rest Kosten " & vbNewLine & "verzinsl.", 1.63D, 0))
            .Add(New column("Rest Zinsen " & vbNewLine & "Forderg.", 1.63D, 0))
            .Add(New column("Rest Forderung", 1.86D, 0))
            .Add(New column("Rest Gesamt", 1.94D, 0))
        End With

        FontTitle = New XFont(MyBase.headerFontName, MyBase.topFontSize, XFontStyle.Bold)
        FontHeader = New XFont(MyBase.headerFontName, MyBase.headerFontSize, XFontStyle.Regular)
        FontHeader2 = New XFont(MyBase.headerFontName, MyBase.sndHeaderFontSize, XFontStyle.Regular)
        FontHeader2Italic = New XFont(MyBase.headerFontName, MyBase.sndHeaderFontSize, XFontStyle.Italic)
        FontHeader3Italic = New XFont(MyBase.headerFontName, MyBase.thrdHeaderFontSize, XFontStyle.Italic)
        FontHeader2Underlined = New XFont(MyBase.headerFontName, MyBase.sndHeaderFontSize, XFontStyle.Underline)
        ' Table cells use a fixed 6.5-point font rather than a size from settings. FontFooter
        ' below shares this same XFont instance, and FontFooter2 is the underlined 6.5-point
        ' variant.
        FontTable = New XFont(MyBase.tableFontName, 6.5, XFontStyle.Regular)
        FontDateText = New XFont(MyBase.tableFontName, MyBase.ColumnFontSizeDate, XFontStyle.Regular)
        FontInterestAbsolute = New XFont(MyBase.tableFontName, MyBase.ColumnFontSizeInterestRateAbsolute, XFontStyle.Regular)
        FontInterestRelative = New XFont(MyBase.tableFontName, MyBase.ColumnFontSizeInterestRateRelative, XFontStyle.Regular)
        FontInterestDays = New XFont(MyBase.tableFontName, MyBase.NumbersFontSize, XFontStyle.Regular)
        FontNumbers = New XFont(MyBase.tableFontName, MyNumberFontSize(), XFontStyle.Regular)
        FontTableHeader = New XFont(MyBase.tableFontName, MyBase.ColumnFontSizeHeader, XFontStyle.Bold)
        FontPaging = New XFont(MyBase.tableFontName, 9.75, XFontStyle.Regular)
        FontFooter = FontTable
        FontFooter2 = New XFont(MyBase.tableFontName, 6.5, XFontStyle.Underline)

        ' Far alignment right-aligns text inside its XRect, so amounts line up at the right edge
        ' of each cell and rectangle.
        FormatRight = New XStringFormat With {.Alignment = XStringAlignment.Far}
        FormatLeft = New XStringFormat With {.Alignment = XStringAlignment.Near}
        FormatCenter = New XStringFormat With {.Alignment = XStringAlignment.Center}

        MyNumberFontSize()
    End Sub

    ''' <summary>
    ''' Draws the page head and, when requested, the column header row. It also opens the new
    ''' landscape page, so it runs once per page, and every later draw is placed relative to the
    ''' LinePosition it leaves behind.
    ''' </summary>
    Protected Overrides Sub InsertHeader(docu As DocServer.Document, head As DocServer.Kopfdaten, Optional ppd As PrintPrepareDecorator = Nothing, Optional ByVal DrawColumnHeaders As Boolean = True)
        'kopfdaten bereich - ziemlich ähnlich zu der Version ohne Zinsverrechnungen
        If Not ppd Is Nothing Then
            ' A decorator that is passed in is kept in _ppd, and later calls without one reuse it,
            ' so only the first call needs to supply it.
            _ppd = ppd
        Else
            ppd = _ppd
        End If

        ' TabHeader values are x offsets from MarginLeft for the party-data block. Rect widths are
        ' differences between them; for example, the debtor name gets TabHeader(3) - TabHeader(0)
        ' = 290 points before the "In Sachen" column starts.
        LineDistance = 17
        TabHeader(0) = 110 '---------------------------Zeile Name
        TabHeader(1) = 240 '----------------------- "vertreten durch..."
        TabHeader(2) = 310
        TabHeader(3) = 400
        TabHeader(4) = 510

        Dim gl As String = head.Gläubiger.DisplayName
        ' The PDF title becomes creditor "./." first debtor. Schuldner(0) is read directly, so the
        ' header needs at least one debtor.
        document.Info.Title = gl & "./." & head.Schuldner(0).DisplayName
        ' The new page must exist before any gfx or tf drawing below. LinePosition is measured
        ' from MarginTop on this page.
        NewPage(PdfSharp.PageOrientation.Landscape)
        Dim sTitle As String = PrintPrepareDecorator.DefaultTitle
        If Not ppd Is Nothing Then ppd = _ppd
        If Not ppd Is Nothing Then sTitle = ppd.Title

        ' With the demo sender active, a message box appears each time a header is drawn, so it
        ' can show once per page.
        If ToolsSettings.UseDemoSender() Then
            MsgBox("In der kostenlosen Testlizenz sind die Anwaltsdaten fest vorgegeben." & vbNewLine & _
                                 "Außerdem erscheint dieser Hinweis." & vbNewLine & _
                                 "Erwerben Sie eine Professional Lizenz, wenn Sie ohne diese Einschränkung arbeiten wollen!" & vbNewLine & _
                                 "Im Kopf des Dokuments oben rechts steht in der Professional Lizenz Ihr Firmenname mit der Adresse und kein weiterer Hinweis auf die Software.", , "Beispiel Software GmbH - Forderungsaufstellung - kostenlose Testlizenz")

        End If

        'eigene Adresse ausgeben
        If My.Application.License.LicenseVersion = (GARDALOR.Recht.Api.LicenseCheck.LicenseVersionEnum.Demo) Then
            ' The demo licence prints the program title and link right-aligned; all other
            ' licences print the lawyer's name and address line.
            gfx.DrawString("Forderungsaufstellung 367", FontTitle, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatRight)
            LinePosition += LineDistance '-----------------------------------------Zeile Anschaft
            gfx.DrawString(_PdfLinkFa367Homepage, FontHeader, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatRight)
        Else
            ' Under a non-demo licence, the right-aligned sender block takes its name from the
            ' RA_NAME document value and its address from RaDocumentAddressLine.
            gfx.DrawString(ToolsSettings.RaDocumentValue("RA_NAME"), FontTitle, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatRight)
            LinePosition += LineDistance
            Dim ra_adresse As String = ToolsSettings.RaDocumentAddressLine
            gfx.DrawString(ra_adresse, FontHeader, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatRight)
            ' The phone and fax line is added only when the demo sender is in use, which makes
            ' this sender block one line taller.
            If ToolsSettings.UseDemoSender() Then
                LinePosition += LineDistance
                gfx.DrawString("Tel: " & ToolsSettings.RaDocumentValue("RA_Telefon") & " / Fax: " & ToolsSettings.RaDocumentValue("RA_Fax"), FontHeader, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatRight)
            End If
        End If

        ' From here on the spacing shrinks in steps: 17 points for the sender lines, 14 for the
        ' title line, then 11 from the debtor/creditor rows onward.
        LineDistance = 14
        LinePosition += LineDistance

        HorizontalLine(LineColorEnum.Black)

        gfx.DrawString(sTitle, FontHeader, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatLeft)

        ' The print-time stamp is drawn right-aligned on the title line. It appears only if a
        ' decorator exists, its Stand box is checked, and both the time value and its text are
        ' present.
        If Not ppd Is Nothing AndAlso ppd.chkStand.Checked AndAlso ppd.TimeOfPrint.HasValue AndAlso ppd.TimeOfPrintText <> "" Then
            gfx.DrawString(ppd.TimeOfPrintText, FontHeader3Italic, XBrushes.Gray, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatRight)
        End If

        LinePosition += LineDistance + 5 '------------------------Zeile Hauptforderung

        'Name Schuldner ....
        tf.DrawString("Schuldner", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, TabHeader(0), 2 * LineDistance), FormatLeft)
        ' These party rectangles are two lines high, so long names can wrap into a second line
        ' inside the 2 * LineDistance step before the next row.
        tf.DrawString(head.Schuldner(0).DisplayName, FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(0), MarginTop + LinePosition, TabHeader(3) - TabHeader(0), 2 * LineDistance), FormatLeft)

        tf.DrawString("In Sachen", FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(3), MarginTop + LinePosition, TabHeader(4) - TabHeader(3), 2 * LineDistance), FormatLeft)
        tf.DrawString(head.InSachen, FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(4), MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft - TabHeader(4), 2 * LineDistance), FormatLeft)

        LineDistance = 11
        LinePosition += 2 * LineDistance
        tf.DrawString("Gläubiger", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, TabHeader(0), 2 * LineDistance), FormatLeft)
        tf.DrawString(gl, FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(0), MarginTop + LinePosition, TabHeader(3) - TabHeader(0), 2 * LineDistance), FormatLeft)

        tf.DrawString("Aktenzeichen", FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(3), MarginTop + LinePosition, TabHeader(4) - TabHeader(3), 2 * LineDistance), FormatLeft)
        tf.DrawString(head.Aktenzeichen, FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(4), MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft - TabHeader(4), 2 * LineDistance), FormatLeft)

        LinePosition += 2 * LineDistance
        'Hauptforderung ausgeben
        tf.DrawString("Hauptforderung", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, TabHeader(0), 2 * LineDistance), FormatLeft)
        ' The amount rectangle is given a height of MarginTop + LinePosition + LineDistance rather
        ' than a single line height.
        tf.DrawString(Display.FormatDec(head.Hauptforderung.Amount) & " €", FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(0), MarginTop + LinePosition, TabHeader(3) - TabHeader(0), MarginTop + LinePosition + LineDistance), FormatLeft)
        'Zinsberechnung ausgeben
        tf.DrawString("Zinsberechnung", FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(1), MarginTop + LinePosition, TabHeader(1) - TabHeader(0), LineDistance), FormatLeft)
        tf.DrawString(head.ZinsMethodeDisplay(False), FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(2), MarginTop + LinePosition, TabHeader(2) - TabHeader(1), LineDistance), FormatLeft)
        'Zinssatz ausgeben
        tf.DrawString("Zinssatz", FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(3), MarginTop + LinePosition, TabHeader(3) - TabHeader(2), LineDistance), FormatLeft)
        tf.DrawString(head.Hauptforderung.InterestRateLongDisplay(False), FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(4), MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft - TabHeader(4), LineDistance), FormatLeft)
        'Kz FF
        LinePosition += LineDistance
        ' The fixed-cost interest rate goes one line below the main rate, in the same label and
        ' value columns.
        tf.DrawString("Zinssatz festg. Kosten", FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(3), MarginTop + LinePosition, TabHeader(3) - TabHeader(2), 2 * LineDistance), FormatLeft)
        tf.DrawString(head.festgesetzteKosten.InterestRateLongDisplay(False), FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(4), MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft - TabHeader(4), LineDistance), FormatLeft)

        LinePosition += LineDistance + 5

        ' TableTop marks where the table starts, just below the party data and above the first
        ' blue rule.
        TableTop = MarginTop + LinePosition

        HorizontalLine(LineColorEnum.Blue)

        ' Without column headers the same 2.75 * LineDistance gap (30.25 points at 11) is still
        ' skipped, so rows start at the same height either way.
        If DrawColumnHeaders Then
            Dim c As Integer = 0
            Dim Left = MarginLeft
            For Each Col As column In columnHeadersBuchungen
                c += 1
                OutputHeader(Col, Left, False)
                ' Each header is placed at the running x position, which then moves right by the
                ' scaled column width. The headers therefore sit exactly where InsertLine later
                ' draws the matching cells.
                Left += Col.Width * widthFactor
            Next
            LinePosition += 2.75 * LineDistance
            HorizontalLine(LineColorEnum.Blue)
        Else
            LinePosition += 2.75 * LineDistance
        End If

    End Sub

    ''' <summary>
    ''' Draws one posting as one row by calling OutPut once per column in the order fixed by
    ''' initialize. _colnum, _Left and LinePositionWrapOffset are reset first so every row starts at
    ''' the left margin with no carried-over wrap.
    ''' </summary>
    Protected Overrides Sub InsertLine(ByVal Buchung As JournalPosting, ByVal DisplayInterestRateAbsolute As Boolean, Optional LetzteBuchung As Boolean = False)
        Dim p2w As New JournalPostingController(Buchung)
        Dim bMaxOfLinePositions As Boolean = False
        With Buchung
            _colnum = 0 '    zurücksetzen auf die erste Spalte
            _Left = MarginLeft '  Ausgangspunkt setzen
            LinePositionWrapOffset = 0 'wrapOffset zurücksetzen
            Dim FontBrush As XBrush = XBrushes.Black
            ' Postings dated after today are drawn in dark blue throughout the row, via the
            ' FontBrush passed to each cell.
            If .Date > Today Then FontBrush = XBrushes.DarkBlue
            Dim NewInterestNonZero As Boolean = .NewInterests.Sum <> 0

            OutPut(Format(.Date, _shortDateFormat), AlignEnum.Left, FontBrush, FontDateText) 'Datum

            OutPut(.Text, AlignEnum.Left, FontBrush, FontDateText) 'Beschreibung

            ' A rate is shown for interest-bearing postings and for interest-change postings.
            ' Every other posting gets an empty cell, so the following columns stay aligned.
            If .IsInterested Or .PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestChange Then
                If DisplayInterestRateAbsolute Then
                    OutPut(.InterestRateDisplayAbsolute(Buchung, True), AlignEnum.Left, FontBrush, FontInterestAbsolute)
                Else
                    ' In relative mode the rate text is compacted: all spaces are removed and the
                    ' percent sign is replaced by a space, so "5,12 %" becomes "5,12 ".
                    Dim sIrr As String = .InterestRateDisplay(True)
                    sIrr = Replace(sIrr, " ", "")
                    sIrr = Replace(sIrr, "%", " ")
                    OutPut(sIrr, AlignEnum.Left, FontBrush, FontInterestRelative)
                End If
            Else
                OutPut("", AlignEnum.Left) 'Zinssatzfeld leeren
            End If

            OutPut(Display.AmountDebitPaymentDisplay2(Buchung), AlignEnum.Right, FontBrush, FontNumbers) ' Zahlung (-), Forderung (+)

            OutPut(Display.FormatNum(Buchung.InterestDays), AlignEnum.Center, FontBrush, FontNumbers)  'Zinstage
            OutPut(Display.FormatDec(.NewInterests.Sum), AlignEnum.Right, FontBrush, FontNumbers) 'Zinswert
            ' ----------------------------------------------------------------------------------------------
            '      neue Verrechnungen    ggf. in einer weiteren Zeile
            ' ----------------------------------------------------------------------------------------------
            If My.Settings.ZinsVerrechnungenAusgebenImQuerformat Then
                Dim StartcolnumZinsen As Integer = _colnum
                Dim StartLeftZinsen As Integer = _Left
                ' The first pass runs only when the posting has new interest. It puts the cost
                ' interest in the second of the five columns and the main-debit interest in the
                ' fourth, leaving the other three cells empty.
                If NewInterestNonZero Then
                    OutPut(0, "", AlignEnum.Right, FontBrush, FontNumbers)
                    OutPut(0, Display.FormatDec(.NewInterests.SumCostInterests, False, False, Display.ShowWhatIfPositive.Plus), AlignEnum.Right, FontBrush, FontNumbers) ' neue Kosten-Zinsen
                    OutPut(0, "", AlignEnum.Right, FontBrush, FontNumbers)
                    OutPut(0, Display.FormatDec(.NewInterests.SumMainDebitInterests, False, False, Display.ShowWhatIfPositive.Plus), AlignEnum.Right, FontBrush, FontNumbers) ' neue Zinsen Forderung
                    OutPut(0, "", AlignEnum.Right, FontBrush, FontNumbers)
                End If
                ' Every posting type except Zinsänderung takes the single Case Else path.
                ' Zinsänderung rows get five empty cells instead of offset amounts.
                If .PostingType <> PostingEnums.PostingTypeEnum.Zinsänderung Then
                    _colnum = StartcolnumZinsen
                    _Left = StartLeftZinsen
                    Select Case .PostingType
                        Case Else
                            Dim int As Integer = 0
                            OutPut(int, p2w.Verrechnungen(AccountGroup.AccountGroupEnum.Costs, False, False), FontBrush, FontNumbers)
                            Dim v As Decimal = Buchung.ConsumptionList.Value(AccountGroup.AccountGroupEnum.CostInterest).Debit
                            ' c2 is 1 when the posting has new cost interest and 0 otherwise. For
                            ' example, SumCostInterests of 12.50 gives 1, and it is passed as the
                            ' first OutPut argument for this column.
                            Dim c2 As Integer = IIf(.NewInterests.SumCostInterests <> 0, 1, 0)
                            ' A negative debit in the cost-interest consumption passes the raw
                            ' consumption value, with the trailing True flag, instead of the
                            ' controller's offset text.
                            If v < 0 Then
                                OutPut(c2, Buchung.ConsumptionList.Value(AccountGroup.AccountGroupEnum.CostInterest), FontBrush, FontNumbers, True)
                            Else
                                OutPut(c2, p2w.Verrechnungen(AccountGroup.AccountGroupEnum.CostInterest, False, False), FontBrush, FontNumbers)
                            End If
                            int = 0
                            OutPut(int, p2w.Verrechnungen(AccountGroup.AccountGroupEnum.MainDebit, False, False), FontBrush, FontNumbers)
                            Dim vz As Decimal = Buchung.ConsumptionList.Value(AccountGroup.AccountGroupEnum.MainDebitInterest).Debit
                            ' zc follows the same rule as c2, but tests the new main-debit
                            ' interest instead of the new cost interest.
                            Dim zc As Integer = IIf(.NewInterests.SumMainDebitInterests <> 0, 1, 0)
                            If vz < 0 Then
                                OutPut(zc, Buchung.ConsumptionList.Value(AccountGroup.AccountGroupEnum.MainDebitInterest), FontBrush, FontNumbers, True)
                            Else
                                OutPut(zc, p2w.Verrechnungen(AccountGroup.AccountGroupEnum.MainDebitInterest, False, False), FontBrush, FontNumbers)
                            End If
                            int = 0
                            OutPut(int, p2w.Verrechnungen(AccountGroup.AccountGroupEnum.InterestedCosts, False, False), FontBrush, FontNumbers)
                            ' If the offset cells pushed MaxLinePosition past the current row,
                            ' LinePosition jumps there. The flag then limits the final advance to
                            ' one line, so the wrap offset is not added again.
                            If MaxLinePosition > LinePosition Then
                                LinePosition = MaxLinePosition
                                bMaxOfLinePositions = True
                            End If
                    End Select
                Else
                    _colnum = StartcolnumZinsen
                    _Left = StartLeftZinsen
                    Dim int As Integer = 0
                    OutPut(int, "", FontBrush, FontNumbers)
                    int = 0
                    OutPut(int, "", FontBrush, FontNumbers)
                    int = 0
                    OutPut(int, "", FontBrush, FontNumbers)
                    int = 0
                    OutPut(int, "", FontBrush, FontNumbers)
                    int = 0
                    OutPut(int, "", FontBrush, FontNumbers)
                End If
            Else
                ' This branch runs only when the setting is off, so the third Verrechnungen
                ' argument is always False here and each offset column is drawn once.
                OutPut(p2w.Verrechnungen(AccountGroup.AccountGroupEnum.Costs, False, My.Settings.ZinsVerrechnungenAusgebenImQuerformat), AlignEnum.Right) '/RaZ_kape/RaZ_kspos/RaZ_kxsum
                OutPut(p2w.Verrechnungen(AccountGroup.AccountGroupEnum.CostInterest, False, My.Settings.ZinsVerrechnungenAusgebenImQuerformat), AlignEnum.Right) '/RaZ_zape/RaZ_zspos/RaZ_zxsum
                OutPut(p2w.Verrechnungen(AccountGroup.AccountGroupEnum.MainDebit, False, My.Settings.ZinsVerrechnungenAusgebenImQuerformat), AlignEnum.Right) '/RaZ_fspos/RaZ_fxsum
                OutPut(p2w.Verrechnungen(AccountGroup.AccountGroupEnum.MainDebitInterest, False, My.Settings.ZinsVerrechnungenAusgebenImQuerformat), AlignEnum.Right) '/RaZ_zfape/RaZ_zfspos/RaZ_zfxsum
                OutPut(p2w.Verrechnungen(AccountGroup.AccountGroupEnum.InterestedCosts, False, My.Settings.ZinsVerrechnungenAusgebenImQuerformat), AlignEnum.Right) '/RaZ_ftape/RaZ_ftspos/RaZ_ftxsum
            End If

            ' --------------------------------------------------------
            '       Kosten Rest
            ' --------------------------------------------------------
            OutPut(Display.FormatDec(.RestList.Value(AccountGroup.AccountGroupEnum.Costs).Balance, False, False), AlignEnum.Right, FontBrush, FontNumbers)
            OutPut(Display.FormatDec(.RestList.Value(AccountGroup.AccountGroupEnum.CostInterest).Balance, False, False), AlignEnum.Right, FontBrush, FontNumbers)  'Kosten-Rest
            OutPut(Display.FormatDec(.RestList.Value(AccountGroup.AccountGroupEnum.MainDebit).Balance, False, False), AlignEnum.Right, FontBrush, FontNumbers) 'Hauptforderung Rest
            OutPut(Display.FormatDec(.RestList.Value(AccountGroup.AccountGroupEnum.MainDebitInterest).Balance, False, False), AlignEnum.Right, FontBrush, FontNumbers) 'Zinsen Forderung Rest
            OutPut(Display.FormatDec(.RestList.Value(AccountGroup.AccountGroupEnum.InterestedCosts).Balance, False, False), AlignEnum.Right, FontBrush, FontNumbers) 'sonstige Forderung Rest
            ' The total column picks one of three outputs. A positive RestValue balance prints a
            ' marker text, a negative balance with a positive rest sum prints an error text, and
            ' anything else prints the formatted rest sum.
            If .RestValue.Balance > 0 Then
                OutPut(".RestValue.Balance > 0!", AlignEnum.Right) 'Gesamtrest
            ElseIf .RestValue.Balance < 0 AndAlso .RestList.Sum > 0 Then
                OutPut("Fehler: Summe >0 UND Restwert<0", AlignEnum.Right) 'Gesamtrest
            Else
                OutPut(Display.FormatDec(Buchung.RestList.Sum, True), AlignEnum.Right, FontBrush, FontNumbers) 'Gesamtrest
            End If

            ' Normal rows advance one line per wrapped line; for example, LinePositionWrapOffset 1
            ' at LineDistance 11 gives 22 points. When the row was already moved to
            ' MaxLinePosition, only one more line is added.
            If bMaxOfLinePositions Then
                LinePosition += LineDistance
            Else
                LinePosition += LineDistance * (1 + LinePositionWrapOffset)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints the totals block as label/value pairs: labels are left-aligned in a 100-point column
    ''' and values are right-aligned in the next 100 points, each row 11 points high.
    ''' CheckPageFooterReached runs before each row, so any row can start a new page.
    ''' </summary>
    Private Sub SummenEinfuegen(docu As Document, head As Kopfdaten)
        Dim w1 As Integer = 100
        Dim w2 As Integer = 100
        Dim h As Integer = 11

        ' The payment sum is read once, because it is used both for its own row and to derive the
        ' titled amount below.
        Dim pays As Decimal = docu.SumOfPayments
        CheckPageFooterReached(docu, head)

        'Zahlungen seit Beginn:
        tf.DrawString("Summe Zahlungen: ", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, w1, h), FormatLeft)
        gfx.DrawString(Display.FormatDec(pays, True) & " €", FontHeader2, XBrushes.Black, New XRect(MarginLeft + w1, MarginTop + LinePosition, w2, h), FormatRight)
        LinePosition += h

        CheckPageFooterReached(docu, head)
        'Summe der Forderungen
        tf.DrawString("Summe Forderungen: ", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, w1, h), FormatLeft)
        gfx.DrawString(Display.FormatDec(docu.SumOfDebits, True) & " €", FontHeader2, XBrushes.Black, New XRect(MarginLeft + w1, MarginTop + LinePosition, w2, h), FormatRight)
        LinePosition += h

        CheckPageFooterReached(docu, head)
        'Summe der Kosten
        tf.DrawString("Summe Kosten:      ", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, w1, h), FormatLeft)
        gfx.DrawString(Display.FormatDec(docu.SumOfCosts, True) & " €", FontHeader2, XBrushes.Black, New XRect(MarginLeft + w1, MarginTop + LinePosition, w2, h), FormatRight)
        LinePosition += h

        CheckPageFooterReached(docu, head)
        'Summe der Zinsen
        tf.DrawString("Summe Zinsen:      ", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, w1, h), FormatLeft)
        gfx.DrawString(Display.FormatDec(docu.SumOfInterests, True) & " €", FontHeader2, XBrushes.Black, New XRect(MarginLeft + w1, MarginTop + LinePosition, w2, h), FormatRight)
        LinePosition += h

        'Davon tituliert:
        Dim tituliert As Decimal = docu.AccountManager.Sum(, False).Credit - pays
        If tituliert <> 0 Then
            CheckPageFooterReached(docu, head)
            tf.DrawString("Davon tituliert:      ", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, w1, h), FormatLeft)
            gfx.DrawString(Display.FormatDec(tituliert, True) & " €", FontHeader2, XBrushes.Black, New XRect(MarginLeft + w1, MarginTop + LinePosition, w2, h), FormatRight)
            LinePosition += h
        End If
    End Sub

    ''' <summary>
    ''' Appends the closing sections in a fixed order: page footer if needed, delayed-payment text,
    ''' extra text, sums, amount due, further text, then page numbers. ppd is read without a null
    ''' check, so a decorator must be passed.
    ''' </summary>
    Private Sub InsertFooter(docu As Document, head As Kopfdaten, ppd As PrintPrepareDecorator)
        Try
            'ggf. Seitenfuß einfügen:
            Dim m As Integer = MaxLinesPerPage
            ' The footer is inserted here only when the journal count is not a whole multiple of
            ' MaxLinesPerPage. For example, 30 entries / 28 = 1.07 differs from Int 1, so the
            ' footer is inserted; 56 / 28 = 2 equals 2, so it is not.
            Dim remainder As Double = CDbl(docu.Journal.Dictionary.Count) / CDbl(m)
            If remainder <> Int(CDbl(docu.Journal.Dictionary.Count) / CDbl(m)) Then 'nur wenn es sonst nicht ginge 20140825
                InsertPageFooter(docu, True)
            End If

            LinePosition += 10

            ' Each optional section has its own Try, so an error in one is reported and the
            ' remaining sections still run.
            If ppd.chkDelayedPayment.Checked Then
                'bei verspäteter Zahlung
                Try
                    BeiVerspäteterZahlung(docu, head)
                Catch ex As Exception
                    Messaging.ShowError("Fehler beim Einfügen 'bei verspäteter Zahlung': ", "Es ist ein Fehler aufgetreten", ex, "")
                End Try
            End If

            If ppd.chkZusatztext.Checked Then
                'beliebiger Text an dieser Stelle
                Try
                    TextEinfügen(docu, head, ppd.txtZusatztext.Text)
                Catch ex As Exception
                    Messaging.ShowError("Fehler beim Einfügen des Zusatztextes: ", "Es ist ein Fehler aufgetreten", ex, "")
                End Try
            End If

            LinePosition += LineDistance
            If ppd.chkSums.Checked Then
                'Summen einfügen
                Try
                    SummenEinfuegen(docu, head)
                Catch ex As Exception
                    Messaging.ShowError("Fehler beim Einfügen der Summen: ", "Es ist ein Fehler aufgetreten", ex, "")
                End Try
            End If

            ' This call has no inner Try. An exception here goes to the outer handler, which skips
            ' the further text, page numbers and final footer.
            If ppd.chkZuZahlenderBetrag.Checked Then
                ZuZahlenderBetragEinfuegen(docu, head)
            End If

            If ppd.chkWeitererText.Checked Then
                'beliebiger Text an dieser Stelle
                Try
                    TextEinfügen(docu, head, ppd.txtWeitererText.Text)
                Catch ex As Exception
                    Messaging.ShowError("Fehler beim Einfügen des weiteren Textes: ", "Es ist ein Fehler aufgetreten", ex, "")
                End Try
            End If

            ' Page numbers are drawn after all content. The final footer is added only if none was
            ' placed on the current page, which prevents a second one.
            InsertPageNumbers()
            If Not FooterInsertedOnCurrentPage Then InsertPageFooter(docu, False)

        Catch ex As Exception
            ' The outer handler shows the exception message plus the inner exception message when
            ' one exists, and returns without rethrowing.
            Dim s As String = ex.Message
            If Not ex.InnerException Is Nothing Then s &= vbNewLine & ex.InnerException.Message
            MsgBox("Fehler: " & vbNewLine & s)
        End Try
    End Sub
End Class
