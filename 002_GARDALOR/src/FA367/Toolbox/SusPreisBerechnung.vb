Namespace FA367.Toolbox
''' <summary>
''' Berechnungslogik für SUS-Verlängerungen gemäß FA367_Preise.gsheet.
''' Deterministisch: Alle Werte stark typisiert, keine Zellzugriffe.
''' </summary>
Public Class SusPreisBerechnung

    ' === Eingabewerte ===

    ''' <summary>
    ''' Ablaufdatum der alten SUS (vom Kunden angegeben).
    ''' </summary>
    Public Property SusAblaufDatum As Date

    ''' <summary>
    ''' True = Professional Plus (Forderungsmanager), False = Professional (Forderungsaufstellung).
    ''' </summary>
    Public Property IsForderungsmanager As Boolean

    ''' <summary>
    ''' Anzahl der Lizenzen. Wird von der UI aus dem globalen Lizenzparameter gelesen (NumOfLicensesUpDown).
    ''' </summary>
    Public Property AnzahlLizenzen As Integer = 1

    ''' <summary>
    ''' Gewünschte Vertrags-Laufzeit in Jahren: 1 = 1 Jahr, 2 = 2 Jahre, 3 = 3 Jahre.
    ''' </summary>
    Public Property LaufzeitJahre As Integer = 1

    ' === Ausgabewerte (werden von Berechnen() gesetzt) ===

    ''' <summary>Listenpreis-Spalte 2 aus Basis-Tabelle (agPreise).</summary>
    Public ReadOnly Property Listenpreis As Decimal
        Get
            Return _Listenpreis
        End Get
    End Property
    Private _Listenpreis As Decimal

    ''' <summary>Rabatt basierend auf Laufzeit (agPreise D40/D41).</summary>
    Public ReadOnly Property LaufzeitRabatt As Decimal
        Get
            Return _LaufzeitRabatt
        End Get
    End Property
    Private _LaufzeitRabatt As Decimal

    ''' <summary>Basis-Jahrespreis je Lizenz = Listenpreis - LaufzeitRabatt (agPreise D37).</summary>
    Public ReadOnly Property BasisJahrespreis As Decimal
        Get
            Return _BasisJahrespreis
        End Get
    End Property
    Private _BasisJahrespreis As Decimal

    ''' <summary>Basis-Gesamt netto = BasisJahrespreis * Laufzeit * Lizenzen (Deklarationsteil D33).</summary>
    Public ReadOnly Property BasisGesamt As Decimal
        Get
            Return _BasisGesamt
        End Get
    End Property
    Private _BasisGesamt As Decimal

    ''' <summary>Tage seit Ablauf der SUS.</summary>
    Public ReadOnly Property TageAbgelaufen As Integer
        Get
            Return _TageAbgelaufen
        End Get
    End Property
    Private _TageAbgelaufen As Integer

    ''' <summary>Monate abgelaufen (TageAbgelaufen / 30).</summary>
    Public ReadOnly Property MonateAbgelaufen As Integer
        Get
            Return _MonateAbgelaufen
        End Get
    End Property
    Private _MonateAbgelaufen As Integer

    ''' <summary>Rechnungszone: 1 = Kulanz, 2 = Nachberechnung, 3 = individuell.</summary>
    Public ReadOnly Property Zone As Integer
        Get
            Return _Zone
        End Get
    End Property
    Private _Zone As Integer

    ''' <summary>Nachberechnungsmonate (nur bei Zone 2): MonateAbgelaufen - 2.</summary>
    Public ReadOnly Property NachberechnungsMonate As Integer
        Get
            Return _NachberechnungsMonate
        End Get
    End Property
    Private _NachberechnungsMonate As Integer

    ''' <summary>Nachberechnungspreis brutto (nur bei Zone 2, Tabelle7 M42).</summary>
    Public ReadOnly Property NachberechnungBrutto As Decimal
        Get
            Return _NachberechnungBrutto
        End Get
    End Property
    Private _NachberechnungBrutto As Decimal

    ''' <summary>Rabattfaktor auf Nachberechnungspreis (nur bei Zone 2, Tabelle7 M43).</summary>
    Public ReadOnly Property NachberechnungRabattFaktor As Decimal
        Get
            Return _NachberechnungRabattFaktor
        End Get
    End Property
    Private _NachberechnungRabattFaktor As Decimal

    ''' <summary>Nachberechnung netto gesamt (nur bei Zone 2, Tabelle7 M44).</summary>
    Public ReadOnly Property NachberechnungGesamt As Decimal
        Get
            Return _NachberechnungGesamt
        End Get
    End Property
    Private _NachberechnungGesamt As Decimal

    ''' <summary>Gesamtpreis netto = BasisGesamt + NachberechnungGesamt (Tabelle7 Gesamt I48).</summary>
    Public ReadOnly Property GesamtpreisNetto As Decimal
        Get
            Return _GesamtpreisNetto
        End Get
    End Property
    Private _GesamtpreisNetto As Decimal

    ''' <summary>Neues SUS-Ablaufdatum = Laufzeitbeginn + LaufzeitJahre (Tabelle7 L51).</summary>
    Public ReadOnly Property NeueSusLaufzeitBis As Date
        Get
            Return _NeueSusLaufzeitBis
        End Get
    End Property
    Private _NeueSusLaufzeitBis As Date

    ''' <summary>
    ''' Berechnet alle Preise, SUS-Ablauf-Zone und Nachberechnung.
    ''' Vor dem Aufruf müssen SusAblaufDatum, IsForderungsmanager, 
    ''' AnzahlLizenzen und LaufzeitJahre gesetzt sein.
    ''' </summary>
    Public Sub Berechnen()
        ' === Schritt 1: Basis-Listenpreis ===
        If IsForderungsmanager Then
            ' Per licence and year. Bruttopreis per month in step 8 is derived from this, e.g. 120
            ' * 0.05 = 6.
            _Listenpreis = 120D
        Else
            _Listenpreis = 100D
        End If

        ' === Schritt 2: Laufzeitrabatt (agPreise D40) ===
        Select Case LaufzeitJahre
            Case 2
                _LaufzeitRabatt = 5D
            Case 3
                _LaufzeitRabatt = 10D
            ' Any LaufzeitJahre other than 2 or 3 gets no discount but still scales BasisGesamt. A
            ' value of 0 makes BasisGesamt 0.
            Case Else
                _LaufzeitRabatt = 0D    ' keine Rabattierung bei 1 Jahr
        End Select

        ' === Schritt 3: Basis-Jahrespreis (agPreise D37) ===
        _BasisJahrespreis = _Listenpreis - _LaufzeitRabatt

        ' === Schritt 4: Basis-Gesamt netto (Tabelle7 D33) ===
        _BasisGesamt = _BasisJahrespreis * LaufzeitJahre * AnzahlLizenzen

        ' === Schritt 5: Neues SUS-Ablaufdatum (Tabelle7 L51) ===
        _NeueSusLaufzeitBis = DateAdd(DateInterval.Year, LaufzeitJahre, SusAblaufDatum)

        ' === Schritt 6: Tage und Monate seit SUS-Ablauf ===
        _TageAbgelaufen = CInt(Math.Max(0, DateDiff(DateInterval.Day, SusAblaufDatum, Today)))
        ' Any started 30-day block counts as a full month. Example: 60 days gives 2 (zone 1),
        ' while 61 days gives ceiling(2.03) = 3 (zone 2).
        _MonateAbgelaufen = CInt(Math.Ceiling(_TageAbgelaufen / 30.0))

        ' === Schritt 7: Rechnungszone ===
        If _MonateAbgelaufen <= 2 Then
            _Zone = 1   ' Kulanzzone (keine Nachberechnung)
        ElseIf _MonateAbgelaufen <= 12 Then
            _Zone = 2   ' Nachberechnungszone
        Else
            ' No back-charge is computed in zone 3, so GesamtpreisNetto holds only BasisGesamt.
            _Zone = 3   ' Verkauf übernimmt Angebot / Kundensupport verständigt
        End If

        ' === Schritt 8: Nachberechnung (nur bei Zone 2, Tabelle7 M40-M44) ===
        _NachberechnungsMonate = 0
        _NachberechnungBrutto = 0D
        _NachberechnungRabattFaktor = 1D
        _NachberechnungGesamt = 0D

        ' Example: Plus edition, 2 licences, 2 years, 100 days expired. Months = ceiling(3.33) = 4
        ' and back-charge months = 2. Brutto = 6 * 2 * 2 = 24, and 24 * 0.6 gives 14.40. Basis =
        ' 115 * 2 * 2 = 460, so the total is 474.40.
        If _Zone = 2 Then
            ' Brutto-Preis pro Monat/Lizenz: Listenpreis * 0,05 (M41)
            Dim bruttoProMonat As Decimal = _Listenpreis * 0.05D

            ' Nachberechnungsmonate (M40)
            _NachberechnungsMonate = _MonateAbgelaufen - 2

            ' Nachberechnungspreis brutto (M42)
            _NachberechnungBrutto = bruttoProMonat * _NachberechnungsMonate * AnzahlLizenzen

            ' Rabattfaktor auf Nachberechnung (M43)
            Select Case LaufzeitJahre
                Case 2
                    _NachberechnungRabattFaktor = 0.6D   ' 60% der Nachberechnung
                Case 3
                    ' This waives the back-charge entirely, while NachberechnungBrutto still shows
                    ' the undiscounted amount.
                    _NachberechnungRabattFaktor = 0D     ' 100% Rabatt
                Case Else
                    _NachberechnungRabattFaktor = 1D
            End Select

            ' Nachberechnung netto gesamt (M44)
            _NachberechnungGesamt = Math.Round(_NachberechnungBrutto * _NachberechnungRabattFaktor, 2)
        End If

        ' === Schritt 9: Gesamtpreis netto (Tabelle7 I48) ===
        _GesamtpreisNetto = _BasisGesamt + _NachberechnungGesamt
    End Sub

    ''' <summary>
    ''' Lesbare Zonen-Bezeichnung.
    ''' </summary>
    Public ReadOnly Property ZoneBezeichnung As String
        Get
            ' _Zone is 0 until Berechnen runs, so before that the Case Else label is shown.
            Select Case _Zone
                Case 1 : Return "Kulanzzone (keine Nachberechnung)"
                Case 2 : Return "Nachberechnungszone"
                Case Else : Return "Individuelles Angebot erforderlich"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Lesbare Editions-Bezeichnung.
    ''' </summary>
    Public ReadOnly Property EditionBezeichnung As String
        Get
            If IsForderungsmanager Then
                Return "Professional Plus (Forderungsmanager)"
            Else
                Return "Professional (Forderungsaufstellung)"
            End If
        End Get
    End Property

End Class
End Namespace
