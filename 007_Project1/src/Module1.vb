' Defines shared interrupt flag constants and public module-level variables visible to all code in
' the project.
Option Strict Off
Option Explicit On
Module Module1
   Public Const EVENT_INTERRUPT As Short = 1
   Public Const STOP_INTERRUPT As Short = 4
   Public Const ERROR_INTERRUPT As Short = 8
   Public Const ENABLE_SRQ_INTERRUPT As Short = 1
   Public Const DISABLE_SRQ_INTERRUPT As Short = 0

	''' <summary>
	''' These globals start at zero or Nothing until some other code assigns them.
	''' </summary>
	Public MyGpibAdrs As Short
   Public GpAdrsBuf As String
   Public Status As Short

End Module
