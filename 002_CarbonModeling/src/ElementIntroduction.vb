' A user control that shows an element's introductory rich text and sends the user on to that
' element's input screen. The constructor stores the element and fills the text box from
' Utility.GetIntroFile. It hides the Next button for Welcome, and for ProductUseGate when the
' boundary is gate-to-gate. Pressing Next asks the parent ModelOutline form to load the matching
' control and then disposes this intro. Resize and visibility events keep the split container and
' text box fitted to the control.
Imports System.Windows.Forms

Public Class ElementIntroduction

    ''' <summary>
    ''' Set once in the constructor; it picks both the intro text shown and the control GoNext
    ''' loads.
    ''' </summary>
    Private _ElementName As Utility.Elements

    Public Sub New(ByVal ElementName As Utility.Elements)
        InitializeComponent()
        _ElementName = ElementName
        ' Runs after InitializeComponent because it writes to the designer-created text box and
        ' button.
        GetDescription()
    End Sub

    Private Sub GetDescription()
        Dim DescriptionRtf As String = Utility.GetIntroFile(_ElementName)

        ' When GetIntroFile returns Nothing, the text box keeps whatever content the designer gave
        ' it.
        If Not IsNothing(DescriptionRtf) Then
            DisplayRichTextBox.Rtf = DescriptionRtf
        End If

        Select Case _ElementName
            Case Utility.Elements.ProductUseGate
                If Utility.BoundaryType = Utility.Boundary.GateToGate Then
                    NextButton.Visible = False
                End If
            Case Utility.Elements.Welcome
                NextButton.Visible = False
        End Select

    End Sub

    Private Sub NextButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NextButton.Click
        Try
            Cursor = Cursors.WaitCursor
            GoNext()
        Catch ex As Exception
            Utility.handleError(ex, "NextButton_Click")
        Finally
            Cursor = Cursors.Default
            ' Disposing in Finally removes the intro even when GoNext throws; handleError has
            ' already reported the exception by then.
            Me.Dispose()
        End Try
    End Sub

    Private Sub GoNext()
        ' The control must be hosted on a ModelOutline form, since LoadUserControl and
        ' _OtherTabVisited are called on the result.
        Dim ParentModelOutline As ModelOutline = Me.ParentForm
        Select Case _ElementName
            Case Utility.Elements.Avoided
                ParentModelOutline.LoadUserControl(Utility.Elements.Avoided)
            Case Utility.Elements.Benchmarking
                ParentModelOutline.LoadUserControl(Utility.Elements.Benchmarking)
            Case Utility.Elements.Electricity
                ParentModelOutline.LoadUserControl(Utility.Elements.Electricity)
            ' Both end-of-life variants lead to the same EndOfLife control.
            Case Utility.Elements.EndOfLife, Utility.Elements.EndOfLifeGate
                ParentModelOutline.LoadUserControl(Utility.Elements.EndOfLife)
            Case Utility.Elements.Fiber
                ParentModelOutline.LoadUserControl(Utility.Elements.Fiber)
            Case Utility.Elements.InProducts
                ParentModelOutline.LoadUserControl(Utility.Elements.InProducts)
            Case Utility.Elements.LandBasedCarbon
                ParentModelOutline.LoadUserControl(Utility.Elements.LandBasedCarbon)
            Case Utility.Elements.Manufacturing
                ParentModelOutline.LoadUserControl(Utility.Elements.Manufacturing)
            Case Utility.Elements.Other
                ParentModelOutline.LoadUserControl(Utility.Elements.Other)
                ParentModelOutline._OtherTabVisited = True ' For the Other tab to automatically refresh listbox
            Case Utility.Elements.ProductUse
                ParentModelOutline.LoadUserControl(Utility.Elements.ProductUse)
            Case Utility.Elements.Transportation
                ParentModelOutline.LoadUserControl(Utility.Elements.Transportation)
            Case Utility.Elements.Uncertainty
                ParentModelOutline.LoadUserControl(Utility.Elements.Uncertainty)
            ' These elements load nothing, so Next, where it is visible, only closes the intro
            ' through the Dispose in the click handler.
            Case Utility.Elements.ProductUseGate, Utility.Elements.Welcome, Utility.Elements.Summary
                'nothing
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Handling VisibleChanged as well redoes the layout when the control is first shown, not just
    ''' when it is resized.
    ''' </summary>
    Private Sub ElementIntroduction_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged, Me.VisibleChanged
        ResizeControl()
    End Sub

    Private Sub ResizeControl()
        With SplitContainer1
            .Width = Me.Width
            ' Leaves a 50-pixel strip below the split container.
            .Height = Me.Height - 50
            ' Puts the splitter at 90% of the control height, so a height of 400 gives 360; a
            ' non-positive result becomes 0.
            .SplitterDistance = IIf(Me.Height * 0.9 > 0, Me.Height * 0.9, 0)

            ' The text box is kept 12 pixels narrower than the top panel and as tall as it.
            DisplayRichTextBox.Size = New Size(.Panel1.Width - 12, .Panel1.Height)
        End With

    End Sub

    Private Sub DisplayRichTextBox_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles DisplayRichTextBox.LinkClicked
        ' The link opens with the desktop's default handler.
        Utility.OpenWithDesktop(e.LinkText)
    End Sub

    Private Sub ElementIntroduction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DisplayRichTextBox.Select()
    End Sub

    Private Sub DisplayRichTextBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayRichTextBox.MouseEnter
        ' Takes focus whenever the mouse enters, so the text box gets keyboard and wheel input
        ' without a click.
        DisplayRichTextBox.Select()
    End Sub

    Private Sub DisplayRichTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayRichTextBox.TextChanged

    End Sub
End Class
