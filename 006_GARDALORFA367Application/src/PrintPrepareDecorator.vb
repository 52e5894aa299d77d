' Connects a print-preparation dialog's controls to the persisted application settings. The
' controls are assigned to the public fields from outside, and they must be in place before
' initialize, SetTitle or SaveValues run, since those read them directly. initialize loads the
' saved title for the selected output mode. SaveValues stamps the print time and writes the
' option, orientation, font and title choices back to My.Settings. Each of the three mode radio
' buttons (all, excerpt, preview) has its own stored title, and Title returns the text to print,
' falling back to DefaultTitle.
Imports GARDALOR.FA367.DocServer
Imports System.Windows.Forms
Imports GARDALOR.FA367.Toolbox

Public Class PrintPrepareDecorator

    ''' <summary>
    ''' The default format prints the day, a period, the full month name and a four-digit year, and
    ''' it is used only when SaveValues builds TimeOfPrintText.
    ''' </summary>
    Public Sub New()
        TimeOfPrintFormat = "dd. MMMM yyyy"
        TimeOfPrintText = ""
    End Sub

    Public WithEvents fa367 As Document
    Public Word As Boolean
    Public Zahlungsplan As Boolean
    ''' <summary>
    ''' Stays Nothing until SaveValues runs and then holds the moment of that call.
    ''' </summary>
    Public TimeOfPrint As Date?
    Public TimeOfPrintFormat As String
    Public TimeOfPrintText As String

#Region "Properties"

    ' Print Prepare Properties
    Public WithEvents radExcerpt As RadioButton
    Public WithEvents radPreview As RadioButton
    Public WithEvents radZinsAbsolut As RadioButton
    Public WithEvents radZinsUEB As RadioButton
    Public WithEvents chkDelayedPayment As CheckBox
    Public WithEvents chkZusatztext As CheckBox
    Public WithEvents chkSums As CheckBox
    Public WithEvents chkZuZahlenderBetrag As CheckBox
    Public WithEvents chkWeitererText As CheckBox
    Public WithEvents chkInterestUntilToday As CheckBox
    Public WithEvents dtpExcerptUntil As DateTimePicker
    Public WithEvents dtpZahlungsplanBis As DateTimePicker
    Public WithEvents dtpInterestDay As DateTimePicker
    Public WithEvents radQuerformat As RadioButton
    Public WithEvents radNeueZinsenEinfach As RadioButton
    Public WithEvents radNeueZinsenAusfuehrlich As RadioButton
    Public WithEvents radAll As RadioButton
    Public WithEvents chkRaBankdaten As CheckBox
    Public WithEvents chkGlaeubigerBankdaten As CheckBox
    Public WithEvents chkStand As CheckBox
    Public WithEvents chkUseLogo As CheckBox
    Public WithEvents chk100Percent As CheckBox
    Public WithEvents txtDocumentFolder As TextBox
    Public WithEvents txtLogoFilename As TextBox
    Public WithEvents txtTitel As TextBox
    Public WithEvents txtWeitererText As TextBox
    Public WithEvents txtZusatztext As TextBox
    Public WithEvents cboFontHeader As ComboBox
    Public WithEvents cboFontTable As ComboBox

#End Region

    Public Sub SaveValues()

        TimeOfPrint = Now()
        ' The result is "Stand " followed by the formatted time, using whatever TimeOfPrintFormat
        ' holds at call time.
        TimeOfPrintText = "Stand " & Format(TimeOfPrint, TimeOfPrintFormat)

        ' All assignments share one Try, so an exception from any control skips the remaining
        ' assignments and the save without any error being raised.
        Try
            My.Settings.OptionPrintRaBankdaten = chkRaBankdaten.Checked  ' Bankverbindung des RA ausgeben
            My.Settings.OptionPrintGlaeubigerBankdaten = chkGlaeubigerBankdaten.Checked  ' Bankverbindung des Gläubigers ausgeben

            My.Settings.OptionPrintWeiterenTextAusgeben = chkWeitererText.Checked  ' Option, ob der weitere Text ausgegeben werden soll
            My.Settings.OptionPrintWeiterenText = txtWeitererText.Text  ' Text, der als weitere Text ausgegeben werden soll

            'Windoc
            My.Settings.OptionPrintZusatzText = txtZusatztext.Text
            My.Settings.OptionPrintZusatzTextAusgeben = chkZusatztext.Checked


            'Word
            If Word = False Then

                ' Ausrichtung "Querformat" speichern
                My.Settings.OptionPrintOrientationLandscape = radQuerformat.Checked
            End If

            'Prepare
            My.Settings.OptionPrintAusgabeZinssatzAbsolut = radZinsAbsolut.Checked   ' Ausgabe der Zinssätze absolut oder gerundet auf Basis UEB


            SettingsHelper.SafeSave(My.Settings)
        Catch ex As Exception

        End Try


        ' Font setting
        Try

            ' Fonts are saved only when both combo boxes have a selection and at least one name
            ' differs from the stored one, so an unchanged choice causes no second save.
            If cboFontHeader.SelectedItem IsNot Nothing AndAlso cboFontTable.SelectedItem IsNot Nothing Then
                If CType(cboFontHeader.SelectedItem, String) <> My.Settings.BASEOUT_headerFontName Or CType(cboFontTable.SelectedItem, String) <> My.Settings.BASEOUT_tableFontName Then
                    My.Settings.BASEOUT_headerFontName = CStr(cboFontHeader.SelectedItem)
                    My.Settings.BASEOUT_tableFontName = CStr(cboFontTable.SelectedItem)
                    SettingsHelper.SafeSave(My.Settings)
                End If
            End If

        Catch ex As Exception
        End Try

        ' Titel immer abspeichern
        Try

            If txtTitel IsNot Nothing Then
                ' Select Case True takes the first checked mode in the order all, excerpt,
                ' preview; if none is checked, no title is stored.
                Select Case True

                    Case radAll.Checked
                        My.Settings.OptionPrintTitleForderungsaufstellung = txtTitel.Text

                    Case radExcerpt.Checked
                        My.Settings.OptionPrintTitleAuszug = txtTitel.Text

                    Case radPreview.Checked
                        My.Settings.OptionPrintTitleZahlungsplan = txtTitel.Text

                End Select
            Else
                ' A detached TextBox holding DefaultTitle is created so that Title and later
                ' SetTitle calls have a control to work with.
                txtTitel = New TextBox
                txtTitel.Text = DefaultTitle
            End If

        Catch ex As Exception
        End Try

    End Sub

    Public ReadOnly Property Title As String

        Get
            ' A title made only of spaces counts as empty, so DefaultTitle is returned instead.
            If txtTitel IsNot Nothing AndAlso Trim(txtTitel.Text) <> "" Then
                Title = txtTitel.Text
            Else
                Title = DefaultTitle
            End If
        End Get

    End Property

    Public Shared DefaultTitle As String = "Forderungsaufstellung nach § 367 BGB *"

    ''' <summary>
    ''' The same handler covers all three radio buttons. Because CheckedChanged fires on both the
    ''' button that is cleared and the one that is set, SetTitle can run twice per switch. Each run
    ''' reads whichever button is checked, so the result is the same.
    ''' </summary>
    Private Sub radPreview_CheckedChanged(sender As Object, e As EventArgs) Handles radPreview.CheckedChanged, radExcerpt.CheckedChanged, radAll.CheckedChanged
        SetTitle()
    End Sub

    Public Sub initialize()
        SetTitle()
    End Sub

    ''' <summary>
    ''' An empty stored title leaves the current text as it is, so a title typed for one mode
    ''' carries over to a mode that has no saved title yet.
    ''' </summary>
    Friend Sub SetTitle()

        Select Case True

            Case radAll.Checked
                If My.Settings.OptionPrintTitleForderungsaufstellung <> "" Then
                    txtTitel.Text = My.Settings.OptionPrintTitleForderungsaufstellung
                End If

            Case radExcerpt.Checked
                If My.Settings.OptionPrintTitleAuszug <> "" Then
                    txtTitel.Text = My.Settings.OptionPrintTitleAuszug
                End If

            Case radPreview.Checked
                If My.Settings.OptionPrintTitleZahlungsplan <> "" Then
                    txtTitel.Text = My.Settings.OptionPrintTitleZahlungsplan
                End If

        End Select

    End Sub

End Class
