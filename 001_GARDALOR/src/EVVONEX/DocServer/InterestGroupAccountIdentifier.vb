' Identifies one interest bucket by account group, interest value and a from/to period, and makes
' these keys sortable. CompareTo orders by group first, then interest value, then FromDate, then
' ToDate. In a sorted list this keeps each group together, ordered by rate and then by period
' within the group. Two identifiers compare as equal only when all four parts match.
Namespace EVVONEX.DocServer
Public Class InterestGroupAccountIdentifier
    Implements System.IComparable(Of InterestGroupAccountIdentifier)
    Private _InterestValue As InterestValue
    Private _AccountGroup As AccountGroup.AccountGroupEnum
    Private _FromDate As DateTime
    Private _ToDate As DateTime
    ''' <summary>
    ''' No check is made that pFromDate is not after pToDate.
    ''' </summary>
    Sub New(ByVal group As AccountGroup.AccountGroupEnum, ByVal pInterestValue As InterestValue, ByVal pFromDate As DateTime, ByVal pToDate As DateTime)
        _AccountGroup = group
        _InterestValue = pInterestValue
        _FromDate = pFromDate
        _ToDate = pToDate
    End Sub

    Property InterestValue As InterestValue
        Get
            Return _InterestValue
        End Get
        Set(ByVal pValue As InterestValue)
            _InterestValue = pValue
        End Set
    End Property

    Property Group As AccountGroup.AccountGroupEnum
        Get
            Return _AccountGroup
        End Get
        Set(ByVal pValue As AccountGroup.AccountGroupEnum)
            _AccountGroup = pValue
        End Set
    End Property

    Property FromDate As Date
        Get
            Return _FromDate
        End Get
        Set(ByVal pValue As Date)
            _FromDate = pValue
        End Set
    End Property

    Property ToDate As Date
        Get
            Return _ToDate
        End Get
        Set(ByVal pValue As Date)
            _ToDate = pValue
        End Set
    End Property

    ''' <summary>
    ''' Returns the first non-zero comparison in key order. For example, two identifiers with the
    ''' same group and interest value compare by FromDate alone, and the earlier one sorts first
    ''' whatever their ToDate values are. Passing Nothing as other throws NullReferenceException.
    ''' </summary>
    Function CompareTo(ByVal other As InterestGroupAccountIdentifier) As Integer Implements IComparable(Of InterestGroupAccountIdentifier).CompareTo
        If Group.CompareTo(other.Group) <> 0 Then
            Return Group.CompareTo(other.Group)
        ElseIf InterestValue.CompareTo(other.InterestValue) <> 0 Then
            Return InterestValue.CompareTo(other.InterestValue)
        ElseIf FromDate.CompareTo(other.FromDate) <> 0 Then
            Return FromDate.CompareTo(other.FromDate)
        ElseIf ToDate.CompareTo(other.ToDate) <> 0 Then
            Return ToDate.CompareTo(other.ToDate)
        Else
            Return 0
        End If

    End Function

End Class
End Namespace
