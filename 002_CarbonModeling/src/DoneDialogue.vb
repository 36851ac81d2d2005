''' <summary>
''' Asks a Yes/No question with the given prompt.
''' </summary>
Public Class DoneDialogue

    ''' <summary>
    ''' Shows the prompt over the owner; returns Yes or No (No when the window is closed).
    ''' </summary>
    Public Function ShowDone(ByVal owner As IWin32Window, ByVal prompt As String) As DialogResult
        PromptLabel.Text = prompt
        If ShowDialog(owner) = DialogResult.Yes Then Return DialogResult.Yes
        Return DialogResult.No
    End Function

End Class
