' User control for a payment posting; its only working path is Initialize, which keeps the session
' and hands the session, posting, posting-type combo box and date picker on to the embedded
' UcEditReference1.
Imports GARDALOR.FA367.DocServer

Public Class ucEditPayment

    Dim _Buchung As JournalPosting
    Dim _Session As Session

    Private WithEvents _CboPostingType As ComboBox
    Private WithEvents _dtpDate As DateTimePicker
    Dim _BaseType As DocServer.PostingEnums.PostingBaseTypeEnum
    Dim _Date As DateTime


    ''' <summary>
    ''' The session is kept in _Session, but the posting and both controls go only to
    ''' UcEditReference1 and are not stored on this control.
    ''' </summary>
    Public Sub Initialize(ByVal session As DocServer.Session, pos As DocServer.Posting, CboPostingType As ComboBox, dtpDate As DateTimePicker)
        Me._Session = session

        UcEditReference1.Initialize(session, pos, CboPostingType, dtpDate)
    End Sub

    Private Sub CheckEnabled()
        Dim boEnabled As Boolean

        boEnabled = rad367.Checked


    End Sub

    Public Sub SaveData(Posting As Posting)

    End Sub

    Private Sub UcEditReference1_Load(sender As Object, e As EventArgs) Handles UcEditReference1.Load

    End Sub
End Class
