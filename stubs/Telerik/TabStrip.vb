' Stand-in for Telerik WinControls (a plain stand-in built on WinForms). The tab strip is a WinForms
' TabControl; each TabItem owns a content panel (a TabPage) that the strip shows while the item is selected.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls
Imports Telerik.WinControls.Primitives

Namespace Telerik.WinControls.UI

	Public Enum TabScrollButtonsPosition
		LeftAndRight
		RightBottom
		LeftTop
	End Enum

	Public Enum TabBaseStretchMode
		NoStretch
		Item
		All
	End Enum

	''' <summary>The arguments of TabSelecting: the item about to be selected; Cancel keeps the current one.</summary>
	Public Class TabCancelEventArgs
		Inherits CancelEventArgs

		Private ReadOnly _TabItem As TabItem

		Public Sub New(ByVal tabItem As TabItem)
			_TabItem = tabItem
		End Sub

		Public ReadOnly Property TabItem As TabItem
			Get
				Return _TabItem
			End Get
		End Property

	End Class

	Public Delegate Sub TabCancelEventHandler(ByVal sender As Object, ByVal args As TabCancelEventArgs)

	''' <summary>The panel of a tab item that holds the item's controls.</summary>
	Public Class RadTabStripContentPanel
		Inherits TabPage

		Public Sub New()
			SetStyle(ControlStyles.SupportsTransparentBackColor, True)
			UseVisualStyleBackColor = False
		End Sub

		''' <summary>
		''' Mono's Control.OnEnabledChanged calls Refresh on every control below one that is enabled or disabled, as
		''' the main window is while a dialog is shown. The element controls override Refresh to reload their grids,
		''' which would lose the selected row under a message box; they stay disabled through their parents and are
		''' only repainted.
		''' </summary>
		Protected Overrides Sub OnParentEnabledChanged(ByVal e As EventArgs)
			Invalidate(True)
		End Sub

	End Class

	''' <summary>The strip element of a tab strip: layout settings only.</summary>
	Public Class RadTabStripElement
		Inherits RadElement

		Public Property TabScrollButtonsPosition As TabScrollButtonsPosition
		Public Property ItemsOffset As Integer
		Public Property StretchBaseMode As TabBaseStretchMode

	End Class

	''' <summary>
	''' A tab of a RadTabStrip. Text is the tab's caption, ContentPanel holds its controls. Click is raised
	''' when the user clicks the tab; a disabled item cannot be selected; an item whose Visibility is not
	''' Visible has no tab.
	''' </summary>
	Public Class TabItem
		Inherits RadItem

		Private ReadOnly _ContentPanel As New RadTabStripContentPanel
		Private _Owner As RadTabStrip
		Private _PendingSelected As Boolean

		Public Sub New()
			AddChild(New FillPrimitive)
			AddChild(New BorderPrimitive)
		End Sub

		<DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
		Public ReadOnly Property ContentPanel As RadTabStripContentPanel
			Get
				Return _ContentPanel
			End Get
		End Property

		Friend Property Owner As RadTabStrip
			Get
				Return _Owner
			End Get
			Set(ByVal value As RadTabStrip)
				_Owner = value
				If _Owner IsNot Nothing AndAlso _PendingSelected Then
					_PendingSelected = False
					IsSelected = True
				End If
			End Set
		End Property

		Public Property IsSelected As Boolean
			Get
				If _Owner Is Nothing Then Return _PendingSelected
				Return _Owner.SelectedTab Is _ContentPanel
			End Get
			Set(ByVal value As Boolean)
				If _Owner Is Nothing Then
					_PendingSelected = value
				ElseIf value AndAlso _Owner.TabPages.Contains(_ContentPanel) Then
					_Owner.SelectedTab = _ContentPanel
				End If
			End Set
		End Property

		Public Overrides Property Text As String
			Get
				Return MyBase.Text
			End Get
			Set(ByVal value As String)
				MyBase.Text = value
				_ContentPanel.Text = value
			End Set
		End Property

		Public Overrides Property Enabled As Boolean
			Get
				Return MyBase.Enabled
			End Get
			Set(ByVal value As Boolean)
				MyBase.Enabled = value
				_ContentPanel.Enabled = value
				If _Owner IsNot Nothing Then _Owner.Invalidate()
			End Set
		End Property

		Public Overrides Property Visibility As ElementVisibility
			Get
				Return MyBase.Visibility
			End Get
			Set(ByVal value As ElementVisibility)
				MyBase.Visibility = value
				If _Owner IsNot Nothing Then _Owner.ShowItems()
			End Set
		End Property

		''' <summary>The size of the item's tab on the strip.</summary>
		Public Overrides Property Size As Size
			Get
				If _Owner IsNot Nothing Then
					Dim index As Integer = _Owner.TabPages.IndexOf(_ContentPanel)
					If index >= 0 Then Return _Owner.GetTabRect(index).Size
				End If
				Return MyBase.Size
			End Get
			Set(ByVal value As Size)
				MyBase.Size = value
			End Set
		End Property

	End Class

	''' <summary>
	''' A strip of tabs (WinForms TabControl). Items holds the TabItems; the strip shows the content panel of
	''' the selected one. TabSelecting is raised before another item is selected.
	''' </summary>
	Public Class RadTabStrip
		Inherits TabControl
		Implements ISupportInitialize

		Private ReadOnly _RootElement As New RootRadElement
		Private ReadOnly _Items As RadItemCollection

		Public Event TabSelecting As TabCancelEventHandler

		Public Sub New()
			_Items = New RadItemCollection(AddressOf ItemInserted, AddressOf ItemRemoved)
			Dim stripElement As RadElement = _RootElement.AddChild(New RadTabStripElement)
			Dim layout As RadElement = stripElement.AddChild(New RadElement)
			layout.AddChild(New BorderPrimitive)
			layout.AddChild(New FillPrimitive)
			DrawMode = TabDrawMode.OwnerDrawFixed
		End Sub

		Public ReadOnly Property Items As RadItemCollection
			Get
				Return _Items
			End Get
		End Property

		Public Property ThemeName As String = String.Empty
		Public Property ItemsOffset As Integer
		Public Property ScrollOffsetStep As Integer
		Public Property TabScrollButtonsPosition As TabScrollButtonsPosition
		Public Property AutoScrollMargin As Size
		Public Property AutoScrollMinSize As Size

		Public ReadOnly Property RootElement As RootRadElement
			Get
				Return _RootElement
			End Get
		End Property

		Public Function GetChildAt(ByVal index As Integer) As RadElement
			Return _RootElement.GetChildAt(index)
		End Function

		Private Sub ItemInserted(ByVal index As Integer, ByVal item As RadItem)
			Dim tab As TabItem = TryCast(item, TabItem)
			If tab Is Nothing Then Return
			tab.Owner = Nothing
			ShowItems()
			tab.Owner = Me
		End Sub

		Private Sub ItemRemoved(ByVal item As RadItem)
			Dim tab As TabItem = TryCast(item, TabItem)
			If tab Is Nothing Then Return
			tab.Owner = Nothing
			ShowItems()
		End Sub

		Private Function ItemOf(ByVal page As TabPage) As TabItem
			For Each item As RadItem In _Items
				Dim tab As TabItem = TryCast(item, TabItem)
				If tab IsNot Nothing AndAlso tab.ContentPanel Is page Then Return tab
			Next
			Return Nothing
		End Function

		''' <summary>Puts the content panels of the visible items on the strip, in the items' order.</summary>
		Friend Sub ShowItems()
			Dim wanted As New List(Of TabPage)
			For Each item As RadItem In _Items
				Dim tab As TabItem = TryCast(item, TabItem)
				If tab IsNot Nothing AndAlso tab.Visibility = ElementVisibility.Visible Then wanted.Add(tab.ContentPanel)
			Next
			For index As Integer = TabPages.Count - 1 To 0 Step -1
				If Not wanted.Contains(TabPages(index)) Then TabPages.RemoveAt(index)
			Next
			For index As Integer = 0 To wanted.Count - 1
				If index >= TabPages.Count OrElse TabPages(index) IsNot wanted(index) Then
					If TabPages.Contains(wanted(index)) Then TabPages.Remove(wanted(index))
					TabPages.Insert(index, wanted(index))
				End If
			Next
		End Sub

		Protected Overrides Sub OnSelecting(ByVal e As TabControlCancelEventArgs)
			MyBase.OnSelecting(e)
			Dim tab As TabItem = ItemOf(e.TabPage)
			If tab Is Nothing OrElse e.Cancel Then Return
			If Not tab.Enabled Then
				e.Cancel = True
				Return
			End If
			Dim args As New TabCancelEventArgs(tab)
			RaiseEvent TabSelecting(Me, args)
			e.Cancel = args.Cancel
		End Sub

		Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
			MyBase.OnMouseClick(e)
			For index As Integer = 0 To TabPages.Count - 1
				If GetTabRect(index).Contains(e.Location) Then
					Dim tab As TabItem = ItemOf(TabPages(index))
					If tab IsNot Nothing AndAlso tab.Enabled AndAlso SelectedIndex = index Then tab.RaiseClick()
					Exit For
				End If
			Next
		End Sub

		''' <summary>Draws each tab's caption, greyed when its item is disabled.</summary>
		Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
			MyBase.OnDrawItem(e)
			If e.Index < 0 OrElse e.Index >= TabPages.Count Then Return
			Dim tab As TabItem = ItemOf(TabPages(e.Index))
			Dim selected As Boolean = (e.Index = SelectedIndex)
			Using back As New SolidBrush(If(selected, SystemColors.Window, SystemColors.Control))
				e.Graphics.FillRectangle(back, e.Bounds)
			End Using
			Dim color As Color = If(tab Is Nothing OrElse tab.Enabled, SystemColors.ControlText, SystemColors.GrayText)
			TextRenderer.DrawText(e.Graphics, TabPages(e.Index).Text, Font, e.Bounds, color, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
		End Sub

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub

	End Class

End Namespace
