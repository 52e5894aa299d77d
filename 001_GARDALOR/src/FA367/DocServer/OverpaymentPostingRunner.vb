' Books the open rest of a journal posting onto an account as credit-side account postings.
' GetAccountPostings returns an empty list for a balanced account and otherwise one posting sized
' by Consume. ConsumeRest books the entire remaining credit without looking at any balance.
' Finished reports whether the posting's remaining credit has reached zero, and payments with a
' blank base text get a fixed posting label.
Namespace FA367.DocServer
Public Class OverpaymentPostingRunner
    Inherits AbstractPostingRunner

    Friend Sub New(doc367 As Document, NewPosting As JournalPosting)
        MyBase.New(doc367, NewPosting)

        reporting.Write("New PaymentPostingRunner: " & Format(NewPosting.Date, "dd.MM.yyyy") & vbTab & NewPosting.Amount & vbTab & NewPosting.Text)
    End Sub

    Friend Overrides Function GetAccountPostings(BalanceAmount As AccountPostingAmounts, group As AccountGroup, AccInterest As AccountInterestedAmount) As Generic.SortedList(Of Date, AccountPosting)
        Dim result As New Generic.SortedList(Of Date, AccountPosting)

        If BalanceAmount.Balance = 0 Then Return result

        Dim NewPosting = Consume(BalanceAmount, group, AccInterest)

        result.Add(NewPosting.Date, NewPosting)

        Return result
    End Function

    ''' <summary>
    ''' Konsumiert den noch offenen Zahlungsrest der Payment aber maximal so viel, wie auf dem Konto ist.
    ''' </summary>
    ''' <param name="BalanceAmount"></param>
    ''' <returns></returns>
    Public Function Consume(BalanceAmount As AccountPostingAmounts, group As AccountGroup, accInt As AccountInterestedAmount) As AccountPosting
        'Konsumieren:
        reporting.Write("OverPaymentPostingRunner.Consume(" & BalanceAmount.Debit & "," & BalanceAmount.Credit & ", " & group.ToString & ")")

        Dim abzubuchen As AccountPostingAmounts

        'angepasst per 12.5.24 für die Fehlinterpretation der 3 Gruppen
        If group._Group = AccountGroup.AccountGroupEnum.General Then
            ' For the General group the balance enters negated and the result of Tools.Min is
            ' negated again, so the booked credit carries the opposite sign to that result. Other
            ' groups compare the balance directly with the posting's remaining credit.
            abzubuchen = New AccountPostingAmounts(0, -Tools.Min(-BalanceAmount.Balance, Posting.ConsumptionValue))
        Else
            abzubuchen = New AccountPostingAmounts(0, Tools.Min(BalanceAmount.Balance, Posting.RestValue.Credit))
        End If

        'Text und Buchung:
        Dim Buchungstext = GetAccountPostingText(abzubuchen.Credit)
        ' Debit stays zero, and the entry takes the journal posting's date whatever the account.
        Dim NewPosting As New AccountPosting(Posting, 0, abzubuchen.Credit, Posting.Date, Buchungstext, accInt)

        Return NewPosting
    End Function

    ''' <summary>
    ''' Verrechnet den gesamten verbliebenen Rest.
    ''' Die Vorverrechnung ist vor dem Speichern der Buchungssätze im Anlegesprozess so es ein Überzahlung gibt erfolgt.
    ''' </summary>
    ''' <returns></returns>
    Public Function ConsumeRest(group As AccountGroup) As AccountPosting
        Dim abzubuchen As New AccountPostingAmounts(0, Posting.RestValue.Credit)
        Dim Buchungstext = GetAccountPostingText(abzubuchen.Credit)
        ' Unlike Consume it ignores group and balance, and it passes Nothing instead of an
        ' interest amount.
        Dim NewPosting As New AccountPosting(Posting, 0, abzubuchen.Credit, Posting.Date, Buchungstext, Nothing)

        Return NewPosting
    End Function

    Protected Friend Overrides Function GetAccountPostingText(Amount As Decimal) As String
        Dim text = MyBase.GetAccountPostingText(Amount)

        Select Case Posting.PostingType
            Case PostingEnums.PostingTypeEnum.Zahlung
                ' Only payments with blank base text get the label; other posting types keep the
                ' base text as it is.
                If RTrim(text) = "" Then
                    text = "Verrechnung Überzahlung: "
                End If
            Case Else
        End Select
        Return text
    End Function

    Friend Overrides ReadOnly Property Finished As Boolean
        Get
            Return Posting.RestValue.Credit = 0
        End Get
    End Property
End Class
End Namespace
