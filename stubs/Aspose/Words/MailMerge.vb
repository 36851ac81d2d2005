' Stand-in for the document renderer's mail merge: fills the «Name» fields and repeats the
' «TableStart:Name» … «TableEnd:Name» regions of a text document (template format in Document.vb).
' Field and table names match without regard to case; an empty value (DBNull) leaves nothing in the text.
Imports System.Collections.Generic
Imports System.Data
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Aspose.Words

	''' <summary>
	''' Merges data into the fields and regions of one document.
	''' </summary>
	Public Class MailMerge

		Private Const RegionStart As String = "TableStart:"
		Private Const RegionEnd As String = "TableEnd:"
		Private Shared ReadOnly FieldPattern As New Regex("«([^«»\r\n]+)»")

		Private ReadOnly _document As Document

		Friend Sub New(ByVal document As Document)
			_document = document
		End Sub

		''' <summary>
		''' Fills the fields outside regions from the table's first row; a table without rows fills nothing.
		''' </summary>
		Public Sub Execute(ByVal table As DataTable)
			If table.Rows.Count > 0 Then
				Execute(table.Rows(0))
			End If
		End Sub

		''' <summary>
		''' Fills the fields outside regions whose names are columns of the row's table.
		''' </summary>
		Public Sub Execute(ByVal row As DataRow)
			For Each section As Section In _document.Sections
				Dim depth As Integer = 0
				Dim lines As List(Of String) = section.Lines
				For i As Integer = 0 To lines.Count - 1
					lines(i) = FieldPattern.Replace(lines(i),
						Function(m As Match) As String
							Dim name As String = m.Groups(1).Value.Trim()
							If name.StartsWith(RegionStart, StringComparison.OrdinalIgnoreCase) Then
								depth += 1
							ElseIf name.StartsWith(RegionEnd, StringComparison.OrdinalIgnoreCase) Then
								If depth > 0 Then depth -= 1
							ElseIf depth = 0 AndAlso row.Table.Columns.Contains(name) Then
								Return ValueText(row(name))
							End If
							Return m.Value
						End Function)
				Next
			Next
		End Sub

		''' <summary>
		''' Repeats every region named as the table once per row, filling the fields in each copy from that row.
		''' A region of a table without rows is removed; a region without its TableEnd stays as it is.
		''' </summary>
		Public Sub ExecuteWithRegions(ByVal table As DataTable)
			Dim name As String = Regex.Escape(table.TableName)
			Dim startPattern As New Regex("«\s*" & RegionStart & "\s*" & name & "\s*»", RegexOptions.IgnoreCase)
			Dim endPattern As New Regex("«\s*" & RegionEnd & "\s*" & name & "\s*»", RegexOptions.IgnoreCase)
			For Each section As Section In _document.Sections
				Dim lines As List(Of String) = section.Lines
				Dim i As Integer = 0
				While i < lines.Count
					Dim start As Match = startPattern.Match(lines(i))
					If Not start.Success Then
						i += 1
						Continue While
					End If
					Dim last As Integer = -1
					For j As Integer = i To lines.Count - 1
						If endPattern.IsMatch(lines(j), If(j = i, start.Index + start.Length, 0)) Then
							last = j
							Exit For
						End If
					Next
					If last < 0 Then
						i += 1
						Continue While
					End If
					Dim block As New List(Of String)
					For j As Integer = i To last
						Dim text As String = endPattern.Replace(startPattern.Replace(lines(j), ""), "")
						If text.Trim().Length > 0 OrElse text = lines(j) Then
							block.Add(text)
						End If
					Next
					Dim copies As New List(Of String)
					For Each row As DataRow In table.Rows
						If row.RowState <> DataRowState.Deleted Then
							For Each text As String In block
								copies.Add(FillFields(text, row))
							Next
						End If
					Next
					lines.RemoveRange(i, last - i + 1)
					lines.InsertRange(i, copies)
					i += copies.Count
				End While
			Next
		End Sub

		''' <summary>
		''' Merges each table of the set into the regions of the same name.
		''' </summary>
		Public Sub ExecuteWithRegions(ByVal dataSet As DataSet)
			For Each table As DataTable In dataSet.Tables
				ExecuteWithRegions(table)
			Next
		End Sub

		''' <summary>
		''' Removes the fields and region markers still in the document.
		''' </summary>
		Public Sub DeleteFields()
			For Each section As Section In _document.Sections
				Dim lines As List(Of String) = section.Lines
				For i As Integer = 0 To lines.Count - 1
					lines(i) = FieldPattern.Replace(lines(i), "")
				Next
			Next
		End Sub

		''' <summary>
		''' The names of the fields still in the document, in order, one entry per field (region markers aside).
		''' </summary>
		Public Function GetFieldNames() As String()
			Dim names As New List(Of String)
			For Each section As Section In _document.Sections
				For Each line As String In section.Lines
					For Each m As Match In FieldPattern.Matches(line)
						Dim name As String = m.Groups(1).Value.Trim()
						If Not name.StartsWith(RegionStart, StringComparison.OrdinalIgnoreCase) AndAlso Not name.StartsWith(RegionEnd, StringComparison.OrdinalIgnoreCase) Then
							names.Add(name)
						End If
					Next
				Next
			Next
			Return names.ToArray()
		End Function

		Private Shared Function FillFields(ByVal text As String, ByVal row As DataRow) As String
			Return FieldPattern.Replace(text,
				Function(m As Match) As String
					Dim name As String = m.Groups(1).Value.Trim()
					If row.Table.Columns.Contains(name) Then
						Return ValueText(row(name))
					End If
					Return m.Value
				End Function)
		End Function

		Private Shared Function ValueText(ByVal value As Object) As String
			If value Is Nothing OrElse value Is DBNull.Value Then
				Return ""
			End If
			Return Convert.ToString(value, CultureInfo.CurrentCulture)
		End Function

	End Class

End Namespace
