''' <summary>
''' The print dialog of the statement (Datei > Drucken (PDF)): the PDF in portrait or landscape, of
''' the whole statement, of an excerpt up to a date or of a payment plan up to a date, with the
''' title, texts and bank data that PrintPrepareDecorator hands to the PDF output, and the logo
''' and fonts that the output reads from the settings.
''' </summary>
Partial Public Class frmPrintPrepare

    Private ReadOnly _session As Session
    Private ReadOnly _doc As Document
    Private ReadOnly _ppd As New PrintPrepareDecorator
    ''' <summary>
    ''' What is printed: OptionPrintOutputMode 0 the whole statement, 1 an excerpt, 2 a payment
    ''' plan, the last two up to OptionPrintPrintPartialUntil.
    ''' </summary>
    Private ReadOnly _options As New OutputOptions
    Private _logoShown As String = ""

    Public Sub New(session As Session, doc As Document)
        InitializeComponent()
        _session = session
        _doc = doc
        With _ppd
            .fa367 = doc
            .txtTitel = txtTitel
            .radAll = radAll
            .radExcerpt = radExcerpt
            .radPreview = radPreview
            .dtpExcerptUntil = dtpExcerptUntil
            .dtpZahlungsplanBis = dtpZahlungsplanBis
            .radQuerformat = radQuerformat
            .radNeueZinsenEinfach = radNeueZinsenEinfach
            .radNeueZinsenAusfuehrlich = radNeueZinsenAusfuehrlich
            .radZinsAbsolut = radZinsAbsolut
            .radZinsUEB = radZinsUEB
            .chkInterestUntilToday = chkInterestUntilToday
            .dtpInterestDay = dtpInterestDay
            .chkSums = chkSums
            .chkDelayedPayment = chkDelayedPayment
            .chkZuZahlenderBetrag = chkZuZahlenderBetrag
            .chkZusatztext = chkZusatztext
            .txtZusatztext = txtZusatztext
            .chkWeitererText = chkWeitererText
            .txtWeitererText = txtWeitererText
            .chkRaBankdaten = chkIBAN_RA
            .chkGlaeubigerBankdaten = chkIBAN_Glaeubiger
            .chkStand = chkStand
            .chkUseLogo = chkUseLogo
            .chk100Percent = chk100Percent
            .txtLogoFilename = txtLogoFilename
            .cboFontHeader = cboFontHeader
            .cboFontTable = cboFontTable
        End With
        LoadValues()
        _ppd.initialize()
    End Sub

    ''' <summary>
    ''' The choices as last saved (SaveValues, Actions.StoredPrintOptions reads the same settings).
    ''' </summary>
    Private Sub LoadValues()
        With My.Settings
            radQuerformat.Checked = .OptionPrintOrientationLandscape
            radHochformat.Checked = Not .OptionPrintOrientationLandscape
            radZinsAbsolut.Checked = .OptionPrintAusgabeZinssatzAbsolut
            radZinsUEB.Checked = Not .OptionPrintAusgabeZinssatzAbsolut
            chkDelayedPayment.Checked = .OptionPrintDelayedPayment
            chkIBAN_RA.Checked = .OptionPrintRaBankdaten
            chkIBAN_Glaeubiger.Checked = .OptionPrintGlaeubigerBankdaten
            chkWeitererText.Checked = .OptionPrintWeiterenTextAusgeben
            txtWeitererText.Text = .OptionPrintWeiterenText
            chkZusatztext.Checked = .OptionPrintZusatzTextAusgeben
            txtZusatztext.Text = .OptionPrintZusatzText
            LoadFonts(cboFontHeader, .BASEOUT_headerFontName)
            LoadFonts(cboFontTable, .BASEOUT_tableFontName)
            txtLogoFilename.Text = .Logo_Filename
            chkUseLogo.Checked = .Logo_Filename <> ""
            chk100Percent.Checked = .LogoSize100
            numBreite.Value = CDec(.LogoSizeX)
            numHoehe.Value = CDec(.LogoSizeY)
            numAbstandHorizontal.Value = CDec(.LogoDistanceX)
            numAbstandVertikal.Value = CDec(.LogoDistanceY)
            If .LogoPosition < Corners.Length Then Corners(.LogoPosition).Checked = True
        End With
        dtpExcerptUntil.Enabled = radExcerpt.Checked
        dtpZahlungsplanBis.Enabled = radPreview.Checked
        grpNeueZinsen.Enabled = radQuerformat.Checked
        chkUseLogo_CheckedChanged(chkUseLogo, EventArgs.Empty)
        ReadPrintRange()
    End Sub

    ''' <summary>
    ''' The logo's corners in the order of the setting LogoPosition that PdfOut.NewPage reads.
    ''' </summary>
    Private ReadOnly Property Corners As RadioButton()
        Get
            Return {radLinksOben, radRechtsOben, radRechtsUnten, radLinksUnten}
        End Get
    End Property

    ''' <summary>
    ''' The font families of the machine, and the saved one if the machine lacks it.
    ''' </summary>
    Private Shared Sub LoadFonts(cbo As ComboBox, selected As String)
        Using fonts As New Drawing.Text.InstalledFontCollection
            For Each family As FontFamily In fonts.Families
                cbo.Items.Add(family.Name)
            Next
        End Using
        If Not cbo.Items.Contains(selected) Then cbo.Items.Insert(0, selected)
        cbo.SelectedItem = selected
    End Sub

    ''' <summary>
    ''' Saves the choices where the PDF output reads them: the print options through
    ''' PrintPrepareDecorator.SaveValues (which also takes the time of print), the late-payment
    ''' note and the logo in the settings. An unused logo is saved as no logo file.
    ''' </summary>
    Friend Sub SaveValues()
        _ppd.SaveValues()
        With My.Settings
            .OptionPrintDelayedPayment = chkDelayedPayment.Checked
            .Logo_Filename = If(chkUseLogo.Checked, txtLogoFilename.Text, "")
            .LogoSize100 = chk100Percent.Checked
            .LogoSizeX = numBreite.Value
            .LogoSizeY = numHoehe.Value
            .LogoDistanceX = numAbstandHorizontal.Value
            .LogoDistanceY = numAbstandVertikal.Value
            .LogoPosition = CByte(Array.FindIndex(Corners, Function(r) r.Checked))
        End With
        SettingsHelper.SafeSave(My.Settings)
    End Sub

    ''' <summary>
    ''' Writes the PDF with the dialog's choices next to the statement file and opens it
    ''' (PdfOut.SaveAndOpenDocument): portrait, landscape, or landscape without the new interest
    ''' and claims in the allocation columns. An unsaved statement is saved first; False when the
    ''' user cancels that.
    ''' </summary>
    Friend Function PrintPdf() As Boolean
        If String.IsNullOrEmpty(_doc.Filename) AndAlso Not My.Application.FaApplication.FileSave() Then Return False
        Dim pdf As PdfOut
        If radHochformat.Checked Then
            pdf = New PdfOutHochformat(_session)
        ElseIf radNeueZinsenEinfach.Checked Then
            pdf = New PdfOutQuerformatOhneZinsverrechung(_session)
        Else
            pdf = New PdfOutQuerformat(_session)
        End If
        pdf.CreateNewDocument(IO.Path.ChangeExtension(_doc.Filename, ".pdf"), If(chkUseLogo.Checked, txtLogoFilename.Text, ""), chkUseLogo.Checked)
        pdf.FillDocument(PrintDocument(), _doc.Head, _ppd)
        Return True
    End Function

    ''' <summary>
    ''' The statement, or a copy of it with the postings up to the date (excerpt), or a copy with the
    ''' postings up to the date and the regular postings falling due until then (payment plan).
    ''' </summary>
    Friend Function PrintDocument() As Document
        Select Case _options.OptionPrintOutputMode
            Case 1
                Return _session.NewSimulationDocument(_options.OptionPrintPrintPartialUntil.Value, _doc)
            Case 2
                Dim until As Date = _options.OptionPrintPrintPartialUntil.Value
                Dim plan As Document = _session.NewSimulationDocument(until, _doc)
                plan.CreateSuggestions(until, plan.Journal)
                plan.Recalculate()
                Return plan
            Case Else
                Return _doc
        End Select
    End Function

    ''' <summary>
    ''' Takes the kind of output and its date from the dialog.
    ''' </summary>
    Private Sub ReadPrintRange()
        _options.OptionMainChoiceZahlungsplan = radPreview.Checked
        If radExcerpt.Checked Then
            _options.OptionPrintOutputMode = 1
            _options.OptionPrintPrintPartialUntil = dtpExcerptUntil.Value.Date
        ElseIf radPreview.Checked Then
            _options.OptionPrintOutputMode = 2
            _options.OptionPrintPrintPartialUntil = dtpZahlungsplanBis.Value.Date
        Else
            _options.OptionPrintOutputMode = 0
            _options.OptionPrintPrintPartialUntil = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Shows the logo on the sample page at its corner, distances and size, scaled from the A4
    ''' page in points as PdfOut.NewPage places it; the sample only gives the idea (Label15).
    ''' </summary>
    Private Sub ShowLogoPreview()
        Dim file As String = txtLogoFilename.Text
        PictureBox1.Visible = chkUseLogo.Checked AndAlso IO.File.Exists(file)
        If Not PictureBox1.Visible Then Exit Sub
        If _logoShown <> file Then
            PictureBox1.Image = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(file)))
            _logoShown = file
        End If
        Dim pageWidth As Double = If(radQuerformat.Checked, 842, 595)
        Dim pageHeight As Double = If(radQuerformat.Checked, 595, 842)
        Dim width As Double = If(chk100Percent.Checked, PictureBox1.Image.Width, numBreite.Value)
        Dim height As Double = If(chk100Percent.Checked, PictureBox1.Image.Height, numHoehe.Value)
        Dim x As Double = If(radLinksOben.Checked OrElse radLinksUnten.Checked, numAbstandHorizontal.Value, pageWidth - numAbstandHorizontal.Value - width)
        Dim y As Double = If(radLinksOben.Checked OrElse radRechtsOben.Checked, numAbstandVertikal.Value, pageHeight - numAbstandVertikal.Value - height)
        Dim scale As Double = Math.Min(GroupBox5.ClientSize.Width / pageWidth, GroupBox5.ClientSize.Height / pageHeight)
        PictureBox1.SetBounds(CInt(x * scale), CInt(y * scale), Math.Max(1, CInt(width * scale)), Math.Max(1, CInt(height * scale)))
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SaveValues()
        If Not PrintPdf() Then Exit Sub
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnUebernehmen_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
        SaveValues()
    End Sub

    ''' <summary>
    ''' The button, a double click on the sample logo and a click on the file name's caption choose
    ''' the logo file.
    ''' </summary>
    Private Sub btnSelectLogoFilename_Click(sender As Object, e As EventArgs) Handles btnSelectLogoFilename.Click, PictureBox1.DoubleClick, Label6.Click
        Using dlg As New OpenFileDialog With {.Title = "Logo-Datei auswählen", .FileName = txtLogoFilename.Text,
                .Filter = "Grafiken (*.bmp;*.png;*.jpg;*.gif)|*.bmp;*.png;*.jpg;*.jpeg;*.gif|Alle Dateien (*.*)|*.*"}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            txtLogoFilename.Text = dlg.FileName
        End Using
        chkUseLogo.Checked = True
        ShowLogoPreview()
    End Sub

    Private Sub chkUseLogo_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseLogo.CheckedChanged
        For Each c As Control In New Control() {txtLogoFilename, btnSelectLogoFilename, GroupBox4, chk100Percent, numAbstandHorizontal, numAbstandVertikal}
            c.Enabled = chkUseLogo.Checked
        Next
        chk100Percent_CheckedChanged(chk100Percent, e)
    End Sub

    ''' <summary>
    ''' At 100 % the logo keeps its own size, so width and height are not asked for.
    ''' </summary>
    Private Sub chk100Percent_CheckedChanged(sender As Object, e As EventArgs) Handles chk100Percent.CheckedChanged
        numBreite.Enabled = chkUseLogo.Checked AndAlso Not chk100Percent.Checked
        numHoehe.Enabled = numBreite.Enabled
        ShowLogoPreview()
    End Sub

    Private Sub LogoPlace_Changed(sender As Object, e As EventArgs) Handles numAbstandHorizontal.ValueChanged, numAbstandVertikal.ValueChanged, numBreite.ValueChanged, numHoehe.ValueChanged, radLinksOben.CheckedChanged, radLinksUnten.CheckedChanged, radRechtsOben.CheckedChanged, radRechtsUnten.CheckedChanged
        ShowLogoPreview()
    End Sub

    Private Sub TabPane1_SelectedPageChanged(sender As Object, e As DevExpress.XtraBars.Navigation.SelectedPageChangedEventArgs) Handles TabPane1.SelectedPageChanged
        If TabPane1.SelectedPage Is TabNavPageOptionen Then ShowLogoPreview()
    End Sub

    ''' <summary>
    ''' Only the landscape output has the allocation columns that the new-interest choice is about.
    ''' </summary>
    Private Sub radQuerformat_CheckedChanged(sender As Object, e As EventArgs) Handles radQuerformat.CheckedChanged
        grpNeueZinsen.Enabled = radQuerformat.Checked
        ShowLogoPreview()
    End Sub

    Private Sub radExcerpt_CheckedChanged(sender As Object, e As EventArgs) Handles radExcerpt.CheckedChanged
        dtpExcerptUntil.Enabled = radExcerpt.Checked
        ReadPrintRange()
    End Sub

    Private Sub radPreview_CheckedChanged(sender As Object, e As EventArgs) Handles radPreview.CheckedChanged
        dtpZahlungsplanBis.Enabled = radPreview.Checked
        ToggleSwitch1.IsOn = radPreview.Checked
        ReadPrintRange()
    End Sub

    Private Sub dtpDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpExcerptUntil.ValueChanged, dtpZahlungsplanBis.ValueChanged
        ReadPrintRange()
    End Sub

    ''' <summary>
    ''' The switch chooses between the statement and the payment plan.
    ''' </summary>
    Private Sub ToggleSwitch1_Toggled(sender As Object, e As EventArgs) Handles ToggleSwitch1.Toggled
        If ToggleSwitch1.IsOn Then
            radPreview.Checked = True
        ElseIf radPreview.Checked Then
            radAll.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' A click on a caption goes to its field; a double click on "Größe skalieren/begrenzen"
    ''' switches between the scaled and the original size.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        numHoehe.Select()
    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click
        GroupBox4.SelectNextControl(Nothing, True, True, True, False)
    End Sub

    Private Sub Label13_DoubleClick(sender As Object, e As EventArgs) Handles Label13.DoubleClick
        chk100Percent.Checked = Not chk100Percent.Checked
    End Sub

End Class
