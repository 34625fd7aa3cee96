' Stand-in for Microsoft.VisualBasic.Compatibility.VB6 (the VB6 compatibility library, not to be had here):
' only the twips conversions and the control arrays that the project's forms use.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support
        Private Function Dpi() As Single
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return g.DpiX
            End Using
        End Function

        Public Function TwipsPerPixelX() As Double
            Return 1440 / Dpi()
        End Function

        Public Function TwipsPerPixelY() As Double
            Return 1440 / Dpi()
        End Function

        Public Function PixelsToTwipsX(ByVal x As Double) As Double
            Return x * TwipsPerPixelX()
        End Function

        Public Function PixelsToTwipsY(ByVal y As Double) As Double
            Return y * TwipsPerPixelY()
        End Function
    End Module

    ''' <summary>A VB6 control array: controls by index, their events raised with the control as sender.</summary>
    Public MustInherit Class ControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly indexes As New Dictionary(Of T, Short)

        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal o As T, ByVal index As Short)
            indexes(o) = index
            ' Only Click and DoubleClick are forwarded here, plus CheckStateChanged in
            ' CheckBoxArray. The library's control arrays also raise their controls' other events,
            ' such as MouseDown or TextChanged, with the control as sender.
            AddHandler o.Click, Sub(s, e) RaiseEvent Click(s, e)
            AddHandler o.DoubleClick, Sub(s, e) RaiseEvent DoubleClick(s, e)
            Hook(o)
        End Sub

        Protected Overridable Sub Hook(ByVal o As T)
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            Return indexes(o)
        End Function

        Default Public ReadOnly Property Item(ByVal index As Short) As T
            Get
                For Each kv In indexes
                    If kv.Value = index Then Return kv.Key
                Next
                Return Nothing
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelArray
        Inherits ControlArray(Of Label)

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits ControlArray(Of CheckBox)

        Public Event CheckStateChanged As EventHandler

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub Hook(ByVal o As CheckBox)
            AddHandler o.CheckStateChanged, Sub(s, e) RaiseEvent CheckStateChanged(s, e)
        End Sub
    End Class

End Namespace
