' Identifies an account by its group and ID and tells interest-bearing groups from others.
' Equality compares both parts, and the = and <> operators go through Equals.
Namespace FA367.DocServer

  Public Class AccountKey
    Public AccountID As String
    Public Group As AccountGroup.AccountGroupEnum

    Public Sub New(ByVal Group As AccountGroup.AccountGroupEnum, ByVal PostingID As String)
      Me.Group = Group
      Me.AccountID = PostingID
    End Sub

    ''' <summary>
    ''' Returns True only for CostInterest and MainDebitInterest. The General group is not accepted
    ''' here and throws instead of returning False.
    ''' </summary>
    Public Function IsInterestAccount() As Boolean
      Select Case Group
        Case AccountGroup.AccountGroupEnum.CostInterest, AccountGroup.AccountGroupEnum.MainDebitInterest : Return True
        Case AccountGroup.AccountGroupEnum.General : Throw New ApplicationException("Fehler in AccountKey.IsInterestedAccount: Die AccountGroupEnum ist General. Das darf nicht sein!")
        Case Else : Return False
      End Select
    End Function

    Public Function Equals(b As AccountKey) As Boolean
      If Me.AccountID = b.AccountID And Me.Group = b.Group Then
        Return True
      Else
        Return False
      End If
    End Function

    ''' <summary>
    ''' Both operands must be non-Nothing, because a.Equals reads the fields of b.
    ''' </summary>
    Public Shared Operator =(a As AccountKey, b As AccountKey) As Boolean
      Return a.Equals(b)
    End Operator

    Public Shared Operator <>(a As AccountKey, b As AccountKey) As Boolean
      Return Not a.Equals(b)
    End Operator
  End Class

End Namespace
