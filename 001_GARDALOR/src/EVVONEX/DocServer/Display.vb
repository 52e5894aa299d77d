' Turns journal postings and amounts into display strings. The posting functions decide whether a
' posting belongs in a column and return the empty string if it does not. Otherwise they pass an
' amount to FormatDec: either Amount times VorzeichenFaktor, or one side of a ConsumptionList
' entry. FormatDec applies the optional sign swap and hides zeroes unless asked or configured to
' show them. It then prefixes positive values as ShowWhatIfPositive says and formats with
' Configuration.FormatBetrag. Dates and whole numbers follow the same empty-when-nothing pattern.
Namespace EVVONEX.DocServer
Public Class Display

    ''' <summary>
    ''' Chooses the prefix FormatDec puts before a value that is strictly positive after any sign
    ''' swap: nothing, "+" or "="; zero and negative values never get one.
    ''' </summary>
    Public Enum ShowWhatIfPositive
        None
        Plus
        Equal
    End Enum

    ''' <summary>
    ''' Only non-zero postings that are Payment or InterestManual by base type, or
    ''' Forderungsänderung by type, yield text. The amount is Amount times VorzeichenFaktor, swapped
    ''' if requested, with no plus prefix.
    ''' </summary>
    Public Shared Function AmountDebitPaymentDisplay(ByVal posting As JournalPosting, Optional ByVal SwapSign As Boolean = False) As String
        With posting
            If .Amount <> 0 Then
                If .PostingBaseType = PostingEnums.PostingBaseTypeEnum.Payment _
                OrElse .PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestManual _
                OrElse .PostingType = PostingEnums.PostingTypeEnum.Forderungsänderung Then
                    Return Display.FormatDec(.Amount * .VorzeichenFaktor, SwapSign:=SwapSign)
                Else
                    Return ""
                End If
            Else
                Return ""
            End If
        End With
    End Function

    ''' <summary>
    ''' Also shows Debit base postings and Zinsverjährung postings, and always prefixes positive
    ''' results with "+". Payments and Zinsverjährung are sign-swapped but debits are not, so the
    ''' two directions read with opposite signs. Branch order matters: a Forderungsänderung posting
    ''' with Debit base type takes the first, swapped branch.
    ''' </summary>
    Public Shared Function AmountDebitPaymentDisplay2(ByVal posting As JournalPosting) As String
        With posting

            If .Amount <> 0 Then
                If .PostingBaseType = PostingEnums.PostingBaseTypeEnum.Payment _
                OrElse .PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestManual _
                OrElse .PostingType = PostingEnums.PostingTypeEnum.Forderungsänderung Then
                    Return Display.FormatDec(posting.Amount * .VorzeichenFaktor, SwapSign:=True, ShowWhatIfPositive:=ShowWhatIfPositive.Plus)

                ElseIf .PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit Then
                    Return Display.FormatDec(posting.Amount * .VorzeichenFaktor, SwapSign:=False, ShowWhatIfPositive:=ShowWhatIfPositive.Plus)

                ElseIf .PostingType = PostingEnums.PostingTypeEnum.Zinsverjährung Then
                    Return Display.FormatDec(posting.Amount * .VorzeichenFaktor, SwapSign:=True, ShowWhatIfPositive:=ShowWhatIfPositive.Plus)

                Else
                    Return ""
                End If

            Else
                Return ""
            End If
        End With
    End Function

    ''' <summary>
    ''' Only non-zero postings of Debit base type whose PostingType is one of the three cost kinds
    ''' are shown.
    ''' </summary>
    Public Shared Function BetragKostenDisplay(ByVal posting As JournalPosting, Optional ByVal SwapSign As Boolean = False) As String
        With posting
            If .Amount <> 0 Then
                If .PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit _
                AndAlso (.PostingType = PostingEnums.PostingTypeEnum.unverzinslicheKosten Or _
                         .PostingType = PostingEnums.PostingTypeEnum.festgesetzteKosten Or _
                         .PostingType = PostingEnums.PostingTypeEnum.verzinsteKosten) _
                         Then
                    Return Display.FormatDec(.Amount * .VorzeichenFaktor, SwapSign:=SwapSign)
                Else
                    Return ""
                End If
            Else
                Return ""
            End If
        End With
    End Function

    ''' <summary>
    ''' Reads the Costs entry of ConsumptionList instead of Amount. For Zinsverjährung and
    ''' ZinsenKostenManuell the Debit side is shown negated, otherwise the Credit side. Example:
    ''' Debit 40 on a Zinsverjährung posting gives -40, and with SwapSign True gives "+" followed by
    ''' 40. SwapSign defaults to False here.
    ''' </summary>
    Public Shared Function VerrechnungKostenDisplay(ByVal posting As JournalPosting, Optional ByVal SwapSign As Boolean = False) As String
        With posting
            If .PostingType = PostingEnums.PostingTypeEnum.Zinsverjährung OrElse .PostingType = PostingEnums.PostingTypeEnum.ZinsenKostenManuell Then
                Return Display.FormatDec(-.ConsumptionList.Value(AccountGroup.AccountGroupEnum.Costs).Debit, SwapSign:=SwapSign, ShowWhatIfPositive:=ShowWhatIfPositive.Plus)
            Else

                Return Display.FormatDec(.ConsumptionList.Value(AccountGroup.AccountGroupEnum.Costs).Credit, SwapSign:=SwapSign, ShowWhatIfPositive:=ShowWhatIfPositive.Plus)
            End If
        End With
    End Function
    ''' <summary>
    ''' Same rule for the CostInterest entry, but SwapSign defaults to True, so a Credit of 10 on an
    ''' ordinary posting prints as a negative value without prefix.
    ''' </summary>
    Public Shared Function VerrechnungKostenZinsenDisplay(ByVal posting As JournalPosting, Optional ByVal SwapSign As Boolean = True) As String
        With posting
            If .PostingType = PostingEnums.PostingTypeEnum.Zinsverjährung OrElse .PostingType = PostingEnums.PostingTypeEnum.ZinsenKostenManuell Then
                Return Display.FormatDec(-.ConsumptionList.Value(AccountGroup.AccountGroupEnum.CostInterest).Debit, SwapSign:=SwapSign, ShowWhatIfPositive:=ShowWhatIfPositive.Plus)
            Else

                Return Display.FormatDec(.ConsumptionList.Value(AccountGroup.AccountGroupEnum.CostInterest).Credit, SwapSign:=SwapSign, ShowWhatIfPositive:=ShowWhatIfPositive.Plus)
            End If
        End With
    End Function

    ''' <summary>
    ''' Same pattern for MainDebitInterest; the debit branch is taken for ZinsenHFManuell instead of
    ''' ZinsenKostenManuell.
    ''' </summary>
    Public Shared Function VerrechnungHFZinsenDisplay(ByVal posting As JournalPosting, Optional ByVal SwapSign As Boolean = True) As String
        With posting
            If .PostingType = PostingEnums.PostingTypeEnum.Zinsverjährung OrElse .PostingType = PostingEnums.PostingTypeEnum.ZinsenHFManuell Then
                Return Display.FormatDec(-.ConsumptionList.Value(AccountGroup.AccountGroupEnum.MainDebitInterest).Debit, SwapSign:=SwapSign, ShowWhatIfPositive:=ShowWhatIfPositive.Plus)
            Else

                Return Display.FormatDec(.ConsumptionList.Value(AccountGroup.AccountGroupEnum.MainDebitInterest).Credit, SwapSign:=SwapSign, ShowWhatIfPositive:=ShowWhatIfPositive.Plus)
            End If
        End With
    End Function

    Public Shared Function FormatNum(ByVal number As Long) As String


        ' Zero is hidden unless Configuration.DisplayNumZeroes is set.
        If Not Configuration.DisplayNumZeroes AndAlso number = 0 Then Return ""

        Return CStr(number)

    End Function

    ''' <summary>
    ''' Shows a debit/credit pair as one signed value: debit alone is negative, credit alone
    ''' positive, and both present give the negated Balance, marked "* " if ShowAsterisk. swapSign
    ''' flips all cases through i, so the inner calls pass no swap of their own. Example: Debit 25,
    ''' Credit 0, no swap gives FormatDec(-25).
    ''' </summary>
    Public Shared Function FormatDec(ByVal APA As AccountPostingAmounts, Optional ByVal DisplayZeroes As Boolean = False, Optional ByVal swapSign As Boolean = False, Optional ByVal ShowAsterisk As Boolean = True, Optional ByVal ShowWhatIfPositive As ShowWhatIfPositive = ShowWhatIfPositive.None) As String

        If Not DisplayZeroes AndAlso Not Configuration.DisplayDecZeroes AndAlso APA.Credit = 0 AndAlso APA.Debit = 0 Then Return ""

        Dim ret As String = ""
        Dim i As Integer = 1

        If swapSign Then i = -1

        ' If both sides are zero, no branch assigns ret and the result is the empty string.
        If APA.Credit <> 0 And APA.Debit <> 0 Then
            ' balance
            If ShowAsterisk Then
                ret = "* " & FormatDec(-i * APA.Balance, DisplayZeroes, ShowWhatIfPositive:=ShowWhatIfPositive)
            Else
                ret = FormatDec(-i * APA.Balance, DisplayZeroes, ShowWhatIfPositive:=ShowWhatIfPositive)
            End If


        Else
            If APA.Debit <> 0 Then
                ret = FormatDec(-i * APA.Debit, DisplayZeroes, ShowWhatIfPositive:=ShowWhatIfPositive)
            ElseIf APA.Credit <> 0 Then
                If ret <> "" Then ret &= vbTab
                ret &= FormatDec(i * APA.Credit, DisplayZeroes, ShowWhatIfPositive:=ShowWhatIfPositive)
            End If
        End If

        Return ret
    End Function

    Public Shared Function FormatDec(ByVal dec As Decimal, Optional ByVal DisplayZeroes As Boolean = False, Optional ByVal SwapSign As Boolean = False, Optional ByVal ShowWhatIfPositive As ShowWhatIfPositive = ShowWhatIfPositive.None) As String

        ' Zero returns empty unless DisplayZeroes or Configuration.DisplayDecZeroes is set.
        If Not DisplayZeroes AndAlso Not Configuration.DisplayDecZeroes AndAlso dec = 0 Then Return ""

        Dim d As Decimal = CInt(IIf(SwapSign, -1, 1)) * dec

        ' The swap is applied before this test, so -12.5 with SwapSign and Plus prints "+" and
        ' 12.5, while an unswapped -12.5 gets no prefix.
        If d > 0 Then
            Select Case ShowWhatIfPositive
                Case ShowWhatIfPositive.Plus
                    Return "+" & Format(d, Configuration.FormatBetrag)
                Case ShowWhatIfPositive.Equal
                    Return "=" & Format(d, Configuration.FormatBetrag)
                Case Else
            End Select
        End If

        Return Format(d, Configuration.FormatBetrag)
    End Function

    Public Shared Function FormatDate(ByVal dat As Date) As String
        If IsDBNull(dat) Then Return ""

        Return Format(dat, Configuration.FormatDatum)
    End Function

    ''' <summary>
    ''' A Nullable without a value gives the empty string; otherwise the value is formatted with
    ''' Configuration.FormatDatum, like the other overload.
    ''' </summary>
    Public Shared Function FormatDate(ByVal dat As Date?) As String
        If Not dat.HasValue OrElse IsDBNull(dat) OrElse IsDBNull(dat.Value) Then Return ""

        Return Format(dat.Value, Configuration.FormatDatum)

    End Function


End Class
End Namespace
