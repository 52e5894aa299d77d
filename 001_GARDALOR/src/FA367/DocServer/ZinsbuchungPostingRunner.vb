Namespace FA367.DocServer
''' <summary>
''' Auflösungen der Buchungen, die eine OffenePostenZinsen-Buchung verbraucht.
''' Verwaltung des Restbetrages wann welchen Betrag zu konsumieren.
''' Bereitstellung der Methode <see cref="Consume"/> für den Konsum eines Betrages.
''' </summary>
Public Class ZinsbuchungPostingRunner
    Inherits AbstractPostingRunner

    Friend Sub New(doc367 As Document, NewPosting As JournalPosting)
        MyBase.New(doc367, NewPosting)

        reporting.Write("New ZinsbuchungPostingRunner: " & Format(NewPosting.Date, "dd.MM.yyyy") & vbTab & NewPosting.Amount & vbTab & NewPosting.Text)
    End Sub

#Region "Buchungen holen"
    ''' <summary>
    ''' Holt die Standard-Gebuchten aus der JournalPosting-Entität heraus.
    ''' </summary>
    ''' <param name="BalanceAmount"></param>
    ''' <param name="group"></param>
    ''' <returns></returns>
    Friend Overrides Function GetAccountPostings(BalanceAmount As AccountPostingAmounts, group As AccountGroup, AccInterest As AccountInterestedAmount) As Generic.SortedList(Of Date, AccountPosting)
        ' Always holds exactly one entry, keyed by the posting date.
        Dim result As New Generic.SortedList(Of Date, AccountPosting)
        Dim NewPosting = Consume(BalanceAmount, group, AccInterest)
        result.Add(NewPosting.Date, NewPosting)

        Return result
    End Function
#End Region

#Region "Konsumation eines Postingteilbetrages"
    ''' <summary>
    ''' Books the posting's whole remaining debit as one entry on the posting's own date, with zero
    ''' credit. Unlike the overpayment runner, the amount is not capped by BalanceAmount.
    ''' </summary>
    Public Function Consume(BalanceAmount As AccountPostingAmounts, group As AccountGroup, AccInterest As AccountInterestedAmount) As AccountPosting
        Dim AccountPostingAmounts As New AccountPostingAmounts(Posting.RestValue.Debit, 0)
        Dim Buchungstext = GetAccountPostingText(AccountPostingAmounts.Debit)
        Dim NewPosting As New AccountPosting(Posting, AccountPostingAmounts.Debit, 0, Posting.Date, Buchungstext, AccInterest)

        Return NewPosting
    End Function
#End Region

#Region "Buchungstext"
    ''' <summary>
    ''' Holt den Standardtext.
    ''' </summary>
    ''' <param name="Amount"></param>
    ''' <returns></returns>
    Protected Friend Overrides Function GetAccountPostingText(Amount As Decimal) As String
        Dim text = MyBase.GetAccountPostingText(Amount)

        Return text
    End Function
#End Region

    ''' <summary>
    ''' Counts as finished once the remaining balance is zero or below.
    ''' </summary>
    Friend Overrides ReadOnly Property Finished As Boolean
        Get
            Return Posting.RestValue.Balance <= 0
        End Get
    End Property

End Class
End Namespace
