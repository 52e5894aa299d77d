' Holds RVG fee items keyed by a fixed set of fee kinds, together with the journal posting they
' were booked as. No fee arithmetic happens in these classes.
Namespace EVVONEX.DocServer
Public Class gebuehr
    Public Property Name As String
    Public Property Text As String
    Public Property Selected As Boolean
    Public Property Faktor As Decimal
    Public Property Basiswert As Decimal
    Public Property Value As Decimal
End Class

Public Class Gebuehren_RVG

#Region "Backing fields"
    Private _GebuchtePosition As JournalPosting
    Private _GebuchtePositionID As String
#End Region

    Public Property GebuchtePositionID() As String
        Get
            Return _GebuchtePositionID
        End Get
        Set(value As String)
            _GebuchtePositionID = value
        End Set
    End Property


#Region "gebuchte Position"

    ''' <summary>
    ''' Sets the ID and the posting together so the two match. Assigning GebuchtePositionID directly
    ''' changes only the ID and leaves GebuchtePosition as it was.
    ''' </summary>
    Public Sub SetGebuchtePosition(Posting As JournalPosting)
        GebuchtePositionID = Posting.ID
        _GebuchtePosition = Posting
    End Sub

    Public ReadOnly Property GebuchtePosition As JournalPosting
        Get
            Return _GebuchtePosition
        End Get
    End Property
#End Region


#Region "Gebüher berechnen"


    ''' <summary>
    ''' Stays Nothing until a caller assigns a dictionary; the getter does not create one.
    ''' </summary>
    Private _Gebuehren As Dictionary(Of RVG_Gebuehr_Enum, gebuehr)
    Public Property Gebuehren As Dictionary(Of RVG_Gebuehr_Enum, gebuehr)
        Get
            Return _Gebuehren
        End Get
        Set(value As Dictionary(Of RVG_Gebuehr_Enum, gebuehr))
            _Gebuehren = value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Totals and tax (SummeNetto, Umsatzsteuer, SummeBrutto) are keys just like the individual
    ''' fees, so they are stored as entries in the same dictionary.
    ''' </summary>
    Public Enum RVG_Gebuehr_Enum
        Geschäftsgebühr
        Verfahrensgebühr
        Terminsgebühr
        Erhöhungsgebühr
        Einigungsgebühr
        AnrechnungGeschäftsgebühr
        AnrechnungVerfahrensgebühr
        Auslagenpauschale
        SummeNetto
        Umsatzsteuer
        SummeBrutto
    End Enum

End Class
End Namespace
