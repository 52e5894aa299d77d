' Keeps, for one posting, the groups of account references it settles against, and turns them into
' a list of target accounts. ReferenceCluster owns a list of ReferenceGroup objects. Each group
' names an account group and either holds no references, meaning the whole group, or holds
' individual Reference entries keyed by AccountKey. ResolveReferences walks these groups through
' the AccountManager, while the display, removal and clone methods maintain the list.
' ReferenceGroup and Reference write themselves as XML elements, and RegularPosting adds a
' repetition schedule to a posting, with its own cloning, conversion from a journal posting and
' XML attributes.
Option Explicit On
Imports System.Runtime.InteropServices.ComTypes
Imports GARDALOR.FA367.Toolbox
Imports System.Xml

Namespace FA367.DocServer

    ''' <summary>
    ''' Enthält Referenzen zu Buchungen der Posting-Klasse.
    ''' </summary>
    Public Class ReferenceCluster


        ''' <summary>
        ''' Fallback label, returned when the cluster has no groups or when the group's name string
        ''' is empty.
        ''' </summary>
        Const csVerrechnungNach367 As String = "nach § 367"

        ''' <summary>
        ''' Ordered list of groups. Several groups with the same enum value can coexist, because the
        ''' AccountManager overload of AddReferenceGroup adds without checking.
        ''' </summary>
        Private _ReferenceGroups As List(Of ReferenceGroup)
        ''' <summary>
        ''' Owning posting. Its type decides which default group ResolveReferences adds, and its
        ''' base type decides whether payment accounts are appended.
        ''' </summary>
        Private _Posting As Posting

        ''' <summary>
        ''' Holds the key that FindKey compares against, so it must be set immediately before each
        ''' qTargetAccounts.Find call.
        ''' </summary>
        Private _temporarySearchKey As AccountKey
        Private Test As ArrayList()

        ''' <summary>
        ''' Set to True by RemovePostReferenceTo when it removes at least one reference; nothing in
        ''' this class resets it.
        ''' </summary>
        Public Property ReferencesDirty As Boolean = False

        ''' <summary>
        ''' Starts with an empty group list, so ReferenceGroupDisplay and ResolveReferences see no
        ''' groups until one is added.
        ''' </summary>
        Friend Sub New(Posting As Posting)
            _Posting = Posting
            _ReferenceGroups = New List(Of ReferenceGroup)
        End Sub

#Region "Bereinigung (nur HA367-Referenzen) "

        ''' <summary>
        ''' Entfernt alle Referenzen auf einen Debitor.
        ''' </summary>
        ''' <param name="DebitPost">Die Forderung/den Debitor der zu entfernenden Referenzen.</param>
        ''' <returns>Anzahl der entfernten Referenzen.</returns>
        Public Function RemovePostReferenceTo(DebitPost As JournalPosting) As Integer
            Dim Count = 0
            If Me Is Nothing Then Return 0
            ' Only groups with a concrete account group (neither All nor zero) in Several mode are
            ' searched, because an All-mode group holds no individual references to remove.
            For Each rg As ReferenceGroup In GetReferenceGroups()
                If rg.Group <> AccountGroup.AccountGroupEnum.All AndAlso rg.Group <> 0 Then
                    If rg.Mode = ReferenceGroup.ReferenceMode.Several Then
                        ' Matches the key's account ID against the journal posting's ID. ToList
                        ' copies the matches first, so removing from rg.References does not
                        ' disturb this enumeration. Example: a group holding keys with IDs A, B
                        ' and A, with DebitPost.ID A, loses two entries and adds 2 to the count.
                        Dim referenz = rg.References.Where(Function(c) c.AccountKey.AccountID = DebitPost.ID).ToList
                        If referenz IsNot Nothing Then
                            For Each x In referenz
                                ' RemoveReference drops the first reference with an equal key, so
                                ' each pass removes one entry.
                                rg.RemoveReference(x.AccountKey)
                                Count += 1
                                ReferencesDirty = True
                            Next
                        End If
                    End If
                End If
            Next
            ' The total spans all groups. Zero means nothing changed, and ReferencesDirty keeps
            ' its previous value.
            Return Count
        End Function

#End Region

        Public Sub AddReferenceGroup(rfg As ReferenceGroup)
            reporting.Write("ReferenceCluster.AddReferenceGroup(" & rfg.Group.ToString & ")")
            ' Skips a group object the list already contains, so adding the same instance twice
            ' keeps one entry.
            If Not _ReferenceGroups.Contains(rfg) Then _ReferenceGroups.Add(rfg)
        End Sub
        ''' <summary>
        ''' Turns a whole account group into individual references: one resolved, zero-amount
        ''' reference per account, dated with the account's date, in the order GetAccountsByDate
        ''' returns them. Because the group then has references, its Mode is Several unless its enum
        ''' is General or All.
        ''' </summary>
        Public Sub AddExpandedReferenceGroup(AccountManager As AccountManager, AccountGroup As AccountGroup)
            reporting.Write("ReferenceCluster.AddExpandedReferenceGroup()")
            Dim rfg As New ReferenceGroup(AccountManager, AccountGroup.Group)
            For Each acc As Account In AccountGroup.GetAccountsByDate
                rfg.AddReference(acc.Key, acc.Date, 0)
            Next
            Me.AddReferenceGroup(rfg)
        End Sub


        ''' <summary>
        ''' Unlike the other overload, appends without a Contains check and returns the new empty
        ''' group, which reports Mode All until references are added.
        ''' </summary>
        Public Function AddReferenceGroup(AccountManager As AccountManager, group As AccountGroup.AccountGroupEnum) As ReferenceGroup
            Dim rfg As New ReferenceGroup(AccountManager, group)

            _ReferenceGroups.Add(rfg)
            Return rfg
        End Function
#Region "Gruppen-Info"

        ''' <summary>
        ''' Builds the label for the posting's references: the common group name, followed by the
        ''' total reference count in parentheses when no group is in All mode and at least one
        ''' reference exists.
        ''' </summary>
        Public Function ReferenceGroupDisplay() As String

            If _ReferenceGroups.Count = 0 Then Return csVerrechnungNach367
            ' Starts at the enum's zero value, so the first group is accepted only if that value
            ' equals General or the group's own value.
            Dim accgrp As AccountGroup.AccountGroupEnum
            Dim AnzahlReferenzen = 0
            Dim hasManyGroupModusOrNormal = False
            For Each rg As ReferenceGroup In _ReferenceGroups
                ' Each group is accepted while the running value is General or equals this group's
                ' value, and then takes this group's value. Any group of a different kind ends the
                ' method with "diverse". Example: two Several groups of the same kind with 2 and 3
                ' references leave accgrp at that kind with a count of 5.
                If accgrp = AccountGroup.AccountGroupEnum.General Or accgrp = rg.Group Then
                    accgrp = rg.Group
                    ' A single All-mode group is enough to suppress the count in the label.
                    If rg.Mode = ReferenceGroup.ReferenceMode.All Then hasManyGroupModusOrNormal = True

                    AnzahlReferenzen += rg.References.Count
                Else
                    Return "diverse"
                End If
            Next
            If Not hasManyGroupModusOrNormal And AnzahlReferenzen > 0 Then
                ' Continuing the example, this yields the group's name followed by " (5)"; LTrim
                ' turns the integer into its text without leading spaces.
                Return GroupNameDefaultGeneral(AccountGroup.GetAccountGroupString(accgrp)) & " (" & LTrim(AnzahlReferenzen) & ")"
            Else
                Return GroupNameDefaultGeneral(AccountGroup.GetAccountGroupString(accgrp))
            End If
        End Function

        ''' <summary>
        ''' Maps an empty group name to the § 367 fallback label.
        ''' </summary>
        Private Function GroupNameDefaultGeneral(text As String) As String
            If text = "" Then
                Return csVerrechnungNach367
            Else
                Return text
            End If
        End Function

#End Region

        ''' <summary>
        ''' Returns the live list, so callers that add or remove items change this cluster directly.
        ''' </summary>
        Public Function GetReferenceGroups() As List(Of ReferenceGroup)
            Return _ReferenceGroups
        End Function

        ''' <summary>
        ''' Returns the first group with the given enum value, or Nothing if none matches.
        ''' </summary>
        Public Function GetReferenceGroup(group As AccountGroup.AccountGroupEnum) As ReferenceGroup
            For Each rg As ReferenceGroup In _ReferenceGroups
                If rg.Group = group Then
                    Return rg
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Clears all groups but leaves ReferencesDirty as it is.
        ''' </summary>
        Public Sub RemoveAllReferences()
            _ReferenceGroups.Clear()
        End Sub

        Public Sub RemoveReferenceGroup(refg As ReferenceGroup)
            If _ReferenceGroups.Contains(refg) Then
                _ReferenceGroups.Remove(refg)
            End If
        End Sub

        ''' <summary>
        ''' Also removes the key from every General group, whatever group was asked for. Only the
        ''' references inside each group change, never the group list, so this For Each stays valid.
        ''' </summary>
        Public Sub RemoveReference(group As AccountGroup.AccountGroupEnum, AccountKey As AccountKey)
            For Each rg As ReferenceGroup In _ReferenceGroups
                If rg.Group = group Or rg.Group = AccountGroup.AccountGroupEnum.General Then
                    rg.RemoveReference(AccountKey)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Liefert dre Referenzierten Konten zurück.
        ''' </summary>
        Friend Function ResolveReferences(AccountManager As AccountManager, Optional IgnoreMissingReferences As Boolean = False) As List(Of Account)
            ' Collects the target accounts in three ways. All-mode groups are expanded through the
            ' AccountManager. Resolved Several-mode references are looked up one by one without
            ' duplicates. Payment postings also receive the accounts added by
            ' ExtendAccountGroups367Into.
            Dim loglevel = GlobalConfig.LogLevelEnum.Debug
            LogTools.LogMessage("ResolveReferences: PostingType=" & _Posting.PostingType.ToString & ", PostingBaseType=" & _Posting.PostingBaseType.ToString & ", ID=" & _Posting.ID & ", Gruppen=" & _ReferenceGroups.Count, "", GlobalConfig.LogLevelEnum.Debug, loglevel)
            Dim qTargetAccounts As New List(Of Account)
            ' With no groups, three manual posting types get a default group that stays in the
            ' cluster afterwards. That group has no references, so its Mode is All and the loop
            ' below expands the whole account group. Other posting types keep an empty list and
            ' receive only the payment extension, if any.
            If _ReferenceGroups.Count = 0 Then
                Select Case _Posting.PostingType
                    Case PostingEnums.PostingTypeEnum.Zinsänderung
                        _ReferenceGroups.Add(New ReferenceGroup(AccountManager, AccountGroup.AccountGroupEnum.MainDebit))
                    Case PostingEnums.PostingTypeEnum.ZinsenHFManuell
                        _ReferenceGroups.Add(New ReferenceGroup(AccountManager, AccountGroup.AccountGroupEnum.MainDebitInterest))
                    Case PostingEnums.PostingTypeEnum.ZinsenKostenManuell
                        _ReferenceGroups.Add(New ReferenceGroup(AccountManager, AccountGroup.AccountGroupEnum.CostInterest))
                End Select
            End If

            For i As Integer = 0 To _ReferenceGroups.Count - 1
                Dim rg As ReferenceGroup = _ReferenceGroups(i)
                Select Case rg.Mode
                    Case ReferenceGroup.ReferenceMode.All
                        ' QTA: Alle Sätz bei Gesamtkonto
                        AccountManager.ExtendAccountGroupInto(qTargetAccounts, rg.Group)
                    Case ReferenceGroup.ReferenceMode.Several
                        ' zuerst Auflösen
                        For Each Ref As ReferenceGroup.Reference In rg.References
                            ' References not marked resolved are skipped silently; only resolved
                            ' ones reach an account lookup.
                            If Ref.Resolved Then
                                ' FindKey reads this field, so the key is stored first; Find then
                                ' skips accounts already collected.
                                _temporarySearchKey = Ref.AccountKey
                                If qTargetAccounts.Find(AddressOf FindKey) Is Nothing Then
                                    Dim acc As Account = AccountManager.GetAccountByKey(Ref.AccountKey)
                                    ' A missing account is logged as a warning and marked
                                    ' unresolved, so later calls skip it. Unless
                                    ' IgnoreMissingReferences is set, the method then aborts with
                                    ' an exception, and the accounts collected so far are not
                                    ' returned.
                                    If acc Is Nothing Then
                                        LogTools.LogMessage("ResolveReferences: Konto nicht gefunden! AccountID=" & Ref.AccountKey.AccountID & _
                                                            ", Gruppe=" & Ref.AccountKey.Group.ToString & _
                                                            ", PostingType=" & _Posting.PostingType.ToString & _
                                                            ", PostingID=" & _Posting.ID & _
                                                            ", Datum=" & Format(_Posting.Date, "yyyy-MM-dd") & _
                                                            ", Betrag=" & _Posting.Amount.ToString("0.00") & _
                                                            ", AnzahlGruppen=" & AccountManager.GetAccountGroups.Count, "", GlobalConfig.LogLevelEnum.Warnings, loglevel)
                                        Ref.Resolved = False
                                        If Not IgnoreMissingReferences Then
                                            Throw New ApplicationException("Interner Fehler in ReferenceCluster.ResolveReferences: " & _
                                                            "Konto nicht gefunden: " & Ref.AccountKey.AccountID)
                                        End If
                                    ElseIf Ref.Resolved Then
                                        qTargetAccounts.Add(acc)
                                    End If
                                End If
                            End If
                        Next
                End Select
            Next
            ' Runs after all groups, so for payments the extra accounts follow those that come
            ' from the references.
            If _Posting.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Payment Then
                AccountManager.ExtendAccountGroups367Into(qTargetAccounts)
            End If
            Return qTargetAccounts
        End Function

        ''' <summary>
        ''' Predicate for List.Find; compares each account's key with Equals against the key stored
        ''' in _temporarySearchKey.
        ''' </summary>
        Private Function FindKey(obj As Account) As Boolean
            Return obj.Key.Equals(_temporarySearchKey)
        End Function

        ''' <summary>
        ''' Copies the group list by cloning each group. The copy belongs to the given posting or,
        ''' when none is given, to this cluster's posting. ReferencesDirty is not carried over, so
        ''' it starts False.
        ''' </summary>
        Public Function Clone(Optional Posting As Posting = Nothing) As ReferenceCluster
            Dim p = _Posting
            If Posting IsNot Nothing Then p = Posting
            Dim CloneCluster As New ReferenceCluster(p)
            For Each refg In GetReferenceGroups()
                Dim CloneRefGroup = refg.Clone
                CloneCluster.AddReferenceGroup(CloneRefGroup)
            Next
            Return CloneCluster
        End Function

    End Class

    ''' <summary>
    ''' Describes one account group that a posting refers to, either as a whole (no references) or
    ''' as a list of individual account references; the AccountManager is kept for cloning.
    ''' </summary>
    Public Class ReferenceGroup
        Implements EVVONEX.DocServer.Interfaces.ISerializable

        Private _group As AccountGroup.AccountGroupEnum
        Private _references As List(Of Reference)
        Private _AccountManager As AccountManager
        Private _ID As String

        ''' <summary>
        ''' Orders references by date, ascending. HasBeenSorted becomes True once any comparison
        ''' finds x later than y.
        ''' </summary>
        Private Class SortAccountsByDate
            Implements IComparer(Of Reference)
            Public HasBeenSorted As Boolean = False

            Public Function Compare(x As Reference, y As Reference) As Integer Implements IComparer(Of Reference).Compare
                If x.Date < y.Date Then Return -1
                If x.Date = y.Date Then Return 0
                HasBeenSorted = True
                Return 1
            End Function
        End Class

        Public Enum ReferenceMode
            All
            Several
        End Enum

        Public Sub New(AccountManager As AccountManager)
            _AccountManager = AccountManager
            _references = New List(Of Reference)
        End Sub

        Public Sub New(AccountManager As AccountManager, group As AccountGroup.AccountGroupEnum)
            Me.New(AccountManager)
            _group = group
        End Sub

        Public Property Group() As AccountGroup.AccountGroupEnum
            Get
                Return _group
            End Get
            Set(ByVal value As AccountGroup.AccountGroupEnum)
                _group = value
            End Set
        End Property

        Public ReadOnly Property ID As String
            Get
                Return _ID
            End Get
        End Property

        Public ReadOnly Property References() As List(Of Reference)
            Get
                Return _references
            End Get
        End Property

        ''' <summary>
        ''' Derived, not stored: an empty group, or one whose enum is General or All, counts as the
        ''' whole group; only a non-empty group of a specific kind is Several. Example: a MainDebit
        ''' group with one reference is Several, and becomes All once that reference is removed.
        ''' </summary>
        Public ReadOnly Property Mode() As ReferenceMode
            Get
                If _references.Count = 0 Or _group = AccountGroup.AccountGroupEnum.General Or _group = AccountGroup.AccountGroupEnum.All Then
                    Return ReferenceMode.All
                Else
                    Return ReferenceMode.Several
                End If
            End Get
        End Property

        ''' <summary>
        ''' ID is set only through this Friend method and is written as the XML ID attribute.
        ''' </summary>
        Friend Sub SetID(value As String)
            _ID = value
        End Sub

        ''' <summary>
        ''' Adds a reference that is marked resolved at once, dated with the given posting date.
        ''' </summary>
        Public Function AddReference(AccountKey As AccountKey, BasePostingDate As Date, Optional Amount As Decimal = 0) As Reference
            reporting.Write("ReferenceGroup.AddReference(AccountKey, BasePostingDate [, Amount] " & AccountKey.AccountID & "...)")
            Dim ref As New Reference(BasePostingDate, AccountKey, Amount)
            ref.Resolved = True
            _references.Add(ref)
            Return ref
        End Function

        ''' <summary>
        ''' Creates a reference that has no date and has Resolved set to False, and returns it to
        ''' the caller.
        ''' </summary>
        Public Function AddUnresolvedReference(AccountKey As AccountKey, Optional Amount As Decimal = 0) As Reference
            Return New Reference(AccountKey, Amount)
        End Function

        ''' <summary>
        ''' Tries to resolve each pending reference by fetching the journal entry with the key's
        ''' account ID and copying its date. A failed lookup is reported and rethrown as an
        ''' ArgumentException, which the outer handler then discards, so the loop continues and that
        ''' reference stays unresolved.
        ''' </summary>
        Public Sub ResolveReferences(FA367 As Document)
            For Each ru As ReferenceGroup.Reference In _references
                If Not ru.Resolved Then
                    Try
                        Try
                            Dim BuchungsSatz = FA367.Journal.GetEntry(ru.AccountKey.AccountID)
                            ru.Resolve(BuchungsSatz)
                        Catch ex As Exception
                            reporting.ErrorMessage("Interner Fehler in ReferenceGroup.AddReference beim Suchen der Buchung (Forderung) mit der ID " & ru.AccountKey.AccountID & " im Journal!", ex)
                            Throw New ArgumentException("Interner Fehler in ReferenceGroup.AddReference beim Suchen der Buchung (Forderung) mit der ID " & ru.AccountKey.AccountID & " im Journal!", ex)
                        End Try
                    Catch ex As Exception
                    End Try
                End If
            Next
        End Sub

        ''' <summary>
        ''' Looks up the journal entry first. If GetEntry throws, the exception is discarded and the
        ''' entry stays Nothing, which leads to the unresolved path. When an entry is found, the
        ''' reference takes that entry's date and is marked resolved.
        ''' </summary>
        Public Sub AddReference(FA367 As Document, AccountKey As AccountKey, Optional Amount As Decimal = 0)
            reporting.Write("ReferenceGroup.AddReference(Document, AccountKey, [, Amount]" & AccountKey.AccountID & "...)")
            Dim BuchungsSatz As Posting = Nothing
            Dim resolved = False
            Try
                BuchungsSatz = FA367.Journal.GetEntry(AccountKey.AccountID)
                resolved = True
            Catch ex As Exception
            End Try
            If BuchungsSatz Is Nothing Then
                AddUnresolvedReference(AccountKey, Amount)
            Else
                ' AddReference already sets Resolved to True; assigning resolved here keeps that
                ' value, because a non-Nothing entry means the lookup succeeded.
                AddReference(AccountKey, BuchungsSatz.Date, Amount).Resolved = resolved
            End If
        End Sub

        ''' <summary>
        ''' Linear search by key equality; returns the first match, or Nothing.
        ''' </summary>
        Public Function GetReference(AccountKey As AccountKey) As Reference
            For Each ru As ReferenceGroup.Reference In _references
                If ru.AccountKey = AccountKey Then
                    Return ru
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Removes only the first matching reference and returns at once, so the For Each never
        ''' continues over a list that has just changed.
        ''' </summary>
        Public Sub RemoveReference(AccountKey As AccountKey)
            For Each ru As ReferenceGroup.Reference In _references
                If ru.AccountKey = AccountKey Then
                    _references.Remove(ru)
                    Return
                End If
            Next
        End Sub

        Public Function getXmlElementName() As String Implements EVVONEX.DocServer.Interfaces.ISerializable.getXmlElementName
            Return "ReferenzGruppe"
        End Function
        ''' <summary>
        ''' Writes the group as one element with ID, group name and mode attributes, followed by one
        ''' child element per reference.
        ''' </summary>
        Public Overridable Sub XmlWriteElement(xmlTextWriter As XmlTextWriter) Implements EVVONEX.DocServer.Interfaces.ISerializable.XmlWriteElement
            With xmlTextWriter
                .WriteStartElement(getXmlElementName)
                .WriteAttributeString("ID", ID)
                .WriteAttributeString("Bezug", AccountGroup.GetAccountGroupString(Me.Group))
                ' Modus depends only on whether the list is empty, not on the Mode property, so a
                ' General group with references is written as "Einzelne".
                .WriteAttributeString("Modus", IIf(_references.Count = 0, "Alle", "Einzelne"))
                For Each ru As ReferenceGroup.Reference In _references
                    ru.XmlWriteElement(xmlTextWriter)
                Next
                .WriteEndElement()
            End With
        End Sub

        ''' <summary>
        ''' Copies the group enum and re-adds each reference through the document's journal. Each
        ''' copy therefore takes its date from the journal entry, amounts are reset to 0, and the ID
        ''' is not copied.
        ''' </summary>
        Public Function Clone() As ReferenceGroup
            Dim NewRefGroup = New ReferenceGroup(_AccountManager, _group)
            For Each ru As ReferenceGroup.Reference In _references
                NewRefGroup.AddReference(_AccountManager.Document, ru.AccountKey, 0)
            Next
            Return NewRefGroup
        End Function

        ''' <summary>
        ''' One referenced account, identified by its AccountKey, with an amount and a date;
        ''' Resolved tells whether the date comes from an existing posting.
        ''' </summary>
        Public Class Reference
            Implements EVVONEX.DocServer.Interfaces.ISerializable

            Private _Amount As Decimal
            Private _AccountKey As AccountKey
            Private _Date As Date

            ''' <summary>
            ''' Becomes True once the date is known from an existing posting. It is set by
            ''' AddReference and Resolve, and cleared by the cluster when the account cannot be
            ''' found.
            ''' </summary>
            Public Property Resolved As Boolean = False

            Public Function getXmlElementName() As String Implements EVVONEX.DocServer.Interfaces.ISerializable.getXmlElementName
                Return "Referenz"
            End Function

            ''' <summary>
            ''' The date-based constructors leave Resolved False; AddReference sets it afterwards.
            ''' </summary>
            Public Sub New(PostingDate As Date)
                _Date = PostingDate
            End Sub

            Public Sub New(PostingDate As Date, AccountKey As AccountKey)
                Me.New(PostingDate)
                _AccountKey = AccountKey
            End Sub

            Public Sub New(PostingDate As Date, AccountKey As AccountKey, Amount As Decimal)
                Me.New(PostingDate, AccountKey)
                _Amount = Amount
            End Sub
            ''' <summary>
            ''' Used for references whose posting is not yet known; the date keeps its default value
            ''' until Resolve supplies one.
            ''' </summary>
            Public Sub New(AccountKey As AccountKey, Amount As Decimal)
                Resolved = False
                _AccountKey = AccountKey
                _Amount = Amount
            End Sub

            ''' <summary>
            ''' Writes only the account ID and the amount with two decimals; the date and Resolved
            ''' are not part of the element.
            ''' </summary>
            Public Sub XmlWriteElement(xmlTextWriter As XmlTextWriter) Implements EVVONEX.DocServer.Interfaces.ISerializable.XmlWriteElement
                'Nur Nummer!
                xmlTextWriter.WriteStartElement(getXmlElementName)
                xmlTextWriter.WriteAttributeString("Bezug", _AccountKey.AccountID)
                xmlTextWriter.WriteAttributeString("Betrag", Format(Amount, "0.00"))
                xmlTextWriter.WriteEndElement()
            End Sub

            ''' <summary>
            ''' Looks the account up on every call; the result can be Nothing, which
            ''' ResolveReferences checks for after the same lookup.
            ''' </summary>
            Public Function Account(AccountManager As AccountManager) As Account
                Return AccountManager.GetAccountByKey(_AccountKey)
            End Function

            Public Property Amount() As Decimal
                Get
                    Return _Amount
                End Get
                Set(ByVal value As Decimal)
                    _Amount = value
                End Set
            End Property

            Public ReadOnly Property [Date]() As Date
                Get
                    Return _Date
                End Get
            End Property

            Public ReadOnly Property AccountKey() As AccountKey
                Get
                    Return _AccountKey
                End Get
            End Property

            ''' <summary>
            ''' Takes the date from the found posting and marks the reference resolved.
            ''' </summary>
            Friend Sub Resolve(pos As Posting)
                _Date = pos.Date
                Resolved = True
            End Sub
        End Class
    End Class

    ''' <summary>
    ''' A posting with a repetition schedule (active flag, cycle, cycle units, last date and next
    ''' date) on top of the base posting data.
    ''' </summary>
    Public Class RegularPosting : Inherits Posting
        Private _Repitition As New Repitition

        Public Sub New(doc As Document)
            MyBase.New(doc)
        End Sub

        Public ReadOnly Property Repitition As Repitition
            Get
                Return _Repitition
            End Get
        End Property

        ''' <summary>
        ''' Clones into the same document and then gives the copy a new ID.
        ''' </summary>
        Public Overridable Function CloneWithNewId() As RegularPosting
            Dim clone = Me.Clone(Nothing)
            clone.NewID()
            Return clone
        End Function

        ''' <summary>
        ''' Shadows the base Clone so that the result is typed RegularPosting. It creates an empty
        ''' regular posting in the target document (this posting's document by default), copies the
        ''' base fields with CopyTo, and then copies the five repetition settings one by one.
        ''' </summary>
        Public Shadows Function Clone(Optional document As Document = Nothing) As RegularPosting
            Dim doc As Document = Me.document
            If (document IsNot Nothing) Then doc = document
            Dim clonedPosting = PostingFactory.CreateEmptyRegularPosting(doc)
            clonedPosting = CopyTo(clonedPosting)
            With clonedPosting.Repitition
                .Active = Me.Repitition.Active
                .Cycle = Me.Repitition.Cycle
                .CycleUnits = Me.Repitition.CycleUnits
                .LastDate = Me.Repitition.LastDate
                .NextDate = Me.Repitition.NextDate
            End With
            Return clonedPosting
        End Function

        ''' <summary>
        ''' Lets a RegularPosting be used where a Repitition is expected; XmlWriteClassAttributes
        ''' relies on this conversion.
        ''' </summary>
        Public Shared Widening Operator CType(post As RegularPosting) As Repitition
            Return post.Repitition
        End Operator

        ''' <summary>
        ''' Turns a journal posting into a monthly template. The amount, interest values, type,
        ''' original date and original text are copied, and the journal posting's current date
        ''' becomes the next due date. Example: a journal posting dated the 15th gives a schedule
        ''' whose next date is that 15th, repeating every 1 month.
        ''' </summary>
        Public Shared Narrowing Operator CType(JournalPosting As JournalPosting) As RegularPosting
            Dim NewRegular As New RegularPosting(JournalPosting.document)
            With JournalPosting
                NewRegular.Amount = .Amount
                NewRegular.Date = .DateOriginal
                NewRegular.InterestRateValue = .InterestRateValue
                NewRegular.InterestType = .InterestType
                NewRegular.PostingType = .PostingType
                NewRegular.Repitition.NextDate = .Date
                NewRegular.Repitition.CycleUnits = 1
                NewRegular.Repitition.Cycle = DateInterval.Month
                NewRegular.Text = .TextOriginal
            End With
            Return NewRegular
        End Operator
        Public Overrides Function getXmlElementName() As String
            Return "RegelBuchung"
        End Function
        ''' <summary>
        ''' Writes the repetition as attributes: Aktiv as 1 or 0, the cycle unit count and interval,
        ''' and Beginn and Ende as dd.MM.yyyy, taken from NextDate and LastDate.
        ''' </summary>
        Protected Friend Overrides Sub XmlWriteClassAttributes(xmlTextWriter As XmlTextWriter)
            Dim Repitition As Repitition = Me
            xmlTextWriter.WriteAttributeString("Aktiv", IIf(Me.Repitition.Active, 1, 0).ToString)
            xmlTextWriter.WriteAttributeString("IntervalEinheiten", Repitition.CycleUnits)
            xmlTextWriter.WriteAttributeString("Interval", Repitition.Cycle)
            xmlTextWriter.WriteAttributeString("Beginn", Format(Repitition.NextDate, "dd.MM.yyyy"))
            xmlTextWriter.WriteAttributeString("Ende", Format(Repitition.LastDate, "dd.MM.yyyy"))
        End Sub

    End Class
End Namespace
