''' <summary>
''' Two enumerations: a gradient direction with an extra None value, and a set of corners whose four
''' bit values combine into the named members.
''' </summary>
Public Enum LinearGradientMode2 As Integer
    Horizontal = 0
    Vertical = 1
    ForwardDiagonal = 2
    BackwardDiagonal = 3
    None = 4
End Enum

''' <summary>
''' Each combined member is the sum of its corner bits, e.g. BottomRight_TopLeft = 8 + 1 = 9, and
''' All = 15 sets all four.
''' </summary>
<FlagsAttribute()> _
Public Enum CornerCurveMode As Integer
    None = 0
    TopLeft = 1
    TopRight = 2
    TopLeft_TopRight = 3
    BottomLeft = 4
    TopLeft_BottomLeft = 5
    TopRight_BottomLeft = 6
    TopLeft_TopRight_BottomLeft = 7
    BottomRight = 8
    BottomRight_TopLeft = 9
    BottomRight_TopRight = 10
    BottomRight_TopLeft_TopRight = 11
    BottomRight_BottomLeft = 12
    BottomRight_TopLeft_BottomLeft = 13
    BottomRight_TopRight_BottomLeft = 14
    All = 15
End Enum
