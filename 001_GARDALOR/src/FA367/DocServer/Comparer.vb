Namespace FA367.DocServer
''' <summary>
''' Groups the nested comparers and holds no state of its own, so each comparer can be created and
''' used independently.
''' </summary>
Public Class Comparer

    ''' <summary>
    ''' Swaps the arguments, so the newest dates sort first.
    ''' </summary>
    Public Class SortLastDateFirst : Implements IComparer(Of DateTime)

        ''' <summary>
        ''' Passing y before x reverses the result of DateTime.Compare, so a later x gives a
        ''' negative value and sorts ahead of an earlier y.
        ''' </summary>
        Public Overridable Function Compare(ByVal x As DateTime, ByVal y As DateTime) As Integer Implements System.Collections.Generic.IComparer(Of DateTime).Compare
            Return DateTime.Compare(y, x)
        End Function
    End Class

    Public Class SortFirstDateFirst : Implements IComparer(Of DateTime)

        ''' <summary>
        ''' Keeps DateTime.Compare's natural order, so the oldest date sorts first.
        ''' </summary>
        Public Overridable Function Compare(ByVal x As DateTime, ByVal y As DateTime) As Integer Implements System.Collections.Generic.IComparer(Of DateTime).Compare
            Return DateTime.Compare(x, y)
        End Function
    End Class

    Public Class SortPostingsByDate : Implements System.Collections.Generic.IComparer(Of Interfaces.IDatedPosting)

        Public Function Compare(ByVal x As Interfaces.IDatedPosting, ByVal y As Interfaces.IDatedPosting) As Integer Implements System.Collections.Generic.IComparer(Of Interfaces.IDatedPosting).Compare
            ' Sorts ascending by date, reduced to -1, 0 or 1.
            If DateTime.Compare(x.Date, y.Date) < 0 Then Return -1
            ' Reached only when x is not earlier than y, so equal dates give 0 and a later x gives
            ' 1.
            If DateTime.Compare(x.Date, y.Date) = 0 Then Return 0
            Return 1
        End Function
    End Class

    Public Class SortRegPostingsByActiveAndDate : Implements System.Collections.Generic.IComparer(Of RegularPosting)

        ''' <summary>
        ''' Active repetitions come before inactive ones. Among active ones, the earlier NextDate
        ''' comes first.
        ''' </summary>
        Public Function Compare(ByVal x As RegularPosting, ByVal y As RegularPosting) As Integer Implements System.Collections.Generic.IComparer(Of RegularPosting).Compare
            ' Two active postings are ordered by their Repitition.NextDate values alone.
            If x.Repitition.Active And y.Repitition.Active Then
                If DateTime.Compare(x.Repitition.NextDate, y.Repitition.NextDate) < 0 Then Return -1
                If DateTime.Compare(x.Repitition.NextDate, y.Repitition.NextDate) = 0 Then Return 0
                Return 1
            ElseIf x.Repitition.Active And Not y.Repitition.Active Then
                ' An active x is placed ahead of an inactive y whatever their dates.
                Return -1
            ElseIf Not x.Repitition.Active And y.Repitition.Active Then
                Return 1
            Else
                ' Two inactive postings compare as equal, so their NextDate plays no part and
                ' their order after sorting is not fixed.
                Return 0
            End If
        End Function
    End Class
End Class
End Namespace
