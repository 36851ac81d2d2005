' Runs the main window of the carbon model: a menu and a tab strip whose tabs each show either an
' introduction or a data-entry screen for one element of the model. The file menu handlers and
' FormClosing share one sequence: ask to save changed data, confirm again when fiber data marks an
' older file, call DeleteAndClearModel, create or import a model, then rebuild the tabs with
' AddIntroductionsToTabs, PreloadControls and, once the boundary is known, RefreshGWPTabs.
' PreloadControls builds the element screens ahead of time and holds them in fields until
' LoadUserControl swaps one in for its tab's introduction. The boundary type chooses the gate or
' grave versions of the products, product-use, end-of-life and summary screens. ResizeApplication
' reruns on resize and activation so the first child of each tab panel fits the window.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports DataFacade

Public Class ModelOutline
    Private _DataFacade As New DataFacade.DataFacade
    ''' <summary>
    ''' Set back to False by ClearControls and read by RefreshOther, which only rebuilds the Other
    ''' tab when this is True.
    ''' </summary>
    Public _OtherTabVisited As Boolean = False
    Dim _SplashScreen As New GALVONORSplashScreen

    ''' <summary>
    ''' Element screens built by PreloadControls; each stays out of its tab until LoadUserControl or
    ''' RefreshGWPTabs adds it to a content panel.
    ''' </summary>
    Dim _Avoided As Avoided
    Dim _Benchmarking As Benchmarking
    Dim _CarbonInProducts As CarbonInProducts
    Dim _CarbonInProductsGate As CarbonInProductsGate
    Dim _Electricity As Electricity
    Dim _EmissionsManufacturing As EmissionsManufacturing
    Dim _EndOfLife As EndOfLife
    Dim _Fiber As Fiber
    Dim _WoodProduction As WoodProduction
    Dim _LandUseSummary As LandUseSummary
    Dim _Other As Other
    Dim _ProductUse As ProductUse
    Dim _Summary As SummaryInterface
    Dim _Transportation As Transportation
    Dim _Uncertainty As Uncertainty
    ''' <summary>
    ''' Set to True when the products tab already shows the CarbonInProducts screen as its selection
    ''' starts, and by LoadUserControl for InProducts.
    ''' </summary>
    Dim _CarbonInProductsActive As Boolean

    Public Sub New()
        InitializeComponent()

        Try

            'reset logging
            TickleLogFile()

            ' Publishes this form through Utility so that code outside the form can reach its
            ' public members, such as LoadUserControl and RefreshGWPTabs.
            Utility.ModelOutline = Me

            WelcomeTab.IsSelected = True

            ' Only item 0 keeps its state, because EnableAllTabs starts at index 1; the remaining
            ' tabs stay disabled until a model is created or opened.
            EnableAllTabs(False)

            'Delete all the test records
            For Each Row As DataRow In _DataFacade.GetProjects(Nothing).Rows
                _DataFacade.DeleteModel(Row.Item("ModelID"))
            Next

            'Add the welcome tab
            WelcomeTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.Welcome))

            ' GetCommandLineArgs puts the program path at index 0, so a count above 1 means a file
            ' path was passed, for example when a file is opened from the shell.
            Dim Args As String() = Environment.GetCommandLineArgs
            If Args.Count > 1 Then
                ' Introductions go in first, so if OpenFile returns without loading anything the
                ' tabs still show their introductions.
                AddIntroductionsToTabs()
                OpenFile(Args(1))
            End If

        Catch ex As Exception
            handleError(ex, "Application Start")
        End Try

    End Sub

    Private Sub AboutMenuItem_Click(sender As Object, e As EventArgs) Handles AboutMenuItem.Click
        Dim AboutF As New About

        Try
            ' ShowDialog does not dispose the form when it closes, so it is disposed explicitly
            ' afterwards.
            AboutF.ShowDialog()
            AboutF.Dispose()
        Catch ex As Exception
            handleError(ex, "AboutMenuItem_Click")
        End Try
    End Sub

    Private Sub ModelTabStrip_TabSelecting(sender As Object, args As Telerik.WinControls.UI.TabCancelEventArgs) Handles ModelTabStrip.TabSelecting
        Try
            ' The count check comes before the indexer through AndAlso, so an empty panel never
            ' reaches Controls(0).
            If args.TabItem.Name = "CarbonInProductsTab" AndAlso CarbonInProductsTab.ContentPanel.Controls.Count > 0 AndAlso Not IsNothing(CarbonInProductsTab.ContentPanel.Controls(0)) Then
                If CarbonInProductsTab.ContentPanel.Controls(0).Name = "CarbonInProducts" Then _CarbonInProductsActive = True
            End If

        Catch ex As Exception
            handleError(ex, "Tab Change")
        End Try
    End Sub

    <DebuggerStepThrough()>
    Private Sub ModelOutline_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ResizeApplication()
        Catch ex As Exception
            handleError(ex, "ModelOutline_Activated")
        End Try
    End Sub

    Private Sub ModelOutline_ClientSizeChanged(sender As Object, e As EventArgs) Handles Me.ClientSizeChanged
        Try
            ResizeApplication()
        Catch ex As Exception
            handleError(ex, "ModelOutline_ClientSizeChanged")
        End Try

    End Sub

    Private Sub ModelOutline_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Without a loaded model or with unchanged data the form closes with no prompt;
        ' DeleteAndClearModel below still runs.
        If IsModelLoaded AndAlso DataHasChanged() Then
            Dim UserResponse = PromptToSave()
            Select Case UserResponse
                ' No skips saving but still falls through to DeleteAndClearModel.
                Case MsgBoxResult.No

                Case MsgBoxResult.Yes
                    If IsDataPreviousVersion() Then
                        If OverwritePreviousVersionData() Then
                            ' The argument is True when no file name is set yet, the same value
                            ' that Save As always passes.
                            SaveModelToFile(FileName.Equals(String.Empty))
                        Else
                            ' Declining the overwrite cancels the close entirely, so the model and
                            ' its database rows remain.
                            e.Cancel = True
                            Exit Sub
                        End If
                    Else
                        SaveModelToFile(FileName.Equals(String.Empty))
                    End If

                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
        ' Reached on every close that is not cancelled, so the model is cleared whether it was
        ' saved or not.
        DeleteAndClearModel()
    End Sub

    Private Sub ModelOutline_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try
            'Add an introduction to each tab
            AddIntroductionsToTabs()

        Catch ex As Exception
            handleError(ex, "Model Outline Load")
        End Try

    End Sub

    Private Sub LandBasedCarbonTab_Click(sender As Object, e As EventArgs) Handles LandBasedCarbonTab.Click
        Try

            ' The tab click handlers that do not check the count first throw on an empty panel,
            ' and the exception goes to handleError with the label shown.
            LandBasedCarbonTab.ContentPanel.Controls(0).Refresh()

        Catch ex As Exception
            handleError(ex, "Land Based Carbon Tab Click")
        End Try
    End Sub

    Private Sub CarbonInProductsTab_Click(sender As Object, e As EventArgs) Handles CarbonInProductsTab.Click
        Try
            CarbonInProductsTab.ContentPanel.Controls(0).Refresh()

        Catch ex As Exception
            handleError(ex, "Carbon In Products Tab Click")
        End Try
    End Sub

    Private Sub EmissionsManufacturingTab_Click(sender As Object, e As EventArgs) Handles EmissionsManufacturingTab.Click
        Try
            EmissionsManufacturingTab.ContentPanel.Controls(0).Refresh()

        Catch ex As Exception
            handleError(ex, "Emissions Manufacturing Tab Click")
        End Try
    End Sub

    Private Sub WoodTab_Click(sender As Object, e As EventArgs) Handles WoodTab.Click
        Try
            WoodTab.ContentPanel.Controls(0).Refresh()

        Catch ex As Exception
            handleError(ex, "Wood Tab Click")
        End Try

    End Sub

    Private Sub OtherTab_Click(sender As Object, e As EventArgs) Handles OtherTab.Click
        Try
            OtherTab.ContentPanel.Controls(0).Refresh()

        Catch ex As Exception
            handleError(ex, "Other Tab Click")
        End Try

    End Sub

    Private Sub ElectricityTab_Click(sender As Object, e As EventArgs) Handles ElectricityTab.Click
        Try
            ElectricityTab.ContentPanel.Controls(0).Refresh()

        Catch ex As Exception
            handleError(ex, "Electricity Tab Click")
        End Try

    End Sub

    Private Sub TransportationTab_Click(sender As Object, e As EventArgs) Handles TransportationTab.Click
        Try
            TransportationTab.ContentPanel.Controls(0).Refresh()

        Catch ex As Exception
            handleError(ex, "Transportation Tab Click")
        End Try

    End Sub

    Private Sub ProductUseTab_Click(sender As Object, e As EventArgs) Handles ProductUseTab.Click
        Try
            ' Guarded because RefreshGWPTabs removes this panel's first child before adding a new
            ' one.
            If ProductUseTab.ContentPanel.Controls.Count > 0 Then ProductUseTab.ContentPanel.Controls(0).Refresh()

        Catch ex As Exception
            handleError(ex, "Product Use Tab Click")
        End Try

    End Sub

    Private Sub EndOfLifeTab_Click(sender As Object, e As EventArgs) Handles EndOfLifeTab.Click
        Try
            If EndOfLifeTab.ContentPanel.Controls.Count > 0 Then EndOfLifeTab.ContentPanel.Controls(0).Refresh()

        Catch ex As Exception
            handleError(ex, "End Of Life Tab Click")
        End Try

    End Sub

    Private Sub AvoidedTab_Click(sender As Object, e As EventArgs) Handles AvoidedTab.Click
        Try
            AvoidedTab.ContentPanel.Controls(0).Refresh()

        Catch ex As Exception
            handleError(ex, "Avoided Tab Click")
        End Try

    End Sub

    Private Sub SummaryTab_Click(sender As Object, e As EventArgs) Handles SummaryTab.Click

        Try
            SummaryTab.ContentPanel.Controls(0).Refresh()

        Catch ex As Exception
            handleError(ex, "Summary Tab Click")
        End Try
    End Sub

    Private Sub UncertaintyTab_Click(sender As Object, e As EventArgs) Handles UncertaintyTab.Click

        Try
            UncertaintyTab.ContentPanel.Controls(0).Refresh()

        Catch ex As Exception
            handleError(ex, "UncertaintyTab_Click")
        End Try


    End Sub

    Private Sub MenuNew_Click(sender As Object, e As EventArgs) Handles MenuNew.Click
        Try
            'Be sure to have them save their work and delete any data in the database that might have been created
            If IsModelLoaded Then
                If DataHasChanged() Then
                    Select Case PromptToSave()
                        Case MsgBoxResult.Cancel
                            Exit Sub
                        Case MsgBoxResult.Yes
                            If IsDataPreviousVersion() Then
                                If OverwritePreviousVersionData() Then
                                    SaveModelToFile(FileName.Equals(String.Empty))
                                Else
                                    Exit Sub
                                End If
                            Else
                                SaveModelToFile(FileName.Equals(String.Empty))
                            End If

                        Case MsgBoxResult.No
                    End Select
                End If

                LoadedFile = String.Empty
                DeleteAndClearModel()

            End If

            Cursor = Cursors.WaitCursor

            ' Runs even when no model was loaded, so leftovers from an earlier model are removed
            ' before NewModel creates the next one.
            LoadedFile = String.Empty
            DeleteAndClearModel()

            ' NewModel returns the new model's key, which the later calls read through ModelID.
            ModelID = _DataFacade.NewModel("New Model")

            LoadModelInfo()
            FileName = String.Empty

            ' Uncertainty defaults are written only when LoadModelInfo left a model loaded.
            If IsModelLoaded Then
                _DataFacade.Uncertainty_AddDefaults(ModelID)
            End If

            EnableAllTabs(True)

            ' Clearing, then adding introductions, then preloading must run in that order: the
            ' introductions replace any old screens and PreloadControls builds the screens
            ' LoadUserControl will later swap in.
            ClearControls()
            AddIntroductionsToTabs()
            PreloadControls()

            SetProjectText()
            WelcomeTab.IsSelected = True
            ResizeApplication()

            ' Get the plant info to fill the wood processeing data if it has been collected and not put into the wood table
            GetModelInformation()
            ' The name and boundary just entered are shown as the project information menu shows them.
            SetProjectText()
            ' Run a second time because the boundary read after GetModelInformation decides
            ' whether the summary is the gate or grave version, and RefreshGWPTabs adds the
            ' products screen built here.
            PreloadControls()
            RefreshGWPTabs()

        Catch ex As Exception
            handleError(ex, "Menu New Click")
        Finally
            ' Restores the cursor on every exit path, including Exit Sub and exceptions.
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Save acts only when there are changes and still asks for confirmation; No and unchanged data
    ''' both leave without saving or updating the title.
    ''' </summary>
    Private Sub MenuSave_Click(sender As Object, e As EventArgs) Handles MenuSave.Click
        Try
            If Not IsModelLoaded Then Exit Sub

            If DataHasChanged() Then
                Select Case PromptToSave()
                    Case MsgBoxResult.Cancel
                        Exit Sub
                    Case MsgBoxResult.Yes
                        If IsDataPreviousVersion() Then
                            If OverwritePreviousVersionData() Then
                                SaveModelToFile(FileName.Equals(String.Empty))
                            Else
                                Exit Sub
                            End If
                        Else
                            SaveModelToFile(FileName.Equals(String.Empty))
                        End If
                    Case MsgBoxResult.No
                        Exit Sub
                End Select
            Else
                Exit Sub
            End If

            SetProjectText()


        Catch ex As Exception
            handleError(ex, "Save Project to File")
        End Try
    End Sub

    Private Sub MenuOpen_Click(sender As Object, e As EventArgs) Handles MenuOpen.Click
        Try

            ' OpenFile is called with no path, so OpenFICATFile receives its empty default.
            OpenFile()

        Catch ex As Exception
            handleError(ex, "Open File")

        Finally
            Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' fileName is the path passed on the command line, or empty from the Open menu; OpenFICATFile
    ''' turns it into the file to import, or returns empty for nothing.
    ''' </summary>
    Private Sub OpenFile(Optional fileName As String = "")
        If IsModelLoaded AndAlso DataHasChanged() Then

            Select Case PromptToSave()
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    If IsDataPreviousVersion() Then
                        If OverwritePreviousVersionData() Then
                            ' This method's parameter hides Utility.FileName, so the loaded
                            ' model's file name is read through the module name.
                            SaveModelToFile(Utility.FileName.Equals(String.Empty))
                        Else
                            Exit Sub
                        End If
                    Else
                        SaveModelToFile(Utility.FileName.Equals(String.Empty))
                    End If
                ' No falls through, so the changes are discarded once a new file is chosen.
                Case MsgBoxResult.No
            End Select
        End If

        Dim FromFile As String = OpenFICATFile(fileName)

        ' An empty result leaves the current model and tabs untouched.
        If Not FromFile.Equals(String.Empty) Then
            LoadedFile = String.Empty
            ' The current model is cleared before the import, so if the import returns no rows the
            ' window is left without a loaded model and the tabs keep their previous contents.
            DeleteAndClearModel()

            ' Set ModelID to the newly imported file
            If _DataFacade.ImportModel(FromFile).Rows.Count.Equals(0) Then Exit Sub
            LoadModelInfo()

            ClearControls()
            AddIntroductionsToTabs()

            PreloadControls()

            ' Tabs are enabled only after a successful import; the constructor leaves them
            ' disabled until then.
            EnableAllTabs(True)
            ModelTabStrip.Visible = True

            WelcomeTab.IsSelected = True

            SetProjectText()

            ' Checked after the import so the message reflects the file just loaded, for example
            ' one with seven fiber rows.
            If IsDataPreviousVersion() Then InformUserOfPreviousData()

            ResizeApplication()

        End If
    End Sub

    Private Sub RadMenuItemExit_Click(sender As Object, e As EventArgs) Handles RadMenuItemExit.Click
        Try
            ' Application.Exit raises FormClosing, so the save prompt and DeleteAndClearModel in
            ' that handler still run.
            Application.Exit()

        Catch ex As Exception
            handleError(ex, "RadMenuItemExit_Click")
        End Try
    End Sub

    Private Sub MenuGWP_Click(sender As Object, e As EventArgs) Handles MenuGWP.Click
        Try
            If Not IsModelLoaded Then
                MsgBox("There is no project loaded", MsgBoxStyle.Information, "No Project Loaded")
                Exit Sub
            End If
            ' BoundaryType is read after GetModelInformation returns, by SetProjectText's model
            ' name, PreloadControls and RefreshGWPTabs, so those calls must come after it.
            GetModelInformation()
            SetProjectText()

            ' Screens already placed in tabs keep the earlier instances; only the panels that
            ' RefreshGWPTabs or a later LoadUserControl fills show the new ones.
            PreloadControls()

            RefreshGWPTabs()

            ResizeApplication()

        Catch ex As Exception
            handleError(ex, "MenuGWP_Click")
        End Try

    End Sub

    Private Sub UserItem_Click(sender As Object, e As EventArgs) Handles UserItem.Click
        Try
            EnableSQLUsers()
            MsgBox("User Instances enabled", MsgBoxStyle.Information, "FICAT")

        Catch ex As Exception
            handleError(ex, "UserItem_Click")
        End Try

    End Sub

    Private Sub DataLoaderItem_Click(sender As Object, e As EventArgs) Handles DataLoaderItem.Click
        Try
            DataLoader.ShowDialog()
        Catch ex As Exception
            handleError(ex, "DataLoaderItem_Click")
        End Try
    End Sub

    Private Sub ModelOutline_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            ResizeApplication()

        Catch ex As Exception
            handleError(ex, "ModelOutline_Resize")
        End Try
    End Sub

    Private Sub MenuSaveAs_Click(sender As Object, e As EventArgs) Handles MenuSaveAs.Click

        ' Save As asks no save question and skips the changed-data check; it only asks for the
        ' overwrite confirmation on older data.
        If IsModelLoaded Then
            If IsDataPreviousVersion() Then
                If OverwritePreviousVersionData() Then
                    SaveModelToFile(True)
                Else
                    Exit Sub
                End If
            Else
                SaveModelToFile(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swaps a tab's introduction for the control built by PreloadControls, so PreloadControls must
    ''' have run first; disposing Controls(0) also removes it from the panel, leaving the new
    ''' control as the only child. The control is refreshed, so it shows the model's current data
    ''' rather than that of when it was built.
    ''' </summary>
    Public Sub LoadUserControl(element As CarbonModeling.Utility.Elements)
        Select Case element
            Case Elements.Avoided
                AvoidedTab.ContentPanel.Controls(0).Dispose()
                AvoidedTab.ContentPanel.Controls.Add(_Avoided)
                _Avoided.Refresh()
            Case Elements.Benchmarking
                ' Cleared rather than disposing Controls(0), because AddIntroductionsToTabs adds
                ' two Benchmarking introductions and both must go; this screen is not refreshed.
                BenchmarkingTab.ContentPanel.Controls.Clear()
                BenchmarkingTab.ContentPanel.Controls.Add(_Benchmarking)
            Case Elements.Electricity
                ElectricityTab.ContentPanel.Controls(0).Dispose()
                ElectricityTab.ContentPanel.Controls.Add(_Electricity)
                _Electricity.Refresh()
            Case Elements.EndOfLife
                EndOfLifeTab.ContentPanel.Controls(0).Dispose()
                EndOfLifeTab.ContentPanel.Controls.Add(_EndOfLife)
                _EndOfLife.Refresh()
            Case Elements.Fiber
                ' The guard lets the wood screen replace an empty panel, such as one left empty by
                ' RemoveUserControl.
                If WoodTab.ContentPanel.Controls.Count > 0 Then WoodTab.ContentPanel.Controls(0).Dispose()
                WoodTab.ContentPanel.Controls.Add(_WoodProduction)
                _WoodProduction.Refresh()
            Case Elements.InProducts
                ' Cleared rather than Dispose of Controls(0), because RefreshGWPTabs adds a screen
                ' behind the introduction each time the boundary is saved.
                CarbonInProductsTab.ContentPanel.Controls.Clear()
                ' The boundary type picks which of the two preloaded products screens is shown, so
                ' the one added matches the summary PreloadControls chose.
                If BoundaryType = Utility.BoundaryTypes.Gate Then 'SET BOUNDARY
                    CarbonInProductsTab.ContentPanel.Controls.Add(_CarbonInProductsGate)
                Else
                    CarbonInProductsTab.ContentPanel.Controls.Add(_CarbonInProducts)
                End If
                CarbonInProductsTab.ContentPanel.Controls(0).Refresh()
                _CarbonInProductsActive = True
            Case Elements.LandBasedCarbon
                LandBasedCarbonTab.ContentPanel.Controls(0).Dispose()
                LandBasedCarbonTab.ContentPanel.Controls.Add(_LandUseSummary)
                _LandUseSummary.Refresh()
            Case Elements.Manufacturing
                EmissionsManufacturingTab.ContentPanel.Controls(0).Dispose()
                EmissionsManufacturingTab.ContentPanel.Controls.Add(_EmissionsManufacturing)
                _EmissionsManufacturing.Refresh()
            Case Elements.Other
                OtherTab.ContentPanel.Controls(0).Dispose()
                OtherTab.ContentPanel.Controls.Add(_Other)
                _Other.Refresh()
            Case Elements.ProductUse
                ProductUseTab.ContentPanel.Controls(0).Dispose()
                ProductUseTab.ContentPanel.Controls.Add(_ProductUse)
                _ProductUse.Refresh()
            Case Elements.Transportation
                TransportationTab.ContentPanel.Controls(0).Dispose()
                TransportationTab.ContentPanel.Controls.Add(_Transportation)
                _Transportation.Refresh()
            Case Elements.Uncertainty
                UncertaintyTab.ContentPanel.Controls(0).Dispose()
                UncertaintyTab.ContentPanel.Controls.Add(_Uncertainty)
                _Uncertainty.Refresh()

            ' Any other element changes no panel, but ResizeApplication below still runs.
            Case Else
        End Select

        ' Sizes the newly added screen to the window, since it was built before it had a tab to
        ' fill.
        ResizeApplication()

    End Sub

    Private Function IsDataPreviousVersion() As Boolean
        ' More than six fiber rows marks data from a previous version: seven rows returns True,
        ' six or fewer returns False.
        Dim dt = _DataFacade.GetFiberData(ModelID)
        Return (dt.Rows.Count > 6)

    End Function

    Private Sub InformUserOfPreviousData()
        ' The paired NewLine arguments give each paragraph break one empty line between the text
        ' blocks.
        MsgBox(String.Format(
               "The data you have provided is from a previous version of FICAT.{0}" &
               "{1}" &
               "The data for Element 4, Wood Production, used in older versions of FICAT cannot be directly transferred into this version of FICAT. However the data you entered into the older version of FICAT are available for you to see on the Wood Production tab in order to facilitate your use of the data in preparing input for this version of FICAT.{2}" &
               "{3}" &
               "Once this file has been saved with this version of FICAT the old data for Element 4, Wood Production, will no longer be available.",
               Environment.NewLine,
               Environment.NewLine,
               Environment.NewLine,
               Environment.NewLine
               ),
               MsgBoxStyle.Information, "Previous Version Detected")
    End Sub

    Private Function OverwritePreviousVersionData() As Boolean
        ' Only a Yes answer returns True; No makes the caller stop the save, close or new-model
        ' step.
        Return MsgBox(String.Format(
               "You are about to save data that was created with a previous version of FICAT.{0}" &
               "{1}" &
               "Once this file has been saved with this version of FICAT the Element 4, Wood Production, data entered using older versions of FICAT will no longer be available.{2}" &
               "Do you wish to continue?",
               Environment.NewLine,
               Environment.NewLine,
               Environment.NewLine
               ),
               MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "Previous Version Data Loss") = MsgBoxResult.Yes
    End Function

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this method, which runs on every resize,
    ''' size change and activation.
    ''' </summary>
    <DebuggerStepThrough()>
    Private Sub ResizeApplication()
        ' The menu and banner picture are stretched to the form width before the tab strip height
        ' is taken from what remains below the menu.
        RadMenu1.Width = Width
        PictureBox1.Width = Width

        ModelTabStrip.Size = New Size(Width, Height - RadMenu1.Height)

        ' Screens are sized to the strip less the welcome tab's width and a fixed 145-pixel
        ' margin, and 15 pixels shorter: a 1200 by 770 strip with a 150-wide welcome tab gives 905
        ' by 755.
        Dim NewSize As New Size(ModelTabStrip.Size.Width - WelcomeTab.Size.Width - 145, ModelTabStrip.Height - 15)

        For Index As Integer = 0 To ModelTabStrip.Controls.Count - 1
            ' Only content panels with at least one child are touched, and only their first child
            ' is resized; any later children, such as the second Benchmarking introduction, keep
            ' their size.
            If ModelTabStrip.Controls(Index).Controls.Count > 0 AndAlso TypeOf ModelTabStrip.Controls(Index) Is RadTabStripContentPanel Then
                ' The size is assigned only when it differs, so repeated calls leave controls that
                ' already fit alone.
                If ModelTabStrip.Controls(Index).Controls(0).Size <> NewSize Then
                    ModelTabStrip.Controls(Index).Controls(0).Size = NewSize
                End If
            End If
        Next
    End Sub

    Private Sub EnableAllTabs(IsEnabled As Boolean)
        ' Starts at 1, so item 0 is never changed by this method.
        For index As Int16 = 1 To CShort(ModelTabStrip.Items.Count - 1)
            ModelTabStrip.Items(CInt(index)).Enabled = IsEnabled
        Next
    End Sub

    Private Sub SetProjectText()
        ' Used for both the window caption and the project label, so both follow the model name
        ' after every load, save or boundary change.
        Text = "FICAT Project - " & ModelName
        ProjectLabel.Text = ModelName
    End Sub

    ''' <summary>
    ''' Builds a fresh instance of each element screen from the current boundary type; callers must
    ''' run this after the boundary is known and before LoadUserControl or RefreshGWPTabs use these
    ''' fields.
    ''' </summary>
    Private Sub PreloadControls()
        _Avoided = New Avoided
        _Benchmarking = New Benchmarking
        _CarbonInProducts = New CarbonInProducts
        _CarbonInProductsGate = New CarbonInProductsGate
        _Electricity = New Electricity
        _EmissionsManufacturing = New EmissionsManufacturing
        _EndOfLife = New EndOfLife
        _WoodProduction = New WoodProduction
        _LandUseSummary = New LandUseSummary
        _Other = New Other
        _ProductUse = New ProductUse

        ' The summary must be chosen before Uncertainty is built below, since that screen is
        ' constructed with it.
        If BoundaryType = BoundaryTypes.Gate Then _Summary = New SummaryGate Else _Summary = New SummaryGrave

        _Transportation = New Transportation
        _Uncertainty = New Uncertainty(_Summary)

        ' Only the first child of the Summary panel is removed before the new summary is added, so
        ' the panel holds the summary just built.
        If SummaryTab.ContentPanel.Controls.Count > 0 Then SummaryTab.ContentPanel.Controls.RemoveAt(0)
        SummaryTab.ContentPanel.Controls.Add(_Summary)

    End Sub

    ''' <summary>
    ''' Benchmarking and Welcome have no case and are left untouched; any exception while clearing
    ''' is swallowed and not reported.
    ''' </summary>
    Private Sub RemoveUserControl(element As CarbonModeling.Utility.Elements)
        Try
            Select Case element
                Case Elements.Avoided
                    AvoidedTab.ContentPanel.Controls.Clear()
                Case Elements.Electricity
                    ElectricityTab.ContentPanel.Controls.Clear()
                Case Elements.EndOfLife
                    EndOfLifeTab.ContentPanel.Controls.Clear()
                Case Elements.Fiber
                    WoodTab.ContentPanel.Controls.Clear()
                Case Elements.InProducts
                    CarbonInProductsTab.ContentPanel.Controls.Clear()
                Case Elements.LandBasedCarbon
                    LandBasedCarbonTab.ContentPanel.Controls.Clear()
                Case Elements.Manufacturing
                    EmissionsManufacturingTab.ContentPanel.Controls.Clear()
                Case Elements.Other
                    OtherTab.ContentPanel.Controls.Clear()
                Case Elements.ProductUse
                    ProductUseTab.ContentPanel.Controls.Clear()
                Case Elements.Transportation
                    TransportationTab.ContentPanel.Controls.Clear()
                Case Elements.Uncertainty
                    UncertaintyTab.ContentPanel.Controls.Clear()

                Case Else
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ClearControls()
        ' Each enum value is passed as an Integer and converted back to Elements, so values
        ' without a case in RemoveUserControl do nothing.
        For Each value As Integer In [Enum].GetValues(GetType(CarbonModeling.Utility.Elements))
            RemoveUserControl(value)
        Next
        _OtherTabVisited = False
    End Sub

    Public Sub RefreshGWPTabs()
        ' The indexer on an empty panel throws rather than returning Nothing, so these lines
        ' expect each panel to hold at least one child, as AddIntroductionsToTabs leaves it.
        If Not IsNothing(EndOfLifeTab.ContentPanel.Controls(0)) Then EndOfLifeTab.ContentPanel.Controls.RemoveAt(0)
        If Not IsNothing(ProductUseTab.ContentPanel.Controls(0)) Then ProductUseTab.ContentPanel.Controls.RemoveAt(0)
        If SummaryTab.ContentPanel.Controls(0).Name.StartsWith("Summary") Then SummaryTab.ContentPanel.Controls.Clear()
        ' Cleared only when the current screen is a products screen; otherwise the introduction
        ' stays and the products screen is added after it, which LoadUserControl later clears.
        If CarbonInProductsTab.ContentPanel.Controls(0).Name.StartsWith("CarbonInProducts") Then CarbonInProductsTab.ContentPanel.Controls.Clear()

        ' Gate swaps in the gate introductions for end-of-life and product use, the gate products
        ' screen and a gate summary; any other boundary takes the grave versions.
        If BoundaryType = BoundaryTypes.Gate Then
            EndOfLifeTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.EndOfLifeGate))
            ProductUseTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.ProductUseGate))
            CarbonInProductsTab.ContentPanel.Controls.Add(_CarbonInProductsGate)
            _Summary = New SummaryGate
        Else
            EndOfLifeTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.EndOfLife))
            ProductUseTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.ProductUse))
            CarbonInProductsTab.ContentPanel.Controls.Add(_CarbonInProducts)
            _Summary = New SummaryGrave
            ProductUseTab.ContentPanel.Controls(0).Refresh()

        End If
        ' Calculations are refreshed before the summary is added to its tab, so it appears with
        ' current results.
        _Summary.RefreshCalcs()
        SummaryTab.ContentPanel.Controls.Add(_Summary)

        ' Avoided and Uncertainty are refreshed in place, whichever child they hold, so they
        ' reflect the boundary and summary just set.
        AvoidedTab.ContentPanel.Controls(0).Refresh()
        UncertaintyTab.ContentPanel.Controls(0).Refresh()
    End Sub

    ''' <summary>
    ''' Resets thirteen tab panels to introductions; the Summary panel is not touched, so the
    ''' summary from PreloadControls survives.
    ''' </summary>
    Private Sub AddIntroductionsToTabs()
        Try
            AvoidedTab.ContentPanel.Controls.Clear()
            BenchmarkingTab.ContentPanel.Controls.Clear()
            ElectricityTab.ContentPanel.Controls.Clear()
            WoodTab.ContentPanel.Controls.Clear()
            CarbonInProductsTab.ContentPanel.Controls.Clear()
            LandBasedCarbonTab.ContentPanel.Controls.Clear()
            EmissionsManufacturingTab.ContentPanel.Controls.Clear()
            OtherTab.ContentPanel.Controls.Clear()
            TransportationTab.ContentPanel.Controls.Clear()
            UncertaintyTab.ContentPanel.Controls.Clear()
            WelcomeTab.ContentPanel.Controls.Clear()
            EndOfLifeTab.ContentPanel.Controls.Clear()
            ProductUseTab.ContentPanel.Controls.Clear()
            AvoidedTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.Avoided))
            BenchmarkingTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.Benchmarking))
            ElectricityTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.Electricity))
            WoodTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.Fiber))
            CarbonInProductsTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.InProducts))
            LandBasedCarbonTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.LandBasedCarbon))
            EmissionsManufacturingTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.Manufacturing))
            OtherTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.Other))
            ' The Other tab's name is set here on every rebuild.
            OtherTab.Name = "Other"
            TransportationTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.Transportation))
            UncertaintyTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.Uncertainty))
            WelcomeTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.Welcome))
            ' End-of-life and product-use introductions differ by boundary, matching the choice
            ' RefreshGWPTabs makes later.
            If BoundaryType = BoundaryTypes.Gate Then
                EndOfLifeTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.EndOfLifeGate))
                ProductUseTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.ProductUseGate))
            Else
                EndOfLifeTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.EndOfLife))
                ProductUseTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.ProductUse))
            End If

            ' This second Benchmarking introduction is why LoadUserControl clears the whole
            ' Benchmarking panel instead of disposing its first child.
            BenchmarkingTab.ContentPanel.Controls.Add(New ElementIntroduction(Elements.Benchmarking))

        Catch ex As Exception
            ' Errors are reported under the label "ModelOutline_Load" whichever caller ran this
            ' method.
            handleError(ex, "ModelOutline_Load")
        End Try

    End Sub

    Private Sub RefreshOther()
        If _OtherTabVisited Then
            RemoveUserControl(Elements.Other)
            ' A new Other instance is added here rather than the preloaded _Other field.
            OtherTab.ContentPanel.Controls.Add(New Other)
        End If
    End Sub

    Private Sub SetupOutline()
        Select Case BoundaryType
            Case BoundaryTypes.Gate
            Case BoundaryTypes.Grave
            Case Else
        End Select

    End Sub

    Private Function PromptToSave() As MsgBoxResult
        ' Returns the button pressed; each caller treats Cancel as stopping its action and No as
        ' going on without saving.
        Return MsgBox(String.Format("Do you want to save the changes to '{0}'?", ModelName), MsgBoxStyle.YesNoCancel)

    End Function

    Private Function CheckExistingRecords() As Boolean
        ' Any project row counts as left over, so this shows the warning and returns True; with no
        ' rows it returns False silently.
        If _DataFacade.GetProjects(Nothing).Rows.Count > 0 Then
            MsgBox("FICAT was shut down improperly." & vbCrLf &
                   "There is data in FICAT that may not have been saved." & vbCrLf &
                   "Click on [Save] in the File Menu to save this file. ", MsgBoxStyle.Exclamation, "Data not saved")
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub EmissionsManufacturingTab_ContentPanel_Paint(sender As Object, e As PaintEventArgs) Handles EmissionsManufacturingTab.ContentPanel.Paint

    End Sub

    Private Sub ElectricityTab_ContentPanel_Paint(sender As Object, e As PaintEventArgs) Handles ElectricityTab.ContentPanel.Paint

    End Sub

End Class
