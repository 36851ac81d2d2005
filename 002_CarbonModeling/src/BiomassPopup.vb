''' <summary>
''' Fills the products grid with two fixed rows of four text columns, named 0 to 3, built in the
''' constructor right after the designer setup.
''' </summary>
Public Class BiomassPopup

    Public Sub New()
        InitializeComponent()

        Dim data As New DataTable

        data.Columns.Add("0")
        data.Columns.Add("1")
        data.Columns.Add("2")
        data.Columns.Add("3")

        data.Rows.Add(New Object() {"Paper plant", "Direct", "100.00", "1000.00"})
        data.Rows.Add(New Object() {"Chemical Plant", "Direct", "100.00", "300.00"})

        Me.ProductsGridView.DataSource = data

    End Sub


End Class
