' Loads lookup lists and a grid of land-use entries from the carbon database, and lets the user
' insert new entries. On load, one stored-procedure call returns several lookup tables. Each table
' gets an extra row and is bound to the list that matches its type code, then a second call fills
' the grid. Adding an entry reads each list's selected value and the typed number, runs the insert
' procedure, and then re-queries the grid. The refresh button also re-queries the grid.
Imports DataFacade
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common

Public Class DataLoader
	Private _DataFacade As New DataFacade.DataFacade
	''' <summary>
	''' Taken from the facade when the form is built; every query and insert in this class goes
	''' through this one database object.
	''' </summary>
	Private _LookupDatabase As Database = _DataFacade.CarbonDatabase
	''' <summary>
	''' Stays Nothing until GetLookups runs, so LoadLists must be called after it.
	''' </summary>
	Private _LookupData As DataSet
	Private _ForestData As DataSet


	''' <summary>
	''' Order matters here because LoadLists reads the set that GetLookups fills. The grid load uses
	''' its own query and does not depend on the lists.
	''' </summary>
	Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		GetLookups()

		LoadLists()

		GetForestLookup()
	End Sub

	Private Sub GetLookups()
		Dim LookupCmd As DbCommand = _LookupDatabase.GetStoredProcCommand("GetLookupList_S")
		' Passing True asks the procedure for all lookup types in one call, and LoadLists then
		' handles each returned table as one type.
		_LookupDatabase.AddInParameter(LookupCmd, "@AllTypes", DbType.Boolean, True)
		_LookupData = _LookupDatabase.ExecuteDataSet(LookupCmd)
	End Sub

	Private Sub LoadLists()
		Dim CurrentTable As Integer = 0

		For CurrentTable = 0 To _LookupData.Tables.Count - 1
			' The added row holds Guid.Empty in its first column and is the table's last row.
			' Because of that, setting SelectedIndex to Items.Count - 1 below selects it, so each
			' bound list starts on this added entry.
			_LookupData.Tables(CurrentTable).Rows.Add(Guid.Empty)

			' Each table is matched to a list by the TypeCode in its first row. If the code
			' matches no case, that table stays unbound to any list.
			Select Case _LookupData.Tables(CurrentTable).Rows(0)("TypeCode")

				Case "VALUETYPE"
					Me.ValueTypeList.DataSource = _LookupData.Tables(CurrentTable)
					Me.ValueTypeList.SelectedIndex = Me.ValueTypeList.Items.Count - 1

				Case "LANDUSETYPE"
					Me.LandUseTypeList.DataSource = _LookupData.Tables(CurrentTable)
					Me.LandUseTypeList.SelectedIndex = Me.LandUseTypeList.Items.Count - 1

				Case "DOMAIN"
					Me.DomainList.DataSource = _LookupData.Tables(CurrentTable)
					Me.DomainList.SelectedIndex = Me.DomainList.Items.Count - 1

				Case "LANDTYPE"
					Me.LandTypeList.DataSource = _LookupData.Tables(CurrentTable)
					Me.LandTypeList.SelectedIndex = Me.LandTypeList.Items.Count - 1

        Case "LANDSUBTYPE"
          Me.LandSubTypeList.DataSource = _LookupData.Tables(CurrentTable)
          Me.LandSubTypeList.SelectedIndex = Me.LandSubTypeList.Items.Count - 1

        Case "CONTINENT"
          Me.ContinentList.DataSource = _LookupData.Tables(CurrentTable)
          Me.ContinentList.SelectedIndex = Me.ContinentList.Items.Count - 1

        Case "PLANTTYPE"
          Me.PlantTypeList.DataSource = _LookupData.Tables(CurrentTable)
          Me.PlantTypeList.SelectedIndex = Me.PlantTypeList.Items.Count - 1

        Case "MOISTURETYPE"
          Me.MoistureTypeList.DataSource = _LookupData.Tables(CurrentTable)
          Me.MoistureTypeList.SelectedIndex = Me.MoistureTypeList.Items.Count - 1

        Case "SOILTYPE"
          Me.SoilTypeList.DataSource = _LookupData.Tables(CurrentTable)
          Me.SoilTypeList.SelectedIndex = Me.SoilTypeList.Items.Count - 1

        Case "PLANTAGE"
          Me.PlantAgeList.DataSource = _LookupData.Tables(CurrentTable)
          Me.PlantAgeList.SelectedIndex = Me.PlantAgeList.Items.Count - 1

        Case "ABOVEGROUNDBIOMASS"
          Me.AGBMList.DataSource = _LookupData.Tables(CurrentTable)
          Me.AGBMList.SelectedIndex = Me.AGBMList.Items.Count - 1

        Case "DEGRADATIONTYPE"
          Me.DegradationList.DataSource = _LookupData.Tables(CurrentTable)
          Me.DegradationList.SelectedIndex = Me.DegradationList.Items.Count - 1
      End Select
		Next

	End Sub

	Private Sub GetForestLookup()
		Dim ForestCmd As DbCommand = _LookupDatabase.GetStoredProcCommand("GetLandUseLookupList")
		_ForestData = _LookupDatabase.ExecuteDataSet(ForestCmd)

		' Only the first returned table is shown. Each call replaces the grid's source with the
		' result of a fresh query.
		Me.ForestGrid.DataSource = _ForestData.Tables(0)
	End Sub

	Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
		Dim ForestCmd As DbCommand = _LookupDatabase.GetStoredProcCommand("LandUseLookup_I")
		' All parameters are attached to the command here, but nothing runs until ExecuteNonQuery.
		' An early Return below simply drops the command without inserting.
		_LookupDatabase.AddInParameter(ForestCmd, "@ValueTypeID", DbType.Guid, Me.ValueTypeList.SelectedValue)
		_LookupDatabase.AddInParameter(ForestCmd, "@LandUseTypeID", DbType.Guid, Me.LandUseTypeList.SelectedValue)
		_LookupDatabase.AddInParameter(ForestCmd, "@DomainID", DbType.Guid, Me.DomainList.SelectedValue)
		_LookupDatabase.AddInParameter(ForestCmd, "@LandTypeID", DbType.Guid, Me.LandTypeList.SelectedValue)
		_LookupDatabase.AddInParameter(ForestCmd, "@LandSubTypeID", DbType.Guid, Me.LandSubTypeList.SelectedValue)
		_LookupDatabase.AddInParameter(ForestCmd, "@PlantTypeID", DbType.Guid, Me.PlantTypeList.SelectedValue)
		_LookupDatabase.AddInParameter(ForestCmd, "@ContinentID", DbType.Guid, Me.ContinentList.SelectedValue)
		_LookupDatabase.AddInParameter(ForestCmd, "@SoilTypeID", DbType.Guid, Me.SoilTypeList.SelectedValue)
		_LookupDatabase.AddInParameter(ForestCmd, "@MoistureTypeID", DbType.Guid, Me.MoistureTypeList.SelectedValue)
		_LookupDatabase.AddInParameter(ForestCmd, "@PlantAgeID", DbType.Guid, Me.PlantAgeList.SelectedValue)
		_LookupDatabase.AddInParameter(ForestCmd, "@AboveGroundBiomassID", DbType.Guid, Me.AGBMList.SelectedValue)
		_LookupDatabase.AddInParameter(ForestCmd, "@DegradationID", DbType.Guid, Me.DegradationList.SelectedValue)
		' CDec parses with the current culture. Empty or non-numeric text is reported here, and the
		' insert does not run.
		Dim Value As Decimal
		Try
			Value = CDec(Me.ValueTextBox.Text)
		Catch ex As InvalidCastException
			MessageBox.Show("The value must be a number.")
			Return
		End Try
		_LookupDatabase.AddInParameter(ForestCmd, "@Value", DbType.Decimal, Value)

		_LookupDatabase.ExecuteNonQuery(ForestCmd)

		' Re-queries so the grid includes the row just inserted.
		GetForestLookup()

	End Sub

	''' <summary>
	''' Despite its name, this method handles RefreshButton, and all it does is reload the grid from
	''' the database.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
		GetForestLookup()

	End Sub
End Class
