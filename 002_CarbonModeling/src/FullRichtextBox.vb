''' <summary>
''' Swaps the rich-text control's native window class to RICHEDIT50W when msftedit.dll loads, and
''' otherwise keeps the class name the base RichTextBox supplies.
''' </summary>
Public Class FullRichtextBox
    Inherits RichTextBox

    Private Declare Function LoadLibraryA Lib "kernel32.dll" (ByVal lpFileName As String) As IntPtr

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams

            If LoadLibraryA("msftedit.dll") <> IntPtr.Zero Then
                cp.ClassName = "RICHEDIT50W"
            End If

            Return cp
        End Get
    End Property
End Class
