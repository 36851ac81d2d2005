' Stand-in for Telerik WinControls (a plain stand-in built on WinForms). The element tree, themes and
' primitives: plain classes whose properties are kept and do nothing visible, except where a control of
' this stand-in reads them (names, text, enabled state, visibility, click).
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Telerik.WinControls

	Public Enum ElementVisibility
		Visible
		Hidden
		Collapsed
	End Enum

	Public Enum RadAutoSizeMode
		[Default]
		FitToAvailableSize
		WrapAroundChildren
	End Enum

	Public Enum ThemeStorageType
		File
		Resource
		Resources
		FromResource
		EmbeddedResource
		EmbeddedFile
	End Enum

	''' <summary>
	''' A node of a control's element tree. Properties are kept; a control that owns the element reads
	''' those that it shows.
	''' </summary>
	Public Class RadElement

		Private ReadOnly _Children As New List(Of RadElement)
		Private _Enabled As Boolean = True
		Private _Visibility As ElementVisibility = ElementVisibility.Visible
		Private _Text As String = String.Empty
		Private _BackColor As Color = Color.Empty

		''' <summary>Raised when a property that a control shows changes.</summary>
		Friend Event Changed As EventHandler

		Public Property Name As String = String.Empty
		Public Property [Class] As String = String.Empty
		Public Property Tag As Object
		Public Property ForeColor As Color = Color.Empty
		Public Property Font As Font
		Public Property Margin As Padding
		Public Property Alignment As ContentAlignment = ContentAlignment.MiddleLeft
		Public Property CanFocus As Boolean
		Public Property StretchHorizontally As Boolean = True
		Public Property StretchVertically As Boolean = True
		Public Property AutoSizeMode As RadAutoSizeMode
		Public Property ZIndex As Integer

		Public Overridable Property Text As String
			Get
				Return _Text
			End Get
			Set(ByVal value As String)
				_Text = If(value, String.Empty)
				OnChanged()
			End Set
		End Property

		Public Overridable Property Enabled As Boolean
			Get
				Return _Enabled
			End Get
			Set(ByVal value As Boolean)
				_Enabled = value
				OnChanged()
			End Set
		End Property

		Public Overridable Property Visibility As ElementVisibility
			Get
				Return _Visibility
			End Get
			Set(ByVal value As ElementVisibility)
				_Visibility = value
				OnChanged()
			End Set
		End Property

		Public Overridable Property Size As Size

		Public Overridable Property BackColor As Color
			Get
				Return _BackColor
			End Get
			Set(ByVal value As Color)
				_BackColor = value
				OnChanged()
			End Set
		End Property

		Protected Sub OnChanged()
			RaiseEvent Changed(Me, EventArgs.Empty)
		End Sub

		Friend ReadOnly Property Children As List(Of RadElement)
			Get
				Return _Children
			End Get
		End Property

		Public Function GetChildAt(ByVal index As Integer) As RadElement
			Return _Children(index)
		End Function

		Friend Function AddChild(Of T As RadElement)(ByVal child As T) As T
			_Children.Add(child)
			Return child
		End Function

	End Class

	''' <summary>The root of a control's element tree.</summary>
	Public Class RootRadElement
		Inherits RadElement
	End Class

	''' <summary>An element that the user can click (tab items, menu items).</summary>
	Public Class RadItem
		Inherits RadElement

		Public Event Click As EventHandler

		Friend Sub RaiseClick()
			OnClick(EventArgs.Empty)
		End Sub

		Protected Overridable Sub OnClick(ByVal e As EventArgs)
			RaiseEvent Click(Me, e)
		End Sub

	End Class

	''' <summary>The items of a strip, menu or drop-down; the owner hears of each added or removed item.</summary>
	Public Class RadItemCollection
		Inherits Collection(Of RadItem)

		Private ReadOnly _Inserted As Action(Of Integer, RadItem)
		Private ReadOnly _Removed As Action(Of RadItem)

		Friend Sub New(ByVal inserted As Action(Of Integer, RadItem), ByVal removed As Action(Of RadItem))
			_Inserted = inserted
			_Removed = removed
		End Sub

		Public Sub AddRange(ByVal items As RadItem())
			For Each item As RadItem In items
				Add(item)
			Next
		End Sub

		Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As RadItem)
			MyBase.InsertItem(index, item)
			_Inserted(index, item)
		End Sub

		Protected Overrides Sub RemoveItem(ByVal index As Integer)
			Dim item As RadItem = Me(index)
			MyBase.RemoveItem(index)
			_Removed(item)
		End Sub

		Protected Overrides Sub ClearItems()
			Dim items As New List(Of RadItem)(Me)
			MyBase.ClearItems()
			For Each item As RadItem In items
				_Removed(item)
			Next
		End Sub

		Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As RadItem)
			RemoveItem(index)
			InsertItem(index, item)
		End Sub

	End Class

	''' <summary>A theme file that the theme manager lists; themes change nothing here.</summary>
	Public Class ThemeSource
		Public Property StorageType As ThemeStorageType
		Public Property ThemeLocation As String = String.Empty
	End Class

	''' <summary>Holds the loaded theme sources; the stand-in draws with the WinForms look.</summary>
	Public Class RadThemeManager
		Inherits Component

		Private ReadOnly _LoadedThemes As New ThemeSourceCollection

		Public ReadOnly Property LoadedThemes As ThemeSourceCollection
			Get
				Return _LoadedThemes
			End Get
		End Property

	End Class

	Public Class ThemeSourceCollection
		Inherits Collection(Of ThemeSource)

		Public Sub AddRange(ByVal sources As ThemeSource())
			For Each source As ThemeSource In sources
				Add(source)
			Next
		End Sub

	End Class

	''' <summary>A shape a designer keeps for a control's outline; the stand-in's controls stay rectangular.</summary>
	Public Class CustomShape
		Inherits Component
	End Class

End Namespace

Namespace Telerik.WinControls.Primitives

	''' <summary>The fill of an element; a control of the stand-in may take its BackColor.</summary>
	Public Class FillPrimitive
		Inherits RadElement

		Public Property BackColor2 As Color
		Public Property BackColor3 As Color
		Public Property BackColor4 As Color
		Public Property GradientAngle As Single
		Public Property GradientPercentage As Single
		Public Property GradientPercentage2 As Single

	End Class

	''' <summary>The border of an element.</summary>
	Public Class BorderPrimitive
		Inherits RadElement

		Public Property InnerColor As Color

	End Class

End Namespace
