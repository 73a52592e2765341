' Drives a GPIB-connected meter from a Windows form. One button runs a one-time interface setup
' and instrument configuration. A second button starts a 500 ms timer that queries voltage,
' current and power on each tick. Each reply is parsed from fixed character positions and shown as
' text with an engineering prefix, and its current and power values go into two ring buffers that
' share the position g_setpos and the count g_getcount. Every fourth tick the form repaints, and
' the graph panel's paint handler draws a grid and then plots the buffered samples from oldest to
' newest.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Capacity of each sample buffer and the number of samples spanning the graph width; with the
	''' 500 ms timer, a full buffer covers 120 seconds.
	''' </summary>
	Public Const X_RANGE As Short = 240
	
	Public szBuf As String
	
	Public g_cnt As Integer
	Public Totalcnt As Integer
	
	''' <summary>
	''' Total samples taken since measurement started; it never wraps, and it drives the plotted
	''' point count and the axis labels.
	''' </summary>
	Dim g_getcount As Integer
	''' <summary>
	''' Ring-buffer slot for the next sample; it wraps to 0 just before a write, so between calls it
	''' can equal X_RANGE.
	''' </summary>
	Dim g_setpos As Integer
	''' <summary>
	''' Current readings in base units (mantissa times ten to the exponent); the declared bound
	''' gives X_RANGE + 1 elements, but only 0 to X_RANGE - 1 are written.
	''' </summary>
	Dim g_Val1(X_RANGE) As Double
	''' <summary>
	''' Power readings, stored in the same slot as the matching current reading.
	''' </summary>
	Dim g_Val2(X_RANGE) As Double
	''' <summary>
	''' Screen points for the current and power traces, rebuilt from the buffers on every paint.
	''' </summary>
	Dim g_Point1(X_RANGE) As POINTAPI
	Dim g_Point2(X_RANGE) As POINTAPI
	
	Structure POINTAPI
		Dim x As Integer
		Dim y As Integer
	End Structure
	
	
	
	'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
	'　機能：　ＧＰＩＢインタフェースの初期化処理
	'　戻値：　エラーコード
	'　備考：　
	'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
	Private Function MyGpinitialize() As Integer
		
		Dim szTmp As String
		
		'■ インターフェースの初期化
		MyGpibAdrs = 0
		' Each checked step returns its own nonzero code: 1 for interface init, 2 for device
		' clear, 3 for any configuration write, 4 for the readback; the controller, remote,
		' delimiter and timeout calls do not stop the sequence.
		Status = PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0)
		If Status Then
			MyGpinitialize = 1
			Exit Function
		End If
		
		'■ インターフェースをコントローラーインチャージにする
		Status = PCIGPIBAX.gpcli
		
		'■ インターフェースをリモート状態にする
		Status = PCIGPIBAX.gpren
		
		'■ 終端キャラクタ設定(TERM CRLF)
		Status = PCIGPIBAX.gpdelm("t", &H8A)
		
		'■ 終端キャラクタ設定(TERM LF)
		Status = PCIGPIBAX.gpdelm("l", &HA)
		
		'■ I/Oタイムアウト設定(10msec)
		Status = PCIGPIBAX.gptmout(3)
		
		'■ インターフェースのクリア
		GpAdrsBuf = "1"
		' GpAdrsBuf is assigned only here in this form, and MyGpMeasure and IDCANCEL_Click address
		' the device through it, so initialization must run before measuring.
		Status = PCIGPIBAX.gpclr(GpAdrsBuf)
		If Status Then
			MyGpinitialize = 2
			Exit Function
		End If
		
		'■ パラメータの設定
		'*************************************************************
		'計測器のマニュアルに記載されている手順で設定します。
		
		'■ 計測器のリセット
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "*RST")
		If Status Then
			MyGpinitialize = 3
			Exit Function
		End If
		
		'■ 電圧レンジ（オートレンジ）
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "VOLTage:AUTO")
		If Status Then
			MyGpinitialize = 3
			Exit Function
		End If
		
		'■ 電流レンジ（オートレンジ）
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "CURRent:AUTO")
		If Status Then
			MyGpinitialize = 3
			Exit Function
		End If
		
		'■ レスポンスモード切替え（FASTに切替）
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "RESPonse FAST")
		If Status Then
			MyGpinitialize = 3
			Exit Function
		End If
		'*************************************************************
		
		'■ 設定完了まち
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "*OPC?")
		If Status Then
			MyGpinitialize = 3
			Exit Function
		End If
		' Pre-fills a 256-character buffer so gpred has room for the reply; its length is passed
		' as the read limit.
		szTmp = New String(Chr(0), 256)
		Status = PCIGPIBAX.gpred(GpAdrsBuf, szTmp, Len(szTmp))
		If Status Then
			MyGpinitialize = 4
			Exit Function
		End If
		' StrComp in mode 1 compares as text and returns nonzero on any mismatch; a mismatch only
		' shows a message, and the function still returns 0.
		If StrComp(szTmp, "1", 1) Then
			MsgBox("動作完了していません。")
		End If
		MyGpinitialize = 0
	End Function
	
	
	
	
	
	'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
	'　機能：　計測データの取得と表示（０．５秒ごとに実行）
	'　戻値：　エラーコード
	'　備考：
	'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
	Private Function MyGpMeasure() As Integer
		
		Dim szTmp As String
		Dim i As Byte
		Dim TempX As Integer
		Dim TempXV As Integer
		Dim TempXA As Integer
		Dim ptr As Double
		Dim szUnit As String
		Dim strTempX As String
		Dim TempV As Double
		Dim TempA As Double
		Dim TempW As Double
		Dim strTempV As String
		Dim strTempA As String
		Dim strTempW As String
		
		'■ 計測開始コマンドの送信
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "MEASure? V,A,W")
		If Status Then
			MyGpMeasure = 1
			Exit Function
		End If
		
		'■ 計測データの取り込み
		szTmp = New String(Chr(0), 256)
		Status = PCIGPIBAX.gpred(GpAdrsBuf, szTmp, Len(szTmp))
		If Status Then
			MyGpMeasure = 2
			Exit Function
		End If
		' The reply is read by position: the voltage, current and power fields start at characters
		' 3, 16 and 29, ten characters each. Within a field, characters 1 to 7 are the mantissa
		' and 9 to 10 the exponent. CDbl or CInt on non-numeric text raises an exception that is
		' not caught here.
		strTempV = Mid(szTmp, 3, 10)
		strTempA = Mid(szTmp, 16, 10)
		strTempW = Mid(szTmp, 29, 10)
		
		'■ 表示
		'*************************************************************
		'計測器のマニュアルに記載されている手順で表示します。
		For i = 0 To 2
			' One pass per quantity: 0 is voltage, 1 current, 2 power. ptr carries that pass's
			' mantissa into the unit scaling below, and TempX is that field's exponent.
			If i = 0 Then
				strTempX = Mid(strTempV, 1, 7)
				TempV = CDbl(strTempX)
				ptr = TempV
				strTempX = Mid(strTempV, 9, 2)
				TempX = CInt(strTempX)
				TempXV = TempX
			ElseIf i = 1 Then
				strTempX = Mid(strTempA, 1, 7)
				TempA = CDbl(strTempX)
				ptr = TempA
				strTempX = Mid(strTempA, 9, 2)
				TempX = CInt(strTempX)
				TempXA = TempX
				
				' Wrapping before the write keeps the slot within 0 to X_RANGE - 1; g_setpos
				' advances only after power, so the current and power of one reply share a slot.
				If g_setpos >= X_RANGE Then
					g_setpos = 0
				End If
				
				' And binds tighter than Or, so this matches any of the three mantissas paired
				' with exponent 9; such a reading is not stored but repeats the previous slot, or
				' 0 at slot 0.
				If TempA = 999.99 And TempX = 9 Or TempA = 888.88 And TempX = 9 Or TempA = 777.77 And TempX = 9 Then
					
					If g_setpos Then
						g_Val1(g_setpos) = g_Val1(g_setpos - 1)
					Else
						g_Val1(g_setpos) = 0
					End If
				Else
					' Stored in base units, e.g. mantissa 1.5 with exponent -3 stores 0.0015.
					g_Val1(g_setpos) = (TempA) * 10 ^ TempX
				End If
			Else
				strTempX = Mid(strTempW, 1, 7)
				TempW = CDbl(strTempX)
				ptr = TempW
				strTempX = Mid(strTempW, 9, 2)
				TempX = CInt(strTempX)
				
				If g_setpos >= X_RANGE Then
					g_setpos = 0
				End If
				
				If TempW = 999.99 And TempX = 9 Or TempW = 888.88 And TempX = 9 Or TempW = 777.77 And TempX = 9 Then
					
					If g_setpos Then
						g_Val2(g_setpos) = g_Val2(g_setpos - 1)
					Else
						g_Val2(g_setpos) = 0
					End If
				Else
					g_Val2(g_setpos) = (TempW) * 10 ^ TempX
				End If
				
				' Counted once per complete reply, after power, its last field.
				g_getcount = g_getcount + 1
				g_setpos = g_setpos + 1
			End If
			
			'■ 単位の設定
			If TempX < -12 Then
				szUnit = "p"
				ptr = ptr * 10 ^ (TempX + 12)
			ElseIf TempX = -12 Then
				szUnit = "p"
			ElseIf TempX > -12 And TempX < -9 Then
				szUnit = "n"
				ptr = ptr * 10 ^ (TempX + 9)
			ElseIf TempX = -9 Then
				szUnit = "n"
			ElseIf TempX > -9 And TempX < -6 Then
				szUnit = "u"
				ptr = ptr * 10 ^ (TempX + 6)
			ElseIf TempX = -6 Then
				szUnit = "u"
			ElseIf TempX > -6 And TempX < -3 Then
				szUnit = "m"
				ptr = ptr * 10 ^ (TempX + 3)
			ElseIf TempX = -3 Then
				szUnit = "m"
			ElseIf TempX > -3 And TempX < 3 Then
				szUnit = ""
				ptr = ptr * 10 ^ TempX
			ElseIf TempX = 3 Then
				szUnit = "k"
			ElseIf TempX > 3 And TempX < 6 Then
				szUnit = "k"
				ptr = ptr * 10 ^ (TempX - 3)
			ElseIf TempX = 6 Then
				szUnit = "M"
			ElseIf TempX > 6 And TempX < 9 Then
				szUnit = "M"
				ptr = ptr * 10 ^ (TempX - 6)
			ElseIf TempX = 9 Then
				szUnit = "G"
			ElseIf TempX > 9 And TempX < 12 Then
				szUnit = "G"
				ptr = ptr * 10 ^ (TempX - 9)
			ElseIf TempX = 12 Then
				szUnit = "T"
			ElseIf TempX > 12 Then
				szUnit = "T"
				ptr = ptr * 10 ^ (TempX - 12)
			Else
				szUnit = ""
			End If
			
			'■ 計測値の表示
			If i = 0 Then
				' Sentinel readings show dashes instead of a value; otherwise ##0.### prints up to
				' three decimals.
				If TempV = 999.99 And TempX = 9 Or TempV = 888.88 And TempX = 9 Or TempV = 777.77 And TempX = 9 Then
					Me.IDT_VAL1.Text = "電圧： ------"
				Else
					Me.IDT_VAL1.Text = "電圧： " & VB6.Format(ptr, "##0.###") & "[" & szUnit & "V]"
				End If
			ElseIf i = 1 Then
				If TempA = 999.99 And TempX = 9 Or TempA = 888.88 And TempX = 9 Or TempA = 777.77 And TempX = 9 Then
					Me.IDT_VAL2.Text = "電流： ------"
				Else
					Me.IDT_VAL2.Text = "電流： " & VB6.Format(ptr, "##0.###") & "[" & szUnit & "A]"
				End If
			Else
				If TempW = 999.99 And TempX = 9 Or TempW = 888.88 And TempX = 9 Or TempW = 777.77 And TempX = 9 Then
					Me.IDT_VAL3.Text = "電力： ------"
				Else
					Me.IDT_VAL3.Text = "電力： " & VB6.Format(ptr, "##0.###") & "[" & szUnit & "W]"
				End If
			End If
		Next 
		'*************************************************************
		
		MyGpMeasure = 0
	End Function
	
	''' <summary>
	''' Plots the buffered current (red) and power (blue) as polylines with the newest sample at the
	''' right edge, then updates the time labels; called from IDP_GRAPH_Paint with that event's
	''' Graphics, and it always returns 0.
	''' </summary>
	Private Function DrawGraph(ByVal grph As System.Drawing.Graphics) As Integer
		'=========================================================
		'   Pensの作成
		'=========================================================
		
		Dim redPen, bluePen As System.Drawing.Pen
		Dim redColor, blueColor As System.Drawing.Color
		Dim i, j, k As Integer
		redColor = System.Drawing.Color.FromArgb(132, 35, 29)
		redPen = New System.Drawing.Pen(redColor, 2)
		blueColor = System.Drawing.Color.FromArgb(0, 73, 107)
		bluePen = New System.Drawing.Pen(blueColor, 2)
		
		Dim W, H As Integer
		W = Me.IDP_GRAPH.ClientRectangle.Width
		H = IDP_GRAPH.ClientRectangle.Height
		
		Dim xset As Integer
		Dim mins As Double
		
		
		' Points to plot: every sample until the buffer fills, then X_RANGE.
		If g_getcount > X_RANGE Then
			xset = X_RANGE
		Else
			xset = g_getcount
		End If
		
		If xset > 0 Then
			'=========================================================
			'   ポイントをセットする
			'=========================================================
			
			For i = 0 To xset - 1
				For j = 0 To 1
					'=========================================================
					'   Y座標を計算
					'=========================================================
					If j = 0 Then
						mins = 0.001
						' Right-aligns the trace: * binds before \, so W*(offset+i) is divided by
						' X_RANGE. With W = 480 and 10 samples, point 0 lands at 480*230\240 = 460
						' and point 9 at 478.
						g_Point1(i).x = W * ((X_RANGE - xset) + i) \ X_RANGE
						
						If xset < X_RANGE Then
							
							' Y runs from 0 at the bottom to 0.001 at the top: with H = 200, a
							' value of 0.0005 maps to 200 - 100 = 100, and larger values land
							' above the panel. Before the buffer fills, g_setpos equals the sample
							' count, so this index is simply i.
							g_Point1(i).y = CInt(H - ((g_Val1(g_setpos - xset + i) * H) / mins))
						Else
							
							' Once the buffer is full, g_setpos is the oldest slot, so points read
							' upward and wrap: with g_setpos = 5, point 0 is slot 5, point 234 is
							' slot 239 and point 235 is slot 0. When g_setpos equals X_RANGE,
							' every point takes the else branch and reads slot i.
							If (g_setpos + i) < xset Then
								g_Point1(i).y = CInt(H - ((g_Val1(g_setpos + i) * H) / mins))
							Else
								
								g_Point1(i).y = CInt(H - ((g_Val1(g_setpos - xset + i) * H) / mins))
							End If
						End If
					Else
						' Power uses the same 0 to 0.001 scale and the same slot order as current.
						mins = 0.001
						g_Point2(i).x = W * ((X_RANGE - xset) + i) \ X_RANGE
						
						If xset < X_RANGE Then
							g_Point2(i).y = CInt(H - ((g_Val2(g_setpos - xset + i) * H) / mins))
						Else
							If (g_setpos + i) < xset Then
								g_Point2(i).y = CInt(H - ((g_Val2(g_setpos + i) * H) / mins))
							Else
								g_Point2(i).y = CInt(H - ((g_Val2(g_setpos - xset + i) * H) / mins))
							End If
						End If
					End If
				Next 
			Next 
			
			'前のデータとデータを結ぶ
			For k = 0 To xset - 2
				grph.DrawLine(redPen, g_Point1(k).x, g_Point1(k).y, g_Point1(k + 1).x, g_Point1(k + 1).y)
				grph.DrawLine(bluePen, g_Point2(k).x, g_Point2(k).y, g_Point2(k + 1).x, g_Point2(k + 1).y)
			Next 
		End If
		
		If g_getcount Then
			' Integer division sets the label: 8 samples give (2 - 1) * 2 = 2 and 12 give 4. Once
			' more than X_RANGE samples exist, the left label is 120 seconds less.
			Me.IDT_XMAX.Text = Str((g_getcount \ 4 - 1) * 2) & " 秒"
			If g_getcount > X_RANGE Then
				Me.IDT_XMIN.Text = Str((g_getcount \ 4 - 1) * 2 - 120) & " 秒"
			End If
		End If
		
		redPen.Dispose()
		bluePen.Dispose()
		DrawGraph = 0
	End Function
	
	''' <summary>
	''' Keeps the timer off and the buffers empty until the measure button starts sampling.
	''' </summary>
	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
		'　機能：　ダイアログの初期設定
		'　備考：
		'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
		
		Timer1.Enabled = False
		g_getcount = 0
		g_setpos = 0
		
	End Sub
	
	Private Sub IDB_INIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_INIT.Click
		'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
		'　機能：　初期化ボタンを押下した場合
		'　備考：
		'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
		
		Dim ret As Integer
		' A nonzero code is shown and leaves the status text unchanged.
		ret = MyGpinitialize
		If ret <> 0 Then
			MsgBox("Initialize error: " & Str(ret))
			Exit Sub
		End If
		
		Me.IDT_STATUS.Text = "初期化終了"
	End Sub
	
	''' <summary>
	''' One button both starts and stops, chosen by its caption; starting resets the count, write
	''' slot and axis labels, so the buffer refills from slot 0.
	''' </summary>
	Private Sub IDB_MEAS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_MEAS.Click
		'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
		'　機能：　測定ボタンを押下した場合
		'　備考：　計測をトリガーする場合は、ここから行う
		'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
		
		If StrComp(Me.IDB_MEAS.Text, "測定", 1) = 0 Then
			
			g_getcount = 0
			g_setpos = 0
			
			Me.IDT_XMIN.Text = ""
			Me.IDT_XMAX.Text = ""
			
			Me.IDB_MEAS.Text = "停止"
			Me.IDT_STATUS.Text = "測定開始"
			
			' Tick is raised on the UI thread, so no tick runs before this handler also sets the
			' 500 ms interval.
			Timer1.Enabled = True
			
			Me.Timer1.Interval = 500
		Else
			Me.IDB_MEAS.Text = "測定"
			Me.IDT_STATUS.Text = "測定終了"
			
			Timer1.Enabled = False
		End If
	End Sub
	
	Private Sub IDCANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDCANCEL.Click
		'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
		'　機能：　終了ボタンを押下した場合
		'　備考：
		'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
		Timer1.Enabled = False
		
		' Returns the device to local control before closing; the returned status is not checked.
		PCIGPIBAX.gplcl(GpAdrsBuf)
		
		Me.Close()
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
		'　機能：　０．５秒ごとに実行
		'　備考：　０．５秒ごとに処理を行う場合は、ここに記述
		'＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝
		
		Dim ret As Integer
		' A measurement error stops the timer and restores the start caption, so the next click
		' restarts with an empty buffer.
		ret = MyGpMeasure
		If ret <> 0 Then
			Me.IDB_MEAS.Text = "測定"
			
			Timer1.Enabled = False
			
			MsgBox("Measure error: " & Str(ret))
			Exit Sub
		End If
		
		
		' Repaints every fourth sample, i.e. every 2 seconds at 500 ms; Refresh raises the graph
		' panel's Paint, which calls DrawGraph.
		If (g_getcount Mod 4) = 0 Then
			Me.Refresh()
		End If
		
		
		Me.IDT_STATUS.Text = "測定中・・・"
	End Sub
	
	Private Sub IDP_GRAPH_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles IDP_GRAPH.Paint
		'=========================================================
		'   ピクチャーボックスを塗りつぶす
		'=========================================================
		Dim grph As System.Drawing.Graphics
		Dim brs As System.Drawing.SolidBrush
		Dim rect As System.Drawing.Rectangle
		Dim num, i As Integer
		'=========================================================
		'   Graphicオブジェクトを取得
		'=========================================================
		grph = e.Graphics
		' Grid bands in each direction.
		num = 5
		
		'=========================================================
		'   Brushsの作成
		'=========================================================
		brs = New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(100, 150, 150, 150))
		
		'=========================================================
		'   Pensの作成
		'=========================================================
		Dim blackPen, grayPen As System.Drawing.Pen
		Dim grayColor As System.Drawing.Color
		
		blackPen = New System.Drawing.Pen(System.Drawing.Color.Black, 2)
		grayColor = System.Drawing.Color.FromArgb(170, 170, 170)
		grayPen = New System.Drawing.Pen(grayColor, 2)
		
		'=========================================================
		'   四角形を塗る
		'=========================================================
		rect.X = 0
		rect.Y = 0
		rect.Width = IDP_GRAPH.Width
		rect.Height = IDP_GRAPH.Height
		grph.FillRectangle(brs, rect)
		'=========================================================
		'   縦の線を5ラインにする
		'=========================================================
		blackPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
		' Draws num - 1 dotted horizontal lines at Height * i / num, e.g. y = 40, 80, 120, 160 on
		' a 200-pixel panel; the next loop does the same vertically.
		For i = 1 To num - 1
			grph.DrawLine(blackPen, rect.X, CInt(rect.Height * i / num), rect.Width, CInt(rect.Height * i / num))
		Next 
		
		'=========================================================
		'   横の線を5ラインにする
		'=========================================================
		For i = 1 To num - 1
			grph.DrawLine(blackPen, CInt(rect.Width * i / num), rect.Y, CInt(rect.Width * i / num), rect.Height)
		Next 
		
		'=========================================================
		'   ポイントをセットする
		'=========================================================
		Call DrawGraph(grph)
		brs.Dispose()
		blackPen.Dispose()
		grayPen.Dispose()
	End Sub
	
	''' <summary>
	''' Fills the panel with the current trace's red at alpha 100, a legend swatch matching redPen
	''' in DrawGraph.
	''' </summary>
	Private Sub IDP_BAR1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles IDP_BAR1.Paint
		Dim rect As System.Drawing.Rectangle
		Dim grph As System.Drawing.Graphics
		Dim brs As System.Drawing.SolidBrush
		
		'=========================================================
		'   Graphicオブジェクトを取得
		'=========================================================
		grph = e.Graphics
		
		'=========================================================
		'   Brushsの作成
		'=========================================================
		brs = New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(100, 132, 35, 29))
		
		'=========================================================
		'   四角形を塗る
		'=========================================================
		rect.X = 0
		rect.Y = 0
		rect.Width = IDP_BAR1.Width
		rect.Height = IDP_BAR1.Height
		grph.FillRectangle(brs, rect)
		brs.Dispose()
	End Sub
	
	''' <summary>
	''' Same as IDP_BAR1_Paint, in the power trace's blue.
	''' </summary>
	Private Sub IDP_BAR2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles IDP_BAR2.Paint
		Dim rect As System.Drawing.Rectangle
		Dim grph As System.Drawing.Graphics
		Dim brs As System.Drawing.SolidBrush
		
		'=========================================================
		'   Graphicオブジェクトを取得
		'=========================================================
		grph = e.Graphics
		
		'=========================================================
		'   Brushsの作成
		'=========================================================
		brs = New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(100, 0, 73, 107))
		
		'=========================================================
		'   四角形を塗る
		'=========================================================
		rect.X = 0
		rect.Y = 0
		rect.Width = IDP_BAR2.Width
		rect.Height = IDP_BAR2.Height
		grph.FillRectangle(brs, rect)
		brs.Dispose()
	End Sub
End Class
