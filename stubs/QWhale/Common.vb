' Stand-in for the QWhale editor: shared types (border style, control and range interfaces).
Namespace QWhale.Common

    Public Enum EditBorderStyle
        None = 0
        Fixed3D = 1
    End Enum

    Public Interface IControl
        ReadOnly Property Visible As Boolean
    End Interface

    ''' <summary>A text range: X is the column, Y the line.</summary>
    Public Interface IRange
        Property StartPoint As Point
        Property EndPoint As Point
    End Interface

    Public Class Range
        Implements IRange
        Private _start As Point
        Private _end As Point
        Public Sub New()
        End Sub
        Public Sub New(ByVal startPoint As Point, ByVal endPoint As Point)
            _start = startPoint
            _end = endPoint
        End Sub
        Public Property StartPoint As Point Implements IRange.StartPoint
            Get
                Return _start
            End Get
            Set(ByVal value As Point)
                _start = value
            End Set
        End Property
        Public Property EndPoint As Point Implements IRange.EndPoint
            Get
                Return _end
            End Get
            Set(ByVal value As Point)
                _end = value
            End Set
        End Property
    End Class

End Namespace
