' Models the files attached to a Document. DocumentLink holds one file's path, description, flags,
' file date, size and hash, and creation stamp. Its constructor takes the given values first and
' fills any missing file date or size from disk. DocumentLinks keeps these links in one list,
' matches paths without regard to case so that adding a path already present returns the stored
' link, and removes only the first match. For XML, the collection opens a DokumentenLinks element
' and each link writes itself inside it as a DokumentenLink element with attributes, in list
' order.
Imports System.Data.SqlClient
Imports System.Xml
Imports GARDALOR.SQLServer.SQLserver
Imports GARDALOR.EVVONEX.Toolbox

Namespace EVVONEX.DocServer
Public Class DocumentLink
  Implements Interfaces.ISerializable


  ''' <summary>
  ''' Values passed in always win over what is read from disk. Creation data is set only when
  ''' createdOn is given or, for a new link without an ID, from DateUser(True). A new link gets a
  ''' fresh GUID string as its ID.
  ''' </summary>
  Sub New(parentdoc As Document, path As String, Optional existingGuid As String = "", Optional Beschreibung As String = "", Optional createdBy As String = "", Optional createdOn As DateTime? = Nothing, Optional FileDateTime As DateTime? = Nothing, Optional fileSize As Long? = Nothing, Optional FileHash As String = "")
    ' An existing ID means a stored link is being restored; if createdOn is not passed as well,
    ' no creation data is set.
    If existingGuid <> "" Then
      _GUID = existingGuid
      ' A restored link without createdOn keeps _created as Nothing. HinzugefügtAm then returns
      ' Nothing, HinzugefügtVon returns "", and XmlWriteElement leaves out both CreatedBy and
      ' CreatedOn.
      If createdOn.HasValue Then _created = New DateUser(createdOn.Value, New User(createdBy))
    Else
      If createdOn.HasValue Then
        _created = New DateUser(createdOn.Value, New User(createdBy))
      Else
        _created = New DateUser(True)
      End If

      _GUID = Guid.NewGuid.ToString
    End If
    ' A missing description falls back to the file name without extension, so "C:\a\Rechnung.pdf"
    ' gives "Rechnung". With an empty path and no description, Beschreibung stays Nothing.
    If Beschreibung <> "" Then
      Me.Beschreibung = Beschreibung
    ElseIf path <> "" Then
      Me.Beschreibung = IO.Path.GetFileNameWithoutExtension(path)
    End If

    ' These are set first so that the disk lookup below only fills gaps. FileHash is never
    ' computed here, only copied.
    Me.FileDateTime = FileDateTime
    Me.FileSize = fileSize
    Me.FileHash = FileHash
    ' When the file is missing, FileDateTime and FileSize keep whatever was passed, which may be
    ' Nothing.
    If IO.File.Exists(path) Then
      Dim fi As New IO.FileInfo(path)
      If Not FileDateTime.HasValue Then Me.FileDateTime = fi.LastWriteTime
      If Not fileSize.HasValue Then Me.FileSize = fi.Length
    End If
    _Fa367Doc = parentdoc
    _path = path
  End Sub
  Dim _Fa367Doc As Document

  Dim _path As String
  Dim _GUID As String
  Dim _created As DateUser
  Public ReadOnly Property ID As String
    Get
      Return _GUID
    End Get
  End Property
  Public ReadOnly Property Created As DateUser
    Get
      Return _created
    End Get
  End Property


  Dim _Selected As Boolean
  ''' <summary>
  ''' Indicates if this link should be included into a response message if the entire current document will be appended 
  ''' </summary>
  Property Selected As Boolean
    Get
      Return _Selected
    End Get
    Set(value As Boolean)
      _Selected = value
    End Set
  End Property


  Dim _Typ As String
  ''' <summary>
  ''' An ptional type descriptor that can be used for sorting and classifying the links in a document
  ''' </summary>
  Property Typ As String
    Get
      Return _Typ
    End Get
    Set(value As String)
      _Typ = value
    End Set
  End Property

  Dim _DruckenMitPDF As Boolean
  ''' <summary>
  ''' Ob normalerweise eine PDF Druck selbst bei den normaleen Druck erscheint
  ''' Dies Flag hat keine Bedeutung für einen Upload per E-Mail
  ''' </summary>
  Property DruckenMitPDF As Boolean
    Get
      Return _DruckenMitPDF
    End Get
    Set(value As Boolean)
      _DruckenMitPDF = value
    End Set
  End Property


  Dim _Wiedervorlage As DateTime?


  Property Wiedervorlage As DateTime?
    Get
      Return _Wiedervorlage
    End Get
    Set(value As DateTime?)
      _Wiedervorlage = value
    End Set
  End Property
  Dim _WVL_shown As Boolean
  ''' <summary>
  ''' Flag wird gesetzt wenn die Wiedervorlage Emailnachricht an die Toolbox gegangen ist
  ''' Zweck ist eine Doppeltversendung von Wiedervorlage Emails
  ''' </summary>
  Property WVL_shown As Boolean
    Get
      Return _WVL_shown
    End Get
    Set(value As Boolean)
      _WVL_shown = value
    End Set
  End Property
  Dim _Beschreibung As String

  Property Beschreibung As String
    Get
      Return _Beschreibung
    End Get
    Set(value As String)
      _Beschreibung = value
    End Set
  End Property

  Dim _Memo As String
  Property Memo As String
    Get
      Return _Memo
    End Get
    Set(value As String)
      _Memo = value
    End Set
  End Property

  Dim _PdfText As String
  ''' <summary>
  ''' Bei pdf links wird hier der Volltext der Pdf als Text abgelegt
  ''' </summary>
  Property PdfText As String
    Get
      Return _PdfText
    End Get
    Set(value As String)
      _PdfText = value
    End Set
  End Property

  Property Path As String
    Get
      Return _path
    End Get
    Set(value As String)
      _path = value
    End Set
  End Property

  ''' <summary>
  ''' Returns "" instead of throwing when GetFileName rejects the stored path.
  ''' </summary>
  ReadOnly Property Dateiname As String
    Get
      Try
        Return IO.Path.GetFileName(_path)
      Catch ex As Exception
        Return ""
      End Try
    End Get
  End Property

  Dim _FileDateTime As DateTime?
  Property FileDateTime As DateTime?
    Get
      Return _FileDateTime
    End Get
    Set(value As DateTime?)
      _FileDateTime = value
    End Set
  End Property

  Dim _FileSize As Long?
  Property FileSize As Long?
    Get
      Return _FileSize
    End Get
    Set(value As Long?)
      _FileSize = value
    End Set
  End Property

  ''' <summary>
  ''' Rounds to whole kilobytes with Math.Round's default round-half-to-even. For example, 2560
  ''' bytes gives 2.5 and shows "2 KB", while 3584 bytes gives 3.5 and shows "4 KB". A size of zero,
  ''' a negative size or no size gives "".
  ''' </summary>
  ReadOnly Property FileSizeText As String
    Get
      If FileSize.HasValue Then
        If FileSize.Value > 0 Then
          Dim s As Double? = FileSize
          s = s / 1024
          Return Format(Math.Round(s.Value, 0), "#,##0") & " KB"
        Else
          Return ""
        End If
      Else
        Return ""
      End If
    End Get
  End Property

  Dim _FileHash As String
  Property FileHash As String
    Get
      Return _FileHash
    End Get
    Set(value As String)
      _FileHash = value
    End Set
  End Property


  ''' <summary>
  ''' Null-safe for links restored without creation data. See the constructor.
  ''' </summary>
  ReadOnly Property HinzugefügtAm As DateTime?
    Get
      If Created Is Nothing Then
        Return Nothing
      Else
        Return Created.date
      End If
    End Get
  End Property

  ReadOnly Property HinzugefügtVon As String
    Get
      If Created Is Nothing Then
        Return ""
      Else
        Return Created.User.UserID
      End If
    End Get
  End Property

  Sub OpenFile()
    ' Does nothing when the path is empty or the file no longer exists, so no error reaches the
    ' caller.
    If Path IsNot Nothing AndAlso Path <> "" AndAlso IO.File.Exists(Path) Then
      GARDALOR.FA367.Toolbox.Tools.OpenFile(Path)
    End If
  End Sub

  Function getXmlElementName() As String Implements Interfaces.ISerializable.getXmlElementName
    Return "DokumentenLink"
  End Function
  ''' <summary>
  ''' ID and Path are always written. Every other attribute is written only when it is set,
  ''' non-empty or True, so a reader must treat absent attributes as defaults. Booleans are written
  ''' as "1", and all dates use the same day-first pattern "dd.MM.yyyy HH:mm:ss", which a reader
  ''' must parse with that pattern.
  ''' </summary>
  Sub XmlWriteElement(xmlTextWriter As XmlTextWriter) Implements Interfaces.ISerializable.XmlWriteElement
    With xmlTextWriter
      .WriteStartElement(getXmlElementName)
      .WriteAttributeString("ID", ID)
      .WriteAttributeString("Path", Path)
      If Selected Then .WriteAttributeString("Selected", "1")
      If Typ <> "" Then .WriteAttributeString("Typ", Typ)
      If Beschreibung <> "" Then .WriteAttributeString("Beschreibung", Beschreibung)
      If Wiedervorlage.HasValue Then .WriteAttributeString("Wiedervorlage", Format(Wiedervorlage.Value, "dd.MM.yyyy HH:mm:ss"))
      If DruckenMitPDF Then .WriteAttributeString("DruckenMitPDF", "1")
      If Memo <> "" Then .WriteAttributeString("Memo", Memo)
      If PdfText <> "" Then .WriteAttributeString("PdfText", PdfText)
      If FileDateTime.HasValue Then .WriteAttributeString("FileDateTime", Format(FileDateTime.Value, "dd.MM.yyyy HH:mm:ss"))
      If FileSize.HasValue Then .WriteAttributeString("FileSize", FileSize.Value)
      If FileHash <> "" Then .WriteAttributeString("FileHash", FileHash)
      ' CreatedOn is written whenever creation data exists, even when its User is Nothing and
      ' CreatedBy is left out.
      If Created IsNot Nothing AndAlso Created.User IsNot Nothing Then .WriteAttributeString("CreatedBy", Created.User.UserID)
      If Created IsNot Nothing Then .WriteAttributeString("CreatedOn", Format(Created.date, "dd.MM.yyyy HH:mm:ss"))
      .WriteEndElement()
    End With
  End Sub

End Class

Public Class DocumentLinks
  Implements Interfaces.ISerializable


  Dim _LinkList As List(Of DocumentLink)

  ''' <summary>
  ''' Returns the live list itself, so items added through it bypass the duplicate-path check that
  ''' Add performs.
  ''' </summary>
  Public ReadOnly Property items As List(Of DocumentLink)
    Get
      Return _LinkList
    End Get
  End Property

  Default ReadOnly Property item(index As Integer) As DocumentLink
    Get
      Return _LinkList(index)
    End Get
  End Property

  ''' <summary>
  ''' The candidate link is built, including its disk lookup, before the duplicate scan. When a
  ''' stored link has the same path ignoring case, that stored link is returned and the new one is
  ''' dropped, so existingID is then ignored.
  ''' </summary>
  Function Add(path As String, Optional existingID As String = "") As DocumentLink
    Dim d As New DocumentLink(_Fa367Doc, path, existingID)
    For Each dl In _LinkList
      If dl.Path.ToLower = path.ToLower Then
        Return dl
      End If

    Next
    _LinkList.Add(d)
    Return d
  End Function

  ''' <summary>
  ''' Returns Nothing for Nothing. Otherwise it returns the stored link with the same path ignoring
  ''' case, or adds docLink itself, which keeps its own parent document.
  ''' </summary>
  Function [Add](docLink As DocumentLink) As DocumentLink
    If docLink Is Nothing Then
      Return Nothing
    End If
    For Each dl In _LinkList
      If dl.Path.ToLower = docLink.Path.ToLower Then
        Return dl
      End If
    Next
    _LinkList.Add(docLink)
    Return docLink
  End Function

  ''' <summary>
  ''' The immediate Return after Remove is needed, because continuing a For Each over a list that
  ''' was just changed throws. It also means that only the first matching link is removed.
  ''' </summary>
  Sub RemoveByPath(path As String)
    For Each l In _LinkList
      If l.Path.ToLower = path.ToLower Then
        _LinkList.Remove(l)
        Return
      End If
    Next
  End Sub

  ''' <summary>
  ''' Matches IDs ignoring case and, as in RemoveByPath, removes at most one link.
  ''' </summary>
  Sub RemoveByID(id As String)
    For Each l In _LinkList
      If l.ID.ToLower = id.ToLower Then
        _LinkList.Remove(l)
        Return
      End If
    Next
  End Sub


  Function getXmlElementName() As String Implements Interfaces.ISerializable.getXmlElementName
    Return "DokumentenLinks"
  End Function
  Sub XmlWriteElement(xmlTextWriter As XmlTextWriter) Implements Interfaces.ISerializable.XmlWriteElement
    With xmlTextWriter
      .WriteStartElement(getXmlElementName)
      For Each l In items
        l.XmlWriteElement(xmlTextWriter)
      Next
      .WriteEndElement()
    End With
  End Sub

  ''' <summary>
  ''' Friend, so collections are created inside this assembly. Links made by Add(path) receive this
  ''' document as their parent.
  ''' </summary>
  Friend Sub New(fa367Doc As Document)
    _Fa367Doc = fa367Doc
    _LinkList = New List(Of DocumentLink)
  End Sub
  Dim _Fa367Doc As Document

End Class


End Namespace
