' Shows the about box: on load it fills the caption and version label from assembly info, selects
' FicatTabItem and binds the history grid to data from the facade.
Imports Telerik.WinControls.UI
Public Class About

    Private _Data As New DataFacade.DataFacade

#Region "Form"

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim ApplicationTitle As String
        ' Without a title set, the assembly name minus its extension is used instead.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", ApplicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelVersion.Text = String.Format(Me.LabelVersion.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)
        Me.LabelCopyright.Text = My.Application.Info.Copyright

        Me.FicatTabItem.IsSelected = True

        LoadData()
    End Sub

#End Region

#Region "Buttons"

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

#End Region

#Region "Functions"

    Private Sub LoadData()
        Me.HistoryGrid.DataSource = _Data.History_Get
    End Sub

#End Region

    
End Class
