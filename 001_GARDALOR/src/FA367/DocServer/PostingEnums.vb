' Defines the posting-type enums and static helpers around them. FillBuchungsTypen builds
' DataTables listing posting types, with a display column taken from PostingTypeDisplay. The table
' is either cached in PostingTypes, returned fresh by GetNewPostingTypes, or cut down to payments
' by GetPaymentPostingTypes. GetBuchungsTyp and BuchungsArtFromString turn text back into enum
' values, the first by matching the display constants and the second by matching resource strings.
' IsInterested and IsReferring sort types into groups.
Option Explicit On
Option Strict On

Namespace FA367.DocServer
    Public Class PostingEnums
#Region "BuchungsTypen-Datatable"
        ''' <summary>
        ''' Enthält eine Liste der gültigen Buchungs-Typen.
        ''' </summary>
        ''' <remarks></remarks>
        Private Shared _PostingTypes As System.Data.DataTable
        Private Shared _PostingTypes2 As System.Data.DataTable

        ''' <summary>
        ''' The variable passed in is always replaced by a new table, so an instance created by the
        ''' caller is thrown away. PaymentsOnly wins over Limited.
        ''' </summary>
        Private Shared Sub FillBuchungsTypen(ByRef Dt As System.Data.DataTable, Optional Limited As Boolean = False, Optional PaymentsOnly As Boolean = False)
            Dt = New System.Data.DataTable
            Dim dr As System.Data.DataRow
            With Dt
                .TableName = "BuchungsTypen"

                .Columns.Add("BuchungsArt", GetType(PostingEnums.PostingTypeEnum))
                .Columns.Add("TypKurz", GetType(String))
                .Columns.Add("BuchungsTyp", GetType(String))

                ' Walks the enum values 1 through 12, so None (0) and Regular (32) are never
                ' listed. A full table has 12 rows, Limited leaves 7 by dropping the five interest
                ' types below, and PaymentsOnly leaves 2.
                For ix As PostingTypeEnum = PostingTypeEnum.Forderungsänderung To PostingTypeEnum.ZinsenKostenManuell
                    Dim IsOK As Boolean = True
                    If PaymentsOnly Then
                        Select Case ix

                            Case PostingEnums.PostingTypeEnum.Zahlung,
                                 PostingEnums.PostingTypeEnum.ZahlungAufHF
                                IsOK = True

                            Case Else
                                IsOK = False
                        End Select
                    Else
                        If Limited Then
                            Select Case ix
                                Case PostingTypeEnum.Zinsänderung,
                                     PostingTypeEnum.Zinsverjährung,
                                     PostingTypeEnum.Zinstitulierung,
                                     PostingTypeEnum.ZinsenHFManuell,
                                     PostingTypeEnum.ZinsenKostenManuell
                                    IsOK = False
                            End Select
                        End If
                    End If
                    If IsOK Then
                        dr = .NewRow
                        dr(0) = ix  'enumIX
                        dr(1) = ""
                        ' The display text is read back from the row, so the column holds the same
                        ' text as PostingTypeDisplay.
                        dr(2) = PostingTypeDisplay(CType(dr(0), PostingTypeEnum))
                        .Rows.Add(dr)
                    End If
                Next

                ' AcceptChanges marks the rows as unchanged. The default view is sorted by display
                ' text, not by enum value.
                .AcceptChanges()
                .DefaultView.Sort = "BuchungsTyp"

            End With
        End Sub
        ''' <summary>
        ''' Shares the cached table's DefaultView, so a change to its sort or filter is seen by
        ''' every user of this property.
        ''' </summary>
        Public Shared ReadOnly Property PostingTypeView As System.Data.DataView
            Get
                Return PostingTypes.DefaultView
            End Get
        End Property
        ''' <summary>
        ''' Builds a new, uncached table, so callers may change it without touching the shared one.
        ''' </summary>
        Public Shared Function GetNewPostingTypes(Optional Limited As Boolean = False) As System.Data.DataTable

            Dim dt As New System.Data.DataTable
            FillBuchungsTypen(dt, Limited)

            Return dt
        End Function
        Public Shared Function GetPaymentPostingTypes() As System.Data.DataTable
            Dim dt As New System.Data.DataTable
            FillBuchungsTypen(dt, False, True)

            Return dt
        End Function
        ''' <summary>
        ''' True only for the four types listed, Forderungsänderung, festgesetzteKosten,
        ''' verzinsteKosten and Zinstitulierung; everything else, None included, is False.
        ''' </summary>
        Public Shared Function IsInterested(PostingType As PostingTypeEnum) As Boolean

            Select Case PostingType
                Case PostingTypeEnum.Forderungsänderung,
                     PostingTypeEnum.festgesetzteKosten,
                     PostingTypeEnum.verzinsteKosten,
                     PostingTypeEnum.Zinstitulierung
                    Return True

                Case Else
                    Return False
            End Select

        End Function

        ''' <summary>
        ''' False for the five types listed and True for every other value, None included.
        ''' </summary>
        Public Shared Function IsReferring(PostingType As PostingTypeEnum) As Boolean

            Select Case PostingType
                Case PostingTypeEnum.Forderungsänderung,
                     PostingTypeEnum.festgesetzteKosten,
                     PostingTypeEnum.verzinsteKosten,
                     PostingTypeEnum.unverzinslicheKosten,
                     PostingTypeEnum.ZinsenBisHeute
                    Return False

                Case Else
                    Return True
            End Select

        End Function
        ''' <summary>
        ''' The table is built only on the first access. Limited takes effect only on that call, and
        ''' later calls get the cached table whatever they pass.
        ''' </summary>
        Shared ReadOnly Property PostingTypes(Optional Limited As Boolean = False) As System.Data.DataTable
            Get
                If _PostingTypes Is Nothing Then FillBuchungsTypen(_PostingTypes, Limited)

                Return _PostingTypes

            End Get
        End Property

        ''' <summary>
        ''' Both sides are lower-cased, so the match ignores case. Because the PTD_ and PTXML_
        ''' constants hold the same strings, XML text matches here as well.
        ''' </summary>
        Friend Shared Function GetBuchungsTyp(value As String) As PostingTypeEnum

            Select Case LCase(value)
                Case LCase(PostingTypeDisplay(PostingTypeEnum.Forderungsänderung))
                    Return PostingTypeEnum.Forderungsänderung

                Case LCase(PostingTypeDisplay(PostingTypeEnum.Zinsänderung))
                    Return PostingTypeEnum.Zinsänderung

                Case LCase(PostingTypeDisplay(PostingTypeEnum.Zinstitulierung))
                    Return PostingTypeEnum.Zinstitulierung

                Case LCase(PostingTypeDisplay(PostingTypeEnum.Zinsverjährung))
                    Return PostingTypeEnum.Zinsverjährung

                Case LCase(PostingTypeDisplay(PostingTypeEnum.Zahlung))
                    Return PostingTypeEnum.Zahlung

                Case LCase(PostingTypeDisplay(PostingTypeEnum.ZahlungAufHF))
                    Return PostingTypeEnum.ZahlungAufHF

                Case LCase(PostingTypeDisplay(PostingTypeEnum.unverzinslicheKosten))
                    Return PostingTypeEnum.unverzinslicheKosten

                Case LCase(PostingTypeDisplay(PostingTypeEnum.festgesetzteKosten))
                    Return PostingTypeEnum.festgesetzteKosten

                Case LCase(PostingTypeDisplay(PostingTypeEnum.verzinsteKosten))
                    Return PostingTypeEnum.verzinsteKosten

                Case LCase(PostingTypeDisplay(PostingTypeEnum.ZinsenBisHeute))
                    Return PostingTypeEnum.ZinsenBisHeute

                Case LCase(PostingTypeDisplay(PostingTypeEnum.ZinsenHFManuell))
                    Return PostingTypeEnum.ZinsenHFManuell

                Case LCase(PostingTypeDisplay(PostingTypeEnum.ZinsenKostenManuell))
                    Return PostingTypeEnum.ZinsenKostenManuell

                Case Else
                    ' Text that matches no type is reported through reporting.ErrorMessage, with
                    ' the text included in the message.
                    reporting.ErrorMessage("Fehler in PostingEnums.GetBuchungsTyp(): falscher Buchungstyp ('" & value & "')", Nothing)

            End Select

        End Function

#End Region

#Region "Konstanten"
        ''' <summary>
        ''' Buchungsart textuell als Folge-Buchung
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>Kosten</remarks>
        Private Const PTD_Forderungsänderung = "Forderung"
        ''' <summary>
        ''' Each display constant has a twin in the PTXML_ group below with the same value.
        ''' PostingTypeDisplay and PostingTypeXML each read from their own group.
        ''' </summary>
        Private Const PTD_UnverzinslicheKosten = "Kosten"  ' Nebenforderungen
        Private Const PTD_FestgesetzteKosten = "festgesetzte Kosten"  ' Kosten bis UF
        Private Const PTD_VerzinsteKosten = "verzinste Kosten"  ' Zinsen von Kosten
        Private Const PTD_Zahlung = "Zahlung"
        Private Const PTD_ZahlungAufHF = "Zahlung auf HF"
        Private Const PTD_Zinsänderung = "Zinsänderung"
        Private Const PTD_Zinstitulierung = "Zinstitulierung"
        Private Const PTD_Zinsverjährung = "Zinsverjährung"
        Private Const PTD_ZinsenBisHeute = "Zinsen bis heute"
        Private Const PTD_ZinsenAufHF = "Zinsen auf HF"
        Private Const PTD_ZinsenAufKosten = "Zinsen auf Kosten"

        Private Const PTXML_Forderungsänderung = "Forderung"
        Private Const PTXML_UnverzinslicheKosten = "Kosten"  ' Nebenforderungen
        Private Const PTXML_FestgesetzteKosten = "festgesetzte Kosten"  ' Kosten bis UF
        Private Const PTXML_VerzinsteKosten = "verzinste Kosten"  ' Zinsen von Kosten
        Private Const PTXML_Zahlung = "Zahlung"
        Private Const PTXML_ZahlungAufHF = "Zahlung auf HF"
        Private Const PTXML_Zinsänderung = "Zinsänderung"
        Private Const PTXML_Zinstitulierung = "Zinstitulierung"
        Private Const PTXML_Zinsverjährung = "Zinsverjährung"
        Private Const PTXML_ZinsenBisHeute = "Zinsen bis heute"
        Private Const PTXML_ZinsenAufHF = "Zinsen auf HF"
        Private Const PTXML_ZinsenAufKosten = "Zinsen auf Kosten"

#End Region

        ''' <summary>
        ''' Maps the 12 listed types to text. Any other value, such as None or Regular, returns the
        ''' fixed error text, which GetBuchungsTyp would not match.
        ''' </summary>
        Public Shared Function PostingTypeDisplay(BuchArt As PostingTypeEnum) As String

            Select Case BuchArt
                Case PostingEnums.PostingTypeEnum.Forderungsänderung
                    Return PTD_Forderungsänderung

                Case PostingEnums.PostingTypeEnum.unverzinslicheKosten
                    Return PTD_UnverzinslicheKosten

                Case PostingEnums.PostingTypeEnum.festgesetzteKosten
                    Return PTD_FestgesetzteKosten

                Case PostingEnums.PostingTypeEnum.verzinsteKosten
                    Return PTD_VerzinsteKosten

                Case PostingEnums.PostingTypeEnum.Zahlung
                    Return PTD_Zahlung

                Case PostingEnums.PostingTypeEnum.ZahlungAufHF
                    Return PTD_ZahlungAufHF

                Case PostingEnums.PostingTypeEnum.Zinsänderung
                    Return PTD_Zinsänderung

                Case PostingEnums.PostingTypeEnum.Zinstitulierung
                    Return PTD_Zinstitulierung

                Case PostingEnums.PostingTypeEnum.Zinsverjährung
                    Return PTD_Zinsverjährung

                Case PostingEnums.PostingTypeEnum.ZinsenBisHeute
                    Return PTD_ZinsenBisHeute

                Case PostingEnums.PostingTypeEnum.ZinsenHFManuell
                    Return PTD_ZinsenAufHF

                Case PostingEnums.PostingTypeEnum.ZinsenKostenManuell
                    Return PTD_ZinsenAufKosten

                Case Else
                    Return "Falscher PostingType"

            End Select

        End Function
        ''' <summary>
        ''' Friend counterpart of PostingTypeDisplay that returns the XML constants. Unlisted values
        ''' get the same error text.
        ''' </summary>
        Friend Shared Function PostingTypeXML(BuchArt As PostingTypeEnum) As String

            Select Case BuchArt
                Case PostingEnums.PostingTypeEnum.Forderungsänderung
                    Return PTXML_Forderungsänderung

                Case PostingEnums.PostingTypeEnum.unverzinslicheKosten
                    Return PTXML_UnverzinslicheKosten

                Case PostingEnums.PostingTypeEnum.festgesetzteKosten
                    Return PTXML_FestgesetzteKosten

                Case PostingEnums.PostingTypeEnum.verzinsteKosten
                    Return PTXML_VerzinsteKosten

                Case PostingEnums.PostingTypeEnum.Zahlung
                    Return PTXML_Zahlung

                Case PostingEnums.PostingTypeEnum.ZahlungAufHF
                    Return PTXML_ZahlungAufHF

                Case PostingEnums.PostingTypeEnum.Zinsänderung
                    Return PTXML_Zinsänderung

                Case PostingEnums.PostingTypeEnum.Zinstitulierung
                    Return PTXML_Zinstitulierung

                Case PostingEnums.PostingTypeEnum.Zinsverjährung
                    Return PTXML_Zinsverjährung

                Case PostingEnums.PostingTypeEnum.ZinsenBisHeute
                    Return PTXML_ZinsenBisHeute

                Case PostingEnums.PostingTypeEnum.ZinsenHFManuell
                    Return PTXML_ZinsenAufHF

                Case PostingEnums.PostingTypeEnum.ZinsenKostenManuell
                    Return PTXML_ZinsenAufKosten

                Case Else
                    Return "Falscher PostingType"

            End Select

        End Function

        ''' <summary>
        ''' Matches the exact resource strings and covers only the eight types listed. Any other
        ''' text returns None rather than raising an error.
        ''' </summary>
        Public Shared Function BuchungsArtFromString(BuchungsDisplay As String) As PostingTypeEnum

            Select Case BuchungsDisplay
                Case My.Resources.DisplayTextBuchungsArtForderungsaenderung
                    Return PostingTypeEnum.Forderungsänderung
                Case My.Resources.DisplayTextBuchungsArtUnverzinslicheKosten
                    Return PostingTypeEnum.unverzinslicheKosten
                Case My.Resources.DisplayTextBuchungsArtVerzinslicheKosten
                    Return PostingTypeEnum.festgesetzteKosten
                Case My.Resources.DisplayTextBuchungsArtZahlung
                    Return PostingTypeEnum.Zahlung
                Case My.Resources.DisplayTextBuchungsArtZahlungAufHF
                    Return PostingTypeEnum.ZahlungAufHF
                Case My.Resources.DisplayTextBuchungsArtZinsaenderung
                    Return PostingTypeEnum.Zinsänderung
                Case My.Resources.DisplayTextBuchungsArtZinsenHFManuell
                    Return PostingTypeEnum.ZinsenHFManuell

                Case My.Resources.DisplayTextBuchungsArtZinsenKostenManuell
                    Return PostingTypeEnum.ZinsenKostenManuell
                Case Else
                    Return PostingTypeEnum.None
            End Select

        End Function

        <Flags>
        Public Enum PostingAddFlags
            NORMAL = 0
            XMLREADING = 1
            SIMULATION = 2
        End Enum

        <Flags>
        Public Enum PostingBaseTypeEnum
            ''' <summary>
            ''' Several members are combinations of others: Reposting 3 = Debit Or Payment,
            ''' InterestManual 5 = InterestChange Or Debit, All 7 = Debit Or Payment Or
            ''' InterestChange, RegularDebit 9 = Regular Or Debit, and RegularPayment 10 = Regular
            ''' Or Payment.
            ''' </summary>
            Adjustment = -1
            None = 0
            Debit = 1
            Payment = 2
            Reposting = 3
            InterestChange = 4
            InterestManual = 5
            All = 7
            Regular = 8
            RegularDebit = 9
            RegularPayment = 10
        End Enum

        Public Enum PostingDebitGroup
            Nach367 = 0
            UnverzinslicheKosten = 1
            ZinsenAufKosten = 2
            FestgesetzteKosten = 3
            ZinsenAufHF = 4
            Hauptforderung = 5
        End Enum

        <Flags>
        Public Enum PostingTypeEnum
            ''' <summary>
            ''' The types 1 through 12 fit in the low four bits, so the Regular bit (32) never
            ''' overlaps them.
            ''' </summary>
            None = 0
            Forderungsänderung = 1
            Zahlung = 2
            ZahlungAufHF = 3
            festgesetzteKosten = 4
            verzinsteKosten = 5
            unverzinslicheKosten = 6
            Zinsänderung = 7
            Zinsverjährung = 8
            Zinstitulierung = 9
            ZinsenBisHeute = 10
            ZinsenHFManuell = 11
            ZinsenKostenManuell = 12
            Regular = 32
        End Enum

    End Class
End Namespace
