' Edits one journal posting inside a user control. Initialize loads the posting into the date
' picker, type combo, amount box and text combo, and the selected posting type decides which
' sub-editors (interest change, references, manual interest) are shown and which text suggestions
' are offered. OK and Next both go through SaveData, which validates the input, writes it back
' onto the same posting object and raises SavedBuchung. Next then either continues with a clone of
' the saved posting or, in Edit mode, asks the host for the following posting through
' RequestNextBuchung. OK, Cancel, a closed document and the Next paths that stop editing all end
' in FinishEditing, which announces EditMode None and raises EditFinished. A 500 ms timer,
' restarted after each load, makes the KeyUp handler ignore Escape and Enter until it ticks.
Imports GARDALOR.FA367.DocServer

Public Class ucEditBuchung
    Inherits UserControl
    ''' <summary>
    ''' Raised by FinishEditing with NewBuchung set to the current posting; the host tells OK from
    ''' Cancel by reading the DialogResult property.
    ''' </summary>
    Public Event EditFinished As EditFinishedEventHandler
    ''' <summary>
    ''' Raised after each successful SaveData, with KeepEditingNext True when the save came from
    ''' Next. Cancel also raises it, with Cancel True, when an earlier Next had already saved the
    ''' posting.
    ''' </summary>
    Public Event SavedBuchung As SavedBuchungEventHandler
    ''' <summary>
    ''' Raised every time the EditMode property is set, even to the value it already has, and by
    ''' FinishEditing with None; the posting is passed ByRef.
    ''' </summary>
    Public Event EditModeChanged(ByVal EditMode As Interfaces.EditMode, ByRef currentBuchung As JournalPosting)
    ''' <summary>
    ''' Raised only by ContinueWithNext in Edit mode, with Index one past the current posting. The
    ''' editor switches to NewBuchung and Index only when the handler sets Success.
    ''' </summary>
    Public Event RequestNextBuchung(sender As Object, e As EditBuchungEventArg)
    Friend Event BuchungChanged(Sender As Object, e As EventArgs)

    ''' <summary>
    ''' Shared by all events of this editor. editMode and Buchung are read from the editor when they
    ''' are accessed, so they show the editor's state at that moment rather than at creation.
    ''' </summary>
    Public Class EditBuchungEventArg
        Inherits EventArgs
        Implements Interfaces.IEditEventArgs
        Private _editor As ucEditBuchung
        Public KeepEditingNext As Boolean = False
        Public Success As Boolean = False
        Public Cancel As Boolean = False
        ''' <summary>
        ''' Used only by RequestNextBuchung; it starts as the requested position, and the handler
        ''' may overwrite it.
        ''' </summary>
        Public Index As Integer = 0
        ''' <summary>
        ''' Filled by FinishEditing with the current posting, or by a RequestNextBuchung handler
        ''' with the posting to edit next.
        ''' </summary>
        Public NewBuchung As JournalPosting

        Friend Sub New(editor As ucEditBuchung, Optional ByVal keepEditing As Boolean = False)
            _editor = editor
            KeepEditingNext = keepEditing
        End Sub

        Public ReadOnly Property editMode As Interfaces.EditMode
            Get
                Return _editor.EditMode
            End Get
        End Property

        Public ReadOnly Property Buchung As JournalPosting
            Get
                Return _editor.Buchung
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The posting, Index and MaxIndex arguments are not stored. Only the application and the
    ''' starting mode are kept, so Initialize must load a posting before the control is used.
    ''' AutoScrollMinSize adds scroll bars whenever the host gives the control less than 673 by 386
    ''' pixels.
    ''' </summary>
    Public Sub New(buchung As JournalPosting, pApplication As FaApplication, Index As Integer, MaxIndex As Integer, Optional EditMode As Interfaces.EditMode = Interfaces.EditMode.New)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Me.AutoScroll = True
        Me.AutoScrollMinSize = New System.Drawing.Size(673, 386)
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _application = pApplication
        _editMode = EditMode

    End Sub

    ''' <summary>
    ''' Reloads the controls only for a different posting, or for the same posting when it reports
    ''' ReferencesDirty. Otherwise only the key-blocking delay restarts. For example, calling this
    ''' twice with the same clean posting keeps any unsaved edits that are still in the controls.
    ''' </summary>
    Friend Sub Initialize(buchung As JournalPosting, Index As Integer, maxIndex As Integer)
        If Not buchung Is _buchung OrElse buchung.ReferencesDirty Then
            Me._InDontCloseMode = True
            Me._buchung = buchung
            Me._Index = Index
            Me._MaxIndex = maxIndex

            ' The sub-editors receive the posting before LoadData runs, so it is already in place
            ' when SetGroupVisible switches their visibility.
            UcEditReferences1.Initialize(_application.Session, Me._buchung, cboBuchungsTyp, dtpDatum)
            UcEditInterestChange1.Initialize(_application.Session.ActiveDocument, Me._buchung)
            ' The type combo's handler and the references editor's handlers are detached while
            ' LoadData sets the combo programmatically. Removing first and adding afterwards also
            ' keeps exactly one subscription across repeated calls.
            RemoveHandler cboBuchungsTyp.SelectedIndexChanged, AddressOf cboBuchungsTyp_SelectedIndexChanged
            UcEditReferences1.Remove_Handler()
            LoadData()
            AddHandler cboBuchungsTyp.SelectedIndexChanged, AddressOf cboBuchungsTyp_SelectedIndexChanged
            UcEditReferences1.Add_Handler()
            UcEditReferences1.SetValuesFirstTime()
            ' Runs after LoadData because the suggestions depend on the type that LoadData has
            ' just selected.
            LoadAutoComplete()
        End If
        StartDelay()
    End Sub

    Private Sub SetHfInfo()
        ' AndAlso binds tighter than OrElse. The panel therefore shows in two cases: a new posting
        ' with the text "Hauptforderung" while the journal is empty, or editing while the journal
        ' holds exactly one posting.
        If (My.Application.FaApplication.Session.ActiveDocument.Journal.Count = 0 AndAlso cboBezeichnung.Text = "Hauptforderung" AndAlso EditMode = Interfaces.EditMode.New) OrElse My.Application.FaApplication.Session.ActiveDocument.Journal.Count = 1 AndAlso EditMode = Interfaces.EditMode.Edit Then
            panelHfInfo.Visible = True
        Else
            panelHfInfo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Set to OK or Cancel just before FinishEditing. It keeps its previous value when editing ends
    ''' through DocumentClosed.
    ''' </summary>
    Public ReadOnly Property DialogResult As System.Windows.Forms.DialogResult
        Get
            Return Me._DialogResult
        End Get
    End Property

    Public Property EditMode As Interfaces.EditMode
        Get
            Return _editMode
        End Get
        Set(value As Interfaces.EditMode)
            _editMode = value
            RaiseEvent EditModeChanged(value, _buchung)
        End Set
    End Property

    Public Property Buchung As JournalPosting
        Get
            Return _buchung
        End Get
        Set(value As JournalPosting)
            Me._buchung = value
        End Set
    End Property

    Private _buchung As JournalPosting
    Private _DialogResult As DialogResult
    ''' <summary>
    ''' Declared WithEvents so that the document's DocumentClosed event can end an open edit.
    ''' </summary>
    Private WithEvents _application As FaApplication
    Private _editMode As Interfaces.EditMode = Interfaces.EditMode.[New]
    ''' <summary>
    ''' Recreated by every StartDelay; it is Nothing once it has ticked.
    ''' </summary>
    Private WithEvents _TimerDelay As Timer
    ''' <summary>
    ''' While True, KeyUp ignores Escape and Enter. Initialize and StartDelay set it, and only the
    ''' timer tick clears it.
    ''' </summary>
    Private _InDontCloseMode As Boolean = False
    ''' <summary>
    ''' Position of the posting in the journal. In Edit mode, Next is enabled only while this is
    ''' below _MaxIndex.
    ''' </summary>
    Private _Index As Integer
    Dim _MaxIndex As Integer
    ''' <summary>
    ''' True after Next saved with KeepEditing, so a later Cancel still reports that the document
    ''' changed. It is reset by Cancel and by any save without KeepEditing.
    ''' </summary>
    Dim _DocumentChangedNotLoaded As Boolean = False

    Private Sub CancelEditing() Handles _application.DocumentClosed
        ' Ends an open edit through the normal finish path without saving anything.
        If _editMode <> Interfaces.EditMode.None Then
            Me.FinishEditing()
        End If
    End Sub

    Private Sub FinishEditing()
        ' The mode change is announced before EditFinished. The stored _editMode field is not
        ' changed here.
        RaiseEvent EditModeChanged(Interfaces.EditMode.None, Me._buchung)
        Dim eventargs = New EditBuchungEventArg(Me)
        eventargs.NewBuchung = Me._buchung
        RaiseEvent EditFinished(Me, eventargs)
    End Sub

    Private Sub LoadData()
        ' Without a posting, an error is shown and a default posting is created, so the rest of
        ' the method always has an object to read.
        If Me._buchung Is Nothing Then
            MsgBox("Interner Fehler: Es wurde keine Buchung übergeben!")
            Me._buchung = PostingFactory.CreateDefaultJournalPosting(_application.Session.ActiveDocument, False)
        End If
        With Me._buchung
            ' Dates that are not after 1980 leave the picker at its current value. The picker
            ' shows DateOriginal, not Date.
            If .Date > CDate("01.01.1980") Then
                dtpDatum.Value = .DateOriginal
            End If

            ' The type table holds the values as Integer, and Mono's combo matches SelectedValue by Equals.
            cboBuchungsTyp.SelectedValue = CInt(.PostingType)
            My.Application.DoEvents()
            txtBetrag.Text = Display.FormatDec(Me._buchung.Amount, False, False, Display.ShowWhatIfPositive.None)
            cboBezeichnung.Text = .TextOriginal

        End With
        ' Called explicitly because the combo's change handler is detached while Initialize runs
        ' LoadData.
        SetGroupVisible()
        CheckEnableNextButton()
    End Sub

    Private Sub CheckEnableNextButton()
        ' Example: with _Index 3 and _MaxIndex 3, Next is disabled; with _Index 2 it is enabled.
        ' In every other mode Next stays enabled.
        If Me.EditMode = Interfaces.EditMode.Edit Then
            Me.btnNext.Enabled = _Index < _MaxIndex
        Else
            Me.btnNext.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Validates the controls and writes them onto _buchung in a fixed order: date, text, type,
    ''' amount, the sub-editor for the type, then the future-date check. False keeps the editor
    ''' open. Fields written before a later check fails stay changed on the posting. KeepEditing is
    ''' passed through SavedBuchung and also stored in _DocumentChangedNotLoaded.
    ''' </summary>
    Private Function SaveData(Optional ByVal KeepEditing As Boolean = False) As Boolean
        With Me._buchung
            If UcEditInterestChange1.Visible Then
                ' Applies to a user-defined rate above the base rate that is below 1 percent. Yes
                ' switches the EZB option off, No saves the rate as entered, and Cancel aborts
                ' before anything is written.
                If UcEditInterestChange1.chkZinsenEZB.Checked AndAlso UcEditInterestChange1.radZinsenUserDefined.Checked Then
                    If UcEditInterestChange1.numZinsenPercentage.Value < 1 Then
                        Select Case MsgBox("Sie haben einen Zinssatz zwischen null und einem Prozent 'über Basiszins' ausgewählt. Dies kann zu Fehlern durch negative Zinsen führen. Soll das Programm nun den absoluten Zinssatz von 0% dafür eintragen?", MsgBoxStyle.YesNoCancel)
                            Case MsgBoxResult.Cancel
                                Return False
                            Case MsgBoxResult.Yes
                                UcEditInterestChange1.chkZinsenEZB.Checked = False
                        End Select

                    End If
                End If
            End If
            ' Applies only to a debit posting whose type is being changed. When other postings
            ' reference it, frmBuchungVerrechnung is shown. Cancel restores the old type in the
            ' combo and aborts; any other result removes all references to this posting before
            ' saving continues.
            If .PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit AndAlso .PostingType <> CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum) Then
                'es gibt loghafte Fehler, wenn hier unbedingt Referenzen 
                'bestehen bleiben und "trotzdem" ein Typ geändert wird.
                'bspw. Nebenforderung auf HF zurückgeführt -> Fehler
                Dim pl = _application.Session.ActiveDocument.AccountManager.GetExplicitJournalReferencesTo(_buchung)
                Dim pr = _application.Session.ActiveDocument.AccountManager.GetExplicitRegularReferencesTo(_buchung)
                Dim ps = _application.Session.ActiveDocument.AccountManager.GetExplicitSuggestedReferencesTo(_buchung)
                If pl.Count + pr.Count + ps.Count > 0 Then
                    Dim f As New frmBuchungVerrechnung
                    f.LoadData(_buchung, pl, pr, ps)
                    Dim result = f.ShowDialog
                    f.Dispose()
                    If result = Windows.Forms.DialogResult.Cancel Then
                        cboBuchungsTyp.SelectedValue = CInt(.PostingType)
                        My.Application.DoEvents()

                        Return False
                    Else
                        'alte Referenzen löschen
                        _application.Session.ActiveDocument.AccountManager.RemoveAllPostReferencesTo(_buchung)
                    End If
                End If
            End If

            ' Datum 
            .Date = Format(dtpDatum.Value, "dd.MM.yyyy")

            ' Btext
            If RTrim(cboBezeichnung.Text) = "" Then
                .Text = cboBuchungsTyp.Text
            Else
                .Text = cboBezeichnung.Text
            End If
            ' Buchungsatz Soll
            .PostingType = CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum)
            ' Betrag Soll
            If txtBetrag.Text.Trim.Length > 0 Then
                Try
                    ' The filtered text is written back to the box before the conversion. If the
                    ' conversion throws, Amount becomes 0, and the next check rejects 0 for debits
                    ' and payments.
                    txtBetrag.Text = Toolbox.Tools.CharOnly(txtBetrag.Text, "0123456789.,-+")
                    .Amount = txtBetrag.Text
                Catch ex As Exception
                    .Amount = 0
                End Try
            Else
                .Amount = 0
            End If

            ' Das Soll muss nicht mehr unbedingt auch einen Betrag haben
            Select Case .PostingBaseType
                Case PostingEnums.PostingBaseTypeEnum.Debit, PostingEnums.PostingBaseTypeEnum.Payment
                    If Me._buchung.Amount = 0 Then
                        MsgBox("Eine Forderung oder Zahlung muss einen Betrag haben!", MsgBoxStyle.Critical)
                        Me.txtBetrag.Focus()
                        Return False
                    End If
            End Select

            ' Kontengruppe Soll, Kontengruppe Haben
            If Not cboBuchungsTyp.SelectedValue Is Nothing Then
                txtBetrag.Visible = True
                txtBetrag.Enabled = True
                lblBetrag.Visible = True
                Select Case CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum)
                    Case PostingEnums.PostingTypeEnum.Forderungsänderung, PostingEnums.PostingTypeEnum.verzinsteKosten, PostingEnums.PostingTypeEnum.festgesetzteKosten
                        UcEditInterestChange1.SaveData(Me._buchung)
                    Case PostingEnums.PostingTypeEnum.Zahlung, PostingEnums.PostingTypeEnum.ZahlungAufHF, PostingEnums.PostingTypeEnum.Zinsverjährung
                        UcEditReferences1.SaveData(Me._buchung)
                    Case PostingEnums.PostingTypeEnum.ZinsenKostenManuell, PostingEnums.PostingTypeEnum.ZinsenHFManuell
                        UcEditAddInterestInfo1.SaveData(Me._buchung)
                    Case PostingEnums.PostingTypeEnum.Zinsänderung, PostingEnums.PostingTypeEnum.Zinstitulierung
                        ' An interest titulation needs a cost-interest or main-debit-interest
                        ' account group in the first reference. An interest change needs an
                        ' interest-bearing cost or main-debit group. Without it, a message is
                        ' shown, the group combo gets focus and the save aborts. Otherwise both
                        ' sub-editors save.
                        If CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum) = PostingEnums.PostingTypeEnum.Zinstitulierung Then
                            Select Case CType(Me.UcEditReferences1.UcEditReference1.cboAccountGroup.SelectedValue, AccountGroup.AccountGroupEnum)
                                Case AccountGroup.AccountGroupEnum.CostInterest, AccountGroup.AccountGroupEnum.MainDebitInterest
                                    'alles klar jetzt
                                Case Else
                                    MsgBox("Sie müssen einen Bezug ('Kostenzinsen' oder 'HF Zinsen') auswählen!", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                                    Me.UcEditReferences1.UcEditReference1.cboAccountGroup.Focus()
                                    Return False
                            End Select
                        Else
                            Select Case CType(Me.UcEditReferences1.UcEditReference1.cboAccountGroup.SelectedValue, AccountGroup.AccountGroupEnum)
                                Case AccountGroup.AccountGroupEnum.InterestedCosts, AccountGroup.AccountGroupEnum.MainDebit
                                    'alles klar jetzt
                                Case Else
                                    MsgBox("Sie müssen einen Bezug ('verzinsl. Kosten' oder 'Hauptforderung') auswählen!", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                                    Me.UcEditReferences1.UcEditReference1.cboAccountGroup.Focus()
                                    Return False
                            End Select
                        End If

                        UcEditInterestChange1.SaveData(Me._buchung)
                        UcEditReferences1.SaveData(Me._buchung)


                    Case Else
                        'nichts
                End Select


            Else
                MsgBox("Sie müssen einen Buchungstypauswählen!", MsgBoxStyle.Exclamation, My.Application.Info.Title)
                Me.cboBuchungsTyp.Focus()
                Return False
            End If
            Dim date1 = .Date
            ' DateDebit is cleared on every save that gets this far.
            .DateDebit = Nothing
            If date1.Date > Today.Date Then
                Select Case .PostingBaseType
                    Case PostingEnums.PostingBaseTypeEnum.Debit, PostingEnums.PostingBaseTypeEnum.Payment 'Forderung, Zahlung
                        ' OkCancel (1) Or AbortRetryIgnore (2) gives 3, the YesNoCancel button
                        ' set, so the Yes, No and Cancel cases below match the buttons; Question
                        ' only adds the icon.
                        Dim btn = MsgBox("Das von Ihnen eingegebene Datum liegt in der Zukunft! Soll die Buchung als einmalige automatische Buchung erfasst werden?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question)
                        Select Case btn
                            Case MsgBoxResult.Yes
                                ' Yes adds the posting as an active one-time regular posting due
                                ' on its own date, then reloads the regular postings. It returns
                                ' True without raising SavedBuchung and without touching
                                ' _DocumentChangedNotLoaded.
                                Dim rb As RegularPosting = CType(_buchung, RegularPosting)
                                With rb
                                    .Repitition.NextDate = _buchung.Date
                                    .Repitition.Cycle = DateInterval.Month
                                    .Repitition.CycleUnits = 0
                                    .Repitition.Active = True
                                    _application.Session.ActiveDocument.RegularPostings.Add(rb, PostingEnums.PostingAddFlags.NORMAL)
                                End With
                                _application.ReloadRegular()
                                Return True
                            Case MsgBoxResult.No
                                ' No asks a second time; Yes to that question falls through and
                                ' saves the posting as a normal journal posting.
                                If MsgBox("Wollen Sie die Buchung mit dem angegebenen Datum trotzdem speichern?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                    dtpDatum.Focus()
                                    Return False
                                End If
                            Case MsgBoxResult.Cancel
                                dtpDatum.Focus()
                                Return False
                        End Select


                    Case Else
                        ' For other base types a future date needs only a confirmation.
                        If MsgBox("Das von Ihnen eingegebene Datum liegt in der Zukunft! Soll die Buchung trotzdem erfasst werden?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                            dtpDatum.Focus()
                            Return False
                        End If
                End Select

            End If
        End With
        ' Reached only when every check above passed.
        RaiseEvent SavedBuchung(Me, New EditBuchungEventArg(Me, KeepEditing))
        _DocumentChangedNotLoaded = KeepEditing
        Return True

    End Function

    ''' <summary>
    ''' Replaces the dropdown items but appends to the autocomplete source, which LoadAutoComplete
    ''' has cleared beforehand.
    ''' </summary>
    Private Sub AddArrayCompletion(array() As String)
        cboBezeichnung.Items.Clear()
        For i = 0 To UBound(array)

            cboBezeichnung.Items.Add(array(i))
            cboBezeichnung.AutoCompleteCustomSource.Add(array(i))

        Next
    End Sub

    ''' <summary>
    ''' For types without a case below, the autocomplete source ends up empty and the earlier
    ''' dropdown items stay in place.
    ''' </summary>
    Private Sub LoadAutoComplete()
        Dim Zahlungen() As String = {"Zahlung", "Zahlung auf Hauptforderung", "Mietzahlung", "Rate "}
        Dim Entstehungen() As String = {"Forderung", "Forderungsänderung", "Hauptforderung", "Mietforderung", "Leasingrate", "Rechnung "}
        Dim Nebenforderungen() As String = {"festgesetzte Kosten", "Bürgel", "Creditreform", "Einigungsgebühr", "Inkassokosten", "Nebenforderungen"}
        Dim BelegeKosten() As String = {"EMA-Gebühr", "VA-Gebühr", "EMA-Auskunft", "EV-Gebühr", "Gerichtskosten", "Gerichtsvollzieher-Kosten", "Mahnkosten", "Recherchekosten (Detektei)", "sonstige Kosten", "unverzinsliche Kosten", "ZV-Gebühr"}
        Dim Zinsenänderungen() As String = {"Änderung Zinssatz"}
        Dim zinstitulierung() As String = {"Titulierung Zinsen"}
        Dim zinsverjährung() As String = {"Zinsverjährung"}
        Dim zwischensumme() As String = {"Zinsen bis heute", "Zwischensumme"}
        cboBezeichnung.AutoCompleteCustomSource.Clear()
        cboBezeichnung.AutoCompleteSource = AutoCompleteSource.CustomSource
        cboBezeichnung.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cboBezeichnung.AutoCompleteSource = AutoCompleteSource.CustomSource

        Select Case CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum)
            Case PostingEnums.PostingTypeEnum.Forderungsänderung

                AddArrayCompletion(Entstehungen)
                ' Adds 24 suggestions to autocomplete only, not to the dropdown. For current year
                ' Y they run from "Mietforderung (Y-1)-01" to "Mietforderung Y-12".
                For monat = 1 To 12
                    For jahr = DateAndTime.Year(Today) - 1 To DateAndTime.Year(Today)

                        cboBezeichnung.AutoCompleteCustomSource.Add("Mietforderung " & Format(jahr, "####") & "-" & Format(monat, "00"))
                    Next
                Next
            Case PostingEnums.PostingTypeEnum.unverzinslicheKosten
                AddArrayCompletion(BelegeKosten)
            Case PostingEnums.PostingTypeEnum.verzinsteKosten, PostingEnums.PostingTypeEnum.festgesetzteKosten
                AddArrayCompletion(Nebenforderungen)
            Case PostingEnums.PostingTypeEnum.Zinsänderung
                AddArrayCompletion(Zinsenänderungen)
            Case PostingEnums.PostingTypeEnum.Zinsverjährung
                AddArrayCompletion(zinsverjährung)
            Case PostingEnums.PostingTypeEnum.Zinstitulierung
                AddArrayCompletion(zinstitulierung)
            Case PostingEnums.PostingTypeEnum.ZinsenBisHeute
                AddArrayCompletion(zwischensumme)

            Case PostingEnums.PostingTypeEnum.Zahlung, PostingEnums.PostingTypeEnum.ZahlungAufHF
                AddArrayCompletion(Zahlungen)
                Dim dtm As Date
                ' Counts down from 1 to -12, which gives 14 entries from next month back to the
                ' same month a year ago. Each entry goes to both the autocomplete source and the
                ' dropdown.
                For monat = 1 To -12 Step -1

                    dtm = DateAdd(DateInterval.Month, monat, Today)
                    cboBezeichnung.AutoCompleteCustomSource.Add("Mietzahlung " & Format(dtm, "yyyy-MM"))
                    cboBezeichnung.Items.Add("Mietzahlung " & Format(dtm, "yyyy-MM"))

                Next

        End Select

    End Sub

    Private Sub SetGroupVisible()
        ' The debit date is hidden for every type.
        lblDebitDate.Visible = False
        dtpDebitDate.Visible = False
        If Not cboBuchungsTyp.SelectedValue Is Nothing Then
            Select Case CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum)
                Case PostingEnums.PostingTypeEnum.Zinsänderung, PostingEnums.PostingTypeEnum.ZinsenBisHeute
                    txtBetrag.Visible = False
                    txtBetrag.Enabled = False
                    lblBetrag.Visible = False
                Case Else
                    txtBetrag.Visible = True
                    txtBetrag.Enabled = True
                    lblBetrag.Visible = True
            End Select
            ' Types outside these cases keep whatever sub-editor visibility the previous type
            ' left.
            Select Case CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum)
                Case PostingEnums.PostingTypeEnum.Forderungsänderung, PostingEnums.PostingTypeEnum.verzinsteKosten, PostingEnums.PostingTypeEnum.festgesetzteKosten
                    Me.SetInterestChangeReferencesVisibleEnabled(True, False, True)
                    SetStandardInterestValue(CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum))
                Case PostingEnums.PostingTypeEnum.Zahlung, PostingEnums.PostingTypeEnum.Zinsverjährung
                    Me.SetInterestChangeReferencesVisibleEnabled(False, True, False)
                Case PostingEnums.PostingTypeEnum.ZahlungAufHF
                    Me.SetInterestChangeReferencesVisibleEnabled(False, True, False)
                Case PostingEnums.PostingTypeEnum.unverzinslicheKosten, PostingEnums.PostingTypeEnum.ZinsenBisHeute
                    Me.SetInterestChangeReferencesVisibleEnabled(False, False, False)
                Case PostingEnums.PostingTypeEnum.Zinsänderung, PostingEnums.PostingTypeEnum.Zinstitulierung
                    Me.SetInterestChangeReferencesVisibleEnabled(True, True, False)
                    If CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum) = PostingEnums.PostingTypeEnum.Zinstitulierung Then
                        SetStandardInterestValue(CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum))
                    End If

                Case PostingEnums.PostingTypeEnum.ZinsenKostenManuell, PostingEnums.PostingTypeEnum.ZinsenHFManuell
                    Me.SetInterestChangeReferencesVisibleEnabled(False, False, True)
                    SetStandardInterestValue(CType(cboBuchungsTyp.SelectedValue, PostingEnums.PostingTypeEnum))
                Case Else
                    'andere
            End Select
        End If

    End Sub

    Private Sub SetStandardInterestValue(ByVal typ As PostingEnums.PostingTypeEnum)

    End Sub

    ''' <summary>
    ''' No call below shows the references editor and the manual-interest panel together, which lets
    ''' SetSizes place both in the same rectangle. The info panel appears only for manual interest
    ''' without an interest change. For example, (True, False, True) for a debit change hides it,
    ''' and (False, False, True) for manual interest shows it.
    ''' </summary>
    Private Sub SetInterestChangeReferencesVisibleEnabled(ByVal ichange As Boolean, ByVal references As Boolean, ByVal ManualInterest As Boolean)
        Me.UcEditInterestChange1.Visible = ichange
        Me.UcEditInterestChange1.Enabled = ichange
        Me.UcEditReferences1.Visible = references
        Me.UcEditReferences1.Enabled = references
        Me.UcEditAddInterest1.Visible = ManualInterest
        Me.UcEditAddInterest1.Enabled = ManualInterest
        Me.UcEditAddInterestInfo1.Visible = ManualInterest And Not ichange
        Me.UcEditAddInterestInfo1.Enabled = ManualInterest And Not ichange
        Me.UcEditAddInterest1.setDefaultVisible(ManualInterest And Not ichange)
        ' Reinitialized with False on every visibility change; PanelShown reinitializes it with
        ' True.
        UcEditAddInterest1.Initialize(My.Application.Session.ActiveDocument, _buchung, False)

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        _DialogResult = Windows.Forms.DialogResult.Cancel
        ' Lets the host know that an earlier Next had already saved, even though this dialog ends
        ' as Cancel.
        If _DocumentChangedNotLoaded Then
            Dim er = New EditBuchungEventArg(Me)
            er.Cancel = True
            RaiseEvent SavedBuchung(Me, er)
            _DocumentChangedNotLoaded = False
        End If
        Me.FinishEditing()
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        ' Saves with KeepEditing. If the demo check refuses another posting, editing ends as OK
        ' because this posting is already saved. A failed save keeps the posting loaded and only
        ' restarts the delay.
        If SaveData(True) Then
            If Not My.Application.CheckDemo(My.MyApplication.CheckTypeEnum.NewJournalPosting) Then
                _DialogResult = DialogResult.OK
                FinishEditing()
                Exit Sub
            End If
            ' False means editing has already finished, so the delay is skipped.
            If Not ContinueWithNext() Then Exit Sub
        End If
        StartDelay()
    End Sub

    ''' <summary>
    ''' What Next does once the posting is saved and the demo check passed: a new posting goes on
    ''' with a copy of the saved one, an edited one with the next posting of the journal. False when
    ''' editing ended instead.
    ''' </summary>
    Friend Function ContinueWithNext() As Boolean
        Select Case EditMode
            ' After OK from the next-dialog, editing continues with a clone of the saved posting
            ' that has a new id and empty text. Any other result reloads the same posting object.
            Case Interfaces.EditMode.[New]
                If _application.ShowNextDialog(Me._buchung, True) = Windows.Forms.DialogResult.OK Then
                    If Not Me._buchung Is Nothing Then
                        Me._buchung = Me._buchung.CloneWithNewId
                        Me._buchung.Text = ""
                    Else
                        Me._buchung = PostingFactory.CreateDefaultJournalPosting(_application.Session.ActiveDocument, False)

                    End If
                End If

            Case Interfaces.EditMode.Edit
                'zur nächsten Buchung springen
                Dim e1 = New EditBuchungEventArg(Me)
                e1.Index = _Index + 1
                RaiseEvent RequestNextBuchung(Me, e1)
                If e1.Success Then
                    If _application.ShowNextDialog(Me._buchung, False) = Windows.Forms.DialogResult.OK Then
                        Me._buchung = e1.NewBuchung
                        Me._Index = e1.Index
                        If Me._buchung.IsTemporary Then
                            _DialogResult = Windows.Forms.DialogResult.Cancel
                            FinishEditing()
                            Return False
                        End If
                    End If
                End If


        End Select
        ' Runs on every path except the temporary-posting exit, so CheckEnableNextButton always
        ' sees the updated _Index.
        LoadData()
        dtpDatum.Focus()
        Return True
    End Function

    Private Sub StartDelay()
        ' Any running timer is stopped and disposed first, so only one 500 ms window is active.
        ' SetHfInfo runs here because StartDelay follows every load.
        _InDontCloseMode = True
        If _TimerDelay IsNot Nothing Then
            _TimerDelay.Stop()
            _TimerDelay.Dispose()
        End If
        _TimerDelay = New Timer
        _TimerDelay.Interval = 500
        _TimerDelay.Start()
        SetHfInfo()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        ' On a failed save the editor stays open with the posting as it is.
        If SaveData() Then
            _DialogResult = DialogResult.OK
            Me.FinishEditing()


        End If
    End Sub

    Private Sub btnSollstellungenAuswaehlen_Click(sender As Object, e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Wired with AddHandler in Initialize instead of Handles, so that it can be detached while
    ''' data loads.
    ''' </summary>
    Private Sub cboBuchungsTyp_SelectedIndexChanged(sender As Object, e As System.EventArgs)
        SetGroupVisible()

        LoadAutoComplete()

    End Sub

    Private Sub txtBetrag_GotFocus(sender As Object, e As System.EventArgs) Handles txtBetrag.GotFocus
        ' btnCalc stays visible while either the amount box or the button itself has focus. Each
        ' LostFocus handler checks the other control, so moving focus between them keeps the
        ' button shown.
        btnCalc.Visible = True
    End Sub

    Private Sub txtBetrag_LostFocus(sender As Object, e As System.EventArgs) Handles txtBetrag.LostFocus
        If Not btnCalc.Focused Then
            btnCalc.Visible = False
        End If

    End Sub

    Private Sub btnCalc_LostFocus(sender As Object, e As System.EventArgs) Handles btnCalc.LostFocus
        If Not txtBetrag.Focused Then
            btnCalc.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Also covers the sub-editors' Key_up events. Escape acts as Cancel, and Enter as Next when it
    ''' is enabled, otherwise as OK. In New mode Next is always enabled, so Enter saves and
    ''' continues rather than closing.
    ''' </summary>
    Private Sub ucEditBuchung_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp, btnOK.KeyUp, btnCancel.KeyUp, btnNext.KeyUp, cboBuchungsTyp.KeyUp, dtpDatum.KeyUp, cboBezeichnung.KeyUp, txtBetrag.KeyUp, UcEditReferences1.Key_up, UcEditInterestChange1.Key_up
        If Not _InDontCloseMode Then
            Select Case e.KeyCode
                Case Keys.Escape
                    btnCancel_Click(sender, e)
                Case Keys.Enter
                    If Not _InDontCloseMode Then
                        If btnNext.Enabled Then
                            btnNext_Click(sender, e)
                        Else
                            btnOK_Click(sender, e)
                        End If
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Win32 call used only by ShowCalculator to turn client coordinates of the main form into
    ''' screen coordinates.
    ''' </summary>
    Private Declare Function ClientToScreen Lib "User32.dll" (ByVal hwnd As IntPtr, ByRef lpPoint As Point) As Boolean
    ''' <summary>
    ''' The group box fills the control, and the buttons sit 6 px above its bottom. The references
    ''' editor starts 12 px below the interest-change editor and ends 3 px above the buttons. It is
    ''' anchored only top-left while being positioned, then on all four sides so it grows with the
    ''' control.
    ''' </summary>
    Private Sub SetSizes()

        GroupBox1.Top = 0
        GroupBox1.Left = 0
        GroupBox1.Width = Me.Width
        GroupBox1.Height = Me.Height

        btnOK.Top = Me.Height - btnOK.Height - 6
        btnCancel.Top = btnOK.Top
        btnNext.Top = btnOK.Top
        'Unten Links
        UcEditReferences1.Dock = DockStyle.None
        UcEditReferences1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left

        UcEditReferences1.Left = 9
        UcEditReferences1.Top = UcEditInterestChange1.Top + UcEditInterestChange1.Height + 12
        ' Uses Cancel's designer position; the buttons are then realigned to this box's right edge
        ' with 3 px gaps.
        UcEditReferences1.Width = btnCancel.Left + btnCancel.Width - UcEditReferences1.Left - 1
        UcEditReferences1.Height = btnOK.Top - 3 - UcEditReferences1.Top
        UcEditReferences1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right

        UcEditAddInterest1.Top = UcEditReferences1.Top
        UcEditAddInterest1.Left = UcEditReferences1.Left
        UcEditAddInterest1.Width = UcEditReferences1.Width
        UcEditAddInterest1.Height = UcEditReferences1.Height
        UcEditAddInterest1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right


        btnCancel.Left = UcEditReferences1.Left + UcEditReferences1.Width - btnCancel.Width
        btnOK.Left = btnCancel.Left - btnOK.Width - 3
        btnNext.Left = btnOK.Left - btnNext.Width - 3

        btnCancel.ForeColor = SystemColors.ControlText
        btnOK.ForeColor = SystemColors.ControlText
        btnNext.ForeColor = SystemColors.ControlText
    End Sub
    Private Sub ucEditBuchung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetSizes()

        btnHeute.Left = dtpDatum.Left + dtpDatum.Width - btnHeute.Width + 1
        btnCalc.Top = dtpDatum.Top + dtpDatum.Height - btnCalc.Height + 1
        ' The interest-change editor is cut to end 21 px below its RadZinslos option.
        UcEditInterestChange1.Height = UcEditInterestChange1.RadZinslos.Top + UcEditInterestChange1.RadZinslos.Height + 21
        UcEditInterestChange1.Width = UcEditReferences1.Left + UcEditReferences1.Width - UcEditInterestChange1.Left
        With cboBuchungsTyp
            ' The combo values are column 0 of the PostingTypes table and the displayed names are
            ' column 2.
            .ValueMember = DocServer.PostingEnums.PostingTypes().Columns(0).ColumnName
            .DisplayMember = DocServer.PostingEnums.PostingTypes().Columns(2).ColumnName
            .DataSource = DocServer.PostingEnums.PostingTypes().DefaultView
        End With
    End Sub

    Private Sub ucEditBuchung_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged
        ' The suggestions are rebuilt each time the control becomes visible.
        If Me.Visible Then
            LoadAutoComplete()
        End If
    End Sub
    Private Sub _TimerDelay_Tick(sender As Object, e As EventArgs) Handles _TimerDelay.Tick
        ' One-shot: the first tick ends the blocking window and discards the timer.
        _InDontCloseMode = False
        _TimerDelay.Stop()
        _TimerDelay.Dispose()
        _TimerDelay = Nothing
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnCalc.Click
        ShowCalculator()

    End Sub
    Private Sub txtBetrag_TextChanged(sender As Object, e As EventArgs) Handles txtBetrag.TextChanged

    End Sub

    Private Sub txtBetrag_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBetrag.KeyDown
        Dim converter As New KeysConverter()
        Dim keyChar As String = converter.ConvertToString(e.KeyCode)
        ' Enter and Escape pass through so that KeyUp can act on them. Digits, comma, numpad
        ' decimal, editing keys and function keys also pass. Arrows, arithmetic keys and period
        ' are suppressed and open the calculator. Every other key, such as a letter, is suppressed
        ' without effect.
        Select Case e.KeyCode
            Case Keys.Enter
            Case Keys.Escape
            Case Keys.ShiftKey, Keys.ControlKey, Keys.Tab, Keys.Control, Keys.Alt, Keys.Right, Keys.Left
                'tu nix aussen vor
            Case Keys.NumPad0, Keys.NumPad1, Keys.NumPad2, Keys.NumPad3, Keys.NumPad4, Keys.NumPad5, Keys.NumPad6, Keys.NumPad7, Keys.NumPad8, Keys.NumPad9, Keys.Oemcomma, Keys.D0, Keys.D1, Keys.D2, Keys.D3, Keys.D4, Keys.D5, Keys.D6, Keys.D7, Keys.D8, Keys.D9, Keys.Decimal, Keys.Delete, Keys.Back, Keys.Apps, Keys.Capital, Keys.Menu, Keys.F1 To Keys.F19
                'normale Eingaben und Funktionskeys nicht unterbinden
            Case Keys.Up, Keys.Down, Keys.Add, Keys.Subtract, Keys.Divide, Keys.Multiply, Keys.OemPeriod, Keys.Oemplus, Keys.OemMinus, Keys.Clear, Keys.OemClear, Keys.NumLock
                'Zeichen unterbinden bzw. Rechner öffnen bei + / - 
                e.SuppressKeyPress = True
                ShowCalculator()

            Case Else
                e.SuppressKeyPress = True
        End Select

    End Sub

    Private Sub ShowCalculator()
        Dim f = New frmCalc
        Dim p = Me.Location
        Dim p2 = btnCalc.Location
        Dim p3 = New System.Drawing.Point
        ' The offsets are relative to the main form's client area and are converted to screen
        ' coordinates. If the conversion fails, or the system has no user32 (not Windows), the
        ' calculator keeps its default position.
        p3.X = p.X + p2.X + 26
        p3.Y = p.Y + p2.Y + 136
        Try
            If ClientToScreen(My.Forms.frmMain.Handle, p3) Then
                f.Location = New Point(p3.X, p3.Y)
            End If
        Catch ex As DllNotFoundException
        Catch ex As EntryPointNotFoundException
        End Try
        ' The current amount text is the calculator's start value, and its result is copied back
        ' only on OK.
        f.txtNumber.Text = txtBetrag.Text
        f.StartValue = txtBetrag.Text
        f.ShowDialog()
        If f.DialogResult = DialogResult.OK Then
            txtBetrag.Text = f.txtNumber.Text
        End If
        f.Dispose()
        ' The delay restarts after the calculator closes, so a key released right after closing it
        ' does not trigger Cancel, Next or OK.
        cboBezeichnung.Focus()
        StartDelay()

    End Sub

    Private Sub picHeute_Click(sender As Object, e As System.EventArgs) Handles picHeute.Click, btnHeute.Click
        ' Focus moves on to the amount box after the date is set to today.
        dtpDatum.Value = Today
        txtBetrag.Select()
    End Sub

    Private Sub UcEditAddInterest1_InsertValue(sender As Object, e As ucEditAddInterest.ZinsrechnerEventArgs) Handles UcEditAddInterest1.InsertValue
        ' The amount is always replaced, but the text only when the panel supplied non-blank text.
        txtBetrag.Text = e.Value
        If e.Text.Trim <> "" Then
            cboBezeichnung.Text = e.Text
        End If
    End Sub

    Private Sub UcEditAddInterest1_PanelShown(sender As Object, e As System.EventArgs) Handles UcEditAddInterest1.PanelShown
        ' Runs only when a posting is loaded; it reinitializes the panel with True.
        If Not _buchung Is Nothing Then
            Me.UcEditAddInterest1.Initialize(_application.Session.ActiveDocument, _buchung, True)
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As System.EventArgs) Handles picReminderDate.Click

    End Sub

    Private Sub Label5_Click(sender As Object, e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub cboBuchungsTyp_SelectedIndexChanged_1(sender As Object, e As System.EventArgs) Handles cboBuchungsTyp.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Handler signatures for EditFinished and SavedBuchung; both receive this editor's event data.
    ''' </summary>
    Public Delegate Sub EditFinishedEventHandler(ByVal sender As Object, ByVal e As EditBuchungEventArg)

    Public Delegate Sub SavedBuchungEventHandler(ByVal sender As Object, ByVal e As EditBuchungEventArg)

End Class
