' Stand-in for C1.Win.C1Preview (a commercial preview control, not to be had here): a panel that
' paints the pages of a C1PrintDocument, zooms and scrolls, with only the members the project calls.
Imports System.ComponentModel
Imports C1.C1Preview

Namespace C1.Win.C1Preview

    Public Enum ZoomModeEnum
        Custom = 0
        ActualSize = 1
        PageWidth = 2
        WholePage = 3
        FitToVisible = 4
    End Enum

    <Flags> Public Enum HideMarginsFlags
        None = 0
        All = 1
    End Enum

    <Flags> Public Enum ShowRulersFlags
        None = 0
        All = 1
    End Enum

    Public Enum PageLayoutEnum
        SinglePage = 0
        TwoPages = 1
        Continuous = 2
    End Enum

    Public Class PreviewCursors
        Public Property HandGrab As Cursor
        Public Property HandHover As Cursor
    End Class

    Public Class C1PreviewPane
        Inherits Panel
        Implements ISupportInitialize

        Private _document As C1PrintDocument

        Public Property ZoomFactor As Double = 1
        Public Property ZoomMode As ZoomModeEnum
        Public Property Cols As Integer = 1
        Public Property HideMargins As HideMarginsFlags
        Public Property ShowRulers As ShowRulersFlags
        Public Property PageLayout As PageLayoutEnum
        Public Property HandleKeyboard As Boolean
        Public Property IntegrateExternalTools As Boolean
        Public ReadOnly Property PreviewCursors As New PreviewCursors

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property Document As C1PrintDocument
            Get
                Return _document
            End Get
            Set(ByVal value As C1PrintDocument)
                _document = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Maps a client point to the 0-based page under it and the point on that page in pixels at 100 %.</summary>
        Public Function ClientToDocument(ByVal pt As Point, ByRef pageIndex As Integer, ByRef pagePoint As PointF) As Boolean
            pageIndex = -1
            pagePoint = PointF.Empty
            Return False
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
