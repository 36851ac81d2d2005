Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Reaches the screens' controls and handlers as the program's own code does, and answers their message boxes.
''' </summary>
Friend Module Screen

	Private Const AnyMember As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

	''' <summary>A control of a screen, by name.</summary>
	Public Function Member(ByVal owner As Object, ByVal name As String) As Object
		Return owner.GetType().GetProperty(name, AnyMember).GetValue(owner)
	End Function

	''' <summary>Runs a handler of a screen as its event does: the sender (the screen itself unless given) and the arguments.</summary>
	Public Sub Click(ByVal owner As Object, ByVal handler As String, Optional ByVal args As EventArgs = Nothing, Optional ByVal sender As Object = Nothing)
		owner.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(owner, New Object() {If(sender, owner), If(args, EventArgs.Empty)})
	End Sub

	''' <summary>Runs a method of a screen.</summary>
	Public Function Invoke(ByVal owner As Object, ByVal method As String, ByVal ParamArray args() As Object) As Object
		Return owner.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(owner, args)
	End Function

	''' <summary>
	''' Answers the modal forms this thread shows (message boxes among them) as a user would, keeping their titles.
	''' </summary>
	Public Function Answerer(ByVal captions As List(Of String), ByVal answer As DialogResult) As Timer
		Dim closer As New Timer With {.Interval = 200}
		AddHandler closer.Tick, Sub()
			For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
				If open.Modal AndAlso Not open.InvokeRequired Then
					captions.Add(open.Text)
					open.DialogResult = answer
					open.Close()
				End If
			Next
		End Sub
		closer.Start()
		Return closer
	End Function

	''' <summary>A control or field of a screen, by name.</summary>
	Public Function Part(Of T)(ByVal owner As Object, ByVal name As String) As T
		Dim prop As PropertyInfo = owner.GetType().GetProperty(name, AnyMember)
		If prop IsNot Nothing Then Return CType(prop.GetValue(owner, Nothing), T)
		Return CType(owner.GetType().GetField(name, AnyMember).GetValue(owner), T)
	End Function

	Public Sub SetPart(ByVal owner As Object, ByVal name As String, ByVal value As Object)
		owner.GetType().GetField(name, AnyMember).SetValue(owner, value)
	End Sub

	''' <summary>Runs a method of a screen (a menu handler, say), as its event would.</summary>
	Public Function Run(ByVal owner As Object, ByVal name As String, ByVal ParamArray args As Object()) As Object
		Try
			Return owner.GetType().GetMethod(name, AnyMember).Invoke(owner, args)
		Catch ex As TargetInvocationException
			Throw ex.InnerException
		End Try
	End Function

	''' <summary>
	''' Runs the action, answering each message box and each other dialog it shows; returns "caption: text" of each
	''' message box and the title of each other dialog, in order.
	''' </summary>
	Public Function Answering(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
		Dim messages As New List(Of String)
		Dim answered As New HashSet(Of Form)
		Using timer As New Timer With {.Interval = 50}
			AddHandler timer.Tick,
				Sub()
					For Each shown As Form In Application.OpenForms.Cast(Of Form)().ToList()
						Dim text As FieldInfo = shown.GetType().GetField("msgbox_text", AnyMember)
						If text IsNot Nothing AndAlso answered.Add(shown) Then
							messages.Add(shown.Text & ": " & CStr(text.GetValue(shown)))
							shown.DialogResult = answer
						ElseIf shown.Modal AndAlso answered.Add(shown) Then
							messages.Add(shown.Text)
							shown.DialogResult = answer
						End If
					Next
				End Sub
			timer.Start()
			action()
		End Using
		Return messages
	End Function

End Module
