''' <summary>
''' Acts as the last page of a header-data wizard: the constructor marks the step as last, keeps the
''' session and fills five text boxes from the active document's head data. Callers choose which box
''' gets focus through the SetFocus methods, which must run before the form is shown, since the
''' Shown handler applies that choice once. The handler also hides the mode-specific fields and then
''' lays out the buttons. SaveData runs the base save and writes all five boxes back to the
''' session's active document head.
''' </summary>
Public Class frmKopfDatenStep4Finale

    Private _SettingValues As Boolean = False
    ''' <summary>
    ''' Set by the SetFocus methods; if still Nothing when shown, default focus stays.
    ''' </summary>
    Private _focusControl As Control
    Private _ActiveDocument As DocServer.Document

    Private _Session As DocServer.Session


    Public Sub New(session As DocServer.Session)

        ' Dieser Aufruf ist für den Designer erforderlich.
        MyBase.New()
        InitializeComponent()
        MyBase.Step = WizardStep.LastStep

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _Session = session
        _ActiveDocument = session.ActiveDocument

        LoadData(session.ActiveDocument.Head)


    End Sub

    ''' <summary>
    ''' Copies the form's current height and width into _Height and _Width.
    ''' </summary>
    Protected Friend Overrides Sub GetSize()
        _Height = Height
        _Width = Width
    End Sub

    Public Sub SetFocusInSachen()
        _focusControl = txtInSachen
    End Sub

    Public Sub SetFocusRegdister()
        _focusControl = txtRegister
    End Sub

    Public Sub SetFocusFenvodorNr()
        _focusControl = txtFENVODORNr
    End Sub

    Public Sub SetFocusVaNr()
        _focusControl = txtVaNr
    End Sub


    Public Sub SetFocusMieternummer()
        _focusControl = txtMieterNummer
    End Sub

    Private Sub LoadData(head As DocServer.Kopfdaten)
        With head
            txtInSachen.Text = .InSachen
            ' An empty InSachen gets a default "creditor ./. first debtor" text, using Kurzname
            ' unless it is Nothing, blank, starts with "<" or contains "leer", else the full Name;
            ' Kurzname "ABC" and debtor "Meier" give "ABC ./. Meier".
            If .InSachen.Trim = "" Then
                If .Gläubiger.Kurzname Is Nothing OrElse
                            .Gläubiger.Kurzname.Trim = "" OrElse
                            .Gläubiger.Kurzname.StartsWith("<") OrElse
                            .Gläubiger.Kurzname.Contains("leer") Then
                    txtInSachen.Text = .Gläubiger.Name & " ./. " & .Schuldner(0).Name
                Else
                    txtInSachen.Text = .Gläubiger.Kurzname & " ./. " & .Schuldner(0).Name
                End If
            End If
            txtRegister.Text = .Aktenzeichen
            ' Loaded in every mode, because SaveData writes them back in every mode; outside
            ' "FENVODOR" they are only hidden.
            txtMieterNummer.Text = .Mieternummer
            txtFENVODORNr.Text = .FenvodorNr
            txtVaNr.Text = .VaNr
        End With
    End Sub


    Private Sub frmKopfDatenStep4Finale_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Only the exact setting value "FENVODOR" keeps these three labels and boxes visible.
        If My.Settings.VX27ID <> "FENVODOR" Then
            lblMieterNummer.Visible = False
            lblFenvodorNr.Visible = False
            lblVANr.Visible = False

            txtMieterNummer.Visible = False
            txtFENVODORNr.Visible = False
            txtVaNr.Visible = False
        End If
        ' The buttons go below the file data.
        LayoutAbschliessen(GroupBox3.Bottom)
        If Not _focusControl Is Nothing Then
            _focusControl.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Kopfdaten zu allgemeinen Akten-Daten logischerweise dazu als Speichern hinzugekommen.
    ''' </summary>
    ''' <remarks>Hat 'eigentlich' nichts in einem Kopfdaten-Formular zu suchen</remarks>
    Public Overrides Sub SaveData()
        ' The base save runs first, then the head fields are overwritten from the text boxes.
        MyBase.SaveData()
        With _Session.ActiveDocument.Head
            .InSachen = txtInSachen.Text
            .Aktenzeichen = txtRegister.Text
            .Mieternummer = txtMieterNummer.Text
            .FenvodorNr = txtFENVODORNr.Text
            .VaNr = txtVaNr.Text
        End With
    End Sub


End Class
