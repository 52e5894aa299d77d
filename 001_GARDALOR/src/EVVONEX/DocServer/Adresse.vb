' Holds one address with name, postal, contact and bank fields, and tracks whether any of them
' changed. The XML element name is given to the constructor or by LoadFrom, and XmlWriteElement
' writes all fields as attributes of that element. Setters raise the shared dirty flag only when
' the new value differs, and the flag stays raised until resetDirty. LoadFrom and Anonymisieren
' assign through the same setters, so they mark the instance dirty only where a value really
' changes.
Imports GARDALOR.EVVONEX.DocServer


Namespace EVVONEX.DocServer
Public Class Adresse
    Implements Interfaces.ISerializable

    ''' <summary>
    ''' Setters OR into this flag, so no later assignment can clear it; only resetDirty does.
    ''' </summary>
    Private _dirty As Boolean = False

    ''' <summary>
    ''' Used as the element name by getXmlElementName and XmlWriteElement; only the constructor and
    ''' LoadFrom set it.
    ''' </summary>
    Private _xmlAdressBezeichnung As String
    Private _an As String = ""
    Private _titel As String = ""
    Private _vorname As String = ""
    Private _name As String = ""
    Private _zusatz As String = ""
    Private _strasse As String = ""
    Private _plz As String = ""
    Private _ort As String = ""
    ''' <summary>
    ''' Defaults to "D", the same value Anonymisieren restores.
    ''' </summary>
    Private _land As String = "D"
    Private _zuHaenden As String = ""
    Private _name2 As String = ""
    Private _zeichen As String = ""

    ''' <summary>
    ''' These four fields have no initializer and start as Nothing; only the Debitor getter turns
    ''' Nothing into "".
    ''' </summary>
    Private _Debitor As String
    Private _BetID As String
    Private _Kurzname As String = ""
    Private _EMail As String
    Private _GesetzlicherVertreter As String
    Private _VorsteuerAbzug As Boolean
    Private _IhrZeichen As String = ""  ' datasource_master

    Private _IBAN As String = ""   ' Info für Teilnehmer
    Private _BIC As String = ""      ' Info für Teilnehmer
    Private _BANK As String = ""
    Private _KontoInhaber As String = ""    ' Info für Teilnehmer
    Private _Memo As String = ""     ' Info für Teilnehmer

    ''' <summary>
    ''' Setters never raise this event; it fires only when RaiseEventChanged is called.
    ''' </summary>
    Friend Event changed(ByVal sender As Object, ByVal eventargs As System.EventArgs)

    Sub New(ByVal Adressbezeichnung As String)
        _xmlAdressBezeichnung = Adressbezeichnung
    End Sub

    Property GesetzlicherVertreter As String
        Get
            Return _GesetzlicherVertreter
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and "" as equal, so assigning "" over Nothing
            ' does not mark the instance dirty.
            If value <> _GesetzlicherVertreter Then
                _GesetzlicherVertreter = value
                _dirty = True
            End If
        End Set
    End Property

    Property VorsteuerAbzug As Boolean
        Get
            Return _VorsteuerAbzug
        End Get
        Set(ByVal value As Boolean)
            If value <> _VorsteuerAbzug Then
                _VorsteuerAbzug = value
                _dirty = True
            End If
        End Set
    End Property

    Public Property Kurzname() As String
        Get
            ' An empty short name falls back to Name, so callers always get a label while the
            ' stored short name may still be empty.
            If _Kurzname <> "" Then
                Return _Kurzname
            Else
                Return _name
            End If
        End Get
        Set(ByVal value As String)
            If value <> _Kurzname Then
                _Kurzname = value
                _dirty = True
            End If
        End Set
    End Property

    Property Zeichen As String
        Get
            Return _zeichen
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _zeichen
            _zeichen = Value
        End Set
    End Property

    Property Name2 As String
        Get
            Return _name2
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _name2
            _name2 = Value
        End Set
    End Property

    Property zuHaenden As String
        Get
            Return _zuHaenden
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _zuHaenden
            _zuHaenden = Value
        End Set
    End Property

    Public Property An() As String
        Get
            Return _an
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _an
            _an = Value
        End Set
    End Property

    Public Property Titel() As String
        Get
            Return _titel
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _titel
            _titel = Value
        End Set
    End Property

    Public Property Vorname() As String
        Get
            Return _vorname
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _vorname
            _vorname = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _name
            _name = Value
        End Set
    End Property

    Public Property Zusatz() As String
        Get
            Return _zusatz
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _zusatz
            _zusatz = Value
        End Set
    End Property

    Public Property Strasse() As String
        Get
            Return _strasse
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _strasse
            _strasse = Value
        End Set
    End Property


    Public Property PLZ() As String
        Get
            Return _plz
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _plz
            _plz = Value
        End Set
    End Property

    Public Property Ort() As String
        Get
            Return _ort
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _ort
            _ort = Value
        End Set
    End Property

    Public Property Land() As String
        Get
            Return _land
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _land
            _land = Value
        End Set
    End Property

    Public Property Debitor() As String
        Get
            ' Stores "" in place of Nothing without touching the dirty flag, so reading Debitor
            ' never makes the instance dirty.
            If _Debitor Is Nothing Then
                _Debitor = ""
            End If
            Return _Debitor
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _Debitor
            _Debitor = Value
        End Set
    End Property

    Public Property ID() As String
        Get
            Return _BetID
        End Get
        Set(ByVal value As String)
            _dirty = _dirty Or value <> _BetID
            _BetID = value
        End Set
    End Property

    Public Property EMail As String
        Get
            Return _EMail
        End Get
        Set(ByVal value As String)
            _dirty = _dirty Or value <> _EMail
            _EMail = value
        End Set
    End Property

    Public Property IBAN() As String
        Get
            Return _IBAN
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _IBAN
            _IBAN = Value
        End Set
    End Property

    Public Property BIC() As String
        Get
            Return _BIC
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _BIC
            _BIC = Value
        End Set
    End Property

    Public Property BANK() As String
        Get
            Return _BANK
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _BANK
            _BANK = Value
        End Set
    End Property

    Public Property KontoInhaber() As String
        Get
            Return _KontoInhaber
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _KontoInhaber
            _KontoInhaber = Value
        End Set
    End Property

    Public Property Memo() As String
        Get
            Return _Memo
        End Get
        Set(ByVal Value As String)
            _dirty = _dirty Or Value <> _Memo
            _Memo = Value
        End Set
    End Property

    Public ReadOnly Property IsDirty As Boolean
        Get
            Return _dirty
        End Get
    End Property

    Sub resetDirty()
        _dirty = False
    End Sub

    Public Function DisplayName() As String
        ' Joins An, Titel, Vorname and Name with single spaces, trimming each part and every
        ' intermediate result so empty parts leave no doubled or edge spaces. For example "A", "",
        ' "B", "C" first gives "A " from An and Titel, which is trimmed to "A", then "A B", then
        ' "A B C".
        Return _
        LTrim(RTrim(LTrim(RTrim(RTrim(LTrim(LTrim(RTrim(_an)) + " " + LTrim(RTrim(_titel)))) + " " + LTrim(RTrim(_vorname)))) + " " + LTrim(RTrim(_name))))
    End Function

    Public Function DisplayNameShort() As String
        ' Applies the same joining and trimming as DisplayName but starts at Titel, so An is left
        ' out.
        Return _
          LTrim(RTrim(LTrim(RTrim(RTrim(LTrim("" + LTrim(RTrim(_titel)))) + " " + LTrim(RTrim(_vorname)))) + " " + LTrim(RTrim(_name))))
    End Function

    ''' <summary>
    ''' A non-empty xmlAdressBezeichnung replaces the element name; otherwise the other instance's
    ''' name is taken. ID is not copied, so this instance keeps its own.
    ''' </summary>
    Sub LoadFrom(other As Adresse, Optional ByVal xmlAdressBezeichnung As String = "")
        With other
            If xmlAdressBezeichnung <> "" Then
                _xmlAdressBezeichnung = xmlAdressBezeichnung
            Else
                _xmlAdressBezeichnung = other._xmlAdressBezeichnung
            End If
            An = .An
            Debitor = .Debitor
            ' Reads through the Kurzname getter, so an empty short name on the source is copied
            ' here as the source's Name.
            Kurzname = .Kurzname
            Land = .Land
            Name = .Name
            Name2 = .Name2
            Ort = .Ort
            PLZ = .PLZ
            Strasse = .Strasse
            Titel = .Titel
            Vorname = .Vorname
            Zeichen = .Zeichen
            zuHaenden = .zuHaenden
            Zusatz = .Zusatz
            EMail = .EMail
            VorsteuerAbzug = .VorsteuerAbzug
            GesetzlicherVertreter = .GesetzlicherVertreter
            IBAN = .IBAN
            BIC = .BIC
            BANK = .BANK
            KontoInhaber = .KontoInhaber
            Memo = .Memo
        End With
    End Sub

    ''' <summary>
    ''' Replaces personal data with fixed placeholder text and clears An, Debitor, ID, Kurzname and
    ''' Titel. VorsteuerAbzug is left unchanged.
    ''' </summary>
    Sub Anonymisieren()
        Me.An = ""
        Me.Debitor = ""
        Me.ID = ""
        Me.Kurzname = ""
        Me.Land = "D"
        Me.Name = "Xxxxxxxxx"
        Me.Name2 = "Xxxxxxxxx Xxxxxxxxx"
        Me.Ort = "Xxxxxxxxxxxx"
        Me.PLZ = "12345"
        Me.Strasse = "Xxxxxxxxxxxx Str. 99"
        Me.Titel = ""
        Me.Vorname = "Xxxxxxxxxxx"
        Me.Zeichen = "XYZ/2000"
        Me.zuHaenden = "z.Hd. Xxxxxxxxxxx Xxxxxxxx"
        Me.Zusatz = "Xxxxxxxxx Xxxxxxxxx"
        Me.EMail = "Xxxx@Xxxx.xx"
        Me.GesetzlicherVertreter = "Xxxxxxxxx"
        ' Bank fields and Memo are replaced only when filled, so empty ones stay empty and
        ' XmlWriteElement still leaves them out.
        If Me.IBAN <> "" Then
            Me.IBAN = "DE00 0000 0000 0000 0000 00"
        End If
        If Me.BIC <> "" Then
            Me.BIC = "XYZABCD001"
        End If
        If Me.BANK <> "" Then
            Me.BANK = ""
        End If
        If Me.KontoInhaber <> "" Then
            Me.KontoInhaber = "Xxxxxx Yyyyyyy"
        End If
        If Me.Memo <> "" Then
            Me.Memo = "Xxx xx xx xx xx xxxx xx xx xxxxx xx."
        End If
    End Sub

    ''' <summary>
    ''' Overridable, so a derived class can write its element under a name other than the
    ''' constructor's.
    ''' </summary>
    Public Overridable Function getXmlElementName() As String Implements Interfaces.ISerializable.getXmlElementName
        Return _xmlAdressBezeichnung
    End Function

    ''' <summary>
    ''' Writes the base fields as attributes in every case, but writes the bank fields and Memo only
    ''' when they are non-empty. Debitor is read through its getter, so it is written as "" rather
    ''' than Nothing.
    ''' </summary>
    Public Sub XmlWriteElement(xmlTextWriter As System.Xml.XmlTextWriter) Implements Interfaces.ISerializable.XmlWriteElement
        With xmlTextWriter
            .WriteStartElement(Me.getXmlElementName)
            .WriteAttributeString("An", An)
            .WriteAttributeString("Titel", Titel)
            .WriteAttributeString("Name", Name)
            .WriteAttributeString("Name2", Name2)
            .WriteAttributeString("Vorname", Vorname)
            .WriteAttributeString("Zusatz", Zusatz)
            .WriteAttributeString("ZuHaenden", zuHaenden)
            .WriteAttributeString("Strasse", Strasse)
            .WriteAttributeString("PLZ", PLZ)
            .WriteAttributeString("Ort", Ort)
            .WriteAttributeString("Land", Land)
            .WriteAttributeString("Debitor", Debitor)
            .WriteAttributeString("EMail", EMail)
            .WriteAttributeString("GesetzlicherVertreter", GesetzlicherVertreter)
            ' IIf returns Object, so ToString is needed to get the "1" or "0" string.
            .WriteAttributeString("VorsteuerAbzug", IIf(VorsteuerAbzug, "1", "0").ToString)
            .WriteAttributeString("Zeichen", Zeichen)
            If Me.IBAN <> "" Then
                .WriteAttributeString("IBAN", Me.IBAN)
            End If
            If Me.BIC <> "" Then
                .WriteAttributeString("BIC", Me.BIC)
            End If
            If Me.BANK <> "" Then
                .WriteAttributeString("BANK", Me.BANK)
            End If
            If Me.KontoInhaber <> "" Then
                .WriteAttributeString("KontoInhaber", Me.KontoInhaber)
            End If
            If Me.Memo <> "" Then
                .WriteAttributeString("Memo", Me.Memo)
            End If
            .WriteEndElement()
        End With
    End Sub

    Public Sub RaiseEventChanged()
        RaiseEvent changed(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Matches An case-insensitively after trimming, so "Herr", " herr " and "Herrn" all select the
    ''' male form. A trimmed Titel is put between the form of address and Name. For example An
    ''' "Frau", Titel "Dr.", Name "X" gives "Sehr geehrte Frau Dr. X".
    ''' </summary>
    Friend Function anrede() As String
        Dim text As String = ""
        If An.Trim.ToLower.StartsWith("herr") Then
            text = "Sehr geehrter Herr "
        ElseIf An.Trim.ToLower.StartsWith("frau") Then
            text = "Sehr geehrte Frau "
        Else
            ' Returns at once, so Titel and Name are not added to the generic salutation.
            Return "Sehr geehrte Damen und Herren"
        End If
        If Titel.Trim.Length > 0 Then
            text += Titel.Trim + " "
        End If
        text = text + Name
        Return text
    End Function

End Class
End Namespace
