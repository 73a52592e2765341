''' <summary>
''' Controls a GPIB counter from a form. INIT opens the board and addresses the instrument. The
''' combo boxes and buttons then change three setting fields, and each change goes through
''' SC7201Command, which joins three two-character codes such as "F2R5P0" and writes them to the
''' instrument. While the range is not one of the manual states, SC7201Timer polls every 100 ms by
''' writing "G0" and showing part of the reply in RXDATA. Most handlers stop the timer before
''' writing and restart it only after a successful write, and the controls stay disabled until INIT
''' finishes without error.
''' </summary>
Friend Class SC7201
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Holds 0 or 1. CHECK alternates between writing F0 and clearing the device, flipping this
	''' value only when that call succeeds.
	''' </summary>
	Public CheckFlag As Short
	''' <summary>
	''' Values 0 to 6 are the RANGE combo index, and 7 and 8 are the states ManualOPEN alternates
	''' between. Any value from 6 to 8 keeps the poll timer off.
	''' </summary>
	Public RangeFlag As Short
	''' <summary>
	''' Holds 0 or 1, toggled by DIFF. It is sent as P0 or P1 and decides what RESET does.
	''' </summary>
	Public DiffFlag As Short
	''' <summary>
	''' Holds the TIME combo index 0 to 4, sent as R3, R5, R6, R7 or R0.
	''' </summary>
	Public TimeFlag As Short
	
	''' <summary>
	''' The array is filled from index 1, so element 0 is unused and combo index i shows
	''' RangeFunc(i+1).
	''' </summary>
	Private RangeFunc(7) As String
	Private TimeBase(5) As String
	Private Msg As String
	
	Private Sub End7201_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles End7201.Click
		' The call is given an empty address string, and a failure is written to the status label
		' rather than shown in a message box, because the form closes right after.
		Status = CShort(PCIGPIBAX.gplcl(""))
		If Status <> 0 Then
			IDS_STATUS.Text = "gp_lcl()ｴﾗｰ ERROR:" & Str(Status)
		End If
		Me.Close()
	End Sub
	
	Private Sub SC7201_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The controls are disabled before the combo indexes are set below, because the
		' SelectedIndexChanged handlers return early while disabled and so nothing is written to
		' the instrument before INIT.
		CHECK.Enabled = False
		RANGE.Enabled = False
		ManualOPEN.Enabled = False
		TIME.Enabled = False
		DIFF.Enabled = False
		RESET_Renamed.Enabled = False
		CheckFlag = 0
		RangeFlag = 1
		TimeFlag = 1
		DiffFlag = 0
		
		'ｱﾄﾞﾚｽの初期値の設定
		GpAdrsBuf = CStr(4)
		GpibAdrs.Text = CStr(4)
		' This is the board's own address passed to gpinit, and INIT replaces it with the value
		' returned by gpmyadr.
		MyGpibAdrs = 1
		
		'ﾚﾝｼﾞｺｰﾄﾞｺﾝﾎﾞﾎﾞｯｸｽの設定
		RangeFunc(1) = "FREQ A 200MHz"
		RangeFunc(2) = "FREQ A 16MHz"
		RangeFunc(3) = "PERIOD A"
		RangeFunc(4) = "f1/f2 A/B"
		RangeFunc(5) = "TIME INT A→B"
		RangeFunc(6) = "DUTY A"
		RangeFunc(7) = "MANUAL A"
		Dim i As Short
		For i = 1 To 7
			RANGE.Items.Add((RangeFunc(i)))
		Next 
		' Index 1 matches RangeFlag = 1, which is FREQ A 16MHz and is sent as F2.
		RANGE.SelectedIndex = 1
		
		'ﾀｲﾑﾍﾞｰｽｺﾝﾎﾞﾎﾞｯｸｽの設定
		TimeBase(1) = "1ms"
		TimeBase(2) = "0.1s"
		TimeBase(3) = "1s"
		TimeBase(4) = "10s"
		TimeBase(5) = "EXT GATEB"
        For i = 1 To 5
            TIME.Items.Add((TimeBase(i)))
        Next
		' Index 1 matches TimeFlag = 1, which is 0.1s and is sent as R5.
		TIME.SelectedIndex = 1
	End Sub
	
	Private Sub CHECK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CHECK.Click
		SC7201Timer.Enabled = False
		
		'SCHECKｺﾏﾝﾄﾞから呼ばれた時の処理
		If CheckFlag = 0 Then
			Status = CShort(PCIGPIBAX.gpwrt(GpAdrsBuf, "F0"))
			If Status <> 0 Then
				Msg = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & CStr(Status)
				MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
				Exit Sub
			End If
			CheckFlag = 1
		ElseIf CheckFlag = 1 Then 
			Status = CShort(PCIGPIBAX.gpclr(GpAdrsBuf))
			If Status <> 0 Then
				Msg = "PCIGPIBAX.gpclr()ｴﾗｰ :" & CStr(Status)
				MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
				Exit Sub
			End If
			CheckFlag = 0
		End If
		
		' The full setting string is resent after either toggle branch succeeds.
		Status = SC7201Command(RangeFlag, TimeFlag, DiffFlag)
		If Status <> 0 Then
			Msg = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & CStr(Status)
			MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
		Else
			If (RangeFlag <> 6) And (RangeFlag <> 7) And (RangeFlag <> 8) Then
				SC7201Timer.Interval = 100
				SC7201Timer.Enabled = True
			End If
		End If
	End Sub
	
	Private Sub RANGE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RANGE.SelectedIndexChanged
		If RANGE.Enabled = False Then Exit Sub
		SC7201Timer.Enabled = False
		'MANUAL範囲は無視
		If ((RangeFlag = 7) Or (RangeFlag = 8)) And (RANGE.SelectedIndex = 6) Then Exit Sub
		' The combo index is used directly as the range code; for example, index 3 (f1/f2 A/B)
		' gives F4.
		RangeFlag = RANGE.SelectedIndex
		'MANUAL範囲にする
		If RangeFlag = 6 Then
			ManualOPEN.Enabled = True
			' The reading is cleared because the timer is not restarted in the manual range.
			RXDATA.Text = ""
		End If
		Status = SC7201Command(RangeFlag, TimeFlag, DiffFlag)
		If Status <> 0 Then
			Msg = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & CStr(Status)
			MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
			Exit Sub
		End If
		If RangeFlag <> 6 Then
			ManualOPEN.Enabled = False
			SC7201Timer.Interval = 100
			SC7201Timer.Enabled = True
		End If
	End Sub
	
	Private Sub ManualOPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ManualOPEN.Click
		' The first click from 6 moves to 7 (F8), and later clicks alternate between 8 (F9) and 7.
		' The timer is neither started nor stopped here.
		If (RangeFlag = 6) Or (RangeFlag = 8) Then
			RangeFlag = 7
		ElseIf RangeFlag = 7 Then 
			RangeFlag = 8
		End If
		Status = SC7201Command(RangeFlag, TimeFlag, DiffFlag)
		If Status <> 0 Then
			Msg = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & CStr(Status)
			MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
			Exit Sub
		End If
	End Sub
	
	Private Sub TIME_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TIME.SelectedIndexChanged
		If TIME.Enabled = False Then Exit Sub
		SC7201Timer.Enabled = False
		TimeFlag = TIME.SelectedIndex
		Status = SC7201Command(RangeFlag, TimeFlag, DiffFlag)
		If Status <> 0 Then
			Msg = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & CStr(Status)
			MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
		Else
			If (RangeFlag <> 6) And (RangeFlag <> 7) And (RangeFlag <> 8) Then
				SC7201Timer.Interval = 100
				SC7201Timer.Enabled = True
			End If
		End If
	End Sub
	
	Private Sub DIFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DIFF.Click
		SC7201Timer.Enabled = False
		If DiffFlag = 0 Then
			DiffFlag = 1
		ElseIf DiffFlag = 1 Then 
			DiffFlag = 0
		End If
		Status = SC7201Command(RangeFlag, TimeFlag, DiffFlag)
		If Status <> 0 Then
			Msg = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & CStr(Status)
			MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
		Else
			If (RangeFlag <> 6) And (RangeFlag <> 7) And (RangeFlag <> 8) Then
				SC7201Timer.Interval = 100
				SC7201Timer.Enabled = True
			End If
		End If
	End Sub
	
	Private Sub RESET_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RESET_Renamed.Click
		SC7201Timer.Enabled = False
		' With DiffFlag 0 the device only gets gplcl. With DiffFlag 1 it is sent G1 and then the
		' full setting string again, and polling restarts if the range is not manual.
		If DiffFlag = 0 Then
			Status = CShort(PCIGPIBAX.gplcl(GpAdrsBuf))
			If Status <> 0 Then
				Msg = "PCIGPIBAX.gplcl()ｴﾗｰ :" & CStr(Status)
				MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
				Exit Sub
			End If
		ElseIf DiffFlag = 1 Then 
			Status = CShort(PCIGPIBAX.gpwrt(GpAdrsBuf, "G1"))
			If Status <> 0 Then
				Msg = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & CStr(Status)
				MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
				Exit Sub
			End If
			Status = SC7201Command(RangeFlag, TimeFlag, DiffFlag)
			If Status <> 0 Then
				Msg = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & CStr(Status)
				MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
				Exit Sub
			End If
			If (RangeFlag <> 6) And (RangeFlag <> 7) And (RangeFlag <> 8) Then
				SC7201Timer.Interval = 100
				SC7201Timer.Enabled = True
			End If
		End If
	End Sub
	
	Private Sub INIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INIT.Click
		' The address is read from the text box only here, so an edit takes effect on the next
		' INIT.
		GpAdrsBuf = GpibAdrs.Text
		Status = CShort(PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0))
		If Status <> 0 Then
			Msg = "PCIGPIBAX.gpinit()ｴﾗｰ :" & CStr(Status)
			MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
			Exit Sub
		End If
		PCIGPIBAX.gpcli()
		PCIGPIBAX.gpren()
		' The results of gpcli and gpren are not checked; among these steps only a failed device
		' clear stops the sequence.
		Status = CShort(PCIGPIBAX.gpclr(GpAdrsBuf))
		If Status <> 0 Then
			Msg = "PCIGPIBAX.gpclr()ｴﾗｰ :" & CStr(Status)
			MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
			Exit Sub
		End If
		MyGpibAdrs = CShort(PCIGPIBAX.gpmyadr())
		MyAdrs.Text = CStr(MyGpibAdrs)
		PCIGPIBAX.gptmout(11)
		Status = SC7201Command(RangeFlag, TimeFlag, DiffFlag)
		If Status <> 0 Then
			Msg = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & CStr(Status)
			MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
			Exit Sub
		End If
		' The designer interval of 1 is always replaced by 100 before the timer is enabled. As in
		' the other handlers, polling is not started on a manual range.
		If (RangeFlag <> 6) And (RangeFlag <> 7) And (RangeFlag <> 8) Then
			SC7201Timer.Interval = 100
			SC7201Timer.Enabled = True
		End If
		' These are enabled only at the end, so a failed step above leaves them disabled and INIT
		' can be run again.
		CHECK.Enabled = True
		RANGE.Enabled = True
		TIME.Enabled = True
		DIFF.Enabled = True
		RESET_Renamed.Enabled = True
	End Sub
	
	Private Sub SC7201Timer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SC7201Timer.Tick
		Dim RBuf As String
		
		'ﾀｲﾏｰがFalseになっていないか？
		If SC7201Timer.Enabled = False Then Exit Sub
		
		Status = CShort(PCIGPIBAX.gpwrt(GpAdrsBuf, "G0"))
		If Status <> 0 Then
			Msg = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & CStr(Status)
			' The timer is stopped before the modal message box, because ticks still arrive while
			' the box is open and would each try to open another box.
			SC7201Timer.Enabled = False
			MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
			Exit Sub
		End If
		
		' The buffer is pre-sized to 256 characters, and that length is passed as the read limit.
		RBuf = New String(vbNullChar, 256)
		Status = CShort(PCIGPIBAX.gpred(GpAdrsBuf, RBuf, Len(RBuf)))
		If Status <> 0 Then
			Msg = "PCIGPIBAX.gpred()ｴﾗｰ :" & CStr(Status)
			SC7201Timer.Enabled = False
			MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
			Exit Sub
		End If
		' Shows 14 characters starting at the sixth character (counting from 1) of the reply.
		RXDATA.Text = Mid(RBuf, 6, 14)
	End Sub
	
	''' <summary>
	''' The parameters shadow the fields of the same names, and every caller passes the current
	''' field values.
	''' </summary>
	Private Function SC7201Command(ByVal RangeFlag As Short, ByVal TimeFlag As Short, ByVal DiffFlag As Short) As Short
		Dim TXBuf As String
		
		TXBuf = New String(vbNullChar, 256)
		' For example, RangeFlag 1, TimeFlag 1 and DiffFlag 0 build "F2R5P0". Codes 4 and 5 map to
		' F6 and F5, which is not in numeric order.
		Select Case RangeFlag
			Case 0
				TXBuf = "F1"
			Case 1
				TXBuf = "F2"
			Case 2
				TXBuf = "F3"
			Case 3
				TXBuf = "F4"
			Case 4
				TXBuf = "F6"
			Case 5
				TXBuf = "F5"
			Case 6
				TXBuf = "F7"
			Case 7
				TXBuf = "F8"
			Case 8
				TXBuf = "F9"
		End Select
		
		' A TimeFlag outside 0 to 4 or a DiffFlag outside 0 to 1 adds nothing for that part.
		Select Case TimeFlag
			Case 0
				TXBuf = TXBuf & "R3"
			Case 1
				TXBuf = TXBuf & "R5"
			Case 2
				TXBuf = TXBuf & "R6"
			Case 3
				TXBuf = TXBuf & "R7"
			Case 4
				TXBuf = TXBuf & "R0"
		End Select
		
		Select Case DiffFlag
			Case 0
				TXBuf = TXBuf & "P0"
			Case 1
				TXBuf = TXBuf & "P1"
		End Select
		
		Status = CShort(PCIGPIBAX.gpwrt(GpAdrsBuf, TXBuf))
		' Returns the gpwrt status, and every caller treats a non-zero value as a failure.
		SC7201Command = Status
	End Function
End Class
