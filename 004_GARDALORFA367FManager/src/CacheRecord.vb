' Serializable record of per-file values: path and file metadata, money amounts, counts, strings
' and nullable dates. Only members marked DataMember take part in DataContract serialization, so
' Spot and Links exist in memory only and are lost on a round trip. A new instance starts with
' Links set to an image resource, and every other member holds its type default until assigned.
Imports System.Runtime.Serialization

''' <summary>
''' DataContract is opt-in: the serializer ignores any property without DataMember, whatever its
''' access level.
''' </summary>
<DataContract>
Public Class CacheRecord
    Public Sub New()
        ' DataContractSerializer builds instances without running this constructor, so a
        ' deserialized record has Links as Nothing rather than this resource.
        _Links = My.Resources.Transparent16x16
    End Sub

#Region "Properties"
    <DataMember>
    Public Property Selected As Boolean

    ''' <summary>
    ''' Spot gets no default, so it is Nothing until code assigns it.
    ''' </summary>
    Friend Property Spot As Image
    Friend Property Links As Image
    <DataMember>
    Public Property Fullpath As String
    <DataMember>
    Public Property Pfad As String
    <DataMember>
    Public Property Dateiname As String
    <DataMember>
    Public Property Aktenzeichen As String
    <DataMember>
    Public Property Speicherdatum As DateTime
    <DataMember>
    Public Property Schuldner As String
    <DataMember>
    Public Property GläubigerEmail As String
    <DataMember>
    Public Property SchuldnerEmail As String
    <DataMember>
    Public Property Gläubiger As String
    <DataMember>
    Public Property Restschuld As Double
    <DataMember>
    Public Property VorliegendeZahlungen As Double
    <DataMember>
    Public Property VorliegendeForderungen As Double
    <DataMember>
    Public Property ErsteBuchung As Date?
    <DataMember>
    Public Property LetzteBuchung As Date?
    <DataMember>
    Public Property LetzteZahlung As Date?
    <DataMember>
    Public Property AnzahlBuchungen As Integer
    <DataMember>
    Public Property AnzahlZahlungen As Integer
    <DataMember>
    Public Property AnzahlRBuchungen As Integer
    <DataMember>
    Public Property Forderungen As Double
    <DataMember>
    Public Property Kosten As Double
    <DataMember>
    Public Property Zahlungen As Double
    <DataMember>
    Public Property ZahlungenLetzterMonat As Double
    <DataMember>
    Public Property ZahlungenAktuellerMonat As Double
    <DataMember>
    Public Property Zinsen As Double
    <DataMember>
    Public Property Frist As Date?
    <DataMember>
    Public Property FristErledigt As Boolean?
    <DataMember>
    Public Property LinkedDocuments As Integer
    <DataMember>
    Public Property WVL As Date?
    <DataMember>
    Public Property SchuldnerKontoinhaber As String
    <DataMember>
    Public Property SchuldnerIBAN As String
    <DataMember>
    Public Property SchuldnerVorname As String
    <DataMember>
    Public Property SchuldnerName As String
    <DataMember>
    Public Property Vertragsnummer As String
    <DataMember>
    Public Property Mieternummer As String
    <DataMember>
    Public Property Debitor As String
    <DataMember>
    Public Property Objekt As String
    <DataMember>
    Public Property InSachen As String
    <DataMember>
    Public Property ObjektSuche As String
    <DataMember>
    Public Property RestHF As Double
    <DataMember>
    Public Property RestVzKosten As Double
    <DataMember>
    Public Property RestKosten As Double
    <DataMember>
    Public Property RestHfZinsen As Double
    <DataMember>
    Public Property RestKostenZinsen As Double
    <DataMember>
    Public Property FileSize As Long
    <DataMember>
    Public Property FileLastWriteTime As DateTime
    <DataMember>
    Public Property ErrorMessage As String
    <DataMember>
    Public Property Updated As DateTime

#End Region
End Class
