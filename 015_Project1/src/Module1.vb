Option Strict Off
Option Explicit On
''' <summary>
''' Members here are reachable from every form without qualification.
''' </summary>
Module Module1
	' [global variables]
	'============= GPIB routine  ============================================================================


	'=============== Status word conditions =====================================================================
	'These bits in the status word can be set, cleared, then tested by a bit in the mask word.

	Public Const EVENT_INTERRUPT As Short = &H1s 'this bit is set when an event interrupt has occured.
	Public Const STOP_INTERRUPT As Short = &H4s 'the application has called iA_STOP to indicate the application is in
	'the process of terminating any I/O transfers in progress.  Upon completion of any terminating event, e.g.
	'IO_END, iA_UNQUEUE, or iA_ABORT, the driver will issue an STP interrupt event.

	Public Const ERROR_INTERRUPT As Short = &H8s 'driver error (can get by IBSTATUS
	' Interrupt enable/disable
	Public Const ENABLE_SRQ_INTERRUPT As Short = &H1s
	''' <summary>
	''' These share the value &amp;H1 with EVENT_INTERRUPT, so they must not be mixed with the
	''' status bits.
	''' </summary>
	Public Const DISABLE_SRQ_INTERRUPT As Short = &H0s

	''' <summary>
	''' These public fields hold bus state that any form can change.
	''' </summary>
	Public MyGpibAdrs As Short
	Public GpAdrsBuf As String
	Public Status As Short

End Module
