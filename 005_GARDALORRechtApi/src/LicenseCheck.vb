Imports GARDALOR.FA367.Toolbox

''' <summary>
''' Interprets a dash-separated license key and decides whether it is valid, activated and within
''' its date limits. The nested License object holds the license key and the activation key. Its
''' properties read fields from fixed segment positions through the shared DashSegment, and dates
''' through FirstDate and SecondDate. Validity, activation and the password are tested by comparing
''' segments of a value derived with Crypto from the key's leading segments (or the password) and
''' the two salts against other segments. FullCheck runs CheckLicense, which gathers problems as
''' LicenseMatchingErrors bit flags, so callers must test bits rather than compare whole values.
''' </summary>
Public Class LicenseCheck


    ''' <summary>
    ''' Both salts go into every Crypto.MD5StringHash call here; changing either one changes every
    ''' derived activation, public-key and password segment, so keys issued before would stop
    ''' matching.
    ''' </summary>
    Private Const Sal1 = "Hallelujah49!"
    Private Const Sal2 = "_1Hellot"


    Public Class License

#Region "Construction"
        ''' <summary>
        ''' Nothing is checked or cached here; every property below re-splits these two strings each
        ''' time it is read.
        ''' </summary>
        Sub New(Key As String, ActivationKey As String)
            _LicenseKey = Key
            _ActivationKey = ActivationKey
        End Sub

        Private _LicenseKey As String
        Private _ActivationKey As String
#End Region


#Region "dates"
        ''' <summary>
        ''' Days from today until EvalDate, positive while that date lies ahead; for example, an
        ''' EvalDate ten days ahead gives 10.
        ''' </summary>
        Public ReadOnly Property ActivationDays As Long
            Get
                Dim validdate = EvalDate()
                If validdate IsNot Nothing Then Return DateDiff(DateInterval.Day, Today, CDate(validdate))
                Return -1
            End Get
        End Property
        ''' <summary>
        ''' Order matters: Demo first, then major version 1 with FirstDate plus 350 days, then
        ''' SecondDate with a fallback to FirstDate plus 350 days.
        ''' </summary>
        Public ReadOnly Property SusDate As Date?
            Get
                Dim r As Date?
                If Me.LicenseVersion = LicenseVersionEnum.Demo Then
                    Return #1/1/1980#
                End If
                If MajorVersion = 1 Then
                    Try
                        ' Value throws when the first date segment cannot be read, and the Catch
                        ' turns that into the fixed 1980 date.
                        r = LicenseCheck.FirstDate(_LicenseKey).Value
                        If Year(r) >= 2999 Then r = #2/27/2020# 'fix date bug, if 1 Oktober 3000 date selected.
                        Return DateAdd(DateInterval.Day, 350, CDate(r))
                    Catch ex As Exception
                        Return #2/2/1980#
                    End Try
                End If
                r = LicenseCheck.SecondDate(_LicenseKey)
                ' A missing or pre-2000 second date falls back to the same FirstDate plus 350 days
                ' rule as major version 1.
                If r Is Nothing OrElse Year(r) < 2000 Then
                    Dim d As Date? = LicenseCheck.FirstDate(_LicenseKey)
                    If Year(d) >= 2999 Then d = #2/27/2020# 'fix date bug, if 1 Oktober 3000 date selected.
                    Return DateAdd(DateInterval.Day, 350, CDate(d))
                End If
                Return r
            End Get
        End Property

        Public ReadOnly Property SusDays As Long
            Get
                Dim validdate = SusDate
                If validdate IsNot Nothing Then Return DateDiff(DateInterval.Day, Today, CDate(validdate))
                Return -1
            End Get
        End Property
        Public ReadOnly Property EvalDays As Long
            Get
                Dim validdate = EvalDate()
                If validdate IsNot Nothing Then Return DateDiff(DateInterval.Day, Today, CDate(validdate))
                Return -1
            End Get
        End Property
        ''' <summary>
        ''' Shared by every License instance; while it is Nothing the 28-day demo window is counted
        ''' from today, so it moves forward each day.
        ''' </summary>
        Public Shared Property ButtonDemoStart As Date?
        Public ReadOnly Property EvalDate As Date?
            Get
                If Me.LicenseVersion = LicenseVersionEnum.Demo And Me.LicenseType = LicenseTypeEnum.BELTENIX367 Then
                    'älter als 1 Jahr gehts nicht!
                    Return DateAdd(DateInterval.Year, 1, Tools.GetBuildDate())
                End If
                ' Example: with the demo started today and the key's first date 10 days ahead, the
                ' first date wins; if that date is 40 days ahead, today plus 28 days wins.
                If Me.LicenseVersion = LicenseVersionEnum.Demo AndAlso LicenseType = LicenseTypeEnum.SKFM367 AndAlso LicenseUser = "DEMO0000" AndAlso (FirstDate(_LicenseKey) IsNot Nothing) Then
                    'In einer Demo FENVODOR läuft nur 28 Tage nach Start oder Ablaufdatum
                    Dim dd As Date = If(ButtonDemoStart Is Nothing, Today, CDate(ButtonDemoStart))
                    Dim lizEval As Date = DateAdd(DateInterval.Day, 28, dd)
                    Dim actionEndData As Date = FirstDate(_LicenseKey).Value
                    Return If(lizEval < actionEndData, lizEval, actionEndData)
                End If
                Dim d As Date? = FirstDate(_LicenseKey)
                If d IsNot Nothing AndAlso d IsNot Nothing Then
                    If Year(d) >= 2999 Then d = #2/27/2020# 'fix date bug, if 1 Oktober 3000 date selected.
                    Return d
                End If
                Return CDate(#2/2/1980#)
            End Get
        End Property
#End Region

        ''' <summary>
        ''' Requires type BELTENIX367, the Professional version and a user segment of exactly
        ''' FENVODOR00000; IsActivated then skips the activation key.
        ''' </summary>
        Friend ReadOnly Property IsFENVODORLicense As Boolean
            Get
                If Me.LicenseType = LicenseTypeEnum.BELTENIX367 AndAlso
                    Me.LicenseVersion = LicenseVersionEnum.Professional AndAlso
                    LicenseCheck.DashSegment(Me.LicenseKey, 4, 0) = "FENVODOR00000" Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        Public ReadOnly Property IsActivated As Boolean
            Get
                If IsFENVODORLicense Then Return True
                Return ActivationMatch(_ActivationKey)
            End Get
        End Property


        Public ReadOnly Property IsProfessional As Boolean
            Get
                Return LicenseVersion = LicenseVersionEnum.Professional
            End Get
        End Property
        Public ReadOnly Property IsPrivate As Boolean
            Get
                Return LicenseVersion = LicenseVersionEnum.Private
            End Get
        End Property
        Public ReadOnly Property IsDemo As Boolean
            Get
                Return LicenseVersion = LicenseVersionEnum.Demo
            End Get
        End Property
        ''' <summary>
        ''' Customer IDs 00000000 and 00000001 count as unregistered; any other value, including an
        ''' empty one, counts as registered.
        ''' </summary>
        Public ReadOnly Property IsRegistered As Boolean
            Get
                Return CustomerID <> "00000000" And CustomerID <> "00000001"
            End Get
        End Property
        Public ReadOnly Property LicenseKey As String
            Get
                Return _LicenseKey
            End Get
        End Property
        ''' <summary>
        ''' Key layout as read here: segment 0 type, 1 version, 2 major version, 3 user limit, 4
        ''' customer or user, 5 first date, 6 second date or password part, then the password and
        ''' public-key parts.
        ''' </summary>
        Public ReadOnly Property LicenseVersion As LicenseVersionEnum
            Get
                Return GetLicenseVersion(DashSegment(_LicenseKey, 1, 0))
            End Get
        End Property
        Public ReadOnly Property LicenseUser As String
            Get
                Return DashSegment(_LicenseKey, 4)
            End Get
        End Property
        Public ReadOnly Property LicenseIdCode As String
            Get
                Return DashSegment(_LicenseKey, 5)
            End Get
        End Property
        Public ReadOnly Property LicenseTypeText As String
            Get
                Return Replace(Replace(CStr(DashSegment(_LicenseKey, 0, 0)), "_", " "), "BNICE", "bNICE")
            End Get
        End Property
        Public ReadOnly Property LicenseType As LicenseTypeEnum
            Get
                Return LicenseCheck.GetLicenseType(CStr(DashSegment(_LicenseKey, 0, 0)))
            End Get
        End Property

        ''' <summary>
        ''' The activation key is stored only in this instance's field, and only when key and
        ''' password both match; each failure case gets its own message.
        ''' </summary>
        Public Function Activate(Key As String, password As String, Optional MessageIfSuccess As Boolean = True, Optional MessageIfFails As Boolean = True) As Boolean
            If ActivationMatch(Key) AndAlso ActivationPasswordMatch(password) Then
                _ActivationKey = Key
                If MessageIfSuccess = True Then MsgBox("Herzlichen Glückwunsch!")
                Return True
            End If
            If ActivationMatch(Key) Then
                If MessageIfFails = True Then MsgBox("Passwort falsch!")
                Return False
            End If
            If ActivationPasswordMatch(password) Then
                If MessageIfFails = True Then MsgBox("Aktivierungscode falsch!")
                Return False
            End If
            If MessageIfFails = True Then MsgBox("Ungültige Aktivierungsdaten")
            Return False
        End Function

        ''' <summary>
        ''' Any exception escaping CheckLicense becomes the ErrorsOccured flag alone, dropping the
        ''' flags gathered so far.
        ''' </summary>
        Public ReadOnly Property FullCheck As LicenseMatchingErrors
            Get
                Try
                    Return CheckLicense()
                Catch ex As Exception
                    Return LicenseMatchingErrors.ErrorsOccured
                End Try
            End Get
        End Property

        Private Function CheckLicense() As LicenseMatchingErrors
            ' Nothing makes r zero, so the flags below start from an empty set and are combined
            ' with Or.
            Dim r As LicenseMatchingErrors = Nothing
            Try
                If _LicenseKey = "" Then
                    r = LicenseMatchingErrors.NumberMissing
                End If

                ' IsLicenseValid also calls SusTooOld, so a license with an old SUS date gets both
                ' InvalidNumber and OldSusDate.
                If IsLicenseValid() = False Then
                    r = r Or LicenseMatchingErrors.InvalidNumber
                End If
                If MajorVersionMatch() = False Then
                    r = r Or LicenseMatchingErrors.InvalidMajorVersion
                End If
                If LicenseTypeMatch() = False Then
                    r = r Or LicenseMatchingErrors.InvalidType
                End If
                If LicenseVersion = LicenseVersionEnum.unknown Then
                    r = r Or LicenseMatchingErrors.InvalidVersionType
                End If

                If (LicenseVersion = LicenseVersionEnum.Professional AndAlso SusDate() < globals.MinimumSusDate) _
                   OrElse (LicenseVersion = LicenseVersionEnum.Demo And LicenseType = LicenseTypeEnum.SKFM367 AndAlso EvalDate() < globals.MinimumSusDate) Then
                    ' The two conditions above are the same ones SusTooOld tests; change both
                    ' places together.
                    r = r Or LicenseMatchingErrors.OldSusDate
                End If

                ' LicenseVersion >= 2 selects Private, Evaluation and Professional; Demo and
                ' unknown go to the Else branch.
                If IsActivated = False And LicenseVersion >= 2 Then
                    Dim tagge As Integer = 10
                    Select Case LicenseVersion
                        Case LicenseVersionEnum.Private, LicenseVersionEnum.Professional
                            tagge = 8
                        Case Else
                            ' For Evaluation the threshold lies 99999 days after EvalDate; since
                            ' this branch runs only while Today is not past EvalDate, Today never
                            ' passes it.
                            tagge = -99999
                    End Select
                    If Today > EvalDate() Then
                        r = r Or LicenseMatchingErrors.ActivationPeriodExpired
                    Else
                        Try
                            ' Example with tagge 8: EvalDate 5 days away puts the threshold 3 days
                            ' ago, so the recommendation is set; EvalDate 12 days away puts it 4
                            ' days ahead, so nothing is set.
                            If Today > DateAdd(DateInterval.Day, -tagge, CDate(EvalDate())) Then
                                r = r Or LicenseMatchingErrors.ActivationRecommend
                            End If
                        Catch ex As Exception
                        End Try
                    End If

                Else
                    ' Reached for activated licenses or Demo and unknown ones; versions below 8
                    ' are unknown, Demo and Private. After a week since the first admin login, a
                    ' recommendation appears on about 15 percent of checks, or always once a week
                    ' has passed since the dialog was last shown.
                    If (LicenseVersion < 8) AndAlso DateDiff(DateInterval.Day, My.Settings.FirstAdminLogin, Today) >= 7 Then
                        Randomize()
                        If Rnd() < 0.15 Or DateDiff(DateInterval.Day, My.Settings.LastLicenseShowDialog, Today) >= 7 Then
                            r = r Or LicenseMatchingErrors.ActivationRecommend
                        End If
                    End If
                End If

                ' Only the recommendation bit may be set here. Example: r = 2048 for Professional
                ' returns 2049; for Demo it returns 4, dropping the recommendation; r = 2048 Or 16
                ' is returned unchanged.
                If (r And Not LicenseMatchingErrors.ActivationRecommend) = 0 Then 'Everything is ok
                    If LicenseVersion = LicenseVersionEnum.Professional Or LicenseVersion = LicenseVersionEnum.Private Then
                        Return r Or LicenseMatchingErrors.ProfessionalOK
                    Else
                        Return LicenseMatchingErrors.OtherOK
                    End If
                Else
                    Return r
                End If
            Catch
                ' Unlike FullCheck, this keeps the flags collected before the exception.
                Return r Or LicenseMatchingErrors.ErrorsOccured
            End Try
        End Function

        ''' <summary>
        ''' The password goes through the same salted derivation as the master segments, and segment
        ''' 2 of the result must equal the key's segment 6, or segment 7 from major version 21 on.
        ''' </summary>
        Public Function ActivationPasswordMatch(password As String) As Boolean

            Dim segment = DashSegment(_LicenseKey, 6)
            If Major() >= 21 Then segment = DashSegment(_LicenseKey, 7)

            Return DashSegment(Crypto.SegmentKey(Crypto.MD5StringHash(password, Sal1, Sal2)), 2) = segment
        End Function

        Friend ReadOnly Property MaxConcurrentUsers As Integer
            Get
                Return UserLimit
            End Get
        End Property
        Public ReadOnly Property MaxActiveUsers As Integer
            Get
                Return UserLimit
            End Get
        End Property
        ''' <summary>
        ''' Segment 3 read as an integer; any value CInt rejects gives 0.
        ''' </summary>
        Private ReadOnly Property UserLimit As Integer
            Get
                Try
                    Return CInt(DashSegment(_LicenseKey, 3, 0))
                Catch
                    Return 0
                End Try
            End Get
        End Property
        Friend ReadOnly Property CustomerID As String
            Get
                Return DashSegment(_LicenseKey, 4, 0)
            End Get
        End Property

        ''' <summary>
        ''' Gives 0 when segment 2 is not numeric, whereas Major() gives 1, so the two disagree on
        ''' such keys.
        ''' </summary>
        Friend ReadOnly Property MajorVersion As Integer
            Get
                Dim s = DashSegment(_LicenseKey, 2, 0)

                Try
                    Return CInt(s)
                Catch
                    Return 0
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Keys of these three types pass at once; any other type must map to the same enum value
        ''' as the application's product name.
        ''' </summary>
        Friend Function LicenseTypeMatch() As Boolean

            Select Case LicenseType
                Case LicenseTypeEnum.BELTENIX367, LicenseTypeEnum.SKFM367, LicenseTypeEnum.SKFI367
                    Return True
            End Select
            If GetLicenseType(My.Application.Info.ProductName.ToUpper) = Me.LicenseType Then Return True
            Return False
        End Function
        Friend Function MajorVersionMatch() As Boolean
            ' Value throws when the first or, from major version 21 on, the second date is
            ' unreadable; CheckLicense then ends in its Catch.
            Dim KeyIssueDate As Date = LicenseCheck.FirstDate(_LicenseKey).Value
            Dim KeySusDate As Date = DateAdd(DateInterval.Day, 350, KeyIssueDate)
            If MajorVersion >= 21 Then
                KeySusDate = LicenseCheck.SecondDate(_LicenseKey).Value
            End If
            ' The resource text must be in dd.MM.yyyy form and is read culture-independently; keys
            ' whose SUS date is earlier than it fail the major-version check.
            Dim myDate As Date = DateTime.ParseExact(My.Resources.vx27a9f77, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
            Return KeySusDate >= myDate
        End Function


        Public Function ActivationMatch(ActivationKey As String) As Boolean
            ' Derived from segments 0 to 5 (0 to 6 from version 21) and the salts; its first four
            ' segments must equal the activation key as a dash-joined string.
            Dim CorrectKey As String = Crypto.SegmentKey(Crypto.MD5StringHash(MasterKeySegments(_LicenseKey), Sal1, Sal2))
            Return (ActivationKey = DashSegment(CorrectKey, 0, 3))
        End Function

        Private Function SegmentCount(Key As String) As Integer
            ' Counts dash characters, so the number of segments is one more than the result.
            Return (From c In Key
                    Select s = CStr(c)
                    Where s = "-").Count()
        End Function

        Public Function SusTooOld() As Boolean

            If LicenseVersion = LicenseVersionEnum.Professional AndAlso SusDate() < globals.MinimumSusDate _
               OrElse LicenseVersion = LicenseVersionEnum.Demo And
               LicenseType = LicenseTypeEnum.SKFM367 AndAlso
               EvalDate() < globals.MinimumSusDate Then
                Return True
            End If
            Return False
        End Function

        Public Function IsLicenseValid() As Boolean
            'Activation.MasterKey   = RegLicense and  check for all up to keySus
            'Activation.PublicKey   = check license owner and major version
            'RegLicense            >> subkey1 Owner/ActivationKey (4th Segment)

            'ActivationKey shows owner > can be used by owner to change owner.
            'MasterKey: complete masterkey of the license, will be used as daily check value

            Dim PublicKey As String = PublicKeyHash()


            ' Segments 4 to 7 of the derived value must equal the public-key part stored in the
            ' key itself, which PublicKeyHash picks by major version.
            Dim ComparerPublicKey As String = DashSegment(Crypto.SegmentKey(Crypto.MD5StringHash(MasterKeySegments(_LicenseKey), Sal1, Sal2)), 4, 7)

            'Check Versions:
            Select Case Me.LicenseVersion
                Case LicenseVersionEnum.Professional,
                     LicenseVersionEnum.Private,
                     LicenseVersionEnum.Evaluation,
                     LicenseVersionEnum.Demo
                Case Else
                    Return False
            End Select

            Select Case Me.LicenseType
                Case LicenseTypeEnum.BELTENIX367, LicenseTypeEnum.SKFM367
                Case Else
                    Return False
            End Select
            If SusTooOld() Then Return False
            ' Such Professional keys fail here even though IsFENVODORLicense may mark them
            ' activated.
            If Me.LicenseVersion = LicenseVersionEnum.Professional AndAlso LicenseUser.StartsWith("FENVODOR") Then Return False

            'Check owner:
            If ComparerPublicKey = PublicKey Then
                Return True
            End If
            Return False
        End Function

#Region "escape"

        ''' <summary>
        ''' Any non-numeric segment 2 counts as major version 1.
        ''' </summary>
        Friend Function Major() As Integer
            Dim v As String = DashSegment(_LicenseKey, 2)
            If IsNumeric(v) = True Then
                Return CInt(v)
            End If
            Return 1
        End Function

        ''' <summary>
        ''' Major version 1 keys store the public-key part in segments 7 to 10; all others in 8 to
        ''' 11.
        ''' </summary>
        Friend Function PublicKeyHash() As String

            If Major() = 1 Then
                Return DashSegment(_LicenseKey, 7, 10)
            Else
                Return DashSegment(_LicenseKey, 8, 11)
            End If
        End Function

#End Region

    End Class


#Region "escape"

    ''' <summary>
    ''' CheckLicense compares these values numerically (&gt;= 2, &lt; 8), so their order matters as
    ''' well as their names.
    ''' </summary>
    Public Enum LicenseVersionEnum
        unknown = 0
        Demo = 1
        [Private] = 2
        Evaluation = 8
        Professional = 16
        ' Editions the program asks for but GetLicenseVersion never returns, so no key reaches them.
        RVG = 32
        Abo2023 = 64
    End Enum

    Public Enum LicenseTypeEnum
        unknown = 0
        bniceCRM = 1
        bniceSV = 2
        bniceRA = 4

        BELTENIX367 = 8
        SKFM367 = 16
        SKFI367 = 32

        bniceCUSTOM = 4096

        ' Types the program asks for but GetLicenseType never returns, so no key reaches them.
        QUALALIA = 64
        Advanced = 128
        Professional = 256
        Special = 512
    End Enum

    ''' <summary>
    ''' A single segment is returned when UntilNumber is 0 or not above number; out-of-range indexes
    ''' give an empty string. Example: for "A-B-C", (1) gives "B", (0, 1) gives "A-B", (5) gives "".
    ''' </summary>
    Public Shared Function DashSegment(SegmentedText As String, number As Integer, Optional UntilNumber As Integer = 0) As String
        Dim ii As Integer = 1
        Dim w() As String = Split(SegmentedText, "-")
        Dim r As String = ""
        If UntilNumber = 0 OrElse UntilNumber <= number Then
            If number >= 0 And number <= UBound(w) Then
                Return w(number)
            End If
            Return ""
        End If
        For ii = number To UntilNumber
            ' A dash is inserted only once r is non-empty, so empty leading segments add no dash.
            If r <> "" Then r = r & "-"
            r = r & DashSegment(SegmentedText, ii, 0)
        Next
        Return r
    End Function

    ''' <summary>
    ''' Values are powers of two so several results can be joined with Or in one value.
    ''' </summary>
    Public Enum LicenseMatchingErrors
        ProfessionalOK = 1
        StandardOK = 2
        OtherOK = 4
        NumberMissing = 8
        InvalidNumber = 16
        InvalidType = 32
        InvalidVersionType = 64
        InvalidMajorVersion = 128
        ActivationPeriodExpired = 256
        TooManyActiveusers = 512
        TooManyUsersLoggedIn = 1024
        ActivationRecommend = 2048
        ErrorsOccured = 4096
        OldSusDate = 8192
    End Enum


    Friend Shared Function MasterKeySegments(SegmentedText As String) As String
        ' The master segments are everything before the password and public-key parts: 0 to 5, or
        ' 0 to 6 once the major version is 21 or higher.
        Dim k0 As String = DashSegment(SegmentedText, 0, 5)
        Dim dummy As String = DashSegment(SegmentedText, 2)
        If IsNumeric(dummy) AndAlso CInt(dummy) >= 21 Then k0 = DashSegment(SegmentedText, 0, 6)
        Return k0
    End Function

    Friend Shared Function FirstDate(SegmentedText As String) As Date?
        ' Segment 5 holds the date in the form Crypto.DeScrumbleDate reads; callers use .Value or
        ' treat Nothing as missing.
        Return Crypto.DeScrumbleDate(DashSegment(SegmentedText, 5))
    End Function
    Friend Shared Function SecondDate(SegmentedText As String) As Date?
        'ab 21'
        Return Crypto.DeScrumbleDate(DashSegment(SegmentedText, 6))
    End Function

#End Region

    Friend Shared Function GetLicenseType(text As String) As LicenseTypeEnum
        ' Matching ignores case; every other text, including the SKFI367 name, maps to unknown.
        Select Case text.ToUpper()
            Case "BELTENIX367"
                Return LicenseTypeEnum.BELTENIX367
            Case "SKFM367"
                Return LicenseTypeEnum.SKFM367
            Case Else
                Return LicenseTypeEnum.unknown
        End Select
    End Function

    Public Shared Function GetLicenseVersion(text As String) As LicenseVersionEnum

        ' Short and long spellings map to the same edition, ignoring case; unrecognised text
        ' yields unknown, which CheckLicense flags as InvalidVersionType.
        Select Case text.ToUpper
            Case "PRO", "PROFESSIONAL"
                Return LicenseVersionEnum.Professional
            Case "PRIVATE"
                Return LicenseVersionEnum.Private
            Case "DEMO"
                Return LicenseVersionEnum.Demo
            Case "EVAL", "EVALUATION"
                Return LicenseVersionEnum.Evaluation
            Case Else
                Return LicenseVersionEnum.unknown
        End Select
    End Function

End Class
