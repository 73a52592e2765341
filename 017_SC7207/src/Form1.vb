' Drives a GPIB-connected SC-7207 through one form: set up the bus, run a self-test, choose a
' measurement function and gate time, poll readings on a timer, and save them as CSV. The buttons
' enforce an order. Load enables only the bus setup button, a successful bus setup enables
' self-test and measurement, and starting a measurement swaps Start for Stop. The timer is the
' only code that fills RxData and advances SampCount. MyFileSave reads both when a run ends,
' either from Stop or when the timer reaches its sample limit.
Option Strict Off
Option Explicit On
Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	'*** ＣＳＶファイル保存
	'***
	Private Sub MyFileSave()
		Dim I As Integer
		Dim MyFile, MyRec As String
		
		CommonDialog1Save.FileName = "SC-7207.csv"
		CommonDialog1Save.DefaultExt = "csv"
		CommonDialog1Save.Title = "データ保存"
		CommonDialog1Save.InitialDirectory = My.Application.Info.DirectoryPath
		CommonDialog1Save.OverwritePrompt = True
		CommonDialog1Save.Filter = "csv files(*.csv)|*.csv|All files (*.*)|*.*"
		
		If CommonDialog1Save.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then GoTo MyFileSave_Error
		
		MyRec = New String(CChar(vbNullChar), 256)
		
		System.Windows.Forms.Application.DoEvents()
		MyFile = CommonDialog1Save.FileName
		
		' Output mode replaces any existing file. File number 1 is fixed, so it must not already
		' be open elsewhere when this runs.
		FileOpen(1, MyFile, OpenMode.Output, OpenAccess.Write, OpenShare.Default, -1)
		MyRec = "取込み回数,測定データ"
		PrintLine(1, Trim(MyRec))
		For I = 0 To SampCount - 1
			MyRec = (I + 1) & "," & RxData(I)
			PrintLine(1, MyRec)
		Next 
		FileClose(1)
		
MyFileSave_Error: 
		
	End Sub
	
	''' <summary>
	''' Upper bound 1024 gives 1025 slots. Timer1_Tick stops storing at 1000, so only indexes 0 to
	''' 999 are ever written.
	''' </summary>
	Public RxData(1024) As Double
	Public szBuf As String
	Public TxBuf As String
	Public RxBuf As String
	''' <summary>
	''' Reset to 0 each time a measurement starts. It counts the readings stored in RxData and sets
	''' how many rows MyFileSave writes.
	''' </summary>
	Public SampCount As Short
	Public RcvData As Double
	
	'===============================================================
	'============== GPIB　初期化　　            =====================
	'										   ( GPCLR , GPLLO )   
	'===============================================================
	Private Sub GpibClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GpibClear.Click
		' Steps run in a fixed order: init own address, clear the bus, set remote, set the
		' timeout, clear the device, wait, then local lockout. The first nonzero Status stops the
		' sequence, and the buttons stay as they were, so the user can retry.
		Com.Refresh()
		Com.Text = ""
		'Load初期化処理 //GPIB初期化
		GpAdrsBuf = SC7207GpAddress.Text 'SC7207 GPIBADDRESS
		
		Status = PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0) 'Set the MyGpibAdrs MY AddressGPIB 
		If Status Then
			Com.Text = "gpinit()ｴﾗｰ : " & Status 'error
			Exit Sub
		End If
		
		PCIGPIBAX.gpcli() 'For clearing the GPIBBUS
		PCIGPIBAX.gpren() 'For remote status
		Status = PCIGPIBAX.gptmout(15) 'Set the TimeOut time
		If Status Then
			Com.Text = "gptmout()ｴﾗｰ : " & Status 'error
			Exit Sub
		End If
		
		'SC-7207 GPIB （デバイスクリア）
		Status = PCIGPIBAX.gpclr(GpAdrsBuf) 'Device clear by gpclr Statement
		If Status Then
			Com.Text = "gpclr()ｴﾗｰ : " & Status 'error
			Exit Sub
		End If
		PCIGPIBAX.gpwait(1)
		Status = PCIGPIBAX.gpllo() 'Local lockout
		If Status Then
			Com.Text = "gpllo()ｴﾗｰ : " & Status 'error
			Exit Sub
		End If
		
		' Self-test and measurement become usable only after every setup step has succeeded. This
		' button is then disabled so the sequence is not repeated.
		SelfTest.Enabled = True
		MeasureStart.Enabled = True
		GpibClear.Enabled = False
		
		Com.Text = "GPIB初期化正常終了"
	End Sub
	
	'===============================================================
	'============== SC-7207　自己診断　　        =====================
	'										   ( GPWRT , GPRED )   
	'===============================================================
	Private Sub SelfTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SelfTest.Click
		' Pre-filling RxBuf with 256 characters matters because Len(RxBuf) is passed to gpred as
		' the receive size.
		TxBuf = New String(CChar(vbNullChar), 256)
		RxBuf = New String(CChar(vbNullChar), 256)
		
		'"*TST?" SELF TEST
		TxBuf = "*TST?"
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf)
		If Status Then
			'SC-7207 error
			Com.Text = "gpwrt()ｴﾗｰ : " & Status 'error
			Exit Sub
		Else
			Status = PCIGPIBAX.gpred(GpAdrsBuf, RxBuf, Len(RxBuf))
			If Status Then
				'SC-7207 error
				Com.Text = "gpred()ｴﾗｰ : " & Status 'error
				Exit Sub
			Else
				
				' Only a reply of exactly "0", the self-test's pass code, counts as a pass; any
				' other text gives the failure message.
				If RxBuf = "0" Then
					MsgBox("SELF TEST結果 = 【 正常 】です。")
				Else
					MsgBox("SELF TEST結果 = 【 異常 】です。", MsgBoxStyle.Critical)
				End If
			End If
		End If
	End Sub
	
	'===============================================================
	'============== SC-7207　測定開始　　        =====================
	'									        ( GPWRT , GPRED )
	'===============================================================
	Private Sub MeasureStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MeasureStart.Click
		Com.Refresh()
		
		Com.Text = ""
		SampCount = 0
		
		' The buffers are refilled before each exchange so every gpred call is again offered 256
		' characters.
		TxBuf = New String(CChar(vbNullChar), 256)
		RxBuf = New String(CChar(vbNullChar), 256)
		
		'■　測定要素設定
		
		Select Case True
			Case FINA.Checked
				TxBuf = ":FUNC FINA"
			Case PER.Checked
				TxBuf = ":FUNC PER"
			Case DUTY.Checked
				TxBuf = ":FUNC DUTY"
			Case PWID.Checked
				TxBuf = ":FUNC PWID"
			Case TINT.Checked
				TxBuf = ":FUNC TINT"
			Case FRAT.Checked
				TxBuf = ":FUNC FRAT"
			Case PHAS.Checked
				TxBuf = ":FUNC PHAS"
			Case TOT.Checked
				TxBuf = ":FUNC TOT"
			Case FLIN.Checked
				TxBuf = ":FUNC FLIN"
			Case FINC.Checked
				TxBuf = ":FUNC FINC"
		End Select
		
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf)
		If Status Then
			Com.Text = "gpwrt()ｴﾗｰ : " & Status 'error
			Exit Sub
		Else
			TxBuf = New String(CChar(vbNullChar), 256)
			TxBuf = ":FUNC?" 'MEASURING SEQUENCE RECEIVE         ( - 's- MODE )
			Status = PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf)
			If Status Then
				Com.Text = "gpwrt()ｴﾗｰ : " & Status 'error
				Exit Sub
			Else
				Status = PCIGPIBAX.gpred(GpAdrsBuf, RxBuf, Len(RxBuf)) 'Receive
				If Status Then
					Com.Text = "gpred()ｴﾗｰ : " & Status 'error
					Exit Sub
				Else
					Element.Text = RxBuf 'tEXT BOX SET MODE NAME
				End If
			End If
		End If
		
		'■　GATE設定
		
		TxBuf = New String(CChar(vbNullChar), 256)
		
		Select Case True
			Case GATE01s.Checked
				TxBuf = ":GATE:TIME 0.1"
			Case GATE1s.Checked
				TxBuf = ":GATE:TIME 1"
			Case GATE10s.Checked
				TxBuf = ":GATE:TIME 10"
		End Select
		
		
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf)
		If Status Then
			Com.Text = "gpwrt()ｴﾗｰ : " & Status 'error
			Exit Sub
		Else
			
			TxBuf = New String(CChar(vbNullChar), 256)
			RxBuf = New String(CChar(vbNullChar), 256)
			
			TxBuf = ":GATE:TIME?" 'MEASURING SEQUENCE RECEIVE
			
			Status = PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf)
			If Status Then
				Com.Text = "gpwrt()ｴﾗｰ : " & Status 'error
				Exit Sub
			Else
				Status = PCIGPIBAX.gpred(GpAdrsBuf, RxBuf, Len(RxBuf)) 'Receive
				If Status Then
					Com.Text = "gpred()ｴﾗｰ : " & Status 'error
					Exit Sub
				Else
					
					' Only the first five characters are compared, so anything after them in the
					' reply is ignored. For example, a reply starting "+1E-1" shows " 0.1s". Any
					' reply matching none of the four patterns is shown as " 10s".
					RxBuf = Mid(RxBuf, 1, 5)
					
					If RxBuf = "+1E-3" Then 'gate 1ms
						Gate.Text = " 1ms"
					ElseIf RxBuf = "+1E-2" Then 'gate 10ms
						Gate.Text = " 10ms"
					ElseIf RxBuf = "+1E-1" Then 'gate 0.1sec
						Gate.Text = " 0.1s"
					ElseIf RxBuf = "+1E+0" Then 'gate 1sec
						Gate.Text = " 1s" 'tEXT BOX SET GATE TIME
					Else 'gate 10sec
						Gate.Text = " 10s" 'tEXT BOX SET GATE TIME
					End If
					
					MeasureStart.Enabled = False
					MeasureStop.Enabled = True
					
					' From here on a reading is polled every 100 ms until Stop, an error, or the
					' sample limit.
					Timer1.Interval = 100
					Timer1.Enabled = True
					
				End If
			End If
		End If
	End Sub
	
	'===============================================================
	'============== SC-7207　測定中止開始　　    =====================
	'===============================================================
	Private Sub MeasureStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MeasureStop.Click
		Dim MyRet As Short
		' Stopping the timer first means no further tick can add samples while the save prompt is
		' open.
		Timer1.Enabled = False
		MeasureStart.Enabled = True
		MeasureStop.Enabled = False
		
		Select Case True
			Case CsvOn.Checked
				MyRet = MsgBox("データ測定を終了しました。" & vbCrLf & "測定データをCSV形式で保存しますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
				' 6 is the Yes result of a Yes/No message box; any other answer skips saving. The
				' prompt appears only while CsvOn is checked.
				If MyRet = 6 Then
					MyFileSave()
				Else
				End If
				
			Case Else
		End Select
	End Sub
	
	'===============================================================
	'============== 終了                         ====================
	'===============================================================
	Private Sub Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cancel.Click
		'タイマーストップ
		Timer1.Enabled = False
		
		' If gplcl fails, the form stays open and shows the error instead of closing.
		Status = PCIGPIBAX.gplcl("")
		If Status Then
			Com.Text = "gplcl()ｴﾗｰ : " & Status 'error
			Exit Sub
		Else
			Close()
		End If
	End Sub
	'===============================================================
	'============== ロード                       ====================
	'===============================================================
	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'Load初期化処理
		GpAdrsBuf = 7
		' Defaults shown here are device address 7 and own address 1. GpibClear_Click reads the
		' device address back from this text box, so edits made before setup take effect.
		SC7207GpAddress.Text = GpAdrsBuf
		MyGpibAdrs = 1
		MyGpAddress.Text = MyGpibAdrs
		
		' Only bus setup is usable at first; the other buttons depend on it succeeding.
		SelfTest.Enabled = False
		MeasureStart.Enabled = False
		MeasureStop.Enabled = False
		Element.Text = ""
		Gate.Text = ""
		Measure.Text = ""
		Com.Text = ""
		
		'初期設定
		FINA.Checked = True
		GATE01s.Checked = True
		CsvOn.Checked = True
		
	End Sub
	'===============================================================
	'============== タイマー中断                 ====================
	'===============================================================
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		' Each tick sends one query and reads one reply. Once SampCount reaches 1000, the timer
		' stops and the Stop handler runs, which offers the CSV save.
		If SampCount < 1000 Then
			
			'■　測定中Ｙ軸値 受信
			
			TxBuf = New String(CChar(vbNullChar), 256)
			RxBuf = New String(CChar(vbNullChar), 256)
			
			TxBuf = "MEAS? XNOW"
			
			Status = PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf)
			' On any GPIB error the timer is switched off so the failing exchange is not retried
			' every 100 ms.
			If Status Then
				Timer1.Enabled = False
				Com.Text = "gpwrt()ｴﾗｰ : " & Status 'error
				Exit Sub
			Else
				Status = PCIGPIBAX.gpred(GpAdrsBuf, RxBuf, Len(RxBuf)) 'Receive
				If Status Then
					
					'SC-7207 error
					Timer1.Enabled = False
					Com.Text = "gpred()ｴﾗｰ : " & Status 'error
					Exit Sub
				Else
					
					' The raw reply is always displayed, even when CsvOn is unchecked.
					Measure.Text = RxBuf 'tEXT BOX SET MODE NAME
					
					'csv保存
					Select Case True
						Case CsvOn.Checked
							' Val converts the leading numeric part of the reply. Readings are
							' counted only while CsvOn is checked, so with it off SampCount never
							' grows and the limit is never reached.
							RcvData = Val(RxBuf)
							RxData(SampCount) = RcvData
							SampCount = SampCount + 1
							Com.Text = "データ取込み回数：" & SampCount
						Case Else
					End Select
					
				End If
			End If
		Else
			Timer1.Enabled = False
			MsgBox("データ計測MAXです。")
			' Calling the Stop handler directly reuses its timer shutdown, button reset and save
			' prompt.
			MeasureStop_Click(MeasureStop, New System.EventArgs())
		End If
	End Sub

End Class
