' Part of the DevExpress stand-in (see Utils.vb): DevExpress isn't served, so these types run on plain WinForms.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid
    Public Enum ColumnSortMode
        [Default]
        Value
    End Enum

    ''' <summary>
    ''' Shows the rows of its DataSource in the main view's visible columns. The rows stay as shown,
    ''' for GetFocusedRow, GetSelectedRows and GetRow, until the next RefreshDataSource.
    ''' </summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly _list As New ListView With {.View = View.Details, .FullRowSelect = True, .HideSelection = False, .Dock = DockStyle.Fill}
        Private _dataSource As Object
        Private _focusedRow As Integer = -1
        Friend Rows As New List(Of Object)

        Public Sub New()
            Controls.Add(_list)
            AddHandler _list.SelectedIndexChanged, AddressOf List_SelectedIndexChanged
            AddHandler _list.Click, Sub() If MainView IsNot Nothing Then MainView.RaiseClick()
        End Sub

        Public Property DataMember As String
        Public Property MainView As BaseView
        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public Property MenuManager As Object
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property AllowRestoreSelectionAndFocusedRow As DefaultBoolean

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                RefreshDataSource()
            End Set
        End Property

        Friend ReadOnly Property FocusedRow As Integer
            Get
                Return _focusedRow
            End Get
        End Property

        Friend ReadOnly Property SelectedRows As Integer()
            Get
                Return _list.SelectedIndices.Cast(Of Integer)().ToArray()
            End Get
        End Property

        Private ReadOnly Property VisibleColumns As List(Of GridColumn)
            Get
                Dim view As ColumnView = TryCast(MainView, ColumnView)
                If view Is Nothing Then Return New List(Of GridColumn)
                Return view.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
            End Get
        End Property

        ''' <summary>Reads the rows again; the focused row stays where it was, within the new rows.</summary>
        Public Sub RefreshDataSource()
            Dim fresh As New List(Of Object)
            ' Only an IEnumerable source yields rows, so a DataTable, which binds through
            ' IListSource, shows no rows here, and DataMember is never read; a DevExpress
            ' GridControl binds both.
            If TypeOf _dataSource Is IEnumerable Then fresh.AddRange(CType(_dataSource, IEnumerable).Cast(Of Object)())
            Dim columns As List(Of GridColumn) = VisibleColumns
            If _list.Columns.Count <> columns.Count Then
                _list.Columns.Clear()
                For Each column As GridColumn In columns
                    _list.Columns.Add(column.Caption, If(column.Width > 0, column.Width, 120))
                Next
                Dim view As Views.Grid.GridView = TryCast(MainView, Views.Grid.GridView)
                _list.MultiSelect = view IsNot Nothing AndAlso view.OptionsSelection.MultiSelect
            End If
            ' Rows are compared with Equals, so when the same row objects come back with changed
            ' property values the old cell text stays; DevExpress's RefreshDataSource reads the
            ' values again.
            If Not fresh.SequenceEqual(Rows) Then
                Rows = fresh
                _list.BeginUpdate()
                _list.Items.Clear()
                For Each row As Object In Rows
                    _list.Items.Add(New ListViewItem(columns.Select(Function(c) CellText(row, c)).ToArray()))
                Next
                _list.EndUpdate()
            End If
            FocusRow(Math.Min(Math.Max(_focusedRow, 0), Rows.Count - 1))
        End Sub

        Private Shared Function CellText(row As Object, column As GridColumn) As String
            Dim field As Reflection.PropertyInfo = row.GetType().GetProperty(column.FieldName)
            If field Is Nothing Then Return ""
            ' Cells show the property's plain Convert.ToString text; DisplayFormat, ColumnEdit and
            ' AppearanceCell have no effect here, while DevExpress formats and draws cells through
            ' them.
            Return Convert.ToString(field.GetValue(row, Nothing))
        End Function

        Private Sub FocusRow(rowHandle As Integer)
            Dim previous As Integer = _focusedRow
            _focusedRow = rowHandle
            If rowHandle >= 0 AndAlso _list.SelectedIndices.Count = 0 Then _list.Items(rowHandle).Selected = True
            If previous <> rowHandle AndAlso TypeOf MainView Is ColumnView Then
                CType(MainView, ColumnView).RaiseFocusedRowChanged(previous, rowHandle)
            End If
        End Sub

        Private Sub List_SelectedIndexChanged(sender As Object, e As EventArgs)
            If _list.SelectedIndices.Count = 0 Then Return
            If _list.FocusedItem IsNot Nothing AndAlso _list.FocusedItem.Selected Then
                FocusRow(_list.FocusedItem.Index)
            Else
                FocusRow(_list.SelectedIndices(0))
            End If
        End Sub

        ''' <summary>Writes the rows as shown, under the visible columns' captions, to an .xlsx file.</summary>
        Public Sub ExportToXlsx(filePath As String)
            Dim columns As List(Of GridColumn) = VisibleColumns
            Using package As New OfficeOpenXml.ExcelPackage()
                Dim sheet As OfficeOpenXml.ExcelWorksheet = package.Workbook.Worksheets.Add("Sheet1")
                For c As Integer = 0 To columns.Count - 1
                    sheet.Cells(1, c + 1).Value = columns(c).Caption
                    For r As Integer = 0 To Rows.Count - 1
                        ' Every cell is written as CellText's string, so numbers and dates land as
                        ' text without formats, unlike DevExpress's data-aware XLSX export, which
                        ' keeps value types.
                        sheet.Cells(r + 2, c + 1).Value = CellText(Rows(r), columns(c))
                    Next
                Next
                package.SaveAs(New IO.FileInfo(filePath))
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RefreshDataSource()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class GridColumn
        Inherits Component
        Public Property Caption As String
        Public Property FieldName As String
        Public Property Name As String
        ''' <summary>
        ''' Visible and VisibleIndex are independent here: a visible column with VisibleIndex -1
        ''' sorts first, and a hidden one keeps its index; in DevExpress setting either updates the
        ''' other.
        ''' </summary>
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer
        Public Property MinWidth As Integer
        Public Property ColumnEdit As RepositoryItem
        Public Property SortMode As ColumnSortMode
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New ViewOptions
    End Class

    Public Class LayoutViewColumn
        Inherits GridColumn
        Public Property LayoutViewField As Views.Layout.LayoutViewField
    End Class

    Public Class GridColumnSortInfo
        ''' <summary>
        ''' Both arguments are dropped and SortInfo is never read, so rows keep the source order;
        ''' DevExpress's grid sorts by the column and order given.
        ''' </summary>
        Public Sub New(column As GridColumn, sortOrder As Data.ColumnSortOrder)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Enum ScrollVisibility
        Auto
        Never
    End Enum

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs

        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub

        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
    End Class

    ''' <summary>The behaviour, view, find, detail, selection and column options; only MultiSelect acts.</summary>
    Public Class ViewOptions
        Public Property AllowAddRows As DefaultBoolean
        Public Property AllowDeleteRows As DefaultBoolean
        Public Property Editable As Boolean
        Public Property [ReadOnly] As Boolean
        Public Property AllowIncrementalSearch As Boolean
        Public Property AutoUpdateTotalSummary As Boolean
        Public Property EnableMasterViewMode As Boolean
        Public Property AlwaysVisible As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property RowAutoHeight As Boolean
        Public Property MultiSelect As Boolean
    End Class

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public Event Click As EventHandler

        Public Property Name As String
        Public Property GridControl As GridControl

        Friend Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ColumnView
        Inherits BaseView

        Public Event FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs)

        Public ReadOnly Property Columns As New List(Of GridColumn)

        Friend Sub RaiseFocusedRowChanged(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prevFocusedRowHandle, focusedRowHandle))
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Class GridViewAppearances
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
    End Class

    Public Class GridView
        Inherits ColumnView

        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsBehavior As New ViewOptions
        Public ReadOnly Property OptionsDetail As New ViewOptions
        Public ReadOnly Property OptionsFind As New ViewOptions
        Public ReadOnly Property OptionsSelection As New ViewOptions
        Public ReadOnly Property OptionsView As New ViewOptions
        Public ReadOnly Property SortInfo As New List(Of GridColumnSortInfo)
        Public Property VertScrollVisibility As ScrollVisibility

        Public Function GetRow(rowHandle As Integer) As Object
            If GridControl Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= GridControl.Rows.Count Then Return Nothing
            Return GridControl.Rows(rowHandle)
        End Function

        Public Function GetFocusedRow() As Object
            If GridControl Is Nothing Then Return Nothing
            Return GetRow(GridControl.FocusedRow)
        End Function

        Public Function GetSelectedRows() As Integer()
            If GridControl Is Nothing Then Return New Integer() {}
            Return GridControl.SelectedRows
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Card
    ''' <summary>
    ''' Card and layout views render as the same detail list as a GridView, one row per record, and
    ''' only a GridView's MultiSelect is read; DevExpress draws these views as cards.
    ''' </summary>
    Public Class CardView
        Inherits ColumnView
        Public Property FocusedCardTopFieldIndex As Integer
    End Class
End Namespace

Namespace DevExpress.XtraLayout
    Public Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String
        Public Property Location As Point
        Public Property Size As Size

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Layout
    Public Class LayoutViewField
        Inherits XtraLayout.BaseLayoutItem
        Public Property EditorPreferredWidth As Integer
        Public Property TextSize As Size
    End Class

    Public Class LayoutViewCard
        Inherits XtraLayout.BaseLayoutItem
        Public Property ExpandButtonLocation As GroupElementLocation
        Public ReadOnly Property Items As New List(Of XtraLayout.BaseLayoutItem)
    End Class

    Public Class LayoutView
        Inherits ColumnView
        Public Property TemplateCard As LayoutViewCard
    End Class
End Namespace
