' Stand-in for the document renderer's PDF licence. No licence key exists and none is made: SetLicense reads
' what it is given and never accepts it, so the library stays in evaluation mode and every PDF it saves
' carries one line saying so.
Imports System.IO

Namespace Aspose.Pdf

	''' <summary>
	''' The licence of the PDF part. It is never accepted.
	''' </summary>
	Public Class License

		''' <summary>The line that every PDF saved in evaluation mode carries.</summary>
		Friend Const EvaluationLine As String = "Evaluation only: made by an unlicensed evaluation copy of the document library."

		Public Sub SetLicense(ByVal stream As Stream)
			If stream IsNot Nothing Then
				stream.CopyTo(Stream.Null)
			End If
			' No key is known to this stand-in, so no licence is ever valid: the library stays in evaluation mode.
		End Sub

	End Class

End Namespace
