''' <summary>
''' Renders one journal posting as a single row of a landscape PDF table. Each OutPut call fills the
''' next column from the left margin onward. The columns are date and text, interest rate, settled
''' costs, interest days and new interest, then the credited amounts and remaining balances per
''' account group, and finally the total remaining claim. Postings dated after today are drawn in
''' dark blue. Once the row is written, LinePosition moves down by the line distance scaled by the
''' wrap offset.
''' </summary>
Public Class PdfOutQuerformatOhneZinsverrechung
    Inherits PdfOutQuerformat


    Public Sub New(ByVal session As DocServer.Session)
        ' All setup is delegated to the base class, and this class adds no state of its own.
        MyBase.New(session)
    End Sub

    ''' <summary>
    ''' DisplayInterestRateAbsolute chooses between the absolute and the relative rate text;
    ''' LetzteBuchung is not read in this override.
    ''' </summary>
    Protected Overrides Sub InsertLine(ByVal Buchung As DocServer.JournalPosting, DisplayInterestRateAbsolute As Boolean, Optional LetzteBuchung As Boolean = False)
        Dim View As New JournalPostingController(Buchung) 'um Format zu verwenden
        With Buchung
            ' Felder weiterschalten, 0 setzen
            _colnum = 0
            ' Resets the column counter and x position so the row starts at the left margin
            ' instead of continuing from the previous row's last column.
            _Left = MarginLeft

            'Datum + Text OutPut ******
            LinePositionWrapOffset = 0
            Dim PrintBrush As PdfSharp.Drawing.XBrush = PdfSharp.Drawing.XBrushes.Black
            ' The comparison is strict, so a posting dated today stays black and one dated
            ' tomorrow turns dark blue.
            If .Date > Today Then PrintBrush = PdfSharp.Drawing.XBrushes.DarkBlue 'zukünftige Buchungen markieren
            OutPut(Format(.Date, _shortDateFormat), PdfOut.AlignEnum.Left, PrintBrush, FontDateText)
            OutPut(.Text, PdfOut.AlignEnum.Left, PrintBrush, FontDateText)

            ' Zinssatz, OutPut  ******
            If .IsInterested Or .PostingBaseType = DocServer.PostingEnums.PostingBaseTypeEnum.InterestChange Then
                ' The rate cell is filled only for postings that bear interest or change the
                ' interest rate.
                If DisplayInterestRateAbsolute Then
                    OutPut(.InterestRateDisplayAbsolute(Buchung, True), PdfOut.AlignEnum.Left, PrintBrush, FontInterestAbsolute)
                Else
                    Dim res As String = .InterestRateDisplay(True)
                    ' Removes spaces and then turns the percent sign into a space, so "5 %"
                    ' becomes "5%" and then "5 ".
                    res = Replace(res, " ", "")
                    res = Replace(res, "%", " ")
                    OutPut(res, PdfOut.AlignEnum.Left, PrintBrush, FontInterestRelative)
                End If
            Else
                ' The empty cell still advances the column, which keeps every later value under
                ' its header.
                OutPut("", PdfOut.AlignEnum.Left, Nothing, Nothing)
            End If

            ' verrechnete Kosten OutPut  ******
            OutPut(EVVONEX.DocServer.Display.AmountDebitPaymentDisplay2(Buchung), PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)

            ' zins-Tage
            OutPut(EVVONEX.DocServer.Display.FormatNum(Buchung.InterestDays), PdfOut.AlignEnum.Center, PrintBrush, FontNumbers)

            ' enstandene Zinsen OutPut  ******
            Dim sum As String = EVVONEX.DocServer.Display.FormatDec(.NewInterests.Sum, False, False, EVVONEX.DocServer.Display.ShowWhatIfPositive.None)
            ' Shows the sum of the interest newly accrued by this posting.
            OutPut(sum, PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)

            ' KVT OutPut  ******
            OutPut(EVVONEX.DocServer.Display.FormatDec(.ConsumptionList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.Costs).Credit * -1, False, False, EVVONEX.DocServer.Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)

            ' verrechnet Z-KVT  ******
            OutPut(EVVONEX.DocServer.Display.VerrechnungKostenZinsenDisplay(Buchung, True), PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)

            '      Verzugszinsen
            OutPut(EVVONEX.DocServer.Display.FormatDec(.ConsumptionList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.InterestedCosts).Credit * -1, False, False, EVVONEX.DocServer.Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)
            OutPut(EVVONEX.DocServer.Display.VerrechnungHFZinsenDisplay(Buchung, True), PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)

            '      Eigene Verzugszinsen
            OutPut(EVVONEX.DocServer.Display.FormatDec(.ConsumptionList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.MainDebit).Credit * -1, False, False, EVVONEX.DocServer.Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)

            ' Forderung offen, Rest KVT, Rest Z-KVT ... OutPut  ******
            OutPut(EVVONEX.DocServer.Display.FormatDec(.RestList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.Costs).Balance, False, False, EVVONEX.DocServer.Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)
            ' The remaining-balance cells print Balance as it stands, whereas the consumed cells
            ' above negate Credit.
            OutPut(EVVONEX.DocServer.Display.FormatDec(.RestList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.CostInterest).Balance, False, False, EVVONEX.DocServer.Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)

            '        Verzugszinsen
            OutPut(EVVONEX.DocServer.Display.FormatDec(.RestList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.InterestedCosts).Balance, False, False, EVVONEX.DocServer.Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)
            OutPut(EVVONEX.DocServer.Display.FormatDec(.RestList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.MainDebitInterest).Balance, False, False, EVVONEX.DocServer.Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)

            '        Eigene Verzugszinsen
            OutPut(EVVONEX.DocServer.Display.FormatDec(.RestList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.MainDebit).Balance, False, False, EVVONEX.DocServer.Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)

            ' Rest Forderung OutPut  ******
            If .RestValue.Balance > 0 Then
                ' A positive remaining balance prints a text marker in place of the sum, using the
                ' default brush and font.
                OutPut(".RestValue.Balance > 0!", PdfOut.AlignEnum.Right, Nothing, Nothing)
            ' This case is reached only for a negative balance together with a positive sum of the
            ' group remainders.
            ElseIf .RestValue.Balance < 0 AndAlso .RestList.Sum > 0 Then
                OutPut("Fehler: Summe >0 UND Restwert<0", PdfOut.AlignEnum.Right, Nothing, Nothing)
            Else
                ' The second argument is True here, while every other FormatDec cell in the row
                ' passes False.
                OutPut(EVVONEX.DocServer.Display.FormatDec(Buchung.RestList.Sum, True, False, EVVONEX.DocServer.Display.ShowWhatIfPositive.None), PdfOut.AlignEnum.Right, PrintBrush, FontNumbers)
            End If

        End With

        ' LinePositionWrapOffset is zeroed before the row, so with LineDistance 12 and an offset
        ' of 1 the position advances by 24.
        LinePosition += LineDistance * (1 + LinePositionWrapOffset)

    End Sub


End Class
