Imports System.IO
Imports GARDALOR.FA367.Toolbox

Namespace FA367.DocServer
Public Class Anhaenge
    Private _doc367 As Document

    Friend Sub New(dok367 As Document)
        Dateien = New List(Of Documents.Attachement)
        _doc367 = dok367
    End Sub

    Public Enum CopyMoveLinkEnum
        ''' <summary>
        ''' Die Datei wird kopiert, damit wird Eigentümer des Mandates.
        ''' </summary>
        Copy

        ''' <summary>
        ''' Die Datei wird verschoben, damit wird Eigentümer des Mandates.
        ''' </summary>
        Move

        ''' <summary>
        ''' Die Datei wird nicht kopiert, das Mandat verweist auf den originalen Speicherort. (default)
        ''' </summary>
        Link
    End Enum

    ''' <summary>
    ''' Stellt den Basisnamen für diesen Anhang bereit.
    ''' </summary>
    ''' <returns></returns>
    Private Function FilenameBase() As String
        ' Only the file name of the case document is used, without its directory or extension.
        Return Path.GetFileNameWithoutExtension(_doc367.Filename)
    End Function


    Public Property Dateien As List(Of Documents.Attachement)

    ''' <summary>
    ''' Fügt die existierende Datei zum Mandatsverzeichnis hinzu.
    ''' Wahlweise per Verschieben, Kopieren oder verweisen.
    ''' </summary>
    ''' <param name="existierendeDatei">Pfad und Dateiname der existierenden Datei.</param>
    ''' <param name="copyMoveLink">Verschieben, Kopieren oder Verweisen.</param>
    ''' <returns></returns>
    Private Function Add(existierendeDatei As String, Optional copyMoveLink As CopyMoveLinkEnum = CopyMoveLinkEnum.Link) As Documents.Attachement
        Dim Namebase As String = FilenameBase()
        Dim dNumber As Integer = Dateien.Count
        Dim dFilename As String = ""

        Select Case copyMoveLink
            Case CopyMoveLinkEnum.Link
                dFilename = existierendeDatei

                Dim bDatei As New Documents.Attachement(Me, existierendeDatei)

                ' DateienComparer treats names that differ only in case or surrounding blanks as
                ' equal.
                Dim vergleicher As New DateienComparer
                If Dateien.Contains(bDatei, vergleicher) Then
                    Return Dateien.First(Function(d) vergleicher.Equals(d, bDatei))
                End If

            Case Else
                Dim ext As String = Path.GetExtension(existierendeDatei)

                'zu kopierende Datei bekommt eine eigene Nummer, Number ev. weitersetzen sodass es noch keine solche Datei gibt.
                Do
                    dNumber += 1
                    dFilename = Namebase & ".Dateien." & Toolbox.Tools.strzero(dNumber, 3)  'for BA und alle anderen
                    dFilename = dFilename & ext
                Loop While File.Exists(dFilename) AndAlso dNumber <> 1000                 'Sicherungsanker

                If copyMoveLink = CopyMoveLinkEnum.Move Then
                    File.Move(existierendeDatei, dFilename)
                Else
                    File.Copy(existierendeDatei, dFilename)
                End If

        End Select

        'Datei vorhanden?
        If File.Exists(dFilename) Then
            Dim bDatei As New Documents.Attachement(Me, dFilename)
            Dateien.Add(bDatei)                     'zur Datenliste hinzufügen

            Return bDatei
        Else
            Return Nothing
        End If
    End Function
End Class
End Namespace
