' Base for runners that each take one journal posting of a document and turn it into dated account
' postings for an account group. The constructor resets the posting's rests and consumption, so
' every run starts from the posting's full amount. Subclasses supply GetAccountPostings and may
' override the posting text and Finished.
Namespace FA367.DocServer
Public MustInherit Class AbstractPostingRunner
    ''' <summary>
    ''' Das zugehörige Dokument
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend _doc367 As Document
    Protected Friend _Posting As JournalPosting

    Public Sub New(doc367 As Document, NewPosting As JournalPosting)
        _doc367 = doc367
        _Posting = NewPosting
        ' This must happen before any subclass computes; otherwise rests and consumption left by
        ' an earlier run would be carried over.
        NewPosting.ResetRestsAndConsumption()
    End Sub

    Public ReadOnly Property [Date] As Date
        Get
            Return Me._Posting.Date
        End Get
    End Property

    Public ReadOnly Property Posting As JournalPosting
        Get
            Return Me._Posting
        End Get
    End Property

    Public ReadOnly Property IsPayment As Boolean
        Get
            Return (Me._Posting.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Payment)
        End Get
    End Property

    ''' <summary>
    ''' The result is keyed by date, so at most one account posting per date can be returned.
    ''' </summary>
    Friend MustOverride Function GetAccountPostings(BalanceAmount As AccountPostingAmounts, group As AccountGroup, AccInterest As AccountInterestedAmount) As SortedList(Of Date, AccountPosting)

    Protected Friend Overridable Function GetAccountPostingText(Amount As Decimal) As String
        Return Me._Posting.Text
    End Function

    Friend Overridable ReadOnly Property Finished As Boolean
        Get
            Return False
        End Get
    End Property

End Class
End Namespace
