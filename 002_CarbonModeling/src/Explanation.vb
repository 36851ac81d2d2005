''' <summary>
''' Edits a note: the constructor shows the given text, and once the form closes the caller reads
''' Cancel and Explanation to learn the outcome.
''' </summary>
Public Class Explanation

    Private _Explanation As String
    Private _Cancel As Boolean = False

    Public Property Cancel As Boolean
        Get
            Return _Cancel
        End Get
        Set(ByVal value As Boolean)
            _Cancel = value
        End Set
    End Property

    Public Property Explanation As String
        Get
            Return _Explanation
        End Get
        Set(ByVal value As String)
            _Explanation = value
        End Set
    End Property

    Public Sub New(ByVal theExplanation As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _Explanation = theExplanation
        NoteTextBox.Text = _Explanation

    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Explanation keeps its constructor value here, so the caller's text stays unchanged.
        _Cancel = True
        Me.Close()
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Only Save copies the box back; closing the window any other way keeps the original text
        ' with Cancel still False.
        _Explanation = NoteTextBox.Text
        Me.Close()
    End Sub
End Class
