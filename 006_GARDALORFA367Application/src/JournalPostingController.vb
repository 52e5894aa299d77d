''' <summary>
''' Formats the values of one journal posting for output, e.g. the allocations (Verrechnungen) of
''' a payment to the account groups.
''' </summary>
Public Class JournalPostingController

    Private ReadOnly _posting As JournalPosting

    Public Sub New(ByVal posting As JournalPosting)
        _posting = posting
    End Sub

    ''' <summary>
    ''' The amount of this posting allocated to the account group, formatted as in the journal. An
    ''' allocation of 0 gives "" unless DisplayZeroes is set.
    ''' </summary>
    Public Function Verrechnungen(ByVal group As AccountGroup.AccountGroupEnum, ByVal DisplayZeroes As Boolean, ByVal SwapSign As Boolean) As String
        Return Display.FormatDec(_posting.ConsumptionList.Value(group).Credit, DisplayZeroes, SwapSign)
    End Function

End Class
