' Stand-in for the document renderer's PDF part: binds the intermediate XML that Aspose.Words.Document.Save
' writes (format at the top of Words/Document.vb) and saves it as a plain PDF of the text: Letter pages,
' Helvetica 10 pt, each section starting on a new page in its own orientation, long lines wrapped, tabs at
' half-inch stops. A section without any text gives no page. The library is never licensed, so the first
' page starts with the one evaluation line.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports System.Xml

Namespace Aspose.Pdf

	''' <summary>
	''' A PDF made from bound XML.
	''' </summary>
	Public Class Pdf

		Private Const PageShort As Double = 612
		Private Const PageLong As Double = 792
		Private Const Margin As Double = 54
		Private Const FontSize As Double = 10
		Private Const Leading As Double = 12
		Private Const TabStop As Double = 36

		''' <summary>Helvetica's widths (per 1000 of the font size) of the characters 32 to 126.</summary>
		Private Shared ReadOnly AsciiWidths As Integer() = {
			278, 278, 355, 556, 556, 889, 667, 191, 333, 333, 389, 584, 278, 333, 278, 278,
			556, 556, 556, 556, 556, 556, 556, 556, 556, 556, 278, 278, 584, 584, 584, 556,
			1015, 667, 667, 722, 722, 667, 611, 778, 722, 278, 500, 667, 556, 833, 722, 778,
			667, 778, 722, 667, 611, 722, 667, 944, 667, 667, 611, 278, 278, 278, 469, 556,
			333, 556, 556, 500, 556, 556, 278, 556, 556, 222, 222, 500, 222, 833, 556, 556,
			556, 556, 333, 500, 278, 556, 500, 722, 500, 500, 500, 334, 260, 334, 584}

		''' <summary>The characters that WinAnsiEncoding holds at 128 to 159, in code order (0 where none).</summary>
		Private Shared ReadOnly WinAnsiHigh As Integer() = {
			&H20AC, 0, &H201A, &H192, &H201E, &H2026, &H2020, &H2021, &H2C6, &H2030, &H160, &H2039, &H152, 0, &H17D, 0,
			0, &H2018, &H2019, &H201C, &H201D, &H2022, &H2013, &H2014, &H2DC, &H2122, &H161, &H203A, &H153, 0, &H17E, &H178}

		''' <summary>A bound section: its landscape flag and its lines.</summary>
		Private Class BoundSection
			Public Landscape As Boolean
			Public Lines As New List(Of String)
		End Class

		''' <summary>A piece of text at a horizontal offset from the left margin.</summary>
		Private Structure TextRun
			Public X As Double
			Public Text As String
		End Structure

		Private ReadOnly _sections As New List(Of BoundSection)
		Private _isImagesInXmlDeleteNeeded As Boolean

		''' <summary>
		''' Whether image files that the XML names are deleted once bound. The intermediate XML of this stand-in
		''' names no images, so there is nothing to delete.
		''' </summary>
		Public Property IsImagesInXmlDeleteNeeded() As Boolean
			Get
				Return _isImagesInXmlDeleteNeeded
			End Get
			Set(ByVal value As Boolean)
				_isImagesInXmlDeleteNeeded = value
			End Set
		End Property

		''' <summary>
		''' Reads the sections and lines of the intermediate XML file. No XSL transform is applied: the XML is
		''' already in the form this stand-in reads.
		''' </summary>
		Public Sub BindXML(ByVal xmlFile As String, ByVal xslFile As String)
			If xslFile IsNot Nothing Then
				Throw New NotSupportedException("This stand-in binds its own intermediate XML without an XSL transform.")
			End If
			Dim xml As New XmlDocument()
			xml.PreserveWhitespace = True
			xml.Load(xmlFile)
			_sections.Clear()
			For Each sectionNode As XmlElement In xml.DocumentElement.GetElementsByTagName("Section")
				Dim section As New BoundSection()
				section.Landscape = String.Equals(sectionNode.GetAttribute("Orientation"), "Landscape", StringComparison.OrdinalIgnoreCase)
				For Each lineNode As XmlElement In sectionNode.GetElementsByTagName("Line")
					section.Lines.Add(lineNode.InnerText)
				Next
				_sections.Add(section)
			Next
		End Sub

		''' <summary>
		''' Writes the bound text as a PDF file.
		''' </summary>
		Public Sub Save(ByVal fileName As String)
			Dim pages As New List(Of KeyValuePair(Of Boolean, String))
			Dim first As Boolean = True
			For Each section As BoundSection In _sections
				If first OrElse HasText(section) Then
					' The evaluation line opens the first page, so a document without text still has one page.
					Dim lines As New List(Of String)(section.Lines)
					If first Then
						lines.Insert(0, License.EvaluationLine)
						lines.Insert(1, "")
						first = False
					End If
					LayOut(lines, section.Landscape, pages)
				End If
			Next
			If first Then
				LayOut(New List(Of String) From {License.EvaluationLine}, False, pages)
			End If
			WriteFile(fileName, pages)
		End Sub

		Private Shared Function HasText(ByVal section As BoundSection) As Boolean
			For Each line As String In section.Lines
				If line.Trim().Length > 0 Then
					Return True
				End If
			Next
			Return False
		End Function

		''' <summary>
		''' Wraps the lines to the page width and splits them into pages; each page is added as its landscape
		''' flag and its content stream.
		''' </summary>
		Private Shared Sub LayOut(ByVal lines As List(Of String), ByVal landscape As Boolean, ByVal pages As List(Of KeyValuePair(Of Boolean, String)))
			Dim pageWidth As Double = If(landscape, PageLong, PageShort)
			Dim pageHeight As Double = If(landscape, PageShort, PageLong)
			Dim width As Double = pageWidth - 2 * Margin
			Dim rows As New List(Of List(Of TextRun))
			For Each line As String In lines
				rows.AddRange(Wrap(line, width))
			Next
			Dim perPage As Integer = CInt(Math.Floor((pageHeight - 2 * Margin) / Leading))
			Dim index As Integer = 0
			Do
				Dim content As New StringBuilder()
				content.Append("BT" & vbLf & "/F1 " & Number(FontSize) & " Tf" & vbLf)
				For r As Integer = index To Math.Min(index + perPage, rows.Count) - 1
					Dim y As Double = pageHeight - Margin - FontSize - (r - index) * Leading
					For Each run As TextRun In rows(r)
						content.Append("1 0 0 1 " & Number(Margin + run.X) & " " & Number(y) & " Tm (" & PdfString(run.Text) & ") Tj" & vbLf)
					Next
				Next
				content.Append("ET" & vbLf)
				pages.Add(New KeyValuePair(Of Boolean, String)(landscape, content.ToString()))
				index += perPage
			Loop While index < rows.Count
		End Sub

		''' <summary>
		''' Breaks one line into printed rows of runs: tabs move to the next stop, words that pass the width go
		''' to the next row, and a word wider than the row is cut.
		''' </summary>
		Private Shared Function Wrap(ByVal line As String, ByVal width As Double) As List(Of List(Of TextRun))
			Dim rows As New List(Of List(Of TextRun))
			Dim row As New List(Of TextRun)
			Dim runX As Double = 0
			Dim run As New StringBuilder()
			Dim x As Double = 0
			' Spaces that a wrap leaves at the start of a row are dropped; a line's own indent stays.
			Dim wrapped As Boolean = False
			Dim closeRun As Action = Sub()
										 If run.Length > 0 Then
											 row.Add(New TextRun With {.X = runX, .Text = run.ToString()})
										 End If
										 run.Clear()
										 runX = x
									 End Sub
			Dim newRow As Action = Sub()
									   closeRun()
									   rows.Add(row)
									   row = New List(Of TextRun)
									   x = 0
									   runX = 0
									   wrapped = True
								   End Sub
			For Each token As String In System.Text.RegularExpressions.Regex.Split(line, "(\t| )")
				If token = vbTab Then
					closeRun()
					x = (Math.Floor(x / TabStop) + 1) * TabStop
					If x >= width Then
						newRow()
					End If
					wrapped = False
					runX = x
				ElseIf token = " " Then
					If Not wrapped Then
						run.Append(" "c)
						x += TextWidth(" ")
					End If
				ElseIf token.Length > 0 Then
					Dim w As Double = TextWidth(token)
					If x + w > width AndAlso x > 0 Then
						newRow()
					End If
					For Each c As Char In token
						Dim cw As Double = TextWidth(c.ToString())
						If x + cw > width AndAlso x > 0 Then
							newRow()
						End If
						run.Append(c)
						x += cw
					Next
					wrapped = False
				End If
			Next
			closeRun()
			rows.Add(row)
			Return rows
		End Function

		Private Shared Function TextWidth(ByVal text As String) As Double
			Dim total As Double = 0
			For Each c As Char In text
				Dim code As Integer = AscW(c)
				If code >= 32 AndAlso code <= 126 Then
					total += AsciiWidths(code - 32)
				Else
					total += 556
				End If
			Next
			Return total * FontSize / 1000
		End Function

		''' <summary>
		''' The text as a PDF string in WinAnsiEncoding: bytes past ASCII as octal escapes, characters that
		''' the encoding lacks as "?".
		''' </summary>
		Private Shared Function PdfString(ByVal text As String) As String
			Dim sb As New StringBuilder()
			For Each c As Char In text
				Dim code As Integer = AscW(c)
				If code >= 128 AndAlso Not (code >= 160 AndAlso code <= 255) Then
					Dim at As Integer = Array.IndexOf(WinAnsiHigh, code)
					code = If(at >= 0, 128 + at, AscW("?"c))
				ElseIf code < 32 Then
					code = 32
				End If
				If code = AscW("("c) OrElse code = AscW(")"c) OrElse code = AscW("\"c) Then
					sb.Append("\"c).Append(ChrW(code))
				ElseIf code >= 128 Then
					sb.Append("\"c).Append(Convert.ToString(code, 8))
				Else
					sb.Append(ChrW(code))
				End If
			Next
			Return sb.ToString()
		End Function

		Private Shared Function Number(ByVal value As Double) As String
			Return value.ToString("0.##", Globalization.CultureInfo.InvariantCulture)
		End Function

		''' <summary>
		''' Writes the PDF file: catalog, page tree, the Helvetica font, then each page and its content stream,
		''' and the cross-reference table.
		''' </summary>
		Private Shared Sub WriteFile(ByVal fileName As String, ByVal pages As List(Of KeyValuePair(Of Boolean, String)))
			Dim objects As New List(Of String)
			Dim kids As New StringBuilder()
			For p As Integer = 0 To pages.Count - 1
				kids.Append(If(p > 0, " ", "")).Append(4 + 2 * p).Append(" 0 R")
			Next
			objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
			objects.Add("<< /Type /Pages /Kids [" & kids.ToString() & "] /Count " & pages.Count & " >>")
			objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
			For p As Integer = 0 To pages.Count - 1
				Dim size As String = If(pages(p).Key, Number(PageLong) & " " & Number(PageShort), Number(PageShort) & " " & Number(PageLong))
				objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & size & "] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * p) & " 0 R >>")
				objects.Add("<< /Length " & pages(p).Value.Length & " >>" & vbLf & "stream" & vbLf & pages(p).Value & "endstream")
			Next
			' Every character written is ASCII, so string lengths are byte counts.
			Dim body As New StringBuilder("%PDF-1.4" & vbLf)
			Dim offsets As New List(Of Integer)
			For o As Integer = 0 To objects.Count - 1
				offsets.Add(body.Length)
				body.Append(o + 1).Append(" 0 obj" & vbLf).Append(objects(o)).Append(vbLf & "endobj" & vbLf)
			Next
			Dim xref As Integer = body.Length
			body.Append("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
			For Each offset As Integer In offsets
				body.Append(offset.ToString("0000000000") & " 00000 n " & vbLf)
			Next
			body.Append("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
			File.WriteAllBytes(fileName, Encoding.ASCII.GetBytes(body.ToString()))
		End Sub

	End Class

End Namespace
