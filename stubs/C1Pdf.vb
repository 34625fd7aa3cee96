' Stand-in for C1.C1Pdf (a commercial PDF library, not to be had here): the project only creates one.

Namespace C1.C1Pdf
    Public Class C1PdfDocument
        Inherits Component
    End Class
End Namespace
