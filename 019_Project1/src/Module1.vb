Option Strict Off
Option Explicit On
Module Module1
	'--------------------------------------------------------------------------
	'   Constant Definition
	'--------------------------------------------------------------------------
	
	' Constant used by interrupt events
	Public Const EVENT_INTERRUPT As Short = 1
	''' <summary>
	''' Together with EVENT_INTERRUPT these are the separate bits 1, 4 and 8, so they can be
	''' combined with Or and tested apart.
	''' </summary>
	Public Const STOP_INTERRUPT As Short = 4
	Public Const ERROR_INTERRUPT As Short = 8
	
	'Constant for a SRQ Interrupt Mode
	Public Const ENABLE_SRQ_INTERRUPT As Short = 1
	Public Const DISABLE_SRQ_INTERRUPT As Short = 0
	
	'--------------------------------------------------------------------------
	'   Global Variable Definition
	'--------------------------------------------------------------------------
	Public MyGpibAdrs As Short
	Public GpAdrsBuf As String
	Public Status As Short
End Module
