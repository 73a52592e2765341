Option Strict Off
Option Explicit On
Module Module2
	Public Structure POINTAPI
		Dim x As Integer
		Dim y As Integer
	End Structure
	''' <summary>
	''' The arrays are declared without bounds and stay Nothing until a ReDim sizes them.
	''' </summary>
	Public DataNum As Integer
	Public wordData() As Short
	Public wordVolts() As Double
End Module
