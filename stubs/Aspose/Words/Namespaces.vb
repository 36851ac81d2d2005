' Stand-in for the document renderer: the sub-namespaces that the program's files import. Nothing in them is
' called, so each holds only a private marker that makes the namespace exist.

Namespace Aspose.Words.Tables

	Friend Module TablesNamespace
	End Module

End Namespace

Namespace Aspose.Words.Drawing

	Friend Module DrawingNamespace
	End Module

End Namespace
