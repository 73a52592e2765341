Option Strict Off
Option Explicit On
Module Module1
	''' <summary>
	''' Module members are project-wide globals, reachable from any form unqualified.
	''' </summary>
	Public Status As Short
	Public GpAdrsBuf As String
	Public MyGpibAdrs As Short
End Module
