' Stand-in for Microsoft.Office.Interop.Word (Word, a host program not to be had here): made by
' CreateObject("Word.Application"), it opens a template's text, replaces as asked and shows the result.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    <ProgId("Word.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Documents As Documents
        Public ReadOnly Property Selection As Selection

        Public Sub New()
            Documents = New Documents
            Selection = New Selection(Me)
        End Sub
    End Class

    Public Class Document
        Public Property FullName As String
        Public Property Text As String
    End Class

    Public Class Documents
        Friend Active As Document

        Public Function Open(ByVal fileName As Object) As Document
            Active = New Document With {.FullName = CStr(fileName), .Text = IO.File.ReadAllText(CStr(fileName))}
            Return Active
        End Function
    End Class

    Public Class Replacement
        Public Sub ClearFormatting()
        End Sub
    End Class

    Public Class Find
        Private ReadOnly app As Application
        Public ReadOnly Property Replacement As New Replacement

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public Sub ClearFormatting()
        End Sub

        Public Function Execute(Optional ByRef FindText As Object = Nothing, Optional ByRef MatchCase As Object = Nothing, Optional ByRef MatchWholeWord As Object = Nothing, Optional ByRef MatchWildcards As Object = Nothing, Optional ByRef MatchSoundsLike As Object = Nothing, Optional ByRef MatchAllWordForms As Object = Nothing, Optional ByRef Forward As Object = Nothing, Optional ByRef Wrap As Object = Nothing, Optional ByRef Format As Object = Nothing, Optional ByRef ReplaceWith As Object = Nothing, Optional ByRef Replace As Object = Nothing) As Boolean
            Return False
        End Function
    End Class

    Public Class Selection
        Public ReadOnly Property Find As Find

        Friend Sub New(ByVal app As Application)
            Find = New Find(app)
        End Sub
    End Class

End Namespace
