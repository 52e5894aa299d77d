' Turns a journal posting for interest titling into credit-side account postings, one per
' GetAccountPostings call. A posting with amount 0 switches the runner into take-all mode: each
' consumption credits the whole current balance, and Finished never becomes True. Otherwise each
' credit is limited by the posting's remaining credit, and the runner finishes when the posting's
' rest balance reaches 0.
Namespace FA367.DocServer
Public Class ZinstitulierungPostingRunner
    Inherits AbstractPostingRunner
    Private _ZeroAmount_TakeAll As Boolean = False
    Friend Sub New(doc367 As Document, NewPosting As JournalPosting)
        MyBase.New(doc367, NewPosting)
        If NewPosting.Amount = 0 Then _ZeroAmount_TakeAll = True
        reporting.Write("New ZinstitulierungPostingRunner: " & Format(NewPosting.Date, "dd.MM.yyyy") & vbTab & NewPosting.Amount & vbTab & NewPosting.Text)
    End Sub

    ''' <summary>
    ''' Returns a list with exactly one account posting, keyed by the journal posting's date.
    ''' </summary>
    Friend Overrides Function GetAccountPostings(BalanceAmount As AccountPostingAmounts, group As AccountGroup, AccInterest As AccountInterestedAmount) As SortedList(Of Date, AccountPosting)
        Dim retVal = New SortedList(Of Date, AccountPosting)
        Dim accPosting = Consume(BalanceAmount, group)
        retVal.Add(accPosting.Date, accPosting)
        Return retVal
    End Function


    Public Function Consume(BalanceAmount As AccountPostingAmounts, group As AccountGroup) As AccountPosting
        Dim newPostingAmount As AccountPostingAmounts
        If Me._ZeroAmount_TakeAll Then
            newPostingAmount = New AccountPostingAmounts(0, BalanceAmount.Balance)
        Else
            ' The credit is Tools.Min of the current balance and the posting's remaining credit;
            ' for example, a balance of 300 against a rest credit of 120 books 120.
            newPostingAmount = New AccountPostingAmounts(0, Tools.Min(BalanceAmount.Balance, Posting.RestValue.Credit))
        End If
        ' The text uses the absolute value of the credited amount, even when that amount is
        ' negative.
        Dim newPostingText As String = GetAccountPostingText(Math.Abs(newPostingAmount.Credit))
        Dim retV As New AccountPosting(Posting, 0, newPostingAmount.Credit, Posting.Date, newPostingText, Nothing)
        ' Flags the result as an opposing posting; ConsumeRest does not set this flag.
        retV.IsOpponendPosting = True
        Return retV
    End Function

    Public Function ConsumeRest(group As AccountGroup) As AccountPosting
        ' Books the posting's entire remaining balance as credit, whatever the account balance is.
        Dim newPostingAmount As New AccountPostingAmounts(0, Posting.RestValue.Balance)
        Dim newPostingText As String = GetAccountPostingText(newPostingAmount.Credit)
        Dim retV As New AccountPosting(Posting, 0, newPostingAmount.Credit, Posting.Date, newPostingText, Nothing)
        Return retV
    End Function

    Protected Friend Overrides Function GetAccountPostingText(Amount As Decimal) As String
        Dim retV = MyBase.GetAccountPostingText(Amount)
        ' Only postings typed as Zahlung get the "Titulierung: " prefix; other types keep the base
        ' text.
        Select Case Posting.PostingType
            Case PostingTypeEnum.Zahlung
                retV = "Titulierung: " & retV
        End Select
        Return retV
    End Function

    Friend Overrides ReadOnly Property Finished As Boolean
        Get
            If Me._ZeroAmount_TakeAll Then Return False
            Return Posting.RestValue.Balance = 0
        End Get

    End Property

End Class
End Namespace
