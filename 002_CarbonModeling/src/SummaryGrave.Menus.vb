' Fills and drives the summary screen: it copies the displayed summary figures and
' avoided-emission fields into a two-table DataSet, exports or uploads the model's data, opens the
' notes and project popups, and starts report generation only when the required items are present.
' AllNotesEntered reads the project's note rows, shows or hides the per-section missing-note
' markers, and records the notes-only result in _NotesComplete. The report handler calls it and
' then reads that field. Project rows from _DataFacade.GetProjects(ModelID) supply the wood
' percentage and description checks. The Calculate helpers write formatted fuel and fire text
' columns into a report DataRow.
Imports System.Configuration
Imports System.Threading

Partial Public Class SummaryGrave
    Inherits System.Windows.Forms.UserControl
    Implements SummaryInterface

    ''' <summary>
    ''' Set by AllNotesEntered before the wood percentage and description checks, so it is True only
    ''' when every non-Summary note row has text and there are at least 11 of them;
    ''' GenerateReportToolStripMenuItem_Click reads it right after that call.
    ''' </summary>
    Private _NotesComplete As Boolean

    ''' <summary>
    ''' Builds a snapshot of the screen as two tables, "Data" with one row of totals and "Emissions"
    ''' with one row per emission category; columns are added by name only, so they are string
    ''' columns and every value is stored as text.
    ''' </summary>
    Public Function GetSummaryDataset() As DataSet
        Dim summaryData As New DataSet
        summaryData.Tables.Add("Data")
        summaryData.Tables.Add("Emissions")

        Dim dataTable As DataTable = summaryData.Tables(0)
        dataTable.Columns.Add("LandBasedCarbonTotal")
        dataTable.Columns.Add("CarbonInProductTotal")
        dataTable.Columns.Add("ForestCarbonFluxTotals")
        dataTable.Columns.Add("AvoidedDirect")
        dataTable.Columns.Add("AvoidedIndirect")
        dataTable.Columns.Add("AvoidedTotal")
        dataTable.Columns.Add("BiomassDirect")
        dataTable.Columns.Add("BiomassIndirect")
        dataTable.Columns.Add("BiomassTotal")
        dataTable.Columns.Add("WoodPercentage")
        dataTable.Columns.Add("RecyclingDirectText")
        dataTable.Columns.Add("RecyclingIndirectText")
        dataTable.Columns.Add("RecyclingTotalText")
        dataTable.Columns.Add("CombustionDirectText")
        dataTable.Columns.Add("CombustionIndirectText")
        dataTable.Columns.Add("CombustionTotalText")
        dataTable.Columns.Add("ExportsDirectText")
        dataTable.Columns.Add("ExportsIndirectText")
        dataTable.Columns.Add("ExportsTotalText")
        dataTable.Columns.Add("AdditionalDirectText")
        dataTable.Columns.Add("AdditionalIndirectText")
        dataTable.Columns.Add("AdditionalTotalText")
        dataTable.Columns.Add("TotalDirectText")
        dataTable.Columns.Add("TotalIndirectText")
        dataTable.Columns.Add("TotalTotalText")
        ' Values follow the column order above. Recycling, combustion and exports have a direct
        ' value of 0, and their indirect and total columns both hold the same field. If the fields
        ' were numeric 2 (other direct), 3 (other indirect), 1 (exports), 4 (combustion) and 5
        ' (recycled), the last three columns would be 2, 13 and 15.
        dataTable.Rows.Add(New Object() {LandBasedCarbonLabel.Text, CarbonInProductLabel.Text, ForestCarbonFluxLabel.Text, _
                                         AvoidedDirectLabel.Text, AvoidedIndirectLabel.Text, AvoidedTotalLabel.Text, _
                                         BiomassDirectLabel.Text, BiomassIndirectLabel.Text, BiomassTotalLabel.Text, _
                                         WoodPercentLabel.Text, _
                                         0, _AvoidedRecycled, _AvoidedRecycled, _
                                         0, _AvoidedCombustion, _AvoidedCombustion, _
                                         0, _AvoidedExports, _AvoidedExports, _
                                         _AvoidedOtherDirect, _AvoidedOtherIndirect, _AvoidedOtherDirect + _AvoidedOtherIndirect, _
                                         _AvoidedOtherDirect, _
                                         _AvoidedOtherIndirect + _AvoidedExports + _AvoidedCombustion + _AvoidedRecycled, _
                                         _AvoidedOtherDirect + _AvoidedOtherIndirect + _AvoidedExports + _AvoidedCombustion + _AvoidedRecycled})

        Dim emissionsTable As DataTable = summaryData.Tables(1)
        emissionsTable.Columns.Add("Description")
        emissionsTable.Columns.Add("Direct")
        emissionsTable.Columns.Add("Indirect")
        emissionsTable.Columns.Add("Total")
        emissionsTable.Columns.Add("Scope1")
        emissionsTable.Columns.Add("Scope2")
        emissionsTable.Columns.Add("Scope3")
        ' Eight rows in a fixed order, each pairing a category caption with its direct, indirect
        ' and total labels; every row carries the same three scope label texts.
        emissionsTable.Rows.Add(New Object() {ManufacturingLabel.Text, ManDirectLabel.Text, ManIndirectLabel.Text, ManTotalLabel.Text, ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text})
        emissionsTable.Rows.Add(New Object() {WoodLabel.Text, FiberDirectLabel.Text, FiberIndirectLabel.Text, FiberTotalLabel.Text, ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text})
        emissionsTable.Rows.Add(New Object() {OtherLabel.Text, OtherDirectLabel.Text, OtherIndirectLabel.Text, OtherTotalLabel.Text, ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text})
        ' The electricity row has an empty string in the Direct column, so it shows only indirect
        ' and total values.
        emissionsTable.Rows.Add(New Object() {ElectricityLabel.Text, "", ElectricityIndirectLabel.Text, ElectricityTotalLabel.Text, ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text})
        emissionsTable.Rows.Add(New Object() {TransportationLabel.Text, TransDirectLabel.Text, TransIndirectLabel.Text, TransTotalLabel.Text, ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text})
        emissionsTable.Rows.Add(New Object() {ProductLabel.Text, ProdUseDirectLabel.Text, ProdUseIndirectLabel.Text, ProdUseTotalLabel.Text, ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text})
        emissionsTable.Rows.Add(New Object() {EndOfLifeLabel.Text, EOLDirectLabel.Text, EOLIndirectLabel.Text, EOLTotalLabel.Text, ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text})
        emissionsTable.Rows.Add(New Object() {EmissionLabel.Text, EmissionDirectLabel.Text, EmissionIndirectLabel.Text, EmissionTotalLabel.Text, ScopeOneLabel.Text, ScopeTwoLabel.Text, ScopeThreeLabel.Text})
        ' Clears only the local variable; the table stays in summaryData.Tables and is returned
        ' with it.
        emissionsTable = Nothing

        Return summaryData
    End Function

    ''' <summary>
    ''' Passes the summary produced by ExportSummary to ExportSummaryToExcel; any failure goes to
    ''' handleError with this context text instead of escaping the event.
    ''' </summary>
    Private Sub ExportButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ExportSummaryToExcel(Me.ExportSummary())
        Catch ex As Exception
            handleError(ex, "Export Button Clicked")
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation, writes the model's export data to a uniquely named .fps file beside
    ''' the executable, uploads it with credentials from the app settings, and deletes the local
    ''' file in every outcome.
    ''' </summary>
    Private Sub UploadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tempFile As String = String.Empty
        Try
            Dim done As New DoneDialogue
            ' Exit Sub inside Try still runs Finally, which resets the cursor; tempFile is still
            ' empty at this point, so nothing is deleted.
            If done.ShowDone(Me, "Done Reviewing Report?") = DialogResult.No Then Exit Sub

            Cursor = Cursors.WaitCursor

            ' The new GUID makes each upload's file name unique even when the same model is sent
            ' repeatedly.
            Dim temp As String = ModelName & Guid.NewGuid.ToString()
            ' Spaces are replaced in the file name, so the local name matches the underscore name
            ' used in the upload URL.
            tempFile = Application.StartupPath & "\" & temp.Replace(" ", "_") & ".fps"
            SaveExportFile(tempFile, GetExportData())

            Dim client As New Net.WebClient()
            client.Credentials = New System.Net.NetworkCredential(ConfigurationManager.AppSettings("UploadUser"), ConfigurationManager.AppSettings("UploadPassword"))
            client.Headers.Add("Content-Type", "text/*")

            ' UploadFile posts the file and returns the server's response body; the remote name is
            ' the configured base URL plus the underscore form of the same name.
            Dim bytes As Byte() = client.UploadFile(ConfigurationManager.AppSettings("UploadURL") & temp.Replace(" ", "_") & ".fps", tempFile)
            While client.IsBusy
                Threading.Thread.Sleep(1000)
            End While
            ' The confirmation shows only when the response body is empty; a non-empty response
            ' finishes without any message.
            If bytes.Length = 0 Then
                MsgBox("Your data has been sent to our secure server.", MsgBoxStyle.Information, "Data Sent")
            End If
        Catch ex As Exception
            ' Errors are shown as a plain message box with the exception text rather than being
            ' passed to handleError.
            MsgBox(ex.Message)
        Finally
            Cursor = Cursors.Default
            ' Runs after success, failure or cancellation; the length check skips deletion when
            ' the file name was never built.
            If tempFile.Length > 0 AndAlso IO.File.Exists(tempFile) Then IO.File.Delete(tempFile)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves every note marker and the two model-information labels, choosing the
    ''' action from the clicked label's Name.
    ''' </summary>
    Private Sub Notes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    NotesLabel1.Click, _
    NotesLabel2.Click, _
    NotesLabel3.Click, _
    NotesLabel4.Click, _
    NotesLabel5.Click, _
    NotesLabel6.Click, _
    NotesLabel7.Click, _
    NotesLabel8.Click, _
    NotesLabel9.Click, _
    NotesLabel10.Click, _
    NotesLabel11.Click, _
    WoodMissingLabel.Click, _
    ModelDescriptionLabel.Click

        ' A reference variable with no initializer starts as Nothing, so the wood and description
        ' cases, which create no Notes form, show and dispose nothing below.
        Dim notesDisp As Notes

        Try
            ' DirectCast throws if a non-Label raises the event; that exception reaches the Catch
            ' below.
            Dim elementName As String = DirectCast(sender, System.Windows.Forms.Label).Name
            Select Case elementName
                Case "NotesLabel1"
                    notesDisp = New Notes(Elements.LandBasedCarbon)
                Case "NotesLabel2"
                    notesDisp = New Notes(Elements.InProducts)
                Case "NotesLabel3"
                    notesDisp = New Notes(Elements.Manufacturing)
                Case "NotesLabel4"
                    notesDisp = New Notes(Elements.Fiber)
                Case "NotesLabel5"
                    notesDisp = New Notes(Elements.Other)
                Case "NotesLabel6"
                    notesDisp = New Notes(Elements.Electricity)
                Case "NotesLabel7"
                    notesDisp = New Notes(Elements.Transportation)
                Case "NotesLabel8"
                    notesDisp = New Notes(Elements.ProductUse)
                Case "NotesLabel9"
                    notesDisp = New Notes(Elements.EndOfLife)
                Case "NotesLabel10"
                    notesDisp = New Notes(Elements.Avoided)
                Case "NotesLabel11"
                    notesDisp = New Notes(Elements.Uncertainty)
                Case "WoodMissingLabel"
                    ' The wood percentage popup is modal. After it closes, AllNotesEntered
                    ' refreshes the note markers and UpdateModelInfo reloads the wood percentage
                    ' and description state from the project row.
                    Dim wooPerform As New WoodPercentagePopup
                    wooPerform.ShowDialog(Me)
                    wooPerform.Dispose()
                    AllNotesEntered()
                    UpdateModelInfo()
                Case "ModelDescriptionLabel"
                    GetModelInformation()
            End Select
            If Not IsNothing(notesDisp) Then
                notesDisp.ShowDialog()
            End If
        Catch ex As Exception
            handleError(ex, "Show Notes")
        Finally
            If Not IsNothing(notesDisp) Then
                notesDisp.Dispose()
            End If
            ' Runs even after an error or when no dialog was shown, so every click recalculates
            ' the screen.
            RefreshCalcs()
        End Try
    End Sub

    Private Sub GenerateReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateReportToolStripMenuItem.Click
        Dim errorMessage As String = String.Empty
        Try
            ' Only the first project row is read below; a model with no project row throws, and
            ' the Catch reports it.
            Dim myTable As DataTable = _DataFacade.GetProjects(ModelID)

            ' Each failed check appends its own bullet line, so a project missing both wood
            ' percentage and description gets two lines under one heading.
            If IsDBNull(myTable.Rows(0)("WoodPercentage")) Then
                errorMessage = "* You must enter a value for wood percentage of products listed on the summary screen." & vbNewLine
            End If
            ' The notes check also fails on a missing wood percentage or description, so the notes
            ' message depends only on the notes part of that check.
            If Not AllNotesEntered() AndAlso Not _NotesComplete Then
                ' AllNotesEntered runs first and sets _NotesComplete, so the second test reads the
                ' value computed on this same call; the call also updates the note markers on
                ' screen.
                errorMessage &= "* Notes are missing for the items listed on the summary screen." & vbNewLine & "  Please enter notes for the indicated sections." & vbNewLine
            End If

            If IsDBNull(myTable.Rows(0)("DescriptionNotes")) OrElse myTable.Rows(0)("DescriptionNotes").ToString.Trim.Length = 0 Then
                errorMessage &= "* You must enter a description on the project information screen." & vbNewLine
            End If

            ' Only with no messages collected is the form disabled, the uncertainty data captured
            ' from a new Uncertainty built on this control, and the background worker started.
            If errorMessage.Equals(String.Empty) Then
                Me.DisableForSummary(False)
                Dim uncer As New Uncertainty(Me)
                Me._UncertaintyData = uncer.UncertaintyData
                Me.BackgroundWorker1.RunWorkerAsync()
            Else
                errorMessage = "The following items must be completed before the report can be generated:" & vbNewLine & errorMessage
                MsgBox(errorMessage, MsgBoxStyle.Information, "Missing Items")
            End If
        Catch ex As Exception
            ' Re-enables the form only when the worker has not started, so a failure after
            ' RunWorkerAsync does not re-enable controls while it runs.
            If Not BackgroundWorker1.IsBusy Then DisableForSummary(True)
            handleError(ex, "Report button click")
        End Try
    End Sub

    ''' <summary>
    ''' Same behaviour as ExportButton_Click: the summary goes to ExportSummaryToExcel, and errors
    ''' go to handleError with the same context text.
    ''' </summary>
    Private Sub ExportSummaryDataToSpreadsheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ExportSummaryToExcel(Me.ExportSummary())
        Catch ex As Exception
            handleError(ex, "Export Button Clicked")
        End Try
    End Sub

    ''' <summary>
    ''' Same upload flow as UploadButton_Click, but it asks through a Yes/No message box, and the
    ''' local file name keeps any spaces while the remote name uses underscores.
    ''' </summary>
    Private Sub UploadDataToFICATWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadDataToFICATWebsiteToolStripMenuItem.Click
        Dim tempFile As String = String.Empty
        Try
            ' Leaving here still runs Finally, which resets the cursor and skips deletion because
            ' tempFile is still empty.
            If MsgBoxResult.No = MsgBox("Do you wish to upload your data to our secure server?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Upload Data?") Then Exit Sub

            Cursor = Cursors.WaitCursor

            Dim temp As String = ModelName & Guid.NewGuid.ToString
            tempFile = String.Concat(Application.StartupPath, "\", temp, ".fps")
            SaveExportFile(tempFile, GetExportData)
            Dim client As New Net.WebClient
            client.Credentials = New System.Net.NetworkCredential(ConfigurationManager.AppSettings("UploadUser"), ConfigurationManager.AppSettings("UploadPassword"))

            client.Headers.Add("Content-Type", "text/*")
            ' The response body decides the message below: only an empty body produces the "Data
            ' Sent" notice.
            Dim bytes() As Byte = client.UploadFile(ConfigurationManager.AppSettings("UploadURL") & temp.Replace(" ", "_") & ".fps", tempFile)
            While client.IsBusy
                Threading.Thread.Sleep(1000)
            End While
            If bytes.Length = 0 Then
                MsgBox("Your data has been sent to our secure server.", MsgBoxStyle.Information, "Data Sent")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Cursor = Cursors.Default
            ' The temporary file is removed whether the upload succeeded, failed or was cancelled.
            If tempFile.Length > 0 AndAlso IO.File.Exists(tempFile) Then IO.File.Delete(tempFile)
        End Try
    End Sub
#Region "Checks for Errors"

#Region "ModelInformation"

    ''' <summary>
    ''' Syncs the wood percentage text and the two missing-item markers with the stored project row.
    ''' </summary>
    Private Sub UpdateModelInfo()
        Dim productTable As DataTable = _DataFacade.GetProjects(ModelID)
        If productTable.Rows.Count > 0 AndAlso Not IsDBNull(productTable.Rows(0)("WoodPercentage")) Then
            ' The wood marker is shown only when the stored value converts to empty text.
            WoodPercentLabel.Text = productTable.Rows(0)("WoodPercentage")
            WoodMissingLabel.Visible = WoodPercentLabel.Text.Length.Equals(0)
        Else
            ' Clears the wood text but leaves WoodMissingLabel's visibility as it was.
            WoodPercentLabel.Text = String.Empty
        End If
        If productTable.Rows.Count > 0 AndAlso Not IsDBNull(productTable.Rows(0)("DescriptionNotes")) Then
            ' The description marker is shown only for an empty string; a DBNull description
            ' leaves its visibility unchanged.
            ModelDescriptionLabel.Visible = productTable.Rows(0)("DescriptionNotes").ToString.Length.Equals(0)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Returns True only when all required notes are present, the wood percentage label is
    ''' non-empty and the project description has non-blank text; it also updates each section's
    ''' missing-note marker.
    ''' </summary>
    Private Function AllNotesEntered() As Boolean
        Dim allNotes As Boolean = True
        Dim ValueDataNotes As Boolean = True
        Dim elementRows As Integer = 0
        ' Reads every note row for the model; an empty string is passed as the second argument.
        Dim noteRows As DataTable = _DataFacade.Note_S(ModelID, String.Empty)
        For Each noteRow As DataRow In noteRows.Rows
            ' Despite its name, allNotes is True when this row's note is empty, which is the
            ' condition that shows the section's marker.
            allNotes = noteRow("Note").ToString.Length.Equals(0)
            ' Summary rows are ignored. They neither count toward the required total nor affect
            ' any marker.
            If noteRow("Element") <> Elements.Summary.ToString Then
                elementRows += 1
                ' Once one note is empty the result stays False; later filled rows cannot turn it
                ' back.
                If ValueDataNotes And allNotes Then
                    ValueDataNotes = False
                End If
                ' Each element maps to one marker label. If an element has duplicate rows, each
                ' counts toward the total and the last one read sets the marker.
                Select Case noteRow("Element")
                    Case Elements.Avoided.ToString
                        NotesLabel10.Visible = allNotes
                    Case Elements.Electricity.ToString
                        NotesLabel6.Visible = allNotes
                    Case Elements.EndOfLife.ToString
                        NotesLabel9.Visible = allNotes
                    Case Elements.Fiber.ToString
                        NotesLabel4.Visible = allNotes
                    Case Elements.InProducts.ToString
                        NotesLabel2.Visible = allNotes
                    Case Elements.LandBasedCarbon.ToString
                        NotesLabel1.Visible = allNotes
                    Case Elements.Manufacturing.ToString
                        NotesLabel3.Visible = allNotes
                    Case Elements.Other.ToString
                        NotesLabel5.Visible = allNotes
                    Case Elements.ProductUse.ToString
                        NotesLabel8.Visible = allNotes
                    Case Elements.Transportation.ToString
                        NotesLabel7.Visible = allNotes
                    Case Elements.Uncertainty.ToString
                        NotesLabel11.Visible = allNotes
                End Select
            End If
        Next
        ' The count excludes Summary rows. An element with no note row at all keeps its marker
        ' visibility unchanged and only fails through this count.
        If ValueDataNotes Then ValueDataNotes = elementRows >= 11
        ' Captured before the wood and description checks, so the report handler can word its
        ' notes message on notes alone.
        _NotesComplete = ValueDataNotes

        ' The wood check reads the label text, which UpdateModelInfo fills from the project row,
        ' not the database directly.
        If ValueDataNotes Then ValueDataNotes = Not WoodPercentLabel.Text.Length.Equals(0)
        ' Blank or whitespace-only descriptions fail after Trim. A DBNull value converts to empty
        ' text and fails too.
        If ValueDataNotes Then ValueDataNotes = _DataFacade.GetProjects(ModelID).Rows(0)("DescriptionNotes").ToString.Trim.Length > 0

        Return ValueDataNotes
    End Function

#End Region

    ''' <summary>
    ''' Fills the default fuel columns of a report row from fixed values or app settings, then
    ''' derives emissions and tonnes from Quantity.
    ''' </summary>
    Private Sub CalculateFuelDefaults(ByVal myTempRow As DataRow)
        ' For the three management-intensity choices the individual diesel and gas defaults do not
        ' apply and are shown as N/A; only the per-unit figure is filled, with the fixed value 15.
        If myTempRow("FuelIntensity") = "Low Management Intensity" OrElse myTempRow("FuelIntensity") = "Medium Management Intensity" OrElse myTempRow("FuelIntensity") = "High Management Intensity" Then
            myTempRow.Item("DieselAmountDefaultText") = "N/A"  'Diesel Amount Default -->
            myTempRow.Item("GasAmountDefaultText") = "N/A"   'Gas Amount Default -->
            myTempRow.Item("DieselFactorDefaultText") = "N/A"   'Diesel Factor Default -->
            myTempRow.Item("GasFactorDefaultText") = "N/A"   'Gas Factor Default -->
            myTempRow.Item("FuelEmissionsPerUnitDefaultText") = FormatForReport(15)
        Else
            'calculate  defaults for fuel used.
            myTempRow.Item("DieselAmountDefaultText") = FormatForReport(CDec(ConfigurationManager.AppSettings("DieselAmountDefault")))  'Diesel Amount Default -->
            myTempRow.Item("GasAmountDefaultText") = FormatForReport(CDec(ConfigurationManager.AppSettings("GasAmountDefault")))  'Gas Amount Default -->
            myTempRow.Item("DieselFactorDefaultText") = FormatForReport(CDec(ConfigurationManager.AppSettings("DieselFactorDefault"))) 'Diesel Factor Default -->
            myTempRow.Item("GasFactorDefaultText") = FormatForReport(CDec(ConfigurationManager.AppSettings("GasFactorDefault")))  'Gas Factor Default -->
            myTempRow.Item("FuelEmissionsPerUnitDefaultText") = FormatForReport(CDec(ConfigurationManager.AppSettings("FuelEmissionsPerUnit")))
        End If
        If myTempRow("Quantity") <> 0 Then
            ' The per-unit figure is read back from its formatted text and multiplied by Quantity.
            ' For example, 15 per unit times 200 gives 3000, and the tonnes column then gets 3000
            ' / 1000 = 3.
            myTempRow.Item("FuelEmissionCO2eqDefaultText") = FormatForReport(CDec(myTempRow.Item("FuelEmissionsPerUnitDefaultText") * myTempRow.Item("Quantity")))  'fuel ---> Emissions in co2eq Default -->
            myTempRow.Item("FuelTonnesCO2eqDefaultText") = FormatForReport(CDec(myTempRow.Item("FuelEmissionCO2eqDefaultText") / 1000))  'fuel --> Tonnes of Co2eq Default -->
        Else
            ' A zero quantity writes formatted zeros rather than multiplying.
            myTempRow.Item("FuelEmissionCO2eqDefaultText") = FormatForReport(0)  'fuel ---> Emissions in co2eq Default -->
            myTempRow.Item("FuelTonnesCO2eqDefaultText") = FormatForReport(0)  'fuel --> Tonnes of Co2eq Default -->
        End If
    End Sub

    ''' <summary>
    ''' Mirrors CalculateFuelDefaults but formats the row's own fuel amounts, factors and per-unit
    ''' value instead of configured defaults.
    ''' </summary>
    Private Sub CalculateFuelValues(ByVal myTempRow As DataRow)
        Dim land_intensity As Object = myTempRow("FuelIntensity")
        If land_intensity = "Low Management Intensity" OrElse land_intensity = "Medium Management Intensity" OrElse land_intensity = "High Management Intensity" Then
            myTempRow.Item("FuelDieselAmountText") = "N/A"
            myTempRow.Item("FuelGasAmountText") = "N/A"
            myTempRow.Item("FuelDieselFactorText") = "N/A"
            myTempRow.Item("FuelGasFactorText") = "N/A"
            myTempRow.Item("FuelEmissionsPerUnitText") = FormatForReport(15)
        Else
            myTempRow.Item("FuelDieselAmountText") = FormatForReport(CDec(myTempRow("FuelDieselAmount")))  'Diesel Amount -->
            myTempRow.Item("FuelGasAmountText") = FormatForReport(CDec(myTempRow("FuelGasAmount")))  'Gas Amount -->
            myTempRow.Item("FuelDieselFactorText") = FormatForReport(CDec(myTempRow("FuelDieselFactor"))) 'Diesel Factor -->
            myTempRow.Item("FuelGasFactorText") = FormatForReport(CDec(myTempRow("FuelGasFactor")))  'Gas Factor -->
            myTempRow.Item("FuelEmissionsPerUnitText") = FormatForReport(CDec(myTempRow("FuelEmissionsPerUnit")))
        End If
        If myTempRow("Quantity") <> 0 Then
            ' The calculation goes through the formatted text columns just written, so the product
            ' depends on FormatForReport output converting back to a number.
            myTempRow.Item("FuelEmissionCO2eqText") = FormatForReport(CDec(myTempRow.Item("FuelEmissionsPerUnitText") * myTempRow.Item("Quantity")))  'fuel ---> Emissions in co2eq -->
            myTempRow.Item("FuelTonnesCO2eqText") = FormatForReport(CDec(myTempRow.Item("FuelEmissionCO2eqText") / 1000))  'fuel --> Tonnes of Co2eq -->
        Else
            myTempRow.Item("FuelEmissionCO2eqText") = FormatForReport(0)  'fuel ---> Emissions in co2eq -->
            myTempRow.Item("FuelTonnesCO2eqText") = FormatForReport(0)  'fuel --> Tonnes of Co2eq -->
        End If
    End Sub

    ''' <summary>
    ''' Fills the default fire columns. It uses N/A for the management-intensity choices, configured
    ''' values plus a lookup-derived CH4 and N2O pair when a burn type is set, and zeros when it is
    ''' not.
    ''' </summary>
    Private Sub CalculateFireDefaults(ByVal myTempRow As DataRow)
        Dim emission As String
        Dim land_intensity As Object = myTempRow("FuelIntensity")
        If land_intensity = "Low Management Intensity" OrElse land_intensity = "Medium Management Intensity" OrElse land_intensity = "High Management Intensity" Then
            myTempRow.Item("WoodDensityDefaultText") = "N/A"
            myTempRow.Item("BiomassDefaultText") = "N/A"
            myTempRow.Item("FireEmissionCH4DefaultText") = "N/A"
            myTempRow.Item("FireEmissionN2ODefaultText") = "N/A"
        Else
            If Not myTempRow("FireBurnTypeID").Equals(DBNull.Value) Then

                myTempRow.Item("WoodDensityDefaultText") = FormatForReport(CDec(ConfigurationManager.AppSettings("WoodDensityDefault")))  'Wood Density (tonnes per cubic yard) Default -->
                myTempRow.Item("BiomassDefaultText") = FormatForReport(CDec(ConfigurationManager.AppSettings("BiomassDefault")))  'Biomass --> Carbon Dioxide Equivalents Default -->
                ' Single quotes in the ID are doubled so the DataTable filter string stays well
                ' formed; the first matching lookup row's Information text is used.
                emission = SystemLookups.Select("LookupID = '" & myTempRow("FireBurnTypeID").ToString.Replace("'", "''") & "'")(0)("Information").ToString
                ' The CH4 default is the first four characters of the Information text.
                myTempRow.Item("FireEmissionCH4DefaultText") = FormatForReport(CDec(Mid(emission, 1, 4)))  'Fire --> Emission CH4 Default -->

                ' The N2O default is the last four characters: for a 10-character string, Mid
                ' starts at 10 - 3 = 7 and takes characters 7 to 10.
                myTempRow.Item("FireEmissionN2ODefaultText") = FormatForReport(CDec(Mid(emission, Len(emission) - 3, 4)))  'Fire --> Emission N2O Default -->

            Else
                ' With no burn type selected, all four fire defaults are written as formatted
                ' zeros instead of reading settings or the lookup.
                myTempRow.Item("WoodDensityDefaultText") = FormatForReport(0)  'Wood Density (tonnes per cubic yard) Default -->
                myTempRow.Item("BiomassDefaultText") = FormatForReport(0)  'Biomass --> Carbon Dioxide Equivalents Default -->
                myTempRow.Item("FireEmissionCH4DefaultText") = FormatForReport(0)  'Fire --> Emission CH4 Default -->
                myTempRow.Item("FireEmissionN2ODefaultText") = FormatForReport(0)  'Fire --> Emission N2O Default -->
            End If
        End If
    End Sub

End Class
