' Keeps a set of dated postings in two parallel collections: a dictionary keyed by posting ID for
' lookup, and a list that holds their chronological order. Add puts each posting into both through
' AddEntry and tracks the earliest date, the latest date and the earliest reminder date. It marks
' the list for resorting when a posting falls before the latest date, then sorts and raises
' PostingAdded. RemoveItem deletes from both collections after a cancellable BeforeDeletePosting
' event. Sort orders the list with the nested SortPostingsByDate comparer and raises Resorted only
' if that comparer flagged a reordering. On the document's main journal, existing temporary
' postings are swapped for one fresh temporary posting when a non-temporary posting is added
' normally.
Option Strict On

Namespace FA367.DocServer
Public Class Journal(Of T As Interfaces.IDatedPosting)

    Public Enum JournalAddPostingResults
        Chronological = 2
        NotChronological = 3
    End Enum

    ''' <summary>
    ''' Nach dem Entfernen der Buchung aus dem Journal
    ''' </summary>
    ''' <remarks>Ausgelöst wird der Event von der Methode <see cref="RemoveItem"></see>.</remarks>
    Public Event PostingDeleted(sender As Journal(Of T), e As JournalPostingEventArgs)
    ''' <summary>
    ''' Passed to BeforeDeletePosting. If a handler sets Cancel to True, RemoveItem stops before
    ''' anything is removed. Otherwise the same instance is later passed to PostingDeleted.
    ''' </summary>
    Public Class JournalDeleteEventArgs
        Inherits JournalPostingEventArgs
        Public Cancel As Boolean = False
    End Class
    ''' <summary>
    ''' Vor Löschen einer Buchung
    ''' </summary>
    ''' <remarks>Ausgelöst wird der Event von der Methode <see cref="RemoveItem"></see>.
    ''' Im CancelEventArgs Ereignisargument kann die Aktion abgebrochen werden</remarks>
    Public Event BeforeDeletePosting(sender As Journal(Of T), ByRef e As JournalDeleteEventArgs)
    ''' <summary>
    ''' Diesen Event werfen, wenn eine Buchung geändert wurde
    ''' </summary>
    Public Event EntryChanged(sender As Journal(Of T), e As JournalPostingEventArgs)


    ''' <summary>
    ''' Wenn eine Buchung hinzugefügt wird.
    ''' </summary>
    Public Event PostingAdded(sender As Journal(Of T), e As JournalPostingAddedEventArgs)

    ''' <summary>
    ''' Wenn die Liste komplett geändert wird (neu sortiert)
    ''' </summary>
    ''' <param name="e">Enthält nur die Referenz auf die Liste</param>
    Public Event ListChanged(sender As Journal(Of T), e As JournalEventArgs)

    ''' <summary>
    ''' The account manager is kept so that Add can check, through its Document, whether this
    ''' instance is the document's main journal.
    ''' </summary>
    Public Sub New(AccountManager As AccountManager)
        _AccountManager = AccountManager
        _Dictionary = New Dictionary(Of String, T)
        _ListEntries = New List(Of T)
    End Sub

    ''' <summary>
    ''' Skips postings whose base type is Debit. It asks every other posting to drop its references
    ''' to buch and returns the total count those calls report.
    ''' </summary>
    Friend Function RemoveAllPostReferencesTo(buch As JournalPosting) As Integer

        Dim i As Integer = 0
        For Each posting As T In Dictionary.Values()
            If posting.PostingBaseType <> PostingEnums.PostingBaseTypeEnum.Debit Then
                i += posting.RemovePostReferencesTo(buch)
            End If
        Next
        Return i
    End Function

    ''' <summary>
    ''' Eine Buchung hinzufügen
    ''' </summary>
    ''' <param name="Posting">Buchung</param>
    ''' <remarks>Es kann aus dem Event festgestellt werden, ob die Buchung an richtiger 
    ''' chronologischer Reihenfolge steht oder ob sie umsortiert wurde.</remarks>
    Public Sub Add(Posting As T, Optional ByVal PostingAddFlags As PostingEnums.PostingAddFlags = PostingEnums.PostingAddFlags.NORMAL)

        Call reporting.Write("Journal.Add : PostingID = " & Posting.ID)

        ' The dictionary is checked first, so the date, ID and temporary-posting bookkeeping below
        ' runs only for new IDs.
        If _Dictionary.ContainsKey(Posting.ID) Then
            Call AddEntry(Posting)
            Exit Sub
        End If

        ' This is the latest date before this posting is counted. It is handed to PostingAdded
        ' handlers so they can tell whether the new posting extends the journal's end.
        Dim VormaligerMaxDate As Date? = _maxDate
        ' Captured before RemoveTemporaryItems runs, so the block after the sort still knows
        ' temporaries were present and can add a replacement.
        Dim hasTemporaryPosting As Boolean = containsTemporaryPosting()
        If Not Posting.IsTemporary And
            PostingAddFlags = PostingEnums.PostingAddFlags.NORMAL And
            Me Is _AccountManager.Document.Journal And
            hasTemporaryPosting Then
            Call RemoveTemporaryItems()
        End If

        If _maxDate Is Nothing = False Then
            ' A resort is needed when the new date is earlier than the latest date, or equal to it
            ' for a Debit posting. For example, with the latest date on the 10th of a month, a
            ' Debit on the 10th or any posting on the 5th sets the flag, while a non-Debit on the
            ' 10th or any posting on the 11th does not.
            Dim resortCheck As Boolean? = (Posting.Date = _maxDate)
            resortCheck = If(Posting.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit, resortCheck, False)
            resortCheck = If(Posting.Date < _maxDate.Value, True, resortCheck)

            If resortCheck Then
                _NeedsResort = True
            End If
        End If

        ' Unlike the MinDate and MaxDate getters, these running values also count temporary
        ' postings. The getters recompute both from non-temporary entries on every read.
        If _maxDate Is Nothing OrElse _maxDate Is Nothing OrElse Posting.Date > _maxDate.Value Then
            _maxDate = Posting.Date
        End If
        If _minDate Is Nothing OrElse Posting.Date < _minDate Then
            _minDate = Posting.Date
        End If

        ' Add only ever lowers the earliest reminder date. Removing postings does not raise it
        ' again; ResetMinReminderDate is the recomputation.
        If Posting.ReminderDate Is Nothing = False Then
            If (_minReminderDate Is Nothing _
            OrElse Posting.ReminderDate < _minReminderDate) Then
                _minReminderDate = Posting.ReminderDate
            End If
        End If

        ' _FirstID is taken only from the posting added to an empty list. _LastID always follows
        ' the most recent addition, whatever its date.
        If _ListEntries.Count = 0 Then
            _FirstID = Posting.ID
        End If

        _LastID = Posting.ID

        ' A posting with a duplicate ID is handed to AddEntry above only to log the error, and Add
        ' returns without changing the journal or raising PostingAdded.
        AddEntry(Posting)

        ' _NeedsResort is not cleared here. Sort leaves it set when the flags include XMLREADING
        ' or when the list has fewer than two entries.
        If _NeedsResort Then
            Call reporting.Write("Journal.Add Call Sort(" & PostingAddFlags.ToString & ")")
            Call Sort(PostingAddFlags)
        End If

        ' A fresh temporary posting is added through the document's journal. That nested Add gets
        ' a temporary posting, so this condition is false there and the recursion stops after one
        ' level. The nested call raises its own PostingAdded before this call raises the one
        ' below.
        If Not Posting.IsTemporary And
            PostingAddFlags = PostingEnums.PostingAddFlags.NORMAL And
            Me Is _AccountManager.Document.Journal And
            hasTemporaryPosting Then
            Dim dummytmpPosting As New JournalPosting(_Parent, True)
            _AccountManager.Document.Journal.Add(dummytmpPosting, PostingEnums.PostingAddFlags.NORMAL)
        End If

        Call reporting.Write("Journal.Add Event PostingAdded vorbereiten und werfen")

        Dim e As New JournalPostingAddedEventArgs
        e.Posting = Posting
        e.Journal = Me
        e.MaxDateBeforeAddedPosting = VormaligerMaxDate
        e.PostingAddFlag = PostingAddFlags
        RaiseEvent PostingAdded(Me, e)


    End Sub

    ''' <summary>
    ''' Passing Nothing is ignored. Otherwise the call goes through the key-based overload, so both
    ''' deletion events are raised.
    ''' </summary>
    Public Sub RemoveItem(Item As T)
        If Item Is Nothing Then Exit Sub
        RemoveItem(Item.ID)
    End Sub

    ''' <summary>
    ''' An unknown key does nothing and raises no event. For a known key, handlers of
    ''' BeforeDeletePosting see the posting while it is still in both collections.
    ''' </summary>
    Public Sub RemoveItem(Key$)


        With _Dictionary
            If .ContainsKey(Key) Then
                Dim e As New JournalDeleteEventArgs
                e.Cancel = False
                e.Journal = Me
                e.Posting = _Dictionary(Key)
                RaiseEvent BeforeDeletePosting(Me, e)
                If e.Cancel Then
                    Exit Sub
                End If
                Try
                    .Remove(Key)
                    ' Removal from the list matches the posting object taken from the dictionary.
                    ' The list and the dictionary therefore lose the same entry.
                    _ListEntries.Remove(e.Posting)
                Catch ex As System.Exception
                    Throw ex
                End Try

                RaiseEvent PostingDeleted(Me, e)

            End If
        End With
    End Sub

    ''' <summary>
    ''' Temporary postings are collected first and removed afterwards, because removing entries
    ''' while enumerating the dictionary would invalidate the enumeration. Each removal raises the
    ''' deletion events, so a handler can cancel it and leave that posting in place.
    ''' </summary>
    Friend Sub RemoveTemporaryItems()
        Dim RemoveList As New List(Of T)
        For Each item As T In _Dictionary.Values
            If item.IsTemporary Then
                RemoveList.Add(item)
            End If
        Next

        For Each item As T In RemoveList
            RemoveItem(item.ID)
        Next

    End Sub

    Private _Dictionary As Dictionary(Of String, T)
    Private _ListEntries As List(Of T)
    Private _Parent As Document
    Private _minDate As Date?
    Private _maxDate As Date?
    Private _minReminderDate As Date?
    Private WithEvents _myDataTable As DataTable
    Public ReadOnly Property minReminderDate As Date?
        Get
            Return _minReminderDate
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the earliest reminder date from every entry in the list. Entries without a reminder
    ''' date are skipped, and the result is Nothing if no entry has one.
    ''' </summary>
    Public Sub ResetMinReminderDate()
        _minReminderDate = Nothing

        For Each item In _ListEntries
            If item.ReminderDate Is Nothing = False Then
                If (_minReminderDate Is Nothing _
                OrElse item.ReminderDate < _minReminderDate) Then
                    _minReminderDate = item.ReminderDate
                End If
            End If
        Next


    End Sub


    Private _FirstID As String
    Private _LastID As String
    Private _AccountManager As AccountManager

    Public ReadOnly Property NeedsResort As Boolean
        Get
            Return _NeedsResort
        End Get
    End Property
    ''' <summary>
    ''' Das Datum der ältesten Buchung
    ''' </summary>
    Public ReadOnly Property MinDate As Date?
        Get
            Call GetFirstAndLastDate()
            Return _minDate
        End Get
    End Property

    ''' <summary>
    ''' Das Datum der neusten Buchung
    ''' </summary>
    Public ReadOnly Property MaxDate As Date?
        Get
            Call GetFirstAndLastDate()
            Return _maxDate
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return _ListEntries.Count
        End Get
    End Property


    ''' <summary>
    ''' Returns the internal dictionary itself. Changes made through it bypass the list, the events
    ''' and the date tracking.
    ''' </summary>
    Public ReadOnly Property Dictionary() As Dictionary(Of String, T)
        Get
            Return _Dictionary
        End Get
    End Property

    ''' <summary>
    ''' Uses the dictionary indexer directly, so an unknown ID throws KeyNotFoundException, even on
    ''' an empty journal.
    ''' </summary>
    Public Function GetPostingByID(ByVal ID As String) As T
        Return _Dictionary(ID)
    End Function

    ''' <summary>
    ''' Returns the live internal list in its current order, not a copy.
    ''' </summary>
    Public Function GetAllListEntries() As List(Of T)
        Return _ListEntries
    End Function

    ''' <summary>
    ''' The range starts on the first day of the current month and has no upper bound, so postings
    ''' dated later than today are included too. Sum is added to, not reset, so the caller's
    ''' starting value is kept.
    ''' </summary>
    Public Function GetCurrentMonthsPayments(ByRef Sum As Decimal) As List(Of T)
        Dim MonthFrom As Date = DateSerial(Today.Year, Today.Month, 1)
        Return GetEntriesByBasetypeFromuntil(PostingEnums.PostingBaseTypeEnum.Payment, MonthFrom, Nothing, Sum)
    End Function

    ''' <summary>
    ''' Subtracting today's day number gives the last day of the previous month; for example, on the
    ''' 15th it goes back 15 days. The range then runs from the first to the last day of that month.
    ''' </summary>
    Public Function GetLastMonthsPayments(ByRef Sum As Decimal) As List(Of T)
        Dim MonthAgo As Date = DateAdd(DateInterval.Day, -Today.Day, Today)
        Dim MonthFromOld As Date = DateSerial(MonthAgo.Year, MonthAgo.Month, 1)
        Return GetEntriesByBasetypeFromuntil(PostingEnums.PostingBaseTypeEnum.Payment, MonthFromOld, MonthAgo, Sum)
    End Function

    ''' <summary>
    ''' Returns matching entries in list order and adds their amounts to Sum. Until is checked only
    ''' when From is set, so a missing From returns every entry of the base type whatever Until is.
    ''' </summary>
    Public Function GetEntriesByBasetypeFromuntil(ByVal BaseType As PostingEnums.PostingBaseTypeEnum,
                                                  ByVal From As Date?,
                                                  ByVal Until As Date?,
                                                  ByRef Sum As Decimal) As List(Of T)
        Dim columns As New List(Of T)
        For Each entry As T In _ListEntries
            If From Is Nothing = False Then
                If entry.Date >= From Then
                    If Until Is Nothing = False Then
                        If entry.Date <= Until Then
                            If entry.PostingBaseType = BaseType Then
                                Sum += entry.Amount
                                columns.Add(entry)
                            End If
                        End If
                    Else
                        If entry.PostingBaseType = BaseType Then
                            Sum += entry.Amount
                            columns.Add(entry)
                        End If
                    End If
                End If
            Else
                If entry.PostingBaseType = BaseType Then
                    Sum += entry.Amount
                    columns.Add(entry)
                End If
            End If
        Next
        Return columns

    End Function

    ''' <summary>
    ''' Walks every posting's reference groups and lets each group resolve its references against
    ''' the given document.
    ''' </summary>
    Friend Sub ResolveReferences(ByVal Fa367 As Document)
        For Each Posting As T In _ListEntries
            Dim Group As List(Of ReferenceGroup) = Posting.GetReferenceCluster.GetReferenceGroups()
            For Each Reference In Group
                Reference.ResolveReferences(Fa367)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns Nothing only when the journal is empty. A missing ID in a non-empty journal throws
    ''' from the dictionary indexer.
    ''' </summary>
    Public Function GetEntry(ByVal ID As String) As T

        If _Dictionary.Count = 0 Then
            Return Nothing
        End If

        Return _Dictionary(ID)
    End Function

    Private Function FindAny(obj As T) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' FindAny matches every entry, so FindLast returns the final element of the list, which is the
    ''' latest posting only after a sort.
    ''' </summary>
    Public Function GetLastEntry() As T

        If _ListEntries.Count = 0 Then
            Return Nothing
        End If

        Dim objp As New Predicate(Of T)(AddressOf FindAny)
        Return _ListEntries.FindLast(objp)


    End Function
    Public Function GetFirstEntry() As T

        Dim NothingObj As T = Nothing
        If _ListEntries.Count = 0 Then
            Return NothingObj
        End If
        Return _ListEntries(0)

    End Function

    ''' <summary>
    ''' The dictionary insert must succeed before the list insert is tried. A duplicate ID or
    ''' Nothing therefore never reaches the list, and the two collections stay in step.
    ''' </summary>
    Private Sub AddEntry(ByVal pos As T)
        Try
            If pos Is Nothing = False Then
                Call reporting.Write("Journal.AddEntry: _Dictionary.add(" & pos.ID & ")")
                _Dictionary.Add(pos.ID, pos)
            Else
                Call reporting.ErrorMessage("Fehler beim Hinzufügen einer Buchung ins Journal (bei _Dictionary) pos.id=leer", New Exception("Fehler beim Hinzufügen einer Buchung ins Journal (bei _Dictionary) pos=Nothing"))
            End If
        Catch ex As Exception
            ' A failed insert is logged together with a dump of every existing key, posting type
            ' and original date. An error while building that dump is logged separately, and the
            ' main error is still reported.
            If pos Is Nothing = False Then
                Dim exceptionstring As String = ""
                Try
                    exceptionstring &= "pos: " & pos.PostingType.ToString & ", " & pos.DateOriginal.ToString & vbCrLf
                    exceptionstring &= "dictionary.count = " & _Dictionary.Keys.Count.ToString & vbCrLf
                    exceptionstring &= "Journal Type = " & GetType(T).Name & vbCrLf
                    exceptionstring &= "entries:" & GetType(T).Name & vbCrLf
                    For Each item In _Dictionary.Keys
                        exceptionstring &= item & ": " & _Dictionary(item).PostingType.ToString & ", " & _Dictionary(item).DateOriginal.ToString & vbCrLf
                    Next

                Catch e2 As Exception
                    Call reporting.ErrorMessage("Fehler beim Erstellen von Debugging-Code beim Hinzufügen einer Buchung ins Journal (bei _Dictionary) pos.id=" & pos.ID & vbCrLf & "existing entries: " & exceptionstring, e2)
                End Try
                Call reporting.ErrorMessage("Fehler beim Hinzufügen einer Buchung ins Journal (bei _Dictionary) pos.id=" & pos.ID & vbCrLf & "existing entries: " & exceptionstring, ex)
            Else
                Call reporting.ErrorMessage("Fehler beim Hinzufügen einer Buchung ins Journal (bei _Dictionary) pos=Nothing" & pos.ID, ex)
            End If
            Exit Sub
        End Try

        Try
            Call reporting.Write("Journal.AddEntry: _ListEntries.add(" & pos.ID & ")")
            _ListEntries.Add(pos)
        Catch ex As Exception
            Call reporting.ErrorMessage("Fehler bei Hinzufügen einer Buchung ins Journal (bei _ListEntries)", ex)
        End Try
    End Sub

    Private _NeedsResort As Boolean
    ''' <summary>
    ''' Sortiert die Liste neu, sofern die Flags das Sortieren nicht ausschließen.
    ''' </summary>
    ''' <param name="FLAGS">Optionaler Parameter, der angibt, ob die Sortierung 
    ''' nur bei Routineeinlesen erfolgt. D.h. sie wird dann nur ausgeführt, wenn
    ''' hier nicht "XMLREADING" eingestellt ist.</param>
    ''' <remarks>Nach Sort wird die Eigenschaft NeedsResort auf False gesetzt</remarks>
    Public Sub Sort(Optional ByVal FLAGS As PostingEnums.PostingAddFlags = PostingEnums.PostingAddFlags.NORMAL)

        Call reporting.Write("Journal.Sort(" & FLAGS.ToString & ")")

        ' XMLREADING is tested as a bit, so any flag combination containing it skips sorting and
        ' leaves NeedsResort set.
        If (FLAGS And PostingEnums.PostingAddFlags.XMLREADING) = PostingEnums.PostingAddFlags.XMLREADING Then
            Call reporting.Write("Journal.Sort: Nichts tun und raus wegen Flags.")
            Exit Sub
        End If

        Call reporting.Write("Journal.Sort: Dim Comp as new SortPostingByDate")
        Dim Comp As New SortPostingsByDate
        Call reporting.Write("Journal.Sort: _ListEntries.Sort(Comp)")
        ' With zero or one entry nothing is sorted, no Resorted event is raised, and NeedsResort
        ' keeps its value.
        If _ListEntries.Count > 1 Then
            Try
                ' An exception thrown during the sort is caught and discarded. The entry log and
                ' the clearing of NeedsResort below still run.
                _ListEntries.Sort(Comp) ' Liste in jedem Fall sortieren
            Catch ex As Exception
            End Try
            For Each buch As T In _ListEntries ' Nur wenns was zu sortieren gibt
                Call reporting.Write(Format(buch.Date, "dd.MM.yyyy") & vbTab & buch.ID & vbTab & System.Enum.GetName(GetType(PostingEnums.PostingTypeEnum), buch.PostingType))
            Next
            _NeedsResort = False

            Call reporting.Write("Journal.Sort: If Comp.HasBeenSorted ...")
            ' The comparer's HasBeenSorted flag decides whether listeners are told to rebuild from
            ' the reordered list.
            If Comp.HasBeenSorted Then
                Call reporting.Write("Journal.Sort: Event Resorted vorbereiten")
                Dim e As New JournalResortEventArgs
                e.Journal = Me
                e.ListEntries = _ListEntries
                RaiseEvent Resorted(Me, e)
            Else
                Call reporting.Write("Nichts sortiert.")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Carries the flags and the latest date from before the addition, as captured at the start of
    ''' Add.
    ''' </summary>
    Public Class JournalPostingAddedEventArgs
        Inherits JournalPostingEventArgs
        Public MaxDateBeforeAddedPosting As Date?
        Public PostingAddFlag As PostingEnums.PostingAddFlags
    End Class
    Public Class JournalPostingEventArgs
        Inherits JournalEventArgs
        Public Posting As T
    End Class
    Public Class JournalEventArgs
        Inherits EventArgs
        Public Journal As Journal(Of T)
    End Class

    Public Class JournalResortEventArgs
        Inherits JournalEventArgs
        Public ListEntries As List(Of T)
    End Class
    ''' <summary>
    ''' Wenn es geänderte Buchungen gibt und 
    ''' neu sortiert wurde. Damit hat er Aufrufer
    ''' die Möglichkeit, entsprechend zu reagieren
    ''' (Bildschirm löschen und neu aufbauen)
    ''' </summary>
    Friend Event Resorted(sender As Journal(Of T), e As JournalResortEventArgs)


    ''' <summary>
    ''' Only non-temporary entries count. With no such entries, both dates end as Nothing.
    ''' </summary>
    Private Sub GetFirstAndLastDate()

        _minDate = Nothing
        _maxDate = Nothing
        Dim ListEntries As List(Of T) = GetAllListEntries()
        For Each entry As T In ListEntries
            If entry.IsTemporary = False Then
                If _maxDate Is Nothing OrElse entry.Date > _maxDate Then
                    _maxDate = entry.Date
                End If
            End If
            If entry.IsTemporary = False Then
                If _minDate Is Nothing OrElse entry.Date < _minDate Then
                    _minDate = entry.Date
                End If
            End If
        Next

    End Sub


    ''' <summary>
    ''' Logik für die Ermittlung, ob eine temporäre Buchung erstellt werden soll.
    ''' 1. Wenn keine Buchung vorhanden ist, dann gibt es auch keine temp Buchung (ist schon ok).
    ''' 2. Wenn es nur temp Buchungen gibt, dann gibts auch keine, die es temporär zu erweitern gibt.
    ''' 3. Wenn das letzte Buchungsdatum heute oder in der "Zukunft" liegt,
    ''' dann gibt es keine temp. Buchung, die erstellt werden kann.
    ''' Sonst fehlt die temporäre Buchung, wenn keine vorhanden ist.
    ''' </summary>
    Public Function TemporaryPostingMissing() As Boolean
        GetFirstAndLastDate()
        If _maxDate Is Nothing Then Return False ' Punkt 1.
        If _maxDate >= Today Then Return False ' Punkt 3.
        Return Not containsTemporaryPosting()
    End Function

    Public Function containsTemporaryPosting() As Boolean
        For Each item In _ListEntries
            If item.IsTemporary Then Return True
        Next
        Return False

    End Function

    ''' <summary>
    ''' Returns the first temporary posting in list order, or Nothing if there is none.
    ''' </summary>
    Public Function GetTemporaryPosting() As T
        For Each item In _ListEntries
            If item.IsTemporary Then Return item
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Erweiterte Klasse von Icomparer zum benuzerdefinierten Sortieren von Buchungsrecords - wird an TList.Sort übergeben
    ''' </summary>
    ''' <remarks>Sortierung: Datum, IsTemporary, BaseType</remarks>
    Public Class SortPostingsByDate
        Implements System.Collections.Generic.IComparer(Of T)

        ''' <summary>
        ''' Set whenever Compare or CompareBaseTypes returns 1, and never reset by this class. Sort
        ''' therefore creates a new comparer for each sort.
        ''' </summary>
        Public HasBeenSorted As Boolean = False
        ''' <summary>
        ''' Orders base types by their enum values, ascending.
        ''' </summary>
        Public Function CompareBaseTypes(ByVal x As PostingEnums.PostingBaseTypeEnum, ByVal y As PostingEnums.PostingBaseTypeEnum) As Integer
            If x < y Then
                Return -1
            ElseIf x = y Then
                Return 0
            Else
                HasBeenSorted = True
                Return 1
            End If
        End Function

        ''' <summary>
        ''' Orders by date, then non-temporary before temporary, then ascending base type. Among
        ''' equal base types, texts whose first five characters are "haupt" in any letter case come
        ''' first, ordered ordinally among themselves. For example, "Hauptmiete" sorts before
        ''' "Nebenkosten", and two texts without that prefix compare equal.
        ''' </summary>
        Public Function Compare(x As T, y As T) As Integer Implements System.Collections.Generic.IComparer(Of T).Compare
            If x.Date < y.Date Then Return -1
            If x.Date = y.Date Then ' bei gleichem Datum:
                If x.IsTemporary AndAlso y.IsTemporary = False Then
                    HasBeenSorted = True
                    Return 1
                End If
                If y.IsTemporary AndAlso x.IsTemporary = False Then
                    Return -1
                End If

                If x.PostingBaseType < y.PostingBaseType Then
                    Return -1
                Else
                    If x.PostingBaseType = y.PostingBaseType Then
                        ' A Nothing text never counts as starting with "haupt", because of the
                        ' IsNot Nothing check before Left.
                        If x.Text IsNot Nothing AndAlso Left(x.Text.ToLower, 5) = "haupt" Then
                            If x.Text = y.Text Then
                                Return 0
                            ElseIf y.Text IsNot Nothing AndAlso Left(y.Text.ToLower, 5) = "haupt" AndAlso String.CompareOrdinal(x.Text, y.Text) > 0 Then
                                HasBeenSorted = True
                                Return 1
                            Else
                                Return -1
                            End If
                        ElseIf y.Text IsNot Nothing AndAlso Left(y.Text.ToLower, 5) = "haupt" Then
                            If x.Text = y.Text Then
                                Return 0
                            Else
                                HasBeenSorted = True
                                Return 1
                            End If
                        Else
                            Return 0
                        End If
                    Else
                        HasBeenSorted = True
                        Return 1
                    End If
                End If
            Else
                HasBeenSorted = True
                Return 1 ' wenn datum x nach datum y liegt
            End If
        End Function

    End Class
End Class
End Namespace
