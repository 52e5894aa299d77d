' A journal entry that extends Posting with the working state a posting run fills in:
' per-account-group rests, consumption, new debits and new interests, plus a scalar consumption, a
' rest amount and interest days. ResetRestsAndConsumption seeds the rest from the amount according
' to the posting type and clears the lists, and AbstractPostingRunner calls it in its constructor.
' Display properties format that state, with signs applied through VorzeichenFaktor. Conversion
' operators build journal postings from regular postings and import records, or turn one into an
' AccountInterestedAmount.
Namespace FA367.DocServer
Public Class JournalPosting
    Inherits Posting
    ''' <summary>
    ''' Per-group lists filled during a run. Rests, consumption and new debits are replaced by
    ''' ResetRestsAndConsumption, while new interests are created only in the constructor.
    ''' </summary>
    Private _GlobalRests As AccountGroupValueList
    Private _GlobalConsumption As AccountGroupValueList
    Private _NewInterests As AccountGroupValueList
    Private _AllNewDebits As AccountGroupValueList
    Private _Consumption As Decimal
    Private _RestAmount As AccountPostingAmounts
    Private _Overpay As Decimal
    ''' <summary>
    ''' Anzahl der Zinstage
    ''' </summary>
    ''' <remarks></remarks>
    Private _InterestDays As Long


    ''' <summary>
    ''' A temporary posting gets fixed values: today's date, type ZinsenBisHeute, amount 0 and the
    ''' text shown. A non-temporary one keeps whatever the base constructor set.
    ''' </summary>
    Public Sub New(doc As Document, Optional Temporary As Boolean = False)
        MyBase.New(doc)
        _GlobalRests = New AccountGroupValueList
        _GlobalConsumption = New AccountGroupValueList
        _NewInterests = New AccountGroupValueList
        _AllNewDebits = New AccountGroupValueList
        _RestAmount = New AccountPostingAmounts(0D, 0D)
        IsTemporary = Temporary
        If IsTemporary = True Then
            Me.Date = DateAndTime.Today
            Me.PostingType = PostingEnums.PostingTypeEnum.ZinsenBisHeute
            Me.Amount = 0D
            Me.Text = "Zinsen bis heute"
        End If
    End Sub

    ''' <summary>
    ''' Only debit postings have a debit account. The type picks the group: claim changes and
    ''' interest titling go to MainDebit, non-interest costs to Costs, and fixed and
    ''' interest-bearing costs to InterestedCosts. The account is then looked up in that group by
    ''' this posting's ID. A debit posting of any other type throws IndexOutOfRangeException.
    ''' </summary>
    Friend ReadOnly Property DebitAccount As Account
        Get
            If PostingBaseType <> PostingEnums.PostingBaseTypeEnum.Debit Then
                Return Nothing
            End If
            Dim ktoGrp As AccountGroup.AccountGroupEnum
            Select Case PostingType
                Case PostingEnums.PostingTypeEnum.Forderungsänderung,
                    PostingEnums.PostingTypeEnum.Zinstitulierung
                    ktoGrp = AccountGroup.AccountGroupEnum.MainDebit
                Case PostingEnums.PostingTypeEnum.unverzinslicheKosten
                    ktoGrp = AccountGroup.AccountGroupEnum.Costs
                Case PostingEnums.PostingTypeEnum.festgesetzteKosten,
                    PostingEnums.PostingTypeEnum.verzinsteKosten
                    ktoGrp = AccountGroup.AccountGroupEnum.InterestedCosts
                Case Else
                    Throw New IndexOutOfRangeException("Falscher Buchungstyp!")
            End Select
            Return Me.document.AccountManager.GetAccountGroup(ktoGrp).GetAccountByID(ID)
        End Get
    End Property

    ''' <summary>
    ''' Signed amount for the claim/payment column, set only for payments, manual interest and claim
    ''' changes. It is multiplied by VorzeichenFaktor, so a Zahlung of 100 shows -100. An amount of
    ''' 0 and every other posting yield 0.
    ''' </summary>
    Public ReadOnly Property AmountDebitPayment As Decimal
        Get
            If Me.Amount = 0D Then Return 0D
            If (Me.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Payment) OrElse
                (Me.PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestManual) OrElse
                (Me.PostingType = PostingEnums.PostingTypeEnum.Forderungsänderung) Then
                Return Me.Amount * Me.VorzeichenFaktor
            End If
        End Get
    End Property

    ''' <summary>
    ''' Signed amount for the cost column, set only for debit postings of the three cost types; all
    ''' others yield 0. Cost amounts keep their sign because VorzeichenFaktor is 1 for these types.
    ''' </summary>
    Public ReadOnly Property AmountCosts As Decimal
        Get
            If Me.Amount = 0D Then Return 0D
            If Me.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit Then
                If (Me.PostingType = PostingEnums.PostingTypeEnum.unverzinslicheKosten) Or
                    (Me.PostingType = PostingEnums.PostingTypeEnum.festgesetzteKosten) Or
                    (Me.PostingType = PostingEnums.PostingTypeEnum.verzinsteKosten) Then
                    Return Me.Amount * VorzeichenFaktor
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Interest on costs set off by this posting. For Zinsverjährung and ZinsenKostenManuell this
    ''' is the negated debit side of the CostInterest consumption; for every other type it is the
    ''' credit side.
    ''' </summary>
    Public ReadOnly Property VerrechnungKostenZinsenDisplay As Decimal
        Get
            If (Me.PostingType = PostingEnums.PostingTypeEnum.Zinsverjährung) OrElse
                (Me.PostingType = PostingEnums.PostingTypeEnum.ZinsenKostenManuell) Then
                Return -Me.ConsumptionList.Value(AccountGroup.AccountGroupEnum.CostInterest).Debit
            Else
                Return Me.ConsumptionList.Value(AccountGroup.AccountGroupEnum.CostInterest).Credit
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same rule for interest on the main claim, using the MainDebitInterest group and
    ''' ZinsenHFManuell.
    ''' </summary>
    Public ReadOnly Property VerrechnungHFZinsenDisplay As Decimal
        Get
            If (Me.PostingType = PostingEnums.PostingTypeEnum.Zinsverjährung) OrElse
                (Me.PostingType = PostingEnums.PostingTypeEnum.ZinsenHFManuell) Then
                Return -Me.ConsumptionList.Value(AccountGroup.AccountGroupEnum.MainDebitInterest).Debit
            Else
                Return Me.ConsumptionList.Value(AccountGroup.AccountGroupEnum.MainDebitInterest).Credit
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns -1 for claim changes and both payment types and 1 otherwise. The amount columns
    ''' above multiply by this factor.
    ''' </summary>
    Public ReadOnly Property VorzeichenFaktor As Decimal
        Get
            Select Case Me.PostingType
                Case PostingEnums.PostingTypeEnum.Forderungsänderung,
                    PostingEnums.PostingTypeEnum.ZahlungAufHF,
                    PostingEnums.PostingTypeEnum.Zahlung
                    Return -1D
                Case Else
                    Return 1D
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Seeds the rest before a run. Zinsverjährung is tested before the InterestManual base type
    ''' and Zinstitulierung before the Debit base type, so those two types get their own rest even
    ''' if a later branch would also match. With an amount of 30: Zinsverjährung gives (-30, 0),
    ''' manual interest (30, 0), Zinstitulierung (30, 30) and other debits (30, 0). Any remaining
    ''' posting, such as a payment of -30, gives (0, 30) through Math.Abs.
    ''' </summary>
    Friend Sub ResetRestsAndConsumption()
        If (Me.PostingType = PostingEnums.PostingTypeEnum.Zinsverjährung) Then
            Me._RestAmount = New AccountPostingAmounts(-(MyBase.Amount), 0D)
        ElseIf (Me.PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestManual) Then
            Me._RestAmount = New AccountPostingAmounts((MyBase.Amount), 0D)
        ElseIf (Me.PostingType = PostingEnums.PostingTypeEnum.Zinstitulierung) Then
            Me._RestAmount = New AccountPostingAmounts((MyBase.Amount), (MyBase.Amount))
        ElseIf (Me.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit) Then
            Me._RestAmount = New AccountPostingAmounts(MyBase.Amount, 0D)
        Else
            Me._RestAmount = New AccountPostingAmounts(0D, Math.Abs(MyBase.Amount))
        End If
        ' The scalar consumption and three of the lists are cleared; NewInterests and InterestDays
        ' keep their values.
        Me._Consumption = 0D
        Me._GlobalRests = New AccountGroupValueList
        Me._GlobalConsumption = New AccountGroupValueList
        Me._AllNewDebits = New AccountGroupValueList
    End Sub

    Public Property ConsumptionValue As Decimal
        Get
            Return Me._Consumption
        End Get
        Set(value As Decimal)
            Me._Consumption = value
        End Set
    End Property

    Public Property RestValue As AccountPostingAmounts
        Get
            Return Me._RestAmount
        End Get
        Set(value As AccountPostingAmounts)
            Me._RestAmount = value
        End Set
    End Property

    Public ReadOnly Property RestList As AccountGroupValueList
        Get
            Return Me._GlobalRests
        End Get
    End Property

    Public ReadOnly Property NewDebitList As AccountGroupValueList
        Get
            Return Me._AllNewDebits
        End Get
    End Property


    Public ReadOnly Property ConsumptionList As AccountGroupValueList
        Get
            Return Me._GlobalConsumption
        End Get
    End Property

    Public ReadOnly Property NewInterests As AccountGroupValueList
        Get
            Return Me._NewInterests
        End Get
    End Property

    Public Property InterestDays As Long
        Get
            Return Me._InterestDays
        End Get
        Set(value As Long)
            Me._InterestDays = value
        End Set
    End Property

    Public ReadOnly Property InterestDaysDisplay As String
        Get
            ' A value of 0 is shown as an empty string, so postings without interest days display
            ' nothing.
            If Me.InterestDays = 0 Then
                Return ""
            End If
            Return CStr(Me.InterestDays)
        End Get
    End Property

    Public ReadOnly Property NewCostInterest As String
        Get
            ' Sum of the cost interests in NewInterests, formatted for display.
            ' NewMainDebitInterest and NewInterestsSum follow the same pattern.
            Return Display.FormatDec(Me.NewInterests.SumCostInterests(), False, False, Display.ShowWhatIfPositive.None)
        End Get
    End Property

    Public ReadOnly Property NewMainDebitInterest As String
        Get
            Return Display.FormatDec(Me.NewInterests.SumMainDebitInterests(), False, False, Display.ShowWhatIfPositive.None)
        End Get
    End Property

    Public ReadOnly Property NewInterestsSum As String
        Get
            Return Display.FormatDec(Me.NewInterests.SumMainDebitInterests() + Me.NewInterests.SumCostInterests(), False, False, Display.ShowWhatIfPositive.None)
        End Get
    End Property

    ''' <summary>
    ''' Default indexer: posting(group) returns the formatted consumption for that account group.
    ''' Rest formats the rest list with a different first flag.
    ''' </summary>
    Default Public ReadOnly Property Consumed(Group As AccountGroup.AccountGroupEnum) As String
        Get
            Return Display.FormatDec(Me.ConsumptionList.Value(Group), False, False, True, Display.ShowWhatIfPositive.None)
        End Get
    End Property

    Public ReadOnly Property Rest(Group As AccountGroup.AccountGroupEnum) As String
        Get
            Return Display.FormatDec(Me.RestList.Value(Group), True, False, False, Display.ShowWhatIfPositive.None)
        End Get
    End Property

    Public Overridable Function CloneWithNewId() As JournalPosting
        ' Clones into this posting's own document and then calls NewID on the copy.
        Dim newPos = DirectCast(Clone(Nothing), JournalPosting)
        newPos.NewID()
        Return newPos
    End Function

    Public Overloads Function Clone(Optional document As Document = Nothing) As JournalPosting
        ' The target document defaults to this posting's document. The copy starts as an empty
        ' journal posting from PostingFactory and is filled by the base class CopyTo.
        Dim newDoc As Document = Me.document
        If document IsNot Nothing Then newDoc = document
        Dim newPos As JournalPosting = PostingFactory.CreateEmptyJournalPosting(newDoc, False)
        newPos = DirectCast(MyBase.CopyTo(newPos), JournalPosting)
        Return newPos
    End Function

    Protected Friend Overrides Sub XmlWriteClassAttributes(xmlTextWriter As Xml.XmlTextWriter)
        'Nothing to write
    End Sub

    ''' <summary>
    ''' Unlike the widening operator below, this leaves InterestChangeDate unset.
    ''' </summary>
    Public Function ToAccountInterestedAmount() As AccountInterestedAmount
        Return New AccountInterestedAmount With {
            .Amount = Me.Amount,
            .InterestRateValue = Me.InterestRateValue,
            .InterestType = Me.InterestType
            }
    End Function

    ''' <summary>
    ''' Implicit conversion that carries the amount, the date as InterestChangeDate, the rate and
    ''' the interest type.
    ''' </summary>
    Public Shared Shadows Widening Operator CType(j As JournalPosting) As AccountInterestedAmount
        Return New AccountInterestedAmount With {
            .Amount = j.Amount,
            .InterestChangeDate = j.Date,
            .InterestRateValue = j.InterestRateValue,
            .InterestType = j.InterestType}
    End Operator

    ''' <summary>
    ''' Builds the journal posting for a regular posting's next date. The date comes from
    ''' Repitition.NextDate and the text from TextOriginal, and each reference group is added as its
    ''' own Clone.
    ''' </summary>
    Public Shared Shadows Narrowing Operator CType(regular As RegularPosting) As JournalPosting
        Dim jp As New JournalPosting(regular.document, False)
        With jp
            .Amount = regular.Amount
            .Date = regular.Repitition.NextDate
            .InterestRateValue = regular.InterestRateValue
            .InterestType = regular.InterestType
            .PostingType = regular.PostingType
            .Text = regular.TextOriginal
            For Each refGroup In regular.GetReferenceCluster.GetReferenceGroups
                .GetReferenceCluster.AddReferenceGroup(refGroup.Clone)
            Next
        End With
        Return jp
    End Operator

    ''' <summary>
    ''' Explicit conversion from an import record: the due date becomes the posting date,
    ''' Buchungstyp the type and Bezeichnung the text.
    ''' </summary>
    Public Shared Shadows Narrowing Operator CType(v As importRecord) As JournalPosting
        Return New JournalPosting(v.Document, False) With {
            .Amount = v.Amount,
            .Date = v.Faelligkeit,
            .InterestRateValue = v.InterestRateValue,
            .InterestType = v.InterestType,
            .PostingType = v.Buchungstyp,
            .Text = v.Bezeichnung
        }
    End Operator
End Class
End Namespace
