' Drives a GPIB voltage source from a form. The init button validates the entered parameters, sets
' up the bus, and uploads one period of a sine wave as a stored program, in that order; each step
' returns -1 after its own message box to stop the chain. The start button runs the program and
' enables RecvTimer, whose ticks each read one output voltage into Databuf, advance DataCount and
' repaint the graph. RunFlag marks a running program so init and exit can stop it first, and the
' status, GpAdrsBuf and MyGpibAdrs values are shared by every step.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class CtrlForm
	Inherits System.Windows.Forms.Form
	'**************************************************************************************************
	'Windows系のｲﾍﾞﾝﾄと描画処理に関する宣言
	'  POINTAPI   座標構造体
	'**************************************************************************************************
    Public Structure POINTAPI
        Dim x As Integer
        Dim y As Integer
    End Structure
		
	''' <summary>
	''' Shared error text; each function fills it just before jumping to its ErrExit label, which
	''' shows it.
	''' </summary>
	Private Msg As String
	Private SampFreq As Double
	Private SinFreq As Double
	Private SinMag As Double
	
	''' <summary>
	''' Databuf is declared with upper bound Totalcnt, so it has 101 slots; the timer stops once
	''' DataCount reaches Totalcnt, so only indices 0 to 99 are written.
	''' </summary>
	Public Const Totalcnt As ULong = 100 ' 1データのデータ個数
	
	Public Databuf(Totalcnt) As Double '100個データの値
	Public GpComd As New VB6.FixedLengthString(32)
	Public RecvData As New VB6.FixedLengthString(64)
	''' <summary>
	''' Set to 1 only after the run command succeeds, and cleared whenever the timer stops for good.
	''' </summary>
	Public RunFlag As Short
	''' <summary>
	''' Count of stored readings and also the next write index into Databuf; the graph draws
	''' DataCount-1 segments from it.
	''' </summary>
	Public DataCount As Integer
	
	Public PlotVal As Double
		
	#Region "フォームイベント"
	'****************************************************************************************************
	'   初期画面
	'   機能 : ｺﾏﾝﾄﾞボタンをEnabled=True, 各設定の初期値を設定
	'   戻り : なし
	'****************************************************************************************************
	Private Sub CtrlForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' These defaults pass GetCtrlParam: 25 / 0.5 = 50 sits exactly on the allowed ratio limit.
		ComdInit.Enabled = True
		TextMyGpAdrs.Text = "2"
		TextOtherGpAdrs.Text = "1"
		TextSampFreq.Text = "0.5"
		TextSinFreq.Text = "25"
		TextSinMag.Text = "10"
		
	End Sub
	#End Region
	
	#Region "ボタンイベント"
	
	Private Sub ComdInit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComdInit.Click
		Dim Response As Short
		Dim ErrMsg As String
		
		Me.Cursor = Cursors.WaitCursor '砂時計ｶｰｿﾙを表示
		
		' A running program is stopped before reprogramming; if that stop command fails, RunFlag
		' is cleared and setup is abandoned.
		If RunFlag = 1 Then
			RecvTimer.Enabled = False
			'横河7651にプログラム中止コマンド送信
			status = PCIGPIBAX.gpwrt(GpAdrsBuf, "RU0")
			If status <> 0 Then
				Me.Cursor = Cursors.Default
				ErrMsg = "YG7651にﾌﾟﾛｸﾞﾗﾑ中止ｺﾏﾝﾄﾞ送信ｴﾗｰ"
				Response = MsgBox(ErrMsg, MsgBoxStyle.Critical, "ﾌﾟﾛｸﾞﾗﾑ実行")
				RunFlag = 0
				Exit Sub
			End If
		End If
		
		' Start stays disabled unless all three steps below succeed; a failing step has already
		' shown its message and reset the cursor.
		ComdOutStart.Enabled = False
		
		'制御パラメータ取得
		status = GetCtrlParam()
		If status = -1 Then
			Exit Sub
		End If
		
		'計測器初期設定
		status = InitGpMachine()
		If status = -1 Then
			Exit Sub
		End If
		
		'制御プログラムYG7651に設定
		status = SetProgToYG7651()
		If status = -1 Then
			Exit Sub
		End If
		
		'波形データ配列及びカウンタ初期設定
		DataCount = 0
		
		ComdOutStart.Enabled = True
		
	End Sub
	
	Private Sub ComdOutStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComdOutStart.Click
		Dim Response As Short
		
		' Restarting at 0 makes a new run overwrite Databuf from the beginning and clears the
		' plotted curve on the next paint.
		DataCount = 0
		
		Me.Cursor = Cursors.WaitCursor '砂時計ｶｰｿﾙを表示
		
		'制御プログラム実行
		status = PCIGPIBAX.gpwrt(GpAdrsBuf, "RU2")
		If status <> 0 Then
			Me.Cursor = Cursors.Default
			Msg = "横河7651にﾌﾟﾛｸﾞﾗﾑ実行ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			Response = MsgBox(Msg, MsgBoxStyle.Critical, "ﾌﾟﾛｸﾞﾗﾑ実行")
		Else
			' The 1 ms interval lets ticks follow each other closely, but each tick blocks in
			' GetDataFromYG7651 until the status byte arrives, so the instrument sets the real
			' pace. On failure RunFlag is left unchanged and start stays enabled.
			RecvTimer.Enabled = True
			RecvTimer.Interval = 1
			RunFlag = 1
			
			ComdOutStart.Enabled = False
			Me.Cursor = Cursors.Default
		End If
		
	End Sub
	
	Private Sub RecvTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RecvTimer.Tick
		If Not RecvTimer.Enabled Then
			Exit Sub
		End If
		
		'横河7651から出力データ取得
		status = GetDataFromYG7651(PlotVal)
		' The failing function has already disabled the timer and shown its message; clearing
		' RunFlag keeps exit and init from sending a stop command.
		If status <> 0 Then
			RecvTimer.Enabled = False
			RunFlag = 0
			Exit Sub
		End If
		
		' Repainting the form also repaints GraphRect1, whose Paint handler draws Databuf.
		Me.Refresh()
		
		' Example: after the 100th reading DataCount is 100, so the run ends here.
		If DataCount >= Totalcnt Then
			RecvTimer.Enabled = False
			RunFlag = 0
		End If
		
	End Sub
	
	Private Sub ComdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComdExit.Click
		Me.Cursor = Cursors.WaitCursor
		
		If RunFlag = 1 Then
			'横河7651に制御プログラム中止コマンド送信
			RecvTimer.Enabled = False
			' This status is overwritten by the next call without being checked.
			status = PCIGPIBAX.gpwrt(GpAdrsBuf, "RU0")
		End If
		'リモートモード設定解除
		status = PCIGPIBAX.gplcl("")
		If status <> 0 Then
			IDS_STATUS.Text = "gp_lcl()ｴﾗｰ ERROR:" & Str(status)
		End If
		Me.Cursor = Cursors.Default ' ﾃﾞｨｽﾌﾟﾚｲのｶｰｿﾙ種類を設定
		
		ComdOutStart.Enabled = False
		
		RecvTimer.Enabled = False
		RunFlag = 0
		Me.Close()
		
	End Sub
	#End Region
	
	#Region "制御函数定義"
		
	Public Function GetCtrlParam() As Short
		Dim Response As Short
		
		MyGpibAdrs = Val(TextMyGpAdrs.Text)
		GpAdrsBuf = Val(TextOtherGpAdrs.Text)
		
		' A value of 30 is still accepted; only values above 30 are rejected.
		If MyGpibAdrs > 30 Or CInt(GpAdrsBuf) > 30 Then
			Msg = "GPIBｱﾄﾞﾚｽは 30より小さく設定して下さい！"
			GoTo ErrExit
		End If
		If MyGpibAdrs = GpAdrsBuf Then
			Msg = "GPIBｱﾄﾞﾚｽは重複しないように設定して下さい！"
			GoTo ErrExit
		End If
		
		SinFreq = Val(TextSinFreq.Text)
		If SinFreq >= 3600 Or SinFreq < 1 Then
			Msg = "正弦波周期は(1.0, 3600.0)以内に設定して下さい!"
			GoTo ErrExit
		End If
		
		SampFreq = Val(TextSampFreq.Text)
		If SampFreq < 0.5 Then
			Msg = "ｻﾝﾌﾟﾘﾝｸﾞ周期は0.5秒以上に設定して下さい!"
			GoTo ErrExit
		End If
		' Together these limit SinFreq / SampFreq to 2..50, which is the number of points
		' SetProgToYG7651 uploads. Example: SinFreq 30 with SampFreq 0.5 fails because 30 > 25.
		If SampFreq > 0.5 * SinFreq Or SinFreq > 50 * SampFreq Then
			Msg = "ｻﾝﾌﾟﾘﾝｸﾞ周期は正弦波周期の(1/50, 1/2)以内に設定して下さい!"
			GoTo ErrExit
		End If
		
		SinMag = Val(TextSinMag.Text)
		' Inclusive range; the graph maps ±10 V to its full height.
		If SinMag < 0 Or SinMag > 10 Then
			Msg = "正弦波の振幅は(0, 10)以内に設定して下さい!"
			GoTo ErrExit
		End If
		
		GetCtrlParam = 0
		Exit Function
		
ErrExit: 
		Me.Cursor = Cursors.Default
		Response = MsgBox(Msg, MsgBoxStyle.Critical, "ﾊﾟﾗﾒｰﾀ設定ｴﾗｰ")
		GetCtrlParam = -1
		Exit Function
		
	End Function
	
	Private Function InitGpMachine() As Short
		Dim Response As Short
		
		'GPIB Controller 名 : PCI-GPIB
		status = PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0)
		If status <> 0 Then
			Msg = "GPIBコントローラ初期化エラー"
			GoTo ErrExit
		End If
		
		'GPIB機器クリアコマンド送信
		status = PCIGPIBAX.gpcli()
		If status <> 0 Then
			Msg = "GPIB機器ｸﾘｱｺﾏﾝﾄﾞ実行ｴﾗｰ"
			GoTo ErrExit
		End If
		'GPIB機器リモートコマンド送信
		status = PCIGPIBAX.gpren()
		If status <> 0 Then
			Msg = "GPIB機器にﾘﾓｰﾄｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit
		End If
		'横河7651デバイスクリアコマンド送信
		status = PCIGPIBAX.gpclr(GpAdrsBuf)
		If status <> 0 Then
			Msg = "横河7651にﾃﾞｨﾊﾞｲｽｸﾘｱｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit
		End If
		
		'１ｍｓｅｃ待合せ
		PCIGPIBAX.gpwait(1)
		
		InitGpMachine = 0
		Exit Function
		
ErrExit: 
		Me.Cursor = Cursors.Default
		Response = MsgBox(Msg, MsgBoxStyle.Critical, "GPIB機器初期化ｴﾗｰ")
		InitGpMachine = -1
		Exit Function
		
	End Function
	
	Private Function SetProgToYG7651() As Short
		Dim Totalt As Double
		Dim IntervalComd As New VB6.FixedLengthString(32)
		Dim volt As New VB6.FixedLengthString(16)
		
		Dim i As Double
		Dim refval As Double
		Dim Response As Short
		
		' Example: SampFreq 0.5 gives "PI0.500000".
		IntervalComd.Value = VB6.Format(SampFreq, "0.000000")
		IntervalComd.Value = "PI" & IntervalComd.Value
		
		'横河7651にプログラム設定開始コマンド送信
		status = PCIGPIBAX.gpwrt(GpAdrsBuf, "PRS")
		If status <> 0 Then
			Msg = "横河7651にﾌﾟﾛｸﾞﾗﾑ設定開始ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit
		End If
		
		' Points per period, e.g. 25 / 0.5 = 50, so i runs 0..49. A fractional ratio such as 10 /
		' 0.6 = 16.67 ends the Double loop at i = 15, giving 16 points.
		Totalt = SinFreq / SampFreq
		
		'正弦波の値を計算して機器に設定
		For i = 0 To Totalt - 1
			' 6.283185307 approximates 2π, so the angle is 2π·i·SampFreq/SinFreq. With the
			' defaults, i = 12 gives 10·sin(1.508) ≈ 9.980267.
			refval = SinMag * Math.Sin(6.283185307 * (1 / SinFreq) * (i * SampFreq))
			' Only a value of exactly 10 gets two integer digits; other values, negative ones
			' included, fit "0.000000", e.g. "-9.980267".
			If refval = 10 Then
				volt.Value = VB6.Format(refval, "00.00000")
			Else
				volt.Value = VB6.Format(refval, "0.000000")
			End If
			GpComd.Value = ""
			GpComd.Value = "F1R5S" & volt.Value & "E+0"
			status = PCIGPIBAX.gpwrt(GpAdrsBuf, GpComd.Value)
			If status <> 0 Then
				Msg = "横河7651に出力電圧値設定ｴﾗｰ"
				GoTo ErrExit
			End If
		Next i
		
		'横河7651にプログラム設定終了コマンド送信
		status = PCIGPIBAX.gpwrt(GpAdrsBuf, "PRE")
		If status <> 0 Then
			Msg = "横河7651にﾌﾟﾛｸﾞﾗﾑ設定終了ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit
		End If
		
		'横河7651にインターバル設定コマンド送信
		status = PCIGPIBAX.gpwrt(GpAdrsBuf, IntervalComd.Value)
		If status <> 0 Then
			Msg = "横河7651にｲﾝﾀﾊﾞｰﾙ設定ｴﾗｰ"
			GoTo ErrExit
		End If
		
		'横河7651にスイップ設定しないコマンド送信
		status = PCIGPIBAX.gpwrt(GpAdrsBuf, "SW0")
		If status <> 0 Then
			Msg = "横河7651にｽｲｯﾌﾟ設定ｴﾗｰ"
			GoTo ErrExit
		End If
		
		'制御プログラム実行のときのF1、R5固定初期値設定のコマンド送信
		status = PCIGPIBAX.gpwrt(GpAdrsBuf, "F1R5S+0E")
		If status <> 0 Then
			Msg = "横河7651にﾌﾟﾛｸﾞﾗﾑ実行初期値設定ｴﾗｰ"
			GoTo ErrExit
		End If
		
		'横河7651に出力ＯＮを指令と外部トリガコマンド送信
		status = PCIGPIBAX.gpwrt(GpAdrsBuf, "O1E")
		If status <> 0 Then
			Msg = "横河7651に出力ＯＮ設定またはﾄﾘｶﾞｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit
		End If
		
		'横河7651にステータスサーヴィスリクエスト送信コマンド送信
		status = PCIGPIBAX.gpwrt(GpAdrsBuf, "MS19")
		If status <> 0 Then
			Msg = "横河7651にｽﾃｰﾀｽﾊﾞｲﾄﾏｽｸ送信ｴﾗｰ"
			GoTo ErrExit
		End If
		
		Me.Cursor = Cursors.Default
		SetProgToYG7651 = 0
		Exit Function
		
ErrExit: 
		Me.Cursor = Cursors.Default
		Response = MsgBox(Msg, MsgBoxStyle.Critical, "ﾌﾟﾛｸﾞﾗﾑ実行")
		SetProgToYG7651 = -1
		Exit Function
		
	End Function
	
	Private Function GetDataFromYG7651(ByRef DataVal As Double) As Short
		Dim statusbuf(64) As Short
		Dim RecvValue As String
		Dim i As Short
		Dim Response As Short
		Dim PollStart As Integer
		
		'横河7651に出力コマンド送信
		status = PCIGPIBAX.gpwrt(GpAdrsBuf, "OD")
		If status <> 0 Then
			Msg = "横河7651にﾃﾞｰﾀ出力ｺﾏﾝﾄﾞ送信ｴﾗｰ"
			GoTo ErrExit
		End If
		
		statusbuf(0) = 0
		' Polls until the status byte equals 65, for at most 5 seconds. A failed poll exits
		' early.
		PollStart = Environment.TickCount
		Do While statusbuf(0) <> 65
			status = PCIGPIBAX.gprds(GpAdrsBuf, statusbuf(0))
			If status <> 0 Or Environment.TickCount - PollStart > 5000 Then
				Msg = "横河7651からｽﾃｰﾀｽﾊﾞｲﾄ受信ｴﾗｰ"
				GoTo ErrExit
			End If
		Loop 
		
		RecvData.Value = ""
		status = PCIGPIBAX.gpred(GpAdrsBuf, RecvData.Value, 64)
		If status <> 0 Then
			Msg = "YG7651からﾃﾞｰﾀ受信ｴﾗｰ"
			GoTo ErrExit
		End If
		
		RecvValue = ""
		' Skips the first four characters of the reply and collects the rest up to the first
		' comma, or up to character 63 if there is none; Val then parses the leading number,
		' yielding 0 if none.
		For i = 5 To 63
			
			If Mid(RecvData.Value, i, 1) = "," Then
				Exit For
			Else
				RecvValue = RecvValue & Mid(RecvData.Value, i, 1)
			End If
		Next i 
		
		DataVal = Val(RecvValue)
		
		' The index stays within 0..99 because the timer stops when DataCount reaches Totalcnt.
		Databuf(DataCount) = DataVal
		DataCount = DataCount + 1
		
		LabOutData.Text = "現在電圧値： " & VB6.Format(DataVal, "#0.000000") & " Volt"
		LabCount.Text = "カウンタ：" & Str(DataCount)
		
		GetDataFromYG7651 = 0
		Exit Function
		
ErrExit: 
		' The timer is disabled here so no further tick starts before the caller reacts to -1.
		RecvTimer.Enabled = False
		Response = MsgBox(Msg, MsgBoxStyle.Critical, "ﾌﾟﾛｸﾞﾗﾑ実行")
		GetDataFromYG7651 = -1
		Exit Function
		
	End Function
	#End Region
	
	Private Sub GraphRect1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GraphRect1.Paint
        Dim g As Graphics
        g = e.Graphics

        Dim pen1 As New System.Drawing.Pen(System.Drawing.Color.Yellow, 2)
        Dim Points(2) As POINTAPI
        Dim i As Integer

        ' The pen is disposed on both this exit and the normal one.
        If DataCount = 0 Then pen1.Dispose() : Exit Sub

        ' N readings give N-1 segments, so a single reading draws nothing.
        For i = 0 To DataCount - 2
            ' x = i/Totalcnt·width, so 100 readings span the width. For y with height 200: +10 V
            ' maps to 0 (top), 0 V to 100, and -10 V to 200 (bottom).
            Points(0).x = CInt(i / Totalcnt * GraphRect1.Width)
            Points(0).y = CInt(GraphRect1.Height / 2 - Databuf(i) / 20 * GraphRect1.Height)
            Points(1).x = CInt((i + 1) / Totalcnt * GraphRect1.Width)   ' 次の座標
            Points(1).y = CInt(GraphRect1.Height / 2 - Databuf(i + 1) / 20 * GraphRect1.Height)
            ' 点 Points(0) から Points(1) まで、黄色の線を引く
            g.DrawLine(pen1, Points(0).x, Points(0).y, Points(1).x, Points(1).y)
        Next
        pen1.Dispose()

	End Sub
End Class
