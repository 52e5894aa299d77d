<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxKonfig
    Inherits DevExpress.XtraBars.FluentDesignSystem.FluentDesignForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxKonfig))
        Me.FluentDesignFormContainer1 = New DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormContainer()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.NavigationFrame1 = New DevExpress.XtraBars.Navigation.NavigationFrame()
        Me.pgAllgemeinAnwaltsdaten = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.chkRaBankdaten = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtRaBank = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtRaBIC = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtRaIBAN = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtRaEmail = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtRaPlzOrt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtRaStrasse = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtRaZusatz = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtRaName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pgAllgemeinVerzinsung = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgAllgemeinVerzeichnisse = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgAllgemeinZuletztBenutzt = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgAllgemeinBasiszinsen = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgAllgemeinDatensicherheit = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgLizenzInfo = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgLizenzLizenzBestellen = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgLizenzSusBestellen = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgLizenzLizenznummerEintragen = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgForderungsaufstellungInfo = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgForderungsaufstellungVerzinsung = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgForderungsaufstellungAktenverzeichnis = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgForderungsaufstellungGlaeubiger = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgForderungsaufstellungSchuldner = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgForderungsmanagerInfo = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgForderungsmanagerVorlagen = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgDruckenStandardeinstellungen = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.pgDruckenGrafikOptionen = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.NavigationPage20 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.NavigationPage21 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.NavigationPage22 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.AccordionControl1 = New DevExpress.XtraBars.Navigation.AccordionControl()
        Me.acAllgemein = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acAllgemeinAnwaltsdaten = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acAllgemeinVerzeichnisse = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acAllgemeinZuletztBenutzt = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acAllgemeinVerzinsung = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acAllgemeinBasiszinsen = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acAllgemeinDatensicherheit = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acLizenz = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AcLizenzInfo = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acLizenzLizenzBestellen = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acLizenzSusBestellen = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acLizenzLizenznummerEintragen = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acForderungsaufstellung = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acForderungsaufstellungInfo = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acForderungsaufstellungVerzinsung = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acForderungsaufstellungAktenverzeichnis = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acForderungsaufstellungGlaeubiger = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acForderungsaufstellungSchuldner = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acForderungsmanager = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acForderungsmanagerInfo = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acForderungsmanagerVorlagen = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement4 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acDruckenStandardeinstellungen = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.acDruckenGrafikoptionen = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.FluentDesignFormControl1 = New DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl()
        Me.SkinDropDownButtonItem1 = New DevExpress.XtraBars.SkinDropDownButtonItem()
        Me.AccordionControlElement10 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement11 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement12 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement13 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.FluentDesignFormContainer1.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.NavigationFrame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavigationFrame1.SuspendLayout()
        Me.pgAllgemeinAnwaltsdaten.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.AccordionControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FluentDesignFormControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FluentDesignFormContainer1
        '
        Me.FluentDesignFormContainer1.Controls.Add(Me.SplitContainerControl1)
        Me.FluentDesignFormContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FluentDesignFormContainer1.Location = New System.Drawing.Point(250, 31)
        Me.FluentDesignFormContainer1.Margin = New System.Windows.Forms.Padding(2)
        Me.FluentDesignFormContainer1.Name = "FluentDesignFormContainer1"
        Me.FluentDesignFormContainer1.Size = New System.Drawing.Size(774, 722)
        Me.FluentDesignFormContainer1.TabIndex = 0
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.SplitContainerControl1.Appearance.Options.UseBackColor = True
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.IsSplitterFixed = True
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.SplitContainerControl1.Panel1.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.SplitContainerControl1.Panel1.Appearance.Options.UseBackColor = True
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.NavigationFrame1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SimpleButton3)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SimpleButton2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(774, 722)
        Me.SplitContainerControl1.SplitterPosition = 41
        Me.SplitContainerControl1.TabIndex = 2
        '
        'NavigationFrame1
        '
        Me.NavigationFrame1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.NavigationFrame1.Appearance.Options.UseBackColor = True
        Me.NavigationFrame1.Controls.Add(Me.pgAllgemeinAnwaltsdaten)
        Me.NavigationFrame1.Controls.Add(Me.pgAllgemeinVerzinsung)
        Me.NavigationFrame1.Controls.Add(Me.pgAllgemeinVerzeichnisse)
        Me.NavigationFrame1.Controls.Add(Me.pgAllgemeinZuletztBenutzt)
        Me.NavigationFrame1.Controls.Add(Me.pgAllgemeinBasiszinsen)
        Me.NavigationFrame1.Controls.Add(Me.pgAllgemeinDatensicherheit)
        Me.NavigationFrame1.Controls.Add(Me.pgLizenzInfo)
        Me.NavigationFrame1.Controls.Add(Me.pgLizenzLizenzBestellen)
        Me.NavigationFrame1.Controls.Add(Me.pgLizenzSusBestellen)
        Me.NavigationFrame1.Controls.Add(Me.pgLizenzLizenznummerEintragen)
        Me.NavigationFrame1.Controls.Add(Me.pgForderungsaufstellungInfo)
        Me.NavigationFrame1.Controls.Add(Me.pgForderungsaufstellungVerzinsung)
        Me.NavigationFrame1.Controls.Add(Me.pgForderungsaufstellungAktenverzeichnis)
        Me.NavigationFrame1.Controls.Add(Me.pgForderungsaufstellungGlaeubiger)
        Me.NavigationFrame1.Controls.Add(Me.pgForderungsaufstellungSchuldner)
        Me.NavigationFrame1.Controls.Add(Me.pgForderungsmanagerInfo)
        Me.NavigationFrame1.Controls.Add(Me.pgForderungsmanagerVorlagen)
        Me.NavigationFrame1.Controls.Add(Me.pgDruckenStandardeinstellungen)
        Me.NavigationFrame1.Controls.Add(Me.pgDruckenGrafikOptionen)
        Me.NavigationFrame1.Controls.Add(Me.NavigationPage20)
        Me.NavigationFrame1.Controls.Add(Me.NavigationPage21)
        Me.NavigationFrame1.Controls.Add(Me.NavigationPage22)
        Me.NavigationFrame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NavigationFrame1.Location = New System.Drawing.Point(0, 0)
        Me.NavigationFrame1.Name = "NavigationFrame1"
        Me.NavigationFrame1.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.pgAllgemeinAnwaltsdaten, Me.pgAllgemeinVerzeichnisse, Me.pgAllgemeinZuletztBenutzt, Me.pgAllgemeinVerzinsung, Me.pgAllgemeinBasiszinsen, Me.pgAllgemeinDatensicherheit, Me.pgLizenzInfo, Me.pgLizenzLizenzBestellen, Me.pgLizenzSusBestellen, Me.pgLizenzLizenznummerEintragen, Me.pgForderungsaufstellungInfo, Me.pgForderungsaufstellungVerzinsung, Me.pgForderungsaufstellungAktenverzeichnis, Me.pgForderungsaufstellungGlaeubiger, Me.pgForderungsaufstellungSchuldner, Me.pgForderungsmanagerInfo, Me.pgForderungsmanagerVorlagen, Me.pgDruckenStandardeinstellungen, Me.pgDruckenGrafikOptionen, Me.NavigationPage20, Me.NavigationPage21, Me.NavigationPage22})
        Me.NavigationFrame1.SelectedPage = Me.pgAllgemeinVerzinsung
        Me.NavigationFrame1.Size = New System.Drawing.Size(774, 671)
        Me.NavigationFrame1.TabIndex = 1
        Me.NavigationFrame1.Text = "NavigationFrame1"
        Me.NavigationFrame1.TransitionAnimationProperties.FrameInterval = 100
        Me.NavigationFrame1.TransitionType = DevExpress.Utils.Animation.Transitions.Fade
        '
        'pgAllgemeinAnwaltsdaten
        '
        Me.pgAllgemeinAnwaltsdaten.Caption = "pgAllgemeinAnwaltsdaten"
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.chkRaBankdaten)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label25)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label13)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label24)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label12)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.GroupBox4)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.GroupBox5)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.GroupBox1)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label22)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.txtRaBank)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label10)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label21)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.txtRaBIC)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label9)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label20)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.txtRaIBAN)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label8)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label19)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.txtRaEmail)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label7)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label17)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.txtRaPlzOrt)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label5)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label16)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.txtRaStrasse)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label4)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label15)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.txtRaZusatz)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label3)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label14)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.txtRaName)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label2)
        Me.pgAllgemeinAnwaltsdaten.Controls.Add(Me.Label1)
        Me.pgAllgemeinAnwaltsdaten.Name = "pgAllgemeinAnwaltsdaten"
        Me.pgAllgemeinAnwaltsdaten.Size = New System.Drawing.Size(774, 671)
        '
        'chkRaBankdaten
        '
        Me.chkRaBankdaten.AutoSize = True
        Me.chkRaBankdaten.Location = New System.Drawing.Point(152, 253)
        Me.chkRaBankdaten.Name = "chkRaBankdaten"
        Me.chkRaBankdaten.Size = New System.Drawing.Size(298, 17)
        Me.chkRaBankdaten.TabIndex = 62
        Me.chkRaBankdaten.Text = "Anwalts-Bankdaten in Forderungsaufstellungen einfügen"
        Me.chkRaBankdaten.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(34, 76)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(97, 13)
        Me.Label25.TabIndex = 61
        Me.Label25.Text = "Kanzlei-Adresse"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(34, 76)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 13)
        Me.Label13.TabIndex = 60
        Me.Label13.Text = "Kanzlei-Adresse"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(34, 255)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 13)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "Bankdaten"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(34, 255)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 13)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "Bankdaten"
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(33, 60)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(408, 3)
        Me.GroupBox4.TabIndex = 57
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox10)
        Me.GroupBox5.Controls.Add(Me.Label49)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.Label48)
        Me.GroupBox5.Controls.Add(Me.GroupBox9)
        Me.GroupBox5.Controls.Add(Me.Label47)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Location = New System.Drawing.Point(37, 239)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox5.TabIndex = 56
        Me.GroupBox5.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox10.TabIndex = 22
        Me.GroupBox10.TabStop = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(-3, -163)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(97, 13)
        Me.Label49.TabIndex = 28
        Me.Label49.Text = "Kanzlei-Adresse"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(-4, 93)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(30, 13)
        Me.Label38.TabIndex = 15
        Me.Label38.Text = "Ban&k"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(-3, -136)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(89, 13)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "&Name der Kanzlei"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GroupBox11)
        Me.GroupBox9.Location = New System.Drawing.Point(2, 122)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox9.TabIndex = 23
        Me.GroupBox9.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox11.TabIndex = 23
        Me.GroupBox11.TabStop = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(-3, -110)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(39, 13)
        Me.Label47.TabIndex = 3
        Me.Label47.Text = "&Zusatz"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(-4, 67)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(24, 13)
        Me.Label39.TabIndex = 13
        Me.Label39.Text = "&BIC"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(-3, 16)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(68, 13)
        Me.Label46.TabIndex = 27
        Me.Label46.Text = "Bankdaten"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(-4, 41)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(31, 13)
        Me.Label40.TabIndex = 11
        Me.Label40.Text = "&IBAN"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(-3, -84)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(95, 13)
        Me.Label45.TabIndex = 5
        Me.Label45.Text = "&Strasse + Hausnr."
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(-3, -27)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(35, 13)
        Me.Label41.TabIndex = 9
        Me.Label41.Text = "&E-Mail"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(-3, -58)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(54, 13)
        Me.Label44.TabIndex = 7
        Me.Label44.Text = "&PLZ + Ort"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(-4, 157)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(407, 46)
        Me.Label42.TabIndex = 17
        Me.Label42.Text = "Legen Sie hier das Standard &Verzeichnis zum Öffnen und Speichern der Forderungsa" & _
    "ufstellungen fest. Sie können jederzeit ein anderes Verzeichnis auswählen."
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(-4, 138)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(127, 13)
        Me.Label43.TabIndex = 26
        Me.Label43.Text = "Standard-Verzeichnis"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Location = New System.Drawing.Point(37, 239)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox1.TabIndex = 55
        Me.GroupBox1.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox7.TabIndex = 22
        Me.GroupBox7.TabStop = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(-3, -163)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(97, 13)
        Me.Label37.TabIndex = 28
        Me.Label37.Text = "Kanzlei-Adresse"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(-3, -136)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(89, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "&Name der Kanzlei"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(-3, -110)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(39, 13)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "&Zusatz"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(-3, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(68, 13)
        Me.Label36.TabIndex = 27
        Me.Label36.Text = "Bankdaten"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(-3, -84)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 13)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "&Strasse + Hausnr."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(-3, -58)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(54, 13)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "&PLZ + Ort"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(-4, 138)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(127, 13)
        Me.Label35.TabIndex = 26
        Me.Label35.Text = "Standard-Verzeichnis"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(-4, 157)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(407, 46)
        Me.Label30.TabIndex = 17
        Me.Label30.Text = "Legen Sie hier das Standard &Verzeichnis zum Öffnen und Speichern der Forderungsa" & _
    "ufstellungen fest. Sie können jederzeit ein anderes Verzeichnis auswählen."
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(-3, -27)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(35, 13)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "&E-Mail"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(-4, 41)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(31, 13)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "&IBAN"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(-4, 67)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(24, 13)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "&BIC"
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(2, 122)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox8.TabIndex = 23
        Me.GroupBox8.TabStop = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(-4, 93)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(30, 13)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "Ban&k"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(34, 332)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(30, 13)
        Me.Label22.TabIndex = 53
        Me.Label22.Text = "Ban&k"
        '
        'txtRaBank
        '
        Me.txtRaBank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaBank.Location = New System.Drawing.Point(151, 328)
        Me.txtRaBank.MaxLength = 255
        Me.txtRaBank.Name = "txtRaBank"
        Me.txtRaBank.Size = New System.Drawing.Size(276, 21)
        Me.txtRaBank.TabIndex = 54
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(34, 332)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 13)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Ban&k"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(34, 306)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 13)
        Me.Label21.TabIndex = 50
        Me.Label21.Text = "&BIC"
        '
        'txtRaBIC
        '
        Me.txtRaBIC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaBIC.Location = New System.Drawing.Point(151, 302)
        Me.txtRaBIC.MaxLength = 11
        Me.txtRaBIC.Name = "txtRaBIC"
        Me.txtRaBIC.Size = New System.Drawing.Size(276, 21)
        Me.txtRaBIC.TabIndex = 51
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(34, 306)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "&BIC"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(34, 280)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 13)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "&IBAN"
        '
        'txtRaIBAN
        '
        Me.txtRaIBAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaIBAN.Location = New System.Drawing.Point(151, 276)
        Me.txtRaIBAN.MaxLength = 27
        Me.txtRaIBAN.Name = "txtRaIBAN"
        Me.txtRaIBAN.Size = New System.Drawing.Size(276, 21)
        Me.txtRaIBAN.TabIndex = 48
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(34, 280)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "&IBAN"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(34, 212)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 13)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "&E-Mail"
        '
        'txtRaEmail
        '
        Me.txtRaEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaEmail.Location = New System.Drawing.Point(152, 208)
        Me.txtRaEmail.Name = "txtRaEmail"
        Me.txtRaEmail.Size = New System.Drawing.Size(276, 21)
        Me.txtRaEmail.TabIndex = 45
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(34, 212)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "&E-Mail"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(34, 181)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 13)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "&PLZ + Ort"
        '
        'txtRaPlzOrt
        '
        Me.txtRaPlzOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaPlzOrt.Location = New System.Drawing.Point(152, 181)
        Me.txtRaPlzOrt.Name = "txtRaPlzOrt"
        Me.txtRaPlzOrt.Size = New System.Drawing.Size(276, 21)
        Me.txtRaPlzOrt.TabIndex = 42
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(34, 181)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "&PLZ + Ort"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(34, 155)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 13)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "&Strasse + Hausnr."
        '
        'txtRaStrasse
        '
        Me.txtRaStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaStrasse.Location = New System.Drawing.Point(152, 155)
        Me.txtRaStrasse.Name = "txtRaStrasse"
        Me.txtRaStrasse.Size = New System.Drawing.Size(276, 21)
        Me.txtRaStrasse.TabIndex = 39
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(34, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "&Strasse + Hausnr."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(34, 129)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 13)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "&Zusatz"
        '
        'txtRaZusatz
        '
        Me.txtRaZusatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaZusatz.Location = New System.Drawing.Point(152, 129)
        Me.txtRaZusatz.Name = "txtRaZusatz"
        Me.txtRaZusatz.Size = New System.Drawing.Size(276, 21)
        Me.txtRaZusatz.TabIndex = 36
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(34, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "&Zusatz"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(34, 103)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 13)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "&Name der Kanzlei"
        '
        'txtRaName
        '
        Me.txtRaName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaName.Location = New System.Drawing.Point(152, 103)
        Me.txtRaName.Name = "txtRaName"
        Me.txtRaName.Size = New System.Drawing.Size(276, 21)
        Me.txtRaName.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(34, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "&Name der Kanzlei"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(30, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(410, 33)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Stellen Sie hier Ihre Kanzlei-Angaben für den Ausdruck der Forderungsaufstellung u" & _
    "nd für die Daten des Standard-Gläubigers (Button 'Wir sind Gläubiger') ein!"
        '
        'pgAllgemeinVerzinsung
        '
        Me.pgAllgemeinVerzinsung.Caption = "pgAllgemeinVerzinsung"
        Me.pgAllgemeinVerzinsung.Name = "pgAllgemeinVerzinsung"
        Me.pgAllgemeinVerzinsung.Size = New System.Drawing.Size(774, 671)
        '
        'pgAllgemeinVerzeichnisse
        '
        Me.pgAllgemeinVerzeichnisse.Caption = "pgAllgemeinVerzeichnisse"
        Me.pgAllgemeinVerzeichnisse.Name = "pgAllgemeinVerzeichnisse"
        Me.pgAllgemeinVerzeichnisse.Size = New System.Drawing.Size(774, 671)
        '
        'pgAllgemeinZuletztBenutzt
        '
        Me.pgAllgemeinZuletztBenutzt.Caption = "pgAllgemeinZuletztBenutzt"
        Me.pgAllgemeinZuletztBenutzt.Name = "pgAllgemeinZuletztBenutzt"
        Me.pgAllgemeinZuletztBenutzt.Size = New System.Drawing.Size(774, 671)
        '
        'pgAllgemeinBasiszinsen
        '
        Me.pgAllgemeinBasiszinsen.Caption = "pgAllgemeinBasiszinsen"
        Me.pgAllgemeinBasiszinsen.Name = "pgAllgemeinBasiszinsen"
        Me.pgAllgemeinBasiszinsen.Size = New System.Drawing.Size(774, 671)
        '
        'pgAllgemeinDatensicherheit
        '
        Me.pgAllgemeinDatensicherheit.Caption = "pgAllgemeinDatensicherheit"
        Me.pgAllgemeinDatensicherheit.Name = "pgAllgemeinDatensicherheit"
        Me.pgAllgemeinDatensicherheit.Size = New System.Drawing.Size(774, 671)
        '
        'pgLizenzInfo
        '
        Me.pgLizenzInfo.Caption = "pgLizenzInfo"
        Me.pgLizenzInfo.Name = "pgLizenzInfo"
        Me.pgLizenzInfo.Size = New System.Drawing.Size(774, 671)
        '
        'pgLizenzLizenzBestellen
        '
        Me.pgLizenzLizenzBestellen.Caption = "pgLizenzLizenzBestellen"
        Me.pgLizenzLizenzBestellen.Name = "pgLizenzLizenzBestellen"
        Me.pgLizenzLizenzBestellen.Size = New System.Drawing.Size(774, 671)
        '
        'pgLizenzSusBestellen
        '
        Me.pgLizenzSusBestellen.Caption = "pgLizenzSusBestellen"
        Me.pgLizenzSusBestellen.Name = "pgLizenzSusBestellen"
        Me.pgLizenzSusBestellen.Size = New System.Drawing.Size(774, 671)
        '
        'pgLizenzLizenznummerEintragen
        '
        Me.pgLizenzLizenznummerEintragen.Caption = "pgLizenzLizenznummerEintragen"
        Me.pgLizenzLizenznummerEintragen.Name = "pgLizenzLizenznummerEintragen"
        Me.pgLizenzLizenznummerEintragen.Size = New System.Drawing.Size(774, 671)
        '
        'pgForderungsaufstellungInfo
        '
        Me.pgForderungsaufstellungInfo.Caption = "pgForderungsaufstellungInfo"
        Me.pgForderungsaufstellungInfo.Name = "pgForderungsaufstellungInfo"
        Me.pgForderungsaufstellungInfo.Size = New System.Drawing.Size(774, 671)
        '
        'pgForderungsaufstellungVerzinsung
        '
        Me.pgForderungsaufstellungVerzinsung.Caption = "pgForderungsaufstellungVerzinsung"
        Me.pgForderungsaufstellungVerzinsung.Name = "pgForderungsaufstellungVerzinsung"
        Me.pgForderungsaufstellungVerzinsung.Size = New System.Drawing.Size(774, 671)
        '
        'pgForderungsaufstellungAktenverzeichnis
        '
        Me.pgForderungsaufstellungAktenverzeichnis.Caption = "pgForderungsaufstellungAktenverzeichnis"
        Me.pgForderungsaufstellungAktenverzeichnis.Name = "pgForderungsaufstellungAktenverzeichnis"
        Me.pgForderungsaufstellungAktenverzeichnis.Size = New System.Drawing.Size(774, 671)
        '
        'pgForderungsaufstellungGlaeubiger
        '
        Me.pgForderungsaufstellungGlaeubiger.Caption = "pgForderungsaufstellungGlaeubiger"
        Me.pgForderungsaufstellungGlaeubiger.Name = "pgForderungsaufstellungGlaeubiger"
        Me.pgForderungsaufstellungGlaeubiger.Size = New System.Drawing.Size(774, 671)
        '
        'pgForderungsaufstellungSchuldner
        '
        Me.pgForderungsaufstellungSchuldner.Caption = "pgForderungsaufstellungSchuldner"
        Me.pgForderungsaufstellungSchuldner.Name = "pgForderungsaufstellungSchuldner"
        Me.pgForderungsaufstellungSchuldner.Size = New System.Drawing.Size(774, 671)
        '
        'pgForderungsmanagerInfo
        '
        Me.pgForderungsmanagerInfo.Caption = "pgForderungsmanagerInfo"
        Me.pgForderungsmanagerInfo.Name = "pgForderungsmanagerInfo"
        Me.pgForderungsmanagerInfo.Size = New System.Drawing.Size(774, 671)
        '
        'pgForderungsmanagerVorlagen
        '
        Me.pgForderungsmanagerVorlagen.Caption = "pgForderungsmanagerVorlagen"
        Me.pgForderungsmanagerVorlagen.Name = "pgForderungsmanagerVorlagen"
        Me.pgForderungsmanagerVorlagen.Size = New System.Drawing.Size(774, 671)
        '
        'pgDruckenStandardeinstellungen
        '
        Me.pgDruckenStandardeinstellungen.Caption = "pgDruckenStandardeinstellungen"
        Me.pgDruckenStandardeinstellungen.Name = "pgDruckenStandardeinstellungen"
        Me.pgDruckenStandardeinstellungen.Size = New System.Drawing.Size(774, 671)
        '
        'pgDruckenGrafikOptionen
        '
        Me.pgDruckenGrafikOptionen.Caption = "Grafik-Optionen"
        Me.pgDruckenGrafikOptionen.Name = "pgDruckenGrafikOptionen"
        Me.pgDruckenGrafikOptionen.Size = New System.Drawing.Size(774, 671)
        '
        'NavigationPage20
        '
        Me.NavigationPage20.Caption = "NavigationPage20"
        Me.NavigationPage20.Name = "NavigationPage20"
        Me.NavigationPage20.Size = New System.Drawing.Size(774, 671)
        '
        'NavigationPage21
        '
        Me.NavigationPage21.Caption = "NavigationPage21"
        Me.NavigationPage21.Name = "NavigationPage21"
        Me.NavigationPage21.Size = New System.Drawing.Size(774, 671)
        '
        'NavigationPage22
        '
        Me.NavigationPage22.Caption = "NavigationPage22"
        Me.NavigationPage22.Name = "NavigationPage22"
        Me.NavigationPage22.Size = New System.Drawing.Size(774, 671)
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Location = New System.Drawing.Point(641, 1)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(121, 28)
        Me.SimpleButton3.TabIndex = 2
        Me.SimpleButton3.Text = "SimpleButton3"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Location = New System.Drawing.Point(514, 1)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(121, 28)
        Me.SimpleButton2.TabIndex = 1
        Me.SimpleButton2.Text = "SimpleButton2"
        '
        'AccordionControl1
        '
        Me.AccordionControl1.Appearance.AccordionControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.AccordionControl1.Appearance.AccordionControl.Options.UseBackColor = True
        Me.AccordionControl1.Appearance.Group.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.AccordionControl1.Appearance.Group.Normal.Options.UseBackColor = True
        Me.AccordionControl1.Appearance.Hint.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.AccordionControl1.Appearance.Hint.Options.UseBackColor = True
        Me.AccordionControl1.Appearance.Item.Normal.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.AccordionControl1.Appearance.Item.Normal.Options.UseBackColor = True
        Me.AccordionControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.AccordionControl1.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.acAllgemein, Me.acLizenz, Me.acForderungsaufstellung, Me.acForderungsmanager, Me.AccordionControlElement4})
        Me.AccordionControl1.Location = New System.Drawing.Point(0, 31)
        Me.AccordionControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.AccordionControl1.Name = "AccordionControl1"
        Me.AccordionControl1.OptionsMinimizing.AllowMinimizeMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.AccordionControl1.ScrollBarMode = DevExpress.XtraBars.Navigation.ScrollBarMode.Fluent
        Me.AccordionControl1.ShowFilterControl = DevExpress.XtraBars.Navigation.ShowFilterControl.Never
        Me.AccordionControl1.Size = New System.Drawing.Size(250, 722)
        Me.AccordionControl1.TabIndex = 1
        Me.AccordionControl1.ViewType = DevExpress.XtraBars.Navigation.AccordionControlViewType.HamburgerMenu
        '
        'acAllgemein
        '
        Me.acAllgemein.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acAllgemein.Appearance.Normal.Options.UseForeColor = True
        Me.acAllgemein.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.acAllgemeinAnwaltsdaten, Me.acAllgemeinVerzeichnisse, Me.acAllgemeinZuletztBenutzt, Me.acAllgemeinVerzinsung, Me.acAllgemeinBasiszinsen, Me.acAllgemeinDatensicherheit})
        Me.acAllgemein.Expanded = True
        Me.acAllgemein.Name = "acAllgemein"
        Me.acAllgemein.Text = "Allgemein"
        '
        'acAllgemeinAnwaltsdaten
        '
        Me.acAllgemeinAnwaltsdaten.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acAllgemeinAnwaltsdaten.Appearance.Normal.Options.UseForeColor = True
        Me.acAllgemeinAnwaltsdaten.Expanded = True
        Me.acAllgemeinAnwaltsdaten.Name = "acAllgemeinAnwaltsdaten"
        Me.acAllgemeinAnwaltsdaten.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acAllgemeinAnwaltsdaten.Text = "Anwaltsdaten"
        '
        'acAllgemeinVerzeichnisse
        '
        Me.acAllgemeinVerzeichnisse.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acAllgemeinVerzeichnisse.Appearance.Normal.Options.UseForeColor = True
        Me.acAllgemeinVerzeichnisse.Name = "acAllgemeinVerzeichnisse"
        Me.acAllgemeinVerzeichnisse.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acAllgemeinVerzeichnisse.Text = "Verzeichnisse"
        '
        'acAllgemeinZuletztBenutzt
        '
        Me.acAllgemeinZuletztBenutzt.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acAllgemeinZuletztBenutzt.Appearance.Normal.Options.UseForeColor = True
        Me.acAllgemeinZuletztBenutzt.Name = "acAllgemeinZuletztBenutzt"
        Me.acAllgemeinZuletztBenutzt.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acAllgemeinZuletztBenutzt.Text = "Zuletzt benutzt"
        '
        'acAllgemeinVerzinsung
        '
        Me.acAllgemeinVerzinsung.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acAllgemeinVerzinsung.Appearance.Normal.Options.UseForeColor = True
        Me.acAllgemeinVerzinsung.Name = "acAllgemeinVerzinsung"
        Me.acAllgemeinVerzinsung.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acAllgemeinVerzinsung.Text = "Verzinsung"
        '
        'acAllgemeinBasiszinsen
        '
        Me.acAllgemeinBasiszinsen.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acAllgemeinBasiszinsen.Appearance.Normal.Options.UseForeColor = True
        Me.acAllgemeinBasiszinsen.Name = "acAllgemeinBasiszinsen"
        Me.acAllgemeinBasiszinsen.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acAllgemeinBasiszinsen.Text = "Basiszinsen"
        '
        'acAllgemeinDatensicherheit
        '
        Me.acAllgemeinDatensicherheit.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acAllgemeinDatensicherheit.Appearance.Normal.Options.UseForeColor = True
        Me.acAllgemeinDatensicherheit.Name = "acAllgemeinDatensicherheit"
        Me.acAllgemeinDatensicherheit.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acAllgemeinDatensicherheit.Text = "Datensicherheit"
        '
        'acLizenz
        '
        Me.acLizenz.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acLizenz.Appearance.Normal.Options.UseForeColor = True
        Me.acLizenz.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AcLizenzInfo, Me.acLizenzLizenzBestellen, Me.acLizenzSusBestellen, Me.acLizenzLizenznummerEintragen})
        Me.acLizenz.Expanded = True
        Me.acLizenz.Name = "acLizenz"
        Me.acLizenz.Text = "Lizenz, Support & Upgrades"
        '
        'AcLizenzInfo
        '
        Me.AcLizenzInfo.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.AcLizenzInfo.Appearance.Normal.Options.UseForeColor = True
        Me.AcLizenzInfo.Name = "AcLizenzInfo"
        Me.AcLizenzInfo.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AcLizenzInfo.Text = "Info"
        '
        'acLizenzLizenzBestellen
        '
        Me.acLizenzLizenzBestellen.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acLizenzLizenzBestellen.Appearance.Normal.Options.UseForeColor = True
        Me.acLizenzLizenzBestellen.Name = "acLizenzLizenzBestellen"
        Me.acLizenzLizenzBestellen.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acLizenzLizenzBestellen.Text = "Lizenz bestellen"
        '
        'acLizenzSusBestellen
        '
        Me.acLizenzSusBestellen.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acLizenzSusBestellen.Appearance.Normal.Options.UseForeColor = True
        Me.acLizenzSusBestellen.Name = "acLizenzSusBestellen"
        Me.acLizenzSusBestellen.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acLizenzSusBestellen.Text = "Support- und Update-Service bestellen"
        '
        'acLizenzLizenznummerEintragen
        '
        Me.acLizenzLizenznummerEintragen.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acLizenzLizenznummerEintragen.Appearance.Normal.Options.UseForeColor = True
        Me.acLizenzLizenznummerEintragen.Name = "acLizenzLizenznummerEintragen"
        Me.acLizenzLizenznummerEintragen.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acLizenzLizenznummerEintragen.Text = "Lizenznummer eintragen, Lizenzaktivierung"
        '
        'acForderungsaufstellung
        '
        Me.acForderungsaufstellung.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acForderungsaufstellung.Appearance.Normal.Options.UseForeColor = True
        Me.acForderungsaufstellung.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.acForderungsaufstellungInfo, Me.acForderungsaufstellungVerzinsung, Me.acForderungsaufstellungAktenverzeichnis, Me.acForderungsaufstellungGlaeubiger, Me.acForderungsaufstellungSchuldner})
        Me.acForderungsaufstellung.Expanded = True
        Me.acForderungsaufstellung.Name = "acForderungsaufstellung"
        Me.acForderungsaufstellung.Text = "Forderungsaufstellung"
        '
        'acForderungsaufstellungInfo
        '
        Me.acForderungsaufstellungInfo.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acForderungsaufstellungInfo.Appearance.Normal.Options.UseForeColor = True
        Me.acForderungsaufstellungInfo.Name = "acForderungsaufstellungInfo"
        Me.acForderungsaufstellungInfo.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acForderungsaufstellungInfo.Text = "Info"
        '
        'acForderungsaufstellungVerzinsung
        '
        Me.acForderungsaufstellungVerzinsung.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acForderungsaufstellungVerzinsung.Appearance.Normal.Options.UseForeColor = True
        Me.acForderungsaufstellungVerzinsung.Name = "acForderungsaufstellungVerzinsung"
        Me.acForderungsaufstellungVerzinsung.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acForderungsaufstellungVerzinsung.Text = "Verzinsung"
        '
        'acForderungsaufstellungAktenverzeichnis
        '
        Me.acForderungsaufstellungAktenverzeichnis.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acForderungsaufstellungAktenverzeichnis.Appearance.Normal.Options.UseForeColor = True
        Me.acForderungsaufstellungAktenverzeichnis.Name = "acForderungsaufstellungAktenverzeichnis"
        Me.acForderungsaufstellungAktenverzeichnis.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acForderungsaufstellungAktenverzeichnis.Text = "Aktenverzeichnis"
        '
        'acForderungsaufstellungGlaeubiger
        '
        Me.acForderungsaufstellungGlaeubiger.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acForderungsaufstellungGlaeubiger.Appearance.Normal.Options.UseForeColor = True
        Me.acForderungsaufstellungGlaeubiger.Name = "acForderungsaufstellungGlaeubiger"
        Me.acForderungsaufstellungGlaeubiger.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acForderungsaufstellungGlaeubiger.Text = "Gläubiger"
        '
        'acForderungsaufstellungSchuldner
        '
        Me.acForderungsaufstellungSchuldner.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acForderungsaufstellungSchuldner.Appearance.Normal.Options.UseForeColor = True
        Me.acForderungsaufstellungSchuldner.Name = "acForderungsaufstellungSchuldner"
        Me.acForderungsaufstellungSchuldner.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acForderungsaufstellungSchuldner.Text = "Schuldner"
        '
        'acForderungsmanager
        '
        Me.acForderungsmanager.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acForderungsmanager.Appearance.Normal.Options.UseForeColor = True
        Me.acForderungsmanager.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.acForderungsmanagerInfo, Me.acForderungsmanagerVorlagen})
        Me.acForderungsmanager.Expanded = True
        Me.acForderungsmanager.Name = "acForderungsmanager"
        Me.acForderungsmanager.Text = "Forderungsmanager"
        '
        'acForderungsmanagerInfo
        '
        Me.acForderungsmanagerInfo.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acForderungsmanagerInfo.Appearance.Normal.Options.UseForeColor = True
        Me.acForderungsmanagerInfo.Name = "acForderungsmanagerInfo"
        Me.acForderungsmanagerInfo.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acForderungsmanagerInfo.Text = "Info"
        '
        'acForderungsmanagerVorlagen
        '
        Me.acForderungsmanagerVorlagen.Appearance.Normal.ForeColor = System.Drawing.Color.White
        Me.acForderungsmanagerVorlagen.Appearance.Normal.Options.UseForeColor = True
        Me.acForderungsmanagerVorlagen.Name = "acForderungsmanagerVorlagen"
        Me.acForderungsmanagerVorlagen.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acForderungsmanagerVorlagen.Text = "Vorlagen"
        '
        'AccordionControlElement4
        '
        Me.AccordionControlElement4.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.acDruckenStandardeinstellungen, Me.acDruckenGrafikoptionen})
        Me.AccordionControlElement4.Expanded = True
        Me.AccordionControlElement4.Name = "AccordionControlElement4"
        Me.AccordionControlElement4.Text = "Ausgabe, Drucken. Export"
        '
        'acDruckenStandardeinstellungen
        '
        Me.acDruckenStandardeinstellungen.Name = "acDruckenStandardeinstellungen"
        Me.acDruckenStandardeinstellungen.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acDruckenStandardeinstellungen.Text = "Standardeinstellungen"
        '
        'acDruckenGrafikoptionen
        '
        Me.acDruckenGrafikoptionen.Name = "acDruckenGrafikoptionen"
        Me.acDruckenGrafikoptionen.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.acDruckenGrafikoptionen.Text = "Grafik- und Schriftart-Optionen"
        '
        'FluentDesignFormControl1
        '
        Me.FluentDesignFormControl1.FluentDesignForm = Me
        Me.FluentDesignFormControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.SkinDropDownButtonItem1})
        Me.FluentDesignFormControl1.Location = New System.Drawing.Point(0, 0)
        Me.FluentDesignFormControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.FluentDesignFormControl1.Name = "FluentDesignFormControl1"
        Me.FluentDesignFormControl1.Size = New System.Drawing.Size(1024, 31)
        Me.FluentDesignFormControl1.TabIndex = 2
        Me.FluentDesignFormControl1.TabStop = False
        Me.FluentDesignFormControl1.TitleItemLinks.Add(Me.SkinDropDownButtonItem1)
        '
        'SkinDropDownButtonItem1
        '
        Me.SkinDropDownButtonItem1.Id = 0
        Me.SkinDropDownButtonItem1.Name = "SkinDropDownButtonItem1"
        '
        'AccordionControlElement10
        '
        Me.AccordionControlElement10.Name = "AccordionControlElement10"
        Me.AccordionControlElement10.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement10.Text = "Mandantenverzeichnis"
        '
        'AccordionControlElement11
        '
        Me.AccordionControlElement11.Name = "AccordionControlElement11"
        Me.AccordionControlElement11.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement11.Text = "Verzinsung"
        '
        'AccordionControlElement12
        '
        Me.AccordionControlElement12.Name = "AccordionControlElement12"
        Me.AccordionControlElement12.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement12.Text = "Verknüpfte Dokumente"
        '
        'AccordionControlElement13
        '
        Me.AccordionControlElement13.Name = "AccordionControlElement13"
        Me.AccordionControlElement13.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement13.Text = "Akten-Verzeichnis"
        '
        'dxKonfig
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 753)
        Me.ControlContainer = Me.FluentDesignFormContainer1
        Me.Controls.Add(Me.FluentDesignFormContainer1)
        Me.Controls.Add(Me.AccordionControl1)
        Me.Controls.Add(Me.FluentDesignFormControl1)
        Me.FluentDesignFormControl = Me.FluentDesignFormControl1
        Me.IconOptions.Icon = CType(resources.GetObject("dxKonfig.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "dxKonfig"
        Me.NavigationControl = Me.AccordionControl1
        Me.Text = "Forderungsaufstellung 367 - Optionen"
        Me.FluentDesignFormContainer1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.NavigationFrame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigationFrame1.ResumeLayout(False)
        Me.pgAllgemeinAnwaltsdaten.ResumeLayout(False)
        Me.pgAllgemeinAnwaltsdaten.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.AccordionControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FluentDesignFormControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FluentDesignFormContainer1 As DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormContainer
    Friend WithEvents AccordionControl1 As DevExpress.XtraBars.Navigation.AccordionControl
    Friend WithEvents acAllgemein As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents FluentDesignFormControl1 As DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl
    Friend WithEvents acForderungsaufstellung As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acForderungsmanager As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement4 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acAllgemeinAnwaltsdaten As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acAllgemeinVerzeichnisse As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acAllgemeinBasiszinsen As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acAllgemeinVerzinsung As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acAllgemeinZuletztBenutzt As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acDruckenStandardeinstellungen As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement10 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement11 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement12 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement13 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acAllgemeinDatensicherheit As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acLizenzLizenznummerEintragen As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acDruckenGrafikoptionen As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acForderungsmanagerInfo As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acForderungsmanagerVorlagen As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acLizenz As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AcLizenzInfo As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acLizenzLizenzBestellen As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acLizenzSusBestellen As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acForderungsaufstellungInfo As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acForderungsaufstellungVerzinsung As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acForderungsaufstellungAktenverzeichnis As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acForderungsaufstellungGlaeubiger As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents acForderungsaufstellungSchuldner As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents NavigationFrame1 As DevExpress.XtraBars.Navigation.NavigationFrame
    Friend WithEvents pgAllgemeinAnwaltsdaten As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgAllgemeinVerzinsung As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgAllgemeinVerzeichnisse As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgAllgemeinZuletztBenutzt As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgAllgemeinBasiszinsen As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgAllgemeinDatensicherheit As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgLizenzInfo As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgLizenzLizenzBestellen As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgLizenzSusBestellen As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgLizenzLizenznummerEintragen As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgForderungsaufstellungInfo As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgForderungsaufstellungVerzinsung As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgForderungsaufstellungAktenverzeichnis As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgForderungsaufstellungGlaeubiger As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgForderungsaufstellungSchuldner As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgForderungsmanagerInfo As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgForderungsmanagerVorlagen As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgDruckenStandardeinstellungen As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents pgDruckenGrafikOptionen As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents NavigationPage20 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents NavigationPage21 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents NavigationPage22 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents chkRaBankdaten As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtRaBank As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtRaBIC As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtRaIBAN As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtRaEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtRaPlzOrt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtRaStrasse As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtRaZusatz As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtRaName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SkinDropDownButtonItem1 As DevExpress.XtraBars.SkinDropDownButtonItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
