' Wraps one Enterprise Library Database connection and exposes one method per stored procedure for
' models, notes, lookups, land-use and forest calculations, chemicals and carbon-in-product
' records. Each method follows the same path: build a stored-procedure command from the shared
' database object, attach input parameters, execute it, then hand back the first result table, the
' whole DataSet, a formatted string, a new Guid, or nothing. Optional inputs are signalled by
' sentinel values (Guid.Empty, Decimal.MinValue, Short.MinValue or an empty string), and in most
' methods such a value keeps its parameter off the command entirely. The only shared state is the
' database field, set when the object is constructed. It can be replaced through CarbonDatabase,
' and every later call then uses the new database.
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data

''' <summary>
''' No method depends on another having run first. Each one builds and runs its own command, so the
''' methods can be called in any order once the object has been constructed.
''' </summary>
Public Class DataFacade

    ''' <summary>
    ''' Backing field read by every method both to create commands and, through CarbonDatabase, to
    ''' execute them, so both always refer to the same database.
    ''' </summary>
    Private _LookupDatabase As Database

    ''' <summary>
    ''' Resolves the database registered under the name "FPSCModel" in the application's Enterprise
    ''' Library configuration. Construction fails if that name cannot be resolved, so no instance
    ''' exists without a database.
    ''' </summary>
    Public Sub New()
        'Connect to the database.
        _LookupDatabase = DatabaseFactory.CreateDatabase("FPSCModel")
    End Sub

    ''' <summary>
    ''' Exposes the shared database field. Assigning it redirects every method on this instance,
    ''' because commands are created from _LookupDatabase and executed through this property, and
    ''' both read the same field.
    ''' </summary>
    Public Property CarbonDatabase() As Database
        Get
            Return _LookupDatabase
        End Get
        Set(ByVal Value As Database)
            _LookupDatabase = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs History_S with no parameters and returns only the first result set.
    ''' </summary>
    Public Function History_Get() As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("History_S")
        ' Tables(0) throws if the procedure returns no result set at all. A result set with zero
        ' rows still returns an empty table.
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Unlike most methods here, it returns every result set of ProjectReport_S unchanged, so
    ''' callers index the tables by position.
    ''' </summary>
    Public Function GetReportData(ByVal ModelID As Guid) As DataSet
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProjectReport_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand) 'Get all data into dataset scheme
    End Function

    ''' <summary>
    ''' Returns every result set of the land-based carbon report for one model, with the model ID
    ''' always sent.
    ''' </summary>
    Public Function GetReportData_LandBasedCarbon(ByVal ModelID As Guid) As DataSet
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProjectReport_LandBasedCarbon_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand) 'Get all data into dataset scheme
    End Function

    ''' <summary>
    ''' Returns every result set of the land-based carbon calculations report for one model, with
    ''' the model ID always sent.
    ''' </summary>
    Public Function GetReportData_LandBasedCarbonCalculations(ByVal ModelID As Guid) As DataSet
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProjectReport_LandBasedCarbonCaluculations_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand) 'Get all data into dataset scheme
    End Function

    ''' <summary>
    ''' Fetches lookup rows, filtered by type code and code when given. allTypes is always sent.
    ''' TypeCode and Code must not be Nothing, because Equals is called on them directly and would
    ''' throw.
    ''' </summary>
    Public Function GetLookups(ByVal allTypes As Boolean, ByVal TypeCode As String, ByVal Code As String) As DataTable

        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("[GetLookupList_S]")

        ' An empty TypeCode leaves @LookupTypeCode off the command, so the procedure runs without
        ' that filter. For example, GetLookups(True, "", "") sends only @AllTypes.
        If TypeCode.Equals(String.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LookupTypeCode", DbType.String, TypeCode)
        End If
        If Code.Equals(String.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LookupCode", DbType.String, Code)
        End If
        ' @AllTypes is added unconditionally, after the optional filters.
        _LookupDatabase.AddInParameter(_sqlCommand, "@AllTypes", DbType.Boolean, allTypes)

        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0) 'Get all data into dataset scheme
    End Function

#Region "Notes"

    ''' <summary>
    ''' Writes a note for one model element through Notes_Save. All three values are always sent,
    ''' including empty strings, and nothing is returned.
    ''' </summary>
    Public Sub Notes_Save(ByVal ModelID As Guid, ByVal Element As String, ByVal Note As String)
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Notes_Save")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Element", DbType.String, Element)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Note", DbType.String, Note)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    Public Function Note_S(ByVal ModelID As Guid, ByVal Element As String) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Note_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        ' An empty Element omits @Element, so the call is scoped to the model only.
        If Element.Equals(String.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@Element", DbType.String, Element)
        End If
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0) 'Get all data into dataset scheme
    End Function

#End Region

#Region "Model"

    Public Sub Model_Update(ByVal ModelID As Guid, ByVal WoodPercentage As Short, ByVal CalculationType As Guid, ByVal BoundaryType As Guid, Optional ByVal Methane As Decimal = Decimal.MinValue, Optional ByVal Nitrous As Decimal = Decimal.MinValue, Optional ByVal CreatedBy As String = "", Optional ByVal DescriptionNotes As String = "", Optional ByVal ModelName As String = "")
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Model_U")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        ' Short.MinValue (-32768) is the sentinel for "no wood percentage", so that exact value
        ' can never be stored through this method.
        If WoodPercentage.Equals(Short.MinValue) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@WoodPercentage", DbType.Int16, WoodPercentage)
        End If

        ' Decimal.MinValue marks an omitted Methane or Nitrous value. Any real value, including 0,
        ' is sent.
        If Methane.Equals(Decimal.MinValue) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@Methane", DbType.Decimal, Methane)
        End If
        If Nitrous.Equals(Decimal.MinValue) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@Nitrous", DbType.Decimal, Nitrous)
        End If
        ' The three string options are sent only when non-empty. Passing Nothing for any of them
        ' throws, because Equals is called on it.
        If CreatedBy.Equals(String.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@CreatedBy", DbType.String, CreatedBy)
        End If
        If DescriptionNotes.Equals(String.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@DescriptionNotes", DbType.String, DescriptionNotes)
        End If
        If ModelName.Equals(String.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@ModelName", DbType.String, ModelName)
        End If

        'New Add for carbon-calculation type
        If CalculationType.Equals(Guid.Empty) = False Then
            ' A Guid.Empty calculation or boundary type keeps its parameter off the command, the
            ' same way as the other sentinels.
            _LookupDatabase.AddInParameter(_sqlCommand, "@CalculationType", DbType.Guid, CalculationType)
        End If

        'New Add for carbon-boundary type
        If BoundaryType.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@BoundaryType", DbType.Guid, BoundaryType)
        End If
        ' Runs the update with whatever subset of parameters was attached above. No result or row
        ' count is returned to the caller.
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    Public Function GetProjects(ByVal ModelId As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Model_S")
        ' IsNothing on a Guid structure is False, so the Guid.Empty comparison alone decides
        ' whether the parameter is added.
        If Not (IsNothing(ModelId)) AndAlso ModelId.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@ModelId", DbType.Guid, ModelId)
        End If
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    Public Function NewModel(ByVal ModelName As String) As Guid
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Model_I")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelName", DbType.String, ModelName)
        ' Declares @ModelID as an output Guid parameter so that its value can be read back after
        ' execution.
        _LookupDatabase.AddOutParameter(_sqlCommand, "@ModelID", DbType.Guid, 50)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
        ' The output value is read only after ExecuteNonQuery has completed, because it is
        ' populated during execution.
        Dim i As Object = CarbonDatabase.GetParameterValue(_sqlCommand, "@ModelID")
        ' Returning Nothing from a function typed as Guid yields Guid.Empty, so callers see
        ' Guid.Empty when no value object came back.
        If i Is Nothing Then Return Nothing Else Return CType(i, Guid)
    End Function

    ''' <summary>
    ''' Deletes a model through Model_D. When ModelId is Guid.Empty, the command is never executed
    ''' and the method returns without any database call.
    ''' </summary>
    Public Sub DeleteModel(ByVal ModelId As Guid)
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Model_D")
        ' The Guid.Empty check guards both adding the parameter and executing, so an empty ID
        ' performs no delete.
        If Not (IsNothing(ModelId)) AndAlso ModelId.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@ModelId", DbType.Guid, ModelId)
            CarbonDatabase.ExecuteNonQuery(_sqlCommand)
        End If
    End Sub

    Public Function ExportModel(ByVal ModelId As Guid) As DataSet
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ExportData")
        If Not (IsNothing(ModelId)) AndAlso ModelId.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@ModelId", DbType.Guid, ModelId)
        End If
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand)
    End Function

    Public Function ImportModel(ByVal ImportFile As String) As DataTable
        ' A null or empty ImportFile skips the database entirely.
        If (String.IsNullOrEmpty(ImportFile) <> True) Then
            Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ImportData")
            _LookupDatabase.AddInParameter(_sqlCommand, "@XML", DbType.String, ImportFile)
            Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
        Else
            ' In the skipped case the caller receives a new DataTable with no columns and no rows,
            ' rather than Nothing.
            Return New DataTable
        End If
    End Function
#End Region

#Region "LandUseBasis"

    ''' <summary>
    ''' Saves a land-use basis record through LanduseBasis_Save. All five values are always sent,
    ''' Guid.Empty and empty strings included, and nothing is returned.
    ''' </summary>
    Public Sub LandUseBasis_Save(ByVal ModelID As Guid, ByVal LandUseBasisID As Guid, ByVal ProjectID As Guid, ByVal ParameterType As Guid, ByVal Basis As String)
        Dim _SqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("LanduseBasis_Save")
        _LookupDatabase.AddInParameter(_SqlCommand, "@ModelID", DbType.Guid, ModelID)
        _LookupDatabase.AddInParameter(_SqlCommand, "@LandUseBasisID", DbType.Guid, LandUseBasisID)
        _LookupDatabase.AddInParameter(_SqlCommand, "@ProjectID", DbType.Guid, ProjectID)
        _LookupDatabase.AddInParameter(_SqlCommand, "@ParameterType", DbType.Guid, ParameterType)
        _LookupDatabase.AddInParameter(_SqlCommand, "@Basis", DbType.String, Basis)
        CarbonDatabase.ExecuteNonQuery(_SqlCommand)
    End Sub

    ''' <summary>
    ''' Returns the first result set of LandUseBasis_S for one model, project and parameter type.
    ''' All three IDs are always sent.
    ''' </summary>
    Public Function GetLandUseBasis(ByVal ModelID As Guid, ByVal ProjectID As Guid, ByVal ParameterType As Guid) As DataTable
        Dim _SqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("LandUseBasis_S")
        _LookupDatabase.AddInParameter(_SqlCommand, "@ModelID", DbType.Guid, ModelID)
        _LookupDatabase.AddInParameter(_SqlCommand, "@ProjectID", DbType.Guid, ProjectID)
        _LookupDatabase.AddInParameter(_SqlCommand, "@ParameterType", DbType.Guid, ParameterType)
        Return CarbonDatabase.ExecuteDataSet(_SqlCommand).Tables(0)
    End Function

#End Region

#Region "Forest Function"

    Public Function GetForestCalculations(ByVal ProjectID As Guid) As DataSet
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("GetLandUseCalculation_S_Project")
        _LookupDatabase.AddInParameter(_sqlCommand, "@LandUseProjectID", DbType.Guid, ProjectID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand) 'Get all data into dataset scheme
    End Function

    ''' <summary>
    ''' Get Forest Calculation Value
    ''' </summary>
    ''' <param name="LandUseTypeID"></param>
    ''' <param name="DomainID"></param>
    ''' <param name="LandTypeID"></param>
    ''' <param name="ContinentID"></param>
    ''' <param name="PlantTypeID"></param>
    ''' <param name="PlantAgeID"></param>
    ''' <param name="SoilTypeID"></param>
    ''' <param name="MoistureTypeID"></param>
    ''' <param name="DegradationID"></param>
    ''' <param name="LandSubTypeID"></param>
    ''' <param name="AboveGroundBiomassID"></param>
    ''' <param name="Format"></param>
    ''' <returns></returns>
    ''' <history>
    '''    10-21-09
    '''    Added Moisture type ID
    ''' </history>
    Public Function GetForestCalculations(ByVal LandUseTypeID As Guid, ByVal DomainID As Guid, ByVal LandTypeID As Guid, ByVal ContinentID As Guid, ByVal PlantTypeID As Guid, ByVal PlantAgeID As Guid, ByVal SoilTypeID As Guid, ByVal MoistureTypeID As Guid, ByVal DegradationID As Guid, ByVal LandSubTypeID As Guid, ByVal AboveGroundBiomassID As Guid, ByVal Format As Integer, ByVal LitterPlantTypeID As Guid, ByVal LitterMoistureTypeID As Guid, ByVal SoilMoistureTypeID As Guid) As DataSet
        ' Builds a GetLandUseCalculation_S command from lookup IDs plus a Format code, and returns
        ' every result set. The IsNothing checks below test Guid structures, which are never
        ' Nothing.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("GetLandUseCalculation_S")

        If IsNothing(LandUseTypeID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LandUseTypeID", DbType.Guid, LandUseTypeID)
        End If

        If IsNothing(DomainID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@DomainID", DbType.Guid, DomainID)
        End If

        If IsNothing(LandTypeID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LandTypeID", DbType.Guid, LandTypeID)
        End If

        If IsNothing(ContinentID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@ContinentID", DbType.Guid, ContinentID)
        End If

        If IsNothing(PlantTypeID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@PlantTypeID", DbType.Guid, PlantTypeID)
        End If

        If IsNothing(PlantAgeID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@PlantAgeID", DbType.Guid, PlantAgeID)
        End If

        If IsNothing(SoilTypeID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@SoilTypeID", DbType.Guid, SoilTypeID)
        End If

        If IsNothing(MoistureTypeID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@MoistureTypeID", DbType.Guid, MoistureTypeID)
        End If

        ' @SoilMoistureTypeID is attached here, ahead of @DegradationID, even though it is the
        ' third-from-last argument in the signature.
        If IsNothing(SoilMoistureTypeID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@SoilMoistureTypeID", DbType.Guid, SoilMoistureTypeID)
        End If

        If IsNothing(DegradationID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@DegradationID", DbType.Guid, DegradationID)
        End If

        If IsNothing(LandSubTypeID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LandSubTypeID", DbType.Guid, LandSubTypeID)
        End If

        If IsNothing(AboveGroundBiomassID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@AboveGroundBiomassID", DbType.Guid, AboveGroundBiomassID)
        End If

        ' The two litter IDs come last in the signature and are attached after the biomass ID.
        If IsNothing(LitterPlantTypeID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LitterPlantTypeID", DbType.Guid, LitterPlantTypeID)
        End If

        If IsNothing(LitterMoistureTypeID) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LitterMoistureTypeID", DbType.Guid, LitterMoistureTypeID)
        End If

        ' @Format is always sent and is declared as Int16, although the argument is an Integer.
        _LookupDatabase.AddInParameter(_sqlCommand, "@Format", DbType.Int16, Format)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand) 'Get all data into dataset scheme
    End Function

    ''' <summary>
    ''' Third overload, which takes user-entered calculation values. It runs
    ''' GetLandUseCalculation_S_UserData and returns only its first result set. Each value goes
    ''' through an IsNothing check on a value type, and such a check is never True.
    ''' </summary>
    Public Function GetForestCalculations(ByVal AboveGroundBiomass As Decimal, ByVal AboveGroundBiomassCarbon As Decimal, ByVal RootToShootRatio As Decimal, ByVal BiomassTotalCarbon As Decimal, ByVal ForestLitter As Decimal, ByVal MineralSoilSOCref As Decimal, ByVal LandUseDistFactor As Decimal, ByVal TotalSoilCarbon As Decimal, ByVal EmissionFactor As Decimal, ByVal TotalLandUseCarbon As Decimal, ByVal ProjectLife As Short, ByVal SoilType As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("GetLandUseCalculation_S_UserData")
        If IsNothing(AboveGroundBiomass) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@AboveGroundBiomass", DbType.Decimal, AboveGroundBiomass)
        End If

        If IsNothing(AboveGroundBiomassCarbon) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@AboveGroundBiomassCarbon", DbType.Decimal, AboveGroundBiomassCarbon)
        End If

        If IsNothing(RootToShootRatio) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@RootToShootRatio", DbType.Decimal, RootToShootRatio)
        End If

        If IsNothing(BiomassTotalCarbon) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@BiomassTotalCarbon", DbType.Decimal, BiomassTotalCarbon)
        End If

        If IsNothing(ForestLitter) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@ForestLitter", DbType.Decimal, ForestLitter)
        End If

        If IsNothing(LandUseDistFactor) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LandUseDistFactor", DbType.Decimal, LandUseDistFactor)
        End If

        ' @MineralSoilSOCref is attached after @LandUseDistFactor, which is the reverse of their
        ' order in the signature.
        If IsNothing(MineralSoilSOCref) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@MineralSoilSOCref", DbType.Decimal, MineralSoilSOCref)
        End If

        If IsNothing(TotalSoilCarbon) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@TotalSoilCarbon", DbType.Decimal, TotalSoilCarbon)
        End If

        If IsNothing(EmissionFactor) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFactor", DbType.Decimal, EmissionFactor)
        End If

        If IsNothing(TotalLandUseCarbon) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@TotalLandUseCarbon", DbType.Decimal, TotalLandUseCarbon)
        End If

        ' ProjectLife is a Short and is sent as Int16, so it holds values from -32768 to 32767.
        If IsNothing(ProjectLife) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@ProjectLife", DbType.Int16, ProjectLife)
        End If

        ' This overload names the soil parameter @SoilType. The grassland and cropland methods
        ' below name it @SoilTypeID, and each name has to match its own procedure.
        If IsNothing(SoilType) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@SoilType", DbType.Guid, SoilType)
        End If

        ' Only the first result set is returned. Any further result sets from the procedure are
        ' discarded.
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0) 'Get all data into dataset scheme
    End Function

    ''' <summary>
    ''' Grassland counterpart of the user-data calculation. It runs
    ''' GetGrasslandLandUseCalculation_S_UserData and returns the first result set.
    ''' </summary>
    Public Function GetGrasslandCalculations(ByVal GrassLandBiomass As Decimal, ByVal MineralSoilSOCref As Decimal, ByVal LandUseDistFactor As Decimal, ByVal TotalSoilCarbon As Decimal, ByVal EmissionFactor As Decimal, ByVal GrassLandTotalCarbon As Decimal, ByVal ProjectLife As Short, ByVal SoilType As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("GetGrasslandLandUseCalculation_S_UserData")

        If IsNothing(GrassLandBiomass) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@GrassLandBiomass", DbType.Decimal, GrassLandBiomass)
        End If


        If IsNothing(LandUseDistFactor) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LandUseDistFactor", DbType.Decimal, LandUseDistFactor)
        End If

        If IsNothing(MineralSoilSOCref) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@MineralSoilSOCref", DbType.Decimal, MineralSoilSOCref)
        End If

        If IsNothing(TotalSoilCarbon) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@TotalSoilCarbon", DbType.Decimal, TotalSoilCarbon)
        End If

        If IsNothing(EmissionFactor) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFactor", DbType.Decimal, EmissionFactor)
        End If

        If IsNothing(GrassLandTotalCarbon) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@GrassLandTotalCarbon", DbType.Decimal, GrassLandTotalCarbon)
        End If

        If IsNothing(ProjectLife) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@ProjectLife", DbType.Int16, ProjectLife)
        End If

        ' Sent as @SoilTypeID here, unlike the forest user-data overload.
        If IsNothing(SoilType) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@SoilTypeID", DbType.Guid, SoilType)
        End If

        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Cropland counterpart. It sends the same kinds of values as the grassland method, under
    ''' cropland parameter names, and returns the first result set.
    ''' </summary>
    Public Function GetCroplandCalculations(ByVal CropLandBiomass As Decimal, ByVal MineralSoilSOCref As Decimal, ByVal LandUseDistFactor As Decimal, ByVal TotalSoilCarbon As Decimal, ByVal EmissionFactor As Decimal, ByVal CropLandTotalCarbon As Decimal, ByVal ProjectLife As Short, ByVal SoilType As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("GetCroplandLandUseCalculation_S_UserData")

        If IsNothing(CropLandBiomass) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@CropLandBiomass", DbType.Decimal, CropLandBiomass)
        End If


        If IsNothing(LandUseDistFactor) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LandUseDistFactor", DbType.Decimal, LandUseDistFactor)
        End If

        If IsNothing(MineralSoilSOCref) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@MineralSoilSOCref", DbType.Decimal, MineralSoilSOCref)
        End If

        If IsNothing(TotalSoilCarbon) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@TotalSoilCarbon", DbType.Decimal, TotalSoilCarbon)
        End If

        If IsNothing(EmissionFactor) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFactor", DbType.Decimal, EmissionFactor)
        End If

        If IsNothing(CropLandTotalCarbon) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@CropLandTotalCarbon", DbType.Decimal, CropLandTotalCarbon)
        End If

        If IsNothing(ProjectLife) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@ProjectLife", DbType.Int16, ProjectLife)
        End If

        ' Sent as @SoilTypeID here, as in the grassland method.
        If IsNothing(SoilType) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@SoilTypeID", DbType.Guid, SoilType)
        End If

        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Returns every result set of LandUseProject_S for a model, with the first table renamed
    ''' before it is handed back.
    ''' </summary>
    Public Function GetLandUseProjectData(ByVal ModelID As Guid) As DataSet
        Dim _sqlCommand As DbCommand = CarbonDatabase.GetStoredProcCommand("LandUseProject_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Dim ds As DataSet = CarbonDatabase.ExecuteDataSet(_sqlCommand)
        ' Renaming the first table to "Projects" lets callers reach it as ds.Tables("Projects")
        ' instead of by position. This throws if the procedure returned no result set.
        ds.Tables(0).TableName = "Projects"
        Return ds
    End Function

    Public Function GetUserCalculations(ByVal ProjectID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("GetAreaCalculationValues_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@LandUseProjectID", DbType.Guid, ProjectID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0) 'Get all data into dataset scheme
    End Function

    ''' <summary>
    ''' Returns the first result set of LandUseProject_GetProjectNames. It takes no parameters.
    ''' </summary>
    Public Function GetForestProjectNames() As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("LandUseProject_GetProjectNames")
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Get the Param range for the selected parameter type 
    ''' </summary>
    ''' <param name="ValueCode"></param>
    ''' <param name="LandUseTypeID"></param>
    ''' <param name="DomainID"></param>
    ''' <param name="LandTypeID"></param>
    ''' <param name="LandSubTypeID"></param>
    ''' <param name="ContinentID"></param>
    ''' <param name="PlantTypeID"></param>
    ''' <param name="PlantAgeID"></param>
    ''' <param name="SoilTypeID"></param>
    ''' <param name="MoistureTypeID"></param>
    ''' <param name="AboveGroundBiomassID"></param>
    ''' <param name="DegradationID"></param>
    ''' <returns></returns>
    ''' <history>
    '''    Added Paramvalues 
    '''    1-29-09
    ''' </history>
    Public Function GetParamRange(ByVal ValueCode As String, ByVal LandUseTypeID As Guid, ByVal DomainID As Guid, ByVal LandTypeID As Guid, ByVal LandSubTypeID As Guid, ByVal ContinentID As Guid, ByVal PlantTypeID As Guid, ByVal PlantAgeID As Guid, ByVal SoilTypeID As Guid, ByVal MoistureTypeID As Guid, ByVal AboveGroundBiomassID As Guid, ByVal DegradationID As Guid) As String
        ' Queries Forest_GetRangeValues with the value code and any non-empty lookup IDs. It turns
        ' the first returned row into a display string such as "(min - max) ".
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Forest_GetRangeValues")
        ' A Nothing ValueCode omits @ValueTypeCode, but an empty string is still sent, because
        ' only Nothing is tested here.
        If IsNothing(ValueCode) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@ValueTypeCode", DbType.String, ValueCode)
        End If

        ' From here on, each Guid.Empty ID is left off the command, so only the selected criteria
        ' are sent to the procedure.
        If LandUseTypeID.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LandUseTypeID", DbType.Guid, LandUseTypeID)
        End If

        If DomainID.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@DomainID", DbType.Guid, DomainID)
        End If

        If LandTypeID.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LandTypeID", DbType.Guid, LandTypeID)
        End If

        If LandSubTypeID.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LandSubTypeID", DbType.Guid, LandSubTypeID)
        End If

        If ContinentID.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@ContinentID", DbType.Guid, ContinentID)
        End If

        If PlantTypeID.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@PlantTypeID", DbType.Guid, PlantTypeID)
        End If

        If PlantAgeID.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@PlantAgeID", DbType.Guid, PlantAgeID)
        End If

        If SoilTypeID.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@SoilTypeID", DbType.Guid, SoilTypeID)
        End If

        If MoistureTypeID.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@MoistureTypeID", DbType.Guid, MoistureTypeID)
        End If

        If AboveGroundBiomassID.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@AboveGroundBiomassID", DbType.Guid, AboveGroundBiomassID)
        End If

        If DegradationID.Equals(Guid.Empty) = False Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@DegradationID", DbType.Guid, DegradationID)
        End If

        ' The whole DataSet is kept so that the method can check for a missing result set before
        ' indexing into it.
        Dim ds As DataSet = CarbonDatabase.ExecuteDataSet(_sqlCommand)
        Dim strRange As String = ""
        ' No result set, or a result set with no rows, leaves strRange as "".
        If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            ' Both MinValue and MaxValue must be non-null, and if either is DBNull the result
            ' stays "". Only the first row is read. A missing column of either name throws.
            If Not (IsDBNull(ds.Tables(0).Rows(0).Item("MinValue"))) And Not (IsDBNull(ds.Tables(0).Rows(0).Item("MaxValue"))) Then
                ' Example: MinValue 1.5 and MaxValue 3 give "(1.5 - 3) ", including the trailing
                ' space. The numbers are formatted with ToString under the current culture.
                strRange = "(" + ds.Tables(0).Rows(0).Item("MinValue").ToString + " - " + ds.Tables(0).Rows(0).Item("MaxValue").ToString + ") "
            End If
        End If
        ' Callers always receive a string, never Nothing, so an unknown range shows as the empty
        ' string.
        Return strRange
    End Function

    ''' <summary>
    ''' Returns the first result set of LanduseCalculationSummary for one model. It executes
    ''' directly on _LookupDatabase, which is the same object as CarbonDatabase.
    ''' </summary>
    Public Function GetLandUseSummaryData(ByVal ModelId As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("LanduseCalculationSummary")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelId", DbType.Guid, ModelId)
        Return _LookupDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Deletes one land-use project through LandUseProject_D. The ID is always sent, Guid.Empty
    ''' included.
    ''' </summary>
    Public Sub DeleteLandUseProject(ByVal LandUseProjectID As Guid)
        Dim _SqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("LandUseProject_D")
        _LookupDatabase.AddInParameter(_SqlCommand, "@LandUseProjectID", DbType.Guid, LandUseProjectID)
        CarbonDatabase.ExecuteNonQuery(_SqlCommand)
    End Sub

    ''' <summary>
    ''' Returns every result set of GetLandUseLookup_S, with no parameters.
    ''' </summary>
    Public Function GetLanduseLookups() As DataSet
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("GetLandUseLookup_S")
        Return _LookupDatabase.ExecuteDataSet(_sqlCommand)
    End Function
#End Region

#Region "CarbonInProductChemical"
    ''' <summary>
    ''' Selects chemical rows. Each ID is sent only when it is not Guid.Empty, so passing two empty
    ''' IDs runs CarbonInProductChemical_S with no filters.
    ''' </summary>
    Public Function CarbonInProductChemical_Select(ByVal CarbonInProductChemicalID As Guid, ByVal CarbonInProductID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("CarbonInProductChemical_S")
        ' The two filters are independent. Either one, both or neither can be applied.
        If Not CarbonInProductChemicalID.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(_sqlCommand, "@CarbonInProductChemicalID", DbType.Guid, CarbonInProductChemicalID)
        If Not CarbonInProductID.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(_sqlCommand, "@CarbonInProductID", DbType.Guid, CarbonInProductID)

        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function
    ''' <summary>
    ''' Inserts a chemical row for a carbon-in-product record. All six values are always sent, and
    ''' no new ID is returned.
    ''' </summary>
    Public Sub CarbonInProductChemical_Insert(ByVal CarbonInProductID As Guid, ByVal ChemicalLookupID As Guid, ByVal ChemicalName As String, ByVal Units As String, ByVal EmissionFactor As Decimal, ByVal Quantity As Decimal)
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("CarbonInProductChemical_I")
        _LookupDatabase.AddInParameter(_sqlCommand, "@CarbonInProductID", DbType.Guid, CarbonInProductID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@ChemicalLookupID", DbType.Guid, ChemicalLookupID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@ChemicalName", DbType.String, ChemicalName)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Units", DbType.String, Units)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFactor", DbType.Decimal, EmissionFactor)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Quantity", DbType.Decimal, Quantity)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub
    ''' <summary>
    ''' Updates a chemical row by its ID. Every column is always sent, so the caller must supply the
    ''' full current values, not just the changed ones.
    ''' </summary>
    Public Sub CarbonInProductChemical_Update(ByVal CarbonInProductChemicalID As Guid, ByVal CarbonInProductID As Guid, ByVal ChemicalLookupID As Guid, ByVal ChemicalName As String, ByVal Units As String, ByVal EmissionFactor As Decimal, ByVal Quantity As Decimal)
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("CarbonInProductChemical_U")
        _LookupDatabase.AddInParameter(_sqlCommand, "@CarbonInProductChemicalID", DbType.Guid, CarbonInProductChemicalID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@CarbonInProductID", DbType.Guid, CarbonInProductID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@ChemicalLookupID", DbType.Guid, ChemicalLookupID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@ChemicalName", DbType.String, ChemicalName)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Units", DbType.String, Units)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFactor", DbType.Decimal, EmissionFactor)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Quantity", DbType.Decimal, Quantity)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub
    ''' <summary>
    ''' Deletes one chemical row by its ID through CarbonInProductChemical_D.
    ''' </summary>
    Public Sub CarbonInProductChemical_Delete(ByVal CarbonInProductChemicalID As Guid)
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("CarbonInProductChemical_D")
        _LookupDatabase.AddInParameter(_sqlCommand, "@CarbonInProductChemicalID", DbType.Guid, CarbonInProductChemicalID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    ''' <summary>
    ''' Looks up chemicals by lookup ID and/or type ID. A Guid.Empty value omits its filter, as in
    ''' the chemical select above.
    ''' </summary>
    Public Function Chemical_Lookup(ByVal ChemicalLookupID As Guid, ByVal ChemicalTypeID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ChemicalLookup_S")
        If Not ChemicalLookupID.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(_sqlCommand, "@ChemicalLookupID", DbType.Guid, ChemicalLookupID)
        If Not ChemicalTypeID.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(_sqlCommand, "@ChemicalTypeID", DbType.Guid, ChemicalTypeID)

        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

#End Region

#Region "Product"

    Public Sub ProductEOLEmissionTypeUpdate(ByVal ProductId As Guid, ByVal DiscardedEmissionType As Guid _
                                        , ByVal ManufacturingEmissionType As Guid, ByVal EmissionType As Guid, ByVal AccountedId As Guid)
        With _LookupDatabase
            Dim _sqlCommand As DbCommand = .GetStoredProcCommand("CarbonInProductDetail_EmissionType_U")
            .AddInParameter(_sqlCommand, "@ProductID", DbType.Guid, ProductId)
            ' Skipping a Guid.Empty value means the call cannot itself send an empty ID for that
            ' column.
            If Not DiscardedEmissionType.Equals(Guid.Empty) Then .AddInParameter(_sqlCommand, "@DiscardedEmissionType", DbType.Guid, DiscardedEmissionType)
            If Not ManufacturingEmissionType.Equals(Guid.Empty) Then .AddInParameter(_sqlCommand, "@ManufacturingEmissionType", DbType.Guid, ManufacturingEmissionType)
            If Not EmissionType.Equals(Guid.Empty) Then .AddInParameter(_sqlCommand, "@EmissionType", DbType.Guid, EmissionType)
            If Not AccountedId.Equals(Guid.Empty) Then .AddInParameter(_sqlCommand, "@AccountedId", DbType.Guid, AccountedId)
            .ExecuteNonQuery(_sqlCommand)
        End With
    End Sub

    ''' <summary>
    ''' Saves a carbon-in-product detail, acting as either an insert or an update depending on
    ''' ProductId. Decimal.MinValue marks each decimal that is not supplied. Description and both
    ''' landfill types are always sent.
    ''' </summary>
    Public Sub ProductDetailUpdate(ByVal ModelID As Guid, ByVal ProductId As Guid, ByVal Description As String, ByVal ProductTypeID As Guid, ByVal GeneralQuantity As Decimal _
                                        , ByVal GeneralBiomassCarbon As Decimal, ByVal HalfLifeInUse As Decimal, ByVal FractionBurned As Decimal _
                                        , ByVal FractionRecycled As Decimal, ByVal FractionLandfilled As Decimal, ByVal TypeOfLandfill As Guid _
                                        , ByVal PermanentlySequestered As Decimal, ByVal UncollectedMethane As Decimal, ByVal GeneratedMethane As Decimal _
                                        , ByVal ManufacturedQuantity As Decimal, ByVal ManufacturedBiomassCarbon As Decimal _
                                        , ByVal FractionNotLandfilled As Decimal, ByVal TypeOfMillLandfill As Guid _
                                        , ByVal EmissionType As Guid, ByVal DiscardedEmissionType As Guid, ByVal ManufacturingEmissionType As Guid)
        With _LookupDatabase
            Dim _sqlCommand As DbCommand
            'If product id is not guid.empty then perform the update
            If ProductId <> Guid.Empty Then
                ' A non-empty ProductId selects CarbonInProductDetail_U, keyed by @ProductID.
                ' ModelID is not sent on this path.
                _sqlCommand = _LookupDatabase.GetStoredProcCommand("CarbonInProductDetail_U")
                .AddInParameter(_sqlCommand, "@ProductID", DbType.Guid, ProductId)
            Else
                ' Guid.Empty as ProductId selects CarbonInProductDetail_I, keyed by @ModelID. No
                ' product ID is returned to the caller.
                _sqlCommand = .GetStoredProcCommand("CarbonInProductDetail_I")
                .AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
            End If

            ' Description is sent on both paths, even when it is empty.
            .AddInParameter(_sqlCommand, "@Description", DbType.String, Description)
            ' ProductTypeID is omitted when it is Guid.Empty.
            If ProductTypeID <> Guid.Empty Then .AddInParameter(_sqlCommand, "@ProductTypeID", DbType.Guid, ProductTypeID)
            ' Each following decimal is attached only when it is not Decimal.MinValue. For
            ' example, FractionBurned = 0 is sent, while Decimal.MinValue leaves @FractionBurned
            ' off.
            If GeneralQuantity.Equals(Decimal.MinValue) = False Then .AddInParameter(_sqlCommand, "@GeneralQuantity", DbType.Decimal, GeneralQuantity)
            If GeneralBiomassCarbon.Equals(Decimal.MinValue) = False Then .AddInParameter(_sqlCommand, "@GeneralBiomassCarbon", DbType.Decimal, GeneralBiomassCarbon)
            If HalfLifeInUse.Equals(Decimal.MinValue) = False Then .AddInParameter(_sqlCommand, "@HalfLifeInUse", DbType.Decimal, HalfLifeInUse)
            If FractionBurned.Equals(Decimal.MinValue) = False Then .AddInParameter(_sqlCommand, "@FractionBurned", DbType.Decimal, FractionBurned)
            If FractionRecycled.Equals(Decimal.MinValue) = False Then .AddInParameter(_sqlCommand, "@FractionRecycled", DbType.Decimal, FractionRecycled)
            If FractionLandfilled.Equals(Decimal.MinValue) = False Then .AddInParameter(_sqlCommand, "@FractionLandfilled", DbType.Decimal, FractionLandfilled)
            ' TypeOfLandfill is sent unconditionally, so a Guid.Empty value reaches the procedure
            ' as-is.
            .AddInParameter(_sqlCommand, "@TypeOfLandfill", DbType.Guid, TypeOfLandfill)
            If PermanentlySequestered.Equals(Decimal.MinValue) = False Then .AddInParameter(_sqlCommand, "@PermanentlySequestered", DbType.Decimal, PermanentlySequestered)
            If UncollectedMethane.Equals(Decimal.MinValue) = False Then .AddInParameter(_sqlCommand, "@UncollectedMethane", DbType.Decimal, UncollectedMethane)
            If GeneratedMethane.Equals(Decimal.MinValue) = False Then .AddInParameter(_sqlCommand, "@GeneratedMethane", DbType.Decimal, GeneratedMethane)
            If ManufacturedQuantity.Equals(Decimal.MinValue) = False Then .AddInParameter(_sqlCommand, "@ManufacturedQuantity", DbType.Decimal, ManufacturedQuantity)
            If ManufacturedBiomassCarbon.Equals(Decimal.MinValue) = False Then .AddInParameter(_sqlCommand, "@ManufacturedBiomassCarbon", DbType.Decimal, ManufacturedBiomassCarbon)
            If FractionNotLandfilled.Equals(Decimal.MinValue) = False Then .AddInParameter(_sqlCommand, "@FractionNotLandfilled", DbType.Decimal, FractionNotLandfilled)
            ' TypeOfMillLandfill is likewise always sent, and then the insert or update runs.
            .AddInParameter(_sqlCommand, "@TypeOfMillLandfill", DbType.Guid, TypeOfMillLandfill)
            .ExecuteNonQuery(_sqlCommand)
        End With
    End Sub

    ''' <summary>
    ''' Stores a rounded result for one product detail of a model, together with the calculator
    ''' flag. All four values are always sent.
    ''' </summary>
    Public Sub UpdateProductRoundedResults(ByVal modelID As Guid, ByVal CarbonInProductDetailID As Guid, ByVal roundedResults As Decimal, ByVal useCalculator As Boolean)
        With _LookupDatabase
            Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("CarbonInProductDetail_U_RoundedResults")
            .AddInParameter(_sqlCommand, "@CarbonInProductDetailID", DbType.Guid, CarbonInProductDetailID)
            .AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, modelID)
            .AddInParameter(_sqlCommand, "@RoundedResults", DbType.Decimal, roundedResults)
            .AddInParameter(_sqlCommand, "@UseCalculator", DbType.Boolean, useCalculator)

            .ExecuteNonQuery(_sqlCommand)
        End With
    End Sub

    ''' <summary>
    ''' Returns the first result set of ProductData_S, with no parameters.
    ''' </summary>
    Public Function GetProductData() As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProductData_S")
        Return _LookupDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Returns the product sub-groups for a product, with ProductID always sent.
    ''' </summary>
    Public Function GetProductSubGroupData(ByVal ProductID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProductSubGroupData_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ProductID", DbType.Guid, ProductID)
        Return _LookupDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Returns the grades for a product sub-group, with ProductSubGroupID always sent.
    ''' </summary>
    Public Function GetProductGrade(ByVal ProductSubGroupID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProductGradeData_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ProductSubGroupID", DbType.Guid, ProductSubGroupID)
        Return _LookupDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Returns the first result set of ProductGrade_S for one grade.
    ''' </summary>
    Public Function GetProductDetail(ByVal ProductGradeID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProductGrade_S")
        ' A Guid.Empty ProductGradeID omits @ProductGradeId, so ProductGrade_S runs with no grade
        ' filter.
        If ProductGradeID.Equals(Guid.Empty) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@ProductGradeId", DbType.Guid, ProductGradeID)
        Return _LookupDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Returns the first result set of ProductGroupFromProductType_S, with ProductTypeID always
    ''' sent, Guid.Empty included.
    ''' </summary>
    Public Function GetProductGroupFromProductType(ByVal ProductTypeID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProductGroupFromProductType_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ProductTypeID", DbType.Guid, ProductTypeID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Like the method above but through ProductGroup_S, where a Guid.Empty ProductTypeID omits the
    ''' parameter instead of sending it.
    ''' </summary>
    Public Function GetProductGroup(ByVal ProductTypeID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProductGroup_S")
        If ProductTypeID.Equals(Guid.Empty) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@ProductTypeID", DbType.Guid, ProductTypeID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function


    ''' <summary>
    ''' Delete Carbon In Product
    ''' </summary>
    ''' <param name="ProductID"></param>
    ''' <remarks></remarks>
    ''' <history>
    '''    1-27-09
    '''    Removed ProductTypeID- is not required for the delete 
    ''' </history>
    Public Sub DeleteCarbonInProductDataDetail(ByVal ProductID As Guid)
        ' Deletes by product ID only, through CarbonInProductDetail_D.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("CarbonInProductDetail_D")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ProductID", DbType.Guid, ProductID)
        _LookupDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    ''' <summary>
    ''' Returns the first result set of CarbonInProductDetail_S for one model.
    ''' </summary>
    Public Function GetCarbonInProductDataDetail(ByVal ModelID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("CarbonInProductDetail_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return _LookupDatabase.ExecuteDataSet(_sqlCommand).Tables(0) 'Get all data into dataset scheme
    End Function

    ''' <summary>
    ''' Returns the first result set of CarbonInProductTotal_S for one model.
    ''' </summary>
    Public Function GetCarbonInProductTotals(ByVal ModelID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("CarbonInProductTotal_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return _LookupDatabase.ExecuteDataSet(_sqlCommand).Tables(0) 'Get all data into dataset scheme
    End Function

    ''' <summary>
    ''' Returns the first result set of LandFillType_S, with no parameters.
    ''' </summary>
    Public Function GetLandFill() As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("LandFillType_S")
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0) 'Get all data into dataset scheme
    End Function

    ''' <summary>
    ''' Returns every result set of the carbon-in-products report parameters for one model.
    ''' </summary>
    Public Function GetCarbonInProductReportItems(ByVal ModelID As Guid) As DataSet
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProjectReport_CarbonInProductsParameters_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return _LookupDatabase.ExecuteDataSet(_sqlCommand)
    End Function

    ''' <summary>
    ''' Returns every result set of ProjectReport_Manufacturing_S for one model, with ModelID always
    ''' sent.
    ''' </summary>
    Public Function ManufacturingDetailReport(ByVal ModelID As Guid) As DataSet
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProjectReport_Manufacturing_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return _LookupDatabase.ExecuteDataSet(_sqlCommand)
    End Function


#End Region

End Class
