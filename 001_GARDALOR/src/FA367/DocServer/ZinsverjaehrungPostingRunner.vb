' Turns a journal posting for interest limitation into debit-side account postings, one per
' GetAccountPostings call. The accrued-interest data is passed through to each AccountPosting it
' creates. The runner is finished once the posting's remaining balance is zero or below.
Namespace FA367.DocServer
Public Class ZinsverjährungPostingRunner
    Inherits AbstractPostingRunner
    Friend Sub New(doc367 As Document, NewPosting As JournalPosting)
        MyBase.New(doc367, NewPosting)
        reporting.Write("New ZinsverjährungPostingRunner: " & Format(NewPosting.Date, "dd.MM.yyyy") & vbTab & NewPosting.Amount & vbTab & NewPosting.Text)
    End Sub

    Friend Overrides Function GetAccountPostings(BalanceAmount As AccountPostingAmounts, group As AccountGroup, AccInterest As AccountInterestedAmount) As SortedList(Of Date, AccountPosting)
        Dim retVal = New SortedList(Of Date, AccountPosting)
        Dim accPosting = Consume(BalanceAmount, group, AccInterest)
        retVal.Add(accPosting.Date, accPosting)
        Return retVal
    End Function

    Public Function Consume(BalanceAmount As AccountPostingAmounts, group As AccountGroup, AccInterest As AccountInterestedAmount) As AccountPosting
        ' Both signs are flipped around Tools.Min. For example, with BalanceAmount.Debit 80 and
        ' RestValue.Debit -50, Min(80, 50) gives 50, so the posting debits -50 and its text shows
        ' 50.
        Dim newPostingAmount As New AccountPostingAmounts(-1 * Tools.Min(BalanceAmount.Debit, -1 * Posting.RestValue.Debit), 0)
        Dim newPostingText As String = GetAccountPostingText(-newPostingAmount.Debit)
        Dim retV As New AccountPosting(Posting, newPostingAmount.Debit, 0, Posting.Date, newPostingText, AccInterest)
        Return retV
    End Function


    Protected Friend Overrides Function GetAccountPostingText(Amount As Decimal) As String
        Return MyBase.GetAccountPostingText(Amount)
    End Function

    Friend Overrides ReadOnly Property Finished As Boolean
        Get
            ' Finishes when the remaining balance is zero or below, so overshooting into a
            ' negative balance also ends the runner.
            Return Posting.RestValue.Balance <= 0
        End Get

    End Property

End Class
End Namespace
