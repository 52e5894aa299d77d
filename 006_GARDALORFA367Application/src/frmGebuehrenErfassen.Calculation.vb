' Runs the fee-entry dialog. On load it tags the stage radio buttons, fills the RVG and GKG table
' lists and builds one GebuehrenController per fee line. Every later edit to the dispute value, a
' fee line, VAT, a table or the stage ends in Calculate, which writes the subtotal, net, VAT,
' gross and court fee back into the form's labels and boxes. The OK button reads those figures
' back to book lawyer and court postings into the active document's journal and its Gebuehren
' record. The copy button renders the same figures as an HTML table on the clipboard. _Initialize
' blocks recalculation while Load builds the form, and Calculate has its own reentry guard.
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.Wizards.Templates
Imports DevExpress.XtraVerticalGrid
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.Recht.Api
Imports GARDALOR.Recht.Gebuehren

Partial Public Class frmGebuehrenErfassen
    Inherits System.Windows.Forms.Form

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        ' Books the lawyer posting first and the court posting second, so a rejected court amount
        ' must undo the lawyer booking. The dialog stays open on either error.
        If chkAnwaltskosten.Checked Then
            ' The booking text is stored per stage only when it differs from the empty text and
            ' from the plain default, so the default never overwrites a stage's saved text.
            If txtBuchungstextAnwaltsgebuehr.Text <> "" AndAlso txtBuchungstextAnwaltsgebuehr.Text <> "Anwaltsgebühr" Then
                Toolbox.SettingsHelper.ReloadSettingsIfChanged(My.Settings)

                Dim AnwaltsKostenText As Boolean = True

                ' AnwaltsKostenText is always True, so each branch simply asks whether its radio
                ' button is checked. The text goes to the setting of the first checked stage, in
                ' the order listed.
                If AnwaltsKostenText = radAussergerichtlicheMahnung.Checked Then
                    My.Settings.BuchungsTextAnwaltsgebuehr_aussergerichtlich = txtBuchungstextAnwaltsgebuehr.Text
                ElseIf AnwaltsKostenText = radMahnbescheid.Checked Then
                    My.Settings.BuchungsTextAnwaltsgebuehr_Mahnbescheid = txtBuchungstextAnwaltsgebuehr.Text
                ElseIf AnwaltsKostenText = radVollstreckungsbescheid.Checked Then
                    My.Settings.BuchungsTextAnwaltsgebuehr_Vollstreckungsbescheid = txtBuchungstextAnwaltsgebuehr.Text
                ElseIf AnwaltsKostenText = radInstanz1.Checked Then
                    My.Settings.BuchungsTextAnwaltsgebuehr_Instanz1 = txtBuchungstextAnwaltsgebuehr.Text
                ElseIf AnwaltsKostenText = radInstanz2.Checked Then
                    My.Settings.BuchungsTextAnwaltsgebuehr_Instanz2 = txtBuchungstextAnwaltsgebuehr.Text
                ElseIf AnwaltsKostenText = radInstanz3.Checked Then
                    My.Settings.BuchungsTextAnwaltsgebuehr_Instanz3 = txtBuchungstextAnwaltsgebuehr.Text
                End If

                Toolbox.SettingsHelper.SafeSave(My.Settings)
            End If

            ' The new posting belongs to the active document but only enters its journal further
            ' down, after its amount has been checked.
            Dim BuchungAnwaltskosten As JournalPosting = New JournalPosting(My.Application.Session.ActiveDocument, False) 'rvg buchung


            With BuchungAnwaltskosten
                .Date = dtpBuchungsDatum.Value.Date
                Dim AnwaltsKostenBrutto As Decimal = 0
                ' TryParse uses the current culture and leaves the value at 0 when parsing fails,
                ' so unreadable text falls into the same error branch as a zero or negative
                ' amount.
                Decimal.TryParse(txtAnwaltsgebuehr.Text, AnwaltsKostenBrutto)
                If AnwaltsKostenBrutto <= 0 Then
                    MsgBox("Fehler: Der Betrag der Anwaltskosten ist entweder kleiner oder gleich Null oder hat das falsche Format!")
                    txtAnwaltsgebuehr.Focus()
                    Me.DialogResult = Windows.Forms.DialogResult.None 'specifically doesn't close on ok!
                    Exit Sub
                Else
                    .Amount = AnwaltsKostenBrutto
                End If

                .Text = "Anwaltskosten"
                If Trim(txtBuchungstextAnwaltsgebuehr.Text) <> "" Then .Text = Trim(txtBuchungstextAnwaltsgebuehr.Text)

                ' Fixed costs take the interest type and rate held in the document head's
                ' festgesetzteKosten, and all other costs are booked free of interest.
                If chkAnwaltskostenFestgesetzt.Checked Then
                    .PostingType = DocServer.PostingEnums.PostingTypeEnum.festgesetzteKosten 'festgesetzte Kosten
                    .InterestType = My.Application.Session.ActiveDocument.Head.festgesetzteKosten.InterestType
                    .InterestRateValue = My.Application.Session.ActiveDocument.Head.festgesetzteKosten.InterestRateValue
                Else
                    .PostingType = DocServer.PostingEnums.PostingTypeEnum.unverzinslicheKosten
                End If

            End With
            With My.Application.Session.ActiveDocument '...und ablegen im Dokument 
                ' The lawyer posting is in the journal from here on, before the court amount has
                ' been validated.
                .Journal.Add(BuchungAnwaltskosten, DocServer.PostingEnums.PostingAddFlags.NORMAL)
                With .Gebuehren
                    .RvgBuchungstext = BuchungAnwaltskosten.Text
                    .RvgBuchungGUID = BuchungAnwaltskosten.ID
                    ' The stored net and VAT figures are parsed back from the labels Calculate
                    ' last wrote. The gross figure is read from the same box that supplied the
                    ' booked Amount.
                    .RvgBetragNetto = RVG_GKG_Base.XVal(lblSummeNetto.Text)
                    .RvgBetragMwSt = RVG_GKG_Base.XVal(lblUmsatzSteuer.Text)
                    .RvgBetragBrutto = RVG_GKG_Base.XVal(txtAnwaltsgebuehr.Text)

                    .RvgGebuehrenBerechnen = True
                    .RvgKostenSindFestgesetzt = chkAnwaltskostenFestgesetzt.Checked

                    ' Both the posting's ID and the posting object itself are kept, so the
                    ' court-cost error path can remove exactly this posting again.
                    My.Application.Session.ActiveDocument.Gebuehren.RvgBuchung = BuchungAnwaltskosten
                End With

            End With

        Else
            ' With lawyer costs off, nothing is booked. The amounts and text are still recorded,
            ' with RvgGebuehrenBerechnen False and the posting link cleared.
            With My.Application.Session.ActiveDocument.Gebuehren
                .RvgBuchungstext = txtBuchungstextAnwaltsgebuehr.Text
                .RvgBetragNetto = RVG_GKG_Base.XVal(lblSummeNetto.Text)
                .RvgBetragMwSt = RVG_GKG_Base.XVal(lblUmsatzSteuer.Text)
                .RvgBetragBrutto = RVG_GKG_Base.XVal(txtAnwaltsgebuehr.Text)
                .RvgGebuehrenBerechnen = False
                .RvgKostenSindFestgesetzt = chkAnwaltskostenFestgesetzt.Checked
                .RvgBuchungGUID = ""
                .RvgBuchung = Nothing

            End With

        End If

        ' When court costs are off, the document's GKG posting fields are left as they were.
        If chkGerichtskosten.Checked Then
            Dim BuchungGerichtsKosten As JournalPosting = New JournalPosting(My.Application.Session.ActiveDocument, False)

            With BuchungGerichtsKosten
                .Date = dtpBuchungsDatum.Value.Date
                Dim GerichtsKostenBrutto As Decimal = 0
                ' Same parsing rule as for the lawyer amount: bad text becomes 0 and is rejected.
                Decimal.TryParse(txtGerichtsGebuehr.Text, GerichtsKostenBrutto)
                If GerichtsKostenBrutto <= 0 Then
                    MsgBox("Fehler: Der Betrag der Gerichtskosten ist entweder kleiner oder gleich Null oder hat das falsche Format!")
                    txtGerichtsGebuehr.Focus()
                    ' The lawyer posting from the step above is taken out again, so the next OK
                    ' books it once.
                    If chkAnwaltskosten.Checked Then My.Application.Session.ActiveDocument.Journal.RemoveItem(My.Application.Session.ActiveDocument.Gebuehren.RvgBuchung)
                    Me.DialogResult = Windows.Forms.DialogResult.None 'specifically doesn't close on ok!
                    Exit Sub
                Else
                    .Amount = GerichtsKostenBrutto
                End If

                .Text = "Gerichtsgebühren"
                If Trim(txtBuchungstextGerichtskosten.Text) <> "" Then .Text = Trim(txtBuchungstextGerichtskosten.Text)

                ' Court fees are always booked as interest-free costs, whatever the fixed-costs
                ' box says.
                .PostingType = DocServer.PostingEnums.PostingTypeEnum.unverzinslicheKosten

            End With
            '...und ablegen im Dokument 
            My.Application.Session.ActiveDocument.Journal.Add(BuchungGerichtsKosten, DocServer.PostingEnums.PostingAddFlags.NORMAL)
            ' The court posting's ID and object are recorded in the same way as the lawyer
            ' posting's.
            My.Application.Session.ActiveDocument.Gebuehren.GkgBuchungGUID = BuchungGerichtsKosten.ID
            My.Application.Session.ActiveDocument.Gebuehren.GkGBuchung = BuchungGerichtsKosten
        End If
    End Sub


    Private Sub TxtStreitwert_EditValueChanged(sender As Object, e As EventArgs) Handles txtStreitwert.EditValueChanged
        ' During Load, SetStrw runs once at the end, so changes made while building the form are
        ' ignored here.
        If _Initialize Then Exit Sub
        SetStrw()
    End Sub

    Private Sub chkMwSt_CheckedChanged(sender As Object, e As EventArgs) Handles chkMwSt.CheckedChanged
        If _Initialize Then Exit Sub
        Calculate()
    End Sub

    ''' <summary>
    ''' Builds the clipboard HTML format: a header with byte offsets, then the fragment, then a
    ''' closing part. The placeholder offsets in the header are swapped for the real ones once the
    ''' table text is known.
    ''' </summary>
    Private Sub btnCopySheet_Click(sender As Object, e As EventArgs) Handles btnCopySheet.Click
        ' The marker texts such as "StartFragment:000140" must match the strings searched for in
        ' the Replace calls below character for character, or the real offsets are never written
        ' in.
        Dim ClipHeader As String = "Version:0.9" & vbNewLine & "StartHTML:000071" & vbNewLine & "EndHTML:000170" & vbNewLine & "StartFragment:000140" & vbNewLine & "EndFragment:000160" & vbNewLine & "StartSelection:000140" & vbNewLine & "EndSelection:000160" & vbNewLine & "<!DOCTYPE>" & vbNewLine & "<HTML>" & vbNewLine & "<HEAD>" & vbNewLine & "<TITLE> The HTML Clipboard</TITLE>" & vbNewLine & "<BASE HREF='https://sample/specs'>" & vbNewLine & "<style>" & vbNewLine & "th, td {" & vbNewLine & "  padding-top: 3px;" & vbNewLine & "  padding-bottom: 3px;" & vbNewLine & "  padding-left: 3px;" & vbNewLine & "  padding-right: 3px;" & vbNewLine & "}" & vbNewLine & "</style>" & vbNewLine & "</HEAD>" & vbNewLine & "<BODY>" & vbNewLine & "<!--StartFragment -->"

        Dim ClipEnd As String = """<!--EndFragment -->" & vbNewLine & "</BODY>" & vbNewLine & "</HTML>"""

        Dim outInfo As DataObject = New DataObject()
        Dim ClipText As String = ""


        ' Each checked fee line becomes one row holding its name, its factor to one decimal, the
        ' dispute value and the fee. The figures are re-parsed from the form's texts and shown as
        ' euro amounts.
        ClipText = ClipText & "<Table style='padding'>"

        If chkGeschäftsgebühr.Checked Then ClipText = ClipText & "<tr><td>Geschäftsgebühr</td><td>" & Format(SpinGeschäftsgebühr.Value, "0.0") & "</td><td> auf " & Format(Toolbox.Tools.XVal(txtStrwGeschäftsgebühr.Text), "#,##0.00 €") & "</td><td style='text-align:right;'> " & Format(Toolbox.Tools.XVal(lblGeschäftsgebühr.Text), "#,##0.00 €") & " </td></tr>" & vbNewLine

        If chkVerfahrensgebühr.Checked Then ClipText = ClipText & "<tr><td>Verfahrensgebühr</td><td>" & Format(spinVerfahrensGebühr.Value, "0.0") & "</td><td> auf " & Format(Toolbox.Tools.XVal(txtStrwVerfahrensGebühr.Text), "#,##0.00 €") & "</td><td style='text-align:right;'> " & Format(Toolbox.Tools.XVal(lblVerfahrensgebühr.Text), "#,##0.00 €") & " </td></tr>" & vbNewLine

        If chkErhöhungsgebühr.Checked Then ClipText = ClipText & "<tr><td>Erhöhungsgebühr</td><td>" & Format(spinErhöhungsGebühr.Value, "0.0") & "</td><td> auf " & Format(Toolbox.Tools.XVal(txtStrwErhöhungsGebühr.Text), "#,##0.00 €") & "</td><td style='text-align:right;'> " & Format(Toolbox.Tools.XVal(lblErhöhungsgebühr.Text), "#,##0.00 €") & " </td></tr>" & vbNewLine

        If chkTerminsgebühr.Checked Then ClipText = ClipText & "<tr><td>Terminsgebühr</td><td>" & Format(spinTerminsGebühr.Value, "0.0") & "</td><td> auf " & Format(Toolbox.Tools.XVal(txtStrwTerminsgebühr.Text), "#,##0.00 €") & "</td><td style='text-align:right;'> " & Format(Toolbox.Tools.XVal(lblTerminsgebühr.Text), "#,##0.00 €") & " </td></tr>" & vbNewLine

        If chkEinigungsGebühr.Checked Then ClipText = ClipText & "<tr><td>Einigungsgebühr</td><td>" & Format(spinEinigungsGebühr.Value, "0.0") & "</td><td> auf " & Format(Toolbox.Tools.XVal(txtStrwEinigungsGebühr.Text), "#,##0.00 €") & "</td><td style='text-align:right;'> " & Format(Toolbox.Tools.XVal(lblEinigungsGebühr.Text), "#,##0.00 €") & " </td></tr>" & vbNewLine

        If chkAnrechnungGeschäftsgebühr.Checked Then ClipText = ClipText & "<tr><td>./. Anrechnung Geschäftsgebühr</td><td>" & Format(spinAnrechnungGeschäftsgebühr.Value, "0.0") & "</td><td> auf " & Format(Toolbox.Tools.XVal(txtStrwAnrechnungGeschäftsgebühr.Text), "#,##0.00 €") & "</td><td style='text-align:right;'> " & Format(Toolbox.Tools.XVal(lblAnrechnungGeschäftsgebühr.Text), "#,##0.00 €") & " </td></tr>" & vbNewLine

        If chkAnrechnungVerfahrensgebühr.Checked Then ClipText = ClipText & "<tr><td>./. Anrechnung Verfahrensgebühr</td><td>" & Format(SpinAnrechnungVerfahrensgebühr.Value, "0.0") & "</td><td> auf " & Format(Toolbox.Tools.XVal(txtStrwAnrechnungVerfahrensgebühr.Text), "#,##0.00 €") & "</td><td style='text-align:right;'> " & Format(Toolbox.Tools.XVal(lblAnrechnungVerfahrensgebühr.Text), "#,##0.00 €") & " </td></tr>" & vbNewLine

        ' The fee subtotal row is always written, even when no fee line is checked.
        ClipText = ClipText & "<tr><td style='border-top: 1px solid;'>Summe Gebühren</td><td style='border-top: 1px solid;'></td><td style='border-top: 1px solid;'></td><td style='text-align:right;border-bottom: 1px; border-top: 1pt solid black;'>" & Format(Toolbox.Tools.XVal(lblZwischenSumme.Text), "#,##0.00 €") & " </td></tr>" & vbNewLine

        If chkAuslagenpauschale.Checked Then ClipText = ClipText & "<tr><td>Auslagenpauschale</td><td></td><td></td><td style='text-align:right;'> " & Format(Toolbox.Tools.XVal(lblAuslagenPauschale.Text), "#,##0.00 €") & " </td></tr>" & vbNewLine

        ' With VAT there are rows for net, VAT and gross. Without it there is a single total. Both
        ' kinds of total show the amount box that Calculate filled.
        If chkMwSt.Checked Then
            ClipText = ClipText & "<tr><td style='border-top: 1pt solid black;'>Summe Netto</td><td style='border-top: 1pt solid black;'></td><td style='border-top: 1pt solid black;'></td><td style='text-align:right;border-top: 1pt solid black;'><strong>" & Format(Toolbox.Tools.XVal(lblSummeNetto.Text), "#,##0.00 €") & " </strong></td></tr>" & vbNewLine

            ' The VAT rate is shown exactly as the rate editor displays it, not re-formatted.
            ClipText = ClipText & "<tr><td>Umsatzsteuer</td><td>" & spinMwSt.Text & "</td><td> auf " & Format(Toolbox.Tools.XVal(lblSummeNetto.Text), "#,##0.00 €") & " </td><td style='text-align:right;'>" & Format(Toolbox.Tools.XVal(lblUmsatzSteuer.Text), "#,##0.00 €") & " </td></tr>" & vbNewLine

            ClipText = ClipText & "<tr><td style='border-top: 1pt solid black;'><strong>Gesamt Brutto</strong></td><td style='border-top: 1pt solid black;'></td><td style='border-top: 1pt solid black;'></td><td style='text-align:right;border-bottom: 3px double; border-top: 1pt solid black;'><strong>" & Format(Toolbox.Tools.XVal(txtAnwaltsgebuehr.Text), "#,##0.00 €") & " </strong></td></tr>" & vbNewLine
        Else
            ClipText = ClipText & "<tr><td style='border-top: 1pt solid black;'><strong>Gesamt</strong></td><td style='border-top: 1pt solid black;'></td><td style='border-top: 1pt solid black;'></td><td style='text-align:right;border-bottom: 3px double; border-top: 1pt solid black;'><strong>" & Format(Toolbox.Tools.XVal(txtAnwaltsgebuehr.Text), "#,##0.00 €") & " </strong></td></tr>" & vbNewLine
        End If

        ClipText = ClipText & "</table>" & vbNewLine

        Try
            ' These starting values are all overwritten before use.
            Dim StartFragment As Integer = 140
            Dim EndFragment As Integer = 800
            Dim StartHTML As Integer = 80
            Dim EndHTML As Integer = 900
            ' The fragment starts right after the header, which ends with the StartFragment
            ' marker. It ends where ClipEnd begins. The clipboard holds the text as UTF-8, so the
            ' offsets count its bytes.
            StartFragment = System.Text.Encoding.UTF8.GetByteCount(ClipHeader)
            EndFragment = StartFragment + System.Text.Encoding.UTF8.GetByteCount(ClipText)
            ' InStr gives the 1-based character position of "<HTML>" in the header.
            StartHTML = InStr(ClipHeader, "<HTML>")

            Dim AnzeigeText As String = ClipHeader & ClipText & ClipEnd

            ' EndHTML is the byte length of the whole text, header and closing part included,
            ' minus one.
            EndHTML = System.Text.Encoding.UTF8.GetByteCount(AnzeigeText) - 1

            ' The offsets are padded to six digits by strzero before they replace the
            ' placeholders.
            AnzeigeText = Replace(AnzeigeText, "StartFragment:000140", "StartFragment:" & Toolbox.Tools.strzero(StartFragment, 6))
            AnzeigeText = Replace(AnzeigeText, "EndFragment:000160", "EndFragment:" & Toolbox.Tools.strzero(EndFragment, 6))

            AnzeigeText = Replace(AnzeigeText, "StartHTML:000071", "StartHTML:" & Toolbox.Tools.strzero(StartHTML, 6))
            AnzeigeText = Replace(AnzeigeText, "EndHTML:000170", "EndHTML:" & Toolbox.Tools.strzero(EndHTML, 6))

            ' The finished text is offered as HTML; a failure while setting the clipboard is
            ' caught and shown as a message.
            outInfo.SetData(DataFormats.Html, AnzeigeText)
            Clipboard.SetDataObject(outInfo)
            MsgBox("Die Tabelle wurde jetzt in die Zwischenablage kopiert. Fügen Sie sie einfach in ein Word-Dokument ein!")
        Catch ex As Exception
            MsgBox("Fehler beim Setzen der Zwischenablage! " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Binds each fee line to a GebuehrenController. The stage buttons carry their InstanzEnum in
    ''' Tag, which the controllers read; both table lists start at the table valid today.
    ''' </summary>
    Private Sub frmGebuehrenErfassen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' While _Initialize is True, the change handlers return early, so setting dates, table
        ' lists and stage texts below does not start a calculation.
        _Initialize = True
        radAussergerichtlicheMahnung.Tag = RVG.InstanzEnum.Aussergerichtlich
        radMahnbescheid.Tag = RVG.InstanzEnum.Mahnbescheid
        radVollstreckungsbescheid.Tag = RVG.InstanzEnum.Vollstreckungsbescheid
        radInstanz1.Tag = RVG.InstanzEnum.ErsteInstanz
        radInstanz2.Tag = RVG.InstanzEnum.ZweiteInstanz
        radInstanz3.Tag = RVG.InstanzEnum.DritteInstanz
        ' The stage controller is built from the tagged radio buttons, and it must exist before
        ' AddController, which passes it to every fee controller.
        _InstanzController = New GebuehrenController.InstanzController(radAussergerichtlicheMahnung, radMahnbescheid, radVollstreckungsbescheid, radInstanz1, radInstanz2, radInstanz3)

        ' Setting the date fires dtpBuchungsDatum_ValueChanged, which returns because _Initialize
        ' is still True; the loop below picks the tables for today itself.
        dtpBuchungsDatum.Value = Today
        For Each pair In New KeyValuePair(Of ComboBox, RVG_GKG_Base)() {New KeyValuePair(Of ComboBox, RVG_GKG_Base)(cboRVG, RVG.Instance), New KeyValuePair(Of ComboBox, RVG_GKG_Base)(cboGKG, GKG.Instance)}
            ' The list position is the table version the calculations use.
            pair.Key.Items.Clear()
            For Each tabelle In pair.Value.TabelleVersionen.Values
                pair.Key.Items.Add(tabelle.title)
            Next
            ' The default version index is capped at the last entry, so if GetDefaultVersion
            ' returns 5 for a list of 3 titles, index 2 is chosen. An empty list gets no
            ' selection.
            If pair.Key.Items.Count > 0 Then pair.Key.SelectedIndex = Math.Min(pair.Value.GetDefaultVersion(Today), pair.Key.Items.Count - 1)
        Next
        ' The VAT rate comes from MwStSatz called with Nothing.
        spinMwSt.Value = My.Application.MwStSatz(Nothing)

        ' The dictionary is created here, so Calculate returns early whenever it runs before this
        ' point.
        _dictController = New Dictionary(Of RVG.WelcheGebuehrEnum, GebuehrenController)
        AddController(RVG.WelcheGebuehrEnum.Geschäftsgebühr, chkGeschäftsgebühr, SpinGeschäftsgebühr, txtStrwGeschäftsgebühr, lblGeschäftsgebühr)
        AddController(RVG.WelcheGebuehrEnum.VerfahrensGebuehr, chkVerfahrensgebühr, spinVerfahrensGebühr, txtStrwVerfahrensGebühr, lblVerfahrensgebühr)
        AddController(RVG.WelcheGebuehrEnum.ErhöhungsGebühr, chkErhöhungsgebühr, spinErhöhungsGebühr, txtStrwErhöhungsGebühr, lblErhöhungsgebühr)
        AddController(RVG.WelcheGebuehrEnum.TerminsGebuehr, chkTerminsgebühr, spinTerminsGebühr, txtStrwTerminsgebühr, lblTerminsgebühr)
        AddController(RVG.WelcheGebuehrEnum.EinigungsGebühr, chkEinigungsGebühr, spinEinigungsGebühr, txtStrwEinigungsGebühr, lblEinigungsGebühr)
        AddController(RVG.WelcheGebuehrEnum.AnrechnungGeschäftsgebühr, chkAnrechnungGeschäftsgebühr, spinAnrechnungGeschäftsgebühr, txtStrwAnrechnungGeschäftsgebühr, lblAnrechnungGeschäftsgebühr)
        AddController(RVG.WelcheGebuehrEnum.AnrechnungVerfahrensgebühr, chkAnrechnungVerfahrensgebühr, SpinAnrechnungVerfahrensgebühr, txtStrwAnrechnungVerfahrensgebühr, lblAnrechnungVerfahrensgebühr)
        ' The flat rate is computed from the subtotal and the two credits, so it comes last.
        AddController(RVG.WelcheGebuehrEnum.Auslagenpauschale, chkAuslagenpauschale, SpinAuslagenpauschale, txtStrwAuslagenpauschale, lblAuslagenPauschale, lblAnrechnungGeschäftsgebühr, lblAnrechnungVerfahrensgebühr, lblZwischenSumme)
        ' SetStrw copies the dispute value into every line and ends with the first full
        ' calculation, now that all controllers exist.
        _Initialize = False
        SetStrw()
    End Sub

    ''' <summary>
    ''' Each fee controller is linked to the RVG table list and the shared stage controller, and its
    ''' changes are routed to Controller_ValueChanged. A second call for the same fee replaces that
    ''' fee's dictionary entry.
    ''' </summary>
    Private Sub AddController(Gebühr As RVG.WelcheGebuehrEnum, chk As CheckBox, spin As SpinEdit, txtStrw As TextEdit, lbl As Label, Optional anrechnung1 As Label = Nothing, Optional anrechnung2 As Label = Nothing, Optional zwischenSumme As Label = Nothing)
        Dim controller As New GebuehrenController(Gebühr, chk, spin, txtStrw, lbl, cboRVG, _InstanzController, anrechnung1, anrechnung2, zwischenSumme)
        AddHandler controller.ValueChanged, AddressOf Controller_ValueChanged
        _dictController(Gebühr) = controller
    End Sub

    ''' <summary>
    ''' Any change in one fee line recalculates every total, because the subtotal, flat rate and VAT
    ''' depend on all lines.
    ''' </summary>
    Private Sub Controller_ValueChanged(sender As Object, e As EventArgs)
        If _Initialize Then Exit Sub
        Calculate()
    End Sub

    ''' <summary>
    ''' The VAT rate, the court fee factor and the GKG table all feed Calculate, which sets the
    ''' court fee and VAT together.
    ''' </summary>
    Private Sub Gerichtskosten_Changed(sender As Object, e As EventArgs) Handles spinMwSt.EditValueChanged, numGerichtsGebuehrFaktor.EditValueChanged, cboGKG.SelectedIndexChanged
        If _Initialize Then Exit Sub
        Calculate()
    End Sub

    Private Sub cboRVG_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRVG.SelectedIndexChanged
        If _Initialize Then Exit Sub
        Calculate()
    End Sub

    ''' <summary>
    ''' The tables in force on the booking date.
    ''' </summary>
    Private Sub dtpBuchungsDatum_ValueChanged(sender As Object, e As EventArgs) Handles dtpBuchungsDatum.ValueChanged
        If _Initialize Then Exit Sub
        cboRVG.SelectedIndex = Math.Min(RVG.Instance.GetDefaultVersion(dtpBuchungsDatum.Value.Date), cboRVG.Items.Count - 1)
        cboGKG.SelectedIndex = Math.Min(GKG.Instance.GetDefaultVersion(dtpBuchungsDatum.Value.Date), cboGKG.Items.Count - 1)
    End Sub

    ''' <summary>
    ''' The stage's booking text as last entered for it (btnOK stores it per stage), else the
    ''' default "Anwaltsgebühr"; the court fee follows the stage.
    ''' </summary>
    Private Sub radInstanz_CheckedChanged(sender As Object, e As EventArgs) Handles radAussergerichtlicheMahnung.CheckedChanged, radMahnbescheid.CheckedChanged, radVollstreckungsbescheid.CheckedChanged, radInstanz1.CheckedChanged, radInstanz2.CheckedChanged, radInstanz3.CheckedChanged
        ' CheckedChanged fires for the button being cleared as well as the one being set, and only
        ' the newly checked button carries on.
        If Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        Dim text As String
        If sender Is radAussergerichtlicheMahnung Then
            text = My.Settings.BuchungsTextAnwaltsgebuehr_aussergerichtlich
        ElseIf sender Is radMahnbescheid Then
            text = My.Settings.BuchungsTextAnwaltsgebuehr_Mahnbescheid
        ElseIf sender Is radVollstreckungsbescheid Then
            text = My.Settings.BuchungsTextAnwaltsgebuehr_Vollstreckungsbescheid
        ElseIf sender Is radInstanz1 Then
            text = My.Settings.BuchungsTextAnwaltsgebuehr_Instanz1
        ElseIf sender Is radInstanz2 Then
            text = My.Settings.BuchungsTextAnwaltsgebuehr_Instanz2
        Else
            text = My.Settings.BuchungsTextAnwaltsgebuehr_Instanz3
        End If
        ' The text is set even during Load, so the form opens with the saved text for the starting
        ' stage. Only the recalculation is skipped then.
        txtBuchungstextAnwaltsgebuehr.Text = If(String.IsNullOrEmpty(text), "Anwaltsgebühr", text)
        If _Initialize Then Exit Sub
        Calculate()
    End Sub

    ''' <summary>
    ''' Without lawyer or court costs their amount, text and table are not booked, so they are
    ''' greyed out.
    ''' </summary>
    Private Sub chkAnwaltskosten_CheckedChanged(sender As Object, e As EventArgs) Handles chkAnwaltskosten.CheckedChanged
        ' Only enables or disables the controls; no recalculation follows.
        For Each c As Control In New Control() {cboRVG, txtAnwaltsgebuehr, txtBuchungstextAnwaltsgebuehr, chkAnwaltskostenFestgesetzt}
            c.Enabled = chkAnwaltskosten.Checked
        Next
    End Sub

    Private Sub chkGerichtskosten_CheckedChanged(sender As Object, e As EventArgs) Handles chkGerichtskosten.CheckedChanged
        For Each c As Control In New Control() {cboGKG, numGerichtsGebuehrFaktor, txtGerichtsGebuehr, txtBuchungstextGerichtskosten}
            c.Enabled = chkGerichtskosten.Checked
        Next
    End Sub

    ''' <summary>
    ''' The dispute value applies to every fee line; each controller recalculates when its own
    ''' value field changes.
    ''' </summary>
    Private Sub SetStrw()
        ' Copies the raw text without parsing it. Each write makes that line's controller raise
        ' its change event, and each such event can call Calculate.
        For Each txt As TextEdit In New TextEdit() {txtStrwGeschäftsgebühr, txtStrwVerfahrensGebühr, txtStrwErhöhungsGebühr, txtStrwTerminsgebühr, txtStrwEinigungsGebühr, txtStrwAnrechnungGeschäftsgebühr, txtStrwAnrechnungVerfahrensgebühr, txtStrwAuslagenpauschale}
            txt.Text = txtStreitwert.Text
        Next
        ' SetStrw has no _Initialize check of its own and is called only from Load after the flag
        ' is cleared and from the guarded dispute-value handler.
        Calculate()
    End Sub

    ''' <summary>
    ''' Sums the fee lines (credits count negative) into the subtotal, adds the expense flat rate
    ''' computed from it, then VAT and gross; the court fee follows the GKG table, factor and stage.
    ''' </summary>
    Private Sub Calculate()
        ' Writing the subtotal makes the flat-rate line recalculate, which calls back here.
        Static busy As Boolean
        ' busy is a Static local in an instance method, so it belongs to this form instance. The
        ' guard drops the nested calls caused by the label writes below instead of queuing them.
        If busy OrElse _dictController Is Nothing Then Exit Sub
        busy = True
        Try
            Dim zwischenSumme As Double = 0
            For Each controller In _dictController.Values
                ' The flat-rate line is left out of the subtotal because its own amount is derived
                ' from that subtotal.
                If controller.Gebühr <> RVG.WelcheGebuehrEnum.Auslagenpauschale Then zwischenSumme += controller.Value
            Next
            lblZwischenSumme.Text = Format(zwischenSumme, "#,##0.00")
            ' The flat rate is read only after the subtotal label has been written, so it reflects
            ' the new subtotal. For example, subtotal 500.00 plus flat rate 20.00 gives net
            ' 520.00.
            Dim netto As Double = zwischenSumme + _dictController(RVG.WelcheGebuehrEnum.Auslagenpauschale).Value
            Dim mwst As Double = 0
            ' VAT is rounded to cents with halves rounded away from zero. For example, net 520.00
            ' at 19 gives 98.80, and the gross becomes 618.80.
            If chkMwSt.Checked Then mwst = Math.Round(netto * CDbl(spinMwSt.Value) / 100, 2, MidpointRounding.AwayFromZero)
            lblSummeNetto.Text = Format(netto, "#,##0.00")
            lblUmsatzSteuer.Text = Format(mwst, "#,##0.00")
            ' Calculate overwrites the gross box on every run, and btnOK books whatever this box
            ' holds.
            txtAnwaltsgebuehr.Text = Format(netto + mwst, "#,##0.00")
            ' The court fee is based on the dispute value itself, the GKG table position chosen in
            ' the list, the factor and the current stage. A table selection of -1 is passed on
            ' unchanged.
            txtGerichtsGebuehr.Text = Format(GKG.Instance.GKG_Kosten(RVG_GKG_Base.XVal(txtStreitwert.Text), cboGKG.SelectedIndex, numGerichtsGebuehrFaktor.Value, _InstanzController.Value), "#,##0.00")
        Finally
            busy = False
        End Try
    End Sub

End Class
