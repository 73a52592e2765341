' Holds the sample count and the two series that GraphForm plots together.
Option Strict Off
Option Explicit On
Module Module2
    Public Structure POINTAPI
        Dim x As Integer
        Dim y As Integer
    End Structure
    ''' <summary>
    ''' Number of points drawn from each buffer, so both need at least this many.
    ''' </summary>
    Public DataLen As Integer
    Public DataBuf1() As Short
    Public DataBuf2() As Short

End Module
