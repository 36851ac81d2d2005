' Drives the summary screen of a carbon model: it shows the totals, flags sections with missing
' notes and a missing wood percentage, and starts report generation, spreadsheet export and file
' upload. AllNotesEntered runs on load and after each notes or wood dialog. It sets each section's
' warning label and _NotesComplete, and the report menu handler checks both again before it
' validates. A report run disables the outline tabs and the wood edit label through
' DisableForSummary, stores the uncertainty data, then runs GenerateReport on BackgroundWorker1;
' the completion handler re-enables the screen. Upload writes the export data to an .fps file in
' the startup folder and sends it with WebClient, using credentials from the app settings.
Imports System.Configuration
Imports System.Net

Partial Public Class SummaryGate
    Inherits System.Windows.Forms.UserControl
    Implements SummaryInterface

    ''' <summary>
    ''' One data facade per control. It rereads the project row (wood percentage, description) and
    ''' the model's note rows on each check, so the warnings follow what is stored.
    ''' </summary>
    Private _DataFacade As New DataFacade.DataFacade
    ''' <summary>
    ''' Set by AllNotesEntered to whether every non-Summary note row has text and at least 11 such
    ''' rows exist, before the wood percentage is considered. The report handler reads it right
    ''' after calling AllNotesEntered to tell missing notes apart from a missing wood percentage.
    ''' </summary>
    Private _NotesComplete As Boolean

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Utility.ModelID.Equals(Guid.Empty) Then
            'Do nothing - we have a new model. Will be updated on save.
        End If

    End Sub

    ''' <summary>
    ''' Adds RefreshCalcs to the normal repaint, so the totals are recomputed each time the host
    ''' refreshes the control.
    ''' </summary>
    Overrides Sub Refresh()
        MyBase.Refresh()

        'Need to refresh calculations
        RefreshCalcs()

    End Sub

#Region "SummaryInterface"
    ''' <summary>
    ''' Each interface property is implemented privately, so these labels are reachable only through
    ''' a SummaryInterface reference; each returns the designer label of the same role.
    ''' </summary>
    Private ReadOnly Property SummaryAvoidedTotalLabel As Label Implements SummaryInterface.AvoidedTotalLabel
        Get
            Return AvoidedTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryCarbonInProductLabel As Label Implements SummaryInterface.CarbonInProductLabel
        Get
            Return CarbonInProductLabel
        End Get
    End Property

    Private ReadOnly Property SummaryElectricityTotalLabel As Label Implements SummaryInterface.ElectricityTotalLabel
        Get
            Return ElectricityTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryEOLTotalLabel As Label Implements SummaryInterface.EOLTotalLabel
        Get
            Return EOLTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryFiberTotalLabel As Label Implements SummaryInterface.FiberTotalLabel
        Get
            Return FiberTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryLandBasedCarbonLabel As Label Implements SummaryInterface.LandBasedCarbonLabel
        Get
            Return LandBasedCarbonLabel
        End Get
    End Property

    Private ReadOnly Property SummaryManTotalLabel As Label Implements SummaryInterface.ManTotalLabel
        Get
            Return ManTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryOtherTotalLabel As Label Implements SummaryInterface.OtherTotalLabel
        Get
            Return OtherTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryProdUseTotalLabel As Label Implements SummaryInterface.ProdUseTotalLabel
        Get
            Return ProdUseTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryTransTotalLabel As Label Implements SummaryInterface.TransTotalLabel
        Get
            Return TransTotalLabel
        End Get
    End Property


    ''' <summary>
    ''' Runs the same RefreshCalcs as this control.
    ''' </summary>
    Public Sub RefreshCalcs1()
        RefreshCalcs()
    End Sub

#End Region

#Region "NotesButtons"

    ''' <summary>
    ''' One handler serves all note labels plus the wood and description warning labels, and the
    ''' clicked label's Name picks the action. Only the note labels create a Notes form, which is
    ''' shown after the Select; the other two cases do their work inline and leave myForm as
    ''' Nothing.
    ''' </summary>
    Private Sub Notes_Click(sender As System.Object, e As System.EventArgs) _
            Handles ModelDescriptionLabel.Click, WoodMissingLabel.Click, NotesLabel11.Click, NotesLabel8.Click, _
                NotesLabel10.Click, NotesLabel9.Click, NotesLabel7.Click, NotesLabel6.Click, NotesLabel5.Click, _
                NotesLabel4.Click, NotesLabel3.Click, NotesLabel2.Click, NotesLabel1.Click

        Dim myForm As Notes = Nothing
        Try
            ' The cast assumes every sender is a Label, which holds for the controls listed in
            ' Handles.
            Select Case CType(sender, Label).Name
                Case "NotesLabel1"
                    myForm = New Notes(Utility.Elements.LandBasedCarbon)
                Case "NotesLabel2"
                    myForm = New Notes(Utility.Elements.InProducts)
                Case "NotesLabel3"
                    myForm = New Notes(Utility.Elements.Manufacturing)
                Case "NotesLabel4"
                    myForm = New Notes(Utility.Elements.Fiber)
                Case "NotesLabel5"
                    myForm = New Notes(Utility.Elements.Other)
                Case "NotesLabel6"
                    myForm = New Notes(Utility.Elements.Electricity)
                Case "NotesLabel7"
                    myForm = New Notes(Utility.Elements.Transportation)
                Case "NotesLabel8"
                    myForm = New Notes(Utility.Elements.ProductUse)
                Case "NotesLabel9"
                    myForm = New Notes(Utility.Elements.EndOfLife)
                Case "NotesLabel10"
                    myForm = New Notes(Utility.Elements.Avoided)
                Case "NotesLabel11"
                    myForm = New Notes(Utility.Elements.Uncertainty)
                Case "WoodMissingLabel"
                    ' Same sequence as WoodEditLabel_Click: a modal popup owned by this control,
                    ' disposed as soon as it closes, then the note check and the model info
                    ' reload.
                    Dim wf As New WoodPercentagePopup
                    wf.ShowDialog(Me)
                    wf.Dispose()
                    'Used in case the notes have been entered already but the wood percentage has not. Want to fire an
                    ' event to turn the calc label to orange again (clear the exclamation mark). 
                    AllNotesEntered()

                    'Need to update modelinformation with wood percent.
                    UpdateModelInfo()
                Case "ModelDescriptionLabel"
                    Utility.GetModelInformation()
            End Select

            'Normal notes 
            If Not IsNothing(myForm) Then
                ' Shown modally; the RefreshCalcs in Finally then picks up anything the dialog
                ' changed.
                myForm.ShowDialog()
            End If
        Catch ex As Exception
            CarbonModeling.Utility.handleError(ex, "Show Notes")
        Finally
            ' Finally runs on success and on failure alike, so the Notes form is disposed and the
            ' totals recalculated even after handleError has reported an exception.
            If Not IsNothing(myForm) Then
                myForm.Dispose()
            End If
            RefreshCalcs()
        End Try

    End Sub
#End Region

#Region "Report Calc and create"

    ''' <summary>
    ''' Runs off the UI thread and is started only by the report menu handler, after validation has
    ''' passed and the screen is disabled. An exception here reaches RunWorkerCompleted through
    ''' e.Error.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        GenerateReport()
    End Sub

    ''' <summary>
    ''' Runs after DoWork ends, whether it succeeded or threw, so the screen is re-enabled first and
    ''' any error is reported afterwards.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        'Need to enable the buttons again.
        DisableForSummary(True)
        If e.Error IsNot Nothing Then Utility.handleError(e.Error, "Report generation")
    End Sub

#End Region

#Region "Forms Code"

    Private Sub WoodEditLabel_Click(sender As System.Object, e As System.EventArgs) Handles WoodEditLabel.Click
        Dim wf As New WoodPercentagePopup
        wf.ShowDialog(Me)
        wf.Dispose()
        'Used in case the notes have been entered already but the wood percentage has not. Want to fire an
        ' event to turn the calc label to orange again (clear the exclamation mark). 
        AllNotesEntered()

        'Need to update modelinformation with wood percent.
        UpdateModelInfo()
    End Sub

    ''' <summary>
    ''' False shows the wait panel and wait cursor and disables the wood edit label and every
    ''' outline tab except the one named SummaryTab, so the model can't be left or edited while the
    ''' report builds. True reverses each of these.
    ''' </summary>
    Private Sub DisableForSummary(Enable As Boolean)
        WoodEditLabel.Enabled = Enable
        Me.Cursor = CType(IIf(Enable = True, Cursors.Default, Cursors.WaitCursor), Cursor)
        WaitPanel.Visible = Not Enable

        ' The upper bound is Count - 1 because the loop is inclusive; with an empty tab strip it
        ' is -1 and the loop does not run.
        Dim itemcount As Integer = CarbonModeling.Utility.ModelOutline.ModelTabStrip.Items.Count - 1
        For iCounter As Integer = 0 To itemcount
            If Not CType(CarbonModeling.Utility.ModelOutline.ModelTabStrip.Items(iCounter), Telerik.WinControls.RadElement).Name = "SummaryTab" Then
                CType(CarbonModeling.Utility.ModelOutline.ModelTabStrip.Items(iCounter), Telerik.WinControls.RadElement).Enabled = Enable
            End If
        Next
    End Sub
#End Region

    Private Sub Summary_ClientSizeChanged(sender As System.Object, e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.ResizeControl()
    End Sub

    ''' <summary>
    ''' Sets the warning labels from the stored notes as soon as the control loads; the returned
    ''' flag is not needed here.
    ''' </summary>
    Private Sub Summary_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        AllNotesEntered()

    End Sub

    Private Sub ReportButton_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds a two-table DataSet from what the screen currently shows. Table 0 ("Data") gets a
    ''' single row of carbon, avoided and biomass figures; table 1 ("Emissions") gets eight rows,
    ''' one per emission category. Columns are added without a type, so every value is stored as
    ''' text.
    ''' </summary>
    Private Function GetSummaryDataset() As System.Data.DataSet
        Dim FullSet As New System.Data.DataSet
        With FullSet
            .Tables.Add("Data")
            .Tables.Add("Emissions")
        End With

        'Need a dataset to return back the two tables we care about for export.
        With FullSet.Tables(0)
            .Columns.Add("LandBasedCarbonTotal")
            .Columns.Add("CarbonInProductTotal")
            .Columns.Add("CarbonInProductSoldTotal")
            .Columns.Add("ForestCarbonFluxTotals")
            .Columns.Add("AvoidedDirect")
            .Columns.Add("AvoidedIndirect")
            .Columns.Add("AvoidedTotal")
            .Columns.Add("BiomassDirect")
            .Columns.Add("BiomassIndirect")
            .Columns.Add("BiomassTotal")
            .Columns.Add("WoodPercentage")
            .Columns.Add("RecyclingDirectText")
            .Columns.Add("RecyclingIndirectText")
            .Columns.Add("RecyclingTotalText")
            .Columns.Add("CombustionDirectText")
            .Columns.Add("CombustionIndirectText")
            .Columns.Add("CombustionTotalText")
            .Columns.Add("ExportsDirectText")
            .Columns.Add("ExportsIndirectText")
            .Columns.Add("ExportsTotalText")
            .Columns.Add("AdditionalDirectText")
            .Columns.Add("AdditionalIndirectText")
            .Columns.Add("AdditionalTotalText")
            .Columns.Add("TotalDirectText")
            .Columns.Add("TotalIndirectText")
            .Columns.Add("TotalTotalText")
            ' Values go in column order. For recycling, combustion and exports the direct value is
            ' 0 and indirect and total are the same field; Additional uses other direct and
            ' indirect, with their sum as total. Example: recycled 2, combustion 3, exports 1,
            ' other direct 4, other indirect 5 give TotalDirect 4, TotalIndirect 5+1+3+2 = 11 and
            ' TotalTotal 15.
            .Rows.Add(LandBasedCarbonLabel.Text, CarbonInProductLabel.Text, CarbonInProductsSoldLabel.Text _
                      , ForestCarbonFluxLabel.Text, AvoidedDirectLabel.Text, AvoidedIndirectLabel.Text _
                      , AvoidedTotalLabel.Text, BiomassDirectLabel.Text, BiomassIndirectLabel.Text _
                      , BiomassTotalLabel.Text, WoodPercentLabel.Text, 0, _AvoidedRecycled, _AvoidedRecycled, 0, _AvoidedCombustion, _AvoidedCombustion, 0 _
                      , _AvoidedExports, _AvoidedExports, _AvoidedOtherDirect, _AvoidedOtherIndirect _
                      , Decimal.Add(_AvoidedOtherDirect, _AvoidedOtherIndirect), _AvoidedOtherDirect _
                      , Decimal.Add(Decimal.Add(Decimal.Add(_AvoidedOtherIndirect, _AvoidedExports), _AvoidedCombustion), _AvoidedRecycled) _
                      , Decimal.Add(Decimal.Add(Decimal.Add(Decimal.Add(_AvoidedOtherDirect, _AvoidedOtherIndirect), _AvoidedExports) _
                      , _AvoidedCombustion), _AvoidedRecycled))
        End With

        With FullSet.Tables(1)
            .Columns.Add("Description")
            .Columns.Add("Direct")
            .Columns.Add("Indirect")
            .Columns.Add("Total")
            .Columns.Add("Scope1")
            .Columns.Add("Scope2")
            .Columns.Add("Scope3")

            ' Every row repeats the same three scope label texts; only the description and the
            ' direct, indirect and total values differ by row.
            .Rows.Add(ManufacturingLabel.Text, ManDirectLabel.Text, ManIndirectLabel.Text, ManTotalLabel.Text _
                      , ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text)
            .Rows.Add(WoodLabel.Text, FiberDirectLabel.Text, FiberIndirectLabel.Text, FiberTotalLabel.Text _
                      , ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text)
            .Rows.Add(OtherLabel.Text, OtherDirectLabel.Text, OtherIndirectLabel.Text, OtherTotalLabel.Text _
                      , ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text)
            ' Electricity has no direct value on screen, so its Direct cell is an empty string.
            .Rows.Add(ElectricityLabel.Text, "", ElectricityIndirectLabel.Text, ElectricityTotalLabel.Text _
                      , ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text)
            .Rows.Add(TransportationLabel.Text, TransDirectLabel.Text, TransIndirectLabel.Text, TransTotalLabel.Text _
                      , ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text)
            .Rows.Add(ProductLabel.Text, ProdUseDirectLabel.Text, ProdUseIndirectLabel.Text, ProdUseTotalLabel.Text _
                      , ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text)
            .Rows.Add(EndOfLifeLabel.Text, EOLDirectLabel.Text, EOLIndirectLabel.Text, EOLTotalLabel.Text _
                      , ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text)
            .Rows.Add(EmissionLabel.Text, EmissionDirectLabel.Text, EmissionIndirectLabel.Text, EmissionTotalLabel.Text _
                      , ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text)
        End With

        Return FullSet
    End Function

    ''' <summary>
    ''' Passes ExportSummary to the spreadsheet export; a failure is reported through handleError
    ''' and not passed on.
    ''' </summary>
    Private Sub ExportButton_Click(sender As System.Object, e As System.EventArgs)
        Try
            Utility.ExportSummaryToExcel(ExportSummary)

        Catch ex As Exception
            Utility.handleError(ex, "Export Button Clicked")
        End Try
    End Sub


    ''' <summary>
    ''' Asks for confirmation, writes the export data to a uniquely named .fps file in the startup
    ''' folder, then uploads it with credentials read from the app settings. Errors are shown with a
    ''' plain message box, not handleError, and this handler leaves the saved file in place.
    ''' </summary>
    Private Sub UploadButton_Click(sender As System.Object, e As System.EventArgs)
        Try
            If MsgBoxResult.No = MsgBox("Do you wish to upload your data to our secure server?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Upload Data?") _
                Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            'Need to export and save the file

            Dim filename As String = CarbonModeling.Utility.ModelName & Guid.NewGuid.ToString
            Dim savename As String = System.Windows.Forms.Application.StartupPath & "\" & filename.Replace(" ", "_") & ".fps"

            Utility.SaveExportFile(savename, Utility.GetExportData)
            'Upload file
            Dim wClient As New WebClient()
            wClient.Credentials = New NetworkCredential(ConfigurationManager.AppSettings("UploadUser"), ConfigurationManager.AppSettings("UploadPassword"))

            wClient.Headers.Add("Content-Type", "text/*")
            ' The remote name comes from the model name alone, without the GUID, so repeated
            ' uploads of one model go to the same URL.
            Dim uriadd As String = ConfigurationManager.AppSettings("UploadURL") & CarbonModeling.Utility.ModelName.Replace(" ", "_") & ".fps"
            ' UploadFile blocks until the transfer finishes and returns the server's response
            ' body.
            Dim fileVals As Byte() = wClient.UploadFile(uriadd, savename)
            While wClient.IsBusy = True
                System.Threading.Thread.Sleep(1000)
            End While
            ' The confirmation appears only when the response body is empty; a non-empty response
            ' ends the handler with no message.
            If fileVals.Length = 0 Then
                MsgBox("Your data has been sent to our secure server.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Data Sent")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Validates the model before starting the report. A missing wood percentage, incomplete notes
    ''' and an empty description each add a line to msg, and all problems are shown together. If
    ''' sumTable has no rows, Rows(0) throws and the catch reports it.
    ''' </summary>
    Private Sub GenerateReportToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GenerateReportMenuItem.Click
        Dim msg As String = String.Empty
        Try

            Dim sumTable As DataTable = _DataFacade.GetProjects(Utility.ModelID)

            If IsDBNull(sumTable.Rows(0).Item("WoodPercentage")) Then
                msg = "* You must enter a value for wood percentage of products listed on the summary screen." & vbCrLf
            End If

            ' AllNotesEntered runs first and refreshes _NotesComplete, so the second test uses
            ' current data. If the notes are complete but the wood percentage is missing,
            ' AllNotesEntered returns False while _NotesComplete is True, so only the wood line is
            ' added.
            If Not AllNotesEntered() AndAlso Not _NotesComplete Then
                msg = msg & "* Notes are missing for the items listed on the summary screen." & vbCrLf & _
                 "  Please enter notes for the indicated sections." & vbCrLf
            End If

            'This should never happen.
            If IsDBNull(sumTable.Rows(0).Item("DescriptionNotes")) OrElse sumTable.Rows(0).Item("DescriptionNotes").ToString.Trim.Length = 0 Then
                msg = msg & "* You must enter a description on the model information screen." & vbCrLf
            End If

            ' The order matters. The screen is disabled, the uncertainty data is built on the UI
            ' thread and stored in _UncertaintyData, and only then does the worker start, so the
            ' data is set before GenerateReport runs.
            If msg.Equals(String.Empty) Then
                'Need to disable everything until the report is generated.
                DisableForSummary(False)

                Dim uncertaintyData As New Uncertainty(Me)

                _UncertaintyData = uncertaintyData.UncertaintyData

                BackgroundWorker1.RunWorkerAsync()
            Else
                msg = "The following items must be completed before the report can be generated:" & vbCrLf & msg
                MsgBox(msg, MsgBoxStyle.Information, "Missing Items")
            End If

        Catch ex As Exception
            ' If the worker did start, RunWorkerCompleted re-enables the screen; otherwise the
            ' catch must do it, or the tabs would stay disabled.
            If Not BackgroundWorker1.IsBusy Then DisableForSummary(True)
            CarbonModeling.Utility.handleError(ex, "Report button click")
        End Try

    End Sub

    Private Sub ExportSummaryDataToSpreadsheetToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Try
            Utility.ExportSummaryToExcel(ExportSummary)

        Catch ex As Exception
            Utility.handleError(ex, "Export Button Clicked")
        End Try
    End Sub

    ''' <summary>
    ''' Same upload sequence as UploadButton_Click, except that the local file name keeps its spaces
    ''' and the .fps file is deleted in Finally, whether or not the upload succeeded.
    ''' </summary>
    Private Sub UploadDataToFICATWebsiteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UploadDataToFICATWebsiteMenuItem.Click
        Dim savename As String = String.Empty
        Try
            If MsgBoxResult.No = MsgBox("Do you wish to upload your data to our secure server?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Upload Data?") _
                Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            'Need to export and save the file

            Dim filename As String = CarbonModeling.Utility.ModelName & Guid.NewGuid.ToString
            savename = System.Windows.Forms.Application.StartupPath & "\" & filename & ".fps"

            Utility.SaveExportFile(savename, Utility.GetExportData)
            'Upload file
            Dim wClient As New WebClient()
            wClient.Credentials = New NetworkCredential(ConfigurationManager.AppSettings("UploadUser"), ConfigurationManager.AppSettings("UploadPassword"))

            wClient.Headers.Add("Content-Type", "text/*")
            Dim uriadd As String = ConfigurationManager.AppSettings("UploadURL") & CarbonModeling.Utility.ModelName.Replace(" ", "_") & ".fps"
            Dim fileVals As Byte() = wClient.UploadFile(uriadd, savename)
            While wClient.IsBusy = True
                System.Threading.Thread.Sleep(1000)
            End While
            If fileVals.Length = 0 Then
                MsgBox("Your data has been sent to our secure server.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Data Sent")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
            ' savename stays empty if the user declined or the failure came before the path was
            ' built, so nothing is deleted in those cases.
            If savename.Length > 0 AndAlso IO.File.Exists(savename) Then IO.File.Delete(savename)
        End Try

    End Sub


    ''' <summary>
    ''' Reloads the project row and syncs the wood and description labels with it. With a
    ''' WoodPercentage value, WoodMissingLabel shows only if the text is empty; with null or no row,
    ''' the wood label is cleared and WoodMissingLabel keeps its state. The description warning
    ''' shows for empty DescriptionNotes and is left unchanged when that value is null or there is
    ''' no row.
    ''' </summary>
    Private Sub UpdateModelInfo()
        ' Make sure there is a row full of elements for the current model.
        Dim ModelInfoTable As DataTable = _DataFacade.GetProjects(Utility.ModelID)

        If ModelInfoTable.Rows.Count > 0 AndAlso Not IsDBNull(ModelInfoTable.Rows(0).Item("WoodPercentage")) Then
            WoodPercentLabel.Text = CStr(ModelInfoTable.Rows(0).Item("WoodPercentage"))
            WoodMissingLabel.Visible = WoodPercentLabel.Text.Length.Equals(0)
        Else
            WoodPercentLabel.Text = String.Empty
        End If

        If ModelInfoTable.Rows.Count > 0 AndAlso Not IsDBNull(ModelInfoTable.Rows(0).Item("DescriptionNotes")) Then
            ModelDescriptionLabel.Visible = ModelInfoTable.Rows(0).Item("DescriptionNotes").ToString.Length.Equals(0)
        End If
    End Sub


    ''' <summary>
    ''' This method determines if all the notes have been entered for the summary screens. 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function AllNotesEntered() As Boolean
        ' NotePresent is True when a row's note text is empty and its element is not Summary. It
        ' sets the matching warning label's visibility, so a label shows exactly for an empty
        ' note.
        Dim NotePresent As Boolean = True
        Dim AllNotesPresent As Boolean = True
        Dim elementRows As Integer = 0
        'Select all the notes for this model.
        Dim NoteTable As DataTable = _DataFacade.Note_S(Utility.ModelID, "")

        For Each mRow As DataRow In NoteTable.Rows
            'Need to look at each note - look at the element name. Use a case statement to figure out which note is missing.
            NotePresent = CType(mRow.Item("Note").ToString.Length.Equals(0), Boolean) AndAlso Not mRow.Item("Element").Equals(Utility.Elements.Summary.ToString)
            ' Summary rows are neither counted nor able to clear AllNotesPresent.
            If Not mRow.Item("Element").Equals(Utility.Elements.Summary.ToString) Then elementRows += 1
            If AllNotesPresent And NotePresent Then
                AllNotesPresent = False ' One note is empty so all notes can't be entered
            End If
            Dim currentElement = mRow.Item("Element")
            ' Element values outside these cases change no label, but any that are not Summary
            ' still count in elementRows.
            Select Case currentElement
                Case Utility.Elements.Avoided.ToString
                    NotesLabel10.Visible = NotePresent
                Case Utility.Elements.Electricity.ToString
                    NotesLabel6.Visible = NotePresent
                Case Utility.Elements.EndOfLife.ToString
                    NotesLabel9.Visible = NotePresent
                Case Utility.Elements.Fiber.ToString
                    NotesLabel4.Visible = NotePresent
                Case Utility.Elements.InProducts.ToString
                    NotesLabel2.Visible = NotePresent
                Case Utility.Elements.LandBasedCarbon.ToString
                    NotesLabel1.Visible = NotePresent
                Case Utility.Elements.Manufacturing.ToString
                    NotesLabel3.Visible = NotePresent
                Case Utility.Elements.Other.ToString
                    NotesLabel5.Visible = NotePresent
                Case Utility.Elements.ProductUse.ToString
                    NotesLabel8.Visible = NotePresent
                Case Utility.Elements.Transportation.ToString
                    NotesLabel7.Visible = NotePresent
                Case Utility.Elements.Uncertainty.ToString
                    NotesLabel11.Visible = NotePresent
            End Select

        Next

        ' the notes can not be all present if there are fewer than 11 rows
        If AllNotesPresent Then
            ' Only elements that have a row are checked above, so a missing row counts as missing
            ' only through this count, which leaves out Summary rows. With ten element rows all
            ' filled in, this returns False. The label of the absent element keeps whatever
            ' visibility it already had.
            AllNotesPresent = elementRows >= 11
        End If
        ' Recorded before the wood check, so callers can tell whether the notes alone are
        ' complete.
        _NotesComplete = AllNotesPresent

        ' Wood percentage has not been entered then the all notes entered flag is always false
        If AllNotesPresent Then
            ' Reads the label text and not the database, so the result depends on what
            ' UpdateModelInfo last put in WoodPercentLabel.
            AllNotesPresent = Not WoodPercentLabel.Text.Length.Equals(0)
        End If

        Return AllNotesPresent
    End Function

    ''' <summary>
    ''' Calculates emissions and defaults on the Fuel screen for fuel rows with quantities. Should not have any effect if
    ''' the fuel row is a vehicle fuel row.
    ''' </summary>
    ''' <param name="myTempRow"></param>
    ''' <remarks></remarks>
    Private Sub CalculateFuelDefaults(ByVal myTempRow As DataRow)

        ' Calculate the fuel defaults
        Dim FuelIntensityValue = myTempRow.Item("FuelIntensity")
        ' Rows whose FuelIntensity is one of the three management intensity texts get N/A for the
        ' diesel and gas amounts and factors and a fixed emissions-per-unit of 15. Any other
        ' value, including one that differs only slightly from these texts, takes all five
        ' defaults from the app settings.
        If (FuelIntensityValue = "Low Management Intensity" OrElse _
                FuelIntensityValue = "Medium Management Intensity" OrElse _
                FuelIntensityValue = "High Management Intensity") Then
            myTempRow.Item("DieselAmountDefaultText") = "N/A"
            myTempRow.Item("GasAmountDefaultText") = "N/A"
            myTempRow.Item("DieselFactorDefaultText") = "N/A"
            myTempRow.Item("GasFactorDefaultText") = "N/A"
            myTempRow.Item("FuelEmissionsPerUnitDefaultText") = Utility.FormatForReport(New Decimal(15L))
        Else
            ' Each setting is converted to Decimal with CType, so a missing or non-numeric setting
            ' raises an exception out of this method.
            myTempRow.Item("DieselAmountDefaultText") = Utility.FormatForReport(CType(ConfigurationManager.AppSettings("DieselAmountDefault"), Decimal))
            myTempRow.Item("GasAmountDefaultText") = Utility.FormatForReport(CType(ConfigurationManager.AppSettings("GasAmountDefault"), Decimal))
            myTempRow.Item("DieselFactorDefaultText") = Utility.FormatForReport(CType(ConfigurationManager.AppSettings("DieselFactorDefault"), Decimal))
            myTempRow.Item("GasFactorDefaultText") = Utility.FormatForReport(CType(ConfigurationManager.AppSettings("GasFactorDefault"), Decimal))
            myTempRow.Item("FuelEmissionsPerUnitDefaultText") = Utility.FormatForReport(CType(ConfigurationManager.AppSettings("FuelEmissionsPerUnit"), Decimal))
        End If

        ' Calculate the emissions
        ' Only do the calculations if the quantity is something other than zero
        If myTempRow.Item("Quantity") <> 0 Then
            ' Multiplies the per-unit text just written by Quantity, so this relies on
            ' FormatForReport output converting back to a number. If it reads back as 15 and
            ' Quantity is 200, the emission is 3000, and the tonnes line gives 3000 / 1000 = 3.
            myTempRow.Item("FuelEmissionCO2eqDefaultText") = Utility.FormatForReport(CType(myTempRow.Item("FuelEmissionsPerUnitDefaultText") * myTempRow.Item("Quantity"), Decimal))
            myTempRow.Item("FuelTonnesCO2eqDefaultText") = Utility.FormatForReport(CType(myTempRow.Item("FuelEmissionCO2eqDefaultText") / 1000, Decimal))
        Else
            ' A zero quantity skips the multiplication and writes formatted zeros for both
            ' emission fields.
            myTempRow.Item("FuelEmissionCO2eqDefaultText") = Utility.FormatForReport(Decimal.Zero)
            myTempRow.Item("FuelTonnesCO2eqDefaultText") = Utility.FormatForReport(Decimal.Zero)
        End If



    End Sub


End Class
