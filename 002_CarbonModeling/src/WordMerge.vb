' Builds a report as an Aspose.Words document by loading templates from byte arrays, filling their
' mail-merge fields from DataTables, and appending each filled template's first section to a
' chosen section of a main document. The constructor applies the Words and Pdf licenses from
' embedded resources before any template is used. Before a region merge, a table is renamed
' "Project". An empty table is replaced by a one-row placeholder built from the template's own
' field names. ExportSummaryToPDF chains the cover, summary, detail and end templates into section
' 0, then ExportToPdf writes an intermediate XML file, converts it to PDF and opens it.
Imports System.IO
Imports System.ComponentModel
Imports System.Configuration
Imports System.Data
Imports DataFacade

Public Class WordMerge

    ''' <summary>
    ''' Values are passed straight to mainDocument.Sections(section) as section indexes, so each
    ''' value must match a section position in the main template.
    ''' </summary>
    Public Enum DocSection
        Detail = 0
        LandBasedCarbonAreas = 3
        LandBasedCarbonCalculations = 4
        LandBasedCarbonSummary = 5
        CarbonInProducts = 7
        CarbonInProductsSummary = 8
        ManufacturingDetail = 9
        ManufacturingSummary = 10
        ImportExport = 11
        WoodFiber = 12
        WoodSummary = 13
        OtherDetail = 14
        OtherUserEnteredDetail = 15
        OtherSummary = 16
        Electricity = 17
        Steam = 18
        ElectricitySummary = 19
        TransportationDetail = 20
        TransportationSummary = 21
        ProductUse = 22
        EOLProducts = 23
        EOLWaste = 24
        EOLTotals = 25
        AvoidedRecycling = 26
        AvoidedCombustion = 27
        AvoidedExports = 28
        AvoidedAdditional = 29
        Summary = 30
        SummaryDetail = 31
        SummaryEnd = 32
        Uncertainty = 33
        AppendixA = 34
    End Enum

    Public _License As New Aspose.Words.License()
    Public _PDFLicense As New Aspose.Pdf.License()
    ''' <summary>
    ''' Every new WordMerge loads both licenses again, including the extra instance that
    ''' ExportSummaryToPDF creates.
    ''' </summary>
    Public Sub New()
        _License.SetLicense(New MemoryStream(My.Resources.Aspose_Words))

        _PDFLicense.SetLicense(New MemoryStream(My.Resources.Aspose_Pdf))

    End Sub

    Public Function GetMainDocument(ByVal theData As DataSet) As Aspose.Words.Document

        '// The main template for output document.
        Dim mainDocument As Aspose.Words.Document = LoadDocument(My.Resources.ModelOutput)
        ' Only the first table of the data set fills the main template's fields.
        mainDocument.MailMerge.Execute(theData.Tables(0)) ' dataset.Tables(0) will be the projects table

        Return mainDocument

        ' more detail about Aspose.Words.MailMerge please visit below url
        '  http://www.aspose.com/documentation/.net-components/aspose.words-for-.net/runningmail-merge-and-reporting.html
    End Function

    ''' <summary>
    ''' Each merge method calls this to get a fresh, unmerged copy of a template.
    ''' </summary>
    Public Function LoadDocument(ByVal myFile As Byte()) As Aspose.Words.Document
        'initialize template
        Dim ms As New MemoryStream(myFile)
        ms.Read(myFile, 0, myFile.Length)
        Return New Aspose.Words.Document(ms)
    End Function

    ''' <summary>
    ''' Builds a one-row table named "Project" with one column per merge field in the template, and
    ''' every cell set to "No Data". A repeated field name gets its loop index appended: the names
    ''' {"Area","Total","Area"} give the columns Area, Total and Area2.
    ''' </summary>
    Public Function GetEmptyData(ByVal theDocument As Aspose.Words.Document) As DataTable
        Dim fieldNames As String() = theDocument.MailMerge.GetFieldNames()
        Dim mrgData As New DataTable("Project")
        'Add appropriate number of columns 
        For i As Int16 = 0 To fieldNames.Length - 1
            If Not mrgData.Columns.Contains(fieldNames(i)) Then
                mrgData.Columns.Add(New DataColumn(fieldNames(i)))
            Else
                mrgData.Columns.Add(New DataColumn(fieldNames(i) & i.ToString))
            End If

            ' Overwriting the name after its column exists lets the same array serve as the row
            ' values, one "No Data" for each column.
            fieldNames(i) = "No Data"
        Next
        'Add one row to data table
        mrgData.Rows.Add(fieldNames)

        ' this empty dataTable will be used when no 'areas' data are provided.

        Return mrgData
    End Function

    ''' <summary>
    ''' Each table gets its own fresh template copy, merged and appended to the target section in
    ''' table order, so three tables give three blocks. With no tables, a single placeholder block
    ''' is appended.
    ''' </summary>
    Public Sub MultiTableMerge(ByVal theData As DataSet, ByVal mainDocument As Aspose.Words.Document, ByVal template As Byte(), ByVal section As DocSection)
        Dim templateDoc As Aspose.Words.Document
        Dim theTable As DataTable
        Dim i As Integer

        If theData.Tables.Count > 0 Then
            For i = 0 To theData.Tables.Count - 1
                templateDoc = LoadDocument(template)
                ' The template's region is matched by table name, so the table must be called
                ' "Project" for ExecuteWithRegions to fill it.
                theData.Tables(i).TableName = "Project"
                If theData.Tables(i).Rows.Count > 0 Then
                    theTable = theData.Tables(i)
                Else
                    theTable = GetEmptyData(templateDoc)
                End If
                templateDoc.MailMerge.ExecuteWithRegions(theTable)
                ' Fills the fields outside regions from the first row. Rows(0) always exists,
                ' because an empty table was swapped for the one-row placeholder.
                templateDoc.MailMerge.Execute(theTable.Rows(0))
                ' Removes merge fields that no data filled, so they don't appear in the report.
                templateDoc.MailMerge.DeleteFields()
                mainDocument.Sections(section).AppendContent(templateDoc.Sections(0))
                templateDoc = Nothing
                ' A DataSet can't hold two tables with the same name, so the table must be renamed
                ' before the next iteration renames its neighbour to "Project". After three
                ' tables, they are named Project0, Project1 and Project2.
                theData.Tables(i).TableName = "Project" & i.ToString
            Next
        Else
            templateDoc = LoadDocument(template)
            theTable = GetEmptyData(templateDoc)
            templateDoc.MailMerge.ExecuteWithRegions(theTable)
            templateDoc.MailMerge.Execute(theTable.Rows(0))
            templateDoc.MailMerge.DeleteFields()
            mainDocument.Sections(section).AppendContent(templateDoc.Sections(0))
            templateDoc = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Works like SimpleMerge, but also runs a region merge and sets the target section's page
    ''' orientation, which is portrait by default. A non-empty caller table is renamed to "Project"
    ''' in place.
    ''' </summary>
    Public Sub SummaryMerge(ByVal theData As DataTable, ByVal mainDocument As Aspose.Words.Document, ByVal template As Byte(), ByVal section As DocSection, Optional ByVal myOrientation As Aspose.Words.Orientation = Aspose.Words.Orientation.Portrait)
        Dim templateDoc As Aspose.Words.Document

        templateDoc = LoadDocument(template)
        If theData.Rows.Count > 0 Then
            theData.TableName = "Project"
        Else
            theData = GetEmptyData(templateDoc)
        End If

        templateDoc.MailMerge.ExecuteWithRegions(theData)
        templateDoc.MailMerge.Execute(theData)
        templateDoc.MailMerge.DeleteFields()

        ' Page setup belongs to the whole section, so this orientation also applies to content
        ' already in that section.
        mainDocument.Sections(section).PageSetup.Orientation = myOrientation
        mainDocument.Sections(section).AppendContent(templateDoc.Sections(0))
        templateDoc = Nothing

    End Sub

    ''' <summary>
    ''' Fills only the fields outside regions. Any region in the template is left for DeleteFields
    ''' to clear.
    ''' </summary>
    Public Sub SimpleMerge(ByVal theData As DataTable, ByVal mainDocument As Aspose.Words.Document, ByVal template As Byte(), ByVal section As DocSection)
        Dim templateDoc As Aspose.Words.Document

        templateDoc = LoadDocument(template)
        If theData.Rows.Count > 0 Then
            theData.TableName = "Project"
        Else
            theData = GetEmptyData(templateDoc)
        End If

        templateDoc.MailMerge.Execute(theData)
        templateDoc.MailMerge.DeleteFields()

        mainDocument.Sections(section).AppendContent(templateDoc.Sections(0))
        templateDoc = Nothing

    End Sub

    ''' <summary>
    ''' The appendix is appended as separate sections. UseDestinationStyles makes it take on the
    ''' main document's style definitions where style names match.
    ''' </summary>
    Public Sub AttachAppendix(ByVal mainDocument As Aspose.Words.Document)
        Dim myAppendix As Aspose.Words.Document
        myAppendix = LoadDocument(My.Resources.AppendixA)

        '//Here we add the documents into target document
        mainDocument.AppendDocument(myAppendix, Aspose.Words.ImportFormatMode.UseDestinationStyles)

        myAppendix = Nothing

    End Sub

    ''' <summary>
    ''' The OutputFile setting is a format string that receives the extension and is joined directly
    ''' to the application folder. A setting of "\Report.{0}" gives Report.xml and Report.pdf there,
    ''' so the setting must include its own leading separator.
    ''' </summary>
    Public Sub ExportToPdf(ByVal theDocument As Aspose.Words.Document)
        Dim myPDF As New Aspose.Pdf.Pdf()
        Dim strXML As String = My.Application.Info.DirectoryPath & String.Format(ConfigurationManager.AppSettings("OutputFile"), "xml")
        Dim strPDF As String = My.Application.Info.DirectoryPath & String.Format(ConfigurationManager.AppSettings("OutputFile"), "pdf")

        ' Writes the document as Aspose.Pdf XML. BindXML then reads that file back to build the
        ' PDF.
        theDocument.Save(strXML, Aspose.Words.SaveFormat.AsposePdf)
        ' Bind XML
        myPDF.BindXML(strXML, Nothing)
        myPDF.IsImagesInXmlDeleteNeeded = True

        ' Save PDF
        myPDF.Save(strPDF)

        OpenWithDesktop(strPDF)

    End Sub

    ''' <summary>
    ''' Everything is merged into section 0 of the cover page, in this order: cover, summary,
    ''' summary detail, summary end.
    ''' </summary>
    Public Sub ExportSummaryToPDF(ByVal ReportData As DataSet, ByVal SummaryData As DataSet, ByVal BoundaryType As Utility.BoundaryTypes)
        Dim myDoc As New WordMerge

        Dim mainDocument As Aspose.Words.Document = myDoc.LoadDocument(My.Resources.CoverPage)

        'merge our base data
        Dim reportSet As DataSet = ReportData
        reportSet.Tables(0).Rows(0)("ModelVersion") = String.Format("Version {0}.{1}.{2}.{3}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)
        mainDocument.MailMerge.Execute(reportSet.Tables(0))
        mainDocument.MailMerge.DeleteFields()

        Dim myFile As Aspose.Words.Document
        ' The Gate boundary type uses its own summary template; every other boundary type uses the
        ' standard one.
        If BoundaryType = Utility.BoundaryTypes.Gate Then
            myFile = myDoc.LoadDocument(My.Resources.SummaryGate)
        Else
            myFile = myDoc.LoadDocument(My.Resources.Summary)
        End If

        Dim myData As DataTable = SummaryData.Tables(0)
        myFile.MailMerge.Execute(myData)
        myFile.MailMerge.DeleteFields()
        mainDocument.Sections(0).AppendContent(myFile.Sections(0))

        ' The detail page is built from the second summary table.
        myData = Utility.AddTextFieldsToTable(SummaryData.Tables(1))

        If BoundaryType = Utility.BoundaryTypes.Gate Then
            ' For Gate, the three product-use text columns are set to N/A. Select(...)(0) throws
            ' if no row has exactly this description.
            myData.Select("Description = '8. Emissions - Product Use'")(0)("DirectText") = "N/A"
            myData.Select("Description = '8. Emissions - Product Use'")(0)("IndirectText") = "N/A"
            myData.Select("Description = '8. Emissions - Product Use'")(0)("TotalText") = "N/A"
        End If

        ' Renamed so that ExecuteWithRegions matches the "Project" region in the detail template.
        myData.TableName = "Project"

        myFile = myDoc.LoadDocument(My.Resources.SummaryDetail)
        myFile.MailMerge.ExecuteWithRegions(myData)
        myFile.MailMerge.Execute(myData)
        myFile.MailMerge.DeleteFields()
        mainDocument.Sections(0).AppendContent(myFile.Sections(0))

        myFile = myDoc.LoadDocument(My.Resources.SummaryEnd)
        ' The end page merges the same first summary table as the summary page.
        myData = SummaryData.Tables(0)
        myFile.MailMerge.ExecuteWithRegions(myData)
        myFile.MailMerge.Execute(myData)
        myFile.MailMerge.DeleteFields()
        mainDocument.Sections(0).AppendContent(myFile.Sections(0))


        myFile = Nothing

        ' The assembled document goes through the XML-to-PDF export, which also opens the result.
        myDoc.ExportToPdf(mainDocument)

    End Sub

End Class
