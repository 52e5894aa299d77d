<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dxPrintPrepare
    Inherits DevExpress.XtraBars.FluentDesignSystem.FluentDesignForm

    'Wird vom Windows Form-Designer erforderlich.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents so that a Handles clause in this partial class
    ''' can attach to its events. Turning one into a plain declaration breaks every such clause at
    ''' compile time. Friend access lets any code in the same assembly reach these controls
    ''' directly, so renaming one can break callers outside this form.
    ''' </summary>
    Friend WithEvents FluentDesignFormContainer1 As DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormContainer
    ''' <summary>
    ''' Assigning a new object to any of these WithEvents fields makes Visual Basic detach the
    ''' Handles-bound handlers from the old object and attach them to the new one. Until a field is
    ''' assigned it holds Nothing, and reading a member through it throws NullReferenceException.
    ''' The acc and navPage fields share names such as Logo and LoadSave, but these declarations do
    ''' not link an accordion element to a page.
    ''' </summary>
    Friend WithEvents AccordionControl1 As DevExpress.XtraBars.Navigation.AccordionControl
    Friend WithEvents AccordionControlElement1 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents FluentDesignFormControl1 As DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl
    ''' <summary>
    ''' A NavigationFrame shows one NavigationPage at a time through SelectedPage. Controls on the
    ''' pages that are not shown keep their values, so settings entered on one page remain readable
    ''' after the user moves to another page.
    ''' </summary>
    Friend WithEvents NavigationFrame1 As DevExpress.XtraBars.Navigation.NavigationFrame
    Friend WithEvents navPageLogo As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents navPagePrintOptions As DevExpress.XtraBars.Navigation.NavigationPage
    ''' <summary>
    ''' Each SplitContainerControl splits its area into Panel1 and Panel2. Where the splitter sits
    ''' comes from the control's own properties, not from these field declarations.
    ''' </summary>
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents navPageDocuments As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents navPageLoadSave As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents accPrintOptions As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents Label14 As Label
    ''' <summary>
    ''' A ToggleSwitch reports its state through IsOn rather than Checked. Code that reads it the
    ''' way it reads the CheckBox fields below has to use that property.
    ''' </summary>
    Friend WithEvents ToggleSwitch1 As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents Label1 As Label
    Friend WithEvents grpOrientation As GroupBox
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents Label5 As Label
    ''' <summary>
    ''' RadioButtons that keep the default AutoCheck uncheck the other RadioButtons that share their
    ''' parent container. Which buttons exclude each other therefore depends on where each one is
    ''' placed, not on how they are declared here. For example, radHochformat and radQuerformat rule
    ''' each other out only if both sit in the same GroupBox or Panel.
    ''' </summary>
    Friend WithEvents radHochformat As RadioButton
    Friend WithEvents radQuerformat As RadioButton
    Friend WithEvents grpNeueZinsen As GroupBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents radNeueZinsenEinfach As RadioButton
    Friend WithEvents radNeueZinsenAusfuehrlich As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents LinkAnwaltsdaten As LinkLabel
    Friend WithEvents chkIBAN As CheckBox
    Friend WithEvents txtZusatztext As TextBox
    Friend WithEvents chkZusatztext As CheckBox
    Friend WithEvents txtWeitererText As TextBox
    Friend WithEvents chkWeitererText As CheckBox
    Friend WithEvents chkZuZahlenderBetrag As CheckBox
    Friend WithEvents chkDelayedPayment As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents chkSums As CheckBox
    ''' <summary>
    ''' A DateTimePicker's Value is always a DateTime and never Nothing, and it stays within MinDate
    ''' and MaxDate. By default it starts at the current date and time. A comparison against a date
    ''' at midnight therefore needs Value.Date, or the time of day can change the result.
    ''' </summary>
    Friend WithEvents dtpInterestDay As DateTimePicker
    Friend WithEvents chkInterestUntilToday As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents radZinsAbsolut As RadioButton
    Friend WithEvents radZinsUEB As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents dtpZahlungsplanBis As DateTimePicker
    Friend WithEvents radPreview As RadioButton
    Friend WithEvents Label4 As Label
    Friend WithEvents radExcerpt As RadioButton
    Friend WithEvents radAll As RadioButton
    Friend WithEvents dtpExcerptUntil As DateTimePicker
    Friend WithEvents AccordionControlElement2 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents navPageAnwaltsDaten As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents accLogo As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents accDocuments As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents accLoadSave As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents accAnwalt As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents radLinksOben As RadioButton
    Friend WithEvents radLinksUnten As RadioButton
    Friend WithEvents radRechtsOben As RadioButton
    Friend WithEvents radRechtsUnten As RadioButton
    Friend WithEvents lblBeispielTabelle As Label
    Friend WithEvents btnUebernehmen As Button
    Friend WithEvents lblBeispielUeberschrift As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents chk100Percent As CheckBox
    Friend WithEvents cboFontHeader As ComboBox
    Friend WithEvents txtLogoFilename As TextBox
    Friend WithEvents btnSelectLogoFilename As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label6 As Label
    Friend WithEvents chkUseLogo As CheckBox
    Friend WithEvents Label26 As Label
    Friend WithEvents cboFontTable As ComboBox
    ''' <summary>
    ''' A NumericUpDown's Value is a Decimal. Assigning an out-of-range value in code throws
    ''' ArgumentOutOfRangeException, while out-of-range text typed by the user is clamped on
    ''' validation. With the default range of 0 to 100, typed 150 becomes 100, but setting
    ''' numHoehe.Value = 150 in code throws. Converting Value to Integer rounds any fractional part.
    ''' </summary>
    Friend WithEvents numHoehe As NumericUpDown
    Friend WithEvents numBreite As NumericUpDown
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents numAbstandVertikal As NumericUpDown
    Friend WithEvents numAbstandHorizontal As NumericUpDown
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents SplitContainerControl3 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl4 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents Label20 As Label
    Friend WithEvents Label10 As Label
    ''' <summary>
    ''' A GridControl draws its rows through its MainView, here a GridView. Each GridColumn field
    ''' that follows shows data only if it is in that view's Columns and its FieldName matches a
    ''' property or column of the data source. A column whose FieldName matches nothing stays empty
    ''' and does not raise an error.
    ''' </summary>
    Friend WithEvents GridControlDocuments As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewDocuments As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreated As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSelected As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTyp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDruckenMitPDF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWiedervorlage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWVL_shown As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBeschreibung As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMemo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPdfText As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPath As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateiname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileDateTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileSize As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileSizeText As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileHash As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHinzugefügtAm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHinzugefügtVon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label11 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents GroupBox15 As GroupBox
    Friend WithEvents btnSelectPath As Button
    ''' <summary>
    ''' Two tooltip mechanisms are declared. ToolTipController drives hints on DevExpress controls,
    ''' while the standard ToolTip component at the end of this list attaches text to ordinary
    ''' WinForms controls through SetToolTip. A hint set on one does not appear through the other.
    ''' </summary>
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents Label58 As Label
    Friend WithEvents txtDocumentFolder As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents chkRaBankdaten As CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents Label49 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents Label47 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents GroupBox14 As GroupBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label34 As Label
    Friend WithEvents txtRaBank As TextBox
    Friend WithEvents Label50 As Label
    Friend WithEvents txtRaBIC As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents txtRaIBAN As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents txtRaEmail As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents txtRaPlzOrt As TextBox
    Friend WithEvents Label61 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents txtRaStrasse As TextBox
    Friend WithEvents Label63 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents txtRaZusatz As TextBox
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents txtRaName As TextBox
    Friend WithEvents Label67 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents ToolTip1 As ToolTip
    ''' <summary>
    ''' The dialog is a form field, so one instance serves every use while the form lives. Whatever
    ''' SelectedPath it ends with carries over to the next ShowDialog call. Only a DialogResult.OK
    ''' return means the user confirmed a folder, so SelectedPath is meaningful to read only after
    ''' that result.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    ''' <summary>
    ''' lblError is a DevExpress LabelControl rather than the WinForms Label used elsewhere. Its
    ''' text and appearance are set through DevExpress properties such as Appearance, which standard
    ''' Label code does not handle.
    ''' </summary>
    Friend WithEvents lblError As DevExpress.XtraEditors.LabelControl
    Friend WithEvents navPageSonstiges As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents chkRemoveLink As CheckBox
    Friend WithEvents AccordionControlElement3 As DevExpress.XtraBars.Navigation.AccordionControlElement
    ''' <summary>
    ''' A BindingSource sits between a data source and the controls bound to it. It tracks the
    ''' current item through Position and Current, and raises ListChanged when its list or
    ''' DataSource changes. Whether any grid reads through it depends on bindings, not on this
    ''' declaration.
    ''' </summary>
    Friend WithEvents DocumentLinkBindingSource As BindingSource
    Friend WithEvents chkStand As CheckBox
    Friend WithEvents Label69 As Label
    Friend WithEvents txtTitel As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' SimpleButton1 and btnSaveAs are DevExpress SimpleButtons like btnOK and btnCancel. A Click
    ''' handler runs only if a Handles clause or AddHandler call connects to the field.
    ''' </summary>
    Friend WithEvents btnSaveAs As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' DEMO is a plain Public field rather than a property, so any code holding the form can set it
    ''' at any time and no change notification fires. It reads False until something assigns it.
    ''' </summary>
    Public DEMO As Boolean
    ''' <summary>
    ''' This reference is Nothing until assigned, so any member that dereferences it has to run
    ''' after that assignment.
    ''' </summary>
    Private _fa367 As GARDALOR.FA367.DocServer.Document
    ''' <summary>
    ''' These private flags start as False by language default. Any state they track stays off until
    ''' code in this class sets it explicitly.
    ''' </summary>
    Private _Word As Boolean
    ''' <summary>
    ''' Because these fields are Private, code outside dxPrintPrepare cannot set them, unlike the
    ''' Public DEMO field. Each instance of the form holds its own copy, so opening a second form
    ''' does not share their values.
    ''' </summary>
    Private _Zahlungsplan As Boolean
    Private _loading As Boolean
    Private _beginShowCheck As Boolean

End Class
