' Stand-in for the DevExpress WinForms suite: DevExpress.XtraGrid (GridControl, GridView, columns,
' summaries, hit info, PDF/XLS export). Written from the project's callers only.
' GridControl hosts a WinForms DataGridView; row handles are the grid's row indices.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Globalization
Imports System.Linq
Imports System.Text
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Printing
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraGrid
    Public Class ControlNavigator
        Public Property Margin As Padding
    End Class

    Public Class GridGroupSummaryItem
        Public Property DisplayFormat As String
        Public Property FieldName As String
        Public Property ShowInGroupColumnFooter As GridColumn
        Public Property ShowInGroupColumnFooterName As String
        Public Property SummaryType As SummaryItemType
    End Class

    ''' <summary>Shows the rows of DataSource (DataTable, DataView, BindingSource or IList) in the columns of MainView.</summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize
        Friend ReadOnly Grid As New DataGridView
        Friend ReadOnly Footer As New Label
        Private _ds As Object, _view As BaseView, _tips As ToolTipController
        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property EmbeddedNavigator As New ControlNavigator

        Public Sub New()
            With Grid
                .Dock = DockStyle.Fill : .AutoGenerateColumns = False
                .AllowUserToAddRows = False : .AllowUserToDeleteRows = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect : .MultiSelect = False
                .BackgroundColor = SystemColors.Window : .BorderStyle = BorderStyle.None
            End With
            With Footer
                .Dock = DockStyle.Bottom : .Height = 22 : .Visible = False : .TextAlign = ContentAlignment.MiddleLeft
            End With
            Controls.Add(Grid) : Controls.Add(Footer)
            AddHandler Grid.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler Grid.CurrentCellChanged, Sub(s, e) View?.CheckFocus()
            AddHandler Grid.CellFormatting, Sub(s, e) View?.FormatCell(e)
            AddHandler Grid.ColumnWidthChanged, Sub(s, e) View?.WidthChanged(e.Column)
            AddHandler Grid.DataBindingComplete, Sub(s, e) View?.UpdateFooter()
            AddHandler Grid.DataError, Sub(s, e) e.ThrowException = False
            AddHandler Grid.CellMouseDown,
                Sub(s, e)
                    If e.Button = MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso View IsNot Nothing Then View.FocusedRowHandle = e.RowIndex
                End Sub
            AddHandler Grid.CurrentCellDirtyStateChanged,
                Sub(s, e)
                    If Grid.IsCurrentCellDirty AndAlso TypeOf Grid.CurrentCell Is DataGridViewCheckBoxCell Then Grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
                End Sub
        End Sub
        Private ReadOnly Property View As GridView
            Get
                Return TryCast(_view, GridView)
            End Get
        End Property
        Public Property DataSource As Object
            Get
                Return _ds
            End Get
            Set(value As Object)
                _ds = value : View?.Bind()
            End Set
        End Property
        Public Property MainView As BaseView
            Get
                Return _view
            End Get
            Set(value As BaseView)
                _view = value
                If value IsNot Nothing AndAlso Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                If View IsNot Nothing Then View.GridControl = Me
            End Set
        End Property
        Public ReadOnly Property FocusedView As BaseView
            Get
                Return _view
            End Get
        End Property
        Public Property ToolTipController As ToolTipController
            Get
                Return _tips
            End Get
            Set(value As ToolTipController)
                _tips = value : value?.Attach(Me, Grid)
            End Set
        End Property
        ''' <summary>Reads the data source again (needed for plain lists).</summary>
        Public Sub RefreshDataSource()
            View?.Bind()
        End Sub
        Protected Overrides Sub OnContextMenuStripChanged(e As EventArgs)
            MyBase.OnContextMenuStripChanged(e)
            Grid.ContextMenuStrip = ContextMenuStrip
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Minimal PDF (Courier text lines) and SpreadsheetML writers for the grid exports.</summary>
    Friend Module GridExport
        Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

        Private Function Num(x As Double) As String
            Return x.ToString("0.##", CultureInfo.InvariantCulture)
        End Function
        Private Function Esc(s As String) As String
            Dim sb As New StringBuilder()
            For Each ch In s.Replace("€", ChrW(128))
                If ch = "\"c OrElse ch = "("c OrElse ch = ")"c Then sb.Append("\"c)
                sb.Append(If(AscW(ch) > 255 OrElse AscW(ch) < 32, "?"c, ch))
            Next
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Every cell is cut to at most 40 characters and padded into fixed-width columns, and
        ''' images export as empty text; DevExpress's PDF export keeps the grid's layout,
        ''' appearances and images.
        ''' </summary>
        Sub WritePdf(path As String, rows As List(Of String()), ps As XtraPageSettingsBase)
            Dim n = rows(0).Length, w(n - 1) As Integer
            For Each r In rows
                For i = 0 To n - 1
                    w(i) = Math.Min(40, Math.Max(w(i), r(i).Length))
                Next
            Next
            Dim lines = rows.Select(Function(r) String.Join(" | ", r.Select(Function(t, i) If(t.Length > w(i), t.Substring(0, w(i)), t.PadRight(w(i)))))).ToList()
            lines.Insert(1, New String("-"c, lines(0).Length))
            Dim pw As Double = If(ps.Landscape, 842, 595), ph As Double = If(ps.Landscape, 595, 842)
            Dim ml = Math.Max(10, ps.LeftMargin), mr = Math.Max(10, ps.RightMargin), mt = Math.Max(10, ps.TopMargin), mb = Math.Max(10, ps.BottomMargin)
            Dim size = Math.Max(3, Math.Min(9, (pw - ml - mr) / (0.6 * Math.Max(1, lines.Max(Function(l) l.Length)))))
            Dim lead = size * 1.2, perPage = Math.Max(1, CInt(Math.Floor((ph - mt - mb) / lead)))
            Dim pages = (lines.Count + perPage - 1) \ perPage
            Dim objs As New List(Of String) From {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [" & String.Join(" ", Enumerable.Range(0, pages).Select(Function(p) (4 + 2 * p) & " 0 R")) & "] /Count " & pages & " >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>"}
            For p = 0 To pages - 1
                Dim c As New StringBuilder("BT /F1 " & Num(size) & " Tf " & Num(lead) & " TL " & Num(ml) & " " & Num(ph - mt - size) & " Td" & vbLf)
                For Each l In lines.Skip(p * perPage).Take(perPage)
                    c.Append("(" & Esc(l) & ") Tj T*" & vbLf)
                Next
                c.Append("ET")
                objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & Num(pw) & " " & Num(ph) & "] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * p) & " 0 R >>")
                objs.Add("<< /Length " & c.Length & " >>" & vbLf & "stream" & vbLf & c.ToString() & vbLf & "endstream")
            Next
            Dim sb As New StringBuilder("%PDF-1.4" & vbLf), offs As New List(Of Integer)
            For i = 0 To objs.Count - 1
                offs.Add(sb.Length)
                sb.Append((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref = sb.Length
            sb.Append("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each o In offs
                sb.Append(o.ToString("D10") & " 00000 n " & vbLf)
            Next
            sb.Append("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            IO.File.WriteAllBytes(path, Latin1.GetBytes(sb.ToString()))
        End Sub

        ''' <summary>
        ''' The file gets XML text in which every cell is typed String, not the binary XLS workbook
        ''' DevExpress writes, so numbers and dates arrive in the sheet as text.
        ''' </summary>
        Sub WriteXml(path As String, rows As List(Of String()))
            Dim sb As New StringBuilder("<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf &
                "<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet""><Worksheet ss:Name=""Tabelle1""><Table>" & vbCrLf)
            For Each r In rows
                sb.Append("<Row>")
                For Each t In r
                    sb.Append("<Cell><Data ss:Type=""String"">").Append(Security.SecurityElement.Escape(t)).Append("</Data></Cell>")
                Next
                sb.Append("</Row>" & vbCrLf)
            Next
            sb.Append("</Table></Worksheet></Workbook>" & vbCrLf)
            IO.File.WriteAllText(path, sb.ToString(), New UTF8Encoding(False))
        End Sub
    End Module
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Enum FixedStyle
        None
        Left
    End Enum

    Public Class OptionsColumn
        Friend Col As GridColumn
        Private _allowEdit As Boolean = True, _readOnly As Boolean
        Public Property Printable As DefaultBoolean
        Public Property AllowEdit As Boolean
            Get
                Return _allowEdit
            End Get
            Set(value As Boolean)
                _allowEdit = value : Col.Changed()
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value : Col.Changed()
            End Set
        End Property
    End Class

    Public Class GridColumnSummaryItem
        Public Property SummaryType As SummaryItemType
        Public Property DisplayFormat As String
    End Class

    ''' <summary>A column; Visible and VisibleIndex go together (VisibleIndex -1 = hidden).</summary>
    Public Class GridColumn
        Inherits Component
        Friend View As GridView
        Friend DgvCol As DataGridViewColumn
        Friend _width As Integer = 75
        Private _caption As String = "", _field As String = "", _tip As String
        Private _visible As Boolean, _index As Integer = -1, _fixed As FixedStyle
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property OptionsColumn As New OptionsColumn With {.Col = Me}
        Public ReadOnly Property SummaryItem As New GridColumnSummaryItem
        Public Property Name As String

        Friend Sub Changed()
            View?.ColumnChanged()
        End Sub
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value : Changed()
            End Set
        End Property
        Public Property FieldName As String
            Get
                Return _field
            End Get
            Set(value As String)
                _field = value : Changed()
            End Set
        End Property
        Public Property ToolTip As String
            Get
                Return _tip
            End Get
            Set(value As String)
                _tip = value : Changed()
            End Set
        End Property
        Public Property Fixed As FixedStyle
            Get
                Return _fixed
            End Get
            Set(value As FixedStyle)
                _fixed = value : Changed()
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value : Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If value AndAlso _index < 0 Then
                    _index = If(View Is Nothing, 0, View.Columns.Where(Function(c) c.Visible).Select(Function(c) c.VisibleIndex + 1).DefaultIfEmpty(0).Max())
                End If
                If Not value Then _index = -1
                _visible = value : Changed()
            End Set
        End Property
        Public Property VisibleIndex As Integer
            Get
                Return _index
            End Get
            Set(value As Integer)
                _index = value : _visible = value >= 0 : Changed()
            End Set
        End Property
        Public Overrides Function ToString() As String
            Return If(String.IsNullOrEmpty(_caption), _field, _caption)
        End Function
    End Class

    ''' <summary>The view's columns; Item(String) finds a column by FieldName (else Name), Nothing when absent.</summary>
    Public Class GridColumnCollection
        Inherits OwnedCollection(Of GridColumn)
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return If(Me.FirstOrDefault(Function(c) c.FieldName = fieldName),
                       If(Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)),
                          Me.FirstOrDefault(Function(c) c.Name = fieldName)))
            End Get
        End Property
        ''' <summary>Adds a new (hidden) column.</summary>
        Public Overloads Function Add() As GridColumn
            Dim c As New GridColumn()
            Add(c)
            Return c
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Enum ShowFilterPanelMode
        [Default]
        Never
    End Enum
    Public Class BaseView
        Inherits Component
    End Class
    ''' <summary>
    ''' These arguments carry nothing in this stub, so a handler must read FocusedRowHandle from the
    ''' view; DevExpress's arguments carry the previous and the new focused row handle.
    ''' </summary>
    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
    End Class
    Public Class PrintInitializeEventArgs
        Inherits EventArgs
        Public Sub New(ps As PrintingSystemBase)
            PrintingSystem = ps
        End Sub
        Public ReadOnly Property PrintingSystem As PrintingSystemBase
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Printing
    Public Class PrintRowEventArgs
        Inherits EventArgs
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
    Public Class GridHitInfo
        Public Property Column As GridColumn
        Public Property RowHandle As Integer
        Public Property InRowCell As Boolean
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum DrawFocusRectStyle
        [Default]
    End Enum
    ''' <summary>
    ''' SyncColumns applies only EvenRow, OddRow, HeaderPanel and FocusedRow; Empty, FocusedCell,
    ''' HideSelectionRow and SelectedRow are only stored here, whereas DevExpress paints with each
    ''' of them.
    ''' </summary>
    Public Class GridViewAppearances
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
    End Class
    ''' <summary>Colours the handler sets for one row; the grid paints the row's cells with them.</summary>
    Public Class RowStyleEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class
    Public Class GridViewPrintAppearances
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
    End Class
    Public Class GridOptionsBehavior
        Public Property AllowAddRows As DefaultBoolean
        Public Property AllowDeleteRows As DefaultBoolean
        Public Property Editable As Boolean = True
    End Class
    Public Class GridOptionsPrint
        Public Property AllowMultilineHeaders As Boolean
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property RtfPageFooter As String
        Public Property RtfPageHeader As String
    End Class
    Public Class GridOptionsSelection
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property UseIndicatorForSelection As Boolean = True
    End Class
    Public Class GridOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ColumnHeaderAutoHeight As DefaultBoolean
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        Public Property ShowFooter As Boolean
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property ShowVerticalLines As DefaultBoolean
    End Class

    ''' <summary>The grid's view: columns, focused row, row access, summaries and exports.
    ''' With no columns, binding a data source creates one visible column per field (Name "col" + field).</summary>
    Public Class GridView
        Inherits BaseView
        Implements ISupportInitialize
        Private Const Invalid As Integer = Integer.MinValue
        Private _control As GridControl, _init As Integer, _syncing, _pending As Boolean, _focused As Integer = Invalid
        Private _list As IBindingList, _footerPending As Boolean
        Public ReadOnly Property Columns As New GridColumnCollection
        ''' <summary>
        ''' GroupSummary is only stored and the view has no grouping, so no group rows or group
        ''' summaries appear, and ShowGroupPanel shows no panel here although DevExpress shows one
        ''' by default.
        ''' </summary>
        Public ReadOnly Property GroupSummary As New Collection(Of GridGroupSummaryItem)
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property AppearancePrint As New GridViewPrintAppearances
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        ''' <summary>
        ''' OptionsPrint and AppearancePrint are only stored, so the exports add no RTF page header
        ''' or footer and no row colours; DevExpress applies them when printing and exporting.
        ''' </summary>
        Public ReadOnly Property OptionsPrint As New GridOptionsPrint
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public Property Name As String
        Public Property DetailHeight As Integer
        Public Property FixedLineWidth As Integer
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Event FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs)
        Public Event PrintInitialize(sender As Object, e As PrintInitializeEventArgs)
        Public Event BeforePrintRow(sender As Object, e As PrintRowEventArgs)
        Public Event RowStyle(sender As Object, e As RowStyleEventArgs)

        Public Sub New()
            Columns.Added = Sub(c)
                                c.View = Me : ColumnChanged()
                            End Sub
            Columns.Removed = Sub(c)
                                  c.View = Nothing : ColumnChanged()
                              End Sub
        End Sub
        Public Property GridControl As GridControl
            Get
                Return _control
            End Get
            Set(value As GridControl)
                If _control Is value Then Return
                _control = value : Bind()
            End Set
        End Property
        Private ReadOnly Property Grid As DataGridView
            Get
                Return _control?.Grid
            End Get
        End Property

        ' ---- binding and column sync ----
        Friend Sub Bind()
            Dim g = Grid
            If g Is Nothing OrElse _init > 0 Then Return
            Dim ds = _control.DataSource
            _syncing = True
            Try
                g.DataSource = Nothing
                g.Columns.Clear()
                For Each c In Columns
                    c.DgvCol = Nothing
                Next
                If ds IsNot Nothing AndAlso Columns.Count = 0 Then
                    _init += 1
                    For Each p As PropertyDescriptor In ListBindingHelper.GetListItemProperties(ds)
                        If p.PropertyType IsNot GetType(Byte()) AndAlso GetType(IList).IsAssignableFrom(p.PropertyType) Then Continue For
                        Columns.Add(New GridColumn With {.FieldName = p.Name, .Name = "col" & p.Name, .VisibleIndex = Columns.Count})
                    Next
                    _init -= 1
                End If
                If g.BindingContext Is Nothing Then g.BindingContext = New BindingContext()
                SyncColumns()
                g.DataSource = ds
                If _list IsNot Nothing Then RemoveHandler _list.ListChanged, AddressOf ListChanged
                _list = TryCast(If(ds Is Nothing, Nothing, ListBindingHelper.GetList(ds)), IBindingList)
                If _list IsNot Nothing Then AddHandler _list.ListChanged, AddressOf ListChanged
            Finally
                _syncing = False
            End Try
            If g.CurrentCell Is Nothing AndAlso g.Rows.Count > 0 Then FocusedRowHandle = 0
            UpdateFooter()
            CheckFocus()
        End Sub
        ''' <summary>The footer's summaries follow rows changed in the data source.</summary>
        Private Sub ListChanged(sender As Object, e As ListChangedEventArgs)
            If _footerPending OrElse _control Is Nothing OrElse Not _control.IsHandleCreated Then Return
            _footerPending = True
            _control.BeginInvoke(New MethodInvoker(Sub()
                                                       _footerPending = False
                                                       UpdateFooter()
                                                   End Sub))
        End Sub
        Friend Sub ColumnChanged()
            If _control IsNot Nothing AndAlso _control.IsHandleCreated Then
                If _pending Then Return
                _pending = True
                _control.BeginInvoke(New MethodInvoker(Sub()
                                                           _pending = False : SyncColumns()
                                                       End Sub))
            Else
                SyncColumns()
            End If
        End Sub
        Private Function VisibleColumns() As List(Of GridColumn)
            Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
        End Function
        Private Shared Sub Style(st As DataGridViewCellStyle, a As AppearanceObject, Optional selection As Boolean = False)
            If selection Then
                If Not a.BackColor.IsEmpty Then st.SelectionBackColor = a.BackColor
                If Not a.ForeColor.IsEmpty Then st.SelectionForeColor = a.ForeColor
            Else
                If Not a.BackColor.IsEmpty Then st.BackColor = a.BackColor
                If Not a.ForeColor.IsEmpty Then st.ForeColor = a.ForeColor
            End If
        End Sub
        Private Shared Function GridAlign(a As AppearanceObject) As DataGridViewContentAlignment
            If a.TextOptions.HAlignment = HorzAlignment.Default Then Return DataGridViewContentAlignment.NotSet
            Return CType(CInt(AppearanceObject.Align(a.TextOptions.HAlignment)), DataGridViewContentAlignment)
        End Function
        Friend Sub SyncColumns()
            Dim g = Grid
            If g Is Nothing OrElse _init > 0 Then Return
            Dim was = _syncing
            _syncing = True
            Try
                Dim props = If(_control.DataSource Is Nothing, Nothing, ListBindingHelper.GetListItemProperties(_control.DataSource))
                For i = g.Columns.Count - 1 To 0 Step -1
                    If Not Columns.Contains(TryCast(g.Columns(i).Tag, GridColumn)) Then g.Columns.RemoveAt(i)
                Next
                Dim fill = OptionsView.ColumnAutoWidth ' Fill allows no frozen columns: unfreeze first
                If Not fill Then g.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                For Each c In Columns
                    Dim dc = c.DgvCol
                    If dc Is Nothing OrElse dc.DataGridView IsNot g Then
                        Dim t = props?.Find(c.FieldName, True)?.PropertyType
                        If t Is GetType(Boolean) Then
                            dc = New DataGridViewCheckBoxColumn()
                        ElseIf t IsNot Nothing AndAlso (GetType(Image).IsAssignableFrom(t) OrElse t Is GetType(Byte())) Then
                            dc = New DataGridViewImageColumn()
                        Else
                            dc = New DataGridViewTextBoxColumn() With {.SortMode = DataGridViewColumnSortMode.Automatic}
                        End If
                        dc.Tag = c : c.DgvCol = dc : g.Columns.Add(dc)
                    End If
                    dc.DataPropertyName = c.FieldName
                    dc.HeaderText = c.ToString()
                    dc.ToolTipText = If(c.ToolTip, "")
                    dc.ReadOnly = c.OptionsColumn.ReadOnly OrElse Not c.OptionsColumn.AllowEdit OrElse Not OptionsBehavior.Editable
                    dc.Visible = c.Visible
                    If fill Then dc.FillWeight = Math.Max(1, c.Width) Else dc.Width = Math.Max(dc.MinimumWidth, c.Width)
                    If Not c.DisplayFormat.FormatString.Contains("{") Then dc.DefaultCellStyle.Format = c.DisplayFormat.FormatString
                    dc.DefaultCellStyle.Alignment = GridAlign(c.AppearanceCell)
                    dc.HeaderCell.Style.Alignment = GridAlign(c.AppearanceHeader)
                Next
                Dim order = VisibleColumns()
                Dim lastFixed = order.FindLastIndex(Function(c) c.Fixed = FixedStyle.Left)
                For i = 0 To order.Count - 1
                    If order(i).DgvCol.DisplayIndex <> i Then order(i).DgvCol.DisplayIndex = i
                    order(i).DgvCol.Frozen = Not fill AndAlso i <= lastFixed
                Next
                If fill Then g.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                g.RowHeadersVisible = OptionsView.ShowIndicator
                g.CellBorderStyle = If(OptionsView.ShowVerticalLines = DefaultBoolean.False, DataGridViewCellBorderStyle.SingleHorizontal, DataGridViewCellBorderStyle.Single)
                If OptionsView.EnableAppearanceEvenRow Then Style(g.RowsDefaultCellStyle, Appearance.EvenRow)
                If OptionsView.EnableAppearanceOddRow Then Style(g.AlternatingRowsDefaultCellStyle, Appearance.OddRow)
                Style(g.ColumnHeadersDefaultCellStyle, Appearance.HeaderPanel)
                Style(g.DefaultCellStyle, Appearance.FocusedRow, True)
            Finally
                _syncing = was
            End Try
            UpdateFooter()
        End Sub
        Friend Sub WidthChanged(dc As DataGridViewColumn)
            Dim c = TryCast(dc.Tag, GridColumn)
            If c IsNot Nothing AndAlso Not _syncing AndAlso Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None Then c._width = dc.Width
        End Sub
        Friend Sub FormatCell(e As DataGridViewCellFormattingEventArgs)
            Dim dc = Grid.Columns(e.ColumnIndex), c = TryCast(dc.Tag, GridColumn)
            ' RowStyle is raised here once for every formatted cell rather than once per row as in
            ' DevExpress, and only the back and fore colours the handler sets take effect.
            Dim rs As New RowStyleEventArgs(e.RowIndex)
            RaiseEvent RowStyle(Me, rs)
            Style(e.CellStyle, rs.Appearance)
            If c Is Nothing OrElse Not TypeOf dc Is DataGridViewTextBoxColumn OrElse e.Value Is Nothing OrElse IsDBNull(e.Value) Then Return
            If c.DisplayFormat.FormatString.Contains("{") Then
                e.Value = c.DisplayFormat.Format(e.Value) : e.FormattingApplied = True
            End If
        End Sub
        Friend Sub CheckFocus()
            Dim h = FocusedRowHandle
            If h = _focused Then Return
            _focused = h
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs())
        End Sub

        ' ---- rows ----
        Public ReadOnly Property RowCount As Integer
            Get
                Return If(Grid Is Nothing, 0, Grid.Rows.Count)
            End Get
        End Property
        Public ReadOnly Property DataRowCount As Integer
            Get
                Return RowCount
            End Get
        End Property
        Public Property FocusedRowHandle As Integer
            Get
                Dim g = Grid
                If g Is Nothing OrElse g.CurrentCell Is Nothing Then Return Invalid
                Return g.CurrentCell.RowIndex
            End Get
            Set(value As Integer)
                Dim g = Grid
                If g Is Nothing OrElse value < 0 OrElse value >= g.Rows.Count Then Return
                Dim col = g.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).FirstOrDefault()
                If col IsNot Nothing Then g.CurrentCell = g.Rows(value).Cells(col.Index)
                CheckFocus()
            End Set
        End Property
        Public Sub MoveFirst()
            FocusedRowHandle = 0
        End Sub
        Public Sub MoveNext()
            If FocusedRowHandle >= 0 Then FocusedRowHandle += 1
        End Sub
        Public Sub MovePrev()
            If FocusedRowHandle > 0 Then FocusedRowHandle -= 1
        End Sub
        Public Function GetVisibleRowHandle(rowVisibleIndex As Integer) As Integer
            Return If(rowVisibleIndex >= 0 AndAlso rowVisibleIndex < RowCount, rowVisibleIndex, Invalid)
        End Function
        ''' <summary>The list item shown in the row (a DataRowView for tables).</summary>
        Public Function GetRow(rowHandle As Integer) As Object
            If rowHandle < 0 OrElse rowHandle >= RowCount Then Return Nothing
            Return Grid.Rows(rowHandle).DataBoundItem
        End Function
        Public Function GetFocusedRow() As Object
            Return GetRow(FocusedRowHandle)
        End Function
        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Return TryCast(GetRow(rowHandle), DataRowView)?.Row
        End Function
        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(FocusedRowHandle)
        End Function
        ''' <summary>Index of the row's item in the data source (its DataTable row index for tables).</summary>
        Public Function GetDataSourceRowIndex(rowHandle As Integer) As Integer
            Dim item = GetRow(rowHandle)
            If item Is Nothing Then Return -1
            If TypeOf item Is DataRowView Then
                Dim r = DirectCast(item, DataRowView).Row
                Return r.Table.Rows.IndexOf(r)
            End If
            Dim list = TryCast(ListBindingHelper.GetList(_control.DataSource), IList)
            Return If(list Is Nothing, rowHandle, list.IndexOf(item))
        End Function
        ''' <summary>column: a GridColumn or a field name.</summary>
        Public Function GetRowCellValue(rowHandle As Integer, column As Object) As Object
            Dim item = GetRow(rowHandle)
            If item Is Nothing Then Return Nothing
            Dim c = If(TryCast(column, GridColumn), Columns(CStr(column)))
            Dim field = If(c Is Nothing, CStr(column), c.FieldName)
            Dim p = TypeDescriptor.GetProperties(item).Find(field, True)
            If p IsNot Nothing Then Return p.GetValue(item)
            If c?.DgvCol IsNot Nothing AndAlso c.DgvCol.DataGridView Is Grid Then Return Grid.Rows(rowHandle).Cells(c.DgvCol.Index).Value
            Return Nothing
        End Function
        Public Sub RefreshData()
            Dim g = Grid
            If g Is Nothing Then Return
            ' plain lists do not report changes themselves
            If g.DataSource IsNot Nothing AndAlso g.BindingContext IsNot Nothing AndAlso Not TypeOf ListBindingHelper.GetList(g.DataSource) Is IBindingList Then
                TryCast(g.BindingContext(g.DataSource), CurrencyManager)?.Refresh()
            End If
            SyncColumns()
            g.Invalidate()
            CheckFocus()
        End Sub
        Public Function CalcHitInfo(pt As Point) As GridHitInfo
            Dim hi As New GridHitInfo With {.RowHandle = Invalid}
            If Grid Is Nothing Then Return hi
            Dim t = Grid.HitTest(pt.X, pt.Y)
            If t.RowIndex >= 0 Then hi.RowHandle = t.RowIndex
            hi.InRowCell = t.Type = DataGridViewHitTestType.Cell
            If t.ColumnIndex >= 0 Then hi.Column = TryCast(Grid.Columns(t.ColumnIndex).Tag, GridColumn)
            Return hi
        End Function
        Public Function Focus() As Boolean
            Return Grid IsNot Nothing AndAlso Grid.Focus()
        End Function

        ' ---- summaries and export ----
        Friend Function SummaryText(c As GridColumn) As String
            ' Only Count, Sum, Min and Max are computed; any other type formats Nothing, so its
            ' text holds just the DisplayFormat's literal parts, while DevExpress also computes
            ' Average.
            Dim v As Object = Nothing, type = c.SummaryItem.SummaryType
            If type = SummaryItemType.Count Then v = RowCount
            If type = SummaryItemType.Sum Then
                Dim s As Decimal = 0
                For h = 0 To RowCount - 1
                    Dim x = GetRowCellValue(h, c)
                    If x IsNot Nothing AndAlso Not IsDBNull(x) AndAlso IsNumeric(x) Then s += CDec(x)
                Next
                v = s
            End If
            If type = SummaryItemType.Min OrElse type = SummaryItemType.Max Then
                For h = 0 To RowCount - 1
                    Dim x = GetRowCellValue(h, c)
                    If x Is Nothing OrElse IsDBNull(x) Then Continue For
                    Try
                        Dim cmp = If(v Is Nothing, 0, Comparer.Default.Compare(x, v))
                        If v Is Nothing OrElse (cmp < 0) = (type = SummaryItemType.Min) AndAlso cmp <> 0 Then v = x
                    Catch ex As ArgumentException
                    End Try
                Next
            End If
            Try
                Return String.Format(If(String.IsNullOrEmpty(c.SummaryItem.DisplayFormat), "{0}", c.SummaryItem.DisplayFormat), v)
            Catch ex As FormatException
                Return CStr(v)
            End Try
        End Function
        Friend Sub UpdateFooter()
            Dim f = _control?.Footer
            If f Is Nothing Then Return
            ' All summaries share one label docked under the grid, joined by five spaces, instead
            ' of each appearing under its own column as in DevExpress's footer.
            f.Text = String.Join("     ", VisibleColumns().Where(Function(c) c.SummaryItem.SummaryType <> SummaryItemType.None).Select(Function(c) SummaryText(c)))
            f.Visible = OptionsView.ShowFooter AndAlso f.Text <> ""
        End Sub
        Private Function ExportRows(ps As PrintingSystemBase) As List(Of String())
            RaiseEvent PrintInitialize(Me, New PrintInitializeEventArgs(ps))
            Dim cols = VisibleColumns().Where(Function(c) c.OptionsColumn.Printable <> DefaultBoolean.False).ToList()
            Dim rows As New List(Of String()) From {cols.Select(Function(c) c.ToString()).ToArray()}
            For h = 0 To RowCount - 1
                ' The arguments here carry no row data, so a BeforePrintRow handler cannot tell
                ' which row comes next, unlike DevExpress's arguments.
                RaiseEvent BeforePrintRow(Me, New PrintRowEventArgs())
                Dim hh = h
                rows.Add(cols.Select(Function(c)
                                         Dim v = GetRowCellValue(hh, c)
                                         Return If(TypeOf v Is Image OrElse TypeOf v Is Byte(), "", c.DisplayFormat.Format(v))
                                     End Function).ToArray())
            Next
            If cols.Any(Function(c) c.SummaryItem.SummaryType <> SummaryItemType.None) Then
                rows.Add(cols.Select(Function(c) If(c.SummaryItem.SummaryType = SummaryItemType.None, "", SummaryText(c))).ToArray())
            End If
            Return rows
        End Function
        ''' <summary>Writes the visible rows and printable columns as a PDF of text lines.</summary>
        Public Sub ExportToPdf(filePath As String)
            Dim ps As New PrintingSystemBase()
            GridExport.WritePdf(filePath, ExportRows(ps), ps.PageSettings)
        End Sub
        ''' <summary>Writes the visible rows and printable columns as SpreadsheetML (Excel XML).</summary>
        Public Sub ExportToXls(filePath As String)
            GridExport.WriteXml(filePath, ExportRows(New PrintingSystemBase()))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init += 1
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _init = Math.Max(0, _init - 1)
            If _init = 0 Then Bind()
        End Sub
    End Class
End Namespace
