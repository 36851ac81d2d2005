' A Windows Forms summary screen for the current model that checks whether the project's inputs
' are complete and then produces a report on a background worker. Clicking the report button reads
' the first project row, checks wood percentage, notes and description, and lists anything missing
' in one message box. When nothing is missing, it locks the other model tabs, stores the
' uncertainty data in a field, and starts the worker, whose DoWork calls GenerateReport. The
' completion handler unlocks the screen again and passes any worker error to Utility.handleError.
Imports Aspose.Words
Imports Aspose.Words.Drawing
Imports Aspose.Words.Tables
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Partial Public Class SummaryGrave
    Inherits System.Windows.Forms.UserControl
    Implements SummaryInterface

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Try
            _DataFacade = New DataFacade.DataFacade
            If Utility.ModelID.Equals(Guid.Empty) Then
                Exit Sub
            End If

        Catch ex As Exception
            Utility.handleError(ex, "New summary Base")
        End Try
    End Sub

    Public Overrides Sub Refresh()

        MyBase.Refresh()
        ' The base redraw runs first, then the summary figures are recalculated.
        RefreshCalcs()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Call GenerateReport()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' This runs after GenerateReport returns or throws. It unlocks the screen before reporting
        ' e.Error, so a failed report does not leave the tabs disabled.
        DisableForSummary(True)
        If e.Error IsNot Nothing Then Utility.handleError(e.Error, "Report generation")
    End Sub

    Private Sub WoodEditLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WoodEditLabel.Click
        Dim f As New CarbonModeling.WoodPercentagePopup
        f.ShowDialog(Me)
        f.Dispose()
        ' Closing the wood percentage popup rechecks the notes and updates the model info, so the
        ' screen reflects the value just entered.
        AllNotesEntered()
        UpdateModelInfo()
    End Sub

    ''' <summary>
    ''' True enables the edit label, sets the default cursor, hides the wait panel and enables the
    ''' tabs. False does the reverse. The tab named SummaryTab is never changed.
    ''' </summary>
    Private Sub DisableForSummary(ByVal Enable As Boolean)
        Me.WoodEditLabel.Enabled = Enable
        Me.Cursor = IIf(Enable, Cursors.Default, Cursors.WaitCursor)

        Me.WaitPanel.Visible = Not (Enable)

        For Index As Integer = 0 To Utility.ModelOutline.ModelTabStrip.Items.Count - 1 Step 1
            If Utility.ModelOutline.ModelTabStrip.Items(Index).Name <> "SummaryTab" Then Utility.ModelOutline.ModelTabStrip.Items(Index).Enabled = Enable
        Next
    End Sub

    Private Sub Summary_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        ResizeControl()
    End Sub

    Private Sub Summary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AllNotesEntered()
    End Sub

    Private Sub ReportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MissingInfo As String = String.Empty
        Try
            Dim ProjectsTable As System.Data.DataTable = _DataFacade.GetProjects(Utility.ModelID)

            ' Only the first project row is read. If GetProjects returns no rows, Rows(0) throws
            ' and the Catch below reports the error.
            If IsDBNull(ProjectsTable.Rows(0).Item("WoodPercentage")) Then
                MissingInfo = "* You must enter a value for wood percentage of products listed on the summary screen." & vbNewLine
            End If
            ' Each failed check appends one bulleted line. For example, a missing wood percentage
            ' and a blank description give two lines.
            If AllNotesEntered() = False Then
                MissingInfo = MissingInfo & "* Notes are missing for the items listed on the summary screen." & vbNewLine & "  Please enter notes for the indicated sections." & vbNewLine
            End If

            'check that project description is complete
            If IsDBNull(ProjectsTable.Rows(0).Item("DescriptionNotes")) OrElse ProjectsTable.Rows(0).Item("DescriptionNotes").ToString.Trim.Length = 0 Then
                MissingInfo = MissingInfo & "* You must enter a description on the project information screen." & vbNewLine
            End If


            If MissingInfo.Equals(String.Empty) Then
                ' This locks the other tabs and shows the wait panel. The RunWorkerCompleted
                ' handler unlocks them again, or the handler below if the worker never starts.
                DisableForSummary(False)

                'Generate the uncertainty data.
                'This is taken from the Uncertainty class which uses the property
                'for us to get it here.

                Dim UncertaintyClass As New Uncertainty(Me)
                ' The uncertainty data is stored in the field on the UI thread, before the worker
                ' starts.
                _UncertaintyData = UncertaintyClass.UncertaintyData

                'The worker does the report writing.
                BackgroundWorker1.RunWorkerAsync()


            Else
                ' The heading is added once, after all the checks have built the list.
                MissingInfo = "The following items must be completed before the report can be generated:" & vbNewLine & MissingInfo
                MsgBox(MissingInfo, MsgBoxStyle.Information, "Missing Items")
            End If

        Catch ex As Exception
            If Not BackgroundWorker1.IsBusy Then DisableForSummary(True)
            Utility.handleError(ex, "Report button click")
        End Try
    End Sub


End Class
