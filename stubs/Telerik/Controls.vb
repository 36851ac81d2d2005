' Stand-in for Telerik WinControls (a plain stand-in built on WinForms). The simple controls: each one is
' the WinForms control of the same kind, with the theme name and element tree kept as plain properties.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls
Imports Telerik.WinControls.Primitives

Namespace Telerik.WinControls.UI

	''' <summary>A push button (WinForms Button).</summary>
	Public Class RadButton
		Inherits Button
		Implements ISupportInitialize

		Private ReadOnly _RootElement As New RootRadElement

		''' <summary>
		''' The theme name is only stored and changes nothing that is drawn; in Telerik, setting
		''' ThemeName gives the control the look of that loaded theme.
		''' </summary>
		Public Property ThemeName As String = String.Empty

		Public ReadOnly Property RootElement As RootRadElement
			Get
				Return _RootElement
			End Get
		End Property

		Public Function GetChildAt(ByVal index As Integer) As RadElement
			' The root element here starts with no children, so every index throws
			' ArgumentOutOfRangeException from the list; in Telerik the root holds the control's
			' main element at index 0.
			Return _RootElement.GetChildAt(index)
		End Function

		''' <summary>
		''' Does nothing here; Telerik controls hold back layout and property updates between
		''' BeginInit and EndInit.
		''' </summary>
		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub

	End Class

	''' <summary>A text label (WinForms Label that sizes itself to its text).</summary>
	Public Class RadLabel
		Inherits Label
		Implements ISupportInitialize

		Private ReadOnly _RootElement As New RootRadElement

		Public Sub New()
			AutoSize = True
		End Sub

		Public Property ThemeName As String = String.Empty

		Public ReadOnly Property RootElement As RootRadElement
			Get
				Return _RootElement
			End Get
		End Property

		Public Property TextAlignment As ContentAlignment
			Get
				Return TextAlign
			End Get
			Set(ByVal value As ContentAlignment)
				TextAlign = value
			End Set
		End Property

		Public Function GetChildAt(ByVal index As Integer) As RadElement
			Return _RootElement.GetChildAt(index)
		End Function

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub

	End Class

	''' <summary>A text box (WinForms TextBox).</summary>
	Public Class RadTextBox
		Inherits TextBox
		Implements ISupportInitialize

		Private ReadOnly _RootElement As New RootRadElement

		Public Property ThemeName As String = String.Empty

		Public ReadOnly Property RootElement As RootRadElement
			Get
				Return _RootElement
			End Get
		End Property

		Public Function GetChildAt(ByVal index As Integer) As RadElement
			Return _RootElement.GetChildAt(index)
		End Function

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub

	End Class

	''' <summary>
	''' A panel (WinForms Panel). Its element tree is a panel element holding a fill and a border; a
	''' colour given to the fill becomes the panel's background.
	''' </summary>
	Public Class RadPanel
		Inherits Panel
		Implements ISupportInitialize

		Private ReadOnly _RootElement As New RootRadElement
		Private ReadOnly _Fill As FillPrimitive

		Public Sub New()
			Dim panelElement As RadElement = _RootElement.AddChild(New RadElement)
			_Fill = panelElement.AddChild(New FillPrimitive)
			panelElement.AddChild(New BorderPrimitive)
			AddHandler _Fill.Changed, AddressOf Fill_Changed
		End Sub

		Private Sub Fill_Changed(ByVal sender As Object, ByVal e As EventArgs)
			' Only the fill's BackColor reaches the panel, and an empty colour leaves the panel's
			' colour as it was; the fill's gradient settings and the border primitive draw nothing
			' here, unlike Telerik, which paints them.
			If Not _Fill.BackColor.IsEmpty Then BackColor = _Fill.BackColor
		End Sub

		Public Property ThemeName As String = String.Empty

		Public ReadOnly Property RootElement As RootRadElement
			Get
				Return _RootElement
			End Get
		End Property

		Public Function GetChildAt(ByVal index As Integer) As RadElement
			Return _RootElement.GetChildAt(index)
		End Function

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub

	End Class

	''' <summary>
	''' A numeric spin box (WinForms NumericUpDown). A value outside Minimum..Maximum is brought to the
	''' nearest bound instead of failing.
	''' </summary>
	Public Class RadSpinEditor
		Inherits NumericUpDown

		Private ReadOnly _RootElement As New RootRadElement

		Public Property ThemeName As String = String.Empty

		Public ReadOnly Property RootElement As RootRadElement
			Get
				Return _RootElement
			End Get
		End Property

		Public Shadows Property Value As Decimal
			Get
				Return MyBase.Value
			End Get
			Set(ByVal value As Decimal)
				' Out-of-range values are clamped only through this Shadows property; code that
				' holds the control as a NumericUpDown reaches the base setter, which throws
				' ArgumentOutOfRangeException instead.
				MyBase.Value = Math.Min(Maximum, Math.Max(Minimum, value))
			End Set
		End Property

		Public Property ShowBorder As Boolean
			Get
				Return BorderStyle <> BorderStyle.None
			End Get
			Set(ByVal value As Boolean)
				BorderStyle = If(value, BorderStyle.Fixed3D, BorderStyle.None)
			End Set
		End Property

		Public Function GetChildAt(ByVal index As Integer) As RadElement
			Return _RootElement.GetChildAt(index)
		End Function

	End Class

	''' <summary>A menu bar (WinForms MenuStrip) whose Items are menu items of this stand-in.</summary>
	Public Class RadMenu
		Inherits MenuStrip
		Implements ISupportInitialize

		Private ReadOnly _RootElement As New RootRadElement
		Private ReadOnly _Items As RadItemCollection

		Public Sub New()
			_Items = New RadItemCollection(AddressOf ItemInserted, AddressOf ItemRemoved)
		End Sub

		Private Sub ItemInserted(ByVal index As Integer, ByVal item As RadItem)
			MyBase.Items.Insert(index, MenuItemSupport.ToolStripItemOf(item))
		End Sub

		Private Sub ItemRemoved(ByVal item As RadItem)
			MyBase.Items.Remove(MenuItemSupport.ToolStripItemOf(item))
		End Sub

		Public Shadows ReadOnly Property Items As RadItemCollection
			Get
				Return _Items
			End Get
		End Property

		Public Property ThemeName As String = String.Empty

		Public ReadOnly Property RootElement As RootRadElement
			Get
				Return _RootElement
			End Get
		End Property

		Public Function GetChildAt(ByVal index As Integer) As RadElement
			Return _RootElement.GetChildAt(index)
		End Function

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub

	End Class

	''' <summary>
	''' A menu entry, shown by a WinForms ToolStripMenuItem. Click is raised with the item itself as
	''' sender; Items holds its sub-entries.
	''' </summary>
	Public Class RadMenuItem
		Inherits RadItem

		Private ReadOnly _MenuItem As New ToolStripMenuItem
		Private ReadOnly _Items As RadItemCollection

		Public Sub New()
			_Items = New RadItemCollection(AddressOf ItemInserted, AddressOf ItemRemoved)
			AddHandler _MenuItem.Click, AddressOf MenuItem_Click
		End Sub

		Friend ReadOnly Property MenuItem As ToolStripMenuItem
			Get
				Return _MenuItem
			End Get
		End Property

		Private Sub MenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
			OnClick(e)
		End Sub

		Private Sub ItemInserted(ByVal index As Integer, ByVal item As RadItem)
			_MenuItem.DropDownItems.Insert(index, MenuItemSupport.ToolStripItemOf(item))
		End Sub

		Private Sub ItemRemoved(ByVal item As RadItem)
			_MenuItem.DropDownItems.Remove(MenuItemSupport.ToolStripItemOf(item))
		End Sub

		Public ReadOnly Property Items As RadItemCollection
			Get
				Return _Items
			End Get
		End Property

		Public Overrides Property Text As String
			Get
				Return MyBase.Text
			End Get
			Set(ByVal value As String)
				MyBase.Text = value
				_MenuItem.Text = value
			End Set
		End Property

		Public Overrides Property Enabled As Boolean
			Get
				Return MyBase.Enabled
			End Get
			Set(ByVal value As Boolean)
				MyBase.Enabled = value
				_MenuItem.Enabled = value
			End Set
		End Property

		Public Overrides Property Visibility As ElementVisibility
			Get
				Return MyBase.Visibility
			End Get
			Set(ByVal value As ElementVisibility)
				MyBase.Visibility = value
				_MenuItem.Visible = (value = ElementVisibility.Visible)
			End Set
		End Property

	End Class

	''' <summary>A line between menu entries (WinForms ToolStripSeparator).</summary>
	Public Class RadMenuSeparatorItem
		Inherits RadItem

		Private ReadOnly _Separator As New ToolStripSeparator

		Friend ReadOnly Property Separator As ToolStripSeparator
			Get
				Return _Separator
			End Get
		End Property

		Public Overrides Property Visibility As ElementVisibility
			Get
				Return MyBase.Visibility
			End Get
			Set(ByVal value As ElementVisibility)
				MyBase.Visibility = value
				_Separator.Visible = (value = ElementVisibility.Visible)
			End Set
		End Property

	End Class

	Friend Module MenuItemSupport

		''' <summary>The WinForms entry that shows a menu item of this stand-in.</summary>
		Friend Function ToolStripItemOf(ByVal item As RadItem) As ToolStripItem
			If TypeOf item Is RadMenuItem Then Return DirectCast(item, RadMenuItem).MenuItem
			If TypeOf item Is RadMenuSeparatorItem Then Return DirectCast(item, RadMenuSeparatorItem).Separator
			Throw New ArgumentException("Only menu items and separators can be shown in a menu.", "item")
		End Function

	End Module

	''' <summary>
	''' A button that drops a menu of its Items down when clicked (WinForms Button and ContextMenuStrip).
	''' DropDownClosed is raised when the menu closes.
	''' </summary>
	Public Class RadDropDownButton
		Inherits Button
		Implements ISupportInitialize

		Private ReadOnly _RootElement As New RootRadElement
		Private ReadOnly _DropDown As New ContextMenuStrip
		Private ReadOnly _Items As RadItemCollection

		Public Event DropDownClosed As EventHandler

		Public Sub New()
			_Items = New RadItemCollection(AddressOf ItemInserted, AddressOf ItemRemoved)
			AddHandler _DropDown.Closed, AddressOf DropDown_Closed
			TextAlign = ContentAlignment.MiddleLeft
		End Sub

		Private Sub ItemInserted(ByVal index As Integer, ByVal item As RadItem)
			_DropDown.Items.Insert(index, MenuItemSupport.ToolStripItemOf(item))
		End Sub

		Private Sub ItemRemoved(ByVal item As RadItem)
			_DropDown.Items.Remove(MenuItemSupport.ToolStripItemOf(item))
		End Sub

		Private Sub DropDown_Closed(ByVal sender As Object, ByVal e As ToolStripDropDownClosedEventArgs)
			RaiseEvent DropDownClosed(Me, EventArgs.Empty)
		End Sub

		Public ReadOnly Property Items As RadItemCollection
			Get
				Return _Items
			End Get
		End Property

		Public Property ThemeName As String = String.Empty

		Public ReadOnly Property RootElement As RootRadElement
			Get
				Return _RootElement
			End Get
		End Property

		Public Function GetChildAt(ByVal index As Integer) As RadElement
			Return _RootElement.GetChildAt(index)
		End Function

		Protected Overrides Sub OnClick(ByVal e As EventArgs)
			MyBase.OnClick(e)
			If _DropDown.Items.Count > 0 Then
				SetMenuFont(_DropDown)
				_DropDown.Show(Me, New Point(0, Height))
			End If
		End Sub

		''' <summary>The menu and its sub-menus take the button's font.</summary>
		Private Sub SetMenuFont(ByVal menu As ToolStripDropDown)
			menu.Font = Font
			For Each item As ToolStripItem In menu.Items
				Dim menuItem As ToolStripMenuItem = TryCast(item, ToolStripMenuItem)
				If menuItem IsNot Nothing AndAlso menuItem.HasDropDownItems Then SetMenuFont(menuItem.DropDown)
			Next
		End Sub

		Protected Overrides Sub OnPaint(ByVal pevent As PaintEventArgs)
			MyBase.OnPaint(pevent)
			' The arrow tells the user that the button opens a menu.
			Dim x As Integer = Width - 14
			Dim y As Integer = Height \ 2 - 2
			Using brush As New SolidBrush(If(Enabled, ForeColor, SystemColors.GrayText))
				pevent.Graphics.FillPolygon(brush, New Point() {New Point(x, y), New Point(x + 7, y), New Point(x + 3, y + 4)})
			End Using
		End Sub

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub

	End Class

End Namespace
