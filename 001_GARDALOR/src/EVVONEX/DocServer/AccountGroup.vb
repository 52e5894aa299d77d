' Keeps the accounts of one account group in two parallel collections: a dictionary keyed by
' account ID for lookup, and a list kept in ascending order of account date for ordered access.
' Accounts enter only through AddAccount or the + operator. These skip IDs already present and
' pass new accounts to AddAcc, which fills both collections, hooks the account's NewPosting event
' and raises AccountAdded. Sum and the SumPeriod overloads add up the per-account amounts.
' InterestImpulse forwards an interest run to each account in the two interest-bearing groups.
' Shared functions map posting types and display texts to group values and back.
Imports System.Collections.Generic
Imports GARDALOR.EVVONEX.DocServer
Imports GARDALOR.Service


Namespace EVVONEX.DocServer
	Public Class AccountGroup
	    Inherits AccountBase

        ''' <summary>
        ''' Keyed by Account.Key.AccountID, so two accounts with the same ID cannot both be held; it
        ''' must contain the same accounts as _AccountsByDate, which GetAccountByID checks when a
        ''' lookup fails.
        ''' </summary>
        Private _Accounts As Dictionary(Of String, Account)   'Auflistung der Konten nach Haupt- und Gegenkonto
        ''' <summary>
        ''' Kept in ascending order of Account.Date by AddAcc, and returned as is by
        ''' GetAccountsByDate and GetFirstAccount.
        ''' </summary>
        Private _AccountsByDate As List(Of Account)           'Auflistung der Konten nach dem Datum der ersten Buchung
        ''' <summary>
        ''' Event data carrying the group that raised the event and its group type; the derived
        ''' classes add the affected account.
        ''' </summary>
        Public Class AccountGroupEventArgs : Inherits EventArgs
            Public AccountGroup As AccountGroup
            Public GroupType As AccountGroupEnum
        End Class
        Public Class AccountGroupSingleAccountEventArgs : Inherits AccountGroupEventArgs
            Public Account As Account
        End Class
        Public Class AccountGroupBeforeSingleAccountEventArgs : Inherits AccountGroupSingleAccountEventArgs
            Public Cancel As Boolean = False
        End Class

        Public Event AccountAdded(ByVal sender As Object, ByVal e As AccountGroupSingleAccountEventArgs)
        Public Event AccountRemoved(ByVal sender As Object, ByVal e As AccountGroupSingleAccountEventArgs)

        ''' <summary>
        ''' All and Undefined lie outside the General-to-MainDebit range that getDataTable lists;
        ''' General is also the fallback of GetAccountGroup.
        ''' </summary>
        Public Enum AccountGroupEnum
            All = -1
            General = 0
            Costs
            CostInterest
            InterestedCosts
            MainDebitInterest
            MainDebit
            Undefined
        End Enum

        ''' <summary>
        ''' Display texts shared by GetAccountGroup and GetAccountGroupString, so each text maps
        ''' back to the value it was produced from; General is the exception, giving an empty string
        ''' one way and being the default the other way.
        ''' </summary>
        Private Const AccG_CostInterest As String = "Zinsen auf Kosten"
        Private Const AccG_Costs As String = "Kosten"
        Private Const AccG_InterestedCosts As String = "Festgesetzte Kosten"
        Private Const AccG_MainDebit As String = "Hauptforderung"
        Private Const AccG_MainDebitInterest As String = "Zinsen auf HF"


        ''' <summary>
        ''' Both collections are created before the group type is stored, so the group is usable as
        ''' soon as the constructor returns; _Group is set here again after the base constructor has
        ''' received the same value.
        ''' </summary>
        Public Sub New(ByVal Group As AccountGroupEnum)
            MyBase.New(Group)

            InitializeLists()
            _Group = Group
        End Sub

        ''' <summary>
        ''' Replaces both collections with new empty ones rather than clearing them, so a list
        ''' obtained earlier from GetAccountsByDate keeps its old contents.
        ''' </summary>
        Private Sub InitializeLists()
            reporting.Write("InitializeLists")

            _Accounts = New Dictionary(Of String, Account)
            _AccountsByDate = New List(Of Account)
        End Sub

        Public ReadOnly Property Group As AccountGroupEnum
            Get
                Return _Group
            End Get
        End Property

        ''' <summary>
        ''' Rebuilds _BalanceResult from zero on each call by adding every account's Sum, passing
        ''' the opponent-posting flag through, and returns that stored object; an empty group yields
        ''' zero debit and zero credit.
        ''' </summary>
        Friend Overrides Function Sum(Optional ExcludeOpponendPostings As Boolean = False) As AccountPostingAmounts
            _BalanceResult = New AccountPostingAmounts(Decimal.Zero, Decimal.Zero)

            For Each Acc As Account In _Accounts.Values
                _BalanceResult += Acc.Sum(ExcludeOpponendPostings)
            Next

            Return _BalanceResult
        End Function


        ''' <summary>
        ''' A second account with an ID already in the group is ignored without an error or event,
        ''' so the account added first stays in place.
        ''' </summary>
        Friend Sub AddAccount(ByVal Acc As Account)
            reporting.Write("AccountGroup.AddAccount " + Acc.Key.Group.ToString() + " / " + Acc.Key.AccountID)
            If Not _Accounts.ContainsKey(Acc.Key.AccountID) Then AddAcc(Acc)
        End Sub

        ''' <summary>
        ''' Only InterestedCosts and MainDebit groups pass the runner on to their accounts; for
        ''' every other group type the call does nothing.
        ''' </summary>
        Friend Sub InterestImpulse(ByVal runner As PostingZinsImpulsRunner)
            If _Group = AccountGroupEnum.InterestedCosts Or _Group = AccountGroupEnum.MainDebit Then
                For Each acc As Account In _Accounts.Values
                    acc.InterestImpulse(runner)
                Next
            End If
        End Sub

        Private Function SearchKey(ByVal PostingID As String) As AccountKey
            Return New AccountKey(_Group, PostingID)
        End Function

        ''' <summary>
        ''' Predicate that accepts every element, so FindLast with it returns the last entry of the
        ''' list.
        ''' </summary>
        Private Function FindAny(ByVal obj As Account) As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Expects the ID not to be present yet, since Dictionary.Add throws on a duplicate key;
        ''' AddAccount checks this first.
        ''' </summary>
        Private Sub AddAcc(ByVal acc As Account)
            Dim NeedsToSort As Boolean = False
            Dim accG As AccountGroup = acc.AccountGroup
            Dim AccG_Type As AccountGroupEnum = accG.Group
            Dim args As AccountGroupSingleAccountEventArgs
            Dim sort As SortAccountsByDate

            reporting.Write("AccountGroup.AddAcc(" & acc.Key.AccountID & ")")
            _Accounts.Add(acc.Key.AccountID, acc)
            ' The list is already in date order, so a full sort is needed only when the new date
            ' is earlier than the last entry's. Example: with dates 5 and 10, adding 7 appends it
            ' as 5, 10, 7 and the sort gives 5, 7, 10; adding 10 or 12 just appends.
            If _AccountsByDate.Count > 0 AndAlso acc.Date < _AccountsByDate.FindLast(AddressOf FindAny).Date Then
                NeedsToSort = True
            End If

            reporting.Write("AccountGroup.AddAcc: _AccountsByDate.Add(" & acc.Key.AccountID & ")")
            _AccountsByDate.Add(acc)
            If NeedsToSort Then
                reporting.Write("AccountGroup.AddAcc: _AccountsByDate.Sort(Comp)")
                sort = New SortAccountsByDate
                ' List.Sort is not stable, so accounts with equal dates may change their relative
                ' order here.
                _AccountsByDate.Sort(sort)
            End If

            ' Removed again in ClearAccounts; the handler is attached exactly once per account so
            ' that those removals match.
            AddHandler acc.NewPosting, AddressOf Account_NewPosting

            args = New AccountGroupSingleAccountEventArgs
            args.Account = acc
            args.AccountGroup = Me
            args.GroupType = _Group

            ' Raised only after both collections hold the account and its handler is attached, so
            ' listeners can already look it up.
            RaiseEvent AccountAdded(Me, args)
        End Sub

        ''' <summary>
        ''' Detaches the handler from every account before the collections are replaced; no
        ''' AccountRemoved event is raised.
        ''' </summary>
        Public Sub ClearAccounts()
            reporting.Write("AccountGroup.ClearAccounts (RemoveHandler)")
            For Each a As KeyValuePair(Of String, Account) In _Accounts
                RemoveHandler a.Value.NewPosting, AddressOf Account_NewPosting
            Next

            InitializeLists()
        End Sub

        Private Sub Account_NewPosting(ByVal sender As Object, ByVal e As Account.AccountSinglePostingEventArgs)
        End Sub

        ''' <summary>
        ''' Returns the internal list itself, so callers see later additions, and any change they
        ''' make to it alters the group's order.
        ''' </summary>
        Public Function GetAccountsByDate() As List(Of Account)
            Return _AccountsByDate
        End Function

        ''' <summary>
        ''' Gives the account with the earliest date, or Nothing when the group is empty.
        ''' </summary>
        Public Function GetFirstAccount() As Account
            If _AccountsByDate IsNot Nothing AndAlso _AccountsByDate.Count > 0 Then
                Return _AccountsByDate(0)
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Each of the three overloads starts from zero amounts and adds up every account's
        ''' SumPeriod called with the same arguments.
        ''' </summary>
        Public Function SumPeriod() As AccountPostingAmounts
            Dim ret As New AccountPostingAmounts(Decimal.Zero, Decimal.Zero)
            For Each Acc As Account In _Accounts.Values
                ret += Acc.SumPeriod()
            Next
            Return ret
        End Function
        Public Function SumPeriod(Until As Date) As AccountPostingAmounts
            Dim ret As New AccountPostingAmounts(Decimal.Zero, Decimal.Zero)
            For Each Acc As Account In _Accounts.Values
                ret += Acc.SumPeriod(Until)
            Next
            Return ret
        End Function
        Public Function SumPeriod(From As Date, Until As Date) As AccountPostingAmounts
            Dim ret As New AccountPostingAmounts(Decimal.Zero, Decimal.Zero)
            For Each Acc As Account In _Accounts.Values
                ret += Acc.SumPeriod(From, Until)
            Next
            Return ret
        End Function

        Public Function GetAccountByID(ByVal ID As String) As Account
            If _Accounts.ContainsKey(ID) Then
                Return _Accounts(ID)
            Else
				' On a miss, writes diagnostics: whether the two collections differ in count, then
				' every key of both; the index keeps counting across both loops, so entries of the
				' date list are numbered after the dictionary's.
				reporting.Write("AccountGroup.GetAccountByID: " & ID & " in der Gruppe " & _Group.ToString() & " nicht gefunden ...")
				If _Accounts.Count <> _AccountsByDate.Count Then
					reporting.Write("AccountGroup.GetAccountByID: _Accounts.Count (" & _Accounts.Count.ToString & ") <> _AccountsByDate.Count (" & _AccountsByDate.Count.ToString & ")")
				Else
					reporting.Write("AccountGroup.GetAccountByID: _Accounts.Count (" & _Accounts.Count.ToString & ") = _AccountsByDate.Count (" & _AccountsByDate.Count.ToString & ")")
				End If
				Dim Idx As Integer = 0
				For Each a As KeyValuePair(Of String, Account) In _Accounts
					reporting.Write("_Accounts: (" & Idx & ") = " & a.Key)
					Idx += 1
				Next
				For Each a As Account In _AccountsByDate
					reporting.Write("_AccountsByDate: (" & Idx & ") = " & a.Key.AccountID)
					Idx += 1
				Next
				Return Nothing
			End If
        End Function

        ''' <summary>
        ''' Maps the posting types that may open a new account to their group: Forderungsänderung
        ''' and Zinstitulierung both go to MainDebit, festgesetzteKosten and verzinsteKosten both go
        ''' to InterestedCosts, and any other type throws.
        ''' </summary>
        Public Shared Function GetAccountGroupByPostingType(ByVal PostingType As PostingEnums.PostingTypeEnum) As AccountGroupEnum
            Select Case PostingType
                Case PostingEnums.PostingTypeEnum.Forderungsänderung
                    Return AccountGroupEnum.MainDebit
                Case PostingEnums.PostingTypeEnum.Zinstitulierung
                    Return AccountGroupEnum.MainDebit
                Case PostingEnums.PostingTypeEnum.unverzinslicheKosten
                    Return AccountGroupEnum.Costs
                Case PostingEnums.PostingTypeEnum.festgesetzteKosten
                    Return AccountGroupEnum.InterestedCosts
                Case PostingEnums.PostingTypeEnum.verzinsteKosten
                    Return AccountGroupEnum.InterestedCosts
                Case PostingEnums.PostingTypeEnum.ZinsenHFManuell
                    Return AccountGroupEnum.MainDebitInterest
                Case PostingEnums.PostingTypeEnum.ZinsenKostenManuell
                    Return AccountGroupEnum.CostInterest
                Case Else
                    Throw New ApplicationException("AccountGroup.GetAccountGroupByPostingType: Unzulässiger PostingType für die Erstellung eines neuen Kontos!")
            End Select
        End Function

        ''' <summary>
        ''' Gives the group that takes the interest of a posting type: main-debit types go to
        ''' MainDebitInterest and interest-bearing cost types to CostInterest; types without
        ''' interest throw.
        ''' </summary>
        Public Shared Function GetInterestAccountGroupByPostingType(ByVal PostingType As PostingEnums.PostingTypeEnum) As AccountGroupEnum
            Select Case PostingType
                Case PostingEnums.PostingTypeEnum.Forderungsänderung
                    Return AccountGroupEnum.MainDebitInterest
                Case PostingEnums.PostingTypeEnum.festgesetzteKosten
                    Return AccountGroupEnum.CostInterest
                Case PostingEnums.PostingTypeEnum.verzinsteKosten
                    Return AccountGroupEnum.CostInterest
                Case PostingEnums.PostingTypeEnum.Zinstitulierung
                    Return AccountGroupEnum.MainDebitInterest
                Case Else
                    Throw New ApplicationException("AccountGroup.GetInterestAccountGroupByPostingType: Unzulässiger PostingType für die Erstellung eines neuen Kontos!")
            End Select
        End Function

        ''' <summary>
        ''' Text comparison is exact and case-sensitive; any unknown text, including an empty one,
        ''' falls back to General.
        ''' </summary>
        Public Shared Function GetAccountGroup(ByVal text As String) As AccountGroupEnum
            Select Case text
                Case AccG_CostInterest
                    Return AccountGroupEnum.CostInterest
                Case AccG_Costs
                    Return AccountGroupEnum.Costs
                Case AccG_InterestedCosts
                    Return AccountGroupEnum.InterestedCosts
                Case AccG_MainDebit
                    Return AccountGroupEnum.MainDebit
                Case AccG_MainDebitInterest
                    Return AccountGroupEnum.MainDebitInterest
            End Select

            Return AccountGroupEnum.General
        End Function

        Public Shared Function GetAccountGroupString(ByVal accg As AccountGroupEnum) As String
            Select Case accg
                Case AccountGroupEnum.CostInterest
                    Return AccG_CostInterest
                Case AccountGroupEnum.Costs
                    Return AccG_Costs
                Case AccountGroupEnum.InterestedCosts
                    Return AccG_InterestedCosts
                Case AccountGroupEnum.MainDebit
                    Return AccG_MainDebit
                Case AccountGroupEnum.MainDebitInterest
                    Return AccG_MainDebitInterest
            End Select
            Return ""
        End Function

        ''' <summary>
        ''' Changes and returns the left operand itself, so group += account adds to the same
        ''' instance rather than to a copy.
        ''' </summary>
        Public Shared Operator +(ByVal A As AccountGroup, ByVal B As Account) As AccountGroup
            A.AddAccount(B)
            Return A
        End Operator

        Public ReadOnly Property ID As String
            Get
                Return _Group.ToString
            End Get
        End Property

        ''' <summary>
        ''' Builds a two-column table for list binding. The loop walks the enum values in numeric
        ''' order, so with WithGeneral it yields six rows: General (shown as empty text), Costs,
        ''' CostInterest, InterestedCosts, MainDebitInterest and MainDebit. Without it, five rows
        ''' start at Costs; All and Undefined are never listed.
        ''' </summary>
        Public Shared Function getDataTable(Optional WithGeneral As Boolean = True) As DataTable
            Dim dt As New DataTable
            With dt
                With .Columns
                    .Add("Display", GetType(String))
                    .Add("Value", GetType(AccountGroupEnum))
                End With

                Dim agEnumStart As AccountGroupEnum = If(WithGeneral, AccountGroupEnum.General, AccountGroupEnum.Costs)
                For iAG As AccountGroupEnum = agEnumStart To AccountGroupEnum.MainDebit
                    Dim dr As DataRow = dt.NewRow()
                    dr("Display") = GetAccountGroupString(iAG)
                    dr("Value") = iAG
                    dt.Rows.Add(dr)
                Next
                ' Marks the added rows as unchanged, so the table starts with no pending changes.
                .AcceptChanges()
            End With

            Return dt
        End Function

        Private Class SortAccountsByDate
            Implements IComparer(Of Account)

            Public HasBeenSorted As Boolean = False

            ''' <summary>
            ''' Orders by Date only; HasBeenSorted becomes True once any compared pair is found out
            ''' of order.
            ''' </summary>
            Public Function Compare(ByVal x As Account, ByVal y As Account) As Integer Implements System.Collections.Generic.IComparer(Of Account).Compare
                If x.Date < y.Date Then
                    Return -1
                ElseIf x.Date = y.Date Then
                    Return 0
                Else
                    HasBeenSorted = True
                    Return 1
                End If
            End Function
        End Class
    End Class
End Namespace
