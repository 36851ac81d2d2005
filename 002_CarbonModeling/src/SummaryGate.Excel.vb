' Exports this control's summary to an XLS workbook when its menu item is clicked.
Imports Telerik.WinControls

Partial Public Class SummaryGate
    Inherits System.Windows.Forms.UserControl
    Implements SummaryInterface


    Private Sub ExcelFormatxlsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExcelFormatxlsToolStripMenuItem.Click
        Try
            Utility.ExportSummaryToExcel(ExportSummary())
        Catch ex As Exception
            ' Failures while building or writing the export are reported here and do not escape
            ' the click event.
            Utility.handleError(ex, "Export Summary to XLS")
        End Try
    End Sub

End Class
