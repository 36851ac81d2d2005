''' <summary>
''' Loads the saved basis text for one project and parameter type into a text box, then on save
''' writes the edited text back with the record ID found at load and closes the form.
''' </summary>
Public Class LandUseBasis
    Private _ParameterType As Guid
    Private _ProjectID As Guid
    ''' <summary>
    ''' Stays Guid.Empty when the lookup returns no rows, so Save then passes an empty ID.
    ''' </summary>
    Private _LandUseBasisID As Guid = Guid.Empty
    Private _DataFacade As New DataFacade.DataFacade

    Public Sub New(ByVal ParameterType As Guid, ByVal ProjectID As Guid)

        'This call is required by the designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        _ParameterType = ParameterType
        _ProjectID = ProjectID

        GetData()

    End Sub
    Private Sub GetData()


        Dim dt As DataTable = _DataFacade.GetLandUseBasis(Utility.ModelID, _ProjectID, _ParameterType)

        ' Only the first row is read, and any later rows are ignored.
        If dt.Rows.Count > 0 Then

            '' Show Data

            Me.BasisTextBox.Text = dt.Rows(0)("Basis")

            ''  Set LandUseBasisID for Edit
            Me._LandUseBasisID = dt.Rows(0)("LandUseBasisID")

        End If

    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Uses the ID captured in GetData, while Cancel closes without writing anything.
        Call _DataFacade.LandUseBasis_Save(Utility.ModelID, _LandUseBasisID, _ProjectID, _ParameterType, Me.BasisTextBox.Text)
        Me.Close()
    End Sub
End Class
