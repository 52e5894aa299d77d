' Shows one journal posting's details in read-only fields and lists related postings from three
' lists in a single grid, each row tagged with its origin. LoadData must run before the form is
' shown: it fills the header fields, rebuilds the backing table, appends journal, regular and
' suggested postings in that order, and then binds the grid. The delete button only returns
' DialogResult OK after the user confirms, and the caller acts on that result.
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.EVVONEX.DocServer.Interfaces

Public Class frmBuchungVerrechnung
    Private dtPosts As New DataTable
    Private _JournalList As List(Of IDatedPosting)
    Private _SuggestList As List(Of IDatedPosting)
    Private _RegularList As List(Of IDatedPosting)

    Private Sub frmBuchungVerrechnung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Public Sub LoadData(JournalPost As JournalPosting, JournalList As List(Of IDatedPosting), RegularList As List(Of IDatedPosting), SuggestList As List(Of IDatedPosting))
        With JournalPost
            txtDatum.Text = Format(.Date, "dd.MM.yyyy")
            txtTyp.Text = PostingEnums.PostingTypeDisplay(.PostingType)
            txtText.Text = .Text
            txtZinsen.Text = .InterestRateDisplay(False)
            txtBetrag.Text = Format(.Amount, "#,##0.00")
        End With

        _JournalList = JournalList
        _RegularList = RegularList
        _SuggestList = SuggestList

        InitDataTable()

        For Each post As IDatedPosting In JournalList
            AddToTable("Journal-Buchung", post)
        Next

        For Each post As IDatedPosting In RegularList
            AddToTable("Regelmäßige Buchung", post)
        Next

        For Each post As IDatedPosting In SuggestList
            AddToTable("Vorliegende Buchung", post)
        Next

        GridViewInit()
    End Sub

    Private Sub InitDataTable()
        ' A new table is created on each call, so calling LoadData again replaces the rows rather
        ' than appending to them.
        dtPosts = New DataTable

        With dtPosts.Columns
            .Add("Bereich", GetType(String))
            .Add("Datum", GetType(String))
            .Add("Typ", GetType(String))
            .Add("Text", GetType(String))
            ' Betrag stays Decimal so the grid sorts amounts numerically. Datum is a dd.MM.yyyy
            ' string, so sorting by it orders by day first, not chronologically.
            .Add("Betrag", GetType(Decimal))
        End With
    End Sub

    Private Sub AddToTable(Bereich As String, post As IDatedPosting)
        With dtPosts
            Dim newRow As DataRow = dtPosts.NewRow

            newRow("Bereich") = Bereich
            newRow("Datum") = Format(post.Date, "dd.MM.yyyy")
            newRow("Typ") = PostingEnums.PostingTypeDisplay(post.PostingType)
            newRow("Text") = post.Text
            newRow("Betrag") = post.Amount

            .Rows.Add(newRow)
            ' Each row is committed at once, so the table holds no rows pending as Added.
            .AcceptChanges()
        End With
    End Sub


    Private Sub GridViewInit()
        ' The grid is unbound first because Rows.Clear throws on a data-bound grid.
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        DataGridView1.AutoSize = True
        DataGridView1.DataSource = dtPosts
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnDeleteReferences.Click
        If MsgBox("Sind Sie sicher, dass Sie sämtliche Bezüge / Verrechnungen auf diese Buchung entfernen wollen?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' None keeps the modal form open after the user cancels.
            Me.DialogResult = DialogResult.None
        End If
    End Sub
End Class
