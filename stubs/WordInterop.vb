' Stand-in for Microsoft.Office.Interop.Word (Word, a host program not to be had here): made by
' CreateObject("Word.Application"), it opens a template's text, replaces as asked and shows the result.

Namespace Microsoft.Office.Interop.Word

    <ProgId("Word.Application")>
    Public Class Application
        Private mostrata As Boolean
        Public ReadOnly Property Documents As Documents
        Public ReadOnly Property Selection As Selection

        Public Sub New()
            Documents = New Documents
            Selection = New Selection(Me)
        End Sub

        ''' <summary>
        ''' Showing the open document writes it beside the user's documents, named after the template
        ''' ("Disciplinare.txt" gives "Disciplinare compilato.txt"), and shows it in a plain window.
        ''' </summary>
        Public Property Visible As Boolean
            Get
                Return mostrata
            End Get
            Set(ByVal value As Boolean)
                mostrata = value
                Dim d As Document = Documents.Active
                If Not value OrElse d Is Nothing Then Exit Property
                d.FullName = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments),
                                          Path.GetFileNameWithoutExtension(d.FullName) & " compilato" & Path.GetExtension(d.FullName))
                ' Word ends a paragraph with Chr(13); the text file uses the system's line ends.
                Dim testo As String = d.Text.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr).Replace(vbCr, Environment.NewLine)
                File.WriteAllText(d.FullName, testo)
                Dim f As New Form With {.Text = d.FullName, .Width = 700, .Height = 600}
                f.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill, .Text = testo})
                f.Show()
            End Set
        End Property
    End Class

    Public Class Document
        Public Property FullName As String
        Public Property Text As String
    End Class

    Public Class Documents
        Friend Active As Document

        Public Function Open(ByVal fileName As Object) As Document
            Active = New Document With {.FullName = CStr(fileName), .Text = File.ReadAllText(CStr(fileName))}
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

        ''' <summary>
        ''' Looks for FindText in the open document (case as MatchCase asks) and replaces it by ReplaceWith:
        ''' Replace 1 the first occurrence, 2 all of them. True when it was found.
        ''' </summary>
        Public Function Execute(Optional ByRef FindText As Object = Nothing, Optional ByRef MatchCase As Object = Nothing, Optional ByRef MatchWholeWord As Object = Nothing, Optional ByRef MatchWildcards As Object = Nothing, Optional ByRef MatchSoundsLike As Object = Nothing, Optional ByRef MatchAllWordForms As Object = Nothing, Optional ByRef Forward As Object = Nothing, Optional ByRef Wrap As Object = Nothing, Optional ByRef Format As Object = Nothing, Optional ByRef ReplaceWith As Object = Nothing, Optional ByRef Replace As Object = Nothing) As Boolean
            Dim d As Document = app.Documents.Active
            Dim cerca As String = CStr(FindText)
            If d Is Nothing OrElse String.IsNullOrEmpty(cerca) Then Return False
            Dim confronto As StringComparison = If(CBool(If(MatchCase, False)), StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim nuovo As String = CStr(If(ReplaceWith, ""))
            Dim volte As Integer = If(Replace Is Nothing, 0, If(CInt(Replace) = 2, Integer.MaxValue, CInt(Replace)))
            Dim p As Integer = d.Text.IndexOf(cerca, confronto)
            Dim trovato As Boolean = p >= 0
            Do While p >= 0 And volte > 0
                d.Text = d.Text.Substring(0, p) & nuovo & d.Text.Substring(p + cerca.Length)
                volte -= 1
                p = d.Text.IndexOf(cerca, p + nuovo.Length, confronto)
            Loop
            Return trovato
        End Function
    End Class

    Public Class Selection
        Public ReadOnly Property Find As Find

        Friend Sub New(ByVal app As Application)
            Find = New Find(app)
        End Sub
    End Class

End Namespace
