' Shows the current model's wood percentage in a dialog and, on save, writes the edited value back
' through Model_Update before closing; cancel closes without saving.
Imports DataFacade

Public Class WoodPercentagePopup

    Private _DataFacade As New DataFacade.DataFacade

#Region " Methods "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LoadData()

    End Sub

    Private Sub LoadData()

        ' Reads row 0 of the projects for Utility.ModelID. A null value leaves the control at its
        ' default.
        If Not IsDBNull(_DataFacade.GetProjects(Utility.ModelID).Rows(0)("WoodPercentage")) Then

            LBCPercentage.Value = CDec(_DataFacade.GetProjects(Utility.ModelID).Rows(0)("WoodPercentage"))

        End If
    End Sub

#End Region

#Region " Control Events "

    Private Sub CancelButton_Click(sender As System.Object, e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub SaveButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveButton.Click
        ' CShort rounds half to even, so 12.5 is saved as 12 and 13.5 as 14. Only the percentage
        ' comes from the form; the other arguments are fixed.
        _DataFacade.Model_Update(Utility.ModelID, CShort(LBCPercentage.Value), Guid.Empty, Guid.Empty, Decimal.MinValue, Decimal.MinValue, "", "", "")
        Me.Close()
    End Sub

#End Region

End Class
