' Builds a two-column lookup table pairing German display text with AccountGroup.AccountGroupEnum
' values, with the ReferenceMode argument deciding which account groups appear. Rows are always
' added in the same order: General, MainDebit, MainDebitInterest, InterestedCosts, CostInterest,
' Costs.
Namespace FA367.DocServer
Public Class FaSystem

#Region "Declarations"
#End Region


    ''' <summary>
    ''' NewInterests is not tested by any condition in GetAccountGroupDataTable, so it yields the
    ''' same five rows as All.
    ''' </summary>
    Public Enum ReferenceMode
        All
        AllPlusGeneral
        InterestsOnly
        InterestedDebitOnly
        PaymentOnMainDebit
        NewInterests
    End Enum

    ''' <summary>
    ''' Each row is gated by ReferenceMode tests. AllPlusGeneral, the default, gives six rows and
    ''' All gives five, without General. InterestsOnly gives MainDebitInterest and CostInterest.
    ''' InterestedDebitOnly gives MainDebit and InterestedCosts. PaymentOnMainDebit gives MainDebit
    ''' alone.
    ''' </summary>
    Public Shared Function GetAccountGroupDataTable(Optional ReferenceMode As ReferenceMode = ReferenceMode.AllPlusGeneral) As DataTable
        Dim AccountGroupDataTable As New DataTable
        With AccountGroupDataTable
            .Clear()
            .Columns.Clear()
            .Columns.Add("Display", GetType(String))
            .Columns.Add("Value", GetType(AccountGroup.AccountGroupEnum))
            ' The General row appears only in AllPlusGeneral mode and is always the first row.
            If ReferenceMode = ReferenceMode.AllPlusGeneral Then
                Dim ReferenceRow As DataRow
                ReferenceRow = .NewRow
                ReferenceRow.Item("Display") = "nach § 367"
                ReferenceRow.Item("Value") = AccountGroup.AccountGroupEnum.General
                .Rows.Add(ReferenceRow)
            End If
            If ReferenceMode <> ReferenceMode.InterestsOnly Then
                Dim ReferenceRow As DataRow
                ReferenceRow = .NewRow
                ReferenceRow.Item("Display") = "(auf) Hauptforderung"
                ReferenceRow.Item("Value") = AccountGroup.AccountGroupEnum.MainDebit
                .Rows.Add(ReferenceRow)
            End If
            ' PaymentOnMainDebit skips this whole block, so the MainDebit row added above is its
            ' only row.
            If ReferenceMode <> ReferenceMode.PaymentOnMainDebit Then
                Dim ReferenceRow As DataRow
                If ReferenceMode <> ReferenceMode.InterestedDebitOnly Then
                    ReferenceRow = .NewRow
                    ReferenceRow.Item("Display") = "(auf) HF-Zinsen"
                    ReferenceRow.Item("Value") = AccountGroup.AccountGroupEnum.MainDebitInterest
                    .Rows.Add(ReferenceRow)
                End If
                If ReferenceMode <> ReferenceMode.InterestsOnly Then
                    ReferenceRow = .NewRow
                    ReferenceRow.Item("Display") = "(auf) verzinsl. Kosten"
                    ReferenceRow.Item("Value") = AccountGroup.AccountGroupEnum.InterestedCosts
                    .Rows.Add(ReferenceRow)
                End If
                If ReferenceMode <> ReferenceMode.InterestedDebitOnly Then
                    ReferenceRow = .NewRow
                    ReferenceRow.Item("Display") = "(auf) Kosten-Zinsen"
                    ReferenceRow.Item("Value") = AccountGroup.AccountGroupEnum.CostInterest
                    .Rows.Add(ReferenceRow)
                End If
                ' Both modes are excluded, so unverzinsliche Kosten appears only for All,
                ' AllPlusGeneral and NewInterests.
                If ReferenceMode <> ReferenceMode.InterestsOnly And ReferenceMode <> ReferenceMode.InterestedDebitOnly Then
                    ReferenceRow = .NewRow
                    ReferenceRow.Item("Display") = "(auf) unverzinsliche Kosten"
                    ReferenceRow.Item("Value") = AccountGroup.AccountGroupEnum.Costs
                    .Rows.Add(ReferenceRow)
                End If
            End If
            ' AcceptChanges marks the new rows as Unchanged, so the returned table reports no
            ' pending edits.
            .AcceptChanges()
        End With
        Return AccountGroupDataTable
    End Function

    Private Shared _SettlementsDT As DataTable
    Private Shared _PostingTypeDT As DataTable

End Class
End Namespace
