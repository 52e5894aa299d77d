' Builds and queries the account ledger of one document: it keeps one AccountGroup per group enum
' value and rebuilds their accounts by replaying journal postings in list order. Each posting
' first receives an interest impulse on every group, then creates accounts or runs a posting
' runner that books amounts onto the accounts the posting references. Overpayments are collected
' in the General group and re-booked as payments against open balances. The Sum family of methods
' reads group totals back, and DailyInterest recalculates a cloned document at two dates to derive
' one day's interest. Group totals and consumptions are written back onto each processed posting.
Option Explicit On
Option Strict On

Namespace FA367.DocServer
Public Class AccountManager
    Private _doc367 As Document
    ''' <summary>
    ''' Filled once by InitializeAccountGroups with one entry per enum value from General up to the
    ''' value 5; any other key, such as All, is not present and indexing it throws
    ''' KeyNotFoundException.
    ''' </summary>
    Private _AccountGroups As Dictionary(Of AccountGroup.AccountGroupEnum, AccountGroup)
    Private _AllAccountsByKey As Dictionary(Of AccountKey, Account)
    ''' <summary>
    ''' Holds the account that FindAccount compares against, because the List.Find predicate cannot
    ''' take an extra argument.
    ''' </summary>
    Private _temporarySearchAccount As Account
    Private WithEvents _ReferenceCluster As ReferenceCluster
    ''' <summary>
    ''' Shared result holder for Sum and SumOfInterests; each of them replaces it with a fresh zero
    ''' amount before adding group totals.
    ''' </summary>
    Private _BalanceResult As AccountPostingAmounts
    Public Sub New(Doc367 As Document)
        _doc367 = Doc367
        _AccountGroups = New Dictionary(Of AccountGroup.AccountGroupEnum, AccountGroup)
        InitializeAccountGroups()
    End Sub
    Friend ReadOnly Property Document As Document
        Get
            Return _doc367
        End Get
    End Property
    ''' <summary>
    ''' Loops from Costs rather than General, so accounts of groups below Costs are not added here,
    ''' unlike the loops in PushBalancesToPosting and AddConsumptionsToPosting.
    ''' </summary>
    Public Sub ExtendAccountGroups367Into(ByRef AccountListToExtend As List(Of Account))
        For group As AccountGroup.AccountGroupEnum = AccountGroup.AccountGroupEnum.Costs To CType(5, AccountGroup.AccountGroupEnum)
            ExtendAccountGroupInto(AccountListToExtend, group)
        Next
    End Sub
    ''' <summary>
    ''' Predicate for List.Find; it only gives a correct answer after ExtendAccountGroupInto has set
    ''' _temporarySearchAccount to the account being looked for.
    ''' </summary>
    Private Function FindAccount(obj As Account) As Boolean
        Return obj.Key.Equals(_temporarySearchAccount.Key)
    End Function
    ''' <summary>
    ''' Appends each account of the group, in date order, unless an account with an equal Key is
    ''' already in the list, so repeated calls never add the same key twice.
    ''' </summary>
    Public Sub ExtendAccountGroupInto(ByRef AccountListToExtend As List(Of Account), Group As AccountGroup.AccountGroupEnum)
        reporting.Write("AccountManager.ExtendAccountGroupInto(...): " & Group.ToString)
        reporting.Write("AccountManager.ExtendAccountGroupInto: AccountListToExtend.Count = " & AccountListToExtend.Count.ToString)
        For Each acc As Account In _AccountGroups(Group).GetAccountsByDate()
            ' Must be set before Find, since FindAccount reads this field to compare keys.
            _temporarySearchAccount = acc
            If AccountListToExtend.Find(AddressOf FindAccount) Is Nothing Then
                reporting.Write("AccountManager.ExtendAccountGroupInto: AccountListToExtend.Add(acc) , acc.ID=" & acc.Key.AccountID.ToString)
                AccountListToExtend.Add(acc)
            Else
                reporting.Write("AccountManager.ExtendAccountGroupInto: Account bereits in der Liste , acc.ID=" & acc.Key.AccountID.ToString)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Accounts are cleared first, so the ledger is rebuilt entirely from the journal in the order
    ''' GetAllListEntries returns it.
    ''' </summary>
    Public Sub ProcessSortedJournal(Journal As Journal(Of JournalPosting), RegJournal As Journal(Of RegularPosting))
        reporting.Write("AccountManager.ProcessSortedJournal")
        Dim LastJournalDate As Nullable(Of Date) = Nothing
        ClearAccounts()

        'Processing ALl Entries in LISTS
        '=======================================================================================
        For Each post As JournalPosting In Journal.GetAllListEntries()
            ' A posting whose processing throws is skipped and LastJournalDate keeps the previous
            ' posting's date, so the next posting's interest impulse starts from that earlier
            ' date.
            Try
                ' The first posting receives Nothing as its previous date; each later one receives
                ' the date of the last posting processed without an exception.
                ProcessPosting(post, LastJournalDate)
                LastJournalDate = post.Date
            Catch ex As Exception
            End Try
        Next
        ' Regular postings refresh their references only after all journal postings have rebuilt
        ' the accounts they may point at.
        For Each regpost As RegularPosting In RegJournal.GetAllListEntries
            regpost.RefreshReferences()
        Next
    End Sub
    ''' <summary>
    ''' Replaces a posting's references with the default group for its type; debit postings and
    ''' plain payments (Zahlung) end up with no references at all.
    ''' </summary>
    Public Sub SetDefaultReferences(Posting As Posting, Document As Document)
        With Posting
            .RemoveAllReferences()
            If .PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit OrElse
                .PostingType = PostingEnums.PostingTypeEnum.Zahlung Then
                Exit Sub
            End If
            ' Payments on the main claim go to MainDebit, interest titling, interest change,
            ' interest limitation and manual main-claim interest go to MainDebitInterest, and
            ' manual cost interest goes to CostInterest; any other type keeps no reference.
            If .PostingType = PostingEnums.PostingTypeEnum.ZahlungAufHF Then
                .AddReferenceGroup(Document, AccountGroup.AccountGroupEnum.MainDebit)
            ElseIf .PostingType = PostingEnums.PostingTypeEnum.Zinstitulierung Then
                .AddReferenceGroup(Document, AccountGroup.AccountGroupEnum.MainDebitInterest)
            ElseIf .PostingType = PostingEnums.PostingTypeEnum.Zinsänderung Then
                .AddReferenceGroup(Document, AccountGroup.AccountGroupEnum.MainDebitInterest)
            ElseIf .PostingType = PostingEnums.PostingTypeEnum.Zinsverjährung Then
                .AddReferenceGroup(Document, AccountGroup.AccountGroupEnum.MainDebitInterest)
            ElseIf .PostingType = PostingEnums.PostingTypeEnum.ZinsenHFManuell Then
                .AddReferenceGroup(Document, AccountGroup.AccountGroupEnum.MainDebitInterest)
            ElseIf .PostingType = PostingEnums.PostingTypeEnum.ZinsenKostenManuell Then
                .AddReferenceGroup(Document, AccountGroup.AccountGroupEnum.CostInterest)
            End If
        End With
    End Sub
    Public Function GetAccounts(Group As AccountGroup.AccountGroupEnum) As List(Of Account)
        Return _AccountGroups(Group).GetAccountsByDate
    End Function
    ''' <summary>
    ''' Returns one row per account for a single group, or one row per account posting with a
    ''' running balance when Group is All.
    ''' </summary>
    Public Function GetAccountsDataTable(Group As AccountGroup.AccountGroupEnum) As DataTable

        Dim Gruppen As New List(Of AccountGroup.AccountGroupEnum)
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow
        Dim Accounts As List(Of Account)
        Dim grp As AccountGroup.AccountGroupEnum = Group
        With dt
            .Columns.Add("Gruppe", GetType(String))
            .Columns.Add("Datum", GetType(Date))
            .Columns.Add("Konto", GetType(String))
            .Columns.Add("Buchungstext", GetType(String))
            .Columns.Add("Soll", GetType(Decimal))
            .Columns.Add("Haben", GetType(Decimal))
            .Columns.Add("Saldo", GetType(Decimal))
            .Columns.Add("Account", GetType(Account))

            ' All expands to five groups in a fixed order; General, which holds overpayments, is
            ' not listed.
            If Group = AccountGroup.AccountGroupEnum.All Then
                Gruppen.Add(AccountGroup.AccountGroupEnum.MainDebit)
                Gruppen.Add(AccountGroup.AccountGroupEnum.Costs)
                Gruppen.Add(AccountGroup.AccountGroupEnum.InterestedCosts)
                Gruppen.Add(AccountGroup.AccountGroupEnum.CostInterest)
                Gruppen.Add(AccountGroup.AccountGroupEnum.MainDebitInterest)

                grp = AccountGroup.AccountGroupEnum.Costs
            Else
                Gruppen.Add(Group)
            End If
            ' Counts accounts across all expanded groups, so numbering continues from one group
            ' into the next instead of restarting.
            Dim cnt As Integer = 0
            For Each agrp As AccountGroup.AccountGroupEnum In Gruppen
                grp = agrp
                Accounts = GetAccounts(grp)
                For Each acc In Accounts
                    ' Declared inside the account loop, so the running balance starts at zero for
                    ' every account.
                    Dim bal As Decimal = Nothing

                    If Group = AccountGroup.AccountGroupEnum.All Then
                        cnt = cnt + 1
                        For Each ps As AccountPosting In acc.AccountPostings
                            ' Postings with zero debit and zero credit are left out, except
                            ' interest changes, which are shown even without an amount.
                            If ps.Credit <> 0 Or ps.Debit <> 0 Or ps.Posting.PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestChange Then

                                dr = dt.NewRow
                                Select Case grp
                                    ' Only accounts of Costs, InterestedCosts and MainDebit get
                                    ' the counter prefix; interest accounts show their plain text.
                                    Case AccountGroup.AccountGroupEnum.Costs, AccountGroup.AccountGroupEnum.InterestedCosts, AccountGroup.AccountGroupEnum.MainDebit
                                        dr("Konto") = Toolbox.Tools.strzero(cnt, 4) & "  " & acc.Text
                                    Case Else
                                        dr("Konto") = acc.Text
                                End Select
                                dr("Gruppe") = AccountGroup.GetAccountGroupString(acc._Group)
                                dr("Buchungstext") = ps.Text
                                dr("Datum") = ps.Date
                                dr("Soll") = Math.Round(ps.Debit, 2)
                                dr("Haben") = Math.Round(ps.Credit, 2)
                                ' The account posting computes its overall balance from the
                                ' running balance of the previous row, and that result becomes the
                                ' running balance for the next row of the same account.
                                ps.SetOverallBalance(bal, AccountPosting.DebitCreditEnum.All)
                                bal = ps.OverallBalance
                                dr("Saldo") = Math.Round(bal, 2)
                                dr("Account") = acc
                                dt.Rows.Add(dr)

                            End If

                        Next


                    Else
                        dr = dt.NewRow
                        dr("Datum") = acc.Date
                        dr("Konto") = acc.Text
                        dr("Gruppe") = AccountGroup.GetAccountGroupString(acc._Group)
                        With acc.BalanceResult
                            dr("Soll") = Math.Round(.Debit, 2)
                            dr("Haben") = Math.Round(.Credit, 2)
                            dr("Saldo") = Math.Round(.Balance(), 2)
                        End With
                        dr("Account") = acc
                        dt.Rows.Add(dr)
                    End If
                Next
                ' Marks the rows added so far as unchanged after each group.
                dt.AcceptChanges()
            Next
        End With
        Return dt
    End Function
    Public Function GetAccountGroup(Group As AccountGroup.AccountGroupEnum) As AccountGroup
        Return _AccountGroups(Group)
    End Function
    Friend Function GetAccountGroups() As Dictionary(Of AccountGroup.AccountGroupEnum, AccountGroup)
        Return _AccountGroups
    End Function
    ''' <summary>
    ''' Balance of every group except General, so an overpayment held in General does not offset the
    ''' open claims.
    ''' </summary>
    Public Function OverallBalanceWithoutOverpay() As Decimal
        Return (New AccountPostingAmounts(0, 0) + _AccountGroups(AccountGroup.AccountGroupEnum.MainDebit).Sum(False) +
              _AccountGroups(AccountGroup.AccountGroupEnum.MainDebitInterest).Sum(False) +
              _AccountGroups(AccountGroup.AccountGroupEnum.Costs).Sum(False) +
              _AccountGroups(AccountGroup.AccountGroupEnum.CostInterest).Sum(False) +
              _AccountGroups(AccountGroup.AccountGroupEnum.InterestedCosts).Sum(False)).Balance()
    End Function
    Public Function SumOfOverpayment() As Decimal
        Return _AccountGroups(AccountGroup.AccountGroupEnum.General).Sum(False).Balance()
    End Function
    ''' <summary>
    ''' Uses only the debit side of Costs plus InterestedCosts, so payments already booked against
    ''' costs do not reduce this figure.
    ''' </summary>
    Public Function SumOfCosts() As Decimal
        Return (New AccountPostingAmounts(0, 0) + _AccountGroups(AccountGroup.AccountGroupEnum.Costs).Sum(False) +
              _AccountGroups(AccountGroup.AccountGroupEnum.InterestedCosts).Sum(False)).Debit
    End Function
    Public Function SumOfDebits() As Decimal
        Return (New AccountPostingAmounts(0, 0) + _AccountGroups(AccountGroup.AccountGroupEnum.MainDebit).Sum(False)).Debit
    End Function
    Public Function SumOfAll() As Decimal
        Dim res As New AccountPostingAmounts(0, 0)
        For Each ag As AccountGroup In _AccountGroups.Values
            res += ag.Sum(False)
        Next
        Return res.Balance
    End Function
    ''' <summary>
    ''' Credit side of all groups with opponent postings excluded.
    ''' </summary>
    Public Function SumOfPayments() As Decimal

        Return Me.Sum(AccountGroup.AccountGroupEnum.All, True).Credit
    End Function
    ''' <summary>
    ''' Debit side of the two interest groups, i.e. the interest booked on costs and on the main
    ''' claim.
    ''' </summary>
    Public Function SumOfInterests() As Decimal
        _BalanceResult = New AccountPostingAmounts(0, 0)
        _BalanceResult += _AccountGroups(AccountGroup.AccountGroupEnum.CostInterest).Sum(False)
        _BalanceResult += _AccountGroups(AccountGroup.AccountGroupEnum.MainDebitInterest).Sum(False)
        Return _BalanceResult.Debit
    End Function
    ''' <summary>
    ''' Interest for one day, taken as the difference between the simulated overall sum at the day
    ''' after the end date and at the end date.
    ''' </summary>
    Public Function DailyInterest() As Decimal
        Dim lastPosting As JournalPosting = Document.Journal.GetLastEntry
        If lastPosting Is Nothing Then
            Return 0
        Else
            ' The end date is the latest of the last journal entry date, the temporary posting's
            ' date and today.
            Dim zins1 As Date = lastPosting.Date
            Dim tempPosting As JournalPosting = Document.Journal.GetTemporaryPosting
            If tempPosting IsNot Nothing Then
                If tempPosting.Date > zins1 Then
                    'Zinsberechnung über eine Buchung neu in Journal (temp)
                    zins1 = tempPosting.Date
                End If
            End If
            If Today > zins1 Then
                'Zinsberechnung nicht übers aktuelle Datum hinaus.
                zins1 = Today
            End If
            '//BUG#2646
            Dim zins2 As Date = DateAdd(DateInterval.Day, 1D, zins1)
            ' Under the 30/360 convention the 31st carries no interest day, so when the end date
            ' is a 30th followed by a 31st the comparison date moves to two days later, e.g. the
            ' 30th of a 31-day month is compared with the 1st of the next month.
            If DateAndTime.Day(zins1) = 30 And DateAndTime.Day(zins2) = 31 And _doc367.Head.Zinstage = Kopfdaten.Zinsmethode.kfm_30_360 Then
                'Sonderbehandlung für 30-360 Zinsen
                zins2 = DateAdd(DateInterval.Day, 2D, zins1)
            End If
            Dim res2 = SumMitObergrenze(zins1)
            Dim sum3 = SumMitObergrenze(zins2)
            Return sum3 - res2
        End If
    End Function
    ''' <summary>
    ''' Returns the overall sum the document would show if interest were booked up to the given
    ''' date, without posting anything into this document's journal.
    ''' </summary>
    Private Function SumMitObergrenze(bis As Date) As Decimal
        Dim newDoc As New Document
        ' Only the head fields that drive interest calculation are copied into the new document.
        newDoc.Head.Zinstage = _doc367.Head.Zinstage
        newDoc.Head.Verzinsungstag = _doc367.Head.Verzinsungstag
        newDoc.Head.Hauptforderung.InterestRateValue = _doc367.Head.Hauptforderung.InterestRateValue
        newDoc.Head.Hauptforderung._InterestMode = _doc367.Head.Hauptforderung._InterestMode
        newDoc.Head.Hauptforderung._InterestRateOffset = _doc367.Head.Hauptforderung._InterestRateOffset

        For Each b In _doc367.Journal.GetAllListEntries
            ' Each posting is cloned into the new document and added with the SIMULATION flag, so
            ' the recalculation below runs on the copy.
            newDoc.Journal.Add(b.Clone(newDoc), PostingEnums.PostingAddFlags.SIMULATION)
        Next

        For Each r In _doc367.RegularPostings.GetAllListEntries
            newDoc.RegularPostings.Add(r.Clone(newDoc), PostingEnums.PostingAddFlags.SIMULATION)
        Next

        ' A zero-amount ZinsenBisHeute posting at the requested date makes the recalculation
        ' accrue interest up to that date.
        Dim dp As JournalPosting = PostingFactory.CreateEmptyJournalPosting(newDoc, False)
        With dp
            .Date = bis
            .Amount = 0D
            .PostingType = PostingEnums.PostingTypeEnum.ZinsenBisHeute
        End With
        newDoc.Journal.Add(dp, PostingEnums.PostingAddFlags.SIMULATION)
        newDoc.Recalculate()
        Return newDoc.SumOverall

    End Function
    ''' <summary>
    ''' With All, every group including General is summed; otherwise only the given group.
    ''' ExcludeOpponendPostings is passed through to each group's Sum.
    ''' </summary>
    Public Function Sum(Optional group As AccountGroup.AccountGroupEnum = AccountGroup.AccountGroupEnum.All, Optional ExcludeOpponendPostings As Boolean = False) As AccountPostingAmounts
        _BalanceResult = New AccountPostingAmounts(0, 0)
        If group = AccountGroup.AccountGroupEnum.All Then
            For Each ag As AccountGroup In _AccountGroups.Values
                _BalanceResult += ag.Sum(ExcludeOpponendPostings)
            Next
        Else
            _BalanceResult += _AccountGroups(group).Sum(ExcludeOpponendPostings)
        End If
        Return _BalanceResult
    End Function
    Public Function AllDebitsPayedProspective() As Nullable(Of Date)
        Return Nothing
    End Function
    ''' <summary>
    ''' Any failure in the lookup, including a group missing from the dictionary, is logged and
    ''' rethrown as an ApplicationException naming the account ID and group.
    ''' </summary>
    Public Function GetAccountByKey(Key As AccountKey) As Account
        Dim res As Account = Nothing
        Try
            res = _AccountGroups(Key.Group).GetAccountByID(Key.AccountID)
        Catch ex As Exception
            reporting.Write("AccountManager.GetAccountByKey: interner Fehler bei Suchen des Kontos " &
                            Key.AccountID & " in der Gruppe " & Key.Group.ToString)

            Throw New ApplicationException("interner Fehler bei Suchen des Kontos " & Key.AccountID & " in der Gruppe " & Key.Group.ToString, ex)
        End Try
        Return res
    End Function
#Region "Postings"
    ''' <summary>
    ''' Creates the posting's own account and links it to the single interest account of the
    ''' matching interest group, creating that interest account if the group has none yet.
    ''' </summary>
    Private Sub CreateInterestedAccounts(pos As JournalPosting)
        Dim acc1 As Account
        Dim acc2 As Account

        reporting.Write("AccountManager.CreateInterestedAccounts " & pos.ID)
        acc1 = CreateAccount(pos, AccountGroup.GetAccountGroupByPostingType(pos.PostingType))
        Dim interestGroup As AccountGroup = _AccountGroups(AccountGroup.GetInterestAccountGroupByPostingType(pos.PostingType))
        acc2 = interestGroup.GetFirstAccount
        If acc2 Is Nothing Then
            acc2 = CreateAccount(Nothing, interestGroup.Group)
        End If
        acc1.InterestAccount = acc2
        _AccountGroups(acc1.Key.Group).AddAccount(acc1)
        _AccountGroups(acc2.Key.Group).AddAccount(acc2)
    End Sub
    ''' <summary>
    ''' Replays one journal posting onto the accounts: interest impulse first, then a possible
    ''' re-booking of an existing overpayment, then the type-specific booking, then collection of
    ''' any new overpayment.
    ''' </summary>
    Public Sub ProcessPosting(pos As JournalPosting, LastPostingDate As Nullable(Of Date), Optional PostingAddFlags As PostingEnums.PostingAddFlags = PostingEnums.PostingAddFlags.NORMAL)
        ' These static locals belong to the instance and persist between calls; they mark which
        ' overpayment pass is running and are reset to False at the end of every call.
        Static inOverpayment As Boolean = False, inOverpayment2 As Boolean = False
        reporting.Write("AccountManager.ProcessPosting " & pos.PostingType.ToString & ", ID=" & pos.ID & ", Date=" & Format(pos.Date, Configuration.FormatDatum))

        Dim runner As AbstractPostingRunner
        runner = Nothing


        ' Carries the posting and the previous posting date to each group, so interest is accrued
        ' for the span since the last processed posting before this posting is booked.
        Dim zirunner As New PostingZinsImpulsRunner(_doc367, pos, LastPostingDate)


        If Not inOverpayment And Not inOverpayment2 Then

            ' zunächst die verzinsten Kosten  
            reporting.Write("AccountManager.ProcessPosting 5x accG.InterestImpulse : PostingID = " & zirunner.Posting.ID)

            For Each accG As AccountGroup In _AccountGroups.Values
                accG.InterestImpulse(zirunner)
            Next
            ' After all groups have received the impulse, the runner parses the results through
            ' this manager and writes the new interest onto the posting.
            zirunner.ParseII(Me)
            zirunner.PushNewInterestsToPosting(pos)
            SumOfOverpayment()
            ' Re-books an earlier overpayment only while claims outside General are still open;
            ' the overpayment is fed through an overpayment runner as if it were a payment of that
            ' amount.
            If OverallBalanceWithoutOverpay() <> 0 And SumOfOverpayment() <> 0 Then
                inOverpayment = True
                Dim UebPos As New JournalPosting(_doc367, False)
                UebPos.Date = pos.Date
                UebPos.PostingType = PostingEnums.PostingTypeEnum.Zahlung
                UebPos.Amount = SumOfOverpayment()
                UebPos.Text = "Verbuchung Überzahlung"
                runner = New OverpaymentPostingRunner(_doc367, UebPos)
                ProcessRunner(runner, PostingAddFlags)
                ' When any of the overpayment was consumed, the General account receives the
                ' matching postings so its balance drops by the consumed part.
                If UebPos.ConsumptionValue <> 0 Then
                    Dim acc As Account = Nothing
                    acc = _AccountGroups(AccountGroup.AccountGroupEnum.General).GetFirstAccount
                    acc.AddAccountPostings(runner.GetAccountPostings(acc.BalanceResult, _AccountGroups(AccountGroup.AccountGroupEnum.General), Nothing), True)

                End If
                ' The consumptions of the synthetic overpayment posting are added onto the real
                ' posting so they appear as part of its effect.
                AddConsumptionsToPosting(UebPos, pos)
                PushBalancesToPosting(pos)
            End If
        End If


        Select Case pos.PostingType

            Case PostingEnums.PostingTypeEnum.Forderungsänderung,
                    PostingEnums.PostingTypeEnum.festgesetzteKosten, PostingEnums.PostingTypeEnum.verzinsteKosten
                ' Claim changes and cost postings that bear interest get an account plus a link to
                ' the shared interest account; non-interest costs get only an account in Costs.
                CreateInterestedAccounts(pos)
            Case PostingEnums.PostingTypeEnum.unverzinslicheKosten
                CreateAccount(pos, AccountGroup.AccountGroupEnum.Costs)
            Case PostingEnums.PostingTypeEnum.Zahlung, PostingEnums.PostingTypeEnum.ZahlungAufHF

                ' While reading from XML the runner is not executed for this type.
                If (PostingAddFlags And PostingEnums.PostingAddFlags.XMLREADING) <> 0 Then
                Else
                    runner = New PaymentPostingRunner(_doc367, pos)
                    ProcessRunner(runner, PostingAddFlags)
                End If
            Case PostingEnums.PostingTypeEnum.Zinsänderung
                If (PostingAddFlags And PostingEnums.PostingAddFlags.XMLREADING) <> 0 Then
                Else
                    runner = New ZinsänderungPostingRunner(_doc367, pos)
                    ProcessRunner(runner, PostingAddFlags)
                End If

            Case PostingEnums.PostingTypeEnum.Zinstitulierung

                If (PostingAddFlags And PostingEnums.PostingAddFlags.XMLREADING) <> 0 Then
                Else
                    runner = New ZinstitulierungPostingRunner(_doc367, pos)
                    ProcessRunner(runner, PostingAddFlags)
                    ' A titling posting entered without an amount takes the interest the runner
                    ' actually consumed, and the interested account created below is built from
                    ' this posting.
                    If pos.Amount = 0 Then
                        pos.Amount = runner.Posting.ConsumptionValue
                    End If
                End If

                CreateInterestedAccounts(pos)
            Case PostingEnums.PostingTypeEnum.Zinsverjährung

                If (PostingAddFlags And PostingEnums.PostingAddFlags.XMLREADING) <> 0 Then
                Else
                    runner = New ZinsverjährungPostingRunner(_doc367, pos)
                    ProcessRunner(runner, PostingAddFlags)
                End If

            Case PostingEnums.PostingTypeEnum.ZinsenHFManuell, PostingEnums.PostingTypeEnum.ZinsenKostenManuell

                If (PostingAddFlags And PostingEnums.PostingAddFlags.XMLREADING) <> 0 Then
                Else
                    ' The manual interest account is created before the runner runs, so the runner
                    ' can book onto it; under XML reading neither happens.
                    If pos.PostingType = PostingEnums.PostingTypeEnum.ZinsenHFManuell Then
                        CreateAccount(pos, AccountGroup.AccountGroupEnum.MainDebitInterest)
                    Else
                        CreateAccount(pos, AccountGroup.AccountGroupEnum.CostInterest)
                    End If

                    runner = New ZinsbuchungPostingRunner(_doc367, pos)
                    ProcessRunner(runner, PostingAddFlags)
                End If

        End Select
        ' Records each group's total after the type-specific booking on the posting.
        PushBalancesToPosting(pos)
        ' Skipped when the first overpayment pass ran in this call, so at most one of the two
        ' overpayment passes acts per call.
        If Not inOverpayment2 And Not inOverpayment Then

            ' Entered both when General already holds an overpayment and when this posting left an
            ' unconsumed credit.
            If SumOfOverpayment() <> 0 Or pos.RestValue.Credit <> 0 Then  '3950 sowol SumOfOverpayment, als auch pos.RestValue.credit prüfen
                Dim accG As AccountGroup
                Dim acc As Account
                accG = GetAccountGroup(AccountGroup.AccountGroupEnum.General)
                acc = accG.GetFirstAccount

                ' Without a General account one is created from a zero-amount copy of this
                ' posting's ID, date and type, so the account is tied to the posting that caused
                ' the overpayment.
                If acc Is Nothing Then
                    Dim dp As JournalPosting = New JournalPosting(_doc367, False)
                    dp.ID = pos.ID
                    dp.Date = pos.Date
                    dp.Amount = 0D
                    dp.PostingType = pos.PostingType

                    acc = CreateAccount(dp, accG.Group)
                    Dim iacc As New AccountInterestedAmount
                    ' The posting's unconsumed remainder is booked into General as an overpayment
                    ' entry.
                    Dim accPos As New AccountPosting(pos, pos.RestValue.Debit, pos.RestValue.Credit, pos.Date, "Überzahlung", iacc)
                    accG.AddAccount(acc)
                    acc.AddAccountPosting(accPos, True)
                Else

                    Dim iacc As New AccountInterestedAmount
                    Dim accPos As New AccountPosting(pos, pos.RestValue.Debit, pos.RestValue.Credit, pos.Date, "Überzahlung", iacc)
                    acc.AddAccountPosting(accPos, True)
                End If
                '#5020.249 28.02.2024 aufruf zulassen 
                If SumOfOverpayment() <> 0 Then
                    inOverpayment2 = True
                    Dim UebPos As New JournalPosting(_doc367, False)
                    UebPos.Date = pos.Date
                    UebPos.PostingType = PostingEnums.PostingTypeEnum.Zahlung
                    ' The amount is the negated overpayment minus this posting's remaining
                    ' balance; for example an overpayment total of -100 and a remaining balance of
                    ' 0 give an amount of 100.
                    UebPos.Amount = -SumOfOverpayment() - pos.RestValue.Balance
                    UebPos.Text = "Verbuchung Überzahlung"
                    runner = New OverpaymentPostingRunner(_doc367, UebPos)
                    ProcessRunner(runner, PostingAddFlags)
                    Dim acc2 As Account = Nothing
                    acc2 = _AccountGroups(AccountGroup.AccountGroupEnum.General).GetFirstAccount
                    ' General receives postings matching what the overpayment runner consumed, so
                    ' the re-booked part leaves the overpayment account.
                    acc2.AddAccountPostings(runner.GetAccountPostings(acc2.BalanceResult, _AccountGroups(AccountGroup.AccountGroupEnum.General), Nothing), True)

                    AddConsumptionsToPosting(UebPos, pos)
                    PushBalancesToPosting(pos)
                End If
            End If
        End If
        inOverpayment2 = False
        inOverpayment = False
    End Sub
    ''' <summary>
    ''' Books a runner across the accounts its posting's reference cluster resolves to, in resolved
    ''' order, until the runner reports it is finished.
    ''' </summary>
    Private Sub ProcessRunner(runner As AbstractPostingRunner, Optional PostingAddFlags As PostingEnums.PostingAddFlags = PostingEnums.PostingAddFlags.NORMAL)
        reporting.Write("AccountManager.ProcessRunner " & TypeName(runner) & "  ID=" & runner._Posting.ID)

        ' True only when the SIMULATION flag is set, and then passed to ResolveReferences.
        Dim bookingtolisttwice As Boolean = (PostingAddFlags And PostingEnums.PostingAddFlags.SIMULATION) = PostingEnums.PostingAddFlags.SIMULATION
        Dim accounts As List(Of Account) = runner.Posting.GetReferenceCluster().ResolveReferences(Me, bookingtolisttwice)
        Try
            For Each account As Account In accounts
                ' Each account's postings are computed from its current balance, its group and its
                ' current interest value, so earlier accounts in the list are served first.
                account.AddAccountPostings(runner.GetAccountPostings(account.BalanceResult, _AccountGroups(account._Group), account.ActualInterestValue), True)
                If runner.Finished Then Exit For
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds each group's consumption from one posting onto another, for groups General up to the
    ''' value 5.
    ''' </summary>
    Private Sub AddConsumptionsToPosting(FromPosting As JournalPosting, ToPosting As JournalPosting)
        For group As AccountGroup.AccountGroupEnum = AccountGroup.AccountGroupEnum.General To CType(5, AccountGroup.AccountGroupEnum)
            ToPosting.ConsumptionList.AddValue(group, FromPosting.ConsumptionList.Value(group))
        Next
    End Sub
    ''' <summary>
    ''' Stores each group's current total on the posting, overwriting any earlier snapshot from the
    ''' same call.
    ''' </summary>
    Private Sub PushBalancesToPosting(pos As JournalPosting)
        For group As AccountGroup.AccountGroupEnum = AccountGroup.AccountGroupEnum.General To CType(5, AccountGroup.AccountGroupEnum)
            pos.RestList.SetValue(group, _AccountGroups(group).Sum(False))
        Next
    End Sub
    ''' <summary>
    ''' The two interest groups and General each keep one shared account, reused if present; every
    ''' other group gets a new account per call.
    ''' </summary>
    Friend Function CreateAccount(Post As JournalPosting, Group As AccountGroup.AccountGroupEnum) As Account
        Dim res As Account = Nothing
        If Group = AccountGroup.AccountGroupEnum.CostInterest Or
            Group = AccountGroup.AccountGroupEnum.MainDebitInterest _
            Or Group = AccountGroup.AccountGroupEnum.General Then
            res = _AccountGroups(Group).GetFirstAccount
        End If
        ' Post is dereferenced only for groups other than the three shared-account groups, which
        ' is why CreateInterestedAccounts can pass Nothing for an interest account.
        If res Is Nothing Then
            res = New Account(Post, _AccountGroups(Group))
            If Group = AccountGroup.AccountGroupEnum.CostInterest Then
                res.Text = "Zinsen auf festg. Kosten"
            ElseIf Group = AccountGroup.AccountGroupEnum.MainDebitInterest Then
                res.Text = "Zinsen auf Hauptforderung"
            ElseIf Group = AccountGroup.AccountGroupEnum.General Then
                res.Text = "Überzahlung"
            ElseIf Post.IsInterested AndAlso Post.InterestRateValue > 0D Then
                res.Text = Post.Text & " vom " & Format(Post.DateOriginal, "dd.MM.yyyy") & " über " & Format(Post.Amount, "#,##0.00") &
                            " (Verzinsung: " & Post.InterestRateDisplayLong() & ")"
            End If
            _AccountGroups(Group).AddAccount(res)
        End If
        Return res
    End Function
    ''' <summary>
    ''' Returns the total number of references to the debit posting removed from the journal, the
    ''' regular postings and the suggested postings.
    ''' </summary>
    Friend Function RemoveAllPostReferencesTo(debitPost As JournalPosting) As Integer
        Dim reference As Integer = New Integer
        reference = _doc367.Journal.RemoveAllPostReferencesTo(debitPost)
        reference += _doc367.RegularPostings.RemoveAllPostReferencesTo(debitPost)
        reference += _doc367.SuggestedPostings.RemoveAllPostReferencesTo(debitPost)

        Return reference
    End Function
    Public Function GetExplicitJournalReferencesTo(buch As JournalPosting) As List(Of Interfaces.IDatedPosting)
        Return FindReferences(buch, _doc367.Journal)
    End Function
    Public Function GetExplicitRegularReferencesTo(buch As JournalPosting) As List(Of Interfaces.IDatedPosting)
        Return FindReferences(buch, _doc367.RegularPostings)
    End Function
    Public Function GetExplicitSuggestedReferencesTo(buch As JournalPosting) As List(Of Interfaces.IDatedPosting)
        Return FindReferences(buch, _doc367.SuggestedPostings)
    End Function
    ''' <summary>
    ''' Collects non-debit postings of the journal whose references name the given debit posting.
    ''' </summary>
    Private Function FindReferences(Of T As Interfaces.IDatedPosting)(buch As JournalPosting, Journal As Journal(Of T)) As List(Of Interfaces.IDatedPosting)
        Dim res As New List(Of Interfaces.IDatedPosting)
        For Each post As T In Journal.Dictionary.Values
            If post.PostingBaseType <> PostingEnums.PostingBaseTypeEnum.Debit _
                AndAlso IsPostReference(buch, post) Then
                res.Add(post)
            End If
        Next
        Return res
    End Function
    Private Function IsPostReference(DebitPost As JournalPosting, PaymentPost As Interfaces.IDatedPosting) As Boolean
        Dim ReferenceCluster As ReferenceCluster = PaymentPost.GetReferenceCluster
        If ReferenceCluster IsNot Nothing Then
            For Each ReferenceGroup As ReferenceGroup In ReferenceCluster.GetReferenceGroups()
                ' Only explicit references count: groups in Several mode other than All and
                ' General.
                If ReferenceGroup.Group <> AccountGroup.AccountGroupEnum.All AndAlso ReferenceGroup.Group <> AccountGroup.AccountGroupEnum.General AndAlso ReferenceGroup.Mode = ReferenceGroup.ReferenceMode.Several Then
                    Try
                        For Each r As ReferenceGroup.Reference In ReferenceGroup.References
                            ' Matches the reference's account ID against the debit posting's ID.
                            If r.AccountKey.AccountID = DebitPost.ID Then
                                Return True
                            End If
                        Next
                    Catch ex As Exception

                    End Try
                End If
            Next
        End If
        Return False
    End Function
#End Region
    Private Sub ClearAccounts()
        reporting.Write("AccountManager.ClearAccounts")
        For Each accG As AccountGroup In _AccountGroups.Values
            accG.ClearAccounts()
        Next
    End Sub
    ''' <summary>
    ''' Creates one empty group per enum value from General up to the value 5; every dictionary
    ''' lookup in this class relies on these keys.
    ''' </summary>
    Private Sub InitializeAccountGroups()
        reporting.Write("InitializeGroups")
        _AccountGroups = New Dictionary(Of AccountGroup.AccountGroupEnum, AccountGroup)

        For group As AccountGroup.AccountGroupEnum = AccountGroup.AccountGroupEnum.General To CType(5, AccountGroup.AccountGroupEnum)

            Dim newGroup As New AccountGroup(group)
            _AccountGroups.Add(group, newGroup)

        Next

    End Sub
    ''' <summary>
    ''' Carries the manager and the posting add flags to event handlers.
    ''' </summary>
    Public Class AccountManagerEventargs : Inherits EventArgs
        Public AccountManager As AccountManager
        Public FLAGS As PostingEnums.PostingAddFlags
    End Class
    ''' <summary>
    ''' Adds the posting being processed and the group concerned.
    ''' </summary>
    Public Class AccountManagerPostingEventArgs : Inherits AccountManagerEventargs
        Public Posting As JournalPosting
        Public Group As AccountGroup
    End Class
    Public Function getDataTable() As DataTable
        Dim dt As New DataTable
        Return dt
    End Function

    Friend Event PostingProcessed()
End Class

End Namespace
