' Handles a rate-change journal posting. Instead of moving money, it produces one zero-amount
' account line, dated at the posting, that carries the new interest setting.
Namespace FA367.DocServer
  Public Class ZinsänderungPostingRunner
    Inherits AbstractPostingRunner

    Friend Sub New(ByVal doc367 As Document, ByVal NewPosting As JournalPosting)
      MyBase.New(doc367, NewPosting)
      reporting.Write("New ZinsänderungPostingRunner: " & _
                  Format(NewPosting.Date, "dd.MM.yyyy") & ControlChars.Tab & _
                  NewPosting.Amount & ControlChars.Tab & _
                  NewPosting.Text)
    End Sub

    Friend Overrides Function GetAccountPostings(ByVal BalanceAmount As AccountPostingAmounts, ByVal group As AccountGroup, ByVal AccInterest As AccountInterestedAmount) As SortedList(Of Date, AccountPosting)
      Dim Result As New SortedList(Of Date, AccountPosting)

      'Kopie erzeugen (Als neue Instanz)
      Dim NewInterestvalue As AccountInterestedAmount = AccInterest.clone

      ' The clone takes the posting's interest settings and the base rate valid on the posting
      ' date, leaving the account's own value unchanged.
      NewInterestvalue.LoadValue(Me._Posting)
      'Basiszins explizit erfassen
      NewInterestvalue.EzbValue = InterestManager.GetBaseRateAt(Me._Posting.Date, Me.Posting.document)
      ' InterestRateValue is a percent, so a value of 5 is shown as 5.00% after dividing by 100.
      Dim tmpText As String = Me._Posting.Text & " (" & Format(NewInterestvalue.InterestRateValue / 100, "0.00%") & ")"

      Dim accountPost As New AccountPosting(Me.Posting, Decimal.Zero, Decimal.Zero, _Posting.Date, tmpText, NewInterestvalue)
      Result.Add(accountPost.Date, accountPost)

      Return Result
    End Function

    Protected Friend Overrides Function GetAccountPostingText(ByVal Amount As Decimal) As String
      Dim result = MyBase.GetAccountPostingText(Amount)

      ' Only payment-type postings get the "Zinsänderung:" prefix; every other type keeps the base
      ' text.
      Select Case Me.Posting.PostingType
        Case PostingEnums.PostingTypeEnum.Zahlung : result = "Zinsänderung: " & result
      End Select

      Return result
    End Function

  End Class

End Namespace
