''' <summary>
''' Shows the accounts of the active statement (AccountManager): with "Alle Konten" every account
''' posting with its running balance, for a single group one total row per account.
''' </summary>
Public Class ucViewAccountOverview
    Inherits UserControl

    Private WithEvents _application As FaApplication
    Private WithEvents cboGruppe As New ComboBox
    Private ReadOnly dgvAccounts As New DataGridView
    Private ReadOnly lblSaldo As New Label

    Public Sub New()
        Me.Size = New Size(788, 310)
        Dim lblGruppe As New Label With {.Text = "&Kontengruppe", .AutoSize = True, .Location = New Point(6, 9)}
        cboGruppe.DropDownStyle = ComboBoxStyle.DropDownList
        cboGruppe.SetBounds(96, 6, 200, 21)
        Dim dtGruppen As DataTable = AccountGroup.getDataTable(False)
        Dim drAlle As DataRow = dtGruppen.NewRow
        drAlle("Display") = "Alle Konten"
        drAlle("Value") = AccountGroup.AccountGroupEnum.All
        dtGruppen.Rows.InsertAt(drAlle, 0)
        cboGruppe.DisplayMember = "Display"
        cboGruppe.ValueMember = "Value"
        cboGruppe.DataSource = dtGruppen
        lblSaldo.SetBounds(310, 9, 470, 18)
        lblSaldo.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

        With dgvAccounts
            .SetBounds(0, 32, 788, 278)
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End With
        Me.Controls.AddRange(New Control() {lblGruppe, cboGruppe, lblSaldo, dgvAccounts})
    End Sub

    ''' <summary>
    ''' Assigning the WithEvents field hooks the document events, so the view follows every
    ''' statement opened or closed afterwards.
    ''' </summary>
    Friend Sub Initialize(ByVal Application As FaApplication)
        _application = Application
        LoadAccounts()
    End Sub

    ''' <summary>
    ''' Reloads the accounts of the active statement; without one the view is empty.
    ''' </summary>
    Public Sub LoadAccounts()
        Dim doc As Document = Nothing
        Try
            Dim session As Session = If(_application IsNot Nothing, _application.Session, My.Application.Session)
            If session IsNot Nothing Then doc = session.ActiveDocument
        Catch ex As Exception
        End Try

        If doc Is Nothing OrElse cboGruppe.SelectedValue Is Nothing Then
            dgvAccounts.DataSource = Nothing
            lblSaldo.Text = ""
            Exit Sub
        End If

        Dim group As AccountGroup.AccountGroupEnum = CType(cboGruppe.SelectedValue, AccountGroup.AccountGroupEnum)
        dgvAccounts.DataSource = doc.AccountManager.GetAccountsDataTable(group)
        With dgvAccounts
            .DefaultCellStyle.BackColor = My.Settings.GridViewDefaultCellStyleBackColor
            .DefaultCellStyle.ForeColor = My.Settings.GridViewDefaultCellStyleForeColor
            .AlternatingRowsDefaultCellStyle.BackColor = My.Settings.GridViewAlternateCellStyleBackColor
            .AlternatingRowsDefaultCellStyle.ForeColor = My.Settings.GridViewAlternateCellStyleForeColor
            .Columns("Account").Visible = False
            .Columns("Datum").DefaultCellStyle.Format = "dd.MM.yyyy"
            For Each name As String In New String() {"Soll", "Haben", "Saldo"}
                .Columns(name).DefaultCellStyle.Format = "#,##0.00"
                .Columns(name).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        End With
        lblSaldo.Text = "Saldo: " & Format(doc.AccountManager.Sum(group).Balance, "#,##0.00") & " €"
    End Sub

    Private Sub _application_DocumentChanged() Handles _application.DocumentOpened, _application.DocumentClosed
        LoadAccounts()
    End Sub

    Private Sub cboGruppe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGruppe.SelectedIndexChanged
        If Me.Visible Then LoadAccounts()
    End Sub

    ''' <summary>
    ''' The accounts change with every posting, so they are read again whenever the view is shown.
    ''' </summary>
    Private Sub ucViewAccountOverview_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then LoadAccounts()
    End Sub

End Class
