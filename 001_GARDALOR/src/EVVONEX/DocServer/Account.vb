' Keeps debit and credit totals for accounts that are built from journal postings, and keeps every
' account's list of postings and its running balance. AccountPostingAmounts is the debit/credit
' value pair behind balances and sums. AccountBase holds the posting list and the balance, and
' renders the postings as a table. Account books its base debit in its constructor, and each later
' posting goes through AddAccountPosting, which also changes the posting's rest and consumption
' values and raises NewPosting. InterestImpulse adds the interest-change postings for a runner and
' reports the interest periods between them back to that runner.
Imports GARDALOR.EVVONEX.DocServer.AccountGroup

Namespace EVVONEX.DocServer
''' <summary>
''' A debit/credit pair. Add, Subtract, Clear and SwapCreditToDebit change this instance, while the
''' + and - operators always return a new one.
''' </summary>
Public Class AccountPostingAmounts
    Dim _Debit As Decimal
    Dim _Credit As Decimal
    Sub New(pDebit As Decimal, pCredit As Decimal)
        _Debit = pDebit
        _Credit = pCredit
    End Sub

    ReadOnly Property Debit As Decimal
        Get
            Return _Debit
        End Get
    End Property
    ReadOnly Property Credit As Decimal
        Get
            Return _Credit
        End Get
    End Property
    ''' <summary>
    ''' Debit minus credit, so a positive result means a debit surplus.
    ''' </summary>
    Function Balance() As Decimal
        Return _Debit - _Credit
    End Function
    ''' <summary>
    ''' Nets both sides onto one side. Debit 100 and credit 30 give (70, 0), and debit 20 and credit
    ''' 50 give (0, 30).
    ''' </summary>
    Function BalanceAmounts() As AccountPostingAmounts
        Dim Sum As Decimal, Erg As AccountPostingAmounts
        Sum = Balance()
        If Sum >= 0 Then
            Erg = New AccountPostingAmounts(Sum, 0)
        Else
            Erg = New AccountPostingAmounts(0, -Sum)
        End If
        Return Erg

    End Function
    ''' <summary>
    ''' Compares values through the = operator, so two different instances with the same debit and
    ''' credit are equal.
    ''' </summary>
    Function Equals(a As AccountPostingAmounts) As Boolean
        Return Me = a
    End Function
    Sub Clear()
        _Debit = 0
        _Credit = 0
    End Sub
    Sub Add(a As AccountPostingAmounts)
        _Debit += a.Debit
        _Credit += a.Credit
    End Sub
    Sub Subtract(a As AccountPostingAmounts)
        _Debit -= a.Debit
        _Credit -= a.Credit
    End Sub
    ''' <summary>
    ''' Nets credit into debit. Debit 100 and credit 30 become debit 70 and credit 0, and the debit
    ''' can go negative.
    ''' </summary>
    Sub SwapCreditToDebit()
        _Debit -= _Credit
        _Credit = 0
    End Sub
    Public Shared Operator +(a As AccountPostingAmounts, b As AccountPostingAmounts) As AccountPostingAmounts

        Return New AccountPostingAmounts(a.Debit + b.Debit, a.Credit + b.Credit)
    End Operator

    Public Shared Operator -(a As AccountPostingAmounts, b As AccountPostingAmounts) As AccountPostingAmounts
        Return New AccountPostingAmounts(a.Debit - b.Debit, a.Credit - b.Credit)
    End Operator

    Public Shared Operator =(a As AccountPostingAmounts, b As AccountPostingAmounts) As Boolean

        If a.Debit = b.Debit And a.Credit = b.Credit Then
            Return True
        Else
            Return False
        End If

    End Operator
    Public Shared Operator <>(a As AccountPostingAmounts, b As AccountPostingAmounts) As Boolean
        Return Not (a = b)
    End Operator

End Class
''' <summary>
''' Base for accounts. It holds the posting list, the accumulated balance pair and the group that
''' decides whether the account is an interest account.
''' </summary>
Public MustInherit Class AccountBase
    Public Enum BaseAccountTypeEnum
        DebitAccount
        InterestAccount
    End Enum
    Protected Friend _BalanceResult As AccountPostingAmounts
    Protected Friend _AccountPostings As List(Of AccountPosting)
    Protected Friend _BaseAccountType As BaseAccountTypeEnum
    Protected Friend _SortedListe As IList
    Protected Friend _Group As AccountGroupEnum
    ''' <summary>
    ''' Rebuilds the balance from the postings. The optional flag lets an implementation leave some
    ''' postings out.
    ''' </summary>
    Friend MustOverride Function Sum(Optional ExcludeOpponendPostings As Boolean = False) As AccountPostingAmounts
    Public Sub New(Group As AccountGroupEnum)
        _Group = Group
        _BalanceResult = New AccountPostingAmounts(0, 0)
        _AccountPostings = New List(Of AccountPosting)
        ' Only the CostInterest and MainDebitInterest groups give an interest account. All other
        ' groups give a debit account.
        Select Case Group
            Case AccountGroupEnum.CostInterest, AccountGroupEnum.MainDebitInterest
                _BaseAccountType = BaseAccountTypeEnum.InterestAccount
            Case Else
                _BaseAccountType = BaseAccountTypeEnum.DebitAccount
        End Select

    End Sub
    Public Overridable ReadOnly Property BalanceResult As AccountPostingAmounts
        Get
            Return _BalanceResult
        End Get
    End Property

    Public Overridable ReadOnly Property Balance As Decimal
        Get
            Return _BalanceResult.Balance()
        End Get
    End Property

    Public ReadOnly Property AccountPostings As List(Of AccountPosting)
        Get
            Return _AccountPostings
        End Get
    End Property
    ''' <summary>
    ''' True for the groups whose balance earns interest (InterestedCosts, MainDebit), as opposed to
    ''' the groups that collect the interest.
    ''' </summary>
    Protected Friend ReadOnly Property IsInterested As Boolean
        Get
            Return _Group = AccountGroupEnum.InterestedCosts Or _Group = AccountGroupEnum.MainDebit

        End Get
    End Property
    Protected Friend ReadOnly Property IsInterestAccount As Boolean
        Get
            Return _Group = AccountGroupEnum.CostInterest Or _Group = AccountGroupEnum.MainDebitInterest

        End Get
    End Property


    Protected Friend Sub RecalcBalanceResult()
        Dim AccPosting As AccountPosting

        ' Clear zeroes the current object, but each += then stores a new instance in
        ' _BalanceResult. A reference taken from BalanceResult earlier keeps the zeroed values.
        _BalanceResult.Clear()
        For Each AccPosting In _AccountPostings
            _BalanceResult += AccPosting
        Next

    End Sub

    ''' <summary>
    ''' Builds a display table with one row for each shown posting and a running balance column. The
    ''' amounts are formatted as strings and only the date column stays typed.
    ''' </summary>
    Public Function getPostingsAsDataTable() As DataTable
        Dim AccPosting As AccountPosting, Dt As DataTable, newRow As DataRow, Saldo As Decimal

        Dt = New DataTable
        With Dt.Columns
            .Add("Datum", GetType(Date))
            .Add("Beschreibung", GetType(String))
            .Add("Soll", GetType(String))
            .Add("Haben", GetType(String))
            .Add("Saldo", GetType(String))
        End With
        Saldo = 0
        For Each AccPosting In _AccountPostings
            ' Postings with no amount are left out, unless they record an interest change. Those
            ' stay visible even at zero.
            If AccPosting.Credit <> 0 Or AccPosting.Debit <> 0 Or AccPosting.Posting.PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestChange Then
                newRow = Dt.NewRow
                With AccPosting
                    newRow("Datum") = .Date
                    newRow("Beschreibung") = .Text
                    newRow("Soll") = Format(.Debit, FormatBetrag)
                    newRow("Haben") = Format(.Credit, FormatBetrag)
                    ' The posting stores the running balance it receives, and that stored value is
                    ' carried on to the next row.
                    .SetOverallBalance(Saldo, AccountPosting.DebitCreditEnum.All)
                    Saldo = .OverallBalance
                    newRow("Saldo") = FormatDec(Saldo, False, False, Display.ShowWhatIfPositive.None)
                End With
                Dt.Rows.Add(newRow)
            End If
        Next

        ' Marks every added row as unchanged, so the caller gets a table with no pending changes.
        Dt.AcceptChanges()
        Return Dt

    End Function
End Class

''' <summary>
''' An account that belongs to one base debit posting, or for interest groups to the group as a
''' whole. Postings must be added through AddAccountPosting so that the balance, the posting's rest
''' and consumption values and the events stay in step.
''' </summary>
Public Class Account
    Inherits AccountBase

#Region "Properties"
    Private _BaseDebitPosting As JournalPosting
    Private _ActualInterestValue As AccountInterestedAmount
    Private _AccountGroup As AccountGroup
    Private _InterestDate As Date
    Private _DebitDate As Date
    Dim _position As Integer = 0
    Private _InterestAccount As Account
    Private _InterestedDebitAccount As Account

    Public ReadOnly Property ActualInterestValue As AccountInterestedAmount
        Get
            Return _ActualInterestValue
        End Get
    End Property
    Friend Property InterestAccount As Account
        Get
            Return _InterestAccount
        End Get
        Set(value As Account)
            _InterestAccount = value
        End Set
    End Property
    Friend Property InterestedDebitAccount As Account
        Get
            Return _InterestedDebitAccount
        End Get
        Set(value As Account)
            _InterestedDebitAccount = value
        End Set
    End Property
#End Region
    Private _temporaryFindDate As Date
    ''' <summary>
    ''' Predicate that matches any posting.
    ''' </summary>
    Private Function FindOne(ByVal obj As AccountPosting) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Predicate that matches postings dated on or before _temporaryFindDate, which
    ''' GetLastPostingBeforeOrAt sets.
    ''' </summary>
    Private Function FindLastBeforeOrAt(ByVal obj As AccountPosting) As Boolean
        If obj.Date <= _temporaryFindDate Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the posting added last, in list order and not by date, or Nothing when the list is
    ''' empty.
    ''' </summary>
    Private Function GetLastPosting() As AccountPosting
        Dim AccPosting As AccountPosting

        If _AccountPostings.Count = 0 Then
            AccPosting = Nothing
        Else
            AccPosting = _AccountPostings(_AccountPostings.Count - 1)
        End If

        Return AccPosting
    End Function
    ''' <summary>
    ''' Retrieves the last posting before or same as the specified date. Looks backwards. This means the list's date is not changed
    ''' </summary>
    ''' <param name="pDate"></param>
    ''' <returns></returns>
    Private Function GetLastPostingBeforeOrAt(ByVal pDate As Date) As AccountPosting
        Dim AccPosting As AccountPosting

        If _AccountPostings.Count = 0 Then
            AccPosting = Nothing
        Else
            _temporaryFindDate = pDate
            AccPosting = GetLastBeforeOrAt(_AccountPostings, pDate)
        End If

        Return AccPosting

    End Function

    ''' <summary>
    ''' Scans from the end of the list and returns the first posting whose date is on or before
    ''' pDate. The list is kept in insertion order, so for postings on days 1, 30 and 15 and a query
    ''' for day 20, the result is the day-15 posting at index 2.
    ''' </summary>
    Private Function GetLastBeforeOrAt(Liste As List(Of AccountPosting), pDate As Date) As AccountPosting
        Dim i As Integer, Dat As AccountPosting
        i = Liste.Count - 1
        Do While i >= 0
            Dat = Liste(i)
            If Dat.Date <= pDate Then Return Dat
            i = i - 1
        Loop
        Return Nothing

    End Function

    ''' <summary>
    ''' Adds the postings in the ascending key-date order of the sorted list. Every posting uses the
    ''' same DebitConsumption setting.
    ''' </summary>
    Friend Sub AddAccountPostings(ListOfAccp As SortedList(Of Date, AccountPosting), Optional ByVal DebitConsumption As Boolean = True)
        Dim AccPosting As AccountPosting

        For Each AccPosting In ListOfAccp.Values
            AddAccountPosting(AccPosting, DebitConsumption)
        Next
    End Sub
    ''' <summary>
    ''' Books the account's own base posting. Interested accounts stamp it with the current base
    ''' rate first.
    ''' </summary>
    Private Sub AddBaseAccountPosting(post As JournalPosting, Debit As Decimal, Credit As Decimal)
        Dim Accp As New AccountPosting(post, Debit, Credit)
        If Me.IsInterested Then
            Accp.InterestValue.EzbValue = _ActualInterestValue.EzbValue
        End If
        AddAccountPosting(Accp)
    End Sub
    ''' <summary>
    ''' Central booking step. It appends the posting, adds it into the balance object in place,
    ''' moves the account date back to the earliest posting, charges the amounts against the source
    ''' posting and raises NewPosting.
    ''' </summary>
    Friend Sub AddAccountPosting(AccPosting As AccountPosting, Optional DebitConsumption As Boolean = True)
        Dim EventArgs As AccountSinglePostingEventArgs

        ' Interest data only means something on interested accounts. Elsewhere it is reset, so
        ' that later interest runs ignore it.
        If Not Me.IsInterested AndAlso AccPosting.InterestValue IsNot Nothing Then
            AccPosting.InterestValue.InterestType = InterestValue.InterestModeEnum.None
            AccPosting.InterestValue.EzbValue = 0
        End If

        _AccountPostings.Add(AccPosting)
        BalanceResult.Add(AccPosting)
        ' _Date only moves earlier. If the account was created without a base posting, _Date is
        ' Date.MinValue and never changes here.
        If AccPosting.Date < _Date Then
            _Date = AccPosting.Date
        End If
        ' A posting of debit 100 and credit 0 with DebitConsumption True lowers RestValue by (100,
        ' 0) and raises ConsumptionValue by 100. With DebitConsumption False, RestValue keeps its
        ' debit side and the consumption is 0.
        If AccPosting.Debit <> 0 Or AccPosting.Credit <> 0 Then
            AccPosting.Posting.RestValue -= New AccountPostingAmounts(IIf(DebitConsumption, AccPosting.Debit, 0), AccPosting.Credit)
            AccPosting.Posting.ConsumptionValue += AccPosting.Credit
        End If
        AccPosting.Posting.NewDebitList.AddValue(_Group, AccPosting)
        AccPosting.Posting.ConsumptionList.AddValue(_Group, AccPosting)
        If DebitConsumption Then
            AccPosting.Posting.ConsumptionValue += AccPosting.Debit
        End If

        ' The last interest-bearing posting that was added becomes the reference for the next
        ' InterestImpulse.
        If IsInterested AndAlso AccPosting.InterestValue IsNot Nothing Then
            _ActualInterestValue = AccPosting.InterestValue
        End If
        EventArgs = New AccountSinglePostingEventArgs
        EventArgs.Action = AccountEventActionEnum.PostingAdded
        EventArgs.Account = Me
        EventArgs.AccountPosting = AccPosting
        RaiseEvent NewPosting(Me, EventArgs)
    End Sub


    ''' <summary>
    ''' Empties the list and zeroes the balance in place. The rest and consumption values already
    ''' charged to the source postings are not changed.
    ''' </summary>
    Friend Sub ClearAllAccountPostings()
        Dim EventArgs As AccountEventArgs


        _AccountPostings.Clear()
        _BalanceResult.Clear()
        EventArgs = New AccountEventArgs
        EventArgs.Account = Me
        EventArgs.Action = AccountEventActionEnum.AllPostingsCleared
        RaiseEvent AllPostingsCleared(Me, EventArgs)
    End Sub

    Public Class AccountEventArgs
        Inherits EventArgs
        Public Account As Account
        Public Action As AccountEventActionEnum
    End Class
    Public Class AccountSinglePostingEventArgs
        Inherits AccountEventArgs
        Public AccountPosting As AccountPosting
    End Class
    Public Class AccountBeforePostingEventArgs
        Inherits AccountSinglePostingEventArgs
        Public Cancel As Boolean = False
    End Class

    ''' <summary>
    ''' Tells handlers which kind of change a raised event describes.
    ''' </summary>
    Public Enum AccountEventActionEnum
        PostingRemoved 'Posting has been removed, AccountPosting is populated
        PostingAdded  'Posting has been added, AccountPosting is populated
        AllPostingsCleared 'All postings have been removed, no AccoutingPosting params available
        BeforePostingRemoved 'Posting is going to been removed, AccountPosting is populated, Cancel = True for cancel
        BeforeInsertAccountPosting 'Posting is going to be inserted, 
    End Enum
    Friend Event BeforeInsertAccountPosting(ByVal sender As Object, ByVal e As AccountBeforePostingEventArgs)
    Friend Event NewPosting(sender As Object, e As AccountSinglePostingEventArgs)
    Friend Event AllPostingsCleared(sender As Object, e As AccountEventArgs)
    Friend Event BeforePostingRemoved(sender As Object, e As AccountBeforePostingEventArgs)
    Friend Event PostingRemoved(sender As Object, e As AccountBeforePostingEventArgs)
    Dim _NeedsRecalc As Boolean = False

    ''' <summary>
    ''' Only interested accounts take part. The interest value is cloned and its amount set to the
    ''' current balance, then the runner supplies the interest-change postings. The account requires
    ''' InterestAccount to be set, and exits before adding anything when the runner has no LastDate.
    ''' </summary>
    Friend Sub InterestImpulse(Runner As PostingZinsImpulsRunner)
        Dim LastDate As Date?, AktDatum As Date = Nothing
        Dim DateOfPosting = Runner.Posting.Date
        Dim RestZins As AccountInterestedAmount
        Dim NewInterestChanges As SortedList(Of Date, AccountPosting)

        NewInterestChanges = New SortedList(Of Date, AccountPosting)
        RestZins = _ActualInterestValue.clone
        If Runner.LastDate IsNot Nothing Then LastDate = Runner.LastDate.Value

        If Me.IsInterested Then
            RestZins.Amount = Me.Balance
            If Me.InterestAccount Is Nothing Then
                Throw New NullReferenceException(
                "Fehler in Account.InterestImpulse: Der Wert für Me.InterestAccount wurde nicht gesetzt!")
            End If
            NewInterestChanges = Runner.GetNewInterestChanges(Me.BalanceResult, _AccountGroup, _ActualInterestValue)


            If Not LastDate Is Nothing Then
                AktDatum = LastDate
            Else
                AktDatum = Date.MinValue
                Exit Sub
            End If


            ' Each change closes one period from the previous date up to the change date, then
            ' becomes the next start. With LastDate d0, changes at d1 and d2 and a posting date
            ' d3, the periods are d0–d1, d1–d2 and d2–d3.
            For Each AccPosting As AccountPosting In NewInterestChanges.Values
                ' A failed booking is reported and the loop goes on, so the period for that change
                ' is still recorded.
                Try
                    AddAccountPosting(AccPosting)
                Catch ex As Exception
                    reporting.Write("Fehler in Account.InterestImpulse: " & ex.Message &
                              ": " & vbNewLine & ex.StackTrace)
                    reporting.ErrorMessage("Fehler in Account.InterestImpulse: " & vbNewLine & ex.StackTrace, ex)
                End Try

                Runner.AddNewInterestPeriod(AktDatum, AccPosting.Date, Me._Group, RestZins)
                AktDatum = AccPosting.Date
                ' The new rate is applied only after the period has been recorded, so each period
                ' uses the rate that was in force before its closing change.
                RestZins.EzbValue = AccPosting.InterestValue.EzbValue

            Next
            Runner.AddNewInterestPeriod(AktDatum, DateOfPosting, Me._Group, RestZins)
        End If
    End Sub

    ''' <summary>
    ''' Returns the smaller of the two values. Amount 30 against 100 gives 30, and Amount 150
    ''' against 100 gives 100.
    ''' </summary>
    Private Function GetSettling(Amount As Decimal, DebitCredit As Decimal) As Decimal
        GetSettling = 0
        If Amount <= DebitCredit Then
            GetSettling = Amount
        Else
            GetSettling = DebitCredit
        End If
    End Function
    ''' <summary>
    ''' What is left of DebitCredit after settling. 100 with Amount 30 leaves 70, and with Amount
    ''' 150 it leaves 0.
    ''' </summary>
    Private Function GetRest(Amount As Decimal, DebitCredit As Decimal) As Decimal
        Return DebitCredit - GetSettling(Amount, DebitCredit)
    End Function
    ''' <summary>
    ''' Replaces _BalanceResult with a newly built sum and returns it. With the flag set, opponent
    ''' postings and postings whose own balance is zero are left out.
    ''' </summary>
    Friend Overrides Function Sum(Optional ExcludeOpponendPosting As Boolean = False) As AccountPostingAmounts

        _BalanceResult = New AccountPostingAmounts(0, 0)
        For Each AccPosting In _AccountPostings
            If Not (ExcludeOpponendPosting AndAlso (AccPosting.IsOpponendPosting Or AccPosting.Balance = 0)) Then
                _BalanceResult += AccPosting
            End If
        Next
        Return _BalanceResult
    End Function

    Public Sub New(BaseDebitPosting As JournalPosting, AccountGr As AccountGroup)
        MyBase.New(AccountGr.Group)

        Me._BaseDebitPosting = BaseDebitPosting
        ' The account date is the posting's debit date when it has one, and otherwise its booking
        ' date.
        If BaseDebitPosting IsNot Nothing Then
            If BaseDebitPosting.DateDebit IsNot Nothing Then
                _Date = BaseDebitPosting.DateDebit
            Else : _Date = BaseDebitPosting.Date
            End If
            _Text = BaseDebitPosting.Text
        End If
        _AccountGroup = AccountGr
        _ActualInterestValue = New AccountInterestedAmount
        ' Interested groups read _BaseDebitPosting.Date here, so for them a base posting is
        ' required.
        If AccountGr.IsInterested Then
            _InterestDate = _BaseDebitPosting.Date
            _ActualInterestValue.LoadValue(BaseDebitPosting)
            _ActualInterestValue.EzbValue = InterestManager.GetBaseRateAt(BaseDebitPosting.Date, BaseDebitPosting.document)
        End If
        If _BaseDebitPosting IsNot Nothing Then
            If _BaseDebitPosting.DateDebit IsNot Nothing Then
                _DebitDate = _BaseDebitPosting.DateDebit
            Else
                _DebitDate = _BaseDebitPosting.Date
            End If
        End If
        ' Interest accounts start empty. Every other account books its base posting at once, as
        ' debit only: the consumption value for a reposting, and the plain amount otherwise.
        If Not IsInterestAccount AndAlso _BaseDebitPosting IsNot Nothing Then
            Dim Debit As Decimal
            If _BaseDebitPosting.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Reposting Then
                Debit = _BaseDebitPosting.ConsumptionValue
            Else
                Debit = _BaseDebitPosting.Amount
            End If
                AddBaseAccountPosting(_BaseDebitPosting, Debit, 0)
            End If
    End Sub

    ReadOnly Property AccountGroup As AccountGroup
        Get
            Return _AccountGroup
        End Get
    End Property

    Private _Date As Date
    Public Property [Date] As Date
        Get
            Return _Date
        End Get
        Set(value As Date)
            _Date = value
        End Set
    End Property
    Private _Text As String
    Property Text() As String
        Get
            Return _Text
        End Get
        Set(value As String)
            _Text = value
        End Set
    End Property
    Public ReadOnly Property DebitPosting As JournalPosting
        Get
            Return _BaseDebitPosting
        End Get
    End Property
    ''' <summary>
    ''' Interest accounts are keyed by their group name alone, which gives one per group. All others
    ''' are keyed by the base posting's ID, so those need a base posting.
    ''' </summary>
    Public ReadOnly Property Key As AccountKey
        Get
            If IsInterestAccount Then
                Return New AccountKey(_AccountGroup.Group, _AccountGroup.Group.ToString)
            Else
                Return New AccountKey(_AccountGroup.Group, _BaseDebitPosting.ID)
            End If
        End Get
    End Property
    Public Shared Function CreateKey(Group As AccountGroupEnum, BasePosting As Posting) As AccountKey
        Return CreateKey(Group, BasePosting.ID)
    End Function
    Public Shared Function CreateKey(group As AccountGroupEnum, ID As String) As AccountKey
        Return New AccountKey(group, ID)
    End Function
    Public Shared Function CopyAccount(acc As Account, Optional StopNewDebitOn As Date = Nothing) As Account

        Dim Acc2 As Account
        Acc2 = New Account(acc.DebitPosting, acc.AccountGroup)
        ' The constructor books the base debit once more. The loop below copies the original one,
        ' so that booking is taken back here, together with its rest and consumption values.
        For Each BaseP As AccountPosting In Acc2.AccountPostings
            BaseP.Posting.RestValue += New AccountPostingAmounts(BaseP.Debit, BaseP.Credit)
            BaseP.Posting.ConsumptionValue -= BaseP.Debit + BaseP.Credit
            BaseP.Posting.NewDebitList.SubtractValue(Acc2._Group, BaseP)
            BaseP.Posting.ConsumptionList.SubtractValue(Acc2._Group, BaseP)
        Next
        Acc2.AccountPostings.Clear()
        For Each AkP As AccountPosting In acc.AccountPostings
            ' With no stop date, everything is copied. Otherwise debits after the stop date are
            ' dropped, and so is anything later than the stop date plus InterestExpiringYears.
            ' With 3 years, a credit one year after the stop is kept and a debit at that date is
            ' not.
            If StopNewDebitOn <> Nothing Then
                If Not (AkP.Date > StopNewDebitOn And AkP.Debit > 0) AndAlso AkP.Date <= DateAdd(DateInterval.Year, Configuration.InterestExpiringYears, StopNewDebitOn) Then
                    ' The same posting objects are added straight to the list, without
                    ' AddAccountPosting, so no rest or consumption charges are made and no events
                    ' are raised.
                    Acc2.AccountPostings.Add(AkP)
                End If
            Else
                Acc2.AccountPostings.Add(AkP)
            End If
        Next


        ' Rebuilds the balance from the copied postings, because the list was filled directly.
        Acc2.Sum()

        Return Acc2
    End Function
    ''' <summary>
    ''' Two accounts are equal when their keys match, meaning the same group and the same base ID or
    ''' group name.
    ''' </summary>
    Public Function Equals(acc As Account) As Boolean
        Return (acc.Key.Equals(Me.Key))
    End Function
#Region "Printing"

    ''' <summary>
    ''' Adds up all postings into a new pair and leaves the account's stored balance unchanged.
    ''' </summary>
    Public Function SumPeriod() As AccountPostingAmounts


        Dim Debet As New AccountPostingAmounts(0, 0)

        For Each AccP As AccountPosting In Me._AccountPostings
            Debet += AccP
        Next

        Return Debet
    End Function
    ''' <summary>
    ''' Includes postings dated on or before Until.
    ''' </summary>
    Public Function SumPeriod(Until As Date) As AccountPostingAmounts


        Dim Debet As New AccountPostingAmounts(0, 0)

        For Each AccP As AccountPosting In Me._AccountPostings
            If AccP.Date <= Until Then Debet += AccP
        Next

        Return Debet
    End Function
    ''' <summary>
    ''' Both bounds are inclusive. A posting dated exactly From or exactly Until counts.
    ''' </summary>
    Public Function SumPeriod(From As Date, Until As Date) As AccountPostingAmounts


        Dim Debet As New AccountPostingAmounts(0, 0)

        For Each AccP As AccountPosting In Me._AccountPostings
            If AccP.Date <= Until And AccP.Date >= From Then Debet += AccP
        Next

        Return Debet
    End Function
    ''' <summary>
    ''' Returns the live list, so any change to it bypasses the balance and the events.
    ''' </summary>
    Public Function getAccountPostings() As List(Of AccountPosting)

        Return Me.AccountPostings

    End Function


#End Region
End Class

End Namespace
