Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports CarbonModeling

''' <summary>
''' Generate Report and Export Summary to PDF, through the summary screens and WordMerge as the program joins
''' them; the PDF's text is read back with pdftotext.
''' </summary>
<Collection("Summary screens")>
Public Class ReportTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	''' <summary>The report file: OutputFile after the program's folder.</summary>
	Private Shared Function ReportFile() As String
		Dim program As Assembly = If(Assembly.GetEntryAssembly(), GetType(WordMerge).Assembly)
		Return Path.GetDirectoryName(program.Location) & String.Format(Configuration.ConfigurationManager.AppSettings("OutputFile"), "pdf")
	End Function

	Private Shared Function PdfText(ByVal file As String) As String
		Dim info As New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
		Using reader As Process = Process.Start(info)
			Dim text As String = reader.StandardOutput.ReadToEnd()
			reader.WaitForExit()
			Return text
		End Using
	End Function

	Private Sub CompleteNotes(ByVal model As Guid)
		For Each element As Utility.Elements In {Utility.Elements.LandBasedCarbon, Utility.Elements.InProducts, Utility.Elements.Manufacturing,
				Utility.Elements.Fiber, Utility.Elements.Other, Utility.Elements.Electricity, Utility.Elements.Transportation,
				Utility.Elements.ProductUse, Utility.Elements.EndOfLife, Utility.Elements.Avoided, Utility.Elements.Uncertainty}
			_DataFacade.Notes_Save(model, element.ToString, "Note on " & element.ToString)
		Next
	End Sub

	''' <summary>
	''' Generate Report refuses, listing what is missing, while the wood percentage, the notes or the
	''' description are missing; nothing is written.
	''' </summary>
	<Fact>
	Public Sub GenerateReportListsTheMissingItems()
		Dim model As Guid = SummaryTests.NewModelWithFigures(_DataFacade, "Missing items", "CRADLETOGRAVE")
		Try
			File.Delete(ReportFile())
			Dim summary As New SummaryGrave
			summary.RefreshCalcs()
			Dim messages As List(Of String) = Screen.Answering(DialogResult.OK,
				Sub() Screen.Run(summary, "GenerateReportToolStripMenuItem_Click", summary, EventArgs.Empty))
			Assert.Single(messages)
			Assert.StartsWith("Missing Items: The following items must be completed before the report can be generated:", messages(0))
			Assert.Contains("* You must enter a value for wood percentage", messages(0))
			Assert.Contains("* Notes are missing", messages(0))
			Assert.Contains("* You must enter a description", messages(0))

			CompleteNotes(model)
			_DataFacade.Model_Update(model, 60, Guid.Empty, Guid.Empty)
			summary.RefreshCalcs()
			messages = Screen.Answering(DialogResult.OK,
				Sub() Screen.Run(summary, "GenerateReportToolStripMenuItem_Click", summary, EventArgs.Empty))
			Assert.Single(messages)
			Assert.DoesNotContain("wood percentage", messages(0))
			Assert.DoesNotContain("Notes are missing", messages(0))
			Assert.Contains("* You must enter a description", messages(0))
			Assert.False(File.Exists(ReportFile()))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' The full report of each boundary: the model, every element's section with its figures, the summary, the
	''' uncertainty, the appendix and the evaluation line.
	''' </summary>
	<Theory>
	<InlineData("CRADLETOGRAVE")>
	<InlineData("CRADLETOGATE")>
	Public Sub GenerateReportWritesThePdf(ByVal boundary As String)
		Dim model As Guid = SummaryTests.NewModelWithFigures(_DataFacade, "Report " & boundary, boundary)
		Try
			CompleteNotes(model)
			_DataFacade.Model_Update(model, 60, Guid.Empty, Guid.Empty, Decimal.MinValue, Decimal.MinValue, "", "Mill project described")
			' A wood source just added, its quantity still 0.
			_DataFacade.FiberProduction_Insert(SummaryTests.LookupID(_DataFacade, "FIBERTYPE", "VIRGIN"), "Stumpage",
				SummaryTests.LookupID(_DataFacade, "OWNERSHIP", "OWNED"), 0, 0, 0, 0, 0, model)
			File.Delete(ReportFile())
			Dim summary As UserControl = If(boundary = "CRADLETOGATE", CType(New SummaryGate, UserControl), New SummaryGrave)
			' As Generate Report does before its worker writes the report.
			Screen.SetPart(summary, "_UncertaintyData", New Uncertainty(CType(summary, SummaryInterface)).UncertaintyData)
			' The job ends by opening the PDF with the desktop's viewer, with no error box, whether a viewer is there or not.
			Assert.Empty(Screen.Answering(DialogResult.OK, Sub() Screen.Run(summary, "GenerateReport")))

			Dim text As String = PdfText(ReportFile())
			For Each expected As String In {"FICAT Project Report", "Report " & boundary, "Mill project described", "Note on Manufacturing",
					"Element 1: Forest Carbon", "Element 3: Manufacturing Emissions", "Boiler", "Dryer", "1000", "Grid power",
					"Element 7: Transportation", "Logs", "Stumpage", "Heat sold", "Summary of Results", "Emissions associated with manufacturing", "1040",
					"Appendix A", "Evaluation only"}
				Assert.Contains(expected, text)
			Next
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Export Summary › Acrobat writes the cover and the summary of the model's boundary; the cradle-to-gate
	''' summary has no product use figures.
	''' </summary>
	<Fact>
	Public Sub ExportSummaryWritesTheSummaryPdf()
		For Each boundary As String In {"CRADLETOGATE", "CRADLETOGRAVE"}
			Dim model As Guid = SummaryTests.NewModelWithFigures(_DataFacade, "Summary " & boundary, boundary)
			Try
				_DataFacade.Notes_Save(model, Utility.Elements.Summary.ToString, "Summary note")
				File.Delete(ReportFile())
				Dim summary As UserControl
				If boundary = "CRADLETOGATE" Then
					summary = New SummaryGate
				Else
					summary = New SummaryGrave
				End If
				CType(summary, SummaryInterface).RefreshCalcs()
				Dim messages As List(Of String) = Screen.Answering(DialogResult.OK,
					Sub() Screen.Run(summary, "AcrobatFormatpdfToolStripMenuItem_Click", summary, EventArgs.Empty))
				' The summary's notes are asked for first.
				Assert.Equal("Summary Notes", messages(0))
				Assert.Single(messages)

				Dim text As String = PdfText(ReportFile())
				Assert.Contains("FICAT Summary of Results", text)
				Assert.Contains("Summary note", text)
				Assert.Contains("3. Emissions - Manufacturing", text)
				Assert.Contains("1300", text)
				Assert.Contains("Evaluation only", text)
				If boundary = "CRADLETOGATE" Then
					Assert.Contains("Cradle-to-Gate", text)
					Assert.Contains("Carbon in sold products", text)
					Assert.Matches("8\. Emissions - Product Use\s+N/A\s+N/A\s+N/A", text)
				Else
					Assert.Contains("Cradle-to-Grave", text)
				End If
			Finally
				_DataFacade.DeleteModel(model)
			End Try
		Next
	End Sub

End Class
