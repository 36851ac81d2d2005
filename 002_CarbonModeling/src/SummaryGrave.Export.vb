' Handles the summary's export menu commands: XLS sends the ExportSummary result to
' Utility.ExportSummaryToExcel, while PDF first shows a modal Notes dialog, then passes report
' data for Utility.ModelID and GetSummaryDataset to WordMerge as cradle-to-grave. Failures in
' either command go to Utility.handleError.
Partial Public Class SummaryGrave
    Inherits System.Windows.Forms.UserControl
    Implements SummaryInterface

#Region "Menu commands"

    Private Sub ExcelFormatxlsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelFormatxlsToolStripMenuItem.Click
        Try
            Utility.ExportSummaryToExcel(ExportSummary())
        Catch ex As Exception
            Utility.handleError(ex, "Export to XLS")
        End Try
    End Sub

    Private Sub AcrobatFormatpdfToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcrobatFormatpdfToolStripMenuItem.Click
        Try
            Dim myNotes As New Notes(Utility.Elements.Summary)
            ' ShowDialog blocks, so the PDF export starts only after the user closes the notes
            ' form.
            myNotes.ShowDialog(Me)
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            myNotes.Dispose()

            Dim myDoc As New WordMerge
            myDoc.ExportSummaryToPDF(_DataFacade.GetReportData(Utility.ModelID), GetSummaryDataset(), Utility.BoundaryTypes.CradleToGrave)

        Catch ex As Exception
            Utility.handleError(ex, "Export Summary to PDF")
        End Try
    End Sub

#End Region

End Class
