' Provides a form that sets up a GPIB controller, sends SCPI commands to one function generator,
' and then shows the settings it sent. The Init button reads and checks the two addresses and the
' chosen waveform, then initialises the bus; Start is enabled only after both steps succeed. Start
' resets the instrument, applies either the FSK or the burst preset, and drains the instrument's
' error queue before the labels are filled. The class fields carry state between these steps: the
' addresses, OutWaveNo, the preset values that the labels later display, and Msg, which helpers
' fill and callers show.
Option Strict Off
Option Explicit On
Friend Class HP20Ctrl
	Inherits System.Windows.Forms.Form
	
	Dim MachineGpAdrs As Short
	Dim OutWaveNo As Short
	Dim Msg As String
	
	Dim SinFreq As Short
	Dim SinMag As Short
	
	Dim FSK_Freq As Short
	Dim FSK_INT_RATE As Short
	
	Dim BM_NCYC As Short
	Dim BM_INT_RATE As Short
	
	Dim GpComd As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(256)
	Dim RecvData As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(256)
	
	
	
	''' <summary>
	''' Supplies default addresses 1 (controller) and 5 (instrument). The two combo entries must
	''' match the literal that GetCtrlParam compares against.
	''' </summary>
	Private Sub HP20Ctrl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		ComdInit.Enabled = True
		
		TextMyGpAdrs.Text = "1"
		TextMachineGpAdrs.Text = "5"
		
		CBOutWave.Items.Add("FSK波形")
		CBOutWave.Items.Add("バースト波形")
		
	End Sub
	
	
	''' <summary>
	''' Start stays disabled after any failure, so output can only be requested after a successful
	''' check and bus initialisation. GetCtrlParam sets the wait cursor, so each early exit resets
	''' it.
	''' </summary>
	Private Sub ComdInit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComdInit.Click
		
		Dim Ret As Short
		
		ComdOutStart.Enabled = False
		Ret = GetCtrlParam
		
		If Ret = -1 Then
			Me.Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		
		Ret = InitGpMachine
		
		If Ret = -1 Then
			Me.Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		
		ComdOutStart.Enabled = True
		
	End Sub
	
	
	''' <summary>
	''' Any nonzero result, including errors reported by the instrument, leaves the parameter labels
	''' hidden. The final gplcl result is stored but not checked.
	''' </summary>
	Private Sub ComdOutStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComdOutStart.Click
		
		Dim Ret As Short
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		Ret = SetOutWaveParamToHp20A
		
		If Ret <> 0 Then
			Me.Cursor = System.Windows.Forms.Cursors.Default
			Exit Sub
		End If
		
		ShowOutWaveParam()
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
		Status = PCIGPIBAX.gplcl("")
		
	End Sub
	
	
	''' <summary>
	''' A gplcl failure is only written to the status label; the form still closes.
	''' </summary>
	Private Sub ComdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComdExit.Click
		
		Status = PCIGPIBAX.gplcl("")
		
		If Status <> 0 Then
			IDS_STATUS.Text = "gp_lcl()ｴﾗｰ ERROR:" & Str(Status)
		End If
		
		ClrOutWaveParamArea()
		
		ComdOutStart.Enabled = False
		
		Me.Close()
	End Sub
	
	''' <summary>
	''' Returns 0 on success and -1 after showing a message box. On success it leaves the wait
	''' cursor on, and InitGpMachine resets it.
	''' </summary>
	Public Function GetCtrlParam() As Short
		Dim Ret As Short
		
		ClrOutWaveParamArea()
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		' Val gives 0 for non-numeric text. Only values above 30 are rejected; for example, "31"
		' fails but "abc" becomes address 0.
		MyGpibAdrs = Val(TextMyGpAdrs.Text)
		MachineGpAdrs = Val(TextMachineGpAdrs.Text)
		
		If MyGpibAdrs > 30 Or MachineGpAdrs > 30 Then
			Msg = "GPIBｱﾄﾞﾚｽは 30より小さく設定して下さい！"
			
			Ret = MsgBox(Msg, MsgBoxStyle.Critical, "ﾊﾟﾗﾒｰﾀ設定ｴﾗｰ")
			
			GetCtrlParam = -1
			Exit Function
		End If
		
		If MyGpibAdrs = MachineGpAdrs Then
			Msg = "GPIBｱﾄﾞﾚｽは重複しないように設定して下さい！"
			
			Ret = MsgBox(Msg, MsgBoxStyle.Critical, "ﾊﾟﾗﾒｰﾀ設定ｴﾗｰ")
			
			GetCtrlParam = -1
			Exit Function
		End If
		
		' Any text other than the exact FSK entry, including an empty selection, selects burst
		' (1).
		If CBOutWave.Text = "FSK波形" Then
			OutWaveNo = 0
		Else
			OutWaveNo = 1
		End If
		
		GetCtrlParam = 0
		
	End Function
	
	
	''' <summary>
	''' Runs the bus setup in a fixed order: controller init with this PC's address, interface
	''' clear, remote enable, and then device clear on the instrument address. The first failing
	''' call sets Msg and jumps to the shared error exit, so later steps are skipped.
	''' </summary>
	Private Function InitGpMachine() As Short
		Dim Ret As Short
		
		Status = PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0)
		
		If Status <> 0 Then
			Msg = "GPIBコントローラ初期化ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		Status = PCIGPIBAX.gpcli()
		
		If Status <> 0 Then
			Msg = "GPIB機器ｸﾘｱｺﾏﾝﾄﾞ実行ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		Status = PCIGPIBAX.gpren()
		
		If Status <> 0 Then
			Msg = "GPIB機器にﾘﾓｰﾄｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		' Str puts a leading space before a positive number, so address 5 is passed as " 5".
		Status = PCIGPIBAX.gpclr(Str(MachineGpAdrs))
		
		If Status <> 0 Then
			Msg = "HP33120Aにﾃﾞｨﾊﾞｲｽｸﾘｱｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		' Pauses briefly after the device clear before any command is written.
		PCIGPIBAX.gpwait(1)
		
		InitGpMachine = 0
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
		Exit Function
		
ErrExit1: 
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Ret = MsgBox(Msg, MsgBoxStyle.Critical, "GPIB機器初期化")
		InitGpMachine = -1
		
	End Function
	
	''' <summary>
	''' Returns -1 if any bus call fails or if the instrument reports one or more errors. The reply
	''' to *OPC? must be 1, so an empty or other reply counts as a failure.
	''' </summary>
	Private Function SetOutWaveParamToHp20A() As Short
		Dim Ret As Short
		Dim ErrCnt As Short
		
		GpComd.Value = "*RST;*CLS;*OPC?"
		
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), GpComd.Value)
		
		If Status <> 0 Then
			Msg = "HP33120Aに「*RST;*CLS;*OPC?」ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		RecvData.Value = ""
		
		' Reads at most 64 characters into the shared receive buffer.
		Status = PCIGPIBAX.gpred(Str(MachineGpAdrs), RecvData.Value, 64)
		
		If Status <> 0 Then
			Msg = Str(Status)
			GoTo ErrExit1
		End If
		
		If Val(RecvData.Value) <> 1.0# Then
			Msg = "HP33120Aにｺﾏﾝﾄﾞｾｯﾄｴﾗｰが発生しました：" & RecvData.Value
			GoTo ErrExit1
		End If
		
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), "OUTP:LOAD 50")
		If Status <> 0 Then
			Msg = "HP33120Aに「OUTP:LOAD 50」ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		' The helpers set Msg before they return -1, so ErrExit1 shows the helper's own message.
		If OutWaveNo = 0 Then
			Status = SetFSKWaveToHP20A
		Else
			Status = SetBurstWaveToHP20A
		End If
		
		If Status <> 0 Then
			GoTo ErrExit1
		End If
		
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), "SYST:ERR?")
		If Status <> 0 Then
			Msg = "HP33120Aにｴﾗｰ調査とき、PCIGPIBAX.gpwrt実行ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		Status = PCIGPIBAX.gpred(Str(MachineGpAdrs), RecvData.Value, 64)
		If Status <> 0 Then
			Msg = "PCIGPIBAX.gpredによるHP33120Aからｴﾗｰ受信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		' A SCPI error entry starts with its numeric code, so Val is nonzero until the "0, no
		' error" entry is reached. For example, "-222,..." gives -222, so the box is shown and the
		' queue is read again. Each entry is shown and counted, and any count above zero makes the
		' result -1 even though the settings were sent.
		Do While Val(RecvData.Value)
			Msg = "HP33120Aにｺﾏﾝﾄﾞｾｯﾄｴﾗｰが発生しました：" & RecvData.Value
			
			Ret = MsgBox(Msg, MsgBoxStyle.Critical, "ﾌﾟﾛｸﾞﾗﾑ実行")
			
			ErrCnt = ErrCnt + 1
			
			Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), "SYST:ERR?")
			If Status <> 0 Then
				Msg = "HP33120Aにｴﾗｰ調査とき、PCIGPIBAX.gpwrt実行ｴﾗｰ"
				GoTo ErrExit1
			End If
			
			RecvData.Value = ""
			
			Status = PCIGPIBAX.gpred(Str(MachineGpAdrs), RecvData.Value, 64)
			If Status <> 0 Then
				Msg = "PCIGPIBAX.gpredによるHP33120Aからｴﾗｰ受信ｴﾗｰ"
				GoTo ErrExit1
			End If
		Loop 
		
		If ErrCnt > 0 Then
			SetOutWaveParamToHp20A = -1
		Else
			SetOutWaveParamToHp20A = 0
		End If
		
		Exit Function
		
ErrExit1: 
		Ret = MsgBox(Msg, MsgBoxStyle.Critical, "ﾌﾟﾛｸﾞﾗﾑ実行")
		SetOutWaveParamToHp20A = -1
		
	End Function
	
	''' <summary>
	''' Sends a 2000 Hz, 4 Vpp sine carrier and then the FSK parameters, and turns FSK on last. The
	''' values are kept in fields so ShowOutWaveParam can display them.
	''' </summary>
	Private Function SetFSKWaveToHP20A() As Short
		
		SinFreq = 2000
		SinMag = 4
		
		GpComd.Value = "APPL:SIN " & Str(SinFreq) & "," & Str(SinMag)
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), GpComd.Value)
		If Status <> 0 Then
			Msg = "HP33120Aに「APPL」ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		FSK_Freq = 500
		GpComd.Value = "FSK:FREQ " & Str(FSK_Freq)
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), GpComd.Value)
		If Status <> 0 Then
			Msg = "HP33120Aに「FSK:FREQ」ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		FSK_INT_RATE = 100
		GpComd.Value = "FSK:INT:RATE " & Str(FSK_INT_RATE)
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), GpComd.Value)
		If Status <> 0 Then
			Msg = "HP33120Aに「FSK:INT:RATE」ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), "FSK:SOUR INT")
		If Status <> 0 Then
			Msg = "HP33120Aに「FSK:SOUR INT」ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), "FSK:STAT ON")
		If Status <> 0 Then
			Msg = "HP33120Aに「FSK:STAT ON」ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		SetFSKWaveToHP20A = 0
		
		Exit Function
		
ErrExit1: 
		SetFSKWaveToHP20A = -1
		
	End Function
	
	''' <summary>
	''' Uses the same pattern for burst: a 100 Hz, 5 Vpp sine, 3 cycles, a rate of 50, and an
	''' immediate trigger, with burst turned on last.
	''' </summary>
	Private Function SetBurstWaveToHP20A() As Short
		
		SinFreq = 100
		SinMag = 5
		
		GpComd.Value = "APPL:SIN " & Str(SinFreq) & "," & Str(SinMag)
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), GpComd.Value)
		If Status <> 0 Then
			Msg = "HP33120Aに「APPL」ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		BM_NCYC = 3
		GpComd.Value = "BM:NCYC " & Str(BM_NCYC)
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), GpComd.Value)
		If Status <> 0 Then
			Msg = "HP33120Aに「BM:NCYC」ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		BM_INT_RATE = 50
		GpComd.Value = "BM:INT:RATE " & Str(BM_INT_RATE)
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), GpComd.Value)
		If Status <> 0 Then
			Msg = "HP33120Aに「BM:INT:RATE」ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), "TRIG:SOUR IMM")
		If Status <> 0 Then
			Msg = "HP33120Aに「TRIG:SOUR IMM」ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		Status = PCIGPIBAX.gpwrt(Str(MachineGpAdrs), "BM:STAT ON")
		If Status <> 0 Then
			Msg = "HP33120Aに「BM:STAT ON」ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit1
		End If
		
		SetBurstWaveToHP20A = 0
		
		Exit Function
		
ErrExit1: 
		SetBurstWaveToHP20A = -1
		
	End Function
	
	''' <summary>
	''' Hides every result label so stale values are not shown while a new setup is in progress.
	''' </summary>
	Private Sub ClrOutWaveParamArea()
		
		LabOutWaveType.Visible = False
		LabOutParam.Visible = False
		
		LabParam1.Visible = False
		LabParam2.Visible = False
		LabParam3.Visible = False
		LabParam4.Visible = False
		LabParam5.Visible = False
		LabParam6.Visible = False
		LabParam7.Visible = False
		LabParam8.Visible = False
		LabParam9.Visible = False
		
	End Sub
	
	Private Sub ShowOutWaveParam()
		
		LabOutWaveType.Visible = True
		LabOutParam.Visible = True
		
		LabParam1.Visible = True
		LabParam2.Visible = True
		LabParam3.Visible = True
		LabParam4.Visible = True
		LabParam5.Visible = True
		LabParam6.Visible = True
		LabParam7.Visible = True
		LabParam8.Visible = True
		LabParam9.Visible = True
		
		' The carrier line is common to both modes; labels 4, 6, 7 and 9 change with OutWaveNo.
		' The values come from fields set by the helper that ran in the same Start click.
		LabParam3.Text = "正弦波     " & Str(SinFreq) & " Hz     " & Str(SinMag) & " VPP"
		
		If OutWaveNo = 0 Then
			LabOutWaveType.Text = "FSK波形出力中"
			LabParam4.Text = "ホップ周波数"
			LabParam6.Text = Str(FSK_Freq) & " Hz"
			LabParam7.Text = "シフト速度"
			LabParam9.Text = Str(FSK_INT_RATE) & " Hz"
		Else
			LabOutWaveType.Text = "バースト波形出力中"
			LabParam4.Text = "バーストカウント"
			LabParam6.Text = Str(BM_NCYC) & " CYC"
			LabParam7.Text = "バースト速度"
			LabParam9.Text = Str(BM_INT_RATE) & " Hz"
		End If
		
	End Sub
End Class
