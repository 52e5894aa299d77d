' Keeps one AccountPostingAmounts total per account group and derives sums from them. The
' constructor adds an entry for each enum value from General through Undefined. Because of that,
' Value, SetValue, AddValue and SubtractValue can index any group in that range without checking
' for the key first. The Sum helpers read single groups or combine several. ClearValues resets
' every entry to zero instead of removing it.
Imports System.Collections.Generic

Namespace EVVONEX.DocServer
Public Class AccountGroupValueList
    Private _Values As Dictionary(Of AccountGroup.AccountGroupEnum, AccountPostingAmounts)

        Sub New()
        _Values = New Dictionary(Of AccountGroup.AccountGroupEnum, AccountPostingAmounts)
        Dim group As AccountGroup.AccountGroupEnum
        ' The loop relies on General being the lowest and Undefined the highest enum value. A
        ' group outside that range gets no entry, and Value on it throws KeyNotFoundException.
        For group = AccountGroup.AccountGroupEnum.General To AccountGroup.AccountGroupEnum.Undefined
            _Values.Add(group, New AccountPostingAmounts(0, 0))
        Next
        End Sub

    Function Value(ByVal group As AccountGroup.AccountGroupEnum) As AccountPostingAmounts
        Return _Values.Item(group)
    End Function

    ''' <summary>
    ''' includes all credits of all other accountgroups
    ''' </summary>
    Function SumOverpay() As Decimal
        ' Negates the General balance, so a General balance of -50 is reported as an overpayment
        ' of 50.
        Return -_Values.Item(AccountGroup.AccountGroupEnum.General).Balance
    End Function

    Function SumMainDebit() As AccountPostingAmounts
        Return _Values.Item(AccountGroup.AccountGroupEnum.MainDebit)
    End Function

    Function SumCostInterests() As Decimal
        Return Value(AccountGroup.AccountGroupEnum.CostInterest).Debit
    End Function

    Function SumMainDebitInterests() As Decimal
        Return Value(AccountGroup.AccountGroupEnum.MainDebitInterest).Debit
    End Function

    Function SumInterests() As Decimal
        ' Adds only the Debit side of the two interest groups, so credits posted to them do not
        ' reduce the result.
        Return 0 + Value(AccountGroup.AccountGroupEnum.CostInterest).Debit + Value(AccountGroup.AccountGroupEnum.MainDebitInterest).Debit
    End Function

    Function SumCosts() As AccountPostingAmounts
        ' This local shadows the Value method, which is why the next lines must call Me.Value to
        ' reach the lookup.
        Dim Value As New AccountPostingAmounts(0, 0)
        Value.add(Me.Value(AccountGroup.AccountGroupEnum.Costs))
        Value.add(Me.Value(AccountGroup.AccountGroupEnum.InterestedCosts))
        Return Value
    End Function

    Function Sum() As Decimal
        ' Adds up Balance, not Debit, for every group, so credits in one group offset debits in
        ' another.
        Sum = 0
        Dim group As AccountGroup.AccountGroupEnum
        For group = AccountGroup.AccountGroupEnum.General To AccountGroup.AccountGroupEnum.Undefined
            Sum += Value(group).Balance
        Next
    End Function

    Sub SetValue(ByVal group As AccountGroup.AccountGroupEnum, ByVal value As AccountPostingAmounts)
        _Values.Item(group) = value
    End Sub

    Sub AddValue(ByVal group As AccountGroup.AccountGroupEnum, ByVal value As AccountPostingAmounts)
        ' Relies on the + operator of AccountPostingAmounts and stores the result back under the
        ' key, so the entry is replaced rather than changed in place.
        _Values.Item(group) += value
    End Sub

    Sub SubtractValue(ByVal group As AccountGroup.AccountGroupEnum, ByVal value As AccountPostingAmounts)
        _Values.Item(group) -= value
    End Sub

    ''' <summary>
    ''' Load initial values
    ''' </summary>
    Sub ClearValues()
        ' Goes through SetValue instead of clearing the dictionary, so all keys stay present and
        ' later lookups by Value do not fail.
        Dim group As AccountGroup.AccountGroupEnum
        For group = AccountGroup.AccountGroupEnum.General To AccountGroup.AccountGroupEnum.Undefined
            SetValue(group, New AccountPostingAmounts(0, 0))
        Next
    End Sub
End Class
End Namespace
