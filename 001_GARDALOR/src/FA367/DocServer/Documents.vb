' Groups the files that belong to one Document. The constructor creates an Anhaenge and a
' Mahnungen collection for the same Document and exposes them read-only, along with that Document
' as Parent. Every file entry derives from DocumentBase, which holds a file name, a template path
' and a list of date/user stamps. The earliest stamp counts as the creation record and is written,
' with template and file name, as one XML element whose name each subclass supplies.
Imports System.Xml
Imports GARDALOR.FA367.Toolbox

Namespace FA367.DocServer
Public Class Documents
    Private WithEvents _document367 As Document
    Private _anhaenge As Anhaenge
    Private _Mahnungen As Mahnungen

    Public MustInherit Class DocumentBase
        Public Property Dateiname As String
        Public Property Vorlage As String
        Public Property Benutzerdaten As New List(Of DateUser)

        Public ReadOnly Property Created As DateUser
            Get
                ' Returns the stamp with the earliest date. With an empty or missing list it hands
                ' out a fresh stamp for now and a new User(True) that is not stored, so changes
                ' made to that object are lost.
                If (Not Benutzerdaten Is Nothing) AndAlso Benutzerdaten.Count > 0 Then
                    Return Benutzerdaten.OrderBy(Function(c) c.date).FirstOrDefault
                Else
                    Return New DateUser(Now, New User(True))
                End If
            End Get
        End Property

        Public Sub AddBenutzerDatum()

            Dim uservalue As New DateUser(Now, New User(True))
            Benutzerdaten.Add(uservalue)
        End Sub

        Friend Sub XmlWriteElement(xmlTextWriter As XmlTextWriter)
            xmlTextWriter.WriteStartElement(getXmlElementName)  ' Element schreiben
            ' Only the creation stamp is written and later stamps are left out. The date pattern
            ' gives two-digit day and month and a four-digit year, separated by dots.
            xmlTextWriter.WriteAttributeString("Datum", Format(Created.date, "dd.MM.yyyy")) 'Datum schreiben
            xmlTextWriter.WriteAttributeString("Vorlage", Vorlage)   'Vorlage schreiben
            xmlTextWriter.WriteAttributeString("UserID", Created.User.UserID)   'UserID schreiben
            xmlTextWriter.WriteAttributeString("Dateiname", Dateiname)   'Dateiname schreiben

            xmlTextWriter.WriteEndElement() ' für das Element
        End Sub

        Friend MustOverride Function getXmlElementName() As String
    End Class

    Public Class Attachement
        Inherits DocumentBase
        Private _anhaenge As Anhaenge

        Friend Overrides Function getXmlElementName() As String
            Return "Anhang"
        End Function

        Sub New(anhaenge As Anhaenge, dateiname As String)
            _anhaenge = anhaenge
            Me.Dateiname = dateiname
        End Sub
    End Class

    Public Class Mahnschreiben
        Inherits DocumentBase
        Private _Mahnungen As Mahnungen

        Friend Overrides Function getXmlElementName() As String
            Return "Mahnung"
        End Function

        Public Sub New(mahnungen As Mahnungen, vorlage As String, dateiname As String, userDate As DateUser)
            _Mahnungen = mahnungen
            Me.Vorlage = vorlage
            Me.Dateiname = dateiname
            Benutzerdaten.Add(userDate)
        End Sub

        Public Sub New(mahnungen As Mahnungen, vorlage As String, dateiname As String, datum As Date?, Optional userId As String = "")
            _Mahnungen = mahnungen
            Me.Vorlage = vorlage
            Me.Dateiname = dateiname

            ' Ensures a stored stamp exists, so the assignments below change the stamp kept in
            ' Benutzerdaten instead of the throwaway object Created returns for an empty list.
            If Benutzerdaten.Count = 0 Then
                AddBenutzerDatum()
            End If

            If Not Created Is Nothing Then
                If datum.HasValue Then
                    Created.date = datum.Value
                End If

                ' An empty userId falls back to the name of the user running the process.
                If userId <> "" Then
                    Created.User.UserID = userId
                Else
                    Created.User.UserID = System.Environment.UserName
                End If
            End If
        End Sub

        Public ReadOnly Property Mahnungen As Mahnungen
            Get
                Return _Mahnungen
            End Get
        End Property

        ''' <summary>
        ''' Stellt das eigene Dokument aus der Vorlage zum Beschreiben bereit. Liefert den Dateinamen.
        ''' </summary>
        ''' <returns></returns>
        Public Function CreateDoc() As String
            ' The template is copied only when the target is missing, so an existing document
            ' stays as it is. A failed copy is reported through Messaging.ShowError and the file
            ' name is returned all the same.
            If Not System.IO.File.Exists(Dateiname) Then
                Try
                    System.IO.File.Copy(Vorlage, Dateiname, False)
                Catch ex As Exception
                    Messaging.ShowError("Fehler beim Kopieren der Datei " & Vorlage & " nach " & Dateiname & "!", "Forderungsmanager", ex, "")
                End Try
            End If

            Return Dateiname
        End Function

    End Class

    Public Sub New(doc367 As Document)
        _document367 = doc367
        _anhaenge = New Anhaenge(doc367)
        _Mahnungen = New Mahnungen(doc367)

    End Sub

    Public ReadOnly Property anhaenge As Anhaenge
        Get
            Return _anhaenge
        End Get
    End Property

    Public ReadOnly Property Mahnungen As Mahnungen
        Get
            Return _Mahnungen
        End Get
    End Property

    Public ReadOnly Property Parent As Document
        Get
            Return _document367
        End Get
    End Property
End Class
End Namespace
