Imports GARDALOR.FA367.DocServer
Imports GARDALOR.FA367.DocServer.ReferenceGroup

''' <summary>
''' Lists the accounts of the selected account group and lets the user tick targets for the posting.
''' SaveData writes the ticks back. Initialize must run before any other member, since SetValues
''' reads the host's posting type combo and date picker.
''' </summary>
Public Class ucEditReference

    ''' <summary>
    ''' die Buchung, deren Referenzen bearbeitet werden
    ''' </summary>
    ''' <remarks></remarks>
    Private _Buchung As Posting
    ''' <summary>
    ''' Session, die als Applications-Schnittstelle benötigt wird
    ''' </summary>
    ''' <remarks></remarks>
    Private _Session As Session
    ''' <summary>
    ''' Referenzart, die angezeigt wird
    ''' </summary>
    ''' <remarks></remarks>
    Private _Mode As FaSystem.ReferenceMode

    ''' <summary>
    ''' die Standardart, die gewählt werden soll, wenn noch keine gewählt wurde
    ''' </summary>
    ''' <remarks></remarks>
    Private _DefaultValueReferenceGroup As AccountGroup.AccountGroupEnum

    ''' <summary>
    ''' die Buchungsart, für die wir gelten
    ''' </summary>
    ''' <remarks></remarks>
    Private _BaseType As PostingEnums.PostingBaseTypeEnum

    ''' <summary>
    ''' das Datum der Buchung
    ''' </summary>
    ''' <remarks></remarks>
    Private _Date As Date

    ''' <summary>
    ''' Ereignisse ausschalten, solange zwischen Objekten Übertragungen stattfinden
    ''' </summary>
    ''' <remarks></remarks>
    Private _Loading As Boolean = False

    ''' <summary>
    ''' Buchungstyp 
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents _cboBuchungstyp As ComboBox

    ''' <summary>
    ''' TextBox für das Buchungsdatum
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents _dtpDatum As DateTimePicker

    ''' <summary>
    ''' Tabelle, die das Grid füllt
    ''' </summary>
    ''' <remarks></remarks>
    Private DtAccounts As New DataTable

    ''' <summary>
    ''' Die Datenansicht des Grids
    ''' </summary>
    ''' <remarks></remarks>
    Private dvAccounts As DataView

    ''' <summary>
    ''' der Manager für das Grid
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents cmAccounts As CurrencyManager

    ''' <summary>
    ''' die zuletzt geladene Kontengruppe
    ''' </summary>
    ''' <remarks></remarks>
    Private _LoadedGroup As AccountGroup.AccountGroupEnum

    ''' <summary>
    ''' Forwards KeyUp from the host's posting type combobox and from the grid, so the host can
    ''' react to keys.
    ''' </summary>
    Public Event Key_up(sender As Object, e As KeyEventArgs)

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' These handlers are attached to the host's controls. Each AddHandler adds one more
    ''' subscription, so pair every call with Remove_Handler.
    ''' </summary>
    Friend Sub Add_Handler()
        ' handler zuweisen
        AddHandler _dtpDatum.Validated, AddressOf _dtp_Validated
        AddHandler _cboBuchungstyp.SelectedValueChanged, AddressOf _cboBuchungstyp_SelectedValueChanged
        AddHandler cboAccountGroup.SelectedIndexChanged, AddressOf cboAccountGroup_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Each RemoveHandler removes one matching subscription.
    ''' </summary>
    Friend Sub Remove_Handler()
        ' handler abwerfen
        RemoveHandler _dtpDatum.Validated, AddressOf _dtp_Validated
        RemoveHandler _cboBuchungstyp.SelectedValueChanged, AddressOf _cboBuchungstyp_SelectedValueChanged
        RemoveHandler cboAccountGroup.SelectedIndexChanged, AddressOf cboAccountGroup_SelectedIndexChanged
    End Sub

    Public Sub Initialize(ByVal session As Session, pos As Posting, cboBuchungstyp As ComboBox, dtpDatum As DateTimePicker)
        _cboBuchungstyp = cboBuchungstyp
        _dtpDatum = dtpDatum

        _Session = session
        _Buchung = pos

        ' Panel füllt ganze Fläche aus
        DataGridView1.Width = Width - 5
        ' Sizes the grid below the combobox row. With the designer size 773 x 259 this gives 768 x
        ' 208, the designer's grid size.
        DataGridView1.Height = Height - 51

        ' Werte passend zum Mode setzen
        SetValues(True, True)

    End Sub

    ''' <summary>
    ''' Werte neu einlesen
    ''' </summary>
    ''' <param name="PostingTypeChanged">Wurde die Buchungsart geändert? dann wird neu gefüllt!</param>
    ''' <remarks></remarks>
    Friend Sub SetValues(ByVal PostingTypeChanged As Boolean, Optional ByVal FirstTime As Boolean = False, Optional PostingChanged As Boolean = False)

        ' While set, cboAccountGroup_SelectedIndexChanged and CheckReload do nothing. This lets
        ' DataSource and SelectedValue be assigned below without each assignment reloading the
        ' grid.
        _Loading = True

        ' Settings
        Dim buchungstyp As PostingEnums.PostingTypeEnum
        ' With no posting type selected, buchungstyp keeps the enum's default value.
        If _cboBuchungstyp.SelectedValue IsNot Nothing Then
            buchungstyp = CType(_cboBuchungstyp.SelectedValue, PostingEnums.PostingTypeEnum)
        End If

        _BaseType = Posting.GetBaseType(buchungstyp)
        _Date = _dtpDatum.Value

        ' vorgewählte Kontengruppe
        Dim selectedGroup As AccountGroup.AccountGroupEnum = If(cboAccountGroup.SelectedValue IsNot Nothing, CType(cboAccountGroup.SelectedValue, AccountGroup.AccountGroupEnum), _DefaultValueReferenceGroup)

        ' Base types not listed keep the previous _Mode and default group.
        Select Case _BaseType

            Case PostingEnums.PostingBaseTypeEnum.Debit, PostingEnums.PostingBaseTypeEnum.InterestChange
                _Mode = FaSystem.ReferenceMode.InterestedDebitOnly
                ' CreditAc is one of the groups for which CheckEnabled disables the grid.
                _DefaultValueReferenceGroup = AccountGroup.AccountGroupEnum.General

            Case PostingEnums.PostingBaseTypeEnum.Adjustment, PostingEnums.PostingBaseTypeEnum.Reposting
                _Mode = FaSystem.ReferenceMode.InterestsOnly
                _DefaultValueReferenceGroup = AccountGroup.AccountGroupEnum.MainDebitInterest

            Case PostingEnums.PostingBaseTypeEnum.Payment
                If buchungstyp <> PostingEnums.PostingTypeEnum.ZahlungAufHF Then
                    ' Normalfall: Gutschrift: Gutschrift auf Kontengruppen
                    _Mode = FaSystem.ReferenceMode.AllPlusGeneral
                    _DefaultValueReferenceGroup = AccountGroup.AccountGroupEnum.General
                Else
                    ' Zahlung auf die Hauptforderung: Gutschrift auf die Hauptforderung
                    _Mode = FaSystem.ReferenceMode.PaymentOnMainDebit
                    _DefaultValueReferenceGroup = AccountGroup.AccountGroupEnum.MainDebit
                    ' Forcing FirstTime reloads the group list and takes the preselection from the
                    ' posting's saved reference groups on every call in CreditCost mode.
                    FirstTime = True
                End If

        End Select


        ' Combobox laden je nach Referenz-Modus: nur beim 1. Mal, sonst nur je nach Bedarf
        If FirstTime Or PostingTypeChanged Or PostingChanged Then

            ' The list is rebuilt only on first load, posting type change or posting change. A
            ' date-only change keeps the current list and selection.
            With cboAccountGroup

                ' der bisherige Wert
                Dim SelectedValue As Object = .SelectedValue

                ' die Kontengruppen passend zum Modus laden
                .DataSource = FaSystem.GetAccountGroupDataTable(_Mode)
                .ValueMember = "Value"
                .DisplayMember = "Display"

                ' bei einer Buchungsgruppe laden je nach dem
                If FirstTime Then
                    ' Saved references take priority over the default on first load. Only the
                    ' first reference group's Group is used.
                    If _Buchung.GetReferenceCluster.GetReferenceGroups.Count = 0 Then
                        ' keine Daten vorhanden
                        .SelectedValue = CInt(_DefaultValueReferenceGroup)
                    Else
                        ' es sind schon Daten vorbelegt, dann die 1. Gruppe nehmen
                        .SelectedValue = CInt(_Buchung.GetReferenceCluster.GetReferenceGroups(0).Group)
                    End If
                Else
                    ' After a posting type change the old value may not exist in the new list, so
                    ' the default is used.
                    If PostingTypeChanged Then
                        ' Posting Type ist geändert worden, dann wieder auf den Anfang zurücksetzen
                        .SelectedValue = CInt(_DefaultValueReferenceGroup)
                    Else
                        ' nur die Daten geändert: uns merken, welcher Wert eingestellt war
                        If SelectedValue IsNot Nothing Then
                            ' Setting a value missing from the new list may throw. The fallback is
                            ' the first entry, and a second failure (e.g. an empty list) is
                            ' ignored.
                            Try
                                .SelectedValue = SelectedValue
                            Catch ex As Exception
                                'wird sicherheitshalber noch geprüft
                                Try
                                    .SelectedIndex = 0
                                Catch exC As Exception

                                End Try
                            End Try
                        End If
                    End If

                End If
            End With
        End If

        ' The flag must be cleared before CheckReload, which returns without doing anything while
        ' _Loading is set.
        _Loading = False

        ' jetzt gezielt mit neuen Werten laden
        CheckReload(True)

    End Sub

    Private Sub LoadReferences()

        Dim group As ReferenceGroup = Nothing

        Dim GroupCount As Integer = _Buchung.GetReferenceGroups.Count
        If GroupCount <> 0 Then
            ' erst mal die 1. Gruppe nehmen (muss ja jetzt wohl gewählt worden sein!)
            group = _Buchung.GetReferenceGroups(0)
        End If

    End Sub


    ''' <summary>
    ''' Checken und dann ggf. Neuladen der Daten erzwingen
    ''' </summary>
    ''' <param name="reload">Ob neu geladen werden soll</param>
    ''' <remarks></remarks>
    Private Sub CheckReload(ByVal reload As Boolean)

        ' Wieder einschalten der Events --> das kann jetzt durch ein neu-laden erfolgen!!!
        If Not _Loading Then

            ' Enabling is refreshed even when no reload is requested.
            CheckEnabled()

            If reload Then
                LoadValues()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Die Werte vom aktuellen Buchungsobjekt in Kontrollen übertragen und darstellen,
    ''' dabei den Rest des Buchungsobjekts als Basis verwenden
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadValues()

        ' This also covers an empty selection, since CInt(Nothing) is 0. DtAccounts is not cleared
        ' in this branch, so HasSelected and SaveData keep working on the rows from the last load.
        If CInt(cboAccountGroup.SelectedValue) = 0 Then
            ' nichts zu holen
            DataGridView1.DataSource = Nothing
        Else

            ' es gibt was zu holen...

            ' Simulation erstellen
            Dim SimPos As JournalPosting = Nothing
            If TypeOf _Buchung Is JournalPosting Then
                SimPos = DirectCast(_Buchung, JournalPosting)
            End If

            ' Rows and balances come from a simulation at the posting date, not from the active
            ' document. The Account objects stored in "Referenz" belong to this simulation.
            Dim sim As Document = _Session.NewSimulationDocument(_Date, Nothing, SimPos)

            Dim allaccounts As New List(Of Account)

            With DtAccounts

                ' The schema is rebuilt on every load. AddColumns binds to these column names, so
                ' they must match.
                .Rows.Clear()
                .Columns.Clear()
                .Columns.Add("ID", GetType(String))
                .Columns.Add("Selected", GetType(Boolean))
                .Columns.Add("Datum", GetType(Date))
                .Columns.Add("DateDebit", GetType(Date))
                .Columns.Add("Forderung", GetType(String))
                .Columns.Add("Soll", GetType(Decimal))
                .Columns.Add("Haben", GetType(Decimal))
                .Columns.Add("Saldo", GetType(Decimal))
                .Columns.Add("Referenz", GetType(Account))

                sim.AccountManager.ExtendAccountGroupInto(allaccounts, CType(cboAccountGroup.SelectedValue, AccountGroup.AccountGroupEnum))

                ' ActiveAccount builds keys from _LoadedGroup rather than the current combobox
                ' value. It must therefore be set in the same load as the rows it describes.
                _LoadedGroup = CType(cboAccountGroup.SelectedValue, AccountGroup.AccountGroupEnum)

                For Each acc In allaccounts

                    Dim row As DataRow = DtAccounts.NewRow
                    With acc
                        row.Item("ID") = acc.Key.AccountID
                        ' Rows start ticked from the posting's first reference group only, matched
                        ' by AccountID alone.
                        row.Item("Selected") = RefsContainAccount(acc)
                        row.Item("Datum") = .Date
                        row.Item("DateDebit") = If(CObj(.DebitPosting?.DateDebit), DBNull.Value)
                        row.Item("Forderung") = .Text
                        row.Item("Soll") = .BalanceResult.Debit
                        row.Item("Haben") = .BalanceResult.Credit
                        row.Item("Saldo") = .BalanceResult.Balance
                        row.Item("Referenz") = acc
                    End With

                    DtAccounts.Rows.Add(row)
                Next

                ' Rows are marked unchanged. Ticks later change only the Selected column in place.
                .AcceptChanges()

                ' AddColumns replaces dvAccounts and cmAccounts again. The grid is bound to the
                ' view AddColumns creates.
                dvAccounts = New DataView(DtAccounts)
                cmAccounts = CType(BindingContext(dvAccounts), CurrencyManager)

                With DataGridView1

                    ' die Column-Tabelle übertragen
                    .AutoGenerateColumns = False

                    With .DefaultCellStyle
                        .BackColor = My.Settings.GridViewDefaultCellStyleBackColor
                        .ForeColor = My.Settings.GridViewDefaultCellStyleForeColor
                    End With
                    With .AlternatingRowsDefaultCellStyle
                        .BackColor = My.Settings.GridViewAlternateCellStyleBackColor
                        .ForeColor = My.Settings.GridViewAlternateCellStyleForeColor
                    End With

                    Try
                        Try
                            ' A failure here is reported and binding still goes ahead. With
                            ' AutoGenerateColumns off, the grid then shows no columns.
                            AddColumns(DataGridView1)
                        Catch res As Exception
                            DocServer.reporting.ErrorMessage("Fehler bein AddColumns())", res)
                        End Try

                        ' Tabelle anfügen
                        .DataSource = dvAccounts
                    Catch ex As Exception
                        Dim msg As String = ex.Message
                        If ex.InnerException IsNot Nothing Then
                            msg = msg & vbCrLf & ex.InnerException.Message
                        End If
                    End Try

                End With


            End With

        End If

        ' Posting auf Sauber setzen, damit die Referenzen in der Simulation bleiben
        _Buchung.ReferencesDirty = False

        ' Display passend zu den Daten
        DisplaySelectMode()

    End Sub

    Private Function RefsContainAccount(ByVal account As Account) As Boolean

        ' Buchung prüfen, ob die Referenzen enthalten sind --> keine Referenziermöglichkeit!!!
        Dim group As ReferenceGroup = Nothing
        If _Buchung.GetReferenceCluster.GetReferenceGroups.Count <> 0 Then
            group = _Buchung.GetReferenceCluster.GetReferenceGroups(0)
        End If

        ' Without a reference group, or with an empty one, no account counts as referenced.
        If group Is Nothing OrElse group.References.Count = 0 Then
            Return False
        Else
            With group
                For Each _rR As Reference In .References
                    If _rR.AccountKey.AccountID = account.Key.AccountID Then
                        Return True
                    End If
                Next
            End With
        End If

        Return False

    End Function

    Private Sub AddColumns(dGridView As DataGridView)

        dvAccounts = New DataView(DtAccounts)
        cmAccounts = CType(BindingContext(dvAccounts), CurrencyManager)

        With dGridView

            ' This runs on every reload, so the old columns are removed first.
            .Columns.Clear()

            ' Anfügen
            Dim colAttach As New DataGridViewCheckBoxColumn
            ' This column must stay at index 0 because CellClick only toggles on column 0.
            ' Reordering by the user changes DisplayIndex, not Index, so that check still holds.
            With colAttach
                .Width = 20
                ' Read-only, so a click does not tick the cell itself (Mono's check box cell ticks
                ' itself even in an EditProgrammatically grid and writes that back to the row).
                .ReadOnly = True
                .DataPropertyName = "Selected" 'Das DataPropertyName wird dazu benutzt, um den entsprechenden Wert aus der Datenquelle auszulesen.
            End With

            'Formatierung
            With colAttach

                'Textausrichtung
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' die Überschrift setzen
                .HeaderText = "X"
                .ValueType = GetType(Boolean)

                .HeaderCell.ToolTipText = "Wählen Sie hier, um die Forderung als (Verrechnungs-)Ziel der Buchung zu übernhmen"
                .HeaderCell.Style.WrapMode = DataGridViewTriState.True

                .ToolTipText = .HeaderCell.ToolTipText

            End With

            'Anfügen an DataGridView
            .Columns.Add(colAttach)

            '---------------------------------
            '----Hier folgen die Normalen-----
            '---------------------------------


            ' Spalte "Datum"
            .Columns.Add("Datum", "Datum")
            With .Columns("Datum")
                .Width = 80
                .DataPropertyName = .Name
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ValueType = GetType(Date)

                .HeaderCell.ToolTipText = "Das Datum, wann die ursprüngliche Forderung fällig war"
                .ToolTipText = .HeaderCell.ToolTipText

            End With


            ' Spalte "F-Datum"
            .Columns.Add("ForderungsDatum", "F-Datum")
            With .Columns("ForderungsDatum")
                .Width = 80
                .DataPropertyName = "DateDebit"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ValueType = GetType(Date)

                .HeaderCell.ToolTipText = "Das Forderungsdatum der ursprünglichen Forderung"
                .ToolTipText = .HeaderCell.ToolTipText

            End With


            ' Spalte "Forderung"
            .Columns.Add("Forderung", "Forderung")
            With .Columns("Forderung")
                .MinimumWidth = 200
                .Width = 200
                .DataPropertyName = .Name
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ValueType = GetType(String)

                .HeaderCell.ToolTipText = "Der Buchungstext der urspünglichen Forderung"
                .ToolTipText = .HeaderCell.ToolTipText

            End With


            ' Spalte "Soll"
            .Columns.Add("Soll", "Soll")
            With .Columns("Soll")
                .Width = 60
                .DataPropertyName = .Name
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ValueType = GetType(String)

                .HeaderCell.ToolTipText = "Die Summe der Sollstellungen dieses Forderungskontos"
                .ToolTipText = .HeaderCell.ToolTipText

            End With


            ' Spalte "Haben"
            .Columns.Add("Haben", "Haben")
            With .Columns("Haben")
                .Width = 60
                .DataPropertyName = .Name
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ValueType = GetType(String)

                .HeaderCell.ToolTipText = "Die Summe der Zahlungen auf dieses Forderungskonto"
                .ToolTipText = .HeaderCell.ToolTipText

            End With

            ' Spalte "Saldo"
            .Columns.Add("Saldo", "Saldo")
            With .Columns("Saldo")
                .Width = 60
                .DataPropertyName = .Name
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ValueType = GetType(String)

                .HeaderCell.ToolTipText = "Der Saldo dieses Forderungskontos"
                .ToolTipText = .HeaderCell.ToolTipText

            End With

            ' Spalte "Referenz"
            .Columns.Add("Referenz", "")
            With .Columns("Referenz")
                ' This column is hidden and holds the row's Account object. Width below
                ' MinimumWidth means MinimumWidth in .NET but throws under Mono.
                .Width = .MinimumWidth
                .Visible = False
                .DataPropertyName = .Name
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ValueType = GetType(Reference)

                .HeaderCell.ToolTipText = ""
                .ToolTipText = .HeaderCell.ToolTipText

            End With


        End With

    End Sub

    ''' <summary>
    ''' neu laden erzwingen, falls die Sorte der Referenzen geändert wurde
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboAccountGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAccountGroup.SelectedIndexChanged
        ' The _Loading check here skips reloads while SetValues is assigning values.
        If Not _Loading Then
            CheckReload(True)
        End If
    End Sub

    ''' <summary>
    ''' Checken, ob Referenzen überhaupt möglich sind, ggf. ausschalten
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CheckEnabled()

        ' Mögliche Referenzen abfragen
        Try
            ' NoAccountGroup, Credit and CreditAc allow no account selection, so the grid is
            ' disabled. A SelectedValue that cannot be converted also disables it.
            Select Case CType(cboAccountGroup.SelectedValue, AccountGroup.AccountGroupEnum)
                Case AccountGroup.AccountGroupEnum.General
                    setEnabled(False)
                Case Else
                    setEnabled(True)
            End Select
            LoadReferences()
        Catch ex As Exception
            setEnabled(False)
        End Try

        ' Anzeige einstellen
        DisplaySelectMode()

    End Sub

    ''' <summary>
    ''' Daten in das aktuelle Posting übertragen
    ''' </summary>
    ''' <param name="Posting"></param>
    ''' <remarks></remarks>
    Public Sub SaveData(ByVal Posting As Posting)

        ' All existing references are removed first, so each call replaces the posting's
        ' references completely. NoTypeYet and Unknown leave the posting with none.
        With Posting

            ' alle Referenzen löschen
            .RemoveAllReferences()

            If Posting.PostingBaseType = PostingEnums.PostingBaseTypeEnum.None Then
                ' Keine Verrechnung
            Else

                ' neue Referenz anfügen
                If CType(cboAccountGroup.SelectedValue, AccountGroup.AccountGroupEnum) <> AccountGroup.AccountGroupEnum.Undefined Then

                    ' A group with no ticked rows still gets an empty reference group, which the
                    ' label shows as automatic settlement.
                    Dim grp As ReferenceGroup = .AddReferenceGroup(_Session.ActiveDocument, CType(cboAccountGroup.SelectedValue,
                                                                                                  AccountGroup.AccountGroupEnum))

                    For Each row As DataRow In DtAccounts.Rows
                        If CType(row("Selected"), Boolean) Then

                            ' Only the Key of the simulation account is used, and each reference
                            ' is added with amount 0.
                            Dim acc As Account = CType(row("Referenz"), Account)
                            grp.AddReference(Posting.document, acc.Key, 0D)

                        End If
                    Next

                End If
            End If

        End With

    End Sub

    Private Sub setEnabled(value As Boolean)
        DataGridView1.Enabled = value
        If value Then
            DataGridView1.BackgroundColor = System.Drawing.SystemColors.AppWorkspace
        Else
            DataGridView1.BackgroundColor = System.Drawing.SystemColors.InactiveBorder
        End If
    End Sub

    ''' <summary>
    ''' A new posting type resets the group to that type's default.
    ''' </summary>
    Private Sub _cboBuchungstyp_SelectedValueChanged(sender As Object, e As EventArgs)

        ' Buchungsart hat sich geändert: alles prüfen lassen
        SetValues(True)

    End Sub

    ''' <summary>
    ''' Validated fires on leaving the picker. Passing False keeps the current group selection.
    ''' </summary>
    Private Sub _dtp_Validated(sender As Object, e As EventArgs)

        ' nur neu einlesen, wenn sich das Datum geändert hat
        If _dtpDatum.Value <> _Date Then SetValues(False)

    End Sub

    Private Sub radSelectedDebits_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        Dim dr As DataRow
        Dim acc As Account

        ' Column 0 is the tick column. It is read-only, so the checkbox never toggles by itself,
        ' and the tick is flipped here on the bound DataRow instead.
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then
            Dim drv As DataRowView = TryCast(DataGridView1.Rows(e.RowIndex).DataBoundItem, DataRowView)
            If drv Is Nothing Then Exit Sub
            dr = drv.Row

            Try
                ' The row's key is looked up in the active document. ActiveAccount reports a
                ' missing key itself and returns Nothing instead of throwing.
                acc = ActiveAccount()
            Catch ex As Exception
                Exit Sub
            End Try

            If Not CType(dr("Selected"), Boolean) Then
                dr("Selected") = True
            Else
                dr("Selected") = False
            End If
            DisplaySelectMode()
            DataGridView1.Refresh()
        End If

    End Sub

    Const csSelectModeAutomatic As String = "Automatisch (alle Buchungen)"
    Const csSelectModeSeveral As String = "Ausgewählte Buchungen"

    Private Sub DisplaySelectMode()

        ' No ticked row means automatic settlement across all accounts of the group.
        If HasSelected() Then
            lblSelectMode.Text = csSelectModeSeveral
        Else
            lblSelectMode.Text = csSelectModeAutomatic
        End If

    End Sub

    Private Function HasSelected() As Boolean

        ' NoAccountGroup always shows automatic mode, whatever rows DtAccounts still holds.
        If CType(cboAccountGroup.SelectedValue, AccountGroup.AccountGroupEnum) = AccountGroup.AccountGroupEnum.General Then
            Return False
        End If

        For Each row As DataRow In DtAccounts.Rows
            If CType(row("Selected"), Boolean) Then
                Return True
            End If
        Next
        Return False

    End Function

    Private Function ActiveDataRow() As DataRow

        Return Tools.GetFirstSelectedDataRow(DataGridView1)

    End Function

    Private Function ActiveAccount() As Account

        Dim dr As DataRow = ActiveDataRow()

        If dr Is Nothing Then
            Return Nothing
        Else

            ' The key uses the group the rows were loaded for, with the row's ID.
            Dim AccountKey As New AccountKey(_LoadedGroup, dr("ID").ToString)
            Dim acc As Account
            Try
                acc = _Session.ActiveDocument.AccountManager.GetAccountByKey(AccountKey)
            Catch ex As Exception
                reporting.ErrorMessage("Interner Fehler: Der angegebene Schlüssel wurde nicht gefunden! (" & AccountKey.AccountID & ")", ex)
                Return Nothing
            End Try

            Return acc

        End If


    End Function

    ''' <summary>
    ''' Handles on _cboBuchungstyp works because it is WithEvents: assigning it in Initialize hooks
    ''' this handler automatically.
    ''' </summary>
    Private Sub _cboBuchungstyp_KeyUp(sender As Object, e As KeyEventArgs) Handles _cboBuchungstyp.KeyUp, DataGridView1.KeyUp
        RaiseEvent Key_up(sender, e)
    End Sub

    Private Sub ucEditReference_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Right-aligns the label and fills the rest with the combobox. With width 773 and label
        ' width 368, the label left is 773 - 6 - 368 = 399 and the combobox width is 773 - 18 -
        ' 368 = 387.
        lblSelectMode.Left = Me.Width - 6 - lblSelectMode.Width


        cboAccountGroup.Left = 6
        cboAccountGroup.Top = 8

        lblSelectMode.Top = cboAccountGroup.Top
        cboAccountGroup.Width = Me.Width - 3 * cboAccountGroup.Left - lblSelectMode.Width

        cboAccountGroup.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
    End Sub

End Class
