''' <summary>
''' Shows and edits one free-text note for a single model element, keyed by ModelID and the
''' element's enum name. The constructor stores the element and titles the window from it. On Load,
''' the form asks the data facade for the stored note and fills the text box. Save writes the text
''' box back through the same facade under the same key and closes; Cancel only closes. The menu
''' items copy, paste and select all in the note box.
''' </summary>
Public Class Notes
    Dim _Element As Elements
    Dim _DataFacade As New DataFacade.DataFacade
    Dim _NoteData As DataTable

#Region " Public Property "
    Public Property Element() As Elements
        Get
            Return (_Element)
        End Get
        Set(ByVal value As Elements)
            _Element = value
        End Set
    End Property
#End Region

#Region " Public Subs "
    Public Sub New(ByVal theElement As Elements)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Element = theElement
        ' An element that matches no Case leaves this empty, so the title becomes just " Notes".
        Dim theLabelName As String = ""
        ' SummaryLabel is hidden by default and shown only for the Summary element.
        Me.SummaryLabel.Visible = False
        Select Case Element
            Case Elements.LandBasedCarbon
                theLabelName = "Land Based Carbon"
            Case Elements.InProducts
                theLabelName = "Carbon In Products"
            Case Elements.Manufacturing
                theLabelName = "Manufacturing"
            Case Elements.Fiber
                theLabelName = "Wood Production"
            Case Elements.Other
                theLabelName = "Other"
            Case Elements.Electricity
                theLabelName = "Electricity"
            Case Elements.Transportation
                theLabelName = "Transportation"
            Case Elements.ProductUse
                theLabelName = "Product Use"
            Case Elements.EndOfLife
                theLabelName = "End Of Life"
            Case Elements.Avoided
                theLabelName = "Avoided"
            Case Elements.Welcome
                theLabelName = "Welcome"
            Case Elements.Summary
                theLabelName = "Summary"
                Me.SummaryLabel.Visible = True
            Case Elements.Uncertainty
                theLabelName = "Uncertainty"
        End Select
        theLabelName = theLabelName & " Notes"
        Me.Text = theLabelName
    End Sub
#End Region

#Region " Private Subs "
    Private Sub Notes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetNote()
    End Sub

    Private Sub GetNote()
        ' The key is the element's enum name, such as "Fiber" rather than the "Wood Production"
        ' title, together with ModelID. Notes_Save uses the same pair, so both must agree.
        Dim theDataTable As DataTable = Me._DataFacade.Note_S(ModelID, Me._Element.ToString)
        ' With no stored row, the text box keeps whatever text it already had. Only the first
        ' row's Note column is read.
        If (theDataTable.Rows.Count > 0) Then
            Me.NoteTextBox.Text = CStr(theDataTable.Rows(0)("Note"))
        End If
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' The whole text box content is stored under the same ModelID and element key that GetNote
        ' reads.
        Me._DataFacade.Notes_Save(ModelID, Me._Element.ToString, Me.NoteTextBox.Text)
        Me.Close()
    End Sub

    Private Sub CopyCtrlCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyCtrlCToolStripMenuItem.Click
        Me.NoteTextBox.Copy()
    End Sub

    Private Sub PasteCtrlVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteCtrlVToolStripMenuItem.Click
        Me.NoteTextBox.Paste()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        Me.NoteTextBox.SelectAll()
    End Sub
#End Region

End Class
