' Holds interrupt flag constants and the shared GPIB address and status values that the form's
' handlers read and overwrite.
Option Strict On
Option Explicit On
Module Module1
	
	Public Const EVENT_INTERRUPT As Short = &H1s
	Public Const STOP_INTERRUPT As Short = &H4s
	Public Const ERROR_INTERRUPT As Short = &H8s
	Public Const ENABLE_SRQ_INTERRUPT As Short = &H1s
	Public Const DISABLE_SRQ_INTERRUPT As Short = &H0s
	
	Public MyGpibAdrs As Short
	Public GpAdrsBuf As String
	Public Status As Short
	
	
End Module
