' Wraps one child reference-editing control (UcEditReference1), passing handler setup,
' initialization, first-time value loading and saving straight to it. Key-up events from the child
' are re-raised as this control's own Key_up event, and on load both the group box and the child
' are docked to fill the control.
Imports GARDALOR.FA367.DocServer


Public Class ucEditReferences
    Private WithEvents _CboPostingType As ComboBox
    Private WithEvents _dtpDate As DateTimePicker
    Private _Buchung As JournalPosting
    Private _Session As Session

    Private _BaseType As PostingEnums.PostingBaseTypeEnum
    Private _Date As Date

    Public Event Key_up(ByVal sender As Object, ByVal e As KeyEventArgs)

    Friend Sub Add_Handler()
        UcEditReference1.Add_Handler()
    End Sub

    Friend Sub Remove_Handler()
        UcEditReference1.Remove_Handler()
    End Sub


    Friend Sub SetValuesFirstTime()
        UcEditReference1.SetValues(True, True, False)
    End Sub

    ''' <summary>
    ''' Sizes the child from this control's current size, with the height running from the child's
    ''' top to the bottom edge; after Load docks it to Fill, the docked layout sets the size
    ''' instead.
    ''' </summary>
    Public Sub Initialize(session As Session, pos As Posting, CboPostingType As ComboBox, dtpDate As DateTimePicker)
        _Session = session
        UcEditReference1.Initialize(session, pos, CboPostingType, dtpDate)
        UcEditReference1.Width = Width - 6
        UcEditReference1.Height = Height - UcEditReference1.Top
    End Sub

    Public Sub SaveData(Posting As Posting)
        UcEditReference1.SaveData(Posting)
    End Sub

    ''' <summary>
    ''' The original sender is passed on unchanged, so listeners can tell which control raised the
    ''' key-up.
    ''' </summary>
    Private Sub _cboBuchungstyp_KeyUp(sender As Object, e As KeyEventArgs) Handles UcEditReference1.Key_up, _CboPostingType.KeyUp, _dtpDate.KeyUp
        RaiseEvent Key_up(sender, e)
    End Sub

    Private Sub UcEditReference1_Load(sender As Object, e As EventArgs) Handles UcEditReference1.Load

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.DoubleClick

    End Sub

    Private Sub ucEditReferences_Load(sender As Object, e As EventArgs) Handles Me.Load

        GroupBox1.Top = 0
        GroupBox1.Left = 0
        GroupBox1.Dock = DockStyle.Fill


        UcEditReference1.Top = 0
        UcEditReference1.Left = 0
        UcEditReference1.Dock = DockStyle.Fill

    End Sub
End Class
