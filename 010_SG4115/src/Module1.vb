' Declares project-wide constants for interrupt kinds and SRQ switching, plus shared public
' variables.
Option Strict Off
Option Explicit On

Module Module1
	
	'Constants
	Public Const EVENT_INTERRUPT As Short = 1
	Public Const STOP_INTERRUPT As Short = 4
	Public Const ERROR_INTERRUPT As Short = 8
	
	Public Const ENABLE_SRQ_INTERRUPT As Short = 1
	Public Const DISABLE_SRQ_INTERRUPT As Short = 0

	Public Status As Short
	Public GpAdrsBuf As String
	Public MyGpibAdrs As Short
	
End Module
