' Stand-in for Microsoft.Office.Interop.Word (Word is a host program, not served here).
Namespace Microsoft.Office.Interop.Word
    Public Class Application
    End Class
    Public Class Documents
    End Class
    Public Class Document
    End Class
    Public Class Range
    End Class
End Namespace
