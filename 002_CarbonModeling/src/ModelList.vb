''' <summary>
''' Shows the stored models in a list box and lets the user either open or delete one, depending on
''' the screen type given to the constructor. The model table is fetched from the data facade when
''' the form is built, then bound to the list on load. Each button handler sets ModelID and
''' ModelName before closing, so the caller reads these properties afterwards to learn which model
''' is current. Open also saves the choice with SaveSetting, while Delete and Cancel fall back to
''' the model held by Utility.
''' </summary>
Public Class ModelList

    Public Sub New(ByVal theScreentype As screentypes)
        InitializeComponent()
        ' Only one of Open or Delete is shown, so the same form serves both tasks.
        Me.OpenButton.Visible = theScreentype.Equals(screentypes.open)
        Me.DeleteButton.Visible = theScreentype.Equals(screentypes.delete)
    End Sub

#Region " Class Variables "

    Private _DataFacade As New DataFacade.DataFacade
    ''' <summary>
    ''' The query runs when the form is constructed, before Load binds the result to the list.
    ''' </summary>
    Private _Models As DataTable = _DataFacade.GetProjects(Nothing)

#End Region

#Region " Public Properties "

    Public Enum screentypes
        open
        delete
    End Enum

    Public Property Models() As DataTable
        Get
            Return _Models
        End Get
        Set(ByVal value As DataTable)
            _Models = value
        End Set
    End Property

    Private _ModelID As Guid = Guid.Empty
    Public Property ModelID() As Guid
        Get
            Return _ModelID
        End Get
        Set(ByVal value As Guid)
            _ModelID = value
        End Set
    End Property

    Private _ModelName As String = String.Empty
    Public Property ModelName() As String
        Get
            Return _ModelName
        End Get
        Set(ByVal value As String)
            _ModelName = value
        End Set
    End Property

#End Region

#Region " Event Handling "

    ' Load event of the form.
    Private Sub ModelList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With no rows nothing is bound and SelectedIndex stays -1, so Open leaves the form open
        ' and Delete only closes it.
        If _Models.Rows.Count > 0 Then
            'The project names to display to the user.
            Me.ModelListBox.DataSource = _Models
            Me.ModelListBox.DisplayMember = "ModelName"
            ' The selected value is later cast to Guid, so the ModelId column must hold Guid
            ' values.
            Me.ModelListBox.ValueMember = "ModelId"
        End If

    End Sub

    ' Opens the selected project.
    Private Sub OpenButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenButton.Click
        If (Me.ModelListBox.SelectedIndex > -1) Then
            Me._ModelID = CType(Me.ModelListBox.SelectedValue, Guid)
            Me._ModelName = Me.ModelListBox.Text
            ' Stored under the CarbonModeling application's App section so the choice can be read
            ' back on a later run.
            SaveSetting("CarbonModeling", "App", "ModelID", _ModelID.ToString)
            SaveSetting("CarbonModeling", "App", "ModelName", _ModelName)
            Me.Close()
        End If
    End Sub

    ' Delete the selected project.
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click

        Me.Cursor = Cursors.WaitCursor

        If (Me.ModelListBox.SelectedIndex > -1) Then
            Dim selectedModelId As Guid = CType(Me.ModelListBox.SelectedValue, Guid)
            _DataFacade.DeleteModel(selectedModelId)
            ' Deleting the current model clears the result to Guid.Empty and an empty name;
            ' deleting any other model keeps the current one as the result.
            If selectedModelId = CarbonModeling.Utility.ModelID Then
                Me._ModelID = Guid.Empty
                Me._ModelName = ""
            Else
                Me._ModelID = CarbonModeling.Utility.ModelID
                Me._ModelName = CarbonModeling.Utility.ModelName
            End If

        End If

        Me.Cursor = Cursors.Default

        ' The form closes even when nothing was selected, and ModelID then keeps its prior value.
        Me.Close()

    End Sub

    ' Close this form and cancel any changes/delete.
    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Resets the result to the current model so the caller sees no change.
        Me._ModelID = CarbonModeling.Utility.ModelID
        Me._ModelName = CarbonModeling.Utility.ModelName
        Me.Close()
    End Sub

#End Region

    Private Sub ModelListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelListBox.SelectedIndexChanged

    End Sub


End Class
