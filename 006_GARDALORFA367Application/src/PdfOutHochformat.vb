' Renders a claim statement as a portrait PDF with PdfSharp by filling in the layout hooks of
' PdfOut. initialize sets up the eleven booking columns, fonts and alignments. InsertHeader opens
' a portrait page, writes the sender block, title, case data and column headings, and leaves
' LinePosition below them. InsertLine writes one posting cell by cell through the shared
' _colnum/_Left cursor, rewinding it to lay several value sets over the same columns, and calls
' InsertSumLine after the last posting. UeberweisungEinfuegen appends the payment text below the
' table.
Imports System.Convert
Imports System.IO.Path
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports GARDALOR.FA367.Constants
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.EVVONEX.DocServer.AccountGroup
Imports GARDALOR.FA367.Frontend
Imports GARDALOR.FA367.Application.PdfOut
Imports GARDALOR.Recht.Api
Imports GARDALOR.Recht.Api.ArchiveProperties
Imports GARDALOR.Recht.Gebuehren
Imports Ude
Imports GemEnums = GARDALOR.FA367.DocServer.Litigation.ProceedingsEnums
Imports GARDALOR.FA367.Constants.myDocumentOptions
Imports DevExpress.Utils.Drawing

''' <summary>
''' Portrait variant of PdfOut that supplies its own page capacity, column set, header and row
''' layout on top of the base class's OutPut drawing helpers.
''' </summary>
Public Class PdfOutHochformat
    Inherits PdfOut

    ''' <summary>
    ''' Exposed only through the MaxLinesPerPage override; 48 is this layout's value.
    ''' </summary>
    Private _MaxLinesPerPage As Integer = 48
    Private _GroupEvery_Line As Integer = 1

    Protected Overrides ReadOnly Property MaxLinesPerPage As Integer
        Get
            Return _MaxLinesPerPage
        End Get
    End Property

    Protected Overrides ReadOnly Property groupEvery_Line As Integer
        Get
            Return _GroupEvery_Line
        End Get
    End Property

    ''' <summary>
    ''' Only forwards the session; fonts and columns are not set up here but in initialize.
    ''' </summary>
    Public Sub New(session As DocServer.Session)
        MyBase.New(session)
    End Sub

    ''' <summary>
    ''' Must run before any header or row is drawn, since InsertHeader and InsertLine use the fonts,
    ''' formats and columnHeadersBuchungen filled here.
    ''' </summary>
    Friend Overrides Sub initialize()
        headerFontName = My.Settings.BASEOUT_headerFontName
        tableFontName = My.Settings.BASEOUT_tableFontName

        ' Eleven columns in drawing order. InsertLine and InsertSumLine write their cells strictly
        ' in this order, so index 0 is Datum and index 10 is Rest Gesamt, and a column added here
        ' needs a matching OutPut call in both. Widths are relative units that sum to 18.76 and
        ' are scaled by WidthFactor when the headings are laid out.
        With columnHeadersBuchungen
            .Add(New BaseOut.column("Datum", 1.1D, 0D))
            .Add(New BaseOut.column("Buchungstyp", 2.18D, 0D))
            .Add(New BaseOut.column("Buchungstext", 3D, 0D))
            ' vbCrLf splits a heading over up to three lines; InsertHeader reserves 2.75 line
            ' distances for this heading block.
            .Add(New BaseOut.column("Zins-" & vbCrLf & "satz" & vbCrLf & "% Pp", 0.95D, 0D))
            .Add(New BaseOut.column("Forderg. (+)" & vbCrLf & "Zahlung (-)", 1.75D, 0D))
            .Add(New BaseOut.column("Kosten ", 1.52D, 0D))
            .Add(New BaseOut.column("Kosten-" & vbCrLf & "Zinsen", 1.52D, 0D))
            .Add(New BaseOut.column("Kosten " & vbCrLf & "verzinsl.", 1.52D, 0D))
            .Add(New BaseOut.column("Zinsen " & vbCrLf & "Forderg.", 1.52D, 0D))
            .Add(New BaseOut.column("Forderung", 1.7D, 0D))
            .Add(New BaseOut.column("Rest Gesamt", 2D, 0D))
        End With

        FontTitle = New XFont(headerFontName, topFontSize, XFontStyle.Bold)
        FontHeader = New XFont(headerFontName, headerFontSize, XFontStyle.Regular)
        FontHeader2 = New XFont(headerFontName, sndHeaderFontSize, XFontStyle.Regular)
        FontHeader2Italic = New XFont(headerFontName, sndHeaderFontSize, XFontStyle.Italic)
        FontHeader3Italic = New XFont(headerFontName, thrdHeaderFontSize, XFontStyle.Italic)
        FontHeader2Underlined = New XFont(headerFontName, sndHeaderFontSize, XFontStyle.Underline)

        FontTable = New XFont(tableFontName, 6.5, XFontStyle.Regular)
        FontDateText = New XFont(tableFontName, ColumnFontSizeDate, XFontStyle.Regular)
        FontInterestAbsolute = New XFont(tableFontName, ColumnFontSizeInterestRateAbsolute, XFontStyle.Regular)
        FontInterestRelative = New XFont(tableFontName, ColumnFontSizeInterestRateRelative, XFontStyle.Regular)
        FontInterestDays = New XFont(tableFontName, NumbersFontSize, XFontStyle.Regular)
        ' Amount cells use the size returned by MyNumberFontSize rather than a fixed value.
        FontNumbers = New XFont(tableFontName, MyNumberFontSize(), XFontStyle.Regular)
        FontTableHeader = New XFont(tableFontName, ColumnFontSizeHeader, XFontStyle.Bold)
        FontPaging = New XFont(tableFontName, 9.75, XFontStyle.Regular)
        FontFooter = FontTable
        FontFooter2 = New XFont(tableFontName, 6.5, XFontStyle.Underline)

        ' Only horizontal alignment is set. Far puts text against the right edge of its rectangle,
        ' which is how the amounts and the sender block are right-aligned.
        FormatRight = New XStringFormat With {.Alignment = XStringAlignment.Far}
        FormatLeft = New XStringFormat With {.Alignment = XStringAlignment.Near}
        FormatCenter = New XStringFormat With {.Alignment = XStringAlignment.Center}

        MyNumberFontSize()


    End Sub

    ''' <summary>
    ''' Construcs the header for a new page
    ''' </summary>
    ''' <remarks>
    ''' MSDN-Artikel,  Ausrichtung mit XStringFormat
    ''' https://msdn.microsoft.com/en-us/library/system.drawing.stringformat(v=vs.110).aspx
    ''' </remarks>
    Protected Overrides Sub InsertHeader(docu As DocServer.Document, head As DocServer.Kopfdaten, Optional ppd As PrintPrepareDecorator = Nothing, Optional DrawColumnHeaders As Boolean = True)
        'In der Start-Prozedur "DocumentFA367" wird beim Erstsaufruf ppd als Parameter mitgegeben
        If ppd IsNot Nothing Then
            _ppd = ppd
        Else
            ' Calls without a decorator fall back to the one stored by the first call, so the
            ' title and print time stay the same in every header this instance draws.
            ppd = _ppd
        End If

        ' Offsets from MarginLeft for the case block: labels at 0, left values at 70, right labels
        ' at 290 and right values at 390. The offsets 160 and 230 are used only by the
        ' Zinsberechnung pair. LineDistance is set to 17, then 14, then 11 in this method, and
        ' InsertLine advances its rows by the value this method leaves behind.
        LineDistance = 17
        TabHeader(0) = 70
        TabHeader(1) = 160
        TabHeader(2) = 230
        TabHeader(3) = 290
        TabHeader(4) = 390
        Dim glaeubiger = head.Gläubiger.DisplayName()
        ' Only the first entry of head.Schuldner is read, so the header needs at least one debtor.
        ' The title reads creditor './.' debtor.
        document.Info.Title = glaeubiger & "./." & head.Schuldner(0).DisplayName()
        document.Info.Author = My.User.Name
        document.Info.Subject = "Forderungsaufstellung nach §367"
        document.Info.Keywords = "Forderungsaufstellung nach §367, " & glaeubiger & ", " & head.Schuldner(0).DisplayName() & ", " & head.Aktenzeichen


        NewPage(PdfSharp.PageOrientation.Portrait)

        Dim Title = PrintPrepareDecorator.DefaultTitle
        If ppd IsNot Nothing Then ppd = _ppd
        If ppd IsNot Nothing Then Title = ppd.Title

        ' MsgBox is modal and appears every time a header is drawn while the demo sender is
        ' active, so rendering waits until the user confirms it.
        If ToolsSettings.UseDemoSender() Then
            MsgBox("In der kostenlosen Testlizenz sind die Anwaltsdaten fest vorgegeben." & vbCrLf &
                   "Außerdem erscheint dieser Hinweis." & vbCrLf &
                   "Erwerben Sie eine Professional Lizenz, wenn Sie ohne diese Einschränkung arbeiten wollen!" & vbCrLf &
                   "Mit einer Professional Lizenz steht im Kopf des Dokuments oben rechts Ihr Firmenname mit der Adresse und kein weiterer Hinweis auf die Software.", MsgBoxStyle.OkOnly, "Muster Software - Forderungsaufstellung - kostenlose Testlizenz")
        End If

        ' Draw the text
        If My.Application.License.LicenseVersion = LicenseCheck.LicenseVersionEnum.Demo Then

            ' With a demo license, the right-aligned top block shows this fixed title and the
            ' _PdfLinkFa367Homepage link instead of the lawyer's name and address. The rectangle
            ' spans the page width between both margins.
            gfx.DrawString("Forderungsaufstellung 367", FontTitle, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatRight)
            LinePosition += LineDistance
            gfx.DrawString(_PdfLinkFa367Homepage, FontHeader2Italic, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatRight)
        Else
            gfx.DrawString(ToolsSettings.RaDocumentValue("RA_NAME"), FontTitle, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatRight)

            LinePosition += LineDistance
            Dim Line = ToolsSettings.RaDocumentAddressLine()
            gfx.DrawString(Line, FontHeader, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatRight)
            ' Phone and fax are drawn only while UseDemoSender is true, so the licensed sender
            ' block has two lines without it and three with it.
            If ToolsSettings.UseDemoSender Then
                LinePosition += LineDistance
                gfx.DrawString("Tel: " & ToolsSettings.RaDocumentValue("RA_Telefon") & " / Fax: " & ToolsSettings.RaDocumentValue("RA_Fax"), FontHeader, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatRight)
            End If
        End If


        ' The title is drawn at the same LinePosition as the black rule just above it.
        LineDistance = 14
        LinePosition += LineDistance
        HorizontalLine(LineColorEnum.Black)
        gfx.DrawString(Title, FontHeader, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatLeft)

        'im ppd zur Aufstellung den Ausdruckszeitpunkt abbilden!
        If ppd IsNot Nothing AndAlso ppd.chkStand.Checked AndAlso ppd.TimeOfPrint.HasValue AndAlso Not ppd.TimeOfPrintText = "" Then
            ' The print time appears only when a decorator exists, chkStand is ticked, TimeOfPrint
            ' has a value and its text is not empty. It is drawn right-aligned in gray on the
            ' title's line.
            gfx.DrawString(ppd.TimeOfPrintText, FontHeader3Italic, XBrushes.Gray, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, MarginTop + LinePosition + LineDistance), FormatRight)
        End If
        ' The 5 extra points set the case block apart; with LineDistance 14 the cursor moves 19.
        LinePosition += LineDistance + 5

        'Kopfinfos ausgeben

        tf.DrawString("Schuldner", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, TabHeader(0), 2 * LineDistance), FormatLeft)


        ' The debtor name gets the 220-point span from TabHeader(0) to TabHeader(3), with a height
        ' of two line distances.
        tf.DrawString(head.Schuldner(0).DisplayName(), FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(0), MarginTop + LinePosition, TabHeader(3) - TabHeader(0), 2 * LineDistance), FormatLeft)
        tf.DrawString("In Sachen", FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(3), MarginTop + LinePosition, TabHeader(4) - TabHeader(3), 2 * LineDistance), FormatLeft)
        tf.DrawString(head.InSachen, FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(4), MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft - TabHeader(4), 2 * LineDistance), FormatLeft)

        LineDistance = 11
        LinePosition += 2 * (LineDistance)

        tf.DrawString("Gläubiger", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, TabHeader(0), 2 * LineDistance), FormatLeft)
        tf.DrawString(glaeubiger, FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(0), MarginTop + LinePosition, TabHeader(3) - TabHeader(0), 2 * LineDistance), FormatLeft)
        tf.DrawString("Aktenzeichen", FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(3), MarginTop + LinePosition, TabHeader(4) - TabHeader(3), 2 * LineDistance), FormatLeft)
        tf.DrawString(head.Aktenzeichen, FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(4), MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft - TabHeader(4), 2 * LineDistance), FormatLeft)

        LinePosition += 2 * (LineDistance)

        tf.DrawString("Hauptforderung", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, TabHeader(0), 2 * LineDistance), FormatLeft)
        tf.DrawString(Display.FormatDec(head.Hauptforderung.Amount, False, False, Display.ShowWhatIfPositive.None) & " €", FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(0), MarginTop + LinePosition, TabHeader(3) - TabHeader(0), MarginTop + LinePosition + LineDistance), FormatLeft)
        ' Box widths come from TabHeader differences: the label box at 160 is 160−70 = 90 points
        ' wide, and the value box at 230 is 230−160 = 70 points wide.
        tf.DrawString("Zinsberechnung", FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(1), MarginTop + LinePosition, TabHeader(1) - TabHeader(0), LineDistance), FormatLeft)
        tf.DrawString(head.ZinsMethodeDisplay(True), FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(2), MarginTop + LinePosition, TabHeader(2) - TabHeader(1), LineDistance), FormatLeft)
        tf.DrawString("Zinssatz", FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(3), MarginTop + LinePosition, TabHeader(3) - TabHeader(2), LineDistance), FormatLeft)
        ' Both interest-rate values share one box starting at TabHeader(4). Its width is the space
        ' from there to the right margin plus 20, so the box reaches 20 points past the margin.
        Dim MarginLeftInterestRate = MarginLeft + TabHeader(4)
        Dim WidthInterestRate = Page.Width.Point - MarginRight - MarginLeft - TabHeader(4)
        WidthInterestRate += 20
        tf.DrawString(head.Hauptforderung.InterestRateLongDisplay(False), FontHeader2, XBrushes.Black, New XRect(MarginLeftInterestRate, MarginTop + LinePosition, WidthInterestRate, LineDistance), FormatLeft)
        LinePosition += LineDistance
        tf.DrawString("Zinssatz festg. Kosten", FontHeader2, XBrushes.Black, New XRect(MarginLeft + TabHeader(3), MarginTop + LinePosition, TabHeader(4) - TabHeader(3), 2 * LineDistance), FormatLeft)
        tf.DrawString(head.festgesetzteKosten.InterestRateLongDisplay(False), FontHeader2, XBrushes.Black, New XRect(MarginLeftInterestRate, MarginTop + LinePosition, WidthInterestRate, LineDistance), FormatLeft)
        LinePosition += (LineDistance + 5)

        TableTop = MarginTop + LinePosition
        HorizontalLine(LineColorEnum.Blue)

        ' When headings are skipped, the same CInt(2.75 × 11) = 30 points are still reserved, so
        ' rows start at the same height with or without headings.
        If DrawColumnHeaders Then

            Dim LeftTab = MarginLeft

            Dim i As Integer = 0
            For Each Col In columnHeadersBuchungen
                i += 1
                OutputHeader(Col, LeftTab, False)
                ' Each heading's left edge is the running sum of the scaled widths before it, with
                ' each width rounded by CInt. For example, with a WidthFactor of 30, Datum is 33
                ' points wide and Buchungstyp starts 33 points right of MarginLeft.
                LeftTab = LeftTab + CInt(Col.Width * WidthFactor)
            Next

            LinePosition += CInt(2.75 * LineDistance) ' normalerweise LineDistance
            HorizontalLine(LineColorEnum.Blue)
        Else
            LinePosition += CInt(2.75 * LineDistance) ' normalerweise LineDistance
        End If

    End Sub

    ''' <summary>
    ''' Inserts one Line
    ''' </summary>
    ''' <param name="Buchung">Buchung to output</param>
    ''' <param name="DisplayInterestRateAbsolute">True if display of interest rates shall be the absolute value (x EUR / day, else if display of intererst rates shall be the percentage value (2,5% ) </param>
    Protected Overrides Sub InsertLine(Buchung As JournalPosting, DisplayInterestRateAbsolute As Boolean, Optional LetzteBuchung As Boolean = False)
        ' Builds one row by writing cells left to right through OutPut, which moves the
        ' _colnum/_Left cursor on each call. colNum and tmpleft save the cursor so that a second
        ' set of values can be written over the same columns. A row may carry both the interest
        ' accrued up to today (NewInterests) and the posting itself. In that case the posting's
        ' cells are passed 1 instead of 0 as the first OutPut argument.
        Dim ac As New JournalPostingController(Buchung)
        With Buchung

            ' -------------  vorbereiten  --------------
            _colnum = 0
            ' Reset for every row because the final advance multiplies LineDistance by this value
            ' plus one.
            LinePositionWrapOffset = 0
            _Left = MarginLeft
            Dim LineBrush As XBrush = XBrushes.Black
            If .Date > Today Then
                LineBrush = XBrushes.DarkBlue
            End If

            ' ------- Datum -----
            OutPut(0, Format(.Date, _shortDateFormat), PdfOut.AlignEnum.Left, LineBrush, FontDateText)

            ' Cursor right after the date, at column 1 (Buchungstyp); the posting's type, text,
            ' rate and amount are written again from here.
            Dim colNum As Integer = _colnum
            Dim tmpleft As Integer = _Left

            ' ------ Art und Text und Zins ----------

            Dim HasNewInterests As Boolean = .NewInterests.Sum <> 0
            ' Columns 1 to 4 for the new-interest part: label, day count, an empty third cell and
            ' the accrued total with a plus sign. Without new interests these cells are blank,
            ' except that a ZinsenBisHeute posting still gets its label and day count.
            If HasNewInterests Then
                OutPut(0, "neue Zinsen bis heute", PdfOut.AlignEnum.Left, LineBrush, FontInterestRelative)
                OutPut(0, .InterestDays & " Tag(e)", PdfOut.AlignEnum.Left, LineBrush, FontInterestRelative)
                OutPut(0, "", PdfOut.AlignEnum.Left, Nothing, Nothing) ' leere Zahlungs-Spalte
                OutPut(0, Display.FormatDec(.NewInterests.Sum, False, False, Display.ShowWhatIfPositive.Plus), PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
            Else
                If .PostingType = PostingEnums.PostingTypeEnum.ZinsenBisHeute Then
                    OutPut(0, "neue Zinsen bis heute", PdfOut.AlignEnum.Left, LineBrush, FontInterestRelative)
                    OutPut(0, .InterestDays & " Tag(e)", PdfOut.AlignEnum.Left, LineBrush, FontInterestRelative)
                Else
                    OutPut(0, "", PdfOut.AlignEnum.Left, LineBrush, FontInterestRelative)
                    OutPut(0, "", PdfOut.AlignEnum.Left, LineBrush, FontInterestRelative)
                End If
                OutPut(0, "", PdfOut.AlignEnum.Left, Nothing, Nothing) ' leere Zahlungs-Spalte
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
            End If


            ' ZinsenBisHeute postings skip this block, so their columns 1 to 4 keep only what was
            ' written above.
            If .PostingType <> PostingEnums.PostingTypeEnum.ZinsenBisHeute Then

                _colnum = colNum
                _Left = tmpleft

                OutPut(CInt(IIf(HasNewInterests, 1, 0)), .PostingTypeDisplay, PdfOut.AlignEnum.Left, LineBrush, FontDateText)
                OutPut(CInt(IIf(HasNewInterests, 1, 0)), .Text, PdfOut.AlignEnum.Left, LineBrush, FontDateText)

                ' A rate is shown for interest-bearing postings and for interest-change postings;
                ' every other posting gets an empty cell.
                If .IsInterested Or .PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestChange Then

                    If DisplayInterestRateAbsolute Then
                        OutPut(CInt(IIf(HasNewInterests, 1, 0)), .InterestRateDisplayAbsolute(Buchung, True), PdfOut.AlignEnum.Left, LineBrush, FontInterestAbsolute)
                    Else
                        ' Spaces are removed and the percent sign becomes a trailing space, so
                        ' "5,12 %" is printed as "5,12 ".
                        Dim InterestRate As String = .InterestRateDisplay(True)
                        InterestRate = Replace(InterestRate, " ", "")
                        InterestRate = Replace(InterestRate, "%", " ")
                        OutPut(CInt(IIf(HasNewInterests, 1, 0)), InterestRate, PdfOut.AlignEnum.Left, LineBrush, FontInterestRelative)
                    End If
                Else
                    OutPut(CInt(IIf(HasNewInterests, 1, 0)), "", PdfOut.AlignEnum.Left, Nothing, Nothing)
                End If

                OutPut(CInt(IIf(HasNewInterests, 1, 0)), Display.AmountDebitPaymentDisplay2(Buchung), PdfOut.AlignEnum.Right, LineBrush, FontNumbers)


            End If

            ' The cursor is now at column 5 (Kosten) on both paths, because either branch writes
            ' exactly four cells after the date.
            colNum = _colnum
            tmpleft = _Left

            ' In the new-interest part of columns 5 to 9, only Kosten-Zinsen and Zinsen Forderg.
            ' are filled, with the accrued interest on costs and on the main claim.
            If HasNewInterests Then
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                OutPut(0, Display.FormatDec(.NewInterests.SumCostInterests, False, False, Display.ShowWhatIfPositive.Plus), PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                OutPut(0, Display.FormatDec(.NewInterests.SumMainDebitInterests, False, False, Display.ShowWhatIfPositive.Plus), PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)

            Else
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)

            End If

            If .PostingType <> PostingEnums.PostingTypeEnum.ZinsenBisHeute Then

                _colnum = colNum
                _Left = tmpleft

                OutPut(CInt(IIf(HasNewInterests, 1, 0)), Buchung.ConsumptionList.Value(AccountGroupEnum.Costs), LineBrush, FontNumbers, True)
                ' Cost interest is left blank when new cost interests already occupy this column,
                ' unless that group's Debit is negative. For example, SumCostInterests() = 12.50
                ' with a Debit of 0 gives an empty cell. Interest on the main claim below follows
                ' the same rule.
                If Buchung.NewInterests.SumCostInterests() = 0 OrElse Buchung.ConsumptionList.Value(AccountGroupEnum.CostInterest).Debit < 0 Then 'Kosten-Zinsen und verzinsl. Kosten
                    OutPut(CInt(IIf(HasNewInterests, 1, 0)), Buchung.ConsumptionList.Value(AccountGroupEnum.CostInterest), LineBrush, FontNumbers, True)


                Else
                    OutPut(CInt(IIf(HasNewInterests, 1, 0)), "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                End If

                OutPut(CInt(IIf(HasNewInterests, 1, 0)), Buchung.ConsumptionList.Value(AccountGroupEnum.InterestedCosts), LineBrush, FontNumbers, True)
                If Buchung.NewInterests.SumMainDebitInterests() = 0 OrElse Buchung.ConsumptionList.Value(AccountGroupEnum.MainDebitInterest).Debit < 0 Then 'Zinsen für Forderung und verzinsl. Forderung
                    OutPut(CInt(IIf(HasNewInterests, 1, 0)), Buchung.ConsumptionList.Value(AccountGroupEnum.MainDebitInterest), LineBrush, FontNumbers, True)
                Else
                    OutPut(CInt(IIf(HasNewInterests, 1, 0)), "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                End If

                OutPut(CInt(IIf(HasNewInterests, 1, 0)), Buchung.ConsumptionList.Value(AccountGroupEnum.MainDebit), LineBrush, FontNumbers, True)

                ' The cursor is rewound a third time so that the set-offs from
                ' JournalPostingController.Verrechnungen go into the same five columns as the
                ' consumption values.
                _colnum = colNum
                _Left = tmpleft

                'Verrechnungen (fett in der Spalte)
                OutPut(CInt(IIf(HasNewInterests, 1, 0)), ac.Verrechnungen(AccountGroupEnum.Costs, False, False), LineBrush, FontNumbers)
                OutPut(CInt(IIf(HasNewInterests, 1, 0)), ac.Verrechnungen(AccountGroupEnum.CostInterest, False, False), LineBrush, FontNumbers)
                OutPut(CInt(IIf(HasNewInterests, 1, 0)), ac.Verrechnungen(AccountGroupEnum.InterestedCosts, False, False), LineBrush, FontNumbers)
                OutPut(CInt(IIf(HasNewInterests, 1, 0)), ac.Verrechnungen(AccountGroupEnum.MainDebitInterest, False, False), LineBrush, FontNumbers)
                OutPut(CInt(IIf(HasNewInterests, 1, 0)), ac.Verrechnungen(AccountGroupEnum.MainDebit, False, False), LineBrush, FontNumbers)

                ' The cursor only moves down, to MaxLinePosition, and never up.
                If MaxLinePosition >= LinePosition Then
                    LinePosition = MaxLinePosition
                End If
            Else
                ' Five blank cells still advance the cursor, so Rest Gesamt lands in column 10 on
                ' this path too.
                _colnum = colNum
                _Left = tmpleft

                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
                OutPut(0, "", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)

            End If

            ' A positive RestValue balance, or a negative balance with a positive RestList sum,
            ' prints a diagnostic text in place of the amount. Otherwise the RestList sum is
            ' shown.
            If .RestValue.Balance > 0 Then
                OutPut(0, ".RestValue.Balance > 0!", PdfOut.AlignEnum.Right, Nothing, Nothing)

            ElseIf .RestValue.Balance < 0 AndAlso .RestList.Sum > 0 Then
                OutPut(0, "Fehler: Summe >0 UND Restwert<0", PdfOut.AlignEnum.Right, Nothing, Nothing)

            Else
                OutPut(0, Display.FormatDec(Buchung.RestList.Sum, True, False, Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
            End If

            ' The sum line is placed one row below the posting, and the advance after this If
            ' moves past it as well. With LineDistance 11 and no wrap, that is 11 points before
            ' the sum line and 11 after it.
            If LetzteBuchung Then

                LinePosition += LineDistance * (LinePositionWrapOffset + 1)
                InsertSumLine(Buchung, DisplayInterestRateAbsolute)

            End If

            LinePosition += LineDistance * (LinePositionWrapOffset + 1)

        End With


    End Sub

    ''' <summary>
    ''' Fügt eine Spaltensummenzeile ein
    ''' </summary>
    Private Sub InsertSumLine(Buchung As JournalPosting, DisplayInterestRateAbsolute As Boolean)

        ' Writes a totals row with the OutPut overloads that take no row argument: "Summe / Saldo"
        ' under Buchungstyp, then the posting's RestList balance for each account group, then the
        ' same Rest Gesamt rule as InsertLine. It does not advance LinePosition; InsertLine does
        ' that after the call.
        With Buchung

            ' -------------  vorbereiten  --------------
            _colnum = 0

            ' Starts a fresh cursor at the left margin, independent of where InsertLine left it.
            _Left = MarginLeft
            Dim LineBrush As XBrush = XBrushes.Black
            If .Date > Today Then
                LineBrush = XBrushes.DarkBlue
            End If


            OutPut("", PdfOut.AlignEnum.Left, LineBrush, FontDateText)

            OutPut("Summe / Saldo", PdfOut.AlignEnum.Left, LineBrush, FontDateText)
            OutPut("", PdfOut.AlignEnum.Left, LineBrush, FontDateText)

            OutPut("", PdfOut.AlignEnum.Left, Nothing, Nothing) ' leere Zahlungs-Spalte
            OutPut("", PdfOut.AlignEnum.Right, LineBrush, FontNumbers)

            InsertHorizontalDotted(False)

            If MaxLinePosition >= LinePosition Then
                LinePosition = MaxLinePosition
            End If

            ' The balances follow the heading order Kosten, Kosten-Zinsen, Kosten verzinsl.,
            ' Zinsen Forderg., Forderung.
            OutPut(Display.FormatDec(.RestList.Value(AccountGroupEnum.Costs).Balance, True, False, Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
            OutPut(Display.FormatDec(.RestList.Value(AccountGroupEnum.CostInterest).Balance, True, False, Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
            OutPut(Display.FormatDec(.RestList.Value(AccountGroupEnum.InterestedCosts).Balance, True, False, Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
            OutPut(Display.FormatDec(.RestList.Value(AccountGroupEnum.MainDebitInterest).Balance, True, False, Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
            OutPut(Display.FormatDec(.RestList.Value(AccountGroupEnum.MainDebit).Balance, True, False, Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, LineBrush, FontNumbers)

            If .RestValue.Balance > 0 Then
                OutPut(".RestValue.Balance > 0!", PdfOut.AlignEnum.Right, Nothing, Nothing)

            ElseIf .RestValue.Balance < 0 AndAlso .RestList.Sum > 0 Then
                OutPut("Fehler: Summe >0 UND Restwert<0", PdfOut.AlignEnum.Right, Nothing, Nothing)

            Else
                OutPut(Display.FormatDec(Buchung.RestList.Sum, True, False, Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, LineBrush, FontNumbers)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Appends the transfer instruction and the creditor's account data as one paragraph. Nothing
    ''' is drawn when Ueberweisung_Text returns empty text or only spaces.
    ''' </summary>
    Public Overrides Sub UeberweisungEinfuegen(docu As DocServer.Document, head As DocServer.Kopfdaten, ppd As PrintPrepareDecorator)
        Dim WidthUeberweisung As Integer = 500
        Dim LinePositionText As Integer = 11
        Dim UeberweisungsText = Actions.Ueberweisung_Text(docu, head)
        Dim Informationen = Actions.KontodatenPrint(head.Gläubiger)
        ' The cursor advances 11 points before CheckPageFooterReached, so the check sees the
        ' position where the paragraph will start.
        If Trim(UeberweisungsText) <> "" Then
            LinePosition += LinePositionText
            CheckPageFooterReached(docu, head)

            ' The paragraph gets a fixed box 500 points wide and two 11-point lines high. The
            ' cursor then moves 22 points, 33 in total including the gap above.
            tf.DrawString(UeberweisungsText & " " & Informationen & ".", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, WidthUeberweisung, 2 * LinePositionText), FormatLeft)
            LinePosition += LinePositionText * 2
        End If
    End Sub


End Class
