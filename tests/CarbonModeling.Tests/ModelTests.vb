''' <summary>
''' The model's own procedures, through the data layer as the program calls them.
''' </summary>
Public Class ModelTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	<Fact>
	Public Sub NewModelIsFoundAndGoneAfterDelete()
		Dim id As Guid = _DataFacade.NewModel("Model test")
		Dim found As DataTable = _DataFacade.GetProjects(id)
		Assert.Equal(1, found.Rows.Count)
		Assert.Equal("Model test", found.Rows(0)("ModelName"))
		' Passing Guid.Empty to GetProjects lists every model, and the new one must be among them.
		Assert.Contains(_DataFacade.GetProjects(Guid.Empty).Rows.Cast(Of DataRow)(), Function(r) r("ModelID").Equals(id))

		_DataFacade.DeleteModel(id)
		Assert.Equal(0, _DataFacade.GetProjects(id).Rows.Count)
	End Sub

	<Fact>
	Public Sub ModelUpdateLeavesOffSentinelValues()
		Dim id As Guid = _DataFacade.NewModel("Sentinel test")
		Try
			Dim boundary As Guid = _DataFacade.GetLookups(False, "BOUNDARYTYPE", "CRADLETOGRAVE").Rows(0)("LookupID")
			' The values sent are, in order: a wood percentage of 40, Guid.Empty for the
			' calculation type (the leave-unchanged value), the boundary, the CH4 and N2O GWPs,
			' then the creator, the notes and the name.
			_DataFacade.Model_Update(id, 40, Guid.Empty, boundary, 21, 310, "Tester", "Described", "Renamed")
			' Every sentinel: nothing that was stored changes.
			_DataFacade.Model_Update(id, Short.MinValue, Guid.Empty, Guid.Empty, Decimal.MinValue, Decimal.MinValue, "", "", "")
			Dim row As DataRow = _DataFacade.GetProjects(id).Rows(0)
			Assert.Equal(40S, row("WoodPercentage"))
			Assert.Equal(boundary, row("BoundaryType"))
			Assert.Equal(21D, CDec(row("GwpMethane")))
			Assert.Equal(310D, CDec(row("GwpNitrous")))
			Assert.Equal("Tester", row("CreatedBy"))
			Assert.Equal("Described", row("DescriptionNotes"))
			Assert.Equal("Renamed", row("ModelName"))
			' The calculation type was only ever sent as Guid.Empty, so it is still DBNull.
			Assert.True(IsDBNull(row("CalculationType")))
			' A value sent is stored, 0 included.
			_DataFacade.Model_Update(id, 0, Guid.Empty, Guid.Empty, 29.8D, 273)
			row = _DataFacade.GetProjects(id).Rows(0)
			Assert.Equal(0S, row("WoodPercentage"))
			Assert.Equal(29.8D, CDec(row("GwpMethane")))
			Assert.Equal("Renamed", row("ModelName"))
		Finally
			_DataFacade.DeleteModel(id)
		End Try
	End Sub

End Class
