' Keeps the Mahnschreiben of one Document and creates new ones from a template file. NeueMahnung
' builds a free file name from the Document's file name without extension, up to 20 characters of
' the template name and a number counted on from the list's size. It then lets the new entry copy
' the template to that name and adds the entry to the list.
Imports System.IO
Imports GARDALOR.FA367.Toolbox

Namespace FA367.DocServer
Public Class Mahnungen
    Private ReadOnly _doc367 As Document

    Friend Sub New(dok367 As Document)
        Mahnschreiben = New List(Of Documents.Mahnschreiben)
        _doc367 = dok367
    End Sub

    ''' <summary>
    ''' Liefert den Dateinamen ohne Endung als Basis für neue Mahnungen.
    ''' </summary>
    Private Function FilenameBase(Optional whichFilename As String = "") As String
        Dim fileName As String = _doc367.Filename
        If whichFilename <> "" Then
            fileName = whichFilename
        End If

        Try
            ' Drops the last four characters, which fits a three-letter extension such as .doc. A
            ' shorter name makes Left throw, and the name is then used unchanged.
            fileName = Left(fileName, fileName.Length - 4)
        Catch ex As Exception
            fileName = _doc367.Filename
            If whichFilename <> "" Then
                fileName = whichFilename
            End If
        End Try

        Return fileName
    End Function

    Public Property Mahnschreiben As List(Of Documents.Mahnschreiben)

    ''' <summary>
    ''' Legt eine neue Mahnung aus der Vorlage an und stellt das Dokument bereit.
    ''' </summary>
    ''' <param name="vorlage">Pfad und Dateiname der Vorlage.</param>
    ''' <returns></returns>
    Public Function NeueMahnung(vorlage As String) As Documents.Mahnschreiben
        Dim Namebase As String = FilenameBase()
        Dim vorlageName As String = Path.GetFileNameWithoutExtension(vorlage)
        Dim mNumber As Integer = Mahnschreiben.Count
        Dim mFilename As String = ""
        Dim ext As String = Path.GetExtension(vorlage)

        Do
            mNumber += 1
            mFilename = Namebase & "." & Left(vorlageName, 20) & "." & Toolbox.Tools.strzero(mNumber, 3)
            mFilename &= ext
        Loop While File.Exists(mFilename) AndAlso mNumber <> 1000                 'Sicherungsanker

        ' If every tried name up to number 1000 exists, nothing is created and Nothing is
        ' returned.
        If Not File.Exists(mFilename) Then
            Dim mahnung As New Documents.Mahnschreiben(Me, vorlage, mFilename, Now, "")
            mahnung.Dateiname = mahnung.CreateDoc()
            Mahnschreiben.Add(mahnung)

            Return mahnung
        Else
            Return Nothing
        End If
    End Function
End Class
End Namespace
