' Stand-in for C1.C1Pdf (a commercial PDF library, not to be had here): the project only creates one.
Imports System.ComponentModel

Namespace C1.C1Pdf
    Public Class C1PdfDocument
        Inherits Component
    End Class
End Namespace

' C1.C1Report and C1.C1Excel are only imported by the project, never used.
Namespace C1.C1Report
    Friend Module Unused
    End Module
End Namespace

Namespace C1.C1Excel
    Friend Module Unused
    End Module
End Namespace
