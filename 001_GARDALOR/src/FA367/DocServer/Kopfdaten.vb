' Holds the header data of one document: case path, creditor and debtor addresses, claim and cost
' postings, interest settings, memo and a salted password hash. Most setters raise a private dirty
' flag on change. isDirty combines that flag with the dirty state of the addresses, and setting it
' False resets the flag and the creditor and debtor collections. Changes to the two postings and
' to the memo are forwarded as one changed event. IsLoading holds back changed from the memo and
' the two interest-setting events, but not AktePfadChanged or the posting events. The chosen
' Zinsmethode decides which day-count delegate InterestDaysFunction hands out.
Option Compare Binary
Option Explicit On
Option Strict Off
Option Infer On
Imports System.Security.Cryptography


Namespace FA367.DocServer
Public Class Kopfdaten
    Public Enum NewOpenEnum
        NewDocument
        OpenDocument
    End Enum

    ''' <summary>
    ''' Builds an empty header for the given document. One debtor address is created and stored both
    ''' as entry 0 of the Schuldners collection and as the first list entry, so the indexer,
    ''' SchuldnerListe and the _schuldner1 handler all reach the same object.
    ''' </summary>
    Public Sub New(Doc367 As Document)
        _doc367 = Doc367
        ' New headers default to act_act, which InterestDaysFunction maps to the days365 delegate.
        _zinstage = Zinsmethode.act_act


        _aktenzeichen = ""
        '---------------------------------------------------------------
        _gläubiger = New Adresse("Gläubiger")
        '---------------------------------------------------------------
        _schuldnerListe = New List(Of Adresse)
        _schuldners = New Schuldners
        _schuldner1 = New Adresse("Schuldner")
        _schuldners(0) = _schuldner1
        _schuldnerListe.Add(_schuldner1)
        _inSachen = ""
        '---------------------------------------------------------------
        _hauptForderung = PostingFactory.CreateEmptyJournalPosting(Doc367, False)
        _hauptForderung.PostingType = PostingEnums.PostingTypeEnum.Forderungsänderung
        _hauptForderungAutomaticAmount = False
        ' The cost posting is created the same way but keeps its default posting type. Its amount,
        ' date and interest changes are forwarded just like those of the main claim.
        _festgKosten = PostingFactory.CreateEmptyJournalPosting(Doc367, False)
        '---------------------------------------------------------------
        _Verzinsungstag = Configuration.DefaultVerzinsungsTag
        _aktePfad = ""
    End Sub

    Public Event AktePfadChanged As AktePfadChangedEventHandler
    Public Delegate Sub AktePfadChangedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    Private _aktePfad As String

    Public Property AktePfad As String
        Get
            Return _aktePfad
        End Get
        Set(value As String)
            ' An equal value returns early, so neither the dirty flag nor the event fires. Unlike
            ' the other events of this class, AktePfadChanged is raised even while IsLoading is
            ' True.
            If value = _aktePfad Then Exit Property
            _aktePfad = value
            isDirty = True
            RaiseEvent AktePfadChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Public ReadOnly Property WVL_next As Date?
        Get
            For Each ap In document.AccountManager.GetAccountGroup(AccountGroup.AccountGroupEnum.MainDebit).AccountPostings
            Next
        End Get
    End Property

    Private _WVL As Date?
    Public Property WVL() As Date?
        Get
            Return _WVL
        End Get
        Set(ByVal value As Date?)
            ' Every assignment marks the header dirty, even when the same date is assigned again.
            _WVL = value
            Me.isDirty = True
        End Set
    End Property


    Private _doc367 As Document
    ''' <summary>
    ''' Document passed to the constructor; HauptforderungAutomatisch reads its debit sum.
    ''' </summary>
    Public ReadOnly Property document As Document
        Get
            Return _doc367
        End Get
    End Property


    Private _IsLoading As Boolean = False
    ''' <summary>
    ''' Needs to be initialized (false) at the start of an operation
    ''' </summary>
    ''' <remarks>Temporarily disables events</remarks>
    Public Property IsLoading() As Boolean
        Get
            Return _IsLoading
        End Get
        Set(ByVal value As Boolean)
            _IsLoading = value

        End Set
    End Property

    Private _dirty As Boolean
    Private _orgConnect As Boolean

    Friend Property isDirty As Boolean
        Get
            ' The header is dirty when its own flag is set, the memo differs from OriginalMemo, or
            ' the creditor or first debtor is dirty. Only when none of these holds does the loop
            ' check every address in the debtor list.
            Dim result = _dirty Or Me._memo <> Me.OriginalMemo Or
                _gläubiger.IsDirty Or _schuldner1.IsDirty
            If Not result Then
                For Each s In _schuldnerListe
                    result = result Or s.IsDirty
                Next
            End If

            Return result
        End Get
        Set(value As Boolean)
            ' Setting False clears the own flag and calls resetDirty on the creditor and the
            ' Schuldners collection. Setting True only raises the own flag.
            _dirty = value
            If value = False Then
                _gläubiger.resetDirty()
                _schuldners.resetDirty()
            End If
        End Set
    End Property

    Public Property CurrentMemo() As String
    Public Property OriginalMemo() As String

    Private _memo As String
    Public Property Memo() As String
        Get
            Return _memo
        End Get
        Set(ByVal value As String)
            ' Assigning the same text returns early. Otherwise the header becomes dirty,
            ' OriginalMemo takes the new value, and changed is raised only outside loading.
            If value = _memo Then Exit Property
            _memo = value
            _dirty = True
            OriginalMemo = value
            If Not IsLoading Then RaiseEvent changed(Me, EventArgs.Empty)
        End Set
    End Property

    Private Function crypt(ByVal str As String) As Int64
        Dim i As Integer
        Dim ringoffset As Int64
        For i = 1 To str.Length
            Dim c As String = Mid(str, i, 1)
            ringoffset += (i - 1 + Asc(c)) Mod 13
        Next
        Return ringoffset * 286 + 117
    End Function


    Private Const PasswordHashIterations As Integer = 10000
    Private Const PasswordSaltSize As Integer = 16
    Private Const PasswordHashSize As Integer = 32

    ''' <summary>
    ''' Derives size bytes from password and salt with Rfc2898DeriveBytes at 10000 iterations. The
    ''' same password and salt always give the same bytes, which checkPassword relies on.
    ''' </summary>
    Private Function derivePasswordHash(ByVal password As String, ByVal salt As Byte(), ByVal size As Integer) As Byte()
        Using kdf As New Rfc2898DeriveBytes(password, salt, PasswordHashIterations)
            Return kdf.GetBytes(size)
        End Using
    End Function

    Private _password As String
    Private _passwordSalt As Byte()
    Public WriteOnly Property Password() As String
        Set(ByVal value As String)
            If value = _password Then Exit Property
            ' Each accepted assignment gets its own 16-byte random salt, so hashing the same
            ' password twice stores different values. The salt and the Base64 hash are kept
            ' together, and checkPassword needs both.
            Dim salt(PasswordSaltSize - 1) As Byte
            Using rng As New RNGCryptoServiceProvider()
                rng.GetBytes(salt)
            End Using
            Dim hash = derivePasswordHash(value, salt, PasswordHashSize)
            _passwordSalt = salt
            _password = Convert.ToBase64String(hash)
            _dirty = True
        End Set
    End Property

    Private _akteID As String
    ''' <summary>
    ''' AkteID, BetID, FenvodorNr and Mahnstufe are stored without touching the dirty flag, unlike
    ''' VaNr and the other text fields.
    ''' </summary>
    Public Property AkteID() As String
        Get
            Return _akteID
        End Get
        Set(ByVal Value As String)
            _akteID = Value
        End Set
    End Property

    Private _betID As String
    Public Property BetID() As String
        Get
            Return _betID
        End Get
        Set(ByVal Value As String)
            _betID = Value
        End Set
    End Property

    Private _VaNr As String
    Public Property VaNr() As String
        Get
            Return _VaNr
        End Get
        Set(ByVal Value As String)
            ' The dirty flag is only raised here, never cleared. Under Option Compare Binary the
            ' test is case-sensitive, and VB string comparison treats Nothing like "", so
            ' replacing Nothing with "" does not mark the header dirty.
            _dirty = _dirty Or (_VaNr <> Value)
            _VaNr = Value
        End Set
    End Property

    Private _VertragsNummer As String
    Public Property VertragsNummer() As String
        Get
            Return _VertragsNummer
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or (_VertragsNummer <> Value)
            _VertragsNummer = Value
        End Set
    End Property

    Private _fenvodorNr As String
    Public Property FenvodorNr() As String
        Get
            Return _fenvodorNr
        End Get
        Set(ByVal Value As String)
            _fenvodorNr = Value
        End Set
    End Property


    Private _mieternummer As String
    Public Property Mieternummer() As String
        Get
            Return _mieternummer
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or (_mieternummer <> Value)
            _mieternummer = Value
        End Set
    End Property

    Private _objekt As String
    Public Property Objekt() As String
        Get
            Return _objekt
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or (_objekt <> Value)
            _objekt = Value
        End Set
    End Property

    Private _objektsuchdaten As String
    Public Property ObjektSuchdaten() As String
        Get
            Return _objektsuchdaten
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or (_objektsuchdaten <> Value)
            _objektsuchdaten = Value
        End Set
    End Property

    Private _waehrung As String
    Public Property Waehrung() As String
        Get
            Return _waehrung
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or (_waehrung <> Value)
            _waehrung = Value
        End Set
    End Property

    Private _aktenzeichen As String
    Public Property Aktenzeichen() As String
        Get
            Return _aktenzeichen
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or (_aktenzeichen <> Value)
            _aktenzeichen = Value
        End Set
    End Property

    Private _inSachen As String
    Public Property InSachen() As String
        Get
            Return _inSachen
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or (_inSachen <> Value)
            _inSachen = Value
        End Set
    End Property

    ''' <summary>
    ''' WithEvents lets the Handles clauses at the end of the class react to changes of the
    ''' creditor, the debtor collection and the first debtor.
    ''' </summary>
    Private WithEvents _gläubiger As Adresse

    Private WithEvents _schuldners As Schuldners
    Private WithEvents _schuldnerListe As List(Of Adresse)
    Private WithEvents _schuldner1 As Adresse

    Public ReadOnly Property Gläubiger() As Adresse
        Get
            Return _gläubiger
        End Get
    End Property

    ''' <summary>
    ''' Default member: kopf(1) is the second debtor and kopf(0) the first. An index outside the list
    ''' throws ArgumentOutOfRangeException.
    ''' </summary>
    Default Public ReadOnly Property Schuldner(ByVal index As Integer) As Adresse
        Get
            Return _schuldnerListe.Item(index)
        End Get
    End Property

    Public ReadOnly Property SchuldnerListe As List(Of Adresse)
        Get
            Return _schuldnerListe
        End Get
    End Property

    Private WithEvents _hauptForderung As JournalPosting
    Private _hauptForderungAutomaticAmount As Boolean
    Private _hauptForderungAmount As Decimal

    Public ReadOnly Property Hauptforderung() As JournalPosting
        Get
            Return _hauptForderung
        End Get
    End Property

    Public Property HauptforderungAutomatisch() As Boolean
        Get
            Return _hauptForderungAutomaticAmount
        End Get
        Set(value As Boolean)
            If value = _hauptForderungAutomaticAmount Then Exit Property
            _hauptForderungAutomaticAmount = value
            _dirty = True
            ' Only switching to True copies the current SumOfDebits into the main claim, and only
            ' once. Turning it off keeps the last amount, and this setter does not follow later
            ' changes to the debits.
            If _hauptForderungAutomaticAmount Then
                _hauptForderung.Amount = _doc367.SumOfDebits
            End If
        End Set
    End Property

    Private WithEvents _festgKosten As JournalPosting
    Public ReadOnly Property festgesetzteKosten As JournalPosting
        Get
            Return _festgKosten
        End Get
    End Property

    Private _Verzinsungstag As Configuration.VerzinsungsTag
    Public Property Verzinsungstag As Configuration.VerzinsungsTag
        Get
            Return _Verzinsungstag
        End Get
        Set(value As Configuration.VerzinsungsTag)
            If value = _Verzinsungstag Then Exit Property
            _Verzinsungstag = value
            ' The new value is stored even while loading, and only VerzinsungstagChanged is held
            ' back. Nothing here marks the header dirty.
            If IsLoading Then Exit Property
            RaiseEvent VerzinsungstagChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Private _zinstage As Zinsmethode
    Public Property Zinstage() As Zinsmethode
        Get
            Return _zinstage
        End Get
        Set(value As Zinsmethode)
            If value = _zinstage Then Exit Property
            _zinstage = value
            ' As with Verzinsungstag, the value is kept during loading, ZinstageChanged is
            ' suppressed, and the dirty flag is left alone.
            If Not IsLoading Then RaiseEvent ZinstageChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Private _MuteAutoFill As Boolean

    Public Property MuteAutoFill() As Boolean
        Get
            Return _MuteAutoFill
        End Get
        Set(ByVal Value As Boolean)
            _MuteAutoFill = Value
        End Set
    End Property


    Private _Mahnstufe As String
    Public Property Mahnstufe As String
        Get
            Return _Mahnstufe
        End Get
        Set(value As String)
            _Mahnstufe = value
        End Set
    End Property

    ''' <summary>
    ''' Both day-count delegates are created once per header, so InterestDaysFunction returns the
    ''' same delegate instance for every call with the same method.
    ''' </summary>
    Private _DelegateInterestDays360 As InterestDays = AddressOf Calculation.days360
    Private _DelegateInterestDays365 As InterestDays = AddressOf Calculation.days365

    Public Enum Zinsmethode
        act_act = 365
        kfm_30_360 = 360
        act_360 = 361
        act_365 = 362
    End Enum
    ''' <summary>
    ''' Signature of a day-count function: two dates in, a Long count out.
    ''' </summary>
    Delegate Function InterestDays(date1 As DateTime, date2 As DateTime) As Long
    Public Function InterestDaysFunction() As InterestDays
        ' For example, Zinstage = act_360 matches the first case and gets the days365 delegate.
        ' kfm_30_360, or any integer cast to Zinsmethode outside the four members, falls to Case
        ' Else and gets days360.
        Select Case _zinstage
            Case Zinsmethode.act_360, Zinsmethode.act_365, Zinsmethode.act_act
                Return _DelegateInterestDays365
            Case Else
                Return _DelegateInterestDays360
        End Select
    End Function

    Friend Event changed(ByVal sender As Object, ByVal eventargs As EventArgs)
    Friend Event ZinstageChanged(ByVal Sender As Object, ByVal e As EventArgs)
    Friend Event VerzinsungstagChanged(ByVal Sender As Object, ByVal e As EventArgs)

    Public Function checkPassword(ByVal password As String) As Boolean
        ' With no stored password or salt no input can match, so a header that never had a
        ' password set rejects every check.
        If _password Is Nothing OrElse _passwordSalt Is Nothing Then Return False
        Dim expected = Convert.FromBase64String(_password)
        ' The candidate is derived with the stored salt and at the stored hash length, so it can
        ' be compared byte for byte with the stored value.
        Dim actual = derivePasswordHash(password, _passwordSalt, expected.Length)
        ' A length mismatch and every byte difference are folded into diff. The loop always runs
        ' over the whole common length instead of stopping at the first difference, and the result
        ' is True only when diff stays 0.
        Dim diff As Integer = expected.Length Xor actual.Length
        For i As Integer = 0 To Math.Min(expected.Length, actual.Length) - 1
            diff = diff Or (CInt(expected(i)) Xor CInt(actual(i)))
        Next
        Return diff = 0
    End Function

    Public Function ZinsMethodeDisplay(Optional displayShort As Boolean = False) As String
        ' The short form gives just the method, such as "30/360", and the long form appends "
        ' Zinstage". A value outside the four members returns the marker text in both forms.
        If displayShort Then
            Select Case _zinstage
                Case Zinsmethode.act_act
                    Return "act/act"
                Case Zinsmethode.kfm_30_360
                    Return "30/360"
                Case Zinsmethode.act_360
                    Return "act/360"
                Case Zinsmethode.act_365
                    Return "act/365"
                Case Else
                    Return "* falsche Zinsmethode *"
            End Select
        Else
            Select Case _zinstage
                Case Zinsmethode.act_act
                    Return "act/act Zinstage"
                Case Zinsmethode.kfm_30_360
                    Return "30/360 Zinstage"
                Case Zinsmethode.act_360
                    Return "act/360 Zinstage"
                Case Zinsmethode.act_365
                    Return "act/365 Zinstage"
                Case Else
                    Return "* falsche Zinsmethode *"
            End Select
        End If
    End Function

    ''' <summary>
    ''' Amount changes of either posting are passed on as the header's changed event, carrying the
    ''' posting's event args. The date and interest handlers below do the same, and none of them
    ''' checks IsLoading.
    ''' </summary>
    Private Sub _hauptForderung_AmountChanged(sender As Object, e As PostingEventArgs.PostingChangedEventArgs(Of Decimal)) Handles _hauptForderung.AmountChanged, _festgKosten.AmountChanged
        RaiseEvent changed(Me, e)
    End Sub

    Private Sub _festgKosten_DateChanged(sender As Object, e As PostingEventArgs.PostingChangedEventArgs(Of Date)) Handles _festgKosten.DateChanged, _hauptForderung.DateChanged
        RaiseEvent changed(Me, e)
    End Sub

    Private Sub _festgKosten_InterestChanged(sender As Object, e As System.EventArgs) Handles _festgKosten.InterestChanged, _hauptForderung.InterestChanged
        RaiseEvent changed(Me, e)
    End Sub

    Private Sub _gläubiger_changed(ByVal sender As Object, ByVal eventargs As EventArgs) Handles _gläubiger.changed, _
            _schuldners.changed
        ' Recomputes dirtiness through the isDirty property. If anything is still dirty, the own
        ' flag becomes True. Otherwise the setter's False branch resets the creditor and the
        ' debtor collection.
        Me.isDirty = Me.isDirty Or _gläubiger.IsDirty Or
            _schuldners.isDirty Or _schuldner1.IsDirty
    End Sub

    ''' <summary>
    ''' Runs the same recomputation for changes of the first debtor, which is also entry 0 of
    ''' Schuldners and the first list entry.
    ''' </summary>
    Private Sub _schuldner1_changed(ByVal sender As Object, ByVal eventargs As EventArgs) Handles _schuldner1.changed
        Me.isDirty = Me.isDirty Or _gläubiger.IsDirty Or
            _schuldners.isDirty Or _schuldner1.IsDirty
    End Sub
End Class
End Namespace
