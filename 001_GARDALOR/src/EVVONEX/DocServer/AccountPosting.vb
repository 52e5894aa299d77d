' Represents one line of an account derived from a journal posting, carrying the debit and credit
' amounts of its base type plus date, text, interest data and a running balance. The short
' constructor copies date, text, key and interest data from the journal posting. The long one then
' replaces date, text and interest data with the given values. SetOverallBalance must be called
' with the preceding balance to fill OverallBalance, and CompareTo orders postings by date.
Imports GARDALOR.Service

Namespace EVVONEX.DocServer
    Public Class AccountPosting
        Inherits AccountPostingAmounts
        Implements IComparable(Of AccountPosting)

        Private _Date As Date
        Private _Text As String
        Private _OriginalPosting As JournalPosting
        Private _PostingType As PostingEnums.PostingTypeEnum
        ''' <summary>
        ''' Holds the ID of the originating journal posting, so several account postings split from
        ''' one journal posting share a Key while each has its own _ID.
        ''' </summary>
        Private _Key As String
        Private _ID As String
        Private _OverallBalance As Decimal
        Private _isOpponendPosting As Boolean = False

        Private _AccInterestValue As AccountInterestedAmount

        Public Class AccountPostingChangedEventArgs : Inherits EventArgs
            Public NewDate As Date
            Public NewText As String
            Public NewDebit As Decimal
            Public NewCredit As Decimal
            Public Cancelled As Boolean = False
        End Class

        Public Enum DebitCreditEnum
            All
            Debit
            Credit
        End Enum

        Public Event AccountPostingChanged(ByVal AccountPosting As AccountPosting, ByVal e As AccountPostingChangedEventArgs)

        Friend Sub New(ByVal OriginalPosting As JournalPosting, ByVal Debit As Decimal, ByVal Credit As Decimal)
            MyBase.New(Debit, Credit)
            _OriginalPosting = OriginalPosting
            _Date = OriginalPosting.Date
            _Text = OriginalPosting.Text
            _Key = OriginalPosting.ID
            _AccInterestValue = OriginalPosting.ToAccountInterestedAmount
            SetNewID()
        End Sub

        ''' <summary>
        ''' Interest data is cloned, so later changes to the passed object do not reach this
        ''' posting; passing Nothing leaves the posting without interest data. A fresh ID is
        ''' generated again after the chained constructor.
        ''' </summary>
        Friend Sub New(ByVal OriginalPosting As JournalPosting, ByVal Debit As Decimal, ByVal Credit As Decimal, ByVal pDate As Date, ByVal Text As String, ByVal NewAccountInterestValue As AccountInterestedAmount)
            Me.New(OriginalPosting, Debit, Credit)
            _Date = pDate
            _Text = Text
            If NewAccountInterestValue IsNot Nothing Then
                _AccInterestValue = NewAccountInterestValue.clone
            Else
                _AccInterestValue = Nothing
            End If
            SetNewID()
        End Sub

        ''' <summary>
        ''' A new GUID on each call, so the ID belongs to this object alone and is not tied to the
        ''' journal posting.
        ''' </summary>
        Private Sub SetNewID()
            _ID = Guid.NewGuid().ToString()
        End Sub


        Friend ReadOnly Property Posting As JournalPosting
            Get
                Return _OriginalPosting
            End Get
        End Property

        ''' <summary>
        ''' Stores a running balance computed from the balance before this posting. Example:
        ''' previous 100, Debit 30 and Credit 10 give 120 for All, 90 for Credit and 130 for Debit.
        ''' </summary>
        Public Sub SetOverallBalance(ByVal previousBalance As Decimal, Optional ByVal SumOnly As DebitCreditEnum = DebitCreditEnum.All)
            Select Case SumOnly
                Case DebitCreditEnum.All
                    Me._OverallBalance = previousBalance + Debit - Credit
                Case DebitCreditEnum.Credit
                    Me._OverallBalance = previousBalance - Credit
                Case DebitCreditEnum.Debit
                    Me._OverallBalance = previousBalance + Debit
            End Select

        End Sub

        Public Property IsOpponendPosting As Boolean
            Get
                Return _isOpponendPosting
            End Get
            Set(ByVal value As Boolean)
                _isOpponendPosting = value
            End Set
        End Property

        Public ReadOnly Property [Date] As Date
            Get
                Return _Date
            End Get
        End Property

        Public Overridable ReadOnly Property Key As String
            Get
                Return _Key
            End Get
        End Property

        Public ReadOnly Property Text As String
            Get
                Return _Text
            End Get
        End Property

        Public ReadOnly Property InterestValue As AccountInterestedAmount
            Get
                Return _AccInterestValue
            End Get
        End Property

        Public ReadOnly Property ID As String
            Get
                Return _ID
            End Get
        End Property

        Public ReadOnly Property OverallBalance As Decimal
            Get
                Return _OverallBalance
            End Get
        End Property

        ''' <summary>
        ''' Compares dates only, so postings on the same date count as equal and a sort may leave
        ''' them in any order.
        ''' </summary>
        Public Function CompareTo(ByVal other As AccountPosting) As Integer Implements IComparable(Of AccountPosting).CompareTo
            If Me.Date < other.Date Then
                Return -1
            ElseIf other.Date = Me.Date Then
                Return 0
            Else
                Return 1
            End If
        End Function
    End Class

End Namespace
