Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Windows.Forms
Imports CarbonModeling

''' <summary>
''' The Summary and Uncertainty screens of a model with known element figures, through the screens' own code as
''' the program runs it (the menu handlers included, their message boxes answered).
''' </summary>
<Collection("Summary screens")>
Public Class SummaryTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	''' <summary>
	''' A model as the program makes one (uncertainty rows included), with typed-in manufacturing sources (direct
	''' 1000, indirect 300), 100 tonnes from purchased electricity, 100 direct tonnes of transportation and 40
	''' tonnes of other avoided emissions.
	''' </summary>
	Friend Shared Function NewModelWithFigures(ByVal facade As DataFacade.DataFacade, ByVal name As String, ByVal boundaryCode As String) As Guid
		Dim model As Guid = facade.NewModel(name)
		facade.Uncertainty_AddDefaults(model)
		facade.Model_Update(model, Short.MinValue, Guid.Empty, LookupID(facade, "BOUNDARYTYPE", boundaryCode), 25, 298, "Tester")
		facade.Emission_Save(model, "Boiler", LookupID(facade, "EMISSIONTYPE", "DIRECT"), Guid.NewGuid, 1000, 20)
		facade.Emission_Save(model, "Dryer", LookupID(facade, "EMISSIONTYPE", "INDIRECT"), Guid.NewGuid, 300, 0)
		facade.InsertElectricityEmission(model, LookupID(facade, "POWERTYPE", "ELECTRICITY"),
			CType(facade.GetElectricityEmissionFactors().Rows(0)("CountryID"), Guid), 500, 200, "Grid", Guid.Empty, "Grid power")
		facade.SaveTransportationData(model, "Logs", LookupID(facade, "FREIGHTTYPE", "WOOD"),
			CType(facade.GetTransportationType().Rows(0)("TransportationLookupID"), Guid), 1000, 500, LookupID(facade, "EMISSIONTYPE", "DIRECT"), 0.2D)
		facade.AvoidedAdditional_Save(Guid.Empty, model, "Heat sold", LookupID(facade, "EMISSIONTYPE", "INDIRECT"), 40, "Metered")
		Utility.ModelID = model
		Utility.ModelName = name
		Return model
	End Function

	Friend Shared Function LookupID(ByVal facade As DataFacade.DataFacade, ByVal typeCode As String, ByVal code As String) As Guid
		Return CType(facade.GetLookups(False, typeCode, code).Rows(0)("LookupID"), Guid)
	End Function

	Private Shared Function Figure(ByVal summary As Object, ByVal label As String) As String
		Return Screen.Part(Of Label)(summary, label).Text
	End Function

	''' <summary>
	''' Each element's total, the emission totals and the scopes of a cradle-to-grave summary follow the element
	''' figures: other raw materials/fuels as its own screen totals it, scope 2 the owned electricity, scope 3 the rest.
	''' </summary>
	<Fact>
	Public Sub SummaryShowsEachElementTotalAndTheScopes()
		Dim model As Guid = NewModelWithFigures(_DataFacade, "Summary figures", "CRADLETOGRAVE")
		Try
			Dim summary As New SummaryGrave
			summary.RefreshCalcs()
			Dim other As Decimal = Decimal.Round(CDec(_DataFacade.GetOtherTotal(model).Select("Description = 'Total'")(0)("UpTotal")), 0)
			Assert.True(other > 0)
			Dim labels As SummaryInterface = summary
			Assert.Equal("1300", labels.ManTotalLabel.Text)
			Assert.Equal("1000", Figure(summary, "ManDirectLabel"))
			Assert.Equal(other.ToString, labels.OtherTotalLabel.Text)
			Assert.Equal("100", labels.ElectricityTotalLabel.Text)
			Assert.Equal("100", labels.TransTotalLabel.Text)
			Assert.Equal("0", labels.ProdUseTotalLabel.Text)
			Assert.Equal((1500 + other).ToString, Figure(summary, "EmissionTotalLabel"))
			Assert.Equal("1100", Figure(summary, "EmissionDirectLabel"))
			Assert.Equal((400 + other).ToString, Figure(summary, "EmissionIndirectLabel"))
			Assert.Equal("1100", Figure(summary, "ScopeOneLabel"))
			Assert.Equal("100", Figure(summary, "ScopeTwoLabel"))
			Assert.Equal((300 + other).ToString, Figure(summary, "ScopeThreeLabel"))
			Assert.Equal("20", Figure(summary, "BiomassTotalLabel"))
			Assert.Equal("40", labels.AvoidedTotalLabel.Text)
			Assert.Equal("40", Figure(summary, "AvoidedIndirectLabel"))

			' Pellets burned on site in use: 500 t x (0.48 kg CH4 x 25 + 0.064 kg N2O x 298) / 1000 = 16 direct tonnes.
			Dim pelletsGrade As Guid = CType(_DataFacade.GetProductDetail(Guid.Empty).Select("Description = 'Biomass Energy Product'")(0)("ProductGradeID"), Guid)
			_DataFacade.ProductDetailUpdate(model, Guid.Empty, "Pellets", pelletsGrade, 500, 0.5D, 1, 0, 0,
				0, Guid.Empty, 0, 0, 0, 0, 0, 0, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty)
			Dim pellets As Guid = CType(_DataFacade.GetCarbonInProductDataDetail(model).Select("Description = 'Pellets'")(0)("CarbonInProductDetailID"), Guid)
			_DataFacade.ProductEOLEmissionTypeUpdate(pellets, Guid.Empty, Guid.Empty, LookupID(_DataFacade, "EMISSIONTYPE", "DIRECT"), LookupID(_DataFacade, "YESNO", "NO"))
			other = Decimal.Round(CDec(_DataFacade.GetOtherTotal(model).Select("Description = 'Total'")(0)("UpTotal")), 0)
			summary = New SummaryGrave
			summary.RefreshCalcs()
			Assert.Equal("16", Figure(summary, "ProdUseDirectLabel"))
			Assert.Equal("1116", Figure(summary, "EmissionDirectLabel"))
			Assert.Equal((400 + other).ToString, Figure(summary, "EmissionIndirectLabel"))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' A Notes Missing marker shows until that element's note is saved through the notes screen; the report's
	''' check passes only once every note, the wood percentage and the description are in.
	''' </summary>
	<Fact>
	Public Sub MissingMarkersGoOnceNotesAndWoodPercentageAreSaved()
		Dim model As Guid = NewModelWithFigures(_DataFacade, "Summary notes", "CRADLETOGATE")
		Try
			Dim summary As New SummaryGate
			summary.RefreshCalcs()
			Assert.True(Screen.Part(Of Label)(summary, "NotesLabel1").Visible)
			Assert.True(Screen.Part(Of Label)(summary, "WoodMissingLabel").Visible)

			Dim notes As New Notes(Utility.Elements.LandBasedCarbon)
			Assert.Equal("Land Based Carbon Notes", notes.Text)
			Screen.Part(Of RichTextBox)(notes, "NoteTextBox").Text = "Areas from the forest inventory."
			Screen.Run(notes, "SaveButton_Click", notes, EventArgs.Empty)
			summary.RefreshCalcs()
			Assert.False(Screen.Part(Of Label)(summary, "NotesLabel1").Visible)
			Assert.True(Screen.Part(Of Label)(summary, "NotesLabel2").Visible)
			Assert.False(CBool(Screen.Run(summary, "AllNotesEntered")))

			For Each element As Utility.Elements In {Utility.Elements.InProducts, Utility.Elements.Manufacturing, Utility.Elements.Fiber,
					Utility.Elements.Other, Utility.Elements.Electricity, Utility.Elements.Transportation, Utility.Elements.ProductUse,
					Utility.Elements.EndOfLife, Utility.Elements.Avoided, Utility.Elements.Uncertainty}
				_DataFacade.Notes_Save(model, element.ToString, "Note on " & element.ToString)
			Next
			summary.RefreshCalcs()
			Assert.False(Screen.Part(Of Label)(summary, "NotesLabel11").Visible)
			' Every note is in, but the wood percentage is not.
			Assert.False(CBool(Screen.Run(summary, "AllNotesEntered")))

			_DataFacade.Model_Update(model, 75, Guid.Empty, Guid.Empty, Decimal.MinValue, Decimal.MinValue, "", "Described")
			summary.RefreshCalcs()
			Assert.Equal("75", Figure(summary, "WoodPercentLabel"))
			Assert.False(Screen.Part(Of Label)(summary, "WoodMissingLabel").Visible)
			Assert.False(Screen.Part(Of Label)(summary, "ModelDescriptionLabel").Visible)
			Assert.True(CBool(Screen.Run(summary, "AllNotesEntered")))
			' The summary's own note (asked for by Export Summary) is not one of the elements' notes.
			_DataFacade.Notes_Save(model, Utility.Elements.Summary.ToString, "")
			Assert.True(CBool(Screen.Run(summary, "AllNotesEntered")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try

		' Ten elements' notes and the summary's own note still leave one element without a note.
		model = NewModelWithFigures(_DataFacade, "Summary notes, one missing", "CRADLETOGATE")
		Try
			_DataFacade.Model_Update(model, 75, Guid.Empty, Guid.Empty, Decimal.MinValue, Decimal.MinValue, "", "Described")
			For Each element As Utility.Elements In {Utility.Elements.LandBasedCarbon, Utility.Elements.InProducts, Utility.Elements.Manufacturing,
					Utility.Elements.Fiber, Utility.Elements.Other, Utility.Elements.Electricity, Utility.Elements.Transportation,
					Utility.Elements.ProductUse, Utility.Elements.EndOfLife, Utility.Elements.Avoided, Utility.Elements.Summary}
				_DataFacade.Notes_Save(model, element.ToString, "Note on " & element.ToString)
			Next
			Dim summary As New SummaryGate
			summary.RefreshCalcs()
			Assert.False(CBool(Screen.Run(summary, "AllNotesEntered")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Each uncertainty row's mid-range is its element's summary total and its range the mid-range times the
	''' selected multipliers; a multiplier changed in the grid recomputes the row and is saved.
	''' </summary>
	<Fact>
	Public Sub UncertaintyRangeIsMidRangeTimesSelectedMultipliers()
		Dim model As Guid = NewModelWithFigures(_DataFacade, "Uncertainty", "CRADLETOGRAVE")
		Try
			Dim summary As New SummaryGrave
			Dim screenOf As New Uncertainty(summary)
			Dim rows As DataTable = screenOf.UncertaintyData
			Assert.Equal(10, rows.Rows.Count)
			Dim manufacturing As DataRow = rows.Rows(2)
			Assert.Equal("Emissions associated with manufacturing", manufacturing("Element"))
			Assert.Equal(1300D, CDec(manufacturing("MidRangeEstimate")))
			Assert.Equal(1040D, CDec(manufacturing("EstRangeMin")))
			Assert.Equal(1560D, CDec(manufacturing("EstRangeMax")))
			Assert.Equal(100D, CDec(rows.Rows(5)("MidRangeEstimate")))
			Assert.Equal(0D, CDec(rows.Rows(0)("MidRangeEstimate")))
			Assert.Equal(40D, CDec(rows.Rows(9)("MidRangeEstimate")))

			manufacturing("UserMin") = 0.5D
			manufacturing("UserMax") = 2D
			Screen.Run(screenOf, "UncertaintyGrid_CellEndEdit", Screen.Part(Of Object)(screenOf, "UncertaintyGrid"),
				New Telerik.WinControls.UI.GridViewCellEventArgs(Nothing, Nothing, 2, 3))
			Assert.Equal(650D, CDec(manufacturing("EstRangeMin")))
			Assert.Equal(2600D, CDec(manufacturing("EstRangeMax")))
			Dim saved As DataRow = _DataFacade.GetUncertaintyData(model).Rows(2)
			Assert.Equal(0.5D, CDec(saved("UserMin")))
			Assert.Equal(2D, CDec(saved("UserMax")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Upload asks first: No sends nothing; Yes sends the model file to UploadURL under the model's name and, on
	''' the server's empty answer, says the data was sent. A server that asks for an account gets the settings' one.
	''' </summary>
	<Fact>
	Public Sub UploadAsksThenSendsTheModelFile()
		Dim model As Guid = NewModelWithFigures(_DataFacade, "Upload test", "CRADLETOGATE")
		Dim listener As New HttpListener
		listener.Prefixes.Add(System.Configuration.ConfigurationManager.AppSettings("UploadURL"))
		listener.AuthenticationSchemes = AuthenticationSchemes.Basic
		Try
			listener.Start()
			Dim summary As New SummaryGate
			Dim received As New List(Of String)
			Dim serve = Sub()
				Dim context As HttpListenerContext = listener.GetContext()
				Dim account As HttpListenerBasicIdentity = CType(context.User.Identity, HttpListenerBasicIdentity)
				received.Add(account.Name & ":" & account.Password)
				Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
					received.Add(context.Request.HttpMethod & " " & context.Request.Url.AbsolutePath & " " & reader.ReadToEnd())
				End Using
				context.Response.ContentLength64 = 0
				context.Response.Close()
			End Sub
			Dim server As IAsyncResult = serve.BeginInvoke(Nothing, Nothing)

			Dim messages As List(Of String) = Screen.Answering(DialogResult.No,
				Sub() Screen.Run(summary, "UploadDataToFICATWebsiteToolStripMenuItem_Click", summary, EventArgs.Empty))
			Assert.Equal({"Upload Data?: Do you wish to upload your data to our secure server?"}, messages)
			Assert.Empty(received)

			messages = Screen.Answering(DialogResult.Yes,
				Sub() Screen.Run(summary, "UploadDataToFICATWebsiteToolStripMenuItem_Click", summary, EventArgs.Empty))
			Assert.True(server.AsyncWaitHandle.WaitOne(10000))
			serve.EndInvoke(server)
			Assert.Equal(2, messages.Count)
			Assert.Equal("Data Sent: Your data has been sent to our secure server.", messages(1))
			Assert.Equal(2, received.Count)
			Assert.Equal("test-user:test-password", received(0))
			Assert.StartsWith("POST /Upload_test.fps ", received(1))
			Assert.Contains("Upload test", received(1))
			Assert.Contains(model.ToString, received(1))
		Finally
			listener.Close()
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

End Class
