' Stand-in for the document renderer's word-processing part: a plain text document model, not a word engine.
'
' Template format (what Document(Stream) loads):
' - UTF-8 text (a byte order mark is allowed), lines ending in CR LF or LF.
' - Sections are separated by a line that holds only ===SECTION=== (spaces around it are ignored). The text
'   before the first such line is section 0, the text after it section 1, and so on.
' - A merge field is written «Name», Name being the column whose value takes its place.
' - A region is written «TableStart:Name» … «TableEnd:Name». Its lines, from the one holding TableStart to the
'   one holding TableEnd, are repeated once per row of the table called Name, the fields in them taking that
'   row's values. A line left empty once the markers are taken out is dropped, so the markers may stand on
'   lines of their own or at the start and end of a single line.
' - A tab moves the text on to the next half-inch stop when the document is printed.
'
' Saving (SaveFormat.AsposePdf) writes the intermediate XML that Aspose.Pdf.Pdf.BindXML reads:
' <Document Evaluation="…"><Section Orientation="Portrait|Landscape"><Line>text</Line>…</Section>…</Document>
Imports System.Collections
Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports System.Xml

Namespace Aspose.Words

	Public Enum Orientation
		Portrait = 1
		Landscape = 2
	End Enum

	Public Enum ImportFormatMode
		UseDestinationStyles = 0
	End Enum

	Public Enum SaveFormat
		AsposePdf = 1
	End Enum

	''' <summary>
	''' A document: its sections, in order, each a list of text lines.
	''' </summary>
	Public Class Document

		Friend Const SectionMarker As String = "===SECTION==="

		Private ReadOnly _sections As New SectionCollection()
		Private ReadOnly _mailMerge As MailMerge

		''' <summary>
		''' Loads a template (format at the top of this file). A stream that can seek is read from its start,
		''' since it holds the whole document.
		''' </summary>
		Public Sub New(ByVal stream As Stream)
			_mailMerge = New MailMerge(Me)
			If stream.CanSeek Then
				stream.Position = 0
			End If
			Dim text As String
			Using reader As New StreamReader(stream, Encoding.UTF8, True)
				text = reader.ReadToEnd()
			End Using
			Dim lines As String() = text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ControlChars.Lf)
			Dim lineCount As Integer = lines.Length
			' A final line break ends the last line; it does not start another.
			If lineCount > 0 AndAlso lines(lineCount - 1).Length = 0 Then
				lineCount -= 1
			End If
			Dim current As New Section()
			For i As Integer = 0 To lineCount - 1
				If lines(i).Trim() = SectionMarker Then
					_sections.Add(current)
					current = New Section()
				Else
					current.Lines.Add(lines(i))
				End If
			Next
			_sections.Add(current)
		End Sub

		Public ReadOnly Property MailMerge() As MailMerge
			Get
				Return _mailMerge
			End Get
		End Property

		Public ReadOnly Property Sections() As SectionCollection
			Get
				Return _sections
			End Get
		End Property

		''' <summary>
		''' Adds a copy of every section of the source document after the last section. Styles are not modelled,
		''' so the import mode changes nothing.
		''' </summary>
		Public Sub AppendDocument(ByVal srcDoc As Document, ByVal mode As ImportFormatMode)
			For Each source As Section In srcDoc.Sections
				Dim copy As New Section()
				copy.PageSetup.Orientation = source.PageSetup.Orientation
				copy.Lines.AddRange(source.Lines)
				_sections.Add(copy)
			Next
		End Sub

		''' <summary>
		''' Writes the document as the intermediate XML that the PDF part binds. The library is never licensed,
		''' so the XML is marked as made in evaluation mode.
		''' </summary>
		Public Sub Save(ByVal fileName As String, ByVal format As SaveFormat)
			If format <> SaveFormat.AsposePdf Then
				Throw New NotSupportedException("This stand-in saves only SaveFormat.AsposePdf.")
			End If
			Dim settings As New XmlWriterSettings()
			settings.Indent = True
			settings.Encoding = New UTF8Encoding(False)
			Using writer As XmlWriter = XmlWriter.Create(fileName, settings)
				writer.WriteStartElement("Document")
				writer.WriteAttributeString("Evaluation", License.EvaluationLine)
				For Each section As Section In _sections
					writer.WriteStartElement("Section")
					writer.WriteAttributeString("Orientation", section.PageSetup.Orientation.ToString())
					For Each line As String In section.Lines
						' A merged value may hold line breaks: each part is a line of its own.
						For Each part As String In line.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ControlChars.Lf)
							writer.WriteElementString("Line", XmlText(part))
						Next
					Next
					writer.WriteEndElement()
				Next
				writer.WriteEndElement()
			End Using
		End Sub

		''' <summary>Leaves out the control characters that XML cannot hold, tabs aside.</summary>
		Private Shared Function XmlText(ByVal text As String) As String
			Dim sb As New StringBuilder(text.Length)
			For Each c As Char In text
				If c = ControlChars.Tab OrElse (c >= " "c AndAlso Not Char.IsSurrogate(c) AndAlso c <> ChrW(&HFFFE) AndAlso c <> ChrW(&HFFFF)) Then
					sb.Append(c)
				End If
			Next
			Return sb.ToString()
		End Function

	End Class

	''' <summary>
	''' The sections of a document, by index.
	''' </summary>
	Public Class SectionCollection
		Implements IEnumerable

		Private ReadOnly _items As New List(Of Section)

		Default Public ReadOnly Property Item(ByVal index As Integer) As Section
			Get
				Return _items(index)
			End Get
		End Property

		Public ReadOnly Property Count() As Integer
			Get
				Return _items.Count
			End Get
		End Property

		Friend Sub Add(ByVal section As Section)
			_items.Add(section)
		End Sub

		Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
			Return _items.GetEnumerator()
		End Function

	End Class

	''' <summary>
	''' A section: its lines of text and its page setup. Each section starts on a new page.
	''' </summary>
	Public Class Section

		Private ReadOnly _lines As New List(Of String)
		Private ReadOnly _pageSetup As New PageSetup()

		Friend ReadOnly Property Lines() As List(Of String)
			Get
				Return _lines
			End Get
		End Property

		Public ReadOnly Property PageSetup() As PageSetup
			Get
				Return _pageSetup
			End Get
		End Property

		''' <summary>
		''' Adds the source section's lines after this section's own; this section's page setup stays.
		''' </summary>
		Public Sub AppendContent(ByVal sourceSection As Section)
			_lines.AddRange(sourceSection.Lines)
		End Sub

	End Class

	''' <summary>
	''' The page setup of a section.
	''' </summary>
	Public Class PageSetup

		Private _orientation As Orientation = Orientation.Portrait

		Public Property Orientation() As Orientation
			Get
				Return _orientation
			End Get
			Set(ByVal value As Orientation)
				_orientation = value
			End Set
		End Property

	End Class

End Namespace
