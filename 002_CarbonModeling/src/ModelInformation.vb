''' <summary>
''' Lets the user view and edit the current model's project details and its pair of methane and
''' nitrous GWP factors, spread over a model tab and a GWP tab. On load the form sets its RTF help
''' text, then LoadData reads the model's row for Utility.ModelID and the calculation and boundary
''' lookup lists through the shared _Data facade. Saving checks the fields in a fixed order, maps
''' the chosen GWP index to its factor pair and writes everything through Model_Update for the same
''' ModelID before closing. The GWP index itself is never stored, so LoadData recovers it from the
''' sum of the two stored factors.
''' </summary>
Public Class ModelInformation

#Region " Private Members "

    ''' <summary>
    ''' One facade instance serves both the load queries and the save update for this form.
    ''' </summary>
    Private _Data As New DataFacade.DataFacade
#End Region

#Region " Event Handlers "

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Try

            Me.Close()

        Catch ex As Exception
            handleError(ex, "Cancel button click")
        End Try
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Try

            Dim isValid As Boolean = True
            Dim gwpMethane As Decimal
            Dim gwpNitrous As Decimal

            ' Each index maps to a fixed factor pair. Any other index, such as -1 with nothing
            ' selected, leaves both values at zero. The pair sums (331, 319, 323, 295 and 302.8)
            ' are what LoadData matches to restore the index, so changing a pair here means
            ' changing the sum there.
            Select Case GwpComboBox.SelectedIndex
                Case 0
                    gwpMethane = 21
                    gwpNitrous = 310
                Case 1
                    gwpMethane = 23
                    gwpNitrous = 296
                Case 2
                    gwpMethane = 25
                    gwpNitrous = 298
                Case 3
                    gwpMethane = 30
                    gwpNitrous = 265
                Case 4
                    gwpMethane = 29.8D
                    gwpNitrous = 273
            End Select

            ' And does not short-circuit, so ValidateText still runs for each later field after a
            ' failure, but only the first failing field gets focus and a message box.
            If isValid And Not ValidateText(ModelNameTextBox, ErrorProvider1) Then
                ModelTab.IsSelected = True
                ModelNameTextBox.Focus()
                MsgBox("Project Name is required", MsgBoxStyle.Exclamation, "Project Name")
                isValid = False
            End If

            If isValid And Not ValidateText(UserNameTextbox, ErrorProvider1) Then
                ModelTab.IsSelected = True
                UserNameTextbox.Focus()
                MsgBox("User Name is required", MsgBoxStyle.Exclamation, "User Name")
                isValid = False
            End If

            If isValid And Not ValidateText(DescriptionTextBox, ErrorProvider1) Then
                ModelTab.IsSelected = True
                DescriptionTextBox.Focus()
                MsgBox("Project description is required", MsgBoxStyle.Exclamation, "Project Description")
                isValid = False
            End If

            ' Guid.Empty means no selection. LoadData selects it when the stored value is DBNull,
            ' so a model saved without a method must pick one here.
            If isValid And CarbonComboBox.SelectedValue.Equals(Guid.Empty) Then
                ModelTab.IsSelected = True
                CarbonComboBox.Focus()
                MsgBox("Calculation method is required", MsgBoxStyle.Exclamation, "Calculation Method")
                isValid = False
            End If

            If isValid And BoundaryComboBox.SelectedValue.Equals(Guid.Empty) Then
                ModelTab.IsSelected = True
                BoundaryComboBox.Focus()
                MsgBox("Boundary conditions is required", MsgBoxStyle.Exclamation, "Boundary Conditions")
                isValid = False
            End If


            If isValid Then

                ' Writes back to the same Utility.ModelID that LoadData read, so the model is
                ' edited in place. The form closes only if the update returns without throwing.
                _Data.Model_Update(Utility.ModelID, -32768, CarbonComboBox.SelectedValue, BoundaryComboBox.SelectedValue, gwpMethane, gwpNitrous, UserNameTextbox.Text.Trim, DescriptionTextBox.Text, ModelNameTextBox.Text)
                Me.Close()
            End If

        Catch ex As Exception
            handleError(ex, "Save button click")
        End Try
    End Sub

    Private Sub GwpPopup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            ModelTab.IsSelected = True
            ' The help text is set before LoadData, so it is still shown if LoadData throws and
            ' the catch below handles the error.
            GwpRichTextBox.Rtf = My.Resources.GwpInfo
            LoadData()
        Catch ex As Exception
            handleError(ex, "Load form")

        End Try
    End Sub

#End Region

#Region " Private Methods "

    Private Sub LoadData()
        ' Only row 0 is read, so GetProjects must return at least one row; an empty table throws
        ' into the Load handler's catch.
        Dim dataTable As DataTable = _Data.GetProjects(Utility.ModelID)
        Dim gwpTotal As Decimal = CDec(dataTable.Rows(0)("GwpNitrous")) + CDec(dataTable.Rows(0)("GwpMethane"))

        ' Compares the sum of the stored factors with the pair sums used on save. For example, 25
        ' + 298 = 323 selects index 2, while any unmatched sum, including 29.8 + 273 = 302.8,
        ' falls to index 4.
        If gwpTotal = 331 Then
            GwpComboBox.SelectedIndex = 0
        ElseIf gwpTotal = 319 Then
            GwpComboBox.SelectedIndex = 1
        ElseIf gwpTotal = 323 Then
            GwpComboBox.SelectedIndex = 2
        ElseIf gwpTotal = 295 Then
            GwpComboBox.SelectedIndex = 3
        Else
            GwpComboBox.SelectedIndex = 4
        End If

        Me.UserNameTextbox.Text = dataTable.Rows(0)("CreatedBy")
        Me.ModelNameTextBox.Text = dataTable.Rows(0)("ModelName")
        Me.DescriptionTextBox.Text = dataTable.Rows(0)("DescriptionNotes")

        'Calculation Methods Combobox
        Dim calculationData As DataTable = _Data.GetLookups(False, "CALCTYPE", "")
        ' Adds a blank row so the combo can show no choice. SelectedValue is assigned last, after
        ' the data source and members are set, so it can match a LookupId.
        Utility.AddBlankRow(calculationData, "Description")
        With Me.CarbonComboBox
            .DataSource = calculationData
            .ValueMember = "LookupId"
            .DisplayMember = "Description"
            .SelectedValue = IIf(IsDBNull(dataTable.Rows(0)("CalculationType")), Guid.Empty, dataTable.Rows(0)("CalculationType"))
        End With
        'Boundary Type & Conditions combobox
        Dim typeData As DataTable = _Data.GetLookups(False, "BOUNDARYTYPE", "")
        Utility.AddBlankRow(typeData, "Description")
        With Me.BoundaryComboBox
            .DataSource = typeData
            .ValueMember = "LookupId"
            .DisplayMember = "Description"
            .SelectedValue = IIf(IsDBNull(dataTable.Rows(0)("BoundaryType")), Guid.Empty, dataTable.Rows(0)("BoundaryType"))
        End With

    End Sub

#End Region

    Private Sub GWPTab_ContentPanel_Paint(sender As Object, e As PaintEventArgs) Handles GWPTab.ContentPanel.Paint

    End Sub

    Private Sub NextButton_Click(sender As Object, e As EventArgs) Handles NextButton.Click
        ' Only switches tabs; nothing is validated or saved here.
        GWPTab.IsSelected = True
    End Sub

    Private Sub GwpComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GwpComboBox.SelectedIndexChanged

    End Sub
End Class
