' Keeps the shared list of base interest rates, keyed by start date, and decides when a newer EZB
' rate should be fetched. Initialize or ReadEZBDataTable fills the list, and the lookups read
' entry 0 as the newest change, so the list must sort newest first. LoadPartsIfNecessary passes a
' chain of gates: an expected change date that has arrived, a license check, and a newer rate
' announced in the web product info. Only then does it call read_ezb, which parses the JSON and
' hands unknown dates to UpdateBaserates to merge and write to the EZB XML file.
Namespace FA367.DocServer
Public Class InterestManager

    ''' <summary>
    ''' Stays Nothing until Initialize runs, and BaseRates_loaded tests exactly that.
    ''' </summary>
    Private Shared _BaseRates As SortedList(Of Date, BaseRateDefinition.BaseRate)

    ''' <summary>
    ''' Holds the expected spacing between rate changes as an interval plus a unit count;
    ''' NextExpectedInterestChangeDate reads it and XmlWriteElement writes it out.
    ''' </summary>
    Private Shared _BaseRateChangeCycleRepitition As New Repitition

    Private Sub New()

    End Sub

    Friend Shared Sub Initialize(ByVal BaseRates As SortedList(Of Date, BaseRateDefinition.BaseRate))
        _BaseRates = BaseRates
        ' Exceptions from CheckBaserates are swallowed, so the check never stops initialization.
        Try
            CheckBaserates()
        Catch ex As Exception

        End Try
    End Sub

    Public Shared Function CheckBaserates() As Boolean
        Dim ret As Boolean = False

        Return ret
    End Function

    Public Shared Property BaseRateChangeCycleUnits() As Integer
        Get
            Return _BaseRateChangeCycleRepitition.CycleUnits
        End Get
        Set(ByVal value As Integer)
            _BaseRateChangeCycleRepitition.CycleUnits = value
        End Set
    End Property
    Public Shared Property BaseRateChangeCycle() As DateInterval
        Get
            Return _BaseRateChangeCycleRepitition.Cycle
        End Get
        Set(ByVal value As DateInterval)
            _BaseRateChangeCycleRepitition.Cycle = value
        End Set
    End Property

    Public Shared Function LoadPartsIfNecessary(Optional ByVal force As Boolean = False) As Boolean
        ' Every guard returns False, meaning nothing was loaded; the order matters because later
        ' steps use the expected change date and the SuS date found by earlier ones.
        If Not BaseRates_loaded Then Return False
        If BaseRates Is Nothing OrElse BaseRates.Count = 0 Then Return False

        ' 1. Check whether EZB date is overdue
        ' The next date of EZB change
        Dim dateNextChange As Date? = NextExpectedInterestChangeDate()

        ' Ist er spaeter als HEUTE (Frist abgelaufen) oder gibt es keinen Zinsaenderungshistorie
        If Not dateNextChange.HasValue OrElse dateNextChange.Value > Today Then Return False

        ' has SuS expired?
        Dim dateSusExpiration As Date?
        ' On success dateSusExpiration holds a value no earlier than dateNextChange, and read_ezb
        ' uses it as the newest start date it accepts.
        If Not AutomaticEzbLoadAllowed(dateNextChange.Value, dateSusExpiration) Then Return False

        ' 2. Daten aus dem Web abrufen
        ' ist ezb neuer als gefordert?
        If GARDALOR.Recht.Api.webData.ProductInfo Is Nothing OrElse GARDALOR.Recht.Api.webData.ProductInfo.ezb Is Nothing Then Return False
        Dim ezb As GARDALOR.Recht.Api.api_fa367ezb = GARDALOR.Recht.Api.webData.ProductInfo.ezb
        If ezb.gueltig_ab < dateNextChange.Value Then Return False

        If BaseRates.ContainsKey(ezb.gueltig_ab) Then Return False

        ' Without force, a retrieval already recorded for today plus a cached JSON means no new
        ' fetch.
        If force OrElse
            My.Settings.api_ezb__last_retrieve < Today OrElse
            My.Settings.api_ezb__JSON = "" Then
            Return read_ezb(dateSusExpiration.Value)
        End If
        Return False
    End Function

    ''' <summary>
    ''' Allows an automatic load only for a valid, activated license whose SuS date reaches ezbDate;
    ''' any exception during the check counts as not allowed.
    ''' </summary>
    Private Shared Function AutomaticEzbLoadAllowed(ezbDate As Date, ByRef susDate As Date?) As Boolean
        Try
            Dim lc As GARDALOR.Recht.Api.LicenseCheck.License = New GARDALOR.Recht.Api.LicenseCheck.License(My.Settings.LicenseKey, My.Settings.ActivationKey)
            susDate = lc.SusDate
            Return lc.IsLicenseValid() AndAlso lc.IsActivated AndAlso susDate.HasValue AndAlso susDate.Value >= ezbDate
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Shared Function NextExpectedInterestChangeDate() As Date?
        ' Liegt der Zeitpunkt der nächsten Zinsaenderung vor dem heutigen Tag?
        ' Retrieves the date of the next interest change
        If Not BaseRates_loaded Then Return Nothing
        If BaseRates Is Nothing OrElse BaseRates.Count = 0 Then Return Nothing

        Dim lastChangeDate As Date = LastInterestChangeDate()
        If lastChangeDate = Date.MinValue Then Return Nothing
        ' Example: with Cycle set to months and CycleUnits 6, the next change is expected six
        ' months after the newest entry; DateAdd moves to the month's last day when that day
        ' number does not exist.
        Return DateAdd(_BaseRateChangeCycleRepitition.Cycle, _BaseRateChangeCycleRepitition.CycleUnits, lastChangeDate)
    End Function

    Private Shared Function read_ezb(maximumDate As Date) As Boolean
        ' returns a flag whether new EZB data were found
        Dim newValueFound As Boolean = False

        Dim ezb As New GARDALOR.Recht.Api.api_ezb
        Dim json As String = ezb.JSON_API
        Dim ezbList As List(Of GARDALOR.Recht.Api.api_fa367ezb) = Nothing
        Dim ezbByDate As SortedList(Of Date, GARDALOR.Recht.Api.api_fa367ezb) = Nothing

        ' The web response is used first, and the cached JSON only when the response is empty. A
        ' parse failure leaves ezbList Nothing, so no rates change, yet SAVE_JSON still runs.
        If json <> "" OrElse My.Settings.api_ezb__JSON <> "" Then
            If json = "" Then json = My.Settings.api_ezb__JSON

            If json <> "" Then
                Try
                    ezbList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of GARDALOR.Recht.Api.api_fa367ezb))(json)
                Catch ex As Exception
                End Try
            End If

            ezbByDate = New SortedList(Of Date, GARDALOR.Recht.Api.api_fa367ezb)
            If Not ezbList Is Nothing Then
                For Each ezbe In ezbList
                    ' Entries that start after maximumDate are ignored. The first accepted entry
                    ' newer than the newest stored rate sets the flag and becomes
                    ' webData.EZB_NewValue, and later entries do not replace it; for repeated
                    ' dates the first entry wins.
                    If ezbe.gueltig_ab <= maximumDate Then
                        If Not newValueFound Then
                            ' is there an EZB value available that is newer than the first entry in the database?
                            ' Then raise a flag...
                            Dim maxDB As KeyValuePair(Of Date, BaseRateDefinition.BaseRate) = Nothing
                            For Each maxDB In BaseRates ' es kommt aber nur das 1. Element in Betracht
                                Exit For
                            Next
                            If maxDB.Key < ezbe.gueltig_ab Then
                                newValueFound = True
                                GARDALOR.Recht.Api.webData.EZB_NewValue = ezbe
                            End If
                        End If
                        If Not ezbByDate.ContainsKey(ezbe.gueltig_ab) Then ezbByDate.Add(ezbe.gueltig_ab, ezbe)
                    End If
                Next
                ' UpdateBaserates can also set newValueFound, through its ByRef parameter, when it
                ' adds a date that was missing.
                UpdateBaserates(ezbByDate, newValueFound)
            End If
        End If

        ezb.SAVE_JSON()

        Return newValueFound
    End Function

    Public Shared Function LastInterestChangeDate() As Date
        If _BaseRates.Count > 0 Then
            ' An empty list gives Date.MinValue, which NextExpectedInterestChangeDate treats as
            ' having no history.
            Return _BaseRates.Values(0).GueltigAb
        Else
            Return Date.MinValue
        End If
    End Function


    Public Shared Function GetBaseRateAt(ByVal Datum As Date, ByVal VerzinsungsTag As Configuration.VerzinsungsTag) As Decimal
        ' Walks from the newest rate down and returns the first one whose start, adjusted for the
        ' interest-day setting, is on or before Datum; if none qualifies, the function falls
        ' through and returns 0.
        For Each br As BaseRateDefinition.BaseRate In _BaseRates.Values
            If br.GueltigAbBereinigt(VerzinsungsTag) <= Datum Then Return br.Zinssatz
        Next
    End Function
    Public Shared Function GetBaseRateAt(ByVal Datum As Date, ByVal doc367 As Document) As Decimal
        Return GetBaseRateAt(Datum, doc367.Head.Verzinsungstag)
    End Function

    Friend Shared Sub UpdateBaserates(ByVal slod As SortedList(Of Date, GARDALOR.Recht.Api.api_fa367ezb), ByRef newValueAppeared As Boolean)
        ' sets the flag when a new value was appended
        If slod Is Nothing OrElse slod.Count = 0 Then Exit Sub
        ' Nothing is merged into an empty list. Only missing dates are added, so existing rates
        ' stay as they are, the flag is only ever set to True, and the XML file is written only
        ' after an addition.
        If _BaseRates Is Nothing OrElse _BaseRates.Count = 0 Then Exit Sub

        Dim flagChanged As Boolean = False

        ' alle einzelnen Daten übernehmen
        For Each kvp In slod
            If Not _BaseRates.ContainsKey(kvp.Key) Then
                flagChanged = True
                _BaseRates.Add(kvp.Key, New BaseRateDefinition.BaseRate(kvp.Value))
            End If
        Next

        ' save the settings, if necessary
        If flagChanged Then
            newValueAppeared = True
            Configuration.XMLWriteEZB(Configuration.EzbFileName)
        End If
    End Sub


    Public Shared Sub ReadEZBDataTable(ByVal dtZinsaenderungen As DataTable)
        ' Clearing keeps the list's own sort order, and CurrentRows skips deleted rows. A repeated
        ' GültigAb value makes Add throw, which leaves the list only partly filled.
        _BaseRates.Clear()

        Dim dv As New DataView(dtZinsaenderungen, "", "", DataViewRowState.CurrentRows)
        With dv.ToTable
            For i = 0 To .Rows.Count - 1
                Dim br As New BaseRateDefinition.BaseRate
                With .Rows(i)
                    br.GueltigAb = .Item("GültigAb")
                    br.Zinssatz = .Item("Zinssatz")
                End With
                _BaseRates.Add(br.GueltigAb, br)
            Next
        End With ' dv.ToTable
    End Sub

    Public Shared ReadOnly Property BaseRates_loaded() As Boolean
        Get
            Return _BaseRates IsNot Nothing
        End Get
    End Property
    Public Shared ReadOnly Property BaseRates() As SortedList(Of Date, BaseRateDefinition.BaseRate)
        Get
            If _BaseRates Is Nothing Then
                reporting.ErrorMessage("Fehlende Basiszinsen in InterestManager.BaseRates (_BaseRates = Nothing)", New NullReferenceException())
            End If
            Return _BaseRates
        End Get
    End Property
    Public Shared Function GetBaseRates(ByVal From As Date, ByVal [Until] As Date, ByVal doc367 As Document) As SortedList(Of Date, BaseRateDefinition.BaseRate)
        If _BaseRates Is Nothing Then
            reporting.ErrorMessage("Fehlende Basiszinsen in InterestManager.BaseRates (_BaseRates = Nothing)", Nothing)
        End If

        Dim ret As New SortedList(Of Date, BaseRateDefinition.BaseRate)
        Dim stack As New Stack
        ' The loop runs newest first: it skips rates starting at or after Until and stops at the
        ' first one on or before From, so it keeps only changes strictly between the two dates.
        For Each br As BaseRateDefinition.BaseRate In _BaseRates.Values
            If br.GueltigAb >= [Until] Then Continue For
            If br.GueltigAb <= From Then Exit For
            stack.Push(br)
        Next
        ' The result uses the default ascending comparer, so it runs oldest first.
        While stack.Count <> 0
            Dim br As BaseRateDefinition.BaseRate = stack.Pop
            ret.Add(br.GueltigAb, br)
        End While
        Return ret
    End Function

    Public Shared Function IsInterestRateChangeOverdue() As Boolean
        Dim dateNextChange As Date? = NextExpectedInterestChangeDate()
        If dateNextChange.HasValue AndAlso dateNextChange.Value <= Today Then Return True
        Return False
    End Function

#Region "XML"
    Friend Shared Function getXmlElementName() As String
        Return "Turnus"
    End Function

    Friend Shared Sub XmlWriteElement(ByVal xmlTextWriter As System.Xml.XmlTextWriter)
        With xmlTextWriter
            .WriteStartElement(getXmlElementName)
            ' Both attributes go on one Turnus element, and the DateInterval is written as its
            ' number.
            .WriteAttributeString("Interval", _BaseRateChangeCycleRepitition.Cycle)
            .WriteAttributeString("IntervalEinheiten", _BaseRateChangeCycleRepitition.CycleUnits)
            .WriteEndElement()
        End With
    End Sub
#End Region

End Class
End Namespace
