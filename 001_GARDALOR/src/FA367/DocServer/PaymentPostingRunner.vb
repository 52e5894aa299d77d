Namespace FA367.DocServer

  ''' <summary>
  ''' Turns a payment posting's remaining credit into credit-only account postings, one account at a
  ''' time, and reports itself finished once that credit is used up.
  ''' </summary>
  Public Class PaymentPostingRunner
    Inherits AbstractPostingRunner

    Friend Sub New(ByVal doc367 As Document, ByVal NewPosting As JournalPosting)
      MyBase.New(doc367, NewPosting)
      ' Logs the payment's date as dd.MM.yyyy, its amount and its text, separated by tabs.
      reporting.Write("New PaymentPostingRunner: " & _
                  Format(NewPosting.Date, "dd.MM.yyyy") & ControlChars.Tab & _
                  NewPosting.Amount & ControlChars.Tab & _
                  NewPosting.Text)
    End Sub

    ''' <summary>
    ''' Returns either an empty list or exactly one posting, keyed by the date Consume gives it,
    ''' which is the payment date.
    ''' </summary>
    Friend Overrides Function GetAccountPostings(ByVal BalanceAmount As AccountPostingAmounts, ByVal group As AccountGroup, ByVal AccInterest As AccountInterestedAmount) As SortedList(Of Date, AccountPosting)
      Dim Result As New SortedList(Of Date, AccountPosting)

      ' An account that is already balanced or in credit gets no posting from this payment.
      If BalanceAmount.Balance <= Decimal.Zero Then 'Konto schon geleert
        Return Result
      End If

      ' Consume is reached only with a positive balance here, because it does not check the
      ' balance itself.
      Dim NewAccountPosting As AccountPosting = Me.Consume(BalanceAmount, group, AccInterest)
      Result.Add(NewAccountPosting.Date, NewAccountPosting)

      Return Result
    End Function

    Public Function Consume(ByVal BalanceAmount As AccountPostingAmounts, ByVal group As AccountGroup, ByVal accInt As AccountInterestedAmount) As AccountPosting
      reporting.Write("PaymentPostingRunner.Consume(" & BalanceAmount.Debit & "," & BalanceAmount.Credit & ", " & group.ToString & ")")

      Dim TransferredAmount As AccountPostingAmounts = _
        New AccountPostingAmounts(0.0@, Tools.Min(BalanceAmount.Balance(), Me.Posting.RestValue.Credit))
      Dim text As String = Me.GetAccountPostingText(TransferredAmount.Credit)

      ' The posting is dated with the payment's date rather than any account date, and it carries
      ' the interest amount passed in.
      Dim account As New AccountPosting(Me.Posting, 0.0@, TransferredAmount.Credit, _
                                           Me.Posting.Date, text, accInt)

      Return account
    End Function

    ''' <summary>
    ''' Books the whole remaining payment credit without an interest value, regardless of any
    ''' balance.
    ''' </summary>
    Public Function ConsumeRest(ByVal group As AccountGroup) As AccountPosting
      Dim TransferredAmount As AccountPostingAmounts = _
        New AccountPostingAmounts(Decimal.Zero, Me.Posting.RestValue.Credit)
      Dim text = Me.GetAccountPostingText(TransferredAmount.Credit)

      Dim account As New AccountPosting(Me.Posting, Decimal.Zero, TransferredAmount.Credit, _
                                           Me.Posting.Date, text, Nothing)
      Return account
    End Function

    Protected Friend Overrides Function GetAccountPostingText(ByVal Amount As Decimal) As String
      ' The base text is kept for every posting type except a payment whose base text is blank or
      ' only trailing spaces.
      Dim result = MyBase.GetAccountPostingText(Amount)

      Select Case Me.Posting.PostingType
        Case PostingEnums.PostingTypeEnum.Zahlung
          ' A blank base text is replaced by the formatted amount.
          If RTrim(result) = "" Then
            result = "Zahlung: (" & FormatDec(Amount, False, False, Display.ShowWhatIfPositive.None) & ")"
          End If
      End Select

      Return result
    End Function

    Friend Overrides ReadOnly Property Finished As Boolean
      Get
        ' The payment is finished once no credit remains on the posting.
        Return Me.Posting.RestValue.Credit <= Decimal.Zero
      End Get
    End Property
  End Class

End Namespace
