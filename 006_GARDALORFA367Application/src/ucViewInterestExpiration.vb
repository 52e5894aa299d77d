Imports GARDALOR.FA367.DocServer

''' <summary>
''' Interest limitation (Zinsverjährung) of the main claim or of the costs: the interest of the
''' active statement per calendar year and the year-end at which it is time-barred, i.e.
''' Configuration.InterestExpiringYears years after the end of the year it accrued in. Older
''' interest counts as paid first, so the credits on the interest accounts (payments, titling,
''' limitation) reduce the time-barred interest first; what is left is the amount to limit.
''' </summary>
Public Class ucViewInterestExpiration

    Private WithEvents _Session As Session

    Private WithEvents _application As FaApplication

    Private _costs As Boolean
    Private ReadOnly lblTitel As New Label With {.AutoSize = True, .Location = New Point(6, 9)}
    Private ReadOnly dgvJahre As New DataGridView
    Private ReadOnly lblVerjaehrt As New Label

    Public Sub New()
        InitializeComponent()
        lblVerjaehrt.SetBounds(250, 9, 530, 18)
        lblVerjaehrt.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        With dgvJahre
            .SetBounds(0, 32, 788, 278)
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        End With
        Me.Controls.AddRange(New Control() {lblTitel, lblVerjaehrt, dgvJahre})
    End Sub

    Public Sub Initialize(Application As FaApplication)

        _application = Application

        ' Session is read once here; a later replacement isn't picked up.
        _Session = Application.Session

    End Sub

    ''' <summary>
    ''' The interest of the costs (True) or of the main claim (False).
    ''' </summary>
    Friend Sub ShowGroup(costs As Boolean)
        _costs = costs
        LoadInterests()
    End Sub

    Friend Sub LoadInterests()
        Dim doc As Document = If(_Session Is Nothing, Nothing, _Session.ActiveDocument)
        lblTitel.Text = "Zinsverjährung " & If(_costs, "Kosten", "Hauptforderung")
        Dim dt As New DataTable
        dt.Columns.Add("Jahr", GetType(Integer))
        dt.Columns.Add("Zinsen", GetType(Decimal))
        dt.Columns.Add("Verrechnet", GetType(Decimal))
        dt.Columns.Add("Verjährt mit Ablauf", GetType(Date))
        dt.Columns.Add("Status", GetType(String))
        If doc Is Nothing Then
            dgvJahre.DataSource = dt
            lblVerjaehrt.Text = ""
            Exit Sub
        End If

        Dim jahre As New SortedDictionary(Of Integer, Decimal())
        Dim group As AccountGroup.AccountGroupEnum = If(_costs, AccountGroup.AccountGroupEnum.CostInterest, AccountGroup.AccountGroupEnum.MainDebitInterest)
        For Each acc As Account In doc.AccountManager.GetAccounts(group)
            For Each ap As AccountPosting In acc.AccountPostings
                If ap.Debit = 0 AndAlso ap.Credit = 0 Then Continue For
                ' The interest of a year is booked on the 1 January after it.
                Dim jahr As Integer = ap.Date.AddDays(-1).Year
                If Not jahre.ContainsKey(jahr) Then jahre(jahr) = {0D, 0D}
                jahre(jahr)(0) += ap.Debit
                jahre(jahr)(1) += ap.Credit
            Next
        Next

        Dim verjaehrt, verrechnet As Decimal
        Dim bisJahr As Integer = 0
        For Each j In jahre
            Dim ablauf As New Date(j.Key + Configuration.InterestExpiringYears, 12, 31)
            dt.Rows.Add(j.Key, j.Value(0), j.Value(1), ablauf, If(ablauf < Today, "verjährt", ""))
            verrechnet += j.Value(1)
            If ablauf < Today Then
                verjaehrt += j.Value(0)
                bisJahr = j.Key
            End If
        Next
        dgvJahre.DataSource = dt
        dgvJahre.Columns("Verjährt mit Ablauf").DefaultCellStyle.Format = "dd.MM.yyyy"
        For Each name As String In {"Zinsen", "Verrechnet"}
            dgvJahre.Columns(name).DefaultCellStyle.Format = "#,##0.00"
            dgvJahre.Columns(name).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        If bisJahr = 0 Then
            lblVerjaehrt.Text = "Keine verjährten Zinsen."
        Else
            lblVerjaehrt.Text = "Verjährte, noch offene Zinsen (entstanden bis 31.12." & bisJahr & "): " &
                Format(Math.Max(0D, verjaehrt - verrechnet), "#,##0.00") & " €"
        End If
    End Sub

    Private Sub _application_DocumentChanged() Handles _application.DocumentOpened, _application.DocumentClosed
        LoadInterests()
    End Sub

    ''' <summary>
    ''' The interest changes with every posting, so it is read again whenever the view is shown.
    ''' </summary>
    Private Sub ucViewInterestExpiration_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then LoadInterests()
    End Sub

End Class
