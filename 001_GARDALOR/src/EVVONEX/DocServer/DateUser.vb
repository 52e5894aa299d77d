' Pairs a timestamp with a User and writes both as a "Benutzerdatum" element. The optional-flag
' constructor either leaves the default date and New User(False), or stamps the current time and
' New User(True). The second constructor takes both values as given.
Imports GARDALOR.EVVONEX.DocServer

Namespace EVVONEX.DocServer
Public Class DateUser
    Implements Interfaces.ISerializable

    ''' <summary>
    ''' Nothing for a Date is its default value, DateTime.MinValue, so an unstamped instance writes
    ''' that value in XmlWriteElement.
    ''' </summary>
    Private _Date As Date = Nothing
    Private _user As New User(False)

    Sub New(Optional ByVal CurrentUserNow As Boolean = False)
        If CurrentUserNow Then
            _Date = Now()
            _user = New User(True)
        End If
    End Sub

    Sub New(pDate As Date, pUser As User)
        _Date = pDate
        ' Takes pUser as given, so a Nothing user here makes XmlWriteElement fail on User.UserID.
        _user = pUser
    End Sub

    Public ReadOnly Property User As User
        Get
            Return _user
        End Get
    End Property

    Public Property [date] As Date
        Get
            Return _Date
        End Get
        Set(ByVal value As Date)
            _Date = value
        End Set
    End Property

    Public Function getXmlElementName() As String Implements Interfaces.ISerializable.getXmlElementName
        Return "Benutzerdatum"
    End Function

    Public Sub XmlWriteElement(xmlTextWriter As System.Xml.XmlTextWriter) Implements Interfaces.ISerializable.XmlWriteElement
        xmlTextWriter.WriteStartElement(getXmlElementName)
        With xmlTextWriter
            ' Uses a fixed day.month.year and 24-hour pattern, so the written text is not taken
            ' from the format settings of the current culture.
            .WriteAttributeString("Datum", Format(Me.date, "dd.MM.yyyy HH:mm:ss"))
            .WriteAttributeString("UserID", Me.User.UserID)
            .WriteAttributeString("Name", Me.User.ShortName)
            .WriteAttributeString("Fullname", Me.User.FullName)
            ' IIf returns Object, so ToString turns the result into the string "1" or "0".
            .WriteAttributeString("erledigt", IIf(Me.User.erledigt, "1", "0").ToString)
            .WriteEndElement()
        End With
    End Sub
End Class
End Namespace
