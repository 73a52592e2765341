' Shares point and step structures, a public integer, and a millisecond tick counter across the
' program.
Option Strict Off
Option Explicit On
Module module2
Public Structure POINTAPI
        Dim x As Integer
        Dim y As Integer
    End Structure
    
    Structure STEP_PARAM
        Dim current As Double
        Dim tim As Double
        Dim ramp As Byte
    End Structure
    
    Public g_time As Integer
    Public Function GetTickCount() As Integer
        ' Environment.TickCount counts milliseconds since system start and turns negative after
        ' about 24.9 days, so compare differences rather than absolute values.
        Return Environment.TickCount
    End Function
    
End Module
