Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.Data.Sql
Imports System.Data

Partial Public Class DataFacade


#Region "Emission"


    ''' <summary>
    ''' Save Emission data
    ''' </summary>
    ''' <param name="ModelId"></param>
    ''' <remarks></remarks>
    Public Sub Emission_Save(ByVal ModelId As Guid, _
                             ByVal SourceName As String, _
                             ByVal EmissionType As Guid, _
                             ByVal EmissionID As Guid, _
                             ByVal CO2eq As Decimal, _
                             ByVal BiomassCO2eq As Decimal)

        ' All six values are always sent, Guid.Empty and zero included. @EmissionID goes with
        ' every call.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Emission_Save")
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionID", DbType.Guid, EmissionID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelId", DbType.Guid, ModelId)
        _LookupDatabase.AddInParameter(_sqlCommand, "@SourceName", DbType.String, SourceName)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionType", DbType.Guid, EmissionType)
        _LookupDatabase.AddInParameter(_sqlCommand, "@CO2eq", DbType.Decimal, CO2eq)
        _LookupDatabase.AddInParameter(_sqlCommand, "@BiomassCO2eq", DbType.Decimal, BiomassCO2eq)

        ' The command is created and given its parameters through _LookupDatabase, but it runs
        ' through CarbonDatabase. This holds for every method here, so each procedure named here
        ' runs on CarbonDatabase's connection.
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)

    End Sub

    ''' <summary>
    ''' Lists the emissions of one model. Only the first result set is returned; any further sets
    ''' are dropped.
    ''' </summary>
    Public Function Emission_GetList(ByVal ModelID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Emission_S_List")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Looks up one emission by its ID. Tables(0) throws IndexOutOfRangeException if the procedure
    ''' returns no result set.
    ''' </summary>
    Public Function Emission_Get(ByVal EmissionID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Emission_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionID", DbType.Guid, EmissionID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Keyed by model and fuel lookup ID, with no row ID sent.
    ''' </summary>
    Public Sub EmissionFuel_UpdatePreCombFactor(ByVal ModelID As Guid, _
                                                ByVal FuelLookupID As Guid, _
                                                ByVal PrecombustionEmissionFactors As Decimal)

        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionFuel_UpdatePreCombFactor")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@FuelLookupID", DbType.Guid, FuelLookupID)
        ' The factor is always sent, zero included. Unlike the optional factor of
        ' EmissionFuel_Save, it has no sentinel.
        _LookupDatabase.AddInParameter(_sqlCommand, "@PrecombustionEmissionFactors", DbType.Decimal, PrecombustionEmissionFactors)

        CarbonDatabase.ExecuteNonQuery(_sqlCommand)

    End Sub

#End Region

#Region "Emission Fuel"

    ''' <summary>
    ''' Returns the row ID that was sent. Guid.Empty is replaced with Guid.NewGuid before the call,
    ''' so the new ID is known without an output parameter. A PrecombustionEmissionFactors value of
    ''' Decimal.MinValue leaves that parameter off.
    ''' </summary>
    Public Function EmissionFuel_Save(ByVal EmissionFuelID As Guid, _
                                      ByVal EmissionID As Guid, _
                                      ByVal FuelID As Guid, _
                                      ByVal Quantity As Integer, _
                                      ByVal CO2Emission As Decimal, _
                                      ByVal CH4Emission As Decimal, _
                                      ByVal N2OEmission As Decimal, _
                                      ByVal CO2Eq As Decimal, _
                                      ByVal BiomassCO2Eq As Decimal, _
                                      Optional ByVal PrecombustionEmissionFactors As Decimal = Decimal.MinValue) As Guid

        ' The command is created before the ID check, but its parameters are added only after
        ' EmissionFuelID is settled. That way the value bound is the one returned.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionFuel_Save")

        'protect against multiple key entry
        If EmissionFuelID.Equals(Guid.Empty) Then
            EmissionFuelID = Guid.NewGuid
        End If

        ' Binding the final ID, generated or passed in, is what lets the caller keep using the
        ' same key for later saves of this row.
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFuelID", DbType.Guid, EmissionFuelID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionID", DbType.Guid, EmissionID)
        ' FuelID is sent under the name @FuelLookupID.
        _LookupDatabase.AddInParameter(_sqlCommand, "@FuelLookupID", DbType.Guid, FuelID)
        ' Quantity is an Integer here but is bound as DbType.Decimal, so the procedure always
        ' receives a whole number.
        _LookupDatabase.AddInParameter(_sqlCommand, "@Quantity", DbType.Decimal, Quantity)
        _LookupDatabase.AddInParameter(_sqlCommand, "@CO2Emission", DbType.Decimal, CO2Emission)
        _LookupDatabase.AddInParameter(_sqlCommand, "@CH4Emission", DbType.Decimal, CH4Emission)
        _LookupDatabase.AddInParameter(_sqlCommand, "@N2OEmission", DbType.Decimal, N2OEmission)
        _LookupDatabase.AddInParameter(_sqlCommand, "@CO2Eq", DbType.Decimal, CO2Eq)
        _LookupDatabase.AddInParameter(_sqlCommand, "@BiomassCO2Eq", DbType.Decimal, BiomassCO2Eq)
        ' Only the exact default is left off. For example, 0 sends @PrecombustionEmissionFactors =
        ' 0, and 1.25 sends 1.25.
        If PrecombustionEmissionFactors <> Decimal.MinValue Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@PrecombustionEmissionFactors", DbType.Decimal, PrecombustionEmissionFactors)
        End If

        'Return type is guid for id of the new record.
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)

        'create the return value
        Dim i As Object = _sqlCommand.Parameters("@EmissionFuelID").Value
        ' @EmissionFuelID is an input parameter, so its Value is the Guid set above and is not
        ' read back from the database.
        If i Is Nothing Then
            ' In a function returning Guid, Nothing converts to Guid.Empty.
            Return Nothing
        Else
            Return CType(i, Guid)
        End If

    End Function

    ''' <summary>
    ''' Lists the fuel rows of one emission, from the first result set.
    ''' </summary>
    Public Function EmissionFuel_GetList(ByVal EmissionID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionFuel_S_List")
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionID", DbType.Guid, EmissionID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Returns the rows for one fuel line by its ID, from the first result set.
    ''' </summary>
    Public Function EmissionFuel_Get(ByVal EmissionFuelID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionFuel_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFuelID", DbType.Guid, EmissionFuelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Get fuel lookup
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FuelLookup_Get() As DataTable
        ' Sends no parameters, so the list takes no model filter.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("FuelLookup_S")
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Delete a emissions fuel record
    ''' </summary>
    ''' <param name="EmissionFuelID"></param>
    ''' <remarks></remarks>
    Public Sub EmissionFuel_Delete(ByVal EmissionFuelID As Guid)
        ' Deletes one fuel line by its ID. Its parent emission row is left to whatever the
        ' procedure does.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionFuel_D")
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFuelID", DbType.Guid, EmissionFuelID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    ''' <summary>
    ''' Runs the procedure named Fuel and returns its first table.
    ''' </summary>
    Public Function EmissionFuel_Save(ByVal FuelID As Guid, ByVal CO2Factor As Decimal, ByVal CH4Factor As Decimal, ByVal N2OFactor As Decimal, ByVal CO2EqFactorm As Decimal) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Fuel")
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Get fuel totals
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function EmissionFuelTotal_Get(ByVal ModelID As Guid) As DataTable
        ' This reads EmissionTotal_S. The fuel total procedure EmissionFuelTotal_S is the one
        ' called by GetFuelsTotal.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionTotal_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

#End Region

#Region "Emissions - Other"

#Region "Imports"

    ''' <summary>
    ''' Get emission imports.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function EmissionsImport(ByVal ModelID As Guid) As DataTable
        ' Lists the import and export rows of one model, from the first result set.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionImport_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Insert Emission Import
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InsertEmissionsImport(ByVal ModelID As Guid, ByVal Description As String, ByVal Quantity As Decimal, ByVal ImportExport As Guid)
        ' All four values are always sent. ImportExport goes as a Guid.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionImport_I")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Description", DbType.String, Description)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Quantity", DbType.Decimal, Quantity)
        _LookupDatabase.AddInParameter(_sqlCommand, "@ImportExport", DbType.Guid, ImportExport)
        ' No row ID is sent.
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    ''' <summary>
    ''' Update Emission Import
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateEmissionsImport(ByVal EmissionImportID As Guid, ByVal Description As String, ByVal Quantity As Decimal, ByVal ImportExport As Guid)
        ' All four values are always sent, keyed by @EmissionImportID.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionImport_U")
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionImportID", DbType.Guid, EmissionImportID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Description", DbType.String, Description)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Quantity", DbType.Decimal, Quantity)
        _LookupDatabase.AddInParameter(_sqlCommand, "@ImportExport", DbType.Guid, ImportExport)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    ''' <summary>
    ''' Delete Emission Import
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeleteEmissionsImport(ByVal EmissionImportID As Guid)
        ' Deletes one import row by its own ID, not by model.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionImport_D")
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionImportID", DbType.Guid, EmissionImportID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

#End Region

#Region "Delete Emission"

    ''' <summary>
    ''' Delete Emission by ID
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DeleteEmission(ByVal EmissionID As Guid)
        ' Deletes one emission by its ID. Whether its fuel lines go with it rests with the
        ' procedure.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Emission_D")
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionID", DbType.Guid, EmissionID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

#End Region

    ''' <summary>
    ''' Get emission imports total
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function EmissionsImportTotal(ByVal ModelID As Guid) As DataTable
        ' Returns the model's import total as the first table of the result.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionImportTotal_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

#Region "Waste"

    Public Function EmissionsWaste(ByVal ModelID As Guid) As DataTable
        ' Lists the waste emission rows of one model, from the first result set.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionWaste_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    Public Function EmissionsWasteTotal(ByVal ModelID As Guid) As DataTable
        ' Returns the model's waste total as the first table of the result.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionWasteTotal_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

#End Region

#Region "Fiber Production"

    ''' <summary>
    ''' Each ID filter is left off when it is Guid.Empty. Passing both as empty sends no filter.
    ''' </summary>
    Public Function FiberProductionChemical_Select(ByVal FiberProductionChemicalID As Guid, ByVal FiberProductionID As Guid) As DataTable
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("FiberProductionChemical_S")
        ' For example, passing (Guid.Empty, sourceID) sends only @FiberProductionID and so filters
        ' by the source alone.
        If Not FiberProductionChemicalID.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(_sqlCommand, "@FiberProductionChemicalID", DbType.Guid, FiberProductionChemicalID)
        If Not FiberProductionID.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(_sqlCommand, "@FiberProductionID", DbType.Guid, FiberProductionID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Each ID is left off at Guid.Empty and each decimal at Decimal.MinValue. With
    ''' FiberProductionChemicalID empty, no row ID is sent at all. Zero is sent as zero.
    ''' </summary>
    Public Sub FiberProductionChemical_Save(ByVal FiberProductionChemicalID As Guid, ByVal FiberProductionID As Guid, ByVal ChemicalLookupID As Guid, ByVal Quantity As Decimal, ByVal UpstreamEmissions As Decimal)
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("FiberProductionChemical_Save")
        If Not FiberProductionChemicalID.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(_sqlCommand, "@FiberProductionChemicalID", DbType.Guid, FiberProductionChemicalID)
        If Not FiberProductionID.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(_sqlCommand, "@FiberProductionID", DbType.Guid, FiberProductionID)
        If Not ChemicalLookupID.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(_sqlCommand, "@ChemicalLookupID", DbType.Guid, ChemicalLookupID)
        ' Equals compares values, so zero and negative amounts are sent. Only Decimal.MinValue
        ' itself is left off. For example, Quantity 0 sends @Quantity = 0.
        If Quantity.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@Quantity", DbType.Decimal, Quantity)
        If UpstreamEmissions.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@UpstreamEmissions", DbType.Decimal, UpstreamEmissions)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    Public Sub FiberProductionChemical_Delete(ByVal FiberProductionChemicalID As Guid)
        ' Deletes one chemical line by its own ID.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("FiberProductionChemical_D")
        _LookupDatabase.AddInParameter(_sqlCommand, "@FiberProductionChemicalID", DbType.Guid, FiberProductionChemicalID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    Public Function FiberProduction_Report(ByVal ModelID As Guid) As DataSet
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("FiberProductionReporting_S")
        If Not ModelID.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand)
    End Function

    ''' <summary>
    ''' The procedure must return at least six result sets in this order, and callers read them by
    ''' these names. With fewer sets, the renaming throws IndexOutOfRangeException after the query
    ''' has already run. Guid.Empty on either ID leaves that filter off.
    ''' </summary>
    Public Function FiberProduction_Select(ByVal FiberProductionID As Guid, ByVal ModelID As Guid) As DataSet
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("FiberProduction_S")
        ' WoodProduction.LoadGrids passes Guid.Empty here, so only @ModelID is sent from that
        ' screen.
        If Not FiberProductionID.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(_sqlCommand, "@FiberProductionID", DbType.Guid, FiberProductionID)
        If Not ModelID.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        ' The names are set on the DataSet that is returned. WoodProduction binds its six grids by
        ' these names, so renaming a table here breaks that binding.
        Dim ds As DataSet = CarbonDatabase.ExecuteDataSet(_sqlCommand)
        ds.Tables(0).TableName = "VirginWood"
        ds.Tables(1).TableName = "RecoveredFiber"
        ds.Tables(2).TableName = "NonWoodFiber"
        ds.Tables(3).TableName = "VirginWoodTotals"
        ds.Tables(4).TableName = "RecoveredFiberTotals"
        ds.Tables(5).TableName = "NonWoodFiberTotals"
        Return ds
    End Function

    Public Sub FiberProduction_Delete(ByVal FiberProductionID As Guid)
        ' Deletes one source row by its ID. WoodProduction reloads its grids after calling this.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("FiberProduction_D")
        _LookupDatabase.AddInParameter(_sqlCommand, "@FiberProductionID", DbType.Guid, FiberProductionID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    ''' <summary>
    ''' Each optional sentinel leaves its parameter off: String.Empty for Source, Decimal.MinValue
    ''' for the amounts, TriState.UseDefault for UseCalculator, and an empty intensityID. Ownership
    ''' is left off when it is Guid.Empty. A Source passed as Nothing throws NullReferenceException
    ''' at its Equals test.
    ''' </summary>
    Public Sub FiberProduction_Update(ByVal FiberProductionID As Guid, ByVal Ownership As Guid, Optional ByVal Source As String = "", _
                                      Optional ByVal Quantity As Decimal = Decimal.MinValue, _
                                      Optional ByVal FossilFuelEmissions As Decimal = Decimal.MinValue, _
                                      Optional ByVal FireEmissions As Decimal = Decimal.MinValue, _
                                      Optional ByVal ChemicalEmissions As Decimal = Decimal.MinValue, _
                                      Optional ByVal EmissionFactor As Decimal = Decimal.MinValue, _
                                      Optional ByVal TotalEmissions As Decimal = Decimal.MinValue, _
                                      Optional ByVal UseCalculator As TriState = TriState.UseDefault, _
                                      Optional ByVal intensityID As String = "")
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("FiberProduction_U")
        ' The row ID is always sent, and every other value is optional. So one procedure serves
        ' the plain grid edits, the intensity choice and the typed-in emissions.
        _LookupDatabase.AddInParameter(_sqlCommand, "@FiberProductionID", DbType.Guid, FiberProductionID)
        If Source.Equals(String.Empty) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@Source", DbType.String, Source)
        If Ownership.Equals(Guid.Empty) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@Ownership", DbType.Guid, Ownership)
        ' For example, SaveSource from the virgin wood grid sends @Source, @Ownership and
        ' @Quantity. The emission factor is left at Decimal.MinValue, so @EmissionFactor is not
        ' sent.
        If Quantity.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@Quantity", DbType.Decimal, Quantity)
        ' The three emissions amounts are sent together from WoodProduction's typed-in branch,
        ' along with @UseCalculator false.
        If FossilFuelEmissions.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@FossilFuelEmissions", DbType.Decimal, FossilFuelEmissions)
        If FireEmissions.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@FireEmissions", DbType.Decimal, FireEmissions)
        If ChemicalEmissions.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@ChemicalEmissions", DbType.Decimal, ChemicalEmissions)
        If EmissionFactor.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFactor", DbType.Decimal, EmissionFactor)
        If TotalEmissions.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@TotalEmissions", DbType.Decimal, TotalEmissions)
        ' TriState.UseDefault leaves @UseCalculator off, and the other two values are sent.
        If UseCalculator <> TriState.UseDefault Then _LookupDatabase.AddInParameter(_sqlCommand, "@UseCalculator", DbType.Boolean, UseCalculator)
        ' intensityID must be a Guid in text form. New Guid throws FormatException for any other
        ' text, before the procedure runs.
        If Not String.IsNullOrEmpty(intensityID) Then _LookupDatabase.AddInParameter(_sqlCommand, "@IntensityID", DbType.Guid, New Guid(intensityID))
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    Public Sub FiberProductionFuel_Update(ByVal FiberProductionID As Guid, _
                                          Optional ByVal FuelDieselAmount As Decimal = Decimal.MinValue, _
                                          Optional ByVal FuelGasAmount As Decimal = Decimal.MinValue, _
                                          Optional ByVal FuelDieselFactor As Decimal = Decimal.MinValue, _
                                          Optional ByVal FuelGasFactor As Decimal = Decimal.MinValue)
        ' The row ID is always sent, and each amount or factor only when it is not
        ' Decimal.MinValue. For example, FiberProductionFuel_Update(id, FuelGasAmount:=12.5D)
        ' sends only @FiberProductionID and @FuelGasAmount.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("FiberProductionFuel_U")
        _LookupDatabase.AddInParameter(_sqlCommand, "@FiberProductionID", DbType.Guid, FiberProductionID)
        If FuelDieselAmount.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@FuelDieselAmount", DbType.Decimal, FuelDieselAmount)
        If FuelGasAmount.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@FuelGasAmount", DbType.Decimal, FuelGasAmount)
        If FuelDieselFactor.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@FuelDieselFactor", DbType.Decimal, FuelDieselFactor)
        If FuelGasFactor.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@FuelGasFactor", DbType.Decimal, FuelGasFactor)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    ''' <summary>
    ''' FireBurnTypeID must be passed, but Guid.Empty leaves it off. Each decimal is left off at
    ''' Decimal.MinValue.
    ''' </summary>
    Public Sub FiberProductionFire_Update(ByVal FiberProductionID As Guid, ByVal FireBurnTypeID As Guid, _
                                          Optional ByVal FireWoodDensity As Decimal = Decimal.MinValue, _
                                          Optional ByVal FireBiomassFactor As Decimal = Decimal.MinValue, _
                                          Optional ByVal FireFractionBurned As Decimal = Decimal.MinValue, _
                                          Optional ByVal FireEmissionFactorCH4 As Decimal = Decimal.MinValue, _
                                          Optional ByVal FireEmissionFactorN2O As Decimal = Decimal.MinValue)
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("FiberProductionFire_U")
        _LookupDatabase.AddInParameter(_sqlCommand, "@FiberProductionID", DbType.Guid, FiberProductionID)
        If FireBurnTypeID.Equals(Guid.Empty) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@FireBurnTypeID", DbType.Guid, FireBurnTypeID)
        ' For example, FiberProductionFire_Update(id, Guid.Empty, FireFractionBurned:=0.3D) sends
        ' only @FiberProductionID and @FireFractionBurned.
        If FireWoodDensity.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@FireWoodDensity", DbType.Decimal, FireWoodDensity)
        If FireBiomassFactor.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@FireBiomassFactor", DbType.Decimal, FireBiomassFactor)
        If FireFractionBurned.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@FireFractionBurned", DbType.Decimal, FireFractionBurned)
        If FireEmissionFactorCH4.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@FireEmissionFactorCH4", DbType.Decimal, FireEmissionFactorCH4)
        If FireEmissionFactorN2O.Equals(Decimal.MinValue) = False Then _LookupDatabase.AddInParameter(_sqlCommand, "@FireEmissionFactorN2O", DbType.Decimal, FireEmissionFactorN2O)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    ''' <summary>
    ''' All nine values are always sent, with no sentinels. A Decimal.MinValue argument goes through
    ''' as a number.
    ''' </summary>
    Public Sub FiberProduction_Insert(ByVal FiberTypeID As Guid, ByVal Source As String, ByVal Ownership As Guid, ByVal FossilFuelEmissions As Decimal, _
                                      ByVal FireEmissions As Decimal, ByVal ChemicalEmissions As Decimal, ByVal EmissionFactor As Decimal, _
                                      ByVal TotalEmissions As Decimal, ByVal ModelID As Guid)
        ' WoodProduction.NewSource calls this with "New Source" as the name and zero for all five
        ' amounts.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("FiberProduction_I")
        _LookupDatabase.AddInParameter(_sqlCommand, "@FiberTypeID", DbType.Guid, FiberTypeID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Source", DbType.String, Source)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Ownership", DbType.Guid, Ownership)
        _LookupDatabase.AddInParameter(_sqlCommand, "@FossilFuelEmissions", DbType.Decimal, FossilFuelEmissions)
        _LookupDatabase.AddInParameter(_sqlCommand, "@FireEmissions", DbType.Decimal, FireEmissions)
        _LookupDatabase.AddInParameter(_sqlCommand, "@ChemicalEmissions", DbType.Decimal, ChemicalEmissions)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFactor", DbType.Decimal, EmissionFactor)
        _LookupDatabase.AddInParameter(_sqlCommand, "@TotalEmissions", DbType.Decimal, TotalEmissions)
        ' The parameters are bound by name to a stored procedure, so the order in which they are
        ' added does not matter.
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    Public Function GetFiberData(ByVal ModelID As Guid) As DataTable
        ' WoodProduction shows this table on its own read-only tab only when it has more than six
        ' rows.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("FiberSupply_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    Public Function GetProjectReportCarbonInProductsChemicals(ByVal ModelID As Guid) As DataSet
        ' Returns every result set the procedure emits, by position and unnamed.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProjectReport_CarbonInProductsChemicals")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand)
    End Function

    Public Function GetNonFiberInputsToManufacturing(ByVal ModelID As Guid) As DataTable
        ' Returns the first result set only.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("NonFiberInputsToManufacturing")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

#End Region

#Region "Totals"

    Public Function GetFuelsTotal(ByVal ModelID As Guid) As DataTable
        ' Returns the fuel total as the first table of the result.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionFuelTotal_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    Public Function GetUserEnteredFuelsTotal(ByVal ModelID As Guid) As DataTable
        ' The user-entered fuel total for the model, from the first result set.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EmissionUserEnteredTotal_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    Public Function GetOtherTotal(ByVal ModelID As Guid) As DataTable
        ' The model's other totals, from the first result set.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("OtherTotals_s")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

#End Region

#Region "Transportation"

    Public Function GetTransportationType() As DataTable
        ' Sends no parameters. The transport types form a model-independent lookup list.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("TransportationLookup_S")
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    Public Sub SaveTransportationData(ByVal ModelID As Guid, ByVal Description As String, ByVal FreightTypeID As Guid, ByVal TrasportationTypeID As Guid, _
                                      ByVal Amount As Decimal, ByVal OneWayDistance As Decimal, ByVal EmissionTypeID As Guid, ByVal EmissionFactor As Decimal)
        ' Every value is sent, zero and Guid.Empty included. There are no sentinels and no row ID.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Transportation_I")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Description", DbType.String, Description)
        _LookupDatabase.AddInParameter(_sqlCommand, "@FreightTypeID", DbType.Guid, FreightTypeID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@TrasportationTypeID", DbType.Guid, TrasportationTypeID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Amount", DbType.Decimal, Amount)
        _LookupDatabase.AddInParameter(_sqlCommand, "@OneWayDistance", DbType.Decimal, OneWayDistance)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionTypeID", DbType.Guid, EmissionTypeID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFactor", DbType.Decimal, EmissionFactor)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    Public Sub UpdateTransportationData(ByVal TransportationID As Guid, ByVal Description As String, ByVal FreightTypeID As Guid, ByVal TrasportationTypeID As Guid, _
                                        ByVal Amount As Decimal, ByVal OneWayDistance As Decimal, ByVal EmissionTypeID As Guid, ByVal EmissionFactor As Decimal)
        ' Keyed by @TransportationID. As with the insert, every value is always sent.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Transportation_U")
        _LookupDatabase.AddInParameter(_sqlCommand, "@TransportationID", DbType.Guid, TransportationID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Description", DbType.String, Description)
        _LookupDatabase.AddInParameter(_sqlCommand, "@FreightTypeID", DbType.Guid, FreightTypeID)
        ' This name differs from the insert's @TrasportationTypeID and must match the update
        ' procedure's declaration.
        _LookupDatabase.AddInParameter(_sqlCommand, "@TransportationTypeID", DbType.Guid, TrasportationTypeID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Amount", DbType.Decimal, Amount)
        _LookupDatabase.AddInParameter(_sqlCommand, "@OneWayDistance", DbType.Decimal, OneWayDistance)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionTypeID", DbType.Guid, EmissionTypeID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFactor", DbType.Decimal, EmissionFactor)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    Public Function GetTransportationData(ByVal ModelID As Guid) As DataTable
        ' Lists the model's transport rows, from the first result set.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Transportation_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    Public Sub DeleteTransportationData(ByVal TransportationID As Guid)
        ' Deletes one transport row by its ID.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Transportation_D")
        _LookupDatabase.AddInParameter(_sqlCommand, "@TransportationID", DbType.Guid, TransportationID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    Public Function GetTransportationTotal(ByVal ModelID As Guid) As DataTable
        ' Returns the model's transport total as the first table of the result.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("TransportationTotal_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

#End Region

#Region "Electricity Emission"

    Public Function GetElectricityEmissionFactors() As DataTable
        ' Sends no parameters. The factors form a model-independent list, returned as the first
        ' table.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ElectricityEmissionFactors_S")
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Returns every result set the procedure emits, by position.
    ''' </summary>
    Public Function GetElectricityEmission(ByVal ModelID As Guid) As DataSet
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ElectricityEmissions_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand)
    End Function

    ''' <summary>
    ''' Description is ByRef but is only read. It is sent as an input parameter and never assigned,
    ''' so the caller's variable is unchanged.
    ''' </summary>
    Public Sub InsertElectricityEmission(ByVal ModelID As Guid, ByVal PowerTypeID As Guid, ByVal CountryID As Guid, ByVal EmissionFactor As Decimal, _
                                         ByVal Quantity As Decimal, ByVal Explanation As String, ByVal OwnershipID As Guid, ByRef Description As String)
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ElectricityEmissions_I")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@PowerTypeID", DbType.Guid, PowerTypeID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@CountryID", DbType.Guid, CountryID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFactor", DbType.Decimal, EmissionFactor)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Quantity", DbType.Decimal, Quantity)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Explanation", DbType.String, Explanation)
        ' OwnershipID and Description have no sentinel, so Guid.Empty and empty text go through as
        ' values.
        _LookupDatabase.AddInParameter(_sqlCommand, "@OwnershipID", DbType.Guid, OwnershipID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Description", DbType.String, Description)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    ''' <summary>
    ''' As with the insert, Description is only read and the caller's variable is unchanged.
    ''' </summary>
    Public Sub UpdateElectricityEmission(ByVal ElectricityEmissionID As Guid, ByVal PowerTypeID As Guid, ByVal CountryID As Guid, ByVal EmissionFactor As Decimal, _
                                         ByVal Quantity As Decimal, ByVal Explanation As String, ByVal OwnershipID As Guid, ByRef Description As String)
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ElectricityEmissions_U")
        ' Keyed by @ElectricityEmissionID instead of the model. The other seven values match the
        ' insert and are all sent.
        _LookupDatabase.AddInParameter(_sqlCommand, "@ElectricityEmissionID", DbType.Guid, ElectricityEmissionID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@PowerTypeID", DbType.Guid, PowerTypeID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@CountryID", DbType.Guid, CountryID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFactor", DbType.Decimal, EmissionFactor)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Quantity", DbType.Decimal, Quantity)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Explanation", DbType.String, Explanation)
        _LookupDatabase.AddInParameter(_sqlCommand, "@OwnershipID", DbType.Guid, OwnershipID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Description", DbType.String, Description)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    Public Sub DeleteElectricityEmission(ByVal ElectricityEmissionID As Guid)
        ' Deletes one electricity row by its ID.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ElectricityEmissions_D")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ElectricityEmissionID", DbType.Guid, ElectricityEmissionID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    Public Sub AvoidedCombustion_Save(ByVal ProductDetailID As Guid, ByVal LandfillTypeID As Guid, ByVal ACCarbon As Decimal _
                                        , ByVal ACUncollected As Decimal, ByVal ACGenerated As Decimal)
        ' Keyed by @ProductDetailID. All five values are always sent, with no sentinels.
        Dim _SqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("AvoidedCombustion_Save")
        _LookupDatabase.AddInParameter(_SqlCommand, "@ProductDetailID", DbType.Guid, ProductDetailID)
        _LookupDatabase.AddInParameter(_SqlCommand, "@LandfillTypeID", DbType.Guid, LandfillTypeID)
        _LookupDatabase.AddInParameter(_SqlCommand, "@ACCarbon", DbType.Decimal, ACCarbon)
        _LookupDatabase.AddInParameter(_SqlCommand, "@ACUncollected", DbType.Decimal, ACUncollected)
        _LookupDatabase.AddInParameter(_SqlCommand, "@ACGenerated", DbType.Decimal, ACGenerated)
        CarbonDatabase.ExecuteNonQuery(_SqlCommand)
    End Sub

    Public Sub AvoidedRecycled_Save(ByVal AvoidedRecycledID As Guid, ByVal AmountUsed As Decimal, ByVal LandfillPotential As Decimal _
                                    , ByVal StoredCarbon As Decimal, ByVal BiomassCarbon As Decimal, ByVal LandfillTypeID As Guid _
                                    , ByVal MethaneOxidized As Decimal, ByVal MethaneBurned As Decimal)

        ' The row ID is always sent. Each amount is left off at Decimal.MinValue and
        ' LandfillTypeID at Guid.Empty. For example, passing 2.5 for AmountUsed, Decimal.MinValue
        ' for every other amount and Guid.Empty for LandfillTypeID sends only @AvoidedRecycledID
        ' and @AmountUsed.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("AvoidedRecycled_Save")
        _LookupDatabase.AddInParameter(_sqlCommand, "@AvoidedRecycledID", DbType.Guid, AvoidedRecycledID)
        If AmountUsed <> Decimal.MinValue Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@AmountUsed", DbType.Decimal, AmountUsed)
        End If
        If LandfillPotential <> Decimal.MinValue Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LandfillPotential", DbType.Decimal, LandfillPotential)
        End If
        If StoredCarbon <> Decimal.MinValue Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@StoredCarbon", DbType.Decimal, StoredCarbon)
        End If
        If BiomassCarbon <> Decimal.MinValue Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@BiomassCarbon", DbType.Decimal, BiomassCarbon)
        End If
        ' The comparison uses <> rather than Equals, with the same effect as the sentinel tests
        ' elsewhere.
        If LandfillTypeID <> Guid.Empty Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@LandfillTypeID", DbType.Guid, LandfillTypeID)
        End If
        If MethaneOxidized <> Decimal.MinValue Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@MethaneOxidized", DbType.Decimal, MethaneOxidized)
        End If
        If MethaneBurned <> Decimal.MinValue Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@MethaneBurned", DbType.Decimal, MethaneBurned)
        End If
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)

    End Sub

    Public Sub AvoidedAdditional_Delete(ByVal AvoidedAdditionalID As Guid)
        ' Deletes one other-avoided-emissions row by its ID.
        Dim _SqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("AvoidedAdditional_D")
        _LookupDatabase.AddInParameter(_SqlCommand, "@AvoidedAdditionalID", DbType.Guid, AvoidedAdditionalID)
        CarbonDatabase.ExecuteNonQuery(_SqlCommand)
    End Sub

    ''' <summary>
    ''' Insert/update other avoided emissions 
    ''' </summary>
    ''' <param name="ModelID"></param>
    ''' <param name="Description"></param>
    ''' <param name="EmissionTypeID"></param>
    ''' <param name="AvoidedEmissions"></param>
    ''' <param name="Explaination"></param>
    ''' <remarks></remarks>
    Public Sub AvoidedAdditional_Save(ByVal AvoidedAdditionalID As Guid, ByVal ModelID As Guid, ByVal Description As String, ByVal EmissionTypeID As Guid, ByVal AvoidedEmissions As Decimal, ByVal Explaination As String)
        ' VB identifiers are not case-sensitive, so _sqlcommand and _sqlCommand below are the same
        ' variable. The same applies in AvoidedAdditional_Get, GetProductUse and
        ' Uncertainty_AddDefaults.
        Dim _sqlcommand As DbCommand = _LookupDatabase.GetStoredProcCommand("AvoidedAdditional_Save")

        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        ' Guid.Empty sends no @AvoidedAdditionalID. The other five values are always sent.
        If (AvoidedAdditionalID.Equals(Guid.Empty) = False) Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@AvoidedAdditionalID", DbType.Guid, AvoidedAdditionalID)
        End If
        _LookupDatabase.AddInParameter(_sqlCommand, "@Description", DbType.String, Description)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionTypeID", DbType.Guid, EmissionTypeID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@AvoidedEmissions", DbType.Decimal, AvoidedEmissions)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Explaination", DbType.String, Explaination)

        CarbonDatabase.ExecuteNonQuery(_sqlCommand)

    End Sub

    Public Function AvoidedAdditional_Get(ByVal ModelID As Guid) As DataTable
        ' Lists the model's other avoided emissions, from the first result set.
        Dim _sqlcommand As DbCommand = _LookupDatabase.GetStoredProcCommand("AvoidedAdditional_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlcommand).Tables(0)
    End Function

    Public Sub AvoidedExport_Delete(ByVal EnergyExportID As Guid)
        ' Deletes one exported energy row through the EnergyExport_D procedure.
        Dim _SqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EnergyExport_D")
        _LookupDatabase.AddInParameter(_SqlCommand, "@EnergyExportID", DbType.Guid, EnergyExportID)
        CarbonDatabase.ExecuteNonQuery(_SqlCommand)
    End Sub

    ''' <summary>
    ''' Save further avoided emissions type - Exported Energy
    ''' </summary>
    ''' <param name="ModelID"></param>
    ''' <param name="EnergyType"></param>
    ''' <param name="Amount"></param>
    ''' <param name="EmissionFactor"></param>
    ''' <param name="CountryID"></param>
    ''' <remarks></remarks>
    Public Sub AvoidedExport_Save(ByVal EnergyExportID As Guid, ByVal ModelID As Guid, ByVal EnergyType As Guid, ByVal Amount As Decimal, _
                                  ByVal EmissionFactor As Decimal, ByVal CountryID As Guid, ByVal DefaultEmissionFactor As Decimal)
        ' Guid.Empty sends no @EnergyExportID. DefaultEmissionFactor is sent under the name
        ' @DefaultEmission.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EnergyExport_Save")
        If (EnergyExportID.Equals(Guid.Empty) = False) Then
            _LookupDatabase.AddInParameter(_sqlCommand, "@EnergyExportID", DbType.Guid, EnergyExportID)
        End If
        _LookupDatabase.AddInParameter(_sqlCommand, "@EnergyType", DbType.Guid, EnergyType)
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@Amount", DbType.Decimal, Amount)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EmissionFactor", DbType.Decimal, EmissionFactor)
        _LookupDatabase.AddInParameter(_sqlCommand, "@DefaultEmission", DbType.Decimal, DefaultEmissionFactor)
        _LookupDatabase.AddInParameter(_sqlCommand, "@CountryID", DbType.Guid, CountryID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)


    End Sub

    ''' <summary>
    ''' Get further avoided emissions type - Exported Energy
    ''' </summary>
    ''' <param name="ModelID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AvoidedExport_List(ByVal ModelID As Guid) As DataTable
        ' Lists the model's exported energy rows from EnergyExport_S, from the first result set.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EnergyExport_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function


    ''' <summary>
    ''' Returns every result set, by position.
    ''' </summary>
    Public Function AvoidedRecycled(ByVal ModelID As Guid) As DataSet
        Dim _SqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("AvoidedRecycled_S")
        _LookupDatabase.AddInParameter(_SqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_SqlCommand)
    End Function

    ''' <summary>
    ''' Returns every result set, by position.
    ''' </summary>
    Public Function AvoidedCombusion(ByVal ModelID As Guid) As DataSet
        Dim _SqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("AvoidedCombustion_S")
        _LookupDatabase.AddInParameter(_SqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_SqlCommand)
    End Function

    ''' <summary>
    ''' Get Fuels list without Waste
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AvoidedFuelList() As DataTable
        ' Sends no parameters and returns the first result set.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("AdvoidedFuelList_S")
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    ''' <summary>
    ''' Add/Update Product In Manufacturing product wizard
    ''' </summary>
    ''' <param name="ModelID"></param>
    ''' <param name="ProductGroupID"></param>
    ''' <param name="EnergyContent"></param>
    ''' <param name="FuelLookupID"></param>
    ''' <remarks></remarks>
    Public Sub InsertAvoidedCombustion(ByVal ModelID As Guid, ByVal ProductGroupID As Guid, ByVal EnergyContent As Decimal, ByVal FuelLookupID As Guid)
        ' Keyed by model and product group, with all four values always sent.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("AvoidedCombustion_I")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@ProductGroupID", DbType.Guid, ProductGroupID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EnergyContent", DbType.Decimal, EnergyContent)
        _LookupDatabase.AddInParameter(_sqlCommand, "@FuelLookupID", DbType.Guid, FuelLookupID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    Public Sub UpdateAvoidedCombustion(ByVal ProductID As Guid, ByVal EnergyContent As Decimal, ByVal FuelReplacedID As Guid)
        ' Keyed by product, unlike the insert, which is keyed by model and product group. All
        ' three values are always sent.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("CarbonInProductAvioded_U")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ProductID", DbType.Guid, ProductID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@EnergyContent", DbType.Decimal, EnergyContent)
        _LookupDatabase.AddInParameter(_sqlCommand, "@FuelReplacedID", DbType.Guid, FuelReplacedID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    ''' <summary>
    ''' Returns every result set, by position.
    ''' </summary>
    Public Function EndOfLifeEmissionSummary(ByVal ModelID As Guid) As DataSet
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("EndOfLife_EmissionSummary_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand)
    End Function

    Public Function GetProductUse(ByVal ModelID As Guid) As DataSet
        ' Returns every result set the procedure emits, by position.
        Dim _sqlcommand As DbCommand = _LookupDatabase.GetStoredProcCommand("ProductUse_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand)
    End Function

    Public Function GetUncertaintyData(ByVal ModelID As Guid) As DataTable
        ' Returns the model's uncertainty rows as the first table.
        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Uncertainty_S")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        Return CarbonDatabase.ExecuteDataSet(_sqlCommand).Tables(0)
    End Function

    Public Sub Uncertainty_AddDefaults(ByVal ModelID As Guid)
        ' Sends only @ModelID.
        Dim _sqlcommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Uncertainty_I")
        _LookupDatabase.AddInParameter(_sqlCommand, "@ModelID", DbType.Guid, ModelID)
        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

    ''' <summary>
    ''' UserMin and UserMax are Double and bound as DbType.Double, unlike the Decimal values
    ''' elsewhere. Binary floating point cannot hold some decimals exactly, e.g. 0.1.
    ''' </summary>
    Public Sub Uncertainty_Update(ByVal UncertaintyID As Guid, ByVal UserMin As Double, ByVal UserMax As Double)

        Dim _sqlCommand As DbCommand = _LookupDatabase.GetStoredProcCommand("Uncertainty_U")
        ' Keyed by @UncertaintyID, with both bounds always sent and no sentinel.
        _LookupDatabase.AddInParameter(_sqlCommand, "@UncertaintyID", DbType.Guid, UncertaintyID)
        _LookupDatabase.AddInParameter(_sqlCommand, "@UserMin", DbType.Double, UserMin)
        _LookupDatabase.AddInParameter(_sqlCommand, "@UserMax", DbType.Double, UserMax)

        CarbonDatabase.ExecuteNonQuery(_sqlCommand)
    End Sub

#End Region

#End Region

End Class
