' Keeps one case file of postings in three journals: the main journal, a journal of suggested
' postings and a journal of regular postings. The main and regular journals share one account
' manager, while the suggestions use a second, separate one. Events from the journals and the
' header data feed dirty tracking, and postings added to the main journal also feed incremental
' account processing. CreateSuggestions expands the active regular postings up to a date into the
' suggestion journal, or into a simulation journal, and ShiftSuggestedPosting then moves a chosen
' suggestion into the main journal. Recalculate rebuilds the balances from the whole journal,
' resorting it first when the interest day has changed.
Imports System.Text.RegularExpressions

Namespace FA367.DocServer
    Public Class Document

#Region "Here comes somethings for internal variables of this class"

        ''' <summary>
        ''' Both bounds start at 0, so the range always contains zero: values 5 and 12 give Min 0
        ''' and Max 12, and a single value of -3 gives Min -3 and Max 0.
        ''' </summary>
        Public Class MinMaxValues

            Public Property MinValue As Decimal = 0
            Public Property MaxValue As Decimal = 0

            ''' <summary>
            ''' Widens the range by at most one bound per call; a value already inside the range
            ''' changes nothing.
            ''' </summary>
            Public Sub CompareSet(value As Decimal)
                If value > MaxValue Then MaxValue = value
                If value < MinValue Then MinValue = value
            End Sub
        End Class

        ''' <summary>
        ''' Stays Nothing until the LastInterestExpriationMessage setter assigns it, and that setter
        ''' also marks the document dirty.
        ''' </summary>
        Private _LastInterestExpirationMessage As Nullable(Of DateTime) = Nothing

        Private WithEvents _Journal As Journal(Of JournalPosting)
        Private WithEvents _JournalSuggestions As Journal(Of JournalPosting)
        ''' <summary>
        ''' Serves both the main journal and the regular postings, so the Sum functions and
        ''' Recalculate read from this one manager.
        ''' </summary>
        Private WithEvents _AccountManager As AccountManager
        Private WithEvents _DocumentLinks As DocumentLinks
        ''' <summary>
        ''' Belongs only to the suggestion journal, so the suggestion journal is built on a
        ''' different account manager from the main journal.
        ''' </summary>
        Private _AccountManager2 As AccountManager
        Private WithEvents _RegularPostings As Journal(Of RegularPosting)
        Private _RegularPostings2 As Journal(Of RegularPosting)
        Private _IsOrgAniceInternalDoc As Boolean
        Private _Filename As String
        Private WithEvents _kopfdaten As Kopfdaten
        Private WithEvents _info As controlling
        Private _IsFirstTime As Boolean
        Private _dirty As Boolean
        ''' <summary>
        ''' Read only by Recalculate, which sorts the journal when it is set; the interest-day
        ''' handler sets it.
        ''' </summary>
        Private _NeedsResort As Boolean = False
        Private _IgnoreResortEvent As Boolean
        Private _isCreatedWithOrganice As Boolean = False

        Private _SimulationDocument As Document = Nothing

#End Region

#Region "Construction and deconstruction"

        ''' <summary>
        ''' isLoading starts as True, so SetDirty does nothing until a caller clears it. The account
        ''' managers are created before the journals because each journal takes one in its
        ''' constructor.
        ''' </summary>
        Friend Sub New()
            isLoading = True
            _LastInterestExpirationMessage = Nothing
            _AccountManager = New AccountManager(Me)
            _AccountManager2 = New AccountManager(Me)
            _Journal = New Journal(Of JournalPosting)(_AccountManager)
            _JournalSuggestions = New Journal(Of JournalPosting)(_AccountManager2)
            _RegularPostings = New Journal(Of RegularPosting)(_AccountManager)
            _kopfdaten = New Kopfdaten(Me)
            _info = New controlling
            _Documents = New Documents(Me)

            _Gebuehren = New Gebuehren(Me)

            _DocumentLinks = New DocumentLinks(Me)
        End Sub

        ''' <summary>
        ''' Stores the file name directly, so FilenameChanged is not raised here, unlike
        ''' SetFilename.
        ''' </summary>
        Friend Sub New(Filename367 As String)
            Me.New
            _Filename = Filename367
        End Sub

#End Region

        ''' <summary>
        ''' Scans every main-journal posting and feeds its amounts, consumption credits, rest
        ''' balances and rest sum into one range. An empty journal gives Min 0 and Max 0.
        ''' </summary>
        Public Function GetMinMaxValue() As MinMaxValues
            Dim ReturnValue As New MinMaxValues
            With ReturnValue
                For Each OnePosting In Postings
                    .CompareSet(OnePosting.Amount)
                    .CompareSet(OnePosting.AmountCosts)
                    .CompareSet(OnePosting.NewInterests.Sum())
                    .CompareSet(OnePosting.ConsumptionList.Value(AccountGroup.AccountGroupEnum.Costs).Credit)
                    .CompareSet(OnePosting.VerrechnungKostenZinsenDisplay)
                    .CompareSet(OnePosting.ConsumptionList.Value(AccountGroup.AccountGroupEnum.InterestedCosts).Credit)
                    .CompareSet(OnePosting.VerrechnungHFZinsenDisplay)
                    .CompareSet(OnePosting.ConsumptionList.Value(AccountGroup.AccountGroupEnum.MainDebit).Credit)
                    .CompareSet(OnePosting.RestList.Value(AccountGroup.AccountGroupEnum.Costs).Balance())
                    .CompareSet(OnePosting.RestList.Value(AccountGroup.AccountGroupEnum.CostInterest).Balance())
                    .CompareSet(OnePosting.RestList.Value(AccountGroup.AccountGroupEnum.InterestedCosts).Balance())
                    .CompareSet(OnePosting.RestList.Value(AccountGroup.AccountGroupEnum.MainDebitInterest).Balance())
                    .CompareSet(OnePosting.RestList.Value(AccountGroup.AccountGroupEnum.MainDebit).Balance())
                    .CompareSet(OnePosting.RestList.Value(AccountGroup.AccountGroupEnum.MainDebit).Balance())
                    .CompareSet(OnePosting.RestList.Sum())
                Next
            End With
            Return ReturnValue
        End Function

#Region "Dirty Handling"
        ''' <summary>
        ''' Clears the header's flag as well, because isDirty ORs both flags and would otherwise
        ''' stay True.
        ''' </summary>
        Friend Sub ResetDirty()
            _dirty = False
            _kopfdaten.isDirty = False
        End Sub

        ''' <summary>
        ''' Ignored while isLoading is True, so a file being filled in does not count as modified.
        ''' </summary>
        Friend Sub SetDirty()
            If Not isLoading Then
                _dirty = True
            End If
        End Sub

        ''' <summary>
        ''' The Document is or isn't in Loading process
        ''' </summary>
        ''' <remarks>Just makes sense on AnceDocMGMT context</remarks>
        Friend Property isLoading As Boolean = False
#End Region

#Region "Some Events"
        Public Event ZinstageChanged(sender As Object, e As EventArgs)

        Public Event HeaderChanged(sender As Object, e As EventArgs)
        Public Event FilenameChanged(sender As Object, e As EventArgs)

        Public Event Recalculated(sender As Object, e As EventArgs)
        Public Event PostingDeleted(sender As Object, e As EventArgs)
        Friend Event DocumentSuggestedPostingsChanged(sender As Object, e As EventArgs)

#End Region

#Region "Includes"

#Region "Payment - Payout"

        Private WithEvents _Documents As Documents

        Public ReadOnly Property Dokumente As Documents
            Get
                Return _Documents
            End Get
        End Property

#End Region

#Region "Costs"

        Private WithEvents _Gebuehren As Gebuehren

        Public ReadOnly Property Gebuehren As Gebuehren
            Get
                Return _Gebuehren
            End Get
        End Property

#End Region

#End Region

#Region "Properties"

        ''' <summary>
        ''' Setting this marks the document dirty, unlike the IsOrgAniceInternalDoc and IsFirstTime
        ''' setters, which only store the value.
        ''' </summary>
        Public Property LastInterestExpriationMessage As DateTime?
            Get
                Return _LastInterestExpirationMessage
            End Get
            Set(value As DateTime?)
                _LastInterestExpirationMessage = value
                SetDirty()
            End Set
        End Property

        ''' <summary>
        ''' Fa367 ist by default not the user of the doc.
        ''' </summary>
        ''' <remarks></remarks>
        Public Property IsOrgAniceInternalDoc() As Boolean
            Get
                Return _IsOrgAniceInternalDoc
            End Get
            Set(ByVal value As Boolean)
                _IsOrgAniceInternalDoc = value
            End Set
        End Property

        Public Property IsFirstTime() As Boolean
            Get
                Return _IsFirstTime
            End Get
            Set(ByVal value As Boolean)
                _IsFirstTime = value
            End Set
        End Property


        Public ReadOnly Property isDirty() As Boolean
            Get
                ' True when either this object or the header has unsaved changes.
                Return _dirty Or _kopfdaten.isDirty
            End Get
        End Property

        Public ReadOnly Property Filename() As String
            Get
                Return _Filename
            End Get
        End Property

        Public ReadOnly Property Head() As Kopfdaten
            Get
                Return _kopfdaten
            End Get
        End Property

        Public ReadOnly Property Info() As controlling
            Get
                Return _info
            End Get
        End Property

        ''' <summary>
        ''' Returns the journal managed by this object.
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Public ReadOnly Property Journal() As Journal(Of JournalPosting)
            Get
                Return _Journal
            End Get
        End Property

        ''' <summary>
        ''' Returns all postings of the journal managed by this object.
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Public ReadOnly Property Postings() As List(Of JournalPosting)
            Get
                Return _Journal.GetAllListEntries
            End Get
        End Property

        ''' <summary>
        ''' Returns the list of regular postings.
        ''' </summary>
        Public ReadOnly Property RegularPostings() As Journal(Of RegularPosting)
            Get
                Return _RegularPostings
            End Get
        End Property

        ''' <summary>
        ''' Returns the list of suggested postings.
        ''' </summary>
        Public ReadOnly Property SuggestedPostings() As Journal(Of JournalPosting)
            Get
                Return _JournalSuggestions
            End Get
        End Property

        ''' <summary>
        ''' Returns the instance of the account manager handled by this object.
        ''' </summary>
        Public ReadOnly Property AccountManager() As AccountManager
            Get
                Return _AccountManager
            End Get
        End Property

        ''' <summary>
        ''' Returns Instance to Dokumentenverlinkung
        ''' </summary>
        ''' <returns></returns>
        Public ReadOnly Property DocumentLinks() As DocumentLinks
            Get
                Return _DocumentLinks
            End Get
        End Property

        ''' <summary>
        ''' Builds every placeholder from the one date. AddMonths carries over the year boundary, so
        ''' for a January date {Vormonat} gives "12" and {JahrVormonat} gives the previous year. The
        ''' two-digit forms keep the last two digits of the year, and month names follow the current
        ''' culture.
        ''' </summary>
        Public Function RenderBuchungstext(template As String, datum As Date) As String

            Dim placeholders As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
                {"{Jahr}", datum.Year.ToString()},
                {"{Jahr2}", Right(datum.Year.ToString(), 2)},
                {"{Monat}", CStr(datum.Month.ToString("00"))},
                {"{MonatName}", CStr(datum.ToString("MMMM", Globalization.CultureInfo.CurrentCulture))},
                {"{Vormonat}", CStr(datum.AddMonths(-1).Month.ToString("00"))},
                {"{Vormonatname}", CStr(datum.AddMonths(-1).ToString("MMMM", Globalization.CultureInfo.CurrentCulture))},
                {"{Folgemonat}", CStr(datum.AddMonths(1).Month.ToString("00"))},
                {"{Folgemonatname}", CStr(datum.AddMonths(1).ToString("MMMM", Globalization.CultureInfo.CurrentCulture))},
                {"{JahrVormonat}", datum.AddMonths(-1).Year.ToString()},
                {"{JahrVormonat2}", CStr(Right(datum.AddMonths(-1).Year.ToString(), 2))},
                {"{JahrFolgemonat}", datum.AddMonths(1).Year.ToString()},
                {"{JahrFolgemonat2}", CStr(Right(datum.AddMonths(1).Year.ToString(), 2))}
            }

            ' Each key is a whole token with both braces, so "{Jahr}" cannot match inside
            ' "{Jahr2}", and the order in which the dictionary is walked does not change the
            ' result. Tokens not in the table stay in the text unchanged.
            Dim ReturnValue = template
            For Each kvp In placeholders
                ReturnValue = ReplaceIgnoreCase(ReturnValue, kvp.Key, kvp.Value)
            Next
            Return ReturnValue

        End Function

        ''' <summary>
        ''' Strips the braces from find and escapes the rest, then allows whitespace inside the
        ''' braces and ignores case, so "{ jahr }" matches "{Jahr}". Replace is passed to Regex as a
        ''' replacement pattern, so a "$" in it is read as a substitution.
        ''' </summary>
        Public Shared Function ReplaceIgnoreCase(input As String, find As String, replace As String) As String
            Dim pattern As String = "\{\s*" & Regex.Escape(find.Trim("{"c, "}"c)) & "\s*\}"
            Return Regex.Replace(input, pattern, replace, RegexOptions.IgnoreCase)
        End Function


        ''' <summary>
        ''' Suggestions go to the simulation journal when one is passed, and otherwise to the
        ''' document's suggestion journal.
        ''' </summary>
        Public Sub CreateSuggestions(until As DateTime, Optional simulationJournal As Journal(Of JournalPosting) = Nothing)
            Dim hasSuggestions = False
            Dim TargetJournal As Journal(Of JournalPosting)
            If simulationJournal IsNot Nothing Then
                TargetJournal = simulationJournal
            Else
                TargetJournal = _JournalSuggestions
            End If

            Dim TheSuggestions = _RegularPostings
            Dim RegPost As RegularPosting

            Dim RegularPostings As List(Of RegularPosting) = New List(Of RegularPosting)
            Dim SortFunction As New Comparer.SortRegPostingsByActiveAndDate

            ' Works on a copy of the list, so removing finished entries does not touch the
            ' regular-postings journal.
            For Each rp In _RegularPostings.GetAllListEntries
                RegularPostings.Add(rp)
            Next
            ' Saves each entry's next date and active flag before any cycle is advanced, so a
            ' simulation can restore them afterwards.
            Dim SavedNextDates = RegularPostings.ToDictionary(Function(rp) rp, Function(rp) New With {rp.Repitition.NextDate, rp.Repitition.Active})

            ' The list is sorted again on every pass because CreateSuggestion moves the chosen
            ' entry's next date. An entry stays in the list while it is active, its next date is
            ' not after until, and it has no last date or its next date is not past that last
            ' date. Each pass then yields one more suggestion for it, and all other entries are
            ' removed.
            While RegularPostings.Count > 0 'läuft absolut korrekt
                RegularPostings.Sort(SortFunction)
                ' If SetNextCycle moves a posting on by one month and its next date is ten weeks
                ' before until, it yields three suggestions, at offsets of 0, 1 and 2 months, and
                ' the next pass removes it.
                RegPost = RegularPostings.Item(0)
                If RegPost.Repitition.Active Then
                    If RegPost.Repitition.NextDate <= until Then
                        If Not RegPost.Repitition.LastDate.HasValue OrElse RegPost.Repitition.NextDate <= RegPost.Repitition.LastDate Then
                            CreateSuggestion(RegPost, TargetJournal)
                            hasSuggestions = True
                            Continue While
                        End If
                    End If
                End If
                ' A failure while removing ends the loop, so no further suggestions are created.
                Try
                    RegularPostings.Remove(RegPost)
                Catch ex As Exception
                    Exit While
                End Try
            End While

            ' A simulation leaves the next dates and active flags of the regular postings as they were.
            If simulationJournal IsNot Nothing Then
                For Each kvp In SavedNextDates
                    kvp.Key.Repitition.NextDate = kvp.Value.NextDate
                    kvp.Key.Repitition.Active = kvp.Value.Active
                Next
            End If

            ' Raised only when at least one suggestion was created, and this also happens in
            ' simulation mode.
            If hasSuggestions Then
                RaiseEvent DocumentSuggestedPostingsChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Private Sub CreateSuggestion(regPost As RegularPosting, WhichJournal As Journal(Of JournalPosting))
            Try
                ' The suggestion is built from the regular posting and then handed to the target
                ' journal.
                Dim newPost As JournalPosting = regPost

                ' The text is rebuilt from the template text and the posting's date, and a
                ' rendering error keeps the previous text.
                Try
                    newPost.Text = RenderBuchungstext(newPost.TextOriginal, newPost.Date)
                Catch ex As Exception
                End Try

                ' SetNextCycle runs before Add, so a failing Add still advances the cycle. An
                ' exception from either is swallowed, and the caller gets no sign of it.
                regPost.Repitition.SetNextCycle()
                WhichJournal.Add(newPost, PostingEnums.PostingAddFlags.NORMAL)
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' An unknown ID ends the call quietly. The posting is added to the main journal first, so
        ''' if Add throws, the removal is skipped and the posting stays among the suggestions.
        ''' </summary>
        Public Sub ShiftSuggestedPosting(ID As String)
            Dim TempPosting As JournalPosting
            Try
                TempPosting = _JournalSuggestions.GetPostingByID(ID)
            Catch ex As Exception
                Exit Sub
            End Try

            Try
                ' Adding to the main journal raises PostingAdded, which marks the document dirty
                ' and lets the account manager process the posting.
                _Journal.Add(TempPosting, PostingEnums.PostingAddFlags.NORMAL)
                _JournalSuggestions.RemoveItem(TempPosting)
            Catch ex As Exception
            End Try

        End Sub

        ''' <summary>
        ''' Same order as the ID overload: add to the main journal first, then remove from the
        ''' suggestions only if Add succeeded.
        ''' </summary>
        Public Sub ShiftSuggestedPosting(ByVal Post As JournalPosting)

            Dim TempPosting As JournalPosting

            Try
                TempPosting = Post
            Catch ex As Exception
                Exit Sub
            End Try

            Try
                _Journal.Add(TempPosting, PostingEnums.PostingAddFlags.NORMAL)
                _JournalSuggestions.RemoveItem(TempPosting)
            Catch ex As Exception
            End Try

        End Sub

        Public Sub DocMerge(Doc367 As Document)
        End Sub

        ''' <summary>
        ''' Raises FilenameChanged only when the name really changes, and does not mark the document
        ''' dirty.
        ''' </summary>
        Public Sub SetFilename(filename As String)
            If filename <> _Filename Then
                _Filename = filename
                RaiseEvent FilenameChanged(Me, EventArgs.Empty)
            End If
        End Sub

#End Region

#Region "Methods"

        Private Sub CheckOnLoad()

        End Sub

        Private Sub CheckOnChange()

        End Sub

        ''' <summary>
        ''' Looks only in the main journal, not among the suggestions.
        ''' </summary>
        Public Function GetPostingByID(ID As String) As JournalPosting
            Return _Journal.GetPostingByID(ID)
        End Function

        Public Function GetRegularPostingByID(ID As String) As RegularPosting
            Return _RegularPostings.GetPostingByID(ID)
        End Function

        ''' <summary>
        ''' Returns a posting that is not yet in any journal. Only when the journal is empty does it
        ''' get defaults from the header's main claim and the Forderungsänderung type.
        ''' </summary>
        Public Function NewDefaultBuchung() As JournalPosting
            Dim newPosting As JournalPosting
            newPosting = PostingFactory.CreateEmptyJournalPosting(Me, False)
            If _
                Journal.GetAllListEntries.Count = 0 Then
                newPosting.SetDefaultValues(Head.Hauptforderung)
                newPosting.PostingType = PostingEnums.PostingTypeEnum.Forderungsänderung
            End If
            Return newPosting
        End Function

        ''' <summary>
        ''' The New Default Buchung leaves the creation of a new default Buchung to the document object itself based und the last date and default
        ''' values. If LastDate is Nothing, Today() Is used. The New BuchungsSatz Is only returned And Not Of the journal entries. So you can change
        ''' it and maybe CANCEL the Position.
        ''' </summary>
        ''' <returns></returns>
        Public Function NewDefaultBuchung(PostingType As PostingEnums.PostingTypeEnum) As JournalPosting
            Dim newPosting As JournalPosting
            newPosting = PostingFactory.CreateEmptyJournalPosting(Me, False)
            ' With no earlier posting of this type, a fresh posting gets its defaults from the
            ' document. Otherwise the latest posting of that type is cloned with a new ID, so its
            ' other values carry over, and it is dated at the journal's last date, or today for an
            ' empty journal.
            Dim LastPost As JournalPosting = FindLastBuchungOf(PostingType)
            If LastPost Is Nothing Then
                newPosting = PostingFactory.CreateEmptyJournalPosting(Me, False)
                newPosting.PostingType = PostingType
                newPosting.SetDefaultValues(Me)
            Else
                newPosting = LastPost.CloneWithNewId()
                If Me.LastDate.HasValue Then
                    newPosting.Date = Me.LastDate.Value
                Else
                    newPosting.Date = Today
                End If
                ' A date before 1 January 1980 is replaced by today.
                If newPosting.Date < "01.01.1980" Then
                    newPosting.Date = Today
                End If
            End If
            Return newPosting
        End Function

        Public Function NewDefaultBuchung(Betrag As InterestedAmount) As JournalPosting
            Dim newPosting As JournalPosting
            newPosting = PostingFactory.CreateEmptyJournalPosting(Me, False)
            newPosting.SetDefaultValues(Betrag)
            ' As in the parameterless overload, only the first posting of an empty journal becomes
            ' a Forderungsänderung.
            If _
                Journal.Count = 0 Then newPosting.PostingType = PostingEnums.PostingTypeEnum.Forderungsänderung
            Return newPosting
        End Function

        ''' <summary>
        ''' Takes the type from the caller and does not check whether the journal is empty.
        ''' </summary>
        Public Function NewDefaultBuchung(PostingType As PostingEnums.PostingTypeEnum, Betrag As InterestedAmount) _
            As JournalPosting
            Dim newPosting As JournalPosting
            newPosting = PostingFactory.CreateEmptyJournalPosting(Me, False)
            newPosting.PostingType = PostingType
            newPosting.SetDefaultValues(Betrag)
            Return newPosting
        End Function

        ''' <summary>
        ''' The factory receives the document passed in, while the defaults come from this
        ''' document's header. The result is an active monthly payment starting today, so a later
        ''' CreateSuggestions call with until at or after today picks it up.
        ''' </summary>
        Public Function NewDefaultRegularPosting(ByVal document As Document) As RegularPosting
            Dim newRegularPosting As RegularPosting
            newRegularPosting = PostingFactory.CreateEmptyRegularPosting(document)
            newRegularPosting.SetDefaultValues(Head.Hauptforderung)
            newRegularPosting.PostingType = PostingEnums.PostingTypeEnum.Zahlung
            newRegularPosting.Repitition.NextDate = Today
            newRegularPosting.Repitition.CycleUnits = 1
            newRegularPosting.Repitition.Cycle = DateInterval.Month
            newRegularPosting.Repitition.Active = True
            Return newRegularPosting
        End Function

        ''' <summary>
        ''' These sums come from the account manager and show its state as of the last processing
        ''' done by Recalculate or by the posting handlers.
        ''' </summary>
        Public Function SumOverall() As Decimal
            Return AccountManager.SumOfAll()
        End Function

        Public Function SumOfDebits() As Decimal
            Return AccountManager.SumOfDebits()
        End Function

        Public Function SumOfInterests() As Decimal
            Return AccountManager.SumOfInterests()
        End Function

        Public Function SumOfCosts() As Decimal
            Return AccountManager.SumOfCosts()
        End Function

        Public Function SumOfPayments() As Decimal
            Return AccountManager.SumOfPayments()
        End Function

        ''' <summary>
        ''' Gives an empty value when the journal has no maximum date.
        ''' </summary>
        Public Function LastDate() As Nullable(Of Date)
            If _Journal.MaxDate.HasValue Then
                Return _Journal.MaxDate.Value
            Else
                Return New Nullable(Of Date)
            End If
        End Function

        Public Function FirstDate() As Nullable(Of Date)
            If _Journal.MinDate.HasValue Then
                Return _Journal.MinDate.Value
            Else
                Return New Nullable(Of Date)
            End If
        End Function

        ''' <summary>
        ''' Returns Nothing when no posting has the type. Because the test uses &gt;=, among
        ''' postings on the same latest date the one later in list order wins.
        ''' </summary>
        Public Function FindLastBuchungOf(ByVal BuchungsTyp As PostingEnums.PostingTypeEnum) As JournalPosting

            Dim LastPost As JournalPosting = Nothing

            For Each OnePosting In Journal.GetAllListEntries

                If OnePosting.PostingType = BuchungsTyp Then
                    If LastPost Is Nothing OrElse OnePosting.Date >= LastPost.Date Then
                        LastPost = OnePosting
                    End If
                End If
            Next

            Return LastPost

        End Function

        ''' <summary>
        ''' Returns the first match in list order, which is not necessarily the earliest by date.
        ''' </summary>
        Public Function GetFirstJounalPostingOf(ByVal BuchungsTyp As PostingEnums.PostingTypeEnum) As JournalPosting

            For Each OnePosting In Journal.GetAllListEntries
                If OnePosting.PostingType = BuchungsTyp Then
                    Return OnePosting
                End If
            Next
            Return Nothing

        End Function

        ''' <summary>
        ''' Recalculates the document results.
        ''' </summary>
        Public Sub Recalculate()
            ' References are resolved before sorting and processing, so the account manager sees
            ' linked postings. ProcessSortedJournal runs last because it expects the journal
            ' already in order.
            _Journal.ResolveReferences(Me)

            If _NeedsResort Then
                _Journal.Sort(PostingEnums.PostingAddFlags.NORMAL)
            End If

            _AccountManager.ProcessSortedJournal(_Journal, _RegularPostings)
        End Sub

        Private Sub _Journal_PostingAdded(sender As Journal(Of JournalPosting),
                                          e As Journal(Of JournalPosting).JournalPostingAddedEventArgs) _
            Handles _Journal.PostingAdded
            reporting.Write("_Journal_PostingAdded")
            ' Temporary postings never mark the document dirty, but they are still processed by
            ' the account manager.
            If e.Posting.IsTemporary = False Then
                If isLoading = False Then
                    SetDirty()
                End If

            End If
            ' Processing is incremental: the manager gets the new posting together with the
            ' journal's maximum date before the add, and the add flag.
            _AccountManager.ProcessPosting(e.Posting, e.MaxDateBeforeAddedPosting, e.PostingAddFlag)
        End Sub

        Private Sub _JournalSuggested_PostingAdded(sender As Journal(Of JournalPosting),
                                                   e As Journal(Of JournalPosting).JournalPostingAddedEventArgs) _
            Handles _JournalSuggestions.PostingAdded
            ' Only marks the document dirty; no account manager is called here.
            SetDirty()
            Return
        End Sub

        Private Sub _Journal_PostingDeleted(sender As Journal(Of JournalPosting),
                                            e As Journal(Of JournalPosting).JournalPostingEventArgs) _
            Handles _Journal.PostingDeleted
            ' A deletion reprocesses the whole journal rather than adjusting step by step.
            ' PostingDeleted is raised only afterwards, so listeners see the updated sums.
            If e.Posting.IsTemporary = False Then
                SetDirty()
            End If

            _AccountManager.ProcessSortedJournal(e.Journal, RegularPostings)
            RaiseEvent PostingDeleted(Me, EventArgs.Empty)
        End Sub

        Private Sub _JournalSuggested_PostingDeleted(sender As Journal(Of JournalPosting),
                                                     e As Journal(Of JournalPosting).JournalPostingEventArgs) _
            Handles _JournalSuggestions.PostingDeleted
            SetDirty()
            Return
        End Sub

        Private Sub _RegularPostings_PostingAdded(sender As Journal(Of RegularPosting),
                                                  e As Journal(Of RegularPosting).JournalPostingAddedEventArgs) _
            Handles _RegularPostings.PostingAdded
            ' Changes to the regular postings mark the document dirty but trigger no
            ' recalculation.
            SetDirty()
        End Sub

        Private Sub _RegularPostings_PostingDeleted(sender As Journal(Of RegularPosting),
                                                    e As Journal(Of RegularPosting).JournalPostingEventArgs) _
            Handles _RegularPostings.PostingDeleted
            SetDirty()
        End Sub

        Private Sub _kopfdaten_changed(sender As Object, e As EventArgs) Handles _kopfdaten.changed
            ' Changes made while the header itself is loading do not count as edits. HeaderChanged
            ' is raised in every case.
            If _kopfdaten.IsLoading = False Then
                SetDirty()
            End If

            RaiseEvent HeaderChanged(Me, e)
        End Sub

        Private Sub _kopfdaten_ZinstageChanged(sender As Object, e As EventArgs) _
            Handles _kopfdaten.ZinstageChanged
            ' Marks the document dirty and notifies listeners, but does not recalculate.
            SetDirty()
            RaiseEvent ZinstageChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub _kopfdaten_VerzinsungstagChanged(sender As Object, e As EventArgs) _
            Handles _kopfdaten.VerzinsungstagChanged
            SetDirty()
            ' The resort flag is set before Recalculate, so the journal is sorted before it is
            ' reprocessed under the new interest day.
            _NeedsResort = True
            Recalculate()
            RaiseEvent ZinstageChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Adds a temporary posting whenever the journal exists, with no check for one already
        ''' present.
        ''' </summary>
        Private Sub CreateTemporaryPosting()
            If _
                Journal IsNot Nothing Then
                Dim RequiredTemporaryPosting As New JournalPosting(Me, True)
                Journal.Add(RequiredTemporaryPosting, PostingEnums.PostingAddFlags.NORMAL)
            End If
        End Sub

        Public Sub CreateTemporaryPostingIfNeeded()
            If _
                Journal IsNot Nothing AndAlso Journal.TemporaryPostingMissing Then
                Dim RequiredTemporaryPosting As New JournalPosting(Me, True)
                Journal.Add(RequiredTemporaryPosting, PostingEnums.PostingAddFlags.NORMAL)
            End If
        End Sub

#End Region
    End Class

End Namespace
