' Holds a comment text attached to one Posting, with an optional creation stamp. It is written as
' a "Comment" element that points to the posting by its ID and, when known, to the creating user.
' A comment created without an id gets a stamp with the current user and time. A comment given an
' id gets no stamp.
Imports GARDALOR.EVVONEX.DocServer

Namespace EVVONEX.DocServer
Public Class Comment
    Implements Interfaces.ISerializable

    Private _comment As String
    Private _Posting As Posting
    Private _GUID As String
    Private _created As DateUser
    Private _modified As DateUser

    Sub New(posting As Posting, comment As String, Optional id As String = "")
        _Posting = posting
        _comment = comment
        ' Only comments created without an id are stamped, so comments built with an id have
        ' Created = Nothing.
        If id = "" Then _created = New DateUser(True)
        _GUID = id
    End Sub

    Public ReadOnly Property Posting As Posting
        Get
            Return _Posting
        End Get
    End Property

    Public Property CommentText() As String
        Get
            Return _comment
        End Get
        Set(ByVal Value As String)
            _comment = Value
        End Set
    End Property

    Public ReadOnly Property Created() As DateUser
        Get
            Return _created
        End Get
    End Property

    Public Function getXmlElementName() As String Implements Interfaces.ISerializable.getXmlElementName
        Return "Comment"
    End Function

    Public Sub XmlWriteElement(xmlTextWriter As System.Xml.XmlTextWriter) Implements Interfaces.ISerializable.XmlWriteElement
        xmlTextWriter.WriteStartElement(getXmlElementName)
        With xmlTextWriter
            ' Requires a posting; a comment constructed with Nothing for posting fails here.
            .WriteAttributeString("Posting", _Posting.ID)
            .WriteAttributeString("Comment", Me.CommentText)
            ' CreatedBy is omitted when there is no stamp or the stamp has no user.
            If Created IsNot Nothing AndAlso Created.User IsNot Nothing Then .WriteAttributeString("CreatedBy", Created.User.UserID)
            .WriteEndElement()
        End With
    End Sub
End Class
End Namespace
