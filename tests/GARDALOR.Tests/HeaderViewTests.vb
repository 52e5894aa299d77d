Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports GARDALOR.FA367.Application
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.EVVONEX.DocServer
Imports Xunit
Imports PT = GARDALOR.FA367.DocServer.PostingEnums.PostingTypeEnum
Imports Grp = GARDALOR.EVVONEX.DocServer.AccountGroup.AccountGroupEnum
Imports Mode = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum

''' <summary>
''' The program, started once the way its users start it (My.MyApplication.Main) and running on its
''' own thread; the tests click its menus on that thread.
''' </summary>
Public Class Hauptfenster
    Implements IDisposable

    Public Main As frmMain
    Private ReadOnly _thread As Thread
    Private ReadOnly _shown As New ManualResetEventSlim

    Public Sub New()
        Dim hook As EventHandler = Nothing
        hook = Sub(s, e)
                   For Each f As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
                       If TypeOf f Is frmLizenz Then DirectCast(f, frmLizenz).cmdOK.PerformClick()
                       If TypeOf f Is frmMain AndAlso f.Visible AndAlso Main Is Nothing Then
                           Main = DirectCast(f, frmMain)
                           RemoveHandler System.Windows.Forms.Application.Idle, hook
                           _shown.Set()
                       End If
                   Next
               End Sub
        _thread = New Thread(
            Sub()
                AddHandler System.Windows.Forms.Application.Idle, hook
                Global.GARDALOR.FA367.Application.My.MyApplication.Main(New String() {})
            End Sub) With {.IsBackground = True}
        _thread.SetApartmentState(ApartmentState.STA)
        _thread.Start()
        If Not _shown.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("the main window did not show")
    End Sub

    ''' <summary>
    ''' Runs action on the program's thread; its failure fails the test.
    ''' </summary>
    Public Sub Ui(action As Action)
        Dim failure As Exception = Nothing
        Main.Invoke(Sub()
                        Try
                            Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
                            action()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui(Sub()
               Global.GARDALOR.FA367.Application.My.MyProject.Application.FaApplication.Session.CloseDocument()
               Main.Close()
           End Sub)
        _thread.Join(TimeSpan.FromMinutes(1))
    End Sub

End Class

''' <summary>
''' Part 006, the main window's Daten and Ansicht menus on a statement the program shows: creditor
''' and debtor, interest of claim and costs, day-count method and interest day, the views, header and
''' memo, keys and size. Interest figures as in DocServerTests: base rate 1,62 % to 30.06.2023 and
''' 3,12 % from 01.07.2023 (paid on 01.07., TagDerZahlung: from 30.06.).
''' </summary>
Public Class HeaderViewTests
    Implements IClassFixture(Of Hauptfenster)

    Private ReadOnly _p As Hauptfenster

    Public Sub New(p As Hauptfenster)
        _p = p
    End Sub

    Private ReadOnly Property Main As frmMain
        Get
            Return _p.Main
        End Get
    End Property

    ''' <summary>
    ''' A statement of creditor and debtor with these postings, shown as the wizard's Übernehmen
    ''' shows a new one. Runs on the program's thread.
    ''' </summary>
    Private Shared Function Aufstellung(ParamArray buchungen As Object()()) As Document
        Dim app As FaApplication = Global.GARDALOR.FA367.Application.My.MyProject.Application.FaApplication
        app.Session.CloseDocument()
        Dim doc As Document = app.Session.NewActiveDocument()
        doc.Head.Gläubiger.Name = "Muster GmbH"
        doc.Head.Schuldner(0).Name = "Schuldner"
        doc.Head.Zinstage = Kopfdaten.Zinsmethode.act_act
        doc.Head.Verzinsungstag = Configuration.VerzinsungsTag.TagDerZahlung
        For Each b In buchungen
            PostingFactory.CreateAndAddJournalPosting(doc, CDate(b(0)), CType(b(1), PT), CDec(b(2)), CDec(b(3)), CType(b(4), Mode), b(1).ToString)
        Next
        app.DocOpened(doc)
        Return doc
    End Function

    Private Function Item(name As String) As ToolStripItem
        Return Feld(Of ToolStripItem)(name)
    End Function

    Private Function Feld(Of T)(name As String) As T
        Return CType(ControlOf(Main, name), T)
    End Function

    ' Job 1: a creditor preset of the configuration fills the creditor and the header.
    <Fact>
    Public Sub GlaeubigerVorgabe_FuelltGlaeubigerUndKopfdaten()
        Dim vorgabe As New Adresse("Gläubiger") With {.Kurzname = "FENVODOR", .Name = "Nordhaus Liegenschaften", .Ort = "Nordhausen"}
        Configuration.Adressen.Add("FENVODOR", vorgabe)
        Try
            _p.Ui(Sub()
                      Dim doc = Aufstellung()
                      Dim daten = DirectCast(Item("MenuDatenToolStripMenuItem"), ToolStripMenuItem)
                      daten.ShowDropDown()
                      Assert.True(Item("MenuDatenGläubigerFENVODORToolStripMenuItem").Available)
                      Assert.False(Item("MenuDatenGläubigerBvSToolStripMenuItem").Available)
                      Item("MenuDatenGläubigerFENVODORToolStripMenuItem").PerformClick()
                      daten.HideDropDown()
                      Assert.Equal("Nordhausen", doc.Head.Gläubiger.Ort)
                      Assert.Equal("Nordhaus Liegenschaften", Feld(Of TextBox)("txtGläubiger").Text)
                      daten.ShowDropDown()
                      Assert.True(DirectCast(Item("MenuDatenGläubigerFENVODORToolStripMenuItem"), ToolStripMenuItem).Checked)
                      daten.HideDropDown()
                  End Sub)
        Finally
            Configuration.Adressen.Remove("FENVODOR")
        End Try
    End Sub

    ' Job 1: without presets Gläubiger, and Schuldner, open the address form; what is saved there
    ' shows in the header.
    <Theory>
    <InlineData("MenuDatenGläubigerToolStripMenuItem", "txtGläubiger")>
    <InlineData("MenuDatenSchuldnerToolStripMenuItem", "txtSchuldner")>
    Public Sub Adressformular_GespeichertesStehtImKopf(menu As String, kopffeld As String)
        _p.Ui(Sub()
                  Aufstellung()
                  Answering(Sub() Item(menu).PerformClick(),
                            Sub(f)
                                If TypeOf f IsNot frmAdresse Then Return
                                DirectCast(f, frmAdresse).txtName.Text = "Neuer Name"
                                DirectCast(f, frmAdresse).btnOK.PerformClick()
                            End Sub)
                  Assert.Equal("Neuer Name", Feld(Of TextBox)(kopffeld).Text)
              End Sub)
    End Sub

    ' Job 1: with two debtors, each one edited in turn (switching in the selector) keeps its edits
    ' when OK is pressed.
    <Fact>
    Public Sub Adressformular_MehrereSchuldnerBehaltenIhreAenderungen()
        Dim liste As New List(Of Adresse) From {New Adresse("Schuldner"), New Adresse("Schuldner")}
        _p.Ui(Sub()
                  Using f As New frmAdresse(liste)
                      f.Show()
                      System.Windows.Forms.Application.DoEvents()
                      f.txtName.Text = "Erster"
                      f.cboSchuldner.SelectedIndex = 1
                      f.txtName.Text = "Zweiter"
                      f.cboSchuldner.SelectedIndex = 0
                      Assert.Equal("Erster", f.txtName.Text)
                      f.btnOK.PerformClick()
                  End Using
              End Sub)
        Assert.Equal({"Erster", "Zweiter"}, liste.Select(Function(a) a.Name).ToArray())
    End Sub

    ' Job 1: "Daten im Formular bearbeiten" (header context menu): creditor and debtor, then with
    ' Weiter the file data.
    <Fact>
    Public Sub DatenImFormular_GlaeubigerUndAktenzeichen()
        _p.Ui(Sub()
                  Dim doc = Aufstellung()
                  Answering(Sub() Item("KopfdatenImFormularBearbeitenToolStripMenuItem").PerformClick(),
                            Sub(f)
                                If TypeOf f Is frmWizardLayoutTest Then
                                    DirectCast(f, frmWizardLayoutTest).txtName.Text = "Muster AG"
                                    DirectCast(f, frmWizardLayoutTest).btnNext.PerformClick()
                                ElseIf TypeOf f Is frmKopfDatenStep4Finale Then
                                    DirectCast(f, frmKopfDatenStep4Finale).txtRegister.Text = "12 C 345/26"
                                    DirectCast(f, frmKopfDatenStep4Finale).btnNext.PerformClick()
                                End If
                            End Sub)
                  Assert.Equal("Muster AG", doc.Head.Gläubiger.Name)
                  Assert.Equal("12 C 345/26", Feld(Of TextBox)("txtAktenzeichen").Text)
                  Assert.Equal("Muster AG", Feld(Of TextBox)("txtGläubiger").Text)
              End Sub)
    End Sub

    ' Job 1: IBAN and account holder typed in the form are saved; without choosing another creditor
    ' the creditor's short name stays.
    <Fact>
    Public Sub DatenImFormular_IbanKontoinhaberUndKurzname()
        _p.Ui(Sub()
                  Dim doc = Aufstellung()
                  doc.Head.Gläubiger.Kurzname = "MUSTER"
                  Answering(Sub() Item("KopfdatenImFormularBearbeitenToolStripMenuItem").PerformClick(),
                            Sub(f)
                                If TypeOf f Is frmWizardLayoutTest Then
                                    DirectCast(f, frmWizardLayoutTest).txtIBAN.Text = "DE02120300000000202051"
                                    DirectCast(f, frmWizardLayoutTest).txtSchuldnerKontoInhaber.Text = "Eva Schuldner"
                                    DirectCast(f, frmWizardLayoutTest).btnNext.PerformClick()
                                ElseIf TypeOf f Is frmKopfDatenStep4Finale Then
                                    DirectCast(f, frmKopfDatenStep4Finale).btnNext.PerformClick()
                                End If
                            End Sub)
                  Assert.Equal("DE02120300000000202051", doc.Head.Gläubiger.IBAN)
                  Assert.Equal("Eva Schuldner", doc.Head.Schuldner(0).KontoInhaber)
                  Assert.Equal("MUSTER", doc.Head.Gläubiger.Kurzname)
              End Sub)
    End Sub

    ' Job 2: 10.000 EUR claim and 1.000 EUR fixed costs from 15.05.2023, both without interest,
    ' to 15.09.2023. The menu sets the statement's interest, the postings take it over and the
    ' statement is recomputed: claim 9 % over base 133,84 + 255,68 (5 % would give 254,73); costs
    ' 8 %: 1.000 x 9,62 % x 46/365 = 12,12 and 1.000 x 11,12 % x 77/365 = 23,46.
    <Theory>
    <InlineData("HFÜberBasiszins9ProzentToolStripMenuItem", 389.52, 0)>
    <InlineData("FKÜberBasiszins8ProzentToolStripMenuItem", 0, 35.58)>
    Public Sub Verzinsung_UeberBasiszins(menu As String, zinsenHF As Double, zinsenKosten As Double)
        _p.Ui(Sub()
                  Dim doc = Aufstellung({#5/15/2023#, PT.Forderungsänderung, 10000, 0, Mode.None},
                                        {#5/15/2023#, PT.festgesetzteKosten, 1000, 0, Mode.None},
                                        {#9/15/2023#, PT.ZinsenBisHeute, 0, 0, Mode.None})
                  Item(menu).PerformClick()
                  Assert.Equal(CDec(zinsenHF), doc.AccountManager.Sum(Grp.MainDebitInterest).Balance)
                  Assert.Equal(CDec(zinsenKosten), doc.AccountManager.Sum(Grp.CostInterest).Balance)
                  Dim daten = DirectCast(Item("MenuDatenToolStripMenuItem"), ToolStripMenuItem)
                  daten.ShowDropDown()
                  Assert.True(DirectCast(Item(menu), ToolStripMenuItem).Checked)
                  daten.HideDropDown()
              End Sub)
    End Sub

    ' Job 2: "Benutzerdefiniert" sets the claim's interest in the posting editor's interest form:
    ' 4 % fixed, 10.000 x 4 % x 123/365 = 134,79.
    <Fact>
    Public Sub Verzinsung_Benutzerdefiniert()
        _p.Ui(Sub()
                  Dim doc = Aufstellung({#5/15/2023#, PT.Forderungsänderung, 10000, 5, Mode.EZB},
                                        {#9/15/2023#, PT.ZinsenBisHeute, 0, 0, Mode.None})
                  Answering(Sub() Item("HFVerzinsungBenutzerdefiniertToolStripMenuItem").PerformClick(),
                            Sub(f)
                                Dim uc = f.Controls.OfType(Of ucEditInterestChange).FirstOrDefault()
                                If uc Is Nothing Then Return
                                uc.radZinsenUserDefined.Checked = True
                                uc.chkZinsenEZB.Checked = False
                                uc.numZinsenPercentage.Value = 4
                                DirectCast(f.AcceptButton, Button).PerformClick()
                            End Sub)
                  Assert.Equal(134.79D, doc.SumOfInterests())
                  Assert.Equal("4,00", Feld(Of TextBox)("txtZinssatzHF").Text)
              End Sub)
    End Sub

    ' Job 3: day-count method and interest day, stored in the statement and recomputed. 10.000 EUR
    ' at 8 % from 31.01.2024 to 31.05.2024 (act/act 264,48): 30/360 120 days, act/360 and act/365
    ' 121 days. Due date counting on the 5 % claim: 85,24 + 169,07.
    <Theory>
    <InlineData("Zinstage360ToolStripMenuItem", "2024-01-31", "2024-05-31", 8, False, 266.67)>
    <InlineData("ZinstageAct360ToolStripMenuItem", "2024-01-31", "2024-05-31", 8, False, 268.89)>
    <InlineData("ZinstageAct365ToolStripMenuItem", "2024-01-31", "2024-05-31", 8, False, 265.21)>
    <InlineData("TagDerFälligkeitToolStripMenuItem", "2023-05-15", "2023-09-15", 5, True, 254.31)>
    Public Sub Zinsmethode_Verzinsungstag(menu As String, von As String, bis As String, satz As Integer, ezb As Boolean, zinsen As Double)
        _p.Ui(Sub()
                  Dim doc = Aufstellung({Date.Parse(von, CultureInfo.InvariantCulture), PT.Forderungsänderung, 10000, satz, If(ezb, Mode.EZB, Mode.Fixed)},
                                        {Date.Parse(bis, CultureInfo.InvariantCulture), PT.ZinsenBisHeute, 0, 0, Mode.None})
                  Item(menu).PerformClick()
                  Assert.Equal(CDec(zinsen), doc.SumOfInterests())
                  Assert.Equal(doc.Head.ZinsMethodeDisplay(False), Feld(Of TextBox)("txtZinstage").Text)
                  Dim daten = DirectCast(Item("MenuDatenToolStripMenuItem"), ToolStripMenuItem)
                  daten.ShowDropDown()
                  Assert.True(DirectCast(Item(menu), ToolStripMenuItem).Checked)
                  daten.HideDropDown()
              End Sub)
    End Sub

    ' Job 4: the Ansicht menu and the journal's context menu switch to the same views.
    <Theory>
    <InlineData("MenuAnsichtForderungsKontenToolStripMenuItem", "UcViewAccountOverview1")>
    <InlineData("ZinsverjährungKostenToolStripMenuItem", "UcViewInterestExpiration1")>
    <InlineData("AutomatischeBuchungenZahlungsplanToolStripMenuItem", "UcViewRegularPostings1")>
    <InlineData("JournalToolStripMenuItem", "UcViewJournal1")>
    Public Sub Ansicht_ZeigtDieAnsicht(menu As String, ansicht As String)
        _p.Ui(Sub()
                  Aufstellung({#5/15/2023#, PT.Forderungsänderung, 10000, 5, Mode.EZB})
                  Item("MenuAnsichtZinsverjährungToolStripMenuItem").PerformClick()
                  Item(menu).PerformClick()
                  Dim sichtbar = Main.SplitContainerMain.Panel1.Controls.Cast(Of Control).Where(Function(c) c.Visible).Select(Function(c) c.Name)
                  Assert.Equal({ansicht}, sichtbar)
              End Sub)
    End Sub

    ' Job 4: the accounts view shows the accounts of the open statement.
    <Fact>
    Public Sub Ansicht_ForderungsUndZinskonten()
        _p.Ui(Sub()
                  Aufstellung({#5/15/2023#, PT.Forderungsänderung, 10000, 5, Mode.EZB},
                              {#9/15/2023#, PT.ZinsenBisHeute, 0, 0, Mode.None})
                  Item("MenuAnsichtForderungsKontenToolStripMenuItem").PerformClick()
                  Dim grid = Main.UcViewAccountOverview1.Controls.OfType(Of DataGridView).Single()
                  Dim soll = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDec(r.Cells("Soll").Value)).ToArray()
                  Assert.Equal({10000D, 83.43D, 171.3D}, soll.Where(Function(d) d <> 0))
                  Assert.Contains(Main.UcViewAccountOverview1.Controls.OfType(Of Label), Function(l) l.Text = "Saldo: 10.254,73 €")
              End Sub)
    End Sub

    ' Job 4: interest limitation of the main claim. 10.000 EUR at 10 % from 1 January six years
    ' ago: 1.000 EUR interest a year; a year's interest is time-barred three years after its end,
    ' so three of the five years are. A payment of 500 EUR goes to the interest first.
    <Theory>
    <InlineData(0, "3.000,00")>
    <InlineData(500, "2.500,00")>
    Public Sub Ansicht_ZinsverjaehrungHF(zahlung As Integer, verjaehrt As String)
        Dim j As Integer = Today.Year
        _p.Ui(Sub()
                  Aufstellung({New Date(j - 6, 1, 1), PT.Forderungsänderung, 10000, 10, Mode.Fixed},
                              {New Date(j - 1, 1, 1), PT.Zahlung, zahlung, 0, Mode.None},
                              {New Date(j - 1, 1, 1), PT.ZinsenBisHeute, 0, 0, Mode.None})
                  Item("MenuAnsichtZinsverjährungToolStripMenuItem").PerformClick()
                  Dim grid = Main.UcViewInterestExpiration1.Controls.OfType(Of DataGridView).Single()
                  Assert.Equal({j - 6, j - 5, j - 4, j - 3, j - 2}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("Jahr").Value)))
                  Assert.Equal({"verjährt", "verjährt", "verjährt", "", ""}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Status").Value)))
                  Assert.Contains(Main.UcViewInterestExpiration1.Controls.OfType(Of Label),
                                  Function(l) l.Text = "Verjährte, noch offene Zinsen (entstanden bis 31.12." & (j - 4) & "): " & verjaehrt & " €")
              End Sub)
    End Sub

    ' Job 4: the close pictures hide header and memo; they stay hidden in another view until the
    ' menus show them again. Positive allocations show the claim positive in the journal.
    <Fact>
    Public Sub Kopfdaten_Infos_PositiveVerrechnungen()
        _p.Ui(Sub()
                  Aufstellung({#5/15/2023#, PT.Forderungsänderung, 10000, 5, Mode.EZB})
                  ClickItem(Main.picClose)
                  ClickItem(Main.picCloseMemo)
                  Item("MenuAnsichtForderungsKontenToolStripMenuItem").PerformClick()
                  Assert.True(Main.SplitContainerAlles.Panel1Collapsed)
                  Assert.True(Main.SplitContainerMain.Panel2Collapsed)
                  Item("KopfdatenAnzeigenToolStripMenuItem1").PerformClick()
                  Item("MenuAnsichtInfosToolStripMenuItem").PerformClick()
                  Assert.False(Main.SplitContainerAlles.Panel1Collapsed)
                  Assert.False(Main.SplitContainerMain.Panel2Collapsed)

                  Item("MenuAnsichtJournalToolStripMenuItem").PerformClick()
                  Dim zeile = Function() CStr(Main.UcViewJournal1.DataGridView367.Rows(0).Cells("ForderungZahlung").Value)
                  Assert.Equal("-10.000,00", zeile())
                  Item("MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem").PerformClick()
                  Assert.Equal("10.000,00", zeile())
                  Item("MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem").PerformClick()
              End Sub)
    End Sub

    ' Job 5: the shortcut key of a main menu with a sub-menu (Extras, Alt+Z) opens it; the lower
    ' area keeps the height the user gave it when the window is made small and large again.
    <Fact>
    Public Sub Tasten_Groesse()
        Dim extras As ToolStripMenuItem = Nothing
        _p.Ui(Sub()
                  Aufstellung()
                  extras = DirectCast(Item("MenuExtrasToolStripMenuItem"), ToolStripMenuItem)
                  GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Main, {New KeyEventArgs(Keys.Alt Or Keys.Z)})
              End Sub)
        Thread.Sleep(500)
        _p.Ui(Sub()
                  Assert.True(extras.DropDown.Visible)
                  extras.HideDropDown()

                  Dim hoehe As Integer = Main.Height
                  With Main.SplitContainerMain
                      .SplitterDistance = .Height - .SplitterWidth - 250
                      Main.Height = 300
                      System.Windows.Forms.Application.DoEvents()
                      Main.Height = hoehe
                      System.Windows.Forms.Application.DoEvents()
                      Assert.Equal(250, .Panel2.Height)
                  End With
              End Sub)
    End Sub

End Class
