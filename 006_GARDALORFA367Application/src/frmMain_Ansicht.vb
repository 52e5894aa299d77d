''' <summary>
''' The Daten menu (creditor, debtors, file data, interest of the main claim and of the costs,
''' day-count method and interest day), the Ansicht menus and the header's context menu, the close
''' pictures of header and memo, and the keys and size of the main window.
''' </summary>
Partial Public Class frmMain

    ''' <summary>
    ''' What the user hid stays hidden when another view is chosen (SetDisplayMode).
    ''' </summary>
    Private _kopfdatenAusgeblendet As Boolean
    Private _infosAusgeblendet As Boolean

#Region "Daten: Gläubiger, Schuldner, Akten-Daten"

    ''' <summary>
    ''' The creditor presets are the creditors the configuration holds under these short names
    ''' (GläubigerEnum); the menu shows those it has.
    ''' </summary>
    Private Function GläubigerPresets() As Dictionary(Of ToolStripMenuItem, String)
        Return New Dictionary(Of ToolStripMenuItem, String) From {
            {MenuDatenGläubigerFENVODORToolStripMenuItem, GläubigerEnum.FENVODOR.ToString},
            {MenuDatenGläubigerBvSToolStripMenuItem, GläubigerEnum.EvraFen.ToString}}
    End Function

    ''' <summary>
    ''' The check marks of the Daten menu follow the open statement.
    ''' </summary>
    Private Sub MenuDatenToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles MenuDatenToolStripMenuItem.DropDownOpening
        If _session.ActiveDocument Is Nothing Then Exit Sub
        Dim head As Kopfdaten = _session.ActiveDocument.Head
        Dim preset As Boolean = False
        For Each p In GläubigerPresets()
            p.Key.Visible = Configuration.Adressen.ContainsKey(p.Value)
            p.Key.Enabled = p.Key.Available
            p.Key.Checked = p.Key.Available AndAlso head.Gläubiger.Kurzname = p.Value
            preset = preset Or p.Key.Available
        Next
        MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2.Visible = preset
        MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2.Checked = Not (MenuDatenGläubigerFENVODORToolStripMenuItem.Checked Or MenuDatenGläubigerBvSToolStripMenuItem.Checked)
        ShowVerzinsungChecks()
        ZinstageActAct365ToolStripMenuItem.Checked = (head.Zinstage = Kopfdaten.Zinsmethode.act_act)
        Zinstage360ToolStripMenuItem.Checked = (head.Zinstage = Kopfdaten.Zinsmethode.kfm_30_360)
        ZinstageAct360ToolStripMenuItem.Checked = (head.Zinstage = Kopfdaten.Zinsmethode.act_360)
        ZinstageAct365ToolStripMenuItem.Checked = (head.Zinstage = Kopfdaten.Zinsmethode.act_365)
        TagDerFälligkeitToolStripMenuItem.Checked = (head.Verzinsungstag = Configuration.VerzinsungsTag.TagDerFaelligkeit)
        TagDerZahlungToolStripMenuItem.Checked = (head.Verzinsungstag = Configuration.VerzinsungsTag.TagDerZahlung)
        ToolStripTextBoxWVL.Text = If(head.WVL.HasValue, Format(head.WVL.Value, "dd.MM.yyyy"), "")
    End Sub

    ''' <summary>
    ''' Without presets in the configuration the Gläubiger item edits the creditor in the address
    ''' form. Its (hidden) sub-menu keeps the menu open, so the menu is closed first.
    ''' </summary>
    Private Sub MenuDatenGläubigerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDatenGläubigerToolStripMenuItem.Click
        If MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2.Available Then Exit Sub
        MenuDatenToolStripMenuItem.HideDropDown()
        EditAdresse(False)
    End Sub

    ''' <summary>
    ''' A preset fills the creditor with the configured creditor of that short name.
    ''' </summary>
    Private Sub MenuDatenGläubigerPreset_Click(sender As Object, e As EventArgs) Handles MenuDatenGläubigerFENVODORToolStripMenuItem.Click, MenuDatenGläubigerBvSToolStripMenuItem.Click
        With _session.ActiveDocument.Head.Gläubiger
            .LoadFrom(Configuration.GetGläubiger(GläubigerPresets()(DirectCast(sender, ToolStripMenuItem))), "")
            .RaiseEventChanged()
        End With
        displayHeaderData(_session.ActiveDocument.Head)
    End Sub

    Private Sub MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2.Click
        EditAdresse(False)
    End Sub

    Private Sub MenuDatenSchuldnerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDatenSchuldnerToolStripMenuItem.Click
        EditAdresse(True)
    End Sub

    ''' <summary>
    ''' The forms of a new statement on the open one: creditor and debtor, then the file data;
    ''' Übernehmen on the first ends after it, Zurück on the second goes back to the first.
    ''' </summary>
    Private Sub DatenImFormularBearbeiten_Click(sender As Object, e As EventArgs) Handles MenuDatenImFormularBearbeitenToolStripMenuItem.Click, KopfdatenImFormularBearbeitenToolStripMenuItem.Click
        Dim result As DialogResult
        Do
            Using frm As New frmWizardLayoutTest(_session)
                result = frm.ShowDialog(Me)
                If result = DialogResult.OK OrElse result = DialogResult.Yes Then frm.SaveData()
            End Using
            If result <> DialogResult.OK Then Exit Do
        Loop While EditAktenDaten() = Interfaces.ResultButton.btnPrevious
        displayHeaderData(_session.ActiveDocument.Head)
    End Sub

    Private Sub MenuDatenFENVODORDatenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDatenFENVODORDatenToolStripMenuItem.Click
        EditAktenDaten()
        displayHeaderData(_session.ActiveDocument.Head)
    End Sub

    ''' <summary>
    ''' The file data (In Sachen, Aktenzeichen, ...) in the wizard's last step, which saves them on
    ''' OK and on Zurück.
    ''' </summary>
    Private Function EditAktenDaten() As Interfaces.ResultButton
        Using frm As New frmKopfDatenStep4Finale(_session)
            frm.ShowDialog(Me)
            Return frm.FormResult
        End Using
    End Function

#End Region

#Region "Daten: Verzinsung, Zinsmethode, Verzinsungstag"

    ''' <summary>
    ''' 5, 8 and 9 points over the base rate are checked as such; any other interest is
    ''' user-defined.
    ''' </summary>
    Private Sub ShowVerzinsungChecks() Handles MenuDatenZinsmethodeToolStripMenuItem.Click, HauptforderungToolStripMenuItem.Click, VerzinslicheKostenToolStripMenuItem.Click
        If _session.ActiveDocument Is Nothing Then Exit Sub
        For Each z In New Dictionary(Of InterestValue, ToolStripMenuItem()) From {
                {_session.ActiveDocument.Head.Hauptforderung, {HFÜberBasiszins5ProzentToolStripMenuItem, HFÜberBasiszins8ProzentToolStripMenuItem, HFÜberBasiszins9ProzentToolStripMenuItem, HFVerzinsungBenutzerdefiniertToolStripMenuItem}},
                {_session.ActiveDocument.Head.festgesetzteKosten, {FKÜberBasiszins5ProzentToolStripMenuItem, FKÜberBasiszins8ProzentToolStripMenuItem, FKÜberBasiszins9ProzentToolStripMenuItem, FKVerzinsungBenutzerdefiniertToolStripMenuItem}}}
            Dim ezb As Boolean = (z.Key.InterestType = InterestValue.InterestModeEnum.EZB)
            z.Value(0).Checked = ezb AndAlso z.Key.InterestRateValue = 5D
            z.Value(1).Checked = ezb AndAlso z.Key.InterestRateValue = 8D
            z.Value(2).Checked = ezb AndAlso z.Key.InterestRateValue = 9D
            z.Value(3).Checked = z.Key.InterestType <> InterestValue.InterestModeEnum.None AndAlso Not (z.Value(0).Checked Or z.Value(1).Checked Or z.Value(2).Checked)
        Next
    End Sub

    Private Sub HFÜberBasiszins_Click(sender As Object, e As EventArgs) Handles HFÜberBasiszins5ProzentToolStripMenuItem.Click, HFÜberBasiszins8ProzentToolStripMenuItem.Click, HFÜberBasiszins9ProzentToolStripMenuItem.Click, HFVerzinsungBenutzerdefiniertToolStripMenuItem.Click
        SetVerzinsung(_session.ActiveDocument.Head.Hauptforderung, Array.IndexOf({HFÜberBasiszins5ProzentToolStripMenuItem, HFÜberBasiszins8ProzentToolStripMenuItem, HFÜberBasiszins9ProzentToolStripMenuItem}, sender),
                      "Verzinsung Hauptforderung", PostingEnums.PostingTypeEnum.Forderungsänderung)
    End Sub

    Private Sub FKÜberBasiszins_Click(sender As Object, e As EventArgs) Handles FKÜberBasiszins5ProzentToolStripMenuItem.Click, FKÜberBasiszins8ProzentToolStripMenuItem.Click, FKÜberBasiszins9ProzentToolStripMenuItem.Click, FKVerzinsungBenutzerdefiniertToolStripMenuItem.Click
        SetVerzinsung(_session.ActiveDocument.Head.festgesetzteKosten, Array.IndexOf({FKÜberBasiszins5ProzentToolStripMenuItem, FKÜberBasiszins8ProzentToolStripMenuItem, FKÜberBasiszins9ProzentToolStripMenuItem}, sender),
                      "Verzinsung verzinsliche Kosten", PostingEnums.PostingTypeEnum.festgesetzteKosten, PostingEnums.PostingTypeEnum.verzinsteKosten)
    End Sub

    ''' <summary>
    ''' The statement's interest of the main claim or of the interest-bearing costs: 5, 8 or 9
    ''' points over the base rate (index 0 to 2), or, for "Benutzerdefiniert" (-1), what the user
    ''' sets in the interest form of the posting editor. The postings of those types take it over
    ''' and the statement is recomputed.
    ''' </summary>
    Private Sub SetVerzinsung(zins As JournalPosting, index As Integer, titel As String, ParamArray types() As PostingEnums.PostingTypeEnum)
        Dim doc As Document = _session.ActiveDocument
        If index >= 0 Then
            zins.SetVariableInterestRate({5D, 8D, 9D}(index))
        Else
            Using frm As New Form With {.Text = titel, .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterParent,
                                       .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False, .BackColor = Me.BackColor}
                Dim uc As New ucEditInterestChange With {.Title = titel, .Location = New Point(6, 6)}
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(uc.Width - 168, uc.Bottom + 6)}
                Dim cancel As New Button With {.Text = "Abbrechen", .DialogResult = DialogResult.Cancel, .Location = New Point(uc.Width - 84, uc.Bottom + 6)}
                frm.Controls.AddRange(New Control() {uc, ok, cancel})
                frm.AcceptButton = ok
                frm.CancelButton = cancel
                frm.ClientSize = New Size(uc.Right + 6, ok.Bottom + 6)
                uc.Initialize(doc, zins)
                If frm.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                uc.SaveData(zins)
            End Using
        End If
        For Each p As JournalPosting In doc.Journal.GetAllListEntries
            If types.Contains(p.PostingType) Then p.LoadValue(zins)
        Next
        Neuberechnet()
    End Sub

    Private Sub Zinstage_Click(sender As Object, e As EventArgs) Handles ZinstageActAct365ToolStripMenuItem.Click, Zinstage360ToolStripMenuItem.Click, ZinstageAct360ToolStripMenuItem.Click, ZinstageAct365ToolStripMenuItem.Click
        Dim methode As Kopfdaten.Zinsmethode = Kopfdaten.Zinsmethode.act_act
        If sender Is Zinstage360ToolStripMenuItem Then methode = Kopfdaten.Zinsmethode.kfm_30_360
        If sender Is ZinstageAct360ToolStripMenuItem Then methode = Kopfdaten.Zinsmethode.act_360
        If sender Is ZinstageAct365ToolStripMenuItem Then methode = Kopfdaten.Zinsmethode.act_365
        ' The session recalculates the statement when the method changes.
        _session.ActiveDocument.Head.Zinstage = methode
        Neuberechnet()
    End Sub

    Private Sub Verzinsungstag_Click(sender As Object, e As EventArgs) Handles TagDerFälligkeitToolStripMenuItem.Click, TagDerZahlungToolStripMenuItem.Click
        ' The document resorts and recalculates its journal when the interest day changes.
        _session.ActiveDocument.Head.Verzinsungstag = If(sender Is TagDerFälligkeitToolStripMenuItem, Configuration.VerzinsungsTag.TagDerFaelligkeit, Configuration.VerzinsungsTag.TagDerZahlung)
        Neuberechnet()
    End Sub

    ''' <summary>
    ''' Return stores the date of the box as the statement's resubmission date, an empty box
    ''' removes it; a text that is no date is not taken. Mono's menu hands Return to the box as a
    ''' Click; a click of the mouse into the box stores nothing.
    ''' </summary>
    Private Sub ToolStripTextBoxWVL_KeyDown(sender As Object, e As EventArgs) Handles ToolStripTextBoxWVL.KeyDown, ToolStripTextBoxWVL.Click
        If TypeOf e Is MouseEventArgs OrElse (TypeOf e Is KeyEventArgs AndAlso DirectCast(e, KeyEventArgs).KeyCode <> Keys.Return) Then Exit Sub
        Dim wvl As Date
        If ToolStripTextBoxWVL.Text.Trim = "" Then
            _session.ActiveDocument.Head.WVL = Nothing
        ElseIf Date.TryParse(ToolStripTextBoxWVL.Text, wvl) Then
            _session.ActiveDocument.Head.WVL = wvl
        Else
            Exit Sub
        End If
        MenuDatenToolStripMenuItem.HideDropDown()
    End Sub

    ''' <summary>
    ''' Recomputes the statement and shows it again in the view the user is in.
    ''' </summary>
    Private Sub Neuberechnet()
        Dim mode As DisplayMode = _DisplayMode
        Neuberechnen()
        SetDisplayMode(mode)
    End Sub

#End Region

#Region "Ansicht"

    Private Sub Journal_Click(sender As Object, e As EventArgs) Handles MenuAnsichtJournalToolStripMenuItem.Click, JournalToolStripMenuItem.Click
        SetAnsicht(DisplayMode.Journal)
    End Sub

    Private Sub ForderungsKonten_Click(sender As Object, e As EventArgs) Handles MenuAnsichtForderungsKontenToolStripMenuItem.Click, ForderungsUZinskontenZinsverjährungToolStripMenuItem.Click
        SetAnsicht(DisplayMode.AccountOverview)
    End Sub

    Private Sub ZinsverjährungHF_Click(sender As Object, e As EventArgs) Handles MenuAnsichtZinsverjährungToolStripMenuItem.Click, ZinsverjährungHFToolStripMenuItem.Click
        SetAnsicht(DisplayMode.ExpirationInterestHF)
    End Sub

    Private Sub ZinsverjährungKosten_Click(sender As Object, e As EventArgs) Handles MenuAnsichtZinsverjährungKostenToolStripMenuItem.Click, ZinsverjährungKostenToolStripMenuItem.Click
        SetAnsicht(DisplayMode.ExpirationInterestCosts)
    End Sub

    Private Sub AutomatischeBuchungen_Click(sender As Object, e As EventArgs) Handles MenuAnsichtAutomatischeBuchungenToolStripMenuItem.Click, AutomatischeBuchungenZahlungsplanToolStripMenuItem.Click
        SetAnsicht(DisplayMode.RegularPostings)
    End Sub

    ''' <summary>
    ''' A view shows the open statement; without one the start panel stays (as for the other view
    ''' items below).
    ''' </summary>
    Private Sub SetAnsicht(mode As DisplayMode)
        If _session.ActiveDocument IsNot Nothing Then SetDisplayMode(mode)
    End Sub

    ''' <summary>
    ''' The linked documents beside the infos, or hidden again.
    ''' </summary>
    Private Sub MenuAnsichtDokumenteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuAnsichtDokumenteToolStripMenuItem.Click
        If _session.ActiveDocument Is Nothing Then Exit Sub
        If DokumenteAngezeigt() Then
            ShowInfos(InfosAngezeigt(), False)
        Else
            SetAnsicht(DisplayMode.DocumentsView)
        End If
    End Sub

    ''' <summary>
    ''' Infos (suggested postings and memo) shown or hidden, from the Ansicht menu and the context
    ''' menus of journal, header and infos.
    ''' </summary>
    Private Sub Infos_Click(sender As Object, e As EventArgs) Handles MenuAnsichtInfosToolStripMenuItem.Click, InfosAnzeigenToolStripMenuItem.Click, InfosVorliegendeBuchungenMemoToolStripMenuItem.Click, InfosToolStripMenuItem.Click
        If _session.ActiveDocument Is Nothing Then Exit Sub
        SplitContainerInfos.Panel2Collapsed = False
        ShowInfos(Not InfosAngezeigt(), DokumenteAngezeigt())
    End Sub

    Private Function InfosAngezeigt() As Boolean
        Return Not SplitContainerMain.Panel2Collapsed AndAlso Not SplitContainerInfoDocuments.Panel1Collapsed
    End Function

    Private Function DokumenteAngezeigt() As Boolean
        Return Not SplitContainerMain.Panel2Collapsed AndAlso Not SplitContainerInfoDocuments.Panel2Collapsed
    End Function

    Private Sub KopfdatenAnzeigen_Click(sender As Object, e As EventArgs) Handles MenuAnsichtKopfdatenAnzeigenToolStripMenuItem.Click, KopfdatenAnzeigenToolStripMenuItem.Click, KopfdatenAnzeigenToolStripMenuItem1.Click
        If _session.ActiveDocument IsNot Nothing Then ShowKopfdaten(SplitContainerAlles.Panel1Collapsed)
    End Sub

    Private Sub picClose_Click(sender As Object, e As EventArgs) Handles picClose.Click
        ShowKopfdaten(False)
    End Sub

    Private Sub ShowKopfdaten(show As Boolean)
        _kopfdatenAusgeblendet = Not show
        SplitContainerAlles.Panel1Collapsed = Not show
    End Sub

    ''' <summary>
    ''' Closes the memo; without suggested postings beside it the infos go with it.
    ''' </summary>
    Private Sub picCloseMemo_Click(sender As Object, e As EventArgs) Handles picCloseMemo.Click
        If SplitContainerInfos.Panel1Collapsed Then
            ShowInfos(False, DokumenteAngezeigt())
        Else
            SplitContainerInfos.Panel2Collapsed = True
        End If
    End Sub

    ''' <summary>
    ''' Amounts of claims and payments in the journal shown positive, or with their sign.
    ''' </summary>
    Private Sub MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem.Click
        UcViewJournal1.PositiveVerrechnungen = MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem.Checked
        UcViewJournal1.LoadDocument(_session.ActiveDocument)
    End Sub

    ''' <summary>
    ''' The check marks of the view menus follow what the window shows.
    ''' </summary>
    Private Sub ShowAnsichtChecks() Handles MenuAnsichtToolStripMenuItem.DropDownOpening, AnsichtToolStripMenuItem1.Click, cmsHeader.Opening, cmsJournal.Opening, cmsInfos.Opening
        Dim view As New Dictionary(Of ToolStripMenuItem, DisplayMode) From {
            {MenuAnsichtJournalToolStripMenuItem, DisplayMode.Journal}, {JournalToolStripMenuItem, DisplayMode.Journal},
            {MenuAnsichtForderungsKontenToolStripMenuItem, DisplayMode.AccountOverview}, {ForderungsUZinskontenZinsverjährungToolStripMenuItem, DisplayMode.AccountOverview},
            {MenuAnsichtZinsverjährungToolStripMenuItem, DisplayMode.ExpirationInterestHF}, {ZinsverjährungHFToolStripMenuItem, DisplayMode.ExpirationInterestHF},
            {MenuAnsichtZinsverjährungKostenToolStripMenuItem, DisplayMode.ExpirationInterestCosts}, {ZinsverjährungKostenToolStripMenuItem, DisplayMode.ExpirationInterestCosts},
            {MenuAnsichtAutomatischeBuchungenToolStripMenuItem, DisplayMode.RegularPostings}, {AutomatischeBuchungenZahlungsplanToolStripMenuItem, DisplayMode.RegularPostings}}
        For Each v In view
            v.Key.Checked = (v.Value = _DisplayMode) OrElse (v.Value = DisplayMode.Journal AndAlso _DisplayMode = DisplayMode.DocumentsView)
        Next
        For Each item In {MenuAnsichtKopfdatenAnzeigenToolStripMenuItem, KopfdatenAnzeigenToolStripMenuItem, KopfdatenAnzeigenToolStripMenuItem1}
            item.Checked = Not SplitContainerAlles.Panel1Collapsed
        Next
        For Each item In {MenuAnsichtInfosToolStripMenuItem, InfosAnzeigenToolStripMenuItem, InfosVorliegendeBuchungenMemoToolStripMenuItem, InfosToolStripMenuItem}
            item.Checked = InfosAngezeigt()
        Next
        MenuAnsichtDokumenteToolStripMenuItem.Checked = DokumenteAngezeigt()
    End Sub

#End Region

#Region "Fenster"

    ''' <summary>
    ''' The main menus carry shortcut keys (Daten Alt+T, Extras Alt+Z, ...) that a menu strip does
    ''' not apply to items with a sub-menu: the key opens that menu, once the keys are let go (a
    ''' menu opened while Alt is held breaks Mono's handling of the released Alt key).
    ''' </summary>
    Private Sub frmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim item As ToolStripMenuItem = MenuStrip1.Items.OfType(Of ToolStripMenuItem)().FirstOrDefault(Function(i) i.ShortcutKeys = e.KeyData AndAlso i.HasDropDownItems)
        If item Is Nothing Then Exit Sub
        e.SuppressKeyPress = True
        Dim öffnen As EventHandler = Nothing
        öffnen = Sub()
                     If Control.ModifierKeys <> Keys.None Then Exit Sub
                     RemoveHandler System.Windows.Forms.Application.Idle, öffnen
                     item.ShowDropDown()
                 End Sub
        AddHandler System.Windows.Forms.Application.Idle, öffnen
    End Sub

    ''' <summary>
    ''' The height of the lower area (infos, documents) as the user set it with the splitter.
    ''' </summary>
    Private Sub SplitContainerMain_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainerMain.SplitterMoved
        If Not _applyingMainLayout Then _splitterObenSplitPosition = SplitContainerMain.Panel2.Height
    End Sub

    ''' <summary>
    ''' A window made too small squeezes the lower area; back at a size where it fits, it gets the
    ''' height the user gave it again. A minimized window is left as it is.
    ''' </summary>
    Private Sub frmMain_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized OrElse _splitterObenSplitPosition <= 0 Then Exit Sub
        With SplitContainerMain
            Dim distance As Integer = .Height - .SplitterWidth - _splitterObenSplitPosition
            If Not .Panel2Collapsed AndAlso distance >= .Panel1MinSize AndAlso distance <> .SplitterDistance Then
                _applyingMainLayout = True
                .SplitterDistance = distance
                _applyingMainLayout = False
            End If
        End With
    End Sub

#End Region

End Class
