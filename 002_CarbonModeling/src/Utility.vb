Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Xml
Imports Telerik.WinControls.UI

''' <summary>
''' The program's shared state (the model in use, its file and boundary) and the helpers that the
''' screens share: errors, model files, introductions, lookups, validation and report formatting.
''' </summary>
Public Module Utility

#Region " Enums "

    ''' <summary>
    ''' The elements of a model. The names are stored as the keys of the notes, so they must keep
    ''' their spelling.
    ''' </summary>
    Public Enum Elements
        Welcome = 0
        LandBasedCarbon = 1
        InProducts = 2
        Manufacturing = 3
        Fiber = 4
        Other = 5
        Electricity = 6
        Transportation = 7
        ProductUse = 8
        EndOfLife = 9
        Avoided = 10
        Uncertainty = 11
        Summary = 12
        ProductUseGate = 13
        EndOfLifeGate = 14
        Benchmarking = 15
    End Enum

    ''' <summary>
    ''' Cradle-to-gate is 0 and cradle-to-grave 1; AllStages is the gate value, under which end of
    ''' life shows the manufacturing wastes only.
    ''' </summary>
    Public Enum BoundaryTypes
        Gate = 0
        Grave = 1
        CradleToGate = 0
        CradleToGrave = 1
        AllStages = 0
    End Enum

    Public Enum enumBoundaryType
        CradleToGate = 0
        CradleToGrave = 1
    End Enum

    Public Enum Boundary
        GateToGate = 0
    End Enum

    Public Enum LandUseTypes
        ForestNatural
        ForestPlantation
        GrassLand
        CropLand
        Settlement
    End Enum

#End Region

#Region " State "

    ''' <summary>
    ''' The main window, set when it starts.
    ''' </summary>
    Public ModelOutline As Global.CarbonModeling.ModelOutline

    ''' <summary>
    ''' The model in use; Guid.Empty when none is loaded.
    ''' </summary>
    Public ModelID As Guid = Guid.Empty
    Public ModelName As String = String.Empty
    Public BoundaryType As BoundaryTypes = BoundaryTypes.Gate

    ''' <summary>
    ''' The model file in use; empty until the model is saved or opened.
    ''' </summary>
    Public FileName As String = String.Empty

    ''' <summary>
    ''' The model's data as last loaded or saved (the XML of a model file), against which
    ''' DataHasChanged compares.
    ''' </summary>
    Public LoadedFile As String = String.Empty

    ''' <summary>
    ''' Every lookup row, read when a model is loaded.
    ''' </summary>
    Public SystemLookups As DataTable

    ''' <summary>
    ''' The model held by the file that OpenFICATFile read last.
    ''' </summary>
    Private _FileModelID As Guid = Guid.Empty

    Public ReadOnly Property IsModelLoaded() As Boolean
        Get
            Return Not ModelID.Equals(Guid.Empty)
        End Get
    End Property

#End Region

#Region " Errors "

    Private ReadOnly Property LogFileName() As String
        Get
            Return Path.Combine(Path.GetTempPath(), "FICAT.log")
        End Get
    End Property

    ''' <summary>
    ''' Starts a new error log for this run.
    ''' </summary>
    Public Sub TickleLogFile()
        Try
            File.WriteAllText(LogFileName, String.Format("FICAT started {0}{1}", Now, Environment.NewLine))
        Catch ex As Exception
            ' Without a log the program still runs; errors are still shown.
        End Try
    End Sub

    ''' <summary>
    ''' Writes the error to the log and shows it to the user.
    ''' </summary>
    Public Sub handleError(ByVal ex As Exception, ByVal location As String)
        Try
            File.AppendAllText(LogFileName, String.Format("{0} {1}: {2}{3}", Now, location, ex.ToString, Environment.NewLine))
        Catch logEx As Exception
        End Try
        MsgBox(String.Format("An error occurred in {0}.{1}{1}{2}", location, Environment.NewLine, ex.Message), MsgBoxStyle.Exclamation, "FICAT")
    End Sub

#End Region

#Region " Model "

    ''' <summary>
    ''' Reads the model in use: ModelID, or when that is empty the model just imported, else the
    ''' newest one. Sets the name, the boundary, the lookups and the snapshot for DataHasChanged.
    ''' </summary>
    Public Sub LoadModelInfo()
        Dim _DataFacade As New DataFacade.DataFacade
        Dim models As DataTable = _DataFacade.GetProjects(ModelID)
        If models.Rows.Count = 0 Then
            ModelID = Guid.Empty
            Exit Sub
        End If

        Dim modelRow As DataRow = models.Rows(models.Rows.Count - 1)
        If ModelID.Equals(Guid.Empty) Then
            For Each row As DataRow In models.Rows
                If row("ModelID").Equals(_FileModelID) Then modelRow = row
            Next
        End If
        ModelID = CType(modelRow("ModelID"), Guid)
        ReadModelRow(modelRow)

        SystemLookups = _DataFacade.GetLookups(False, "", "")
        LoadedFile = GetExportData()
    End Sub

    Private Sub ReadModelRow(ByVal modelRow As DataRow)
        ModelName = CStr(modelRow("ModelName"))
        If modelRow("BoundaryTypeCode").ToString = "CRADLETOGRAVE" Then
            BoundaryType = BoundaryTypes.Grave
        Else
            BoundaryType = BoundaryTypes.Gate
        End If
    End Sub

    ''' <summary>
    ''' Removes the model in use from the database. The file name stays.
    ''' </summary>
    Public Sub DeleteAndClearModel()
        Dim _DataFacade As New DataFacade.DataFacade
        _DataFacade.DeleteModel(ModelID)
        ModelID = Guid.Empty
        ModelName = String.Empty
        BoundaryType = BoundaryTypes.Gate
    End Sub

    Public Function DataHasChanged() As Boolean
        If Not IsModelLoaded Then Return False
        Return Not GetExportData().Equals(LoadedFile)
    End Function

    ''' <summary>
    ''' The model in use as the XML of a model file.
    ''' </summary>
    Public Function GetExportData() As String
        Dim _DataFacade As New DataFacade.DataFacade
        Return CStr(_DataFacade.ExportModel(ModelID).Tables(0).Rows(0)("XML"))
    End Function

    Public Sub SaveExportFile(ByVal fileName As String, ByVal data As String)
        File.WriteAllText(fileName, data, New UTF8Encoding(False))
    End Sub

    ''' <summary>
    ''' Writes the model to its file, asking for the name when promptForName is True or the model
    ''' has none yet. Nothing is written when the user cancels.
    ''' </summary>
    Public Sub SaveModelToFile(ByVal promptForName As Boolean)
        If promptForName OrElse FileName.Equals(String.Empty) Then
            Using saveDialog As New SaveFileDialog
                saveDialog.Filter = "FICAT files (*.fps)|*.fps"
                saveDialog.DefaultExt = "fps"
                saveDialog.AddExtension = True
                saveDialog.FileName = If(FileName.Equals(String.Empty), ModelName & ".fps", Path.GetFileName(FileName))
                If saveDialog.ShowDialog(ModelOutline) <> DialogResult.OK Then Exit Sub
                FileName = saveDialog.FileName
            End Using
        End If

        Dim data As String = GetExportData()
        SaveExportFile(FileName, data)
        LoadedFile = data
    End Sub

    ''' <summary>
    ''' Reads a model file and returns its XML; an empty fileName asks for the file. Returns an
    ''' empty string when the user cancels.
    ''' </summary>
    Public Function OpenFICATFile(ByVal fileName As String) As String
        If fileName.Equals(String.Empty) Then
            Using openDialog As New OpenFileDialog
                openDialog.Filter = "FICAT files (*.fps)|*.fps|All files (*.*)|*.*"
                If openDialog.ShowDialog(ModelOutline) <> DialogResult.OK Then Return String.Empty
                fileName = openDialog.FileName
            End Using
        End If

        Dim data As String = File.ReadAllText(fileName)
        Dim document As New XmlDocument
        document.LoadXml(data)
        Dim idNode As XmlNode = document.SelectSingleNode("/FPSCModel/Table[@Name='Model']/table/row/ModelID")
        _FileModelID = If(idNode Is Nothing, Guid.Empty, New Guid(idNode.InnerText))
        Utility.FileName = fileName

        Return data
    End Function

    ''' <summary>
    ''' Shows the project information; afterwards the model's name and boundary are read again.
    ''' </summary>
    Public Sub GetModelInformation()
        Using informationForm As New ModelInformation
            informationForm.ShowDialog(ModelOutline)
        End Using

        Dim _DataFacade As New DataFacade.DataFacade
        Dim models As DataTable = _DataFacade.GetProjects(ModelID)
        If IsModelLoaded AndAlso models.Rows.Count > 0 Then ReadModelRow(models.Rows(0))
    End Sub

    ''' <summary>
    ''' Runs the server's sp_configure for 'user instances enabled'.
    ''' </summary>
    Public Sub EnableSQLUsers()
        Dim _DataFacade As New DataFacade.DataFacade
        Dim _sqlCommand As DbCommand = _DataFacade.CarbonDatabase.GetStoredProcCommand("sp_configure")
        _DataFacade.CarbonDatabase.AddInParameter(_sqlCommand, "@configname", DbType.String, "user instances enabled")
        _DataFacade.CarbonDatabase.AddInParameter(_sqlCommand, "@configvalue", DbType.Int32, 1)
        _DataFacade.CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

#End Region

#Region " Introductions "

    ''' <summary>
    ''' The introduction of an element (RTF).
    ''' </summary>
    Public Function GetIntroFile(ByVal element As Elements) As String
        Select Case element
            Case Elements.Welcome : Return My.Resources.Welcome
            Case Elements.LandBasedCarbon : Return My.Resources.LandBasedCarbon
            Case Elements.InProducts : Return My.Resources.CarbonInProducts
            Case Elements.Manufacturing : Return My.Resources.Manufacturing
            Case Elements.Fiber : Return My.Resources.WoodProduction
            Case Elements.Other : Return My.Resources.Other
            Case Elements.Electricity : Return My.Resources.Electricity
            Case Elements.Transportation : Return My.Resources.Transportation
            Case Elements.ProductUse : Return My.Resources.ProductUse
            Case Elements.ProductUseGate : Return My.Resources.ProductUseGate
            Case Elements.EndOfLife : Return My.Resources.EndofLife
            Case Elements.EndOfLifeGate : Return My.Resources.EndOfLifeGate
            Case Elements.Avoided : Return My.Resources.Avoided
            Case Elements.Summary : Return My.Resources.ResultsSummary
            Case Elements.Uncertainty : Return My.Resources.Uncertainty
            Case Elements.Benchmarking : Return My.Resources.benchmarking
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Shows an element's introduction in a window of its own.
    ''' </summary>
    Public Sub OpenIntro(ByVal element As Elements)
        Using introForm As New Form
            Dim introduction As New ElementIntroduction(element)
            introduction.NextButton.Visible = False
            ' Sized to the window once shown, so that the introduction lays its text box out visibly.
            AddHandler introForm.Shown, Sub(sender As Object, e As EventArgs) introduction.Dock = DockStyle.Fill
            introForm.Text = "Introduction"
            introForm.ClientSize = New Size(820, 620)
            introForm.StartPosition = FormStartPosition.CenterParent
            introForm.Controls.Add(introduction)
            introForm.ShowDialog(ModelOutline)
        End Using
    End Sub

#End Region

#Region " Lookups and validation "

    ''' <summary>
    ''' Puts a "&lt; Select One &gt;" row with an empty key (the first column) at the top of a list.
    ''' </summary>
    Public Sub AddBlankRow(ByVal theData As DataTable, ByVal displayColumn As String)
        Dim tableRow As DataRow = theData.NewRow
        tableRow(0) = Guid.Empty
        tableRow(displayColumn) = "< Select One >"
        theData.Rows.InsertAt(tableRow, 0)
    End Sub

    Public Function GetSystemLookupID(ByVal typeCode As String, ByVal code As String) As Guid
        If SystemLookups Is Nothing Then SystemLookups = New DataFacade.DataFacade().GetLookups(False, "", "")
        Dim found() As DataRow = SystemLookups.Select(String.Format("TypeCode = '{0}' AND Code = '{1}'", typeCode.Replace("'", "''"), code.Replace("'", "''")))
        If found.Length = 0 Then Return Guid.Empty
        Return CType(found(0)("LookupID"), Guid)
    End Function

    ''' <summary>
    ''' Shows the information of a lookup in the help box: the lookup with that ID, else the one
    ''' with that code; empty when there is none.
    ''' </summary>
    Public Sub UpdateHelp(ByVal lookupValue As Guid, ByVal helpBox As Control, ByVal code As String)
        If SystemLookups Is Nothing Then SystemLookups = New DataFacade.DataFacade().GetLookups(False, "", "")
        Dim found() As DataRow = SystemLookups.Select(String.Format("LookupID = '{0}'", lookupValue))
        If found.Length = 0 AndAlso Not String.IsNullOrEmpty(code) Then found = SystemLookups.Select(String.Format("Code = '{0}'", code.Replace("'", "''")))

        If found.Length > 0 Then
            helpBox.Text = found(0)("Information").ToString
        Else
            helpBox.Text = String.Empty
        End If
    End Sub

    Public Function ValidateText(ByVal textControl As Control, ByVal errorProvider As ErrorProvider) As Boolean
        If textControl.Text.Trim.Length = 0 Then
            errorProvider.SetError(textControl, "A value is required.")
            Return False
        End If
        errorProvider.SetError(textControl, String.Empty)
        Return True
    End Function

    Public Function ValidateFraction(ByVal fractionControl As RadSpinEditor, ByVal errorProvider As ErrorProvider) As Boolean
        If fractionControl.Value < 0 OrElse fractionControl.Value > 1 Then
            errorProvider.SetError(fractionControl, "The value must be between 0 and 1.")
            Return False
        End If
        errorProvider.SetError(fractionControl, String.Empty)
        Return True
    End Function

    Public Function ValidateList(ByVal listControl As ComboBox, ByVal errorProvider As ErrorProvider) As Boolean
        If listControl.SelectedValue Is Nothing OrElse listControl.SelectedValue.Equals(Guid.Empty) Then
            errorProvider.SetError(listControl, "Please select a value from the list.")
            Return False
        End If
        errorProvider.SetError(listControl, String.Empty)
        Return True
    End Function

    ''' <summary>
    ''' The value, or an empty string, which the data layer leaves off.
    ''' </summary>
    Public Function GetStringValue(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        Return value.Trim
    End Function

    ''' <summary>
    ''' The value as a Guid, or Guid.Empty, which the data layer leaves off.
    ''' </summary>
    Public Function GetGuidValue(ByVal value As String) As Guid
        Dim result As Guid
        If Guid.TryParse(value, result) Then Return result
        Return Guid.Empty
    End Function

    ''' <summary>
    ''' The value as a Decimal, or Decimal.MinValue, which the data layer leaves off.
    ''' </summary>
    Public Function GetDecimalValue(ByVal value As Object) As Decimal
        If value Is Nothing OrElse IsDBNull(value) OrElse Not IsNumeric(value) Then Return Decimal.MinValue
        Return CDec(value)
    End Function

#End Region

#Region " Reports "

    ''' <summary>
    ''' A number as report text: four decimals, no digit grouping, so the text converts back to
    ''' the same number. Other values as their text; nothing for a null.
    ''' </summary>
    Public Function FormatForReport(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return String.Empty
        If TypeOf value Is Boolean OrElse TypeOf value Is Date OrElse Not IsNumeric(value) Then Return value.ToString
        Return Math.Round(CDec(value), 4, MidpointRounding.AwayFromZero).ToString("0.0000", CultureInfo.CurrentCulture)
    End Function

    ''' <summary>
    ''' Adds for each column X a text column "XText" holding its report text. Columns that already
    ''' have one, and the text columns themselves, are left alone, so a second call adds only the
    ''' columns added since.
    ''' </summary>
    Public Function AddTextFieldsToTable(ByVal theData As DataTable) As DataTable
        Dim sourceColumns As New List(Of DataColumn)
        For Each column As DataColumn In theData.Columns
            If Not column.ColumnName.EndsWith("Text") AndAlso Not theData.Columns.Contains(column.ColumnName & "Text") Then sourceColumns.Add(column)
        Next

        For Each column As DataColumn In sourceColumns
            Dim textColumn As DataColumn = theData.Columns.Add(column.ColumnName & "Text", GetType(String))
            For Each row As DataRow In theData.Rows
                If row.RowState <> DataRowState.Deleted Then row(textColumn) = FormatForReport(row(column))
            Next
        Next

        Return theData
    End Function

    ''' <summary>
    ''' A label's number rounded to a whole number; 0 when the text is empty or not a number.
    ''' </summary>
    Public Function ConvToInt(ByVal text As String) As Integer
        Dim value As Decimal
        If Decimal.TryParse(text, NumberStyles.Any, CultureInfo.CurrentCulture, value) Then
            Return CInt(Math.Round(value, MidpointRounding.AwayFromZero))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Asks for a file name and writes the summary there as a spreadsheet (Excel 2003 XML).
    ''' </summary>
    Public Sub ExportSummaryToExcel(ByVal summary As DataTable)
        Using saveDialog As New SaveFileDialog
            saveDialog.Filter = "Excel Format (*.xls)|*.xls"
            saveDialog.DefaultExt = "xls"
            saveDialog.AddExtension = True
            saveDialog.FileName = ModelName & " Summary.xls"
            If saveDialog.ShowDialog(ModelOutline) <> DialogResult.OK Then Exit Sub
            WriteSpreadsheet(summary, saveDialog.FileName)
        End Using
    End Sub

    Private Sub WriteSpreadsheet(ByVal summary As DataTable, ByVal fileName As String)
        Const SheetNamespace As String = "urn:schemas-microsoft-com:office:spreadsheet"
        Using writer As XmlWriter = XmlWriter.Create(fileName)
            writer.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
            writer.WriteStartElement(String.Empty, "Workbook", SheetNamespace)
            writer.WriteAttributeString("xmlns", "ss", Nothing, SheetNamespace)
            writer.WriteStartElement(String.Empty, "Worksheet", SheetNamespace)
            writer.WriteAttributeString("ss", "Name", SheetNamespace, "Summary")
            writer.WriteStartElement(String.Empty, "Table", SheetNamespace)

            writer.WriteStartElement(String.Empty, "Row", SheetNamespace)
            For Each column As DataColumn In summary.Columns
                WriteCell(writer, column.ColumnName)
            Next
            writer.WriteEndElement()

            For Each row As DataRow In summary.Rows
                writer.WriteStartElement(String.Empty, "Row", SheetNamespace)
                For Each column As DataColumn In summary.Columns
                    WriteCell(writer, row(column))
                Next
                writer.WriteEndElement()
            Next

            writer.WriteEndElement()
            writer.WriteEndElement()
            writer.WriteEndElement()
        End Using
    End Sub

    ''' <summary>
    ''' Opens a document or a web link with the desktop's own program: xdg-open where the program
    ''' runs on Unix, the shell elsewhere.
    ''' </summary>
    Public Sub OpenWithDesktop(ByVal target As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start(New ProcessStartInfo("xdg-open", """" & target & """") With {.UseShellExecute = False})
        Else
            Process.Start(target)
        End If
    End Sub

    Private Sub WriteCell(ByVal writer As XmlWriter, ByVal value As Object)
        Const SheetNamespace As String = "urn:schemas-microsoft-com:office:spreadsheet"
        Dim text As String = If(IsDBNull(value), String.Empty, value.ToString)
        Dim number As Decimal
        writer.WriteStartElement(String.Empty, "Cell", SheetNamespace)
        writer.WriteStartElement(String.Empty, "Data", SheetNamespace)
        If Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, number) Then
            writer.WriteAttributeString("ss", "Type", SheetNamespace, "Number")
            writer.WriteString(number.ToString(CultureInfo.InvariantCulture))
        Else
            writer.WriteAttributeString("ss", "Type", SheetNamespace, "String")
            writer.WriteString(text)
        End If
        writer.WriteEndElement()
        writer.WriteEndElement()
    End Sub

#End Region

End Module
