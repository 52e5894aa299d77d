''' <summary>
''' Editor of one automatic (regular) posting, used by ucViewRegularPostings the way ucEditBuchung
''' is used by the journal: type, next run, amount, text, repetition (every n days / weeks / months
''' / quarters / years, optionally until a date), active flag and, for interest-bearing types, the
''' interest rate. OK and Next save through SavedBuchung; the view adds or refreshes the posting.
''' </summary>
Public Class ucEditRegularPosting
    Inherits UserControl

    ''' <summary>
    ''' Raised by FinishEditing on OK, on Cancel and when the application's document closes; its
    ''' NewBuchung is the posting currently loaded, whether it was saved or not.
    ''' </summary>
    Public Event EditFinished(ByVal sender As Object, ByVal e As EditBuchungEventArg)
    ''' <summary>
    ''' Raised only after SaveData has written the controls into the posting: before EditFinished on
    ''' OK, and before the next posting is loaded on Next.
    ''' </summary>
    Public Event SavedBuchung(ByVal sender As Object, ByVal e As EditBuchungEventArg)
    ''' <summary>
    ''' Raised on every assignment to EditMode, even with an unchanged value, and with None when
    ''' editing ends.
    ''' </summary>
    Public Event EditModeChanged(ByVal EditMode As Interfaces.EditMode)
    ''' <summary>
    ''' Raised only in Edit mode, from Next. A handler hands over the following posting by setting
    ''' both Success and NewBuchung.
    ''' </summary>
    Public Event RequestNextBuchung(ByVal sender As Object, ByVal e As EditBuchungEventArg)

    ''' <summary>
    ''' editMode and Buchung read the editor's state when accessed. Success and NewBuchung are set
    ''' by RequestNextBuchung handlers.
    ''' </summary>
    Public Class EditBuchungEventArg
        Inherits EventArgs
        Private ReadOnly _editor As ucEditRegularPosting
        ''' <summary>
        ''' Stays False unless a RequestNextBuchung handler sets it. btnNext_Click ignores
        ''' NewBuchung while it is False.
        ''' </summary>
        Public Success As Boolean = False
        Public NewBuchung As RegularPosting

        ''' <summary>
        ''' Only this editor creates these arguments, so _editor is never Nothing.
        ''' </summary>
        Friend Sub New(ByVal editor As ucEditRegularPosting)
            _editor = editor
        End Sub

        Public ReadOnly Property editMode As Interfaces.EditMode
            Get
                Return _editor.EditMode
            End Get
        End Property

        Public ReadOnly Property Buchung As RegularPosting
            Get
                Return _editor.Buchung
            End Get
        End Property
    End Class

    Private ReadOnly GroupBox1 As New GroupBox
    Private WithEvents cboBuchungsTyp As New ComboBox
    Private ReadOnly chkAktiv As New CheckBox
    Friend ReadOnly dtpDatum As New DateTimePicker
    Private ReadOnly txtBetrag As New TextBox
    Private ReadOnly cboBezeichnung As New ComboBox
    Private ReadOnly numAlle As New NumericUpDown
    Private ReadOnly cboTurnus As New ComboBox
    Private ReadOnly dtpEnde As New DateTimePicker
    ''' <summary>
    ''' Shown and enabled only while the selected type bears interest; see SetInterestVisible.
    ''' </summary>
    Private ReadOnly UcEditInterestChange1 As New ucEditInterestChange
    Private WithEvents btnNext As New Button
    Private WithEvents btnOK As New Button
    Private WithEvents btnCancel As New Button

    ''' <summary>
    ''' WithEvents, so CancelEditing follows DocumentClosed of the application passed to the
    ''' constructor.
    ''' </summary>
    Private WithEvents _application As FaApplication
    Private _buchung As RegularPosting
    ''' <summary>
    ''' New by default, so SaveData also sets the posting's Date unless a caller switches the mode
    ''' to Edit.
    ''' </summary>
    Private _editMode As Interfaces.EditMode = Interfaces.EditMode.[New]
    ''' <summary>
    ''' _Index and _MaxIndex matter only in Edit mode. They decide whether Next is enabled, and
    ''' _Index moves up when RequestNextBuchung supplies a posting.
    ''' </summary>
    Private _Index As Integer
    Private _MaxIndex As Integer

    ''' <summary>
    ''' Stores the posting and indices but leaves the controls empty; Initialize must run before the
    ''' editor shows the posting.
    ''' </summary>
    Public Sub New(ByVal buchung As RegularPosting, ByVal pApplication As FaApplication, ByVal Index As Integer, ByVal MaxIndex As Integer)
        _application = pApplication
        _buchung = buchung
        _Index = Index
        _MaxIndex = MaxIndex

        Me.Size = New Size(673, 386)
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New Size(673, 386)
        Me.BackColor = Color.FromArgb(192, 255, 192)
        GroupBox1.Text = "Automatische Buchung bearbeiten"
        GroupBox1.Dock = DockStyle.Fill
        ' Docked first, so the buttons anchored to its bottom right keep their distance to it.
        Me.Controls.Add(GroupBox1)

        ' Arguments are x, y and width; the caption sits at y and the control 18 pixels lower, so
        ' the type list lies at y 42.
        AddField("Buchungs-&Typ", cboBuchungsTyp, 8, 24, 225)
        cboBuchungsTyp.DropDownStyle = ComboBoxStyle.DropDownList
        Dim dtTypen As DataTable = PostingEnums.GetNewPostingTypes(True)
        ' Column 0 gives the value SaveData casts to PostingTypeEnum, and column 2 gives the text
        ' shown.
        cboBuchungsTyp.ValueMember = dtTypen.Columns(0).ColumnName
        cboBuchungsTyp.DisplayMember = dtTypen.Columns(2).ColumnName
        cboBuchungsTyp.DataSource = dtTypen.DefaultView
        chkAktiv.Text = "&aktiv"
        chkAktiv.SetBounds(250, 24, 80, 22)

        AddField("&nächste Ausführung", dtpDatum, 8, 72, 100)
        dtpDatum.Format = DateTimePickerFormat.Short
        AddField("&Betrag", txtBetrag, 116, 72, 90)
        txtBetrag.TextAlign = HorizontalAlignment.Right
        AddField("Be&zeichnung", cboBezeichnung, 214, 72, 150)

        AddField("&alle", numAlle, 8, 120, 60)
        numAlle.Minimum = 0
        numAlle.Maximum = 999
        AddField("&Turnus", cboTurnus, 76, 120, 130)
        cboTurnus.DropDownStyle = ComboBoxStyle.DropDownList
        cboTurnus.ValueMember = TimeUnits.ValueMember
        cboTurnus.DisplayMember = TimeUnits.DisplayMember
        cboTurnus.DataSource = New DataView(TimeUnits.DataTable)
        AddField("&letzte Ausführung", dtpEnde, 214, 120, 120)
        dtpEnde.Format = DateTimePickerFormat.Short
        ' The check box stands for "has a last run": unchecked, SaveData stores Nothing as
        ' LastDate.
        dtpEnde.ShowCheckBox = True

        UcEditInterestChange1.SetBounds(372, 16, 292, 150)
        UcEditInterestChange1.Title = "&Verzinsung"

        btnNext.Text = ">> &Nächste"
        btnNext.SetBounds(329, 346, 111, 30)
        btnOK.Text = "OK"
        btnOK.SetBounds(444, 346, 105, 30)
        btnCancel.Text = "Abbrechen"
        btnCancel.SetBounds(553, 346, 111, 30)
        For Each b As Button In New Button() {btnNext, btnOK, btnCancel}
            b.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Next

        ' Controls with a caption were already added by AddField; only the rest are added here.
        GroupBox1.Controls.AddRange(New Control() {chkAktiv, UcEditInterestChange1, btnNext, btnOK, btnCancel})
    End Sub

    Private Sub AddField(ByVal caption As String, ByVal ctl As Control, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer)
        GroupBox1.Controls.Add(New Label With {.Text = caption, .AutoSize = True, .Location = New Point(x, y)})
        ctl.SetBounds(x, y + 18, width, 22)
        GroupBox1.Controls.Add(ctl)
    End Sub

    Public Property EditMode As Interfaces.EditMode
        Get
            Return _editMode
        End Get
        Set(value As Interfaces.EditMode)
            _editMode = value
            RaiseEvent EditModeChanged(value)
        End Set
    End Property

    Public ReadOnly Property Buchung As RegularPosting
        Get
            Return _buchung
        End Get
    End Property

    ''' <summary>
    ''' Replaces the posting and indices, then reloads the controls. EditMode should be set first,
    ''' because LoadData reads it to enable Next.
    ''' </summary>
    Friend Sub Initialize(ByVal buchung As RegularPosting, ByVal Index As Integer, ByVal maxIndex As Integer)
        _buchung = buchung
        _Index = Index
        _MaxIndex = maxIndex
        LoadData()
    End Sub

    Private Sub LoadData()
        With _buchung
            ' The lists hold the enum values as Integer, so the values are set as Integer.
            cboBuchungsTyp.SelectedValue = CInt(.PostingType)
            chkAktiv.Checked = .Repitition.Active
            ' A NextDate on or before 01.01.1980 leaves the picker at whatever it showed before.
            If .Repitition.NextDate > CDate("01.01.1980") Then dtpDatum.Value = .Repitition.NextDate
            txtBetrag.Text = Display.FormatDec(.Amount, False, False, Display.ShowWhatIfPositive.None)
            cboBezeichnung.Text = .TextOriginal
            ' Clamped to the range of numAlle, so a stored 1200 shows as 999 and is saved back as
            ' 999.
            numAlle.Value = Math.Max(numAlle.Minimum, Math.Min(numAlle.Maximum, .Repitition.CycleUnits))
            cboTurnus.SelectedValue = CInt(.Repitition.Cycle)
            If .Repitition.LastDate.HasValue Then
                dtpEnde.Value = .Repitition.LastDate.Value
                dtpEnde.Checked = True
            Else
                dtpEnde.Checked = False
            End If
            ' The interest panel is filled for every type; whether it is shown is decided
            ' afterwards.
            UcEditInterestChange1.Initialize(.document, _buchung)
        End With
        SetInterestVisible()
        ' In edit mode Next is enabled only while a later posting exists.
        btnNext.Enabled = (EditMode <> Interfaces.EditMode.Edit OrElse _Index < _MaxIndex)
    End Sub

    Private Sub SetInterestVisible()
        ' SelectedValue is Nothing while the list has no selection, and then the panel is hidden.
        Dim visible As Boolean = cboBuchungsTyp.SelectedValue IsNot Nothing AndAlso PostingEnums.IsInterested(CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum))
        UcEditInterestChange1.Visible = visible
        UcEditInterestChange1.Enabled = visible
    End Sub

    Private Sub cboBuchungsTyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBuchungsTyp.SelectedIndexChanged
        SetInterestVisible()
    End Sub

    ''' <summary>
    ''' Validates first and writes into the loaded posting itself. On False nothing has been written
    ''' and focus is on the field at fault.
    ''' </summary>
    Private Function SaveData() As Boolean
        If cboBuchungsTyp.SelectedValue Is Nothing Then
            MsgBox("Sie müssen einen Buchungstyp auswählen!", MsgBoxStyle.Exclamation)
            cboBuchungsTyp.Focus()
            Return False
        End If
        Dim typ As PostingEnums.PostingTypeEnum = CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum)
        Dim betrag As Decimal = 0
        If txtBetrag.Text.Trim.Length > 0 Then
            Try
                ' CharOnly drops every character outside the list, and the stripped text is
                ' written back to the box; an entry CDec still cannot convert becomes 0.
                txtBetrag.Text = Toolbox.Tools.CharOnly(txtBetrag.Text, "0123456789.,-+")
                betrag = CDec(txtBetrag.Text)
            Catch ex As Exception
                betrag = 0
            End Try
        End If
        ' Only debit and payment base types require a non-zero amount; other types are saved even
        ' with 0.
        Select Case Posting.GetBaseType(typ)
            Case PostingEnums.PostingBaseTypeEnum.Debit, PostingEnums.PostingBaseTypeEnum.Payment
                If betrag = 0 Then
                    MsgBox("Eine Forderung oder Zahlung muss einen Betrag haben!", MsgBoxStyle.Critical)
                    txtBetrag.Focus()
                    Return False
                End If
        End Select

        With _buchung
            .PostingType = typ
            .Amount = betrag
            ' A blank description falls back to the display text of the posting type.
            If RTrim(cboBezeichnung.Text) = "" Then
                .Text = cboBuchungsTyp.Text
            Else
                .Text = cboBezeichnung.Text
            End If
            ' An edited posting keeps its original Date; only its next run moves to the picker's
            ' date.
            If EditMode = Interfaces.EditMode.[New] Then .Date = dtpDatum.Value.Date
            .Repitition.NextDate = dtpDatum.Value.Date
            ' The turnus list values must be DateInterval values for this cast to hold.
            .Repitition.Cycle = CType(cboTurnus.SelectedValue, DateInterval)
            .Repitition.CycleUnits = CInt(numAlle.Value)
            If dtpEnde.Checked Then
                .Repitition.LastDate = dtpEnde.Value.Date
            Else
                .Repitition.LastDate = Nothing
            End If
            .Repitition.Active = chkAktiv.Checked
            ' For types without interest, the posting's interest data is left as it was.
            If PostingEnums.IsInterested(typ) Then UcEditInterestChange1.SaveData(_buchung)
        End With
        RaiseEvent SavedBuchung(Me, New EditBuchungEventArg(Me))
        Return True
    End Function

    ''' <summary>
    ''' Saves nothing: Cancel calls this directly, so only postings already saved by Next keep their
    ''' changes.
    ''' </summary>
    Private Sub FinishEditing()
        ' Raised directly, so the _editMode field keeps its value.
        RaiseEvent EditModeChanged(Interfaces.EditMode.None)
        Dim e As New EditBuchungEventArg(Me)
        e.NewBuchung = _buchung
        RaiseEvent EditFinished(Me, e)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If SaveData() Then FinishEditing()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        FinishEditing()
    End Sub

    ''' <summary>
    ''' Saves, then goes on with a copy for the next new posting, or with the next posting of the
    ''' list when editing. Without a next posting the current one stays loaded.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If Not SaveData() Then Exit Sub
        Select Case EditMode
            Case Interfaces.EditMode.[New]
                ' The copy keeps type, amount, repetition and interest of the saved posting; only
                ' its text is cleared.
                _buchung = _buchung.CloneWithNewId
                _buchung.Text = ""
            Case Interfaces.EditMode.Edit
                Dim e1 As New EditBuchungEventArg(Me)
                RaiseEvent RequestNextBuchung(Me, e1)
                If e1.Success AndAlso e1.NewBuchung IsNot Nothing Then
                    _buchung = e1.NewBuchung
                    ' Without a posting from the handler, the same posting is loaded again.
                    _Index += 1
                End If
        End Select
        ' Reloading also updates Next: once _Index reaches _MaxIndex in Edit mode, Next is
        ' disabled.
        LoadData()
        dtpDatum.Focus()
    End Sub

    ''' <summary>
    ''' A closed document ends editing without saving.
    ''' </summary>
    Private Sub CancelEditing() Handles _application.DocumentClosed
        ' A hidden editor does nothing when the document closes.
        If Me.Visible Then FinishEditing()
    End Sub

End Class
