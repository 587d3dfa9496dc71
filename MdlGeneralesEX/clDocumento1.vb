''' <summary>A document class that the document forms only create.</summary>
Public Class clDocumento1
End Class
