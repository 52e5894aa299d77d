''' <summary>
''' The main window's link to its DocServer session: the file commands (new, open, merge, save)
''' and the events the views listen to.
''' </summary>
Public Class FaApplication

    Public Enum openMergeEnum
        Open
        Merge
    End Enum

    Public Event DocumentOpened(Doc As Document)
    Public Event DocumentClosed()
    Public Event OnDocNewFinished()
    Public Event AllListsLoaded()
    Public Event EditActivePosting()
    Public Event EditRegularPosting(buchung As RegularPosting, EditMode As Interfaces.EditMode)
    Public Event EditActiveRegularPosting()
    Public Event DeleteRegularPosting()
    Public Event DuplicateRegularPosting()
    Public Event ReloadRegularPostings()

    Private ReadOnly _frmMain As frmMain
    Private WithEvents _Session As Session

    Public Sub New(frm As frmMain)
        _frmMain = frm
        _Session = Server.NewSession()
    End Sub

    Public ReadOnly Property Session As Session
        Get
            Return _Session
        End Get
    End Property

#Region "Files"

    ''' <summary>
    ''' A new document, filled in by the wizard: creditor and debtor, then the file data. Cancel
    ''' closes the new document again.
    ''' </summary>
    Public Sub FileNew()
        Dim previous As Document = _Session.ActiveDocument
        Dim doc As Document = _Session.NewActiveDocument()
        ' The dirty check was cancelled: the current document stays.
        If doc Is previous Then Exit Sub

        Dim firstStep As Boolean = True
        Do
            If firstStep Then
                Using frm As New frmWizardLayoutTest(_Session)
                    Dim result As DialogResult = frm.ShowDialog(_frmMain)
                    If result <> DialogResult.OK AndAlso result <> DialogResult.Yes Then Exit Do
                    frm.SaveData()
                    ' Übernehmen (Yes) finishes at once: the file data keep what the last step
                    ' would show, "creditor ./. debtor" as In Sachen.
                    If result = DialogResult.Yes Then
                        Using finale As New frmKopfDatenStep4Finale(_Session)
                            finale.SaveData()
                        End Using
                        DocOpened(doc)
                        RaiseEvent OnDocNewFinished()
                        Exit Sub
                    End If
                End Using
                firstStep = False
            Else
                Using frm As New frmKopfDatenStep4Finale(_Session)
                    frm.ShowDialog(_frmMain)
                    Select Case frm.FormResult
                        Case Interfaces.ResultButton.btnFinish
                            DocOpened(doc)
                            RaiseEvent OnDocNewFinished()
                            Exit Sub
                        Case Interfaces.ResultButton.btnPrevious
                            firstStep = True
                        Case Else
                            Exit Do
                    End Select
                End Using
            End If
        Loop
        _Session.CloseDocument()
    End Sub

    Public Sub FileOpenDialog(mode As openMergeEnum)
        With _frmMain.OpenFileDialog1
            .Filter = "Forderungsaufstellungen (*.367)|*.367|Alle Dateien (*.*)|*.*"
            .FileName = ""
            .InitialDirectory = If(_Session.DocPath, My.Application.DefaultFolder)
            If .ShowDialog(_frmMain) = DialogResult.OK Then OpenFile(.FileName, mode)
        End With
    End Sub

    ''' <summary>
    ''' Open replaces the active document, Merge adds the file's postings to it; the session
    ''' reports the result as DocOpened.
    ''' </summary>
    Public Sub OpenFile(filename As String, mode As openMergeEnum)
        If mode = openMergeEnum.Merge Then
            _Session.Merge(filename)
        Else
            _Session.Open(filename)
        End If
    End Sub

    ''' <summary>
    ''' Saves the active document to its file; a document without a file name asks for one.
    ''' False when nothing was saved.
    ''' </summary>
    Public Function FileSave() As Boolean
        Dim doc As Document = _Session.ActiveDocument
        If doc Is Nothing Then Return False
        If doc.Filename Is Nothing OrElse doc.Filename = "" Then Return FileSaveAs()
        Return Write(doc.Filename, False)
    End Function

    Public Function FileSaveAs() As Boolean
        If _Session.ActiveDocument Is Nothing Then Return False
        With _frmMain.SaveFileDialog1
            .Filter = "Forderungsaufstellungen (*.367)|*.367"
            .DefaultExt = "367"
            .FileName = If(_Session.ActiveDocument.Filename, "")
            .InitialDirectory = If(_Session.DocPath, My.Application.DefaultFolder)
            If .ShowDialog(_frmMain) <> DialogResult.OK Then Return False
            Return Write(.FileName, True)
        End With
    End Function

    Friend Function Write(filename As String, saveAs As Boolean) As Boolean
        Dim doc As Document = _Session.ActiveDocument
        Try
            DocServer.Session.XmlWrite(filename, doc)
        Catch ex As Exception
            Messaging.ShowError("Fehler beim Speichern der Datei " & filename & "!", "", ex, "")
            Return False
        End Try
        If saveAs Then
            _Session.OnDocSavedAs(doc)
        Else
            _Session.OnDocSaved(doc)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Asked before the active document is replaced or closed: Yes saves it, No drops the
    ''' changes, Cancel (or a failed save) keeps it.
    ''' </summary>
    Private Sub _Session_DocDirtySaveQuestion(Sender As Session, e As DocServer.Session.SessionCheckDirtyEventArgs) Handles _Session.DocDirtySaveQuestion
        ' A silent command-line run asks nothing: it saves the document at its end.
        If My.Application.Silent Then Exit Sub
        Select Case MsgBox("Die Forderungsaufstellung wurde geändert. Sollen die Änderungen gespeichert werden?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, My.Application.Info.Title)
            Case MsgBoxResult.Yes
                e.Cancel = Not FileSave()
            Case MsgBoxResult.Cancel
                e.Cancel = True
        End Select
    End Sub

    Private Sub _Session_DocOpened(Sender As Session, e As DocServer.Session.SessionFileEventArgs) Handles _Session.DocOpened
        DocOpened(e.document)
    End Sub

    Private Sub _Session_DocClosed(Sender As Session, e As DocServer.Session.SessionFileEventArgs) Handles _Session.DocClosed
        RaiseEvent DocumentClosed()
    End Sub

#End Region

#Region "Views"

    ''' <summary>
    ''' The views load Doc.
    ''' </summary>
    Public Sub DocOpened(Doc As Document)
        RaiseEvent DocumentOpened(Doc)
    End Sub

    Public Sub ListsLoaded()
        RaiseEvent AllListsLoaded()
    End Sub

    Public Sub EditActiveBuchung()
        RaiseEvent EditActivePosting()
    End Sub

    Public Sub ReloadRegular()
        RaiseEvent ReloadRegularPostings()
    End Sub

    ''' <summary>
    ''' The regular-postings view opens its editor on the posting (new or edited), on its focused
    ''' posting, or duplicates or deletes the focused posting.
    ''' </summary>
    Public Sub EditRegular(buchung As RegularPosting, EditMode As Interfaces.EditMode)
        RaiseEvent EditRegularPosting(buchung, EditMode)
    End Sub

    Public Sub EditActiveRegular()
        RaiseEvent EditActiveRegularPosting()
    End Sub

    Public Sub DuplicateRegular()
        RaiseEvent DuplicateRegularPosting()
    End Sub

    Public Sub DeleteRegular()
        RaiseEvent DeleteRegularPosting()
    End Sub

    ''' <summary>
    ''' After a posting was saved with "Weiter": OK goes on with the next posting, a new one
    ''' (IsNew) or the next one of the journal.
    ''' </summary>
    Public Function ShowNextDialog(buchung As JournalPosting, IsNew As Boolean) As DialogResult
        Dim text As String = "Die Buchung vom " & Format(buchung.Date, "dd.MM.yyyy") & " wurde gespeichert." & vbCrLf &
            If(IsNew, "Möchten Sie eine weitere Buchung erfassen?", "Möchten Sie die nächste Buchung bearbeiten?")
        Return MessageBox.Show(_frmMain, text, My.Application.Info.Title, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
    End Function

#End Region

End Class
