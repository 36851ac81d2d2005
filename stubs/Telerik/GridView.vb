' Stand-in for Telerik WinControls (a plain stand-in built on WinForms). RadGridView is a panel holding a
' WinForms DataGridView. Rows and cells are read from and written to the bound list itself (a DataTable's
' view), so the code sees the data at once, whether or not the DataGridView has made its rows yet; the
' DataGridView shows and edits the same list. Cells of unbound columns (such as command captions) are kept
' per row.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls

Namespace Telerik.WinControls.UI

	''' <summary>The arguments of CellEndEdit: the cell's row and column.</summary>
	Public Class GridViewCellEventArgs
		Inherits EventArgs

		Public Sub New(ByVal row As GridViewRowInfo, ByVal column As GridViewDataColumn, ByVal rowIndex As Integer, ByVal columnIndex As Integer)
			Me.Row = row
			Me.Column = column
			Me.RowIndex = rowIndex
			Me.ColumnIndex = columnIndex
		End Sub

		Public ReadOnly Property Row As GridViewRowInfo
		Public ReadOnly Property Column As GridViewDataColumn
		Public ReadOnly Property RowIndex As Integer
		Public ReadOnly Property ColumnIndex As Integer

		Public ReadOnly Property Value As Object
			Get
				If Row Is Nothing OrElse Column Is Nothing Then Return Nothing
				Return Row.Cells(Column.Index).Value
			End Get
		End Property

	End Class

	''' <summary>The arguments of CellBeginEdit: the cell's row and column; Cancel stops the edit.</summary>
	Public Class GridViewCellCancelEventArgs
		Inherits CancelEventArgs

		Public Sub New(ByVal row As GridViewRowInfo, ByVal column As GridViewDataColumn, ByVal rowIndex As Integer, ByVal columnIndex As Integer)
			Me.Row = row
			Me.Column = column
			Me.RowIndex = rowIndex
			Me.ColumnIndex = columnIndex
		End Sub

		Public ReadOnly Property Row As GridViewRowInfo
		Public ReadOnly Property Column As GridViewDataColumn
		Public ReadOnly Property RowIndex As Integer
		Public ReadOnly Property ColumnIndex As Integer

	End Class

	''' <summary>The arguments of CurrentRowChanged.</summary>
	Public Class CurrentRowChangedEventArgs
		Inherits EventArgs

		Private ReadOnly _CurrentRow As GridViewRowInfo

		Public Sub New(ByVal currentRow As GridViewRowInfo)
			_CurrentRow = currentRow
		End Sub

		Public ReadOnly Property CurrentRow As GridViewRowInfo
			Get
				Return _CurrentRow
			End Get
		End Property

	End Class

	''' <summary>The arguments of DataBindingComplete.</summary>
	Public Class GridViewBindingCompleteEventArgs
		Inherits EventArgs

		Private ReadOnly _ListChangedType As ListChangedType

		Public Sub New(ByVal listChangedType As ListChangedType)
			_ListChangedType = listChangedType
		End Sub

		Public ReadOnly Property ListChangedType As ListChangedType
			Get
				Return _ListChangedType
			End Get
		End Property

	End Class

	Public Delegate Sub GridViewCellEventHandler(ByVal sender As Object, ByVal e As GridViewCellEventArgs)
	Public Delegate Sub GridViewCellCancelEventHandler(ByVal sender As Object, ByVal e As GridViewCellCancelEventArgs)
	Public Delegate Sub CurrentRowChangedEventHandler(ByVal sender As Object, ByVal e As CurrentRowChangedEventArgs)
	Public Delegate Sub GridViewBindingCompleteEventHandler(ByVal sender As Object, ByVal e As GridViewBindingCompleteEventArgs)

	''' <summary>
	''' The table element of a grid: GridElement and GetChildAt(0). BeginUpdate/EndUpdate hold back and
	''' then redraw the grid.
	''' </summary>
	Public Class GridTableElement
		Inherits RadElement

		Private ReadOnly _Grid As RadGridView

		Friend Sub New(ByVal grid As RadGridView)
			_Grid = grid
		End Sub

		Public Property CellSpacing As Integer

		Public Sub BeginUpdate()
			_Grid.SuspendLayout()
		End Sub

		Public Sub EndUpdate()
			EndUpdate(True)
		End Sub

		Public Sub EndUpdate(ByVal performUpdate As Boolean)
			_Grid.ResumeLayout(performUpdate)
			If performUpdate Then _Grid.Invalidate(True)
		End Sub

	End Class

	''' <summary>A cell as the grid shows it: the sender of CommandCellClick and the grid's CurrentCell.</summary>
	Public Class GridCellElement
		Inherits RadElement

		Private ReadOnly _RowIndex As Integer
		Private ReadOnly _ColumnIndex As Integer

		Friend Sub New(ByVal rowIndex As Integer, ByVal columnIndex As Integer)
			_RowIndex = rowIndex
			_ColumnIndex = columnIndex
		End Sub

		Public ReadOnly Property RowIndex As Integer
			Get
				Return _RowIndex
			End Get
		End Property

		Public ReadOnly Property ColumnIndex As Integer
			Get
				Return _ColumnIndex
			End Get
		End Property

	End Class

	''' <summary>A cell of a row: its Value is the row's field (bound column) or the row's own value (unbound).</summary>
	Public Class GridViewCellInfo

		Private ReadOnly _Row As GridViewRowInfo
		Private ReadOnly _Column As GridViewDataColumn

		Friend Sub New(ByVal row As GridViewRowInfo, ByVal column As GridViewDataColumn)
			_Row = row
			_Column = column
		End Sub

		Public ReadOnly Property ColumnInfo As GridViewDataColumn
			Get
				Return _Column
			End Get
		End Property

		Public ReadOnly Property RowInfo As GridViewRowInfo
			Get
				Return _Row
			End Get
		End Property

		Public Property Value As Object
			Get
				Return _Row.GetValue(_Column)
			End Get
			Set(ByVal value As Object)
				_Row.SetValue(_Column, value)
			End Set
		End Property

	End Class

	''' <summary>The cells of a row, by column index or by column name.</summary>
	Public Class GridViewCellInfoCollection

		Private ReadOnly _Row As GridViewRowInfo

		Friend Sub New(ByVal row As GridViewRowInfo)
			_Row = row
		End Sub

		Default Public ReadOnly Property Item(ByVal index As Integer) As GridViewCellInfo
			Get
				Return New GridViewCellInfo(_Row, _Row.Grid.Columns(index))
			End Get
		End Property

		Default Public ReadOnly Property Item(ByVal name As String) As GridViewCellInfo
			Get
				Return New GridViewCellInfo(_Row, _Row.Grid.ColumnOrField(name))
			End Get
		End Property

		Public ReadOnly Property Count As Integer
			Get
				Return _Row.Grid.Columns.Count
			End Get
		End Property

	End Class

	''' <summary>A row of the grid, standing for one item of the bound list.</summary>
	Public Class GridViewRowInfo

		Private ReadOnly _Grid As RadGridView
		Private ReadOnly _DataBoundItem As Object
		Private ReadOnly _Cells As GridViewCellInfoCollection
		Private ReadOnly _Unbound As New Dictionary(Of GridViewDataColumn, Object)
		Private _Height As Integer = -1

		Friend Sub New(ByVal grid As RadGridView, ByVal dataBoundItem As Object)
			_Grid = grid
			_DataBoundItem = dataBoundItem
			_Cells = New GridViewCellInfoCollection(Me)
		End Sub

		Friend ReadOnly Property Grid As RadGridView
			Get
				Return _Grid
			End Get
		End Property

		Public ReadOnly Property Cells As GridViewCellInfoCollection
			Get
				Return _Cells
			End Get
		End Property

		''' <summary>The row's position in the grid's Rows, or -1 once the item has left the list.</summary>
		Friend ReadOnly Property Index As Integer
			Get
				Return _Grid.IndexOfItem(_DataBoundItem)
			End Get
		End Property

		Public Property Height As Integer
			Get
				Return _Height
			End Get
			Set(ByVal value As Integer)
				_Height = value
				_Grid.ApplyRowHeight(Me)
			End Set
		End Property

		Friend Function GetValue(ByVal column As GridViewDataColumn) As Object
			If _Unbound.ContainsKey(column) Then Return _Unbound(column)
			Dim field As PropertyDescriptor = _Grid.FieldOf(column)
			If field Is Nothing Then Return Nothing
			Return field.GetValue(_DataBoundItem)
		End Function

		''' <summary>
		''' Writes the value to the bound item's field; a value that the field cannot hold (such as text in a
		''' number field) is kept for the cell alone, as it is for an unbound column.
		''' </summary>
		Friend Sub SetValue(ByVal column As GridViewDataColumn, ByVal value As Object)
			Dim field As PropertyDescriptor = _Grid.FieldOf(column)
			If field IsNot Nothing Then
				Try
					Dim rowView As DataRowView = TryCast(_DataBoundItem, DataRowView)
					If rowView IsNot Nothing Then
						rowView.Row(field.Name) = If(value, DBNull.Value)
					Else
						field.SetValue(_DataBoundItem, value)
					End If
					_Unbound.Remove(column)
					_Grid.RedrawRow(Me)
					Return
				Catch ex As ArgumentException
					' The field's type cannot take the value: the cell keeps it below.
				Catch ex As FormatException
				Catch ex As InvalidCastException
				End Try
			End If
			_Unbound(column) = value
			_Grid.RedrawRow(Me)
		End Sub

		''' <summary>Whether the cell holds a value of its own rather than the bound field's.</summary>
		Friend Function HasOwnValue(ByVal column As GridViewDataColumn) As Boolean
			Return _Unbound.ContainsKey(column)
		End Function

	End Class

	''' <summary>A row of data.</summary>
	Public Class GridViewDataRowInfo
		Inherits GridViewRowInfo

		Friend Sub New(ByVal grid As RadGridView, ByVal dataBoundItem As Object)
			MyBase.New(grid, dataBoundItem)
		End Sub

	End Class

	''' <summary>
	''' The rows of the grid, one per item of the bound list. On a grid with no data source, Add and Clear
	''' fill a table of the grid's own.
	''' </summary>
	Public Class GridViewRowCollection
		Implements IEnumerable(Of GridViewRowInfo)

		Private ReadOnly _Grid As RadGridView

		Friend Sub New(ByVal grid As RadGridView)
			_Grid = grid
		End Sub

		Public ReadOnly Property Count As Integer
			Get
				Return _Grid.ItemCount
			End Get
		End Property

		Default Public ReadOnly Property Item(ByVal index As Integer) As GridViewRowInfo
			Get
				Return _Grid.RowAt(index)
			End Get
		End Property

		''' <summary>Adds a row whose cells take the values in column order.</summary>
		Public Function Add(ByVal ParamArray values As Object()) As GridViewRowInfo
			Return _Grid.AddOwnRow(values)
		End Function

		Public Sub Clear()
			_Grid.ClearRows()
		End Sub

		Public Function GetEnumerator() As IEnumerator(Of GridViewRowInfo) Implements IEnumerable(Of GridViewRowInfo).GetEnumerator
			Dim rows As New List(Of GridViewRowInfo)
			For index As Integer = 0 To Count - 1
				rows.Add(Item(index))
			Next
			Return rows.GetEnumerator()
		End Function

		Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
			Return GetEnumerator()
		End Function

	End Class

	''' <summary>
	''' A data grid (a panel holding a WinForms DataGridView). DataSource takes a DataTable, DataView or
	''' other list; columns come from MasterGridViewTemplate.Columns and, with AutoGenerateColumns, one more
	''' per field that no column binds (numbers as decimal columns, the rest as text). Events are raised with
	''' the row and column indexes of Rows and Columns.
	''' </summary>
	Public Class RadGridView
		Inherits Panel
		Implements ISupportInitialize

		Private WithEvents _View As New DataGridView
		Private ReadOnly _Template As GridViewTemplate
		Private ReadOnly _Rows As GridViewRowCollection
		Private ReadOnly _RootElement As New RootRadElement
		Private ReadOnly _TableElement As GridTableElement
		Private ReadOnly _RowCache As New Dictionary(Of Object, GridViewRowInfo)
		Private ReadOnly _FieldColumns As New Dictionary(Of String, GridViewDataColumn)
		Private _DataSource As Object
		Private _List As IList
		Private _Fields As PropertyDescriptorCollection
		Private _OwnTable As DataTable
		Private _ViewDefinition As Object
		Private _ReadOnly As Boolean
		Private _EventDepth As Integer
		Private _CurrentRowIndex As Integer = -1
		Private _ClickedCurrentCell As Boolean

		Public Event CellBeginEdit As GridViewCellCancelEventHandler
		Public Event CellEndEdit As GridViewCellEventHandler
		Public Event CommandCellClick As EventHandler
		Public Event CurrentRowChanged As CurrentRowChangedEventHandler
		Public Event DataBindingComplete As GridViewBindingCompleteEventHandler

		Public Sub New()
			_Template = New GridViewTemplate(Me)
			_Rows = New GridViewRowCollection(Me)
			_TableElement = _RootElement.AddChild(New GridTableElement(Me))
			With _View
				.Dock = DockStyle.Fill
				.AutoGenerateColumns = False
				.SelectionMode = DataGridViewSelectionMode.CellSelect
				.MultiSelect = False
				.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
				.BackgroundColor = SystemColors.Window
				' The cells keep the usual colours whatever colour the grid control is given.
				.DefaultCellStyle.ForeColor = SystemColors.ControlText
				.DefaultCellStyle.BackColor = SystemColors.Window
				.ColumnHeadersDefaultCellStyle.ForeColor = SystemColors.ControlText
				.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
				.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
			End With
			Controls.Add(_View)
			ApplySettings()
		End Sub

#Region "Properties"

		Public ReadOnly Property MasterGridViewTemplate As GridViewTemplate
			Get
				Return _Template
			End Get
		End Property

		Public ReadOnly Property Columns As GridViewColumnCollection
			Get
				Return _Template.Columns
			End Get
		End Property

		Public ReadOnly Property Rows As GridViewRowCollection
			Get
				Return _Rows
			End Get
		End Property

		Public ReadOnly Property RowCount As Integer
			Get
				Return ItemCount
			End Get
		End Property

		Public ReadOnly Property GridElement As GridTableElement
			Get
				Return _TableElement
			End Get
		End Property

		Public ReadOnly Property RootElement As RootRadElement
			Get
				Return _RootElement
			End Get
		End Property

		Public Function GetChildAt(ByVal index As Integer) As RadElement
			Return _RootElement.GetChildAt(index)
		End Function

		Public Property ThemeName As String = String.Empty
		Public Property ShowGroupPanel As Boolean = True
		Public Property EnableHotTracking As Boolean = True

		Public Shadows Property AutoSize As Boolean

		Public Property ShowItemToolTips As Boolean
			Get
				Return _View.ShowCellToolTips
			End Get
			Set(ByVal value As Boolean)
				_View.ShowCellToolTips = value
			End Set
		End Property

		Public Property [ReadOnly] As Boolean
			Get
				Return _ReadOnly
			End Get
			Set(ByVal value As Boolean)
				_ReadOnly = value
				ApplySettings()
			End Set
		End Property

		Public ReadOnly Property IsInEditMode As Boolean
			Get
				Return _View.IsCurrentCellInEditMode
			End Get
		End Property

		''' <summary>The row of the current cell, or Nothing.</summary>
		Public ReadOnly Property CurrentRow As GridViewRowInfo
			Get
				Dim cell As DataGridViewCell = _View.CurrentCell
				If cell Is Nothing OrElse cell.RowIndex >= ItemCount Then Return Nothing
				Return RowAt(cell.RowIndex)
			End Get
		End Property

		''' <summary>The current cell, or Nothing.</summary>
		Public ReadOnly Property CurrentCell As GridCellElement
			Get
				Dim cell As DataGridViewCell = _View.CurrentCell
				If cell Is Nothing OrElse cell.RowIndex >= ItemCount Then Return Nothing
				Return New GridCellElement(cell.RowIndex, cell.ColumnIndex)
			End Get
		End Property

		''' <summary>The selected rows: the current row, as the grid selects one row at a time.</summary>
		Public ReadOnly Property SelectedRows As ReadOnlyCollection(Of GridViewRowInfo)
			Get
				Dim rows As New List(Of GridViewRowInfo)
				Dim row As GridViewRowInfo = CurrentRow
				If row IsNot Nothing Then rows.Add(row)
				Return rows.AsReadOnly()
			End Get
		End Property

		''' <summary>A ColumnGroupsViewDefinition shows the grouped columns under their groups' captions.</summary>
		Public Property ViewDefinition As Object
			Get
				Return _ViewDefinition
			End Get
			Set(ByVal value As Object)
				_ViewDefinition = value
				ShowHeaders()
			End Set
		End Property

		Public Property DataSource As Object
			Get
				Return _DataSource
			End Get
			Set(ByVal value As Object)
				_DataSource = value
				_OwnTable = Nothing
				Bind(ListOf(value))
			End Set
		End Property

		''' <summary>Commits the cell being edited.</summary>
		Public Sub EndEdit()
			If _View.IsCurrentCellInEditMode Then _View.EndEdit()
		End Sub

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub

#End Region

#Region "Binding"

		Private Shared Function ListOf(ByVal source As Object) As IList
			If source Is Nothing Then Return Nothing
			If TypeOf source Is DataSet Then
				Dim data As DataSet = DirectCast(source, DataSet)
				If data.Tables.Count = 0 Then Return Nothing
				Return data.Tables(0).DefaultView
			End If
			If TypeOf source Is IListSource Then Return DirectCast(source, IListSource).GetList()
			Return TryCast(source, IList)
		End Function

		''' <summary>
		''' Binds the grid to a list: makes the columns for unbound fields, points each column at its field and
		''' hands the list to the DataGridView (later, when this happens inside one of its events), then raises
		''' DataBindingComplete.
		''' </summary>
		Private Sub Bind(ByVal list As IList)
			_List = list
			_RowCache.Clear()
			_CurrentRowIndex = -1
			_Fields = If(list Is Nothing, Nothing, ListBindingHelper.GetListItemProperties(list))
			If _Fields IsNot Nothing AndAlso _Template.AutoGenerateColumns AndAlso _OwnTable Is Nothing Then
				For Each field As PropertyDescriptor In _Fields
					If FindColumnOfField(field.Name) Is Nothing Then
						Dim column As GridViewDataColumn
						If IsNumber(field.PropertyType) Then
							column = New GridViewDecimalColumn(field.Name, field.Name)
						Else
							column = New GridViewTextBoxColumn(field.Name, field.Name)
						End If
						column.HeaderText = field.Name
						column.DataType = field.PropertyType
						column.ReadOnly = field.IsReadOnly
						Columns.Add(column)
					End If
				Next
			End If
			For Each column As GridViewDataColumn In Columns
				Dim field As PropertyDescriptor = FieldOf(column)
				column.GridColumn.DataPropertyName = If(field Is Nothing, String.Empty, field.Name)
			Next
			If _EventDepth > 0 AndAlso IsHandleCreated Then
				BeginInvoke(New MethodInvoker(AddressOf BindView))
			Else
				BindView()
			End If
			RaiseEvent DataBindingComplete(Me, New GridViewBindingCompleteEventArgs(ListChangedType.Reset))
		End Sub

		''' <summary>The fields named after "Group By" in the template's group-by expressions.</summary>
		Private Function GroupFields() As List(Of String)
			Dim fields As New List(Of String)
			For Each expression As String In _Template.GroupByExpressions
				Dim match As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(expression, "group\s+by\s+(.+)$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
				If match.Success Then
					For Each field As String In match.Groups(1).Value.Split(","c)
						fields.Add(field.Trim().Trim("["c, "]"c))
					Next
				End If
			Next
			Return fields
		End Function

		Private Sub BindView()
			If IsDisposed Then Return
			' Grouped rows stand together: the view is sorted by the group-by fields.
			Dim view As DataView = TryCast(_List, DataView)
			If view IsNot Nothing AndAlso GroupFields().Count > 0 AndAlso String.IsNullOrEmpty(view.Sort) Then
				view.Sort = String.Join(", ", GroupFields().Where(Function(f) view.Table.Columns.Contains(f)).Select(Function(f) "[" & f & "]"))
			End If
			_View.DataSource = Nothing
			_View.DataSource = _List
			' Group-by expressions added since the columns were made show their columns now.
			ShowHeaders()
			ApplyRowHeights()
		End Sub

		Private Shared Function IsNumber(ByVal type As Type) As Boolean
			Dim plain As Type = If(Nullable.GetUnderlyingType(type), type)
			Select Case Type.GetTypeCode(plain)
				Case TypeCode.Decimal, TypeCode.Double, TypeCode.Single, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64,
					TypeCode.UInt16, TypeCode.UInt32, TypeCode.UInt64, TypeCode.Byte, TypeCode.SByte
					Return True
				Case Else
					Return False
			End Select
		End Function

		Private Function FindColumnOfField(ByVal fieldName As String) As GridViewDataColumn
			For Each column As GridViewDataColumn In Columns
				If String.Equals(column.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return column
			Next
			Return Nothing
		End Function

		''' <summary>The field of the bound list that a column shows, or Nothing for an unbound column.</summary>
		Friend Function FieldOf(ByVal column As GridViewDataColumn) As PropertyDescriptor
			If _Fields Is Nothing OrElse String.IsNullOrEmpty(column.FieldName) Then Return Nothing
			Return _Fields.Find(column.FieldName, True)
		End Function

		''' <summary>
		''' The column of that name; else, for a field of the bound list that no column shows, a column of the
		''' grid's own that is not displayed, so that the field can still be read and written through the cells.
		''' </summary>
		Friend Function ColumnOrField(ByVal name As String) As GridViewDataColumn
			Dim column As GridViewDataColumn = Columns.Find(name)
			If column IsNot Nothing Then Return column
			If _Fields IsNot Nothing AndAlso _Fields.Find(name, True) IsNot Nothing Then
				If Not _FieldColumns.TryGetValue(name.ToUpperInvariant(), column) Then
					column = New GridViewTextBoxColumn(name, name)
					_FieldColumns(name.ToUpperInvariant()) = column
				End If
				Return column
			End If
			Return Columns(name)
		End Function

		Friend ReadOnly Property ItemCount As Integer
			Get
				If _List Is Nothing Then Return 0
				Return _List.Count
			End Get
		End Property

		Friend Function RowAt(ByVal index As Integer) As GridViewRowInfo
			If index < 0 OrElse index >= ItemCount Then Throw New ArgumentOutOfRangeException("index")
			Dim item As Object = _List(index)
			Dim key As Object = KeyOf(item)
			Dim row As GridViewRowInfo = Nothing
			If Not _RowCache.TryGetValue(key, row) Then
				row = New GridViewDataRowInfo(Me, item)
				_RowCache(key) = row
			End If
			Return row
		End Function

		''' <summary>A DataRowView is known by its DataRow, so a row keeps its own values when the view is sorted.</summary>
		Private Shared Function KeyOf(ByVal item As Object) As Object
			Dim rowView As DataRowView = TryCast(item, DataRowView)
			If rowView IsNot Nothing Then Return rowView.Row
			Return item
		End Function

		Friend Function IndexOfItem(ByVal item As Object) As Integer
			If _List Is Nothing Then Return -1
			Dim key As Object = KeyOf(item)
			For index As Integer = 0 To _List.Count - 1
				If KeyOf(_List(index)) Is key Then Return index
			Next
			Return -1
		End Function

		''' <summary>Adds a row to a grid with no data source, in a table of the grid's own.</summary>
		Friend Function AddOwnRow(ByVal values As Object()) As GridViewRowInfo
			If _OwnTable Is Nothing Then
				If _DataSource IsNot Nothing Then Throw New InvalidOperationException("Rows cannot be added to a grid that has a data source.")
				_OwnTable = New DataTable("Rows")
				For Each column As GridViewDataColumn In Columns
					If String.IsNullOrEmpty(column.FieldName) Then column.FieldName = column.Name
					_OwnTable.Columns.Add(column.FieldName, GetType(Object))
				Next
				Bind(_OwnTable.DefaultView)
			End If
			Dim row As DataRow = _OwnTable.NewRow()
			For index As Integer = 0 To Math.Min(values.Length, Columns.Count) - 1
				Dim field As String = Columns(index).FieldName
				If _OwnTable.Columns.Contains(field) Then row(field) = If(values(index), DBNull.Value)
			Next
			_OwnTable.Rows.Add(row)
			Return RowAt(ItemCount - 1)
		End Function

		Friend Sub ClearRows()
			If _OwnTable IsNot Nothing AndAlso _EventDepth > 0 AndAlso IsHandleCreated Then
				' Inside the grid's own event: a fresh table, so that the grid is not emptied under itself.
				_OwnTable = _OwnTable.Clone()
				Bind(_OwnTable.DefaultView)
			ElseIf _OwnTable IsNot Nothing Then
				_OwnTable.Rows.Clear()
				_RowCache.Clear()
			ElseIf _DataSource IsNot Nothing Then
				DataSource = Nothing
			End If
		End Sub

#End Region

#Region "Columns and look"

		Friend Sub ColumnInserted(ByVal index As Integer, ByVal column As GridViewDataColumn)
			Dim gridColumn As DataGridViewColumn = column.GridColumn
			If Not TypeOf gridColumn Is DataGridViewButtonColumn Then
				gridColumn.SortMode = If(_Template.EnableSorting, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
			End If
			Dim field As PropertyDescriptor = FieldOf(column)
			gridColumn.DataPropertyName = If(field Is Nothing, String.Empty, field.Name)
			_View.Columns.Insert(index, gridColumn)
			ShowHeaders()
		End Sub

		Friend Sub ColumnRemoved(ByVal column As GridViewDataColumn)
			_View.Columns.Remove(column.GridColumn)
		End Sub

		''' <summary>Applies the template's and grid's settings to the DataGridView.</summary>
		Friend Sub ApplySettings()
			With _View
				.AllowUserToAddRows = _Template.AllowAddNewRow AndAlso Not _ReadOnly
				.AllowUserToDeleteRows = _Template.AllowDeleteRow AndAlso Not _ReadOnly
				.ReadOnly = _ReadOnly OrElse Not _Template.AllowEditRow
				' A grid that is only looked at selects whole rows; an edited grid selects cells.
				.SelectionMode = If(.ReadOnly, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
				.AllowUserToResizeRows = _Template.AllowRowResize
				.AllowUserToResizeColumns = _Template.AllowColumnResize
				.AllowUserToOrderColumns = _Template.AllowColumnReorder
				.RowHeadersVisible = _Template.ShowRowHeaderColumn
				Select Case _Template.AutoSizeColumnsMode
					Case GridViewAutoSizeColumnsMode.Fill : .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
					Case GridViewAutoSizeColumnsMode.DisplayedCells : .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
					Case Else : .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
				End Select
				For Each column As DataGridViewColumn In .Columns
					If Not TypeOf column Is DataGridViewButtonColumn Then
						column.SortMode = If(_Template.EnableSorting, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
					End If
				Next
			End With
		End Sub

		''' <summary>
		''' Sets each column's caption and visibility; under a column-groups view only the grouped columns
		''' show, in the groups' order, each caption led by its group's.
		''' </summary>
		Friend Sub ShowHeaders()
			Dim groups As ColumnGroupsViewDefinition = TryCast(_ViewDefinition, ColumnGroupsViewDefinition)
			Dim grouped As New Dictionary(Of GridViewDataColumn, String)
			Dim order As New List(Of GridViewDataColumn)
			If groups IsNot Nothing Then
				For Each group As GridViewColumnGroup In groups.ColumnGroups
					For Each groupRow As GridViewColumnGroupRow In group.Rows
						For Each column As GridViewDataColumn In groupRow.Columns
							If column IsNot Nothing AndAlso Not grouped.ContainsKey(column) Then
								grouped(column) = group.Text
								order.Add(column)
							End If
						Next
					Next
				Next
			End If
			For Each column As GridViewDataColumn In Columns
				Dim gridColumn As DataGridViewColumn = column.GridColumn
				Dim caption As String = column.HeaderText
				' A column that rows are grouped by shows its values, first, in place of the group headers.
				Dim visible As Boolean = column.IsVisible OrElse GroupFields().Contains(column.FieldName, StringComparer.OrdinalIgnoreCase)
				If visible AndAlso Not column.IsVisible Then order.Insert(0, column)
				If groups IsNot Nothing Then
					Dim groupText As String = Nothing
					visible = visible AndAlso grouped.TryGetValue(column, groupText)
					If Not String.IsNullOrWhiteSpace(groupText) Then
						caption = groupText & If(String.IsNullOrWhiteSpace(caption), String.Empty, Environment.NewLine & caption)
					End If
				End If
				gridColumn.HeaderText = caption
				If gridColumn.Visible <> visible Then gridColumn.Visible = visible
			Next
			For index As Integer = 0 To order.Count - 1
				If order(index).GridColumn.DataGridView Is _View Then order(index).GridColumn.DisplayIndex = index
			Next
			FitHeaders()
		End Sub

		''' <summary>Makes the header row tall enough for every caption, wrapped to its column's width.</summary>
		Private Sub FitHeaders()
			Dim font As Font = If(_View.ColumnHeadersDefaultCellStyle.Font, _View.Font)
			Dim height As Integer = 0
			For Each column As DataGridViewColumn In _View.Columns
				If Not column.Visible OrElse String.IsNullOrEmpty(column.HeaderText) Then Continue For
				Dim size As Size = TextRenderer.MeasureText(column.HeaderText, font, New Size(Math.Max(column.Width - 10, 10), Integer.MaxValue), TextFormatFlags.WordBreak)
				height = Math.Max(height, size.Height)
			Next
			Dim wanted As Integer = Math.Max(22, height + 8)
			If _View.ColumnHeadersHeight <> wanted Then _View.ColumnHeadersHeight = wanted
		End Sub

		Private Sub View_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles _View.ColumnWidthChanged
			FitHeaders()
		End Sub

		Private Sub View_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _View.SizeChanged, _View.FontChanged
			FitHeaders()
		End Sub

		Friend Sub RedrawRow(ByVal row As GridViewRowInfo)
			Dim index As Integer = row.Index
			If index >= 0 AndAlso index < _View.Rows.Count Then _View.InvalidateRow(index)
		End Sub

		Friend Sub ApplyRowHeight(ByVal row As GridViewRowInfo)
			Dim index As Integer = row.Index
			If row.Height > 0 AndAlso index >= 0 AndAlso index < _View.Rows.Count Then _View.Rows(index).Height = row.Height
		End Sub

		Private Sub ApplyRowHeights()
			For Each row As GridViewRowInfo In _RowCache.Values
				If row.Height > 0 Then ApplyRowHeight(row)
			Next
		End Sub

		''' <summary>Keeps controls placed on the grid (such as a notice label) in front of the table.</summary>
		Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
			MyBase.OnControlAdded(e)
			If e.Control IsNot _View Then e.Control.BringToFront()
		End Sub

#End Region

#Region "Events of the DataGridView"

		Private Function ColumnAt(ByVal index As Integer) As GridViewDataColumn
			If index < 0 OrElse index >= Columns.Count Then Return Nothing
			Return Columns(index)
		End Function

		Private Sub View_DataBindingComplete(ByVal sender As Object, ByVal e As DataGridViewBindingCompleteEventArgs) Handles _View.DataBindingComplete
			ApplyRowHeights()
		End Sub

		''' <summary>Shows the cells' own values and the conditional formatting.</summary>
		Private Sub View_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles _View.CellFormatting
			If e.RowIndex < 0 OrElse e.RowIndex >= ItemCount Then Return
			Dim column As GridViewDataColumn = ColumnAt(e.ColumnIndex)
			If column Is Nothing Then Return
			Dim row As GridViewRowInfo = RowAt(e.RowIndex)
			If row.HasOwnValue(column) OrElse FieldOf(column) Is Nothing Then
				Dim value As Object = row.GetValue(column)
				If TypeOf value Is IFormattable AndAlso Not String.IsNullOrEmpty(e.CellStyle.Format) Then
					e.Value = DirectCast(value, IFormattable).ToString(e.CellStyle.Format, e.CellStyle.FormatProvider)
				Else
					e.Value = If(value Is Nothing OrElse IsDBNull(value), String.Empty, value.ToString())
				End If
				e.FormattingApplied = True
			ElseIf TypeOf column Is GridViewComboBoxColumn Then
				e.Value = DirectCast(column, GridViewComboBoxColumn).DisplayOf(row.GetValue(column))
				e.FormattingApplied = True
			End If
			Dim rowColor As Color = Color.Empty
			Dim cellColor As Color = Color.Empty
			For Each formattedColumn As GridViewDataColumn In Columns
				If formattedColumn.ConditionalFormattingObjectList.Count = 0 Then Continue For
				Dim value As Object = row.GetValue(formattedColumn)
				For Each rule As ConditionalFormattingObject In formattedColumn.ConditionalFormattingObjectList
					If Not rule.Evaluate(value) Then Continue For
					If rule.ApplyToRow AndAlso Not rule.RowBackColor.IsEmpty Then rowColor = rule.RowBackColor
					If formattedColumn Is column AndAlso Not rule.CellBackColor.IsEmpty Then cellColor = rule.CellBackColor
				Next
			Next
			If Not cellColor.IsEmpty Then
				e.CellStyle.BackColor = cellColor
			ElseIf Not rowColor.IsEmpty Then
				e.CellStyle.BackColor = rowColor
			End If
		End Sub

		Private Sub View_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles _View.CellBeginEdit
			If e.RowIndex >= ItemCount Then Return
			Dim args As New GridViewCellCancelEventArgs(RowAt(e.RowIndex), ColumnAt(e.ColumnIndex), e.RowIndex, e.ColumnIndex)
			_EventDepth += 1
			Try
				RaiseEvent CellBeginEdit(Me, args)
			Finally
				_EventDepth -= 1
			End Try
			e.Cancel = args.Cancel
		End Sub

		Private Sub View_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles _View.CellEndEdit
			If e.RowIndex < 0 OrElse e.RowIndex >= ItemCount Then Return
			Dim row As GridViewRowInfo = RowAt(e.RowIndex)
			Dim column As GridViewDataColumn = ColumnAt(e.ColumnIndex)
			If column IsNot Nothing AndAlso FieldOf(column) Is Nothing Then
				' An unbound cell keeps what the user typed as the row's own value.
				row.SetValue(column, _View.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
			End If
			_EventDepth += 1
			Try
				RaiseEvent CellEndEdit(Me, New GridViewCellEventArgs(row, column, e.RowIndex, e.ColumnIndex))
			Finally
				_EventDepth -= 1
			End Try
		End Sub

		Private Sub View_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles _View.CellContentClick
			If e.RowIndex < 0 OrElse e.RowIndex >= ItemCount Then Return
			If Not TypeOf ColumnAt(e.ColumnIndex) Is GridViewCommandColumn Then Return
			_EventDepth += 1
			Try
				RaiseEvent CommandCellClick(New GridCellElement(e.RowIndex, e.ColumnIndex), EventArgs.Empty)
			Finally
				_EventDepth -= 1
			End Try
		End Sub

		Private Sub View_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _View.CurrentCellChanged
			Dim cell As DataGridViewCell = _View.CurrentCell
			Dim index As Integer = If(cell Is Nothing OrElse cell.RowIndex >= ItemCount, -1, cell.RowIndex)
			If index = _CurrentRowIndex Then Return
			_CurrentRowIndex = index
			If index < 0 Then Return
			_EventDepth += 1
			Try
				RaiseEvent CurrentRowChanged(Me, New CurrentRowChangedEventArgs(RowAt(index)))
			Finally
				_EventDepth -= 1
			End Try
		End Sub

		''' <summary>Picking an entry of a lookup list marks the cell as changed.</summary>
		Private Sub View_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles _View.EditingControlShowing
			Dim combo As ComboBox = TryCast(e.Control, ComboBox)
			If combo Is Nothing Then Return
			RemoveHandler combo.SelectionChangeCommitted, AddressOf Combo_SelectionChangeCommitted
			AddHandler combo.SelectionChangeCommitted, AddressOf Combo_SelectionChangeCommitted
		End Sub

		Private Sub Combo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
			If _View.IsCurrentCellInEditMode Then _View.NotifyCurrentCellDirty(True)
		End Sub

		''' <summary>A click on the current cell starts editing it, as a double click does.</summary>
		Private Sub View_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles _View.CellMouseDown
			Dim cell As DataGridViewCell = _View.CurrentCell
			_ClickedCurrentCell = cell IsNot Nothing AndAlso cell.RowIndex = e.RowIndex AndAlso cell.ColumnIndex = e.ColumnIndex
		End Sub

		Private Sub View_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles _View.CellClick
			If _ClickedCurrentCell AndAlso e.RowIndex >= 0 AndAlso Not _View.IsCurrentCellInEditMode Then _View.BeginEdit(True)
			_ClickedCurrentCell = False
		End Sub

		Private Sub View_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles _View.CellDoubleClick
			If e.RowIndex >= 0 AndAlso Not _View.IsCurrentCellInEditMode Then _View.BeginEdit(True)
		End Sub

		''' <summary>A value that the cell cannot show or take (not in a lookup list, not a number) is left as it is.</summary>
		Private Sub View_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles _View.DataError
			e.ThrowException = False
		End Sub

		Private Sub View_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _View.Click
			OnClick(e)
		End Sub

		Private Sub View_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles _View.DoubleClick
			OnDoubleClick(e)
		End Sub

#End Region

	End Class

End Namespace
