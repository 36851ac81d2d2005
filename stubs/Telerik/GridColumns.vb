' Stand-in for Telerik WinControls (a plain stand-in built on WinForms). The grid's columns, template,
' conditional formatting and column groups. Each column is shown by a WinForms DataGridView column of the
' same kind: text, decimal (formatted numbers), combo box (a lookup list) and command (a button).
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

	Public Enum GridViewAutoSizeColumnsMode
		None
		Fill
		DisplayedCells
	End Enum

	Public Enum ConditionTypes
		None
		Equal
		NotEqual
		NotEqualTo
		Greater
		GreaterOrEqual
		Less
		LessOrEqual
		Contains
		NotContains
		DoesNotContain
		StartsWith
		EndsWith
	End Enum

	''' <summary>
	''' A rule that colours a row (ApplyToRow) or the cell of its column when the cell's value meets the
	''' condition. Values are compared as numbers when both sides are numbers, else as text.
	''' </summary>
	Public Class ConditionalFormattingObject

		Public Sub New()
		End Sub

		Public Sub New(ByVal name As String, ByVal type As ConditionTypes, ByVal tvalue1 As String, ByVal tvalue2 As String, ByVal applyToRow As Boolean)
			Me.Name = name
			ConditionType = type
			Me.TValue1 = tvalue1
			Me.TValue2 = tvalue2
			Me.ApplyToRow = applyToRow
		End Sub

		Public Property Name As String
		Public Property ConditionType As ConditionTypes
		Public Property TValue1 As String
		Public Property TValue2 As String
		Public Property ApplyToRow As Boolean
		Public Property CellBackColor As Color = Color.Empty
		Public Property RowBackColor As Color = Color.Empty

		''' <summary>Whether a cell value meets the condition.</summary>
		Friend Function Evaluate(ByVal value As Object) As Boolean
			Dim text As String = If(value Is Nothing OrElse IsDBNull(value), String.Empty, Convert.ToString(value, CultureInfo.CurrentCulture))
			' Only TValue1 is compared; TValue2 is kept but never read here, whereas Telerik uses
			' it as the second bound of its Between conditions.
			Dim target As String = If(TValue1, String.Empty)
			Dim number As Double, targetNumber As Double
			Dim numeric As Boolean = Double.TryParse(text, NumberStyles.Any, CultureInfo.CurrentCulture, number) AndAlso
				Double.TryParse(target, NumberStyles.Any, CultureInfo.CurrentCulture, targetNumber)
			Dim order As Integer = If(numeric, number.CompareTo(targetNumber), String.Compare(text, target, StringComparison.Ordinal))
			Select Case ConditionType
				Case ConditionTypes.Equal : Return order = 0
				Case ConditionTypes.NotEqual, ConditionTypes.NotEqualTo : Return order <> 0
				Case ConditionTypes.Greater : Return order > 0
				Case ConditionTypes.GreaterOrEqual : Return order >= 0
				Case ConditionTypes.Less : Return order < 0
				Case ConditionTypes.LessOrEqual : Return order <= 0
				Case ConditionTypes.Contains : Return text.Contains(target)
				Case ConditionTypes.NotContains, ConditionTypes.DoesNotContain : Return Not text.Contains(target)
				Case ConditionTypes.StartsWith : Return text.StartsWith(target, StringComparison.Ordinal)
				Case ConditionTypes.EndsWith : Return text.EndsWith(target, StringComparison.Ordinal)
				Case Else : Return False
			End Select
		End Function

	End Class

	''' <summary>The formatting rules of a column; the grid is redrawn when one is added or removed.</summary>
	Public Class ConditionalFormattingObjectCollection
		Inherits Collection(Of ConditionalFormattingObject)

		Private ReadOnly _Column As GridViewDataColumn

		Friend Sub New(ByVal column As GridViewDataColumn)
			_Column = column
		End Sub

		Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ConditionalFormattingObject)
			MyBase.InsertItem(index, item)
			_Column.Redraw()
		End Sub

		Protected Overrides Sub RemoveItem(ByVal index As Integer)
			MyBase.RemoveItem(index)
			_Column.Redraw()
		End Sub

		Protected Overrides Sub ClearItems()
			MyBase.ClearItems()
			_Column.Redraw()
		End Sub

	End Class

	''' <summary>
	''' A column of the grid. UniqueName names it (Columns("Name") also finds it by FieldName, ignoring
	''' case); FieldName binds it to the field of the data source, or leaves it unbound when the source has
	''' no such field. Settings go straight to the DataGridView column that shows it.
	''' </summary>
	Public Class GridViewDataColumn

		Private _GridColumn As DataGridViewColumn
		Private _Owner As GridViewTemplate
		Private ReadOnly _FormattingObjects As ConditionalFormattingObjectCollection
		Private _UniqueName As String = String.Empty
		Private _HeaderText As String = String.Empty
		Private _Width As Integer = 100
		Private _MinWidth As Integer = 2
		Private _IsVisible As Boolean = True
		Private _ReadOnly As Boolean
		Private _WrapText As Boolean
		Private _TextAlignment As ContentAlignment = ContentAlignment.MiddleLeft
		Private _DataType As Type

		Public Sub New()
			_FormattingObjects = New ConditionalFormattingObjectCollection(Me)
		End Sub

		Public Sub New(ByVal uniqueName As String, ByVal fieldName As String)
			Me.New()
			Me.UniqueName = uniqueName
			Me.FieldName = fieldName
		End Sub

		Public Property FieldName As String = String.Empty
		Public Property FieldAlias As String = String.Empty
		''' <summary>
		''' MaxWidth is only stored, so a column can grow past it here; in Telerik it caps the
		''' column's width.
		''' </summary>
		Public Property MaxWidth As Integer

		''' <summary>Whether the user may change the column's width.</summary>
		Public Property AllowResize As Boolean
			Get
				Return _AllowResize
			End Get
			Set(ByVal value As Boolean)
				_AllowResize = value
				If _GridColumn IsNot Nothing Then _GridColumn.Resizable = If(value, DataGridViewTriState.True, DataGridViewTriState.False)
			End Set
		End Property

		Private _AllowResize As Boolean = True

		Public Property UniqueName As String
			Get
				Return _UniqueName
			End Get
			Set(ByVal value As String)
				_UniqueName = If(value, String.Empty)
				If _GridColumn IsNot Nothing Then _GridColumn.Name = _UniqueName
			End Set
		End Property

		''' <summary>The name the column is found by: UniqueName, else FieldName.</summary>
		Public ReadOnly Property Name As String
			Get
				Return If(_UniqueName.Length > 0, _UniqueName, FieldName)
			End Get
		End Property

		Public Property HeaderText As String
			Get
				Return _HeaderText
			End Get
			Set(ByVal value As String)
				_HeaderText = If(value, String.Empty)
				If _Owner IsNot Nothing AndAlso _Owner.Grid IsNot Nothing Then _Owner.Grid.ShowHeaders()
			End Set
		End Property

		Public Property Width As Integer
			Get
				If _GridColumn IsNot Nothing Then Return _GridColumn.Width
				Return _Width
			End Get
			Set(ByVal value As Integer)
				_Width = value
				ApplyWidth()
			End Set
		End Property

		Public Property MinWidth As Integer
			Get
				Return _MinWidth
			End Get
			Set(ByVal value As Integer)
				_MinWidth = value
				ApplyWidth()
			End Set
		End Property

		Public Property IsVisible As Boolean
			Get
				Return _IsVisible
			End Get
			Set(ByVal value As Boolean)
				_IsVisible = value
				If _Owner IsNot Nothing AndAlso _Owner.Grid IsNot Nothing Then _Owner.Grid.ShowHeaders()
			End Set
		End Property

		Public Property [ReadOnly] As Boolean
			Get
				Return _ReadOnly
			End Get
			Set(ByVal value As Boolean)
				_ReadOnly = value
				If _GridColumn IsNot Nothing Then _GridColumn.ReadOnly = value
			End Set
		End Property

		Public Property WrapText As Boolean
			Get
				Return _WrapText
			End Get
			Set(ByVal value As Boolean)
				_WrapText = value
				ApplyStyle()
			End Set
		End Property

		Public Property TextAlignment As ContentAlignment
			Get
				Return _TextAlignment
			End Get
			Set(ByVal value As ContentAlignment)
				_TextAlignment = value
				ApplyStyle()
			End Set
		End Property

		Public Property DataType As Type
			Get
				Return _DataType
			End Get
			Set(ByVal value As Type)
				_DataType = value
				If _GridColumn IsNot Nothing AndAlso value IsNot Nothing Then _GridColumn.ValueType = value
			End Set
		End Property

		Public ReadOnly Property ConditionalFormattingObjectList As ConditionalFormattingObjectCollection
			Get
				Return _FormattingObjects
			End Get
		End Property

		''' <summary>The column's position in the template's Columns.</summary>
		Public ReadOnly Property Index As Integer
			Get
				If _Owner Is Nothing Then Return -1
				Return _Owner.Columns.IndexOf(Me)
			End Get
		End Property

		''' <summary>Sizes the column to its content.</summary>
		Public Sub BestFit()
			If _GridColumn IsNot Nothing AndAlso _GridColumn.DataGridView IsNot Nothing AndAlso
				_GridColumn.InheritedAutoSizeMode <> DataGridViewAutoSizeColumnMode.Fill Then
				_GridColumn.DataGridView.AutoResizeColumn(_GridColumn.Index, DataGridViewAutoSizeColumnMode.AllCells)
			End If
		End Sub

		Friend Property Owner As GridViewTemplate
			Get
				Return _Owner
			End Get
			Set(ByVal value As GridViewTemplate)
				_Owner = value
			End Set
		End Property

		''' <summary>The DataGridView column that shows this column, made on first use.</summary>
		Friend ReadOnly Property GridColumn As DataGridViewColumn
			Get
				If _GridColumn Is Nothing Then
					_GridColumn = CreateGridColumn()
					_GridColumn.Name = Name
					_GridColumn.ReadOnly = _ReadOnly
					If Not _AllowResize Then _GridColumn.Resizable = DataGridViewTriState.False
					If _DataType IsNot Nothing Then _GridColumn.ValueType = _DataType
					ApplyWidth()
					ApplyStyle()
				End If
				Return _GridColumn
			End Get
		End Property

		''' <summary>The DataGridView column once it is made, else Nothing.</summary>
		Protected ReadOnly Property MadeColumn As DataGridViewColumn
			Get
				Return _GridColumn
			End Get
		End Property

		Protected Overridable Function CreateGridColumn() As DataGridViewColumn
			Return New DataGridViewTextBoxColumn
		End Function

		Protected Overridable Sub ApplyStyle()
			If _GridColumn Is Nothing Then Return
			_GridColumn.DefaultCellStyle.WrapMode = If(_WrapText, DataGridViewTriState.True, DataGridViewTriState.False)
			_GridColumn.DefaultCellStyle.Alignment = ToGridAlignment(_TextAlignment)
		End Sub

		Private Sub ApplyWidth()
			If _GridColumn Is Nothing Then Return
			_GridColumn.MinimumWidth = Math.Max(2, _MinWidth)
			_GridColumn.Width = Math.Max(_GridColumn.MinimumWidth, _Width)
			_GridColumn.FillWeight = Math.Max(1, _Width)
		End Sub

		Friend Sub Redraw()
			If _Owner IsNot Nothing AndAlso _Owner.Grid IsNot Nothing Then _Owner.Grid.Invalidate(True)
		End Sub

		Private Shared Function ToGridAlignment(ByVal alignment As ContentAlignment) As DataGridViewContentAlignment
			Select Case alignment
				Case ContentAlignment.TopLeft : Return DataGridViewContentAlignment.TopLeft
				Case ContentAlignment.TopCenter : Return DataGridViewContentAlignment.TopCenter
				Case ContentAlignment.TopRight : Return DataGridViewContentAlignment.TopRight
				Case ContentAlignment.MiddleCenter : Return DataGridViewContentAlignment.MiddleCenter
				Case ContentAlignment.MiddleRight : Return DataGridViewContentAlignment.MiddleRight
				Case ContentAlignment.BottomLeft : Return DataGridViewContentAlignment.BottomLeft
				Case ContentAlignment.BottomCenter : Return DataGridViewContentAlignment.BottomCenter
				Case ContentAlignment.BottomRight : Return DataGridViewContentAlignment.BottomRight
				Case Else : Return DataGridViewContentAlignment.MiddleLeft
			End Select
		End Function

	End Class

	''' <summary>A column of text.</summary>
	Public Class GridViewTextBoxColumn
		Inherits GridViewDataColumn

		Public Sub New()
		End Sub

		Public Sub New(ByVal uniqueName As String, ByVal fieldName As String)
			MyBase.New(uniqueName, fieldName)
		End Sub

	End Class

	''' <summary>A column of numbers, shown with DecimalPlaces decimals when they are set.</summary>
	Public Class GridViewDecimalColumn
		Inherits GridViewDataColumn

		Private _DecimalPlaces As Integer = -1

		Public Sub New()
		End Sub

		Public Sub New(ByVal uniqueName As String, ByVal fieldName As String)
			MyBase.New(uniqueName, fieldName)
		End Sub

		''' <summary>
		''' Minimum, Maximum and Step are only stored; edits go through a text cell, so any number
		''' is accepted here, whereas Telerik's spin editor keeps the value within them.
		''' </summary>
		Public Property Minimum As Decimal = Decimal.MinValue
		Public Property Maximum As Decimal = Decimal.MaxValue
		Public Property [Step] As Decimal = 1D

		Public Property DecimalPlaces As Integer
			Get
				Return Math.Max(0, _DecimalPlaces)
			End Get
			Set(ByVal value As Integer)
				_DecimalPlaces = value
				ApplyStyle()
			End Set
		End Property

		Protected Overrides Sub ApplyStyle()
			MyBase.ApplyStyle()
			If MadeColumn IsNot Nothing AndAlso _DecimalPlaces >= 0 Then MadeColumn.DefaultCellStyle.Format = "N" & _DecimalPlaces.ToString(CultureInfo.InvariantCulture)
		End Sub

		Protected Overrides Function CreateGridColumn() As DataGridViewColumn
			Dim column As New DataGridViewTextBoxColumn
			column.CellTemplate = New NumberCell
			Return column
		End Function

	End Class

	''' <summary>A cell of a decimal column: it reads back the numbers it shows, group separators included.</summary>
	Friend Class NumberCell
		Inherits DataGridViewTextBoxCell

		Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
			Dim text As String = TryCast(formattedValue, String)
			Dim number As Decimal
			If text IsNot Nothing AndAlso Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, number) Then
				Dim target As Type = If(ValueType Is Nothing, Nothing, If(Nullable.GetUnderlyingType(ValueType), ValueType))
				If target Is Nothing OrElse target Is GetType(Object) OrElse target Is GetType(Decimal) Then Return number
				If target IsNot GetType(String) Then Return Convert.ChangeType(number, target, CultureInfo.CurrentCulture)
			End If
			Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
		End Function

	End Class

	''' <summary>A column whose cells pick a value from a list: DataSource, ValueMember, DisplayMember.</summary>
	Public Class GridViewComboBoxColumn
		Inherits GridViewDataColumn

		Private _DataSource As Object
		Private _ValueMember As String
		Private _DisplayMember As String

		Public Sub New()
		End Sub

		Public Sub New(ByVal uniqueName As String, ByVal fieldName As String)
			MyBase.New(uniqueName, fieldName)
		End Sub

		Public Property DataSource As Object
			Get
				Return _DataSource
			End Get
			Set(ByVal value As Object)
				_DataSource = value
				ApplyList()
			End Set
		End Property

		Public Property ValueMember As String
			Get
				Return _ValueMember
			End Get
			Set(ByVal value As String)
				_ValueMember = value
				ApplyList()
			End Set
		End Property

		Public Property DisplayMember As String
			Get
				Return _DisplayMember
			End Get
			Set(ByVal value As String)
				_DisplayMember = value
				ApplyList()
			End Set
		End Property

		Private _Combo As DataGridViewComboBoxColumn

		''' <summary>The text the list shows for a value, or the value's own text when the list lacks it.</summary>
		Friend Function DisplayOf(ByVal value As Object) As String
			If value Is Nothing OrElse IsDBNull(value) Then Return String.Empty
			Dim list As IList = ListBindingHelper.GetList(_DataSource)
			If list IsNot Nothing AndAlso Not String.IsNullOrEmpty(_ValueMember) Then
				Dim fields As PropertyDescriptorCollection = ListBindingHelper.GetListItemProperties(list)
				Dim valueField As PropertyDescriptor = fields.Find(_ValueMember, True)
				Dim displayField As PropertyDescriptor = If(String.IsNullOrEmpty(_DisplayMember), valueField, fields.Find(_DisplayMember, True))
				If valueField IsNot Nothing AndAlso displayField IsNot Nothing Then
					For Each item As Object In list
						If Object.Equals(valueField.GetValue(item), value) Then Return Convert.ToString(displayField.GetValue(item), CultureInfo.CurrentCulture)
					Next
				End If
			End If
			Return Convert.ToString(value, CultureInfo.CurrentCulture)
		End Function

		''' <summary>The value of the list entry that shows the given text.</summary>
		Friend Function ValueOf(ByVal display As Object, ByRef found As Boolean) As Object
			found = False
			Dim list As IList = ListBindingHelper.GetList(_DataSource)
			If list Is Nothing OrElse String.IsNullOrEmpty(_ValueMember) Then Return Nothing
			Dim fields As PropertyDescriptorCollection = ListBindingHelper.GetListItemProperties(list)
			Dim valueField As PropertyDescriptor = fields.Find(_ValueMember, True)
			Dim displayField As PropertyDescriptor = If(String.IsNullOrEmpty(_DisplayMember), valueField, fields.Find(_DisplayMember, True))
			If valueField Is Nothing OrElse displayField Is Nothing Then Return Nothing
			Dim text As String = Convert.ToString(display, CultureInfo.CurrentCulture)
			For Each item As Object In list
				If String.Equals(Convert.ToString(displayField.GetValue(item), CultureInfo.CurrentCulture), text, StringComparison.Ordinal) Then
					found = True
					Return valueField.GetValue(item)
				End If
			Next
			Return Nothing
		End Function

		Protected Overrides Function CreateGridColumn() As DataGridViewColumn
			_Combo = New DataGridViewComboBoxColumn
			_Combo.CellTemplate = New LookupCell(Me)
			_Combo.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
			_Combo.FlatStyle = FlatStyle.Flat
			ApplyList()
			Return _Combo
		End Function

		Private Sub ApplyList()
			If _Combo Is Nothing Then Return
			_Combo.DataSource = Nothing
			_Combo.ValueMember = If(_ValueMember, String.Empty)
			_Combo.DisplayMember = If(_DisplayMember, String.Empty)
			_Combo.DataSource = _DataSource
		End Sub

	End Class

	''' <summary>A cell of a lookup column: the text picked in its list is read back as the entry's value.</summary>
	Friend Class LookupCell
		Inherits DataGridViewComboBoxCell

		Private ReadOnly _Column As GridViewComboBoxColumn

		Public Sub New()
		End Sub

		Public Sub New(ByVal column As GridViewComboBoxColumn)
			_Column = column
		End Sub

		Public Overrides Function Clone() As Object
			Dim copy As New LookupCell(_Column)
			copy.DisplayStyle = DisplayStyle
			copy.FlatStyle = FlatStyle
			copy.ValueMember = ValueMember
			copy.DisplayMember = DisplayMember
			copy.DataSource = DataSource
			Return copy
		End Function

		Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
			If _Column IsNot Nothing Then
				Dim found As Boolean
				Dim value As Object = _Column.ValueOf(formattedValue, found)
				If found Then Return value
			End If
			Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
		End Function

		''' <summary>The list opens on the entry the cell shows.</summary>
		Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
			MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
			Dim combo As ComboBox = TryCast(DataGridView.EditingControl, ComboBox)
			If combo Is Nothing OrElse Not TypeOf initialFormattedValue Is String Then Return
			Dim index As Integer = combo.FindStringExact(DirectCast(initialFormattedValue, String))
			If index >= 0 Then combo.SelectedIndex = index
		End Sub

	End Class

	''' <summary>A column of buttons; a click raises the grid's CommandCellClick. The cell's value is its caption.</summary>
	Public Class GridViewCommandColumn
		Inherits GridViewDataColumn

		Public Sub New()
		End Sub

		Protected Overrides Function CreateGridColumn() As DataGridViewColumn
			Dim column As New DataGridViewButtonColumn
			column.SortMode = DataGridViewColumnSortMode.NotSortable
			Return column
		End Function

	End Class

	''' <summary>The columns of a template; Item also takes a column's name (or field name), ignoring case.</summary>
	Public Class GridViewColumnCollection
		Inherits Collection(Of GridViewDataColumn)

		Private ReadOnly _Owner As GridViewTemplate

		Friend Sub New(ByVal owner As GridViewTemplate)
			_Owner = owner
		End Sub

		Default Public Overloads ReadOnly Property Item(ByVal name As String) As GridViewDataColumn
			Get
				Dim column As GridViewDataColumn = Find(name)
				If column Is Nothing Then Throw New ArgumentException("The grid has no column named """ & name & """.", "name")
				Return column
			End Get
		End Property

		Friend Function Find(ByVal name As String) As GridViewDataColumn
			For Each column As GridViewDataColumn In Me
				If String.Equals(column.UniqueName, name, StringComparison.OrdinalIgnoreCase) Then Return column
			Next
			For Each column As GridViewDataColumn In Me
				If String.Equals(column.FieldName, name, StringComparison.OrdinalIgnoreCase) Then Return column
			Next
			Return Nothing
		End Function

		Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridViewDataColumn)
			MyBase.InsertItem(index, item)
			item.Owner = _Owner
			_Owner.ColumnInserted(index, item)
		End Sub

		Protected Overrides Sub RemoveItem(ByVal index As Integer)
			Dim item As GridViewDataColumn = Me(index)
			MyBase.RemoveItem(index)
			item.Owner = Nothing
			_Owner.ColumnRemoved(item)
		End Sub

		Protected Overrides Sub ClearItems()
			While Count > 0
				RemoveItem(Count - 1)
			End While
		End Sub

		Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As GridViewDataColumn)
			RemoveItem(index)
			InsertItem(index, item)
		End Sub

	End Class

	''' <summary>The group-by expressions of a template (kept; the stand-in shows rows ungrouped).</summary>
	Public Class GridGroupByExpressionCollection
		Inherits Collection(Of String)

		Public Overloads Sub Add(ByVal expression As String, ByVal format As String)
			' The format argument is dropped; in Telerik it formats the text of the group headers.
			Add(expression)
		End Sub

	End Class

	''' <summary>
	''' Templates added here are only stored and nothing shows them, unlike Telerik, where child
	''' templates make the grid show child rows under each row.
	''' </summary>
	Public Class GridViewTemplateCollection
		Inherits Collection(Of GridViewTemplate)

		Public Sub AddRange(ByVal templates As GridViewTemplate())
			For Each template As GridViewTemplate In templates
				Add(template)
			Next
		End Sub

	End Class

	''' <summary>
	''' The settings and columns of a grid. The settings that change what the user may do (add, delete,
	''' edit, resize, reorder, sort, row headers, column sizing) go to the DataGridView; the others are kept.
	''' </summary>
	Public Class GridViewTemplate
		Implements ISupportInitialize

		Private ReadOnly _Columns As GridViewColumnCollection
		Private ReadOnly _ChildTemplates As New GridViewTemplateCollection
		Private ReadOnly _GroupByExpressions As New GridGroupByExpressionCollection
		Private _Grid As RadGridView
		Private _AllowAddNewRow As Boolean = True
		Private _AllowDeleteRow As Boolean = True
		Private _AllowEditRow As Boolean = True
		Private _AllowRowResize As Boolean = True
		Private _AllowColumnResize As Boolean = True
		Private _AllowColumnReorder As Boolean = True
		Private _EnableSorting As Boolean = True
		Private _ShowRowHeaderColumn As Boolean = True
		Private _AutoSizeColumnsMode As GridViewAutoSizeColumnsMode = GridViewAutoSizeColumnsMode.None

		Public Sub New()
			_Columns = New GridViewColumnCollection(Me)
		End Sub

		Friend Sub New(ByVal grid As RadGridView)
			Me.New()
			_Grid = grid
		End Sub

		Friend ReadOnly Property Grid As RadGridView
			Get
				Return _Grid
			End Get
		End Property

		Public ReadOnly Property Columns As GridViewColumnCollection
			Get
				Return _Columns
			End Get
		End Property

		Public ReadOnly Property ChildGridViewTemplates As GridViewTemplateCollection
			Get
				Return _ChildTemplates
			End Get
		End Property

		Public ReadOnly Property GroupByExpressions As GridGroupByExpressionCollection
			Get
				Return _GroupByExpressions
			End Get
		End Property

		''' <summary>
		''' These settings from here to ShowFilteringRow are only stored and change nothing on
		''' screen; in Telerik each one acts, for instance ShowFilteringRow shows a filter row and
		''' EnableGrouping lets the user group rows.
		''' </summary>
		Public Property AutoGenerateColumns As Boolean = True
		Public Property AllowCellContextMenu As Boolean = True
		Public Property AllowColumnChooser As Boolean = True
		Public Property AllowColumnHeaderContextMenu As Boolean = True
		Public Property AllowDragToGroup As Boolean = True
		Public Property AllowNaturalSort As Boolean = True
		Public Property AutoExpandGroups As Boolean
		Public Property EnableGrouping As Boolean = True
		Public Property ShowGroupedColumns As Boolean
		Public Property ShowFilteringRow As Boolean

		Public Property AllowAddNewRow As Boolean
			Get
				Return _AllowAddNewRow
			End Get
			Set(ByVal value As Boolean)
				_AllowAddNewRow = value
				ApplySettings()
			End Set
		End Property

		Public Property AllowDeleteRow As Boolean
			Get
				Return _AllowDeleteRow
			End Get
			Set(ByVal value As Boolean)
				_AllowDeleteRow = value
				ApplySettings()
			End Set
		End Property

		Public Property AllowEditRow As Boolean
			Get
				Return _AllowEditRow
			End Get
			Set(ByVal value As Boolean)
				_AllowEditRow = value
				ApplySettings()
			End Set
		End Property

		Public Property AllowRowResize As Boolean
			Get
				Return _AllowRowResize
			End Get
			Set(ByVal value As Boolean)
				_AllowRowResize = value
				ApplySettings()
			End Set
		End Property

		Public Property AllowColumnResize As Boolean
			Get
				Return _AllowColumnResize
			End Get
			Set(ByVal value As Boolean)
				_AllowColumnResize = value
				ApplySettings()
			End Set
		End Property

		Public Property AllowColumnReorder As Boolean
			Get
				Return _AllowColumnReorder
			End Get
			Set(ByVal value As Boolean)
				_AllowColumnReorder = value
				ApplySettings()
			End Set
		End Property

		Public Property EnableSorting As Boolean
			Get
				Return _EnableSorting
			End Get
			Set(ByVal value As Boolean)
				_EnableSorting = value
				ApplySettings()
			End Set
		End Property

		Public Property ShowRowHeaderColumn As Boolean
			Get
				Return _ShowRowHeaderColumn
			End Get
			Set(ByVal value As Boolean)
				_ShowRowHeaderColumn = value
				ApplySettings()
			End Set
		End Property

		Public Property AutoSizeColumnsMode As GridViewAutoSizeColumnsMode
			Get
				Return _AutoSizeColumnsMode
			End Get
			Set(ByVal value As GridViewAutoSizeColumnsMode)
				_AutoSizeColumnsMode = value
				ApplySettings()
			End Set
		End Property

		''' <summary>Sizes every column to its content (not in Fill mode, where the columns share the width).</summary>
		Public Sub BestFitColumns()
			For Each column As GridViewDataColumn In _Columns
				column.BestFit()
			Next
		End Sub

		Friend Sub ColumnInserted(ByVal index As Integer, ByVal column As GridViewDataColumn)
			If _Grid IsNot Nothing Then _Grid.ColumnInserted(index, column)
		End Sub

		Friend Sub ColumnRemoved(ByVal column As GridViewDataColumn)
			If _Grid IsNot Nothing Then _Grid.ColumnRemoved(column)
		End Sub

		Private Sub ApplySettings()
			If _Grid IsNot Nothing Then _Grid.ApplySettings()
		End Sub

		''' <summary>
		''' Does nothing here; a Telerik template holds back updates between BeginInit and EndInit.
		''' </summary>
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub

	End Class

	''' <summary>A line of columns under a column group.</summary>
	Public Class GridViewColumnGroupRow

		Private ReadOnly _Columns As New List(Of GridViewDataColumn)

		Public ReadOnly Property Columns As List(Of GridViewDataColumn)
			Get
				Return _Columns
			End Get
		End Property

	End Class

	''' <summary>A caption over a set of columns.</summary>
	Public Class GridViewColumnGroup

		Private ReadOnly _Rows As New List(Of GridViewColumnGroupRow)

		Public Sub New()
		End Sub

		Public Sub New(ByVal text As String)
			Me.Text = text
		End Sub

		Public Property Text As String = String.Empty
		Public Property RowSpan As Integer

		Public ReadOnly Property Rows As List(Of GridViewColumnGroupRow)
			Get
				Return _Rows
			End Get
		End Property

	End Class

	''' <summary>
	''' A view that shows only the grouped columns, in the groups' order, each header led by its group's
	''' caption.
	''' </summary>
	Public Class ColumnGroupsViewDefinition

		Private ReadOnly _ColumnGroups As New List(Of GridViewColumnGroup)

		Public ReadOnly Property ColumnGroups As List(Of GridViewColumnGroup)
			Get
				Return _ColumnGroups
			End Get
		End Property

	End Class

End Namespace
