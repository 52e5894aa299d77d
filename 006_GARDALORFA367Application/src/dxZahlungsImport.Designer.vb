Imports GARDALOR.Interfaces
Imports GARDALOR.Common
Imports DevExpress.Export
Imports DevExpress.XtraEditors.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dxZahlungsImport
    Inherits DevExpress.XtraEditors.XtraForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SpreadsheetControl1 As DevExpress.XtraSpreadsheet.SpreadsheetControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnChooseFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtFilename As Windows.Forms.TextBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents btnLoadIniFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents StatusStrip1 As Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslblKonfigFilename As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsLblKonfigDefault As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabPane1 As DevExpress.XtraBars.Navigation.TabPane
    Friend WithEvents tnpConfig As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tnpScoringUndVerrechnung As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents Panel5 As Windows.Forms.Panel
    Friend WithEvents btnSetDefaultScoring As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLoadDefaultScoring As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents numAktenzeichenScore As Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As Windows.Forms.Label
    Friend WithEvents numAutoZahlungScore As Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As Windows.Forms.Label
    Friend WithEvents numRestForderungScore As Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As Windows.Forms.Label
    Friend WithEvents numMindestdifferenz As Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As Windows.Forms.Label
    Friend WithEvents numKontoinhaberScore As Windows.Forms.NumericUpDown
    Friend WithEvents numIbanScore As Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As Windows.Forms.Label
    Friend WithEvents Label24 As Windows.Forms.Label
    Friend WithEvents numObjektSucheScore As Windows.Forms.NumericUpDown
    Friend WithEvents numAutoForderungScore As Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents Label11 As Windows.Forms.Label
    Friend WithEvents numVertragsnummerScore As Windows.Forms.NumericUpDown
    Friend WithEvents numSchwellwert As Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As Windows.Forms.Label
    Friend WithEvents Label22 As Windows.Forms.Label
    Friend WithEvents Label31 As Windows.Forms.Label
    Friend WithEvents Label32 As Windows.Forms.Label
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents Label23 As Windows.Forms.Label
    Friend WithEvents numDebitorScore As Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As Windows.Forms.Label
    Friend WithEvents GroupBox2 As Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As Windows.Forms.GroupBox
    Friend WithEvents Panel4 As Windows.Forms.Panel
    Friend WithEvents chkMaximalbetrag As Windows.Forms.CheckBox
    Friend WithEvents chkMindestbetrag As Windows.Forms.CheckBox
    Friend WithEvents numMaximalbetrag As Windows.Forms.NumericUpDown
    Friend WithEvents numMindestbetrag As Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents txtBlacklist As Windows.Forms.TextBox
    Friend WithEvents Label29 As Windows.Forms.Label
    Friend WithEvents Label27 As Windows.Forms.Label
    Friend WithEvents txtWhitelist As Windows.Forms.TextBox
    Friend WithEvents Label35 As Windows.Forms.Label
    Friend WithEvents Label37 As Windows.Forms.Label
    Friend WithEvents txtRemoveWords As Windows.Forms.TextBox
    Friend WithEvents Label38 As Windows.Forms.Label
    Friend WithEvents Label34 As Windows.Forms.Label
    Friend WithEvents Label39 As Windows.Forms.Label
    Friend WithEvents cboAccountGroup As Windows.Forms.ComboBox
    Friend WithEvents Label44 As Windows.Forms.Label
    Friend WithEvents Label43 As Windows.Forms.Label
    Friend WithEvents Label42 As Windows.Forms.Label
    Friend WithEvents Label40 As Windows.Forms.Label
    Friend WithEvents numNameAuftraggeberScoreTolerant As Windows.Forms.NumericUpDown
    Friend WithEvents numNameAuftraggeberScore As Windows.Forms.NumericUpDown
    Friend WithEvents Label49 As Windows.Forms.Label
    Friend WithEvents numNameVWZScoreTolerant As Windows.Forms.NumericUpDown
    Friend WithEvents numVornameNameVWZScoreTolerant As Windows.Forms.NumericUpDown
    Friend WithEvents numVornameNameAuftraggeberScoreTolerant As Windows.Forms.NumericUpDown
    Friend WithEvents Label47 As Windows.Forms.Label
    Friend WithEvents numDebitorScoreTolerant As Windows.Forms.NumericUpDown
    Friend WithEvents numAktenzeichenScoreTolerant As Windows.Forms.NumericUpDown
    Friend WithEvents numRestForderungScoreInvers As Windows.Forms.NumericUpDown
    Friend WithEvents numKontoinhaberScoreTolerant As Windows.Forms.NumericUpDown
    Friend WithEvents numIbanScoreTolerant As Windows.Forms.NumericUpDown
    Friend WithEvents numObjektSucheScoreTolerant As Windows.Forms.NumericUpDown
    Friend WithEvents numVertragsnummerScoreTolerant As Windows.Forms.NumericUpDown
    Friend WithEvents numNameVWZScore As Windows.Forms.NumericUpDown
    Friend WithEvents Label48 As Windows.Forms.Label
    Friend WithEvents numVornameNameVWZScore As Windows.Forms.NumericUpDown
    Friend WithEvents Label28 As Windows.Forms.Label
    Friend WithEvents Label46 As Windows.Forms.Label
    Friend WithEvents numVornameNameAuftraggeberScore As Windows.Forms.NumericUpDown
    Friend WithEvents Label45 As Windows.Forms.Label
    Friend WithEvents Label50 As Windows.Forms.Label
    Friend WithEvents GroupBox4 As Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents Label41 As Windows.Forms.Label
    Friend WithEvents txtName As Windows.Forms.TextBox
    Friend WithEvents Label33 As Windows.Forms.Label
    Friend WithEvents Panel6 As Windows.Forms.Panel
    Friend WithEvents btnClearFileSpec As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtFileSpec As Windows.Forms.TextBox
    Friend WithEvents btnChooseExportFolder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtExportFolder As Windows.Forms.TextBox
    Friend WithEvents cboEncoding As Windows.Forms.ComboBox
    Friend WithEvents Label16 As Windows.Forms.Label
    Friend WithEvents chkDescending As Windows.Forms.CheckBox
    Friend WithEvents chkUseQuotes As Windows.Forms.CheckBox
    Friend WithEvents Label18 As Windows.Forms.Label
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents numUeberschriften As Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As Windows.Forms.Label
    Friend WithEvents Panel3 As Windows.Forms.Panel
    Friend WithEvents Label21 As Windows.Forms.Label
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents Label12 As Windows.Forms.Label
    Friend WithEvents Label9 As Windows.Forms.Label
    Friend WithEvents cboVerwendungszweckSpalte As Windows.Forms.ComboBox
    Friend WithEvents Label36 As Windows.Forms.Label
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents cboAuftraggeberSpalte As Windows.Forms.ComboBox
    Friend WithEvents cboIBANSpalte As Windows.Forms.ComboBox
    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents Label14 As Windows.Forms.Label
    Friend WithEvents cboBetragSpalte As Windows.Forms.ComboBox
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents cboDatumSpalte As Windows.Forms.ComboBox
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents btnReReadColumns As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtBuchungstext As Windows.Forms.TextBox
    Friend WithEvents Label51 As Windows.Forms.Label

    Dim _SpaltenCombos As New List(Of ComboBox)
    Dim _VorzeichenCombos As New List(Of VorzeichenComboText)
    Dim _loading As Boolean = True
    Dim _defaultIniFileName As String = ""
    Dim _extension As String = ""
    Dim _iniFileLoaded As String = ""
    Dim _importDefinition As ImportPaymentDefinition

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
