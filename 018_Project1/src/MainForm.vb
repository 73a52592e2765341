' Drives a GPIB instrument through the PCIGPIBAX library. The init button sets up the bus and the
' device. The send button passes one command or query to the device. The waveform button
' configures an 8-bit binary transfer, waits for an SRQ, reads the curve and the scaling values,
' and then shows the graph form. The CSV button writes the scaled samples to a file. Buttons are
' enabled in that order, so the device address, the sample buffer and the scaling values are set
' before a later step uses them. SendCommand and SendQuery wrap gpwrt and gpred and return their
' codes, and each checked step jumps to its quit label on a non-zero code.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class MainForm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Passed as the style argument of VB6.ShowForm, where 1 shows the graph form modally.
	''' </summary>
	Const Modal_Renamed As Short = 1
	Const Modeless As Short = 0
	
	<STAThread()> _
	Public Shared Sub Main()
		' Runs the default MainForm instance as the application's message loop. STAThread is
		' needed for the file dialog.
		System.Windows.Forms.Application.Run(MainForm)
	End Sub
	
	
	
	'; CSV保存
	Private Sub IDB_CSVSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_CSVSAVE.Click
		Dim SaveFile As String
		Dim PntData As String
		Dim i As Integer
		
		CommonDialog1Save.FileName = "sample.csv"
		CommonDialog1Save.DefaultExt = "csv"
		CommonDialog1Save.Title = "データ保存"
		CommonDialog1Save.InitialDirectory = My.Application.Info.DirectoryPath
		CommonDialog1Save.OverwritePrompt = True
		CommonDialog1Save.Filter = "csv files(*.csv)|*.csv|All files (*.*)|*.*"
		' Cancel jumps to quit before any file is opened.
		If CommonDialog1Save.ShowDialog = Windows.Forms.DialogResult.Cancel Then GoTo Quit 'キャンセルボタン押下
		SaveFile = CommonDialog1Save.FileName
		
		' File number 1 is fixed. Output mode replaces an existing file, which the dialog has
		' already asked the user to confirm.
		FileOpen(1, SaveFile, OpenMode.Output, OpenAccess.Write)
		PntData = "Time,Volt"
		PrintLine(1, Trim(PntData))
		For i = 0 To DataLen - 1
			' Time is (i - pt_off) * xincr and volt is (raw - yoff) * ymult + yzero, using values
			' set by the waveform handler. Example: with i=10, pt_off=0 and xincr=1E-6 the time is
			' 1.00E-05; with raw=-20, yoff=0, ymult=0.04 and yzero=0 the volt is -8.00E-01.
			PntData = VB6.Format((i - pt_off) * xincr, "0.00E+00") & "," & VB6.Format(((DataBuf1(i) - yoff) * ymult + yzero), "0.00E+00")
			PrintLine(1, Trim(PntData))
		Next 
		FileClose(1)
		
quit: 
		
	End Sub
	
	
	'; GPIB初期化
	Private Sub IDB_INIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_INIT.Click
		Dim i As Integer
		Dim WrBuf(64) As Short
		Dim QueryBuf As String
		Dim RecvBuf As String
		Dim ErCode As Integer
		
		' The address is read only here and kept for every later call, so editing the box has no
		' effect until init is pressed again.
		GpAdrsBuf = IDE_GPADRS.Text
		
		' MyGpibAdrs is set to 0 in MainForm_Load.
		ErCode = PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0) ' GPIB初期化
		If ErCode <> 0 Then
			MsgBox("PCIGPIBAX.gpinit() error: " & Str(ErCode), MsgBoxStyle.OKOnly, "初期化")
			GoTo Quit
		End If
		' GPIB初期化設定
		PCIGPIBAX.gptmout(5) ' タイムアウト時間設定
		PCIGPIBAX.gpdelm("t", 10)
		PCIGPIBAX.gpdelm("l", 10)
		
		' 全てのデバイスを選択
		PCIGPIBAX.gpcli()
		' GPIBの制御権を獲得
		PCIGPIBAX.gpren()
		
		'ｸﾘｱｰ
		ErCode = PCIGPIBAX.gpclr(GpAdrsBuf) ' GPIBアドレスをクリア
		If ErCode <> 0 Then
			MsgBox("PCIGPIBAX.gpclr() error: " & Str(ErCode), MsgBoxStyle.OKOnly, "初期化")
			GoTo Quit
		End If
		
		' エラーステータスを読む
		QueryBuf = "*ESR?"
		' The buffer is filled with 255 NUL characters so the read has room, and its length is
		' passed as the size. Unused positions stay NUL after the reply.
		RecvBuf = New String(Chr(0), 255)
		ErCode = SendQuery(GpAdrsBuf, QueryBuf, RecvBuf, Len(RecvBuf))
		If ErCode <> 0 Then
			MsgBox("SendQuery[" & QueryBuf & "] error: " & Str(ErCode), MsgBoxStyle.OKOnly, "初期化")
			GoTo Quit
		End If
		
		'; 波形データを格納するために、すべてのチャネルをオフにする
		For i = 0 To 3
			QueryBuf = "SELECT:CH" & Trim(Str(i + 1)) & " OFF"
			ErCode = SendCommand(GpAdrsBuf, QueryBuf)
			If ErCode <> 0 Then
				MsgBox("SendCommand[" & QueryBuf & "] error: " & Str(ErCode), MsgBoxStyle.OKOnly, "初期化")
				GoTo Quit
			End If
		Next 
		
		'; すべてのイベントに対するSRQを無効にする
		QueryBuf = "*SRE 0"
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			MsgBox("SendCommand[" & QueryBuf & "] error: " & Str(ErCode), MsgBoxStyle.OKOnly, "初期化")
			GoTo Quit
		End If
		
		' These buttons are enabled only after every init step succeeds, so any failure leaves
		' them disabled.
		IDB_TXDATA.Enabled = True
		IDB_WAVE.Enabled = True
		
quit: 
	End Sub
	
	Private Sub IDB_TXDATA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_TXDATA.Click
		Dim QueryBuf As String
		Dim ErCode As Integer
		Dim RecvBuf As String
		
		IDE_TXDATA.Text = ""
		IDE_RXDATA.Text = ""
		
		QueryBuf = IDC_TXDATA.Text
		' Text ending in "?" is sent and its reply read, for example "*IDN?". Any other text is
		' only written, for example "*CLS".
		If VB.Right(QueryBuf, 1) <> "?" Then
			ErCode = SendCommand(GpAdrsBuf, QueryBuf)
			If ErCode <> 0 Then
				MsgBox("コマンド送信エラー: " & Str(ErCode), MsgBoxStyle.OKOnly, "コマンド送信")
				GoTo Quit
			Else
				IDE_TXDATA.Text = QueryBuf
			End If
		Else
			RecvBuf = New String(Chr(0), 255)
			ErCode = SendQuery(GpAdrsBuf, QueryBuf, RecvBuf, Len(RecvBuf))
			If ErCode <> 0 Then
				MsgBox("データ受信エラー: " & Str(ErCode), MsgBoxStyle.OKOnly, "コマンド送信")
				GoTo Quit
			Else
				IDE_TXDATA.Text = QueryBuf
				IDE_RXDATA.Text = RecvBuf
			End If
		End If
quit: 
	End Sub
	
	'******************************************
	' 波形取り込み
	'******************************************
	Private Sub IDB_WAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_WAVE.Click
		Dim i As Integer
		Dim QueryBuf As String
		Dim ErCode As Integer
		Dim RecvBuf As String
		Dim pos0, pos1, pos2 As Integer
		Dim RecLen As Integer
		Dim VDiv, TDiv As Single
		
		IDS_WAVESTATUS.Text = ""
		IDS_VDIV1.Text = ""
		IDS_TDIV.Text = ""
		
		'; 1つの8ビットワードでのデータ
		QueryBuf = "DATA:WIDTH 1"
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendCommand[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		'; バイナリ転送
		QueryBuf = "DATA:ENCDG SRIBINARY"
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendCommand[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		'; 測定するチャネル
		QueryBuf = "DATA:SOURCE " & IDC_CH.Text
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendCommand[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		'; 始まり
		QueryBuf = "DATA:START 1"
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendCommand[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		'; 測定するチャネル
		QueryBuf = "SELECT:" & IDC_CH.Text & " ON"
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendCommand[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		'; レコードのサイズをチェック
		QueryBuf = "HEADER OFF;HOR:RECO?"
		RecvBuf = New String(Chr(0), 255)
		ErCode = SendQuery(GpAdrsBuf, QueryBuf, RecvBuf, Len(RecvBuf))
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendQuery[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		' HEADER OFF makes the reply a bare number. CShort raises an overflow for a record length
		' above 32767.
		RecLen = CShort(RecvBuf)
		
		'; 受信するデータのバイトを決定する
		QueryBuf = "DATA:STOP " & Str(RecLen)
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendCommand[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		' RcvWaveForm sizes this buffer again from the byte count in the transferred block.
		ReDim DataBuf1(RecLen)
		
		'; 取得が完了したときに、SRQを起こす
		QueryBuf = "DESE 1;*ESE 1;*SRE 32"
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendCommand[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		' Single-sequence mode makes ACQUIRE:STATE ON in RcvWaveForm capture once and stop.
		QueryBuf = "ACQUIRE:STOPAFTER SEQ"
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendCommand[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		'; ヘッダーをオフにする
		QueryBuf = "HEADER OFF"
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendCommand[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		IDS_WAVESTATUS.Text = "波形取込みの設定を完了しました"
		' Lets the label repaint before the blocking transfer starts.
		System.Windows.Forms.Application.DoEvents()
		
		'; Rcv WaveForm 波形を転送する
		ErCode = RcvWaveForm(CShort(IDC_CH.SelectedIndex + 1))
		' On failure RcvWaveForm has already written the reason to the status label.
		If ErCode <> 0 Then GoTo Quit
		
		'; 能率を上げるVBの中に2限りのデータを入れる
		For i = 0 To DataLen - 1
			' Turns an unsigned byte into a signed value from -128 to 127. For example, 200
			' becomes -56.
			If DataBuf1(i) > 127 Then
				DataBuf1(i) = CShort(DataBuf1(i) - 256)
			End If
		Next 
		
		
		IDS_WAVESTATUS.Text = "波形取込みを完了しました｡"
		'; V/div と s/div を得る
		QueryBuf = "DATA:SOURCE " & IDC_CH.Text & ";:HEADER OFF;:WFMPRE:" & IDC_CH.Text & ":YOFF?;YMULT?;YZERO?;XINCR?;PT_OFF?"
		
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendCommand[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		'; 5つの値を得る
		RecvBuf = New String(Chr(0), 255)
		ErCode = PCIGPIBAX.gpred(GpAdrsBuf, RecvBuf, Len(RecvBuf))
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "PCIGPIBAX.gpred() error: " & Str(ErCode)
			GoTo Quit
		End If
		
		'; 値を抽出するためにグローバルの単精度小数(singleらしい)を使用する
		pos0 = InStr(1, RecvBuf, ";", CompareMethod.Text)
		yoff = CSng(Mid(RecvBuf, 1, pos0 - 1))
		pos1 = InStr(pos0 + 1, RecvBuf, ";", CompareMethod.Text)
		ymult = CSng(Mid(RecvBuf, pos0 + 1, pos1 - 1 - pos0))
		pos2 = InStr(pos1 + 1, RecvBuf, ";", CompareMethod.Text)
		yzero = CSng(Mid(RecvBuf, pos1 + 1, pos2 - 1 - pos1))
		pos1 = InStr(pos2 + 1, RecvBuf, ";", CompareMethod.Text)
		xincr = CSng(Mid(RecvBuf, pos2 + 1, pos1 - 1 - pos2))
		' Only one character after the fourth semicolon is read, so a reply of "0" gives pt_off =
		' 0.
		pt_off = CShort(CSng(Mid(RecvBuf, pos1 + 1, 1)))
		
		'; 解像度、デフォルト：32768を得る
		QueryBuf = "WFMPRE:WFID?"
		RecvBuf = New String(Chr(0), 255)
		ErCode = SendQuery(GpAdrsBuf, QueryBuf, RecvBuf, Len(RecvBuf))
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendQuery[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		' The fields are separated by commas. Each number starts two characters past its comma,
		' and the last five characters before the next comma are dropped. Example: with pos1=20
		' and pos2=35, VDiv is Mid(22, 35-6-21=8), which is characters 22-29.
		pos0 = InStr(1, RecvBuf, ",", CompareMethod.Text)
		pos1 = InStr(pos0 + 1, RecvBuf, ",", CompareMethod.Text)
		pos2 = InStr(pos1 + 1, RecvBuf, ",", CompareMethod.Text)
		VDiv = CSng(Mid(RecvBuf, pos1 + 2, pos2 - 6 - (pos1 + 1)))
		pos1 = InStr(pos2 + 1, RecvBuf, ",", CompareMethod.Text)
		TDiv = CSng(Mid(RecvBuf, pos2 + 2, pos1 - 6 - (pos2 + 1)))
		
		IDS_VDIV1.Text = VB6.Format(VDiv, "0.00E+00")
		IDS_TDIV.Text = VB6.Format(TDiv, "0.00E+00")
		
		IDB_CSVSAVE.Enabled = True
		
		' Closes a graph that is already open, so the form can be placed and shown again.
		If GraphForm.Visible = True Then
			GraphForm.Close()
		End If
		' Places the graph form against the right edge of the main form.
		GraphForm.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Me.Width))
		GraphForm.Top = Me.Top
		' The form is modal, so this handler returns only after the graph is closed.
		VB6.ShowForm(GraphForm, Modal_Renamed, Me)
quit: 
	End Sub
	
	''' <summary>
	''' Returns 1 unless every checked step succeeds, in which case it returns NO_ERROR. It starts
	''' the acquisition, waits for the SRQ and reads the status byte, then requests CURVE?. It reads
	''' the block header "#n", then n count digits, then DataLen+1 data bytes, filling DataLen and
	''' DataBuf1.
	''' </summary>
	Private Function RcvWaveForm(ByVal ch As Short) As Short
		Dim i, sp As Integer
		Dim RdBuf1(16) As Short
		Dim RdBuf2(64) As Short
		Dim QueryBuf As String
		Dim ErCode As Integer
		Dim RecvBuf As String
		
		RcvWaveForm = 1
		IDS_WAVESTATUS.Text = "波形を転送しています｡"
		'; 信号を起こす状態変数
		QueryBuf = "*CLS"
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		QueryBuf = "ACQUIRE:STATE ON"
		ErCode = SendCommand(GpAdrsBuf, QueryBuf) '; 獲得がしっかり行われる
		QueryBuf = "*OPC"
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendCommand[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		'; 待ち受けSRQ割り込み信号
		ErCode = PCIGPIBAX.gpwsrqb(3)
		If ErCode <> 0 Then
			MsgBox("SRQ未受信です。", MsgBoxStyle.OKOnly, "")
		End If
		
		'; SRQのステータスバイトを読み取る
		ErCode = PCIGPIBAX.gprds(GpAdrsBuf, RdBuf2(0))
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "gp_rds() error: " & Str(ErCode)
			GoTo Quit
		End If
		' &H60 is 64 (request service) plus 32 (event status). Any other value only shows a
		' warning.
		If RdBuf2(0) <> &H60S Then
			MsgBox("SRQが異常です。ステータスバイト: 0x" & Hex(RdBuf2(0)), MsgBoxStyle.OKOnly, "")
		End If
		
		QueryBuf = "CURVE?"
		ErCode = SendCommand(GpAdrsBuf, QueryBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "SendCommand[" & QueryBuf & "] error: " & Str(ErCode)
			GoTo Quit
		End If
		
		System.Windows.Forms.Application.DoEvents()
		
		ErCode = PCIGPIBAX.gptfrinit(GpAdrsBuf)
		If ErCode <> 0 Then
			IDS_WAVESTATUS.Text = "PCIGPIBAX.gptfrinit() error: " & Str(ErCode)
			GoTo Quit
		End If
		' The first two bytes are '#' and the digit count. Code 24 is treated like 0 on each of
		' these reads.
		ErCode = PCIGPIBAX.gptfrins(2, RdBuf1(0))
		If (ErCode <> 0) And (ErCode <> 24) Then
			PCIGPIBAX.gptfrend()
			IDS_WAVESTATUS.Text = "PCIGPIBAX.gptfrins() error: " & Str(ErCode)
			GoTo Quit
		End If
		
		' Example: the header "#42500" gives sp=4, the next read returns "2500", and DataLen
		' becomes 2500.
		sp = CInt(Val(Chr(RdBuf1(1)))) '2バイト目が数値情報の桁数を示す
		ErCode = PCIGPIBAX.gptfrins(sp, RdBuf1(0))
		If (ErCode <> 0) And (ErCode <> 24) Then
			PCIGPIBAX.gptfrend()
			IDS_WAVESTATUS.Text = "PCIGPIBAX.gptfrins() error: " & Str(ErCode)
			GoTo Quit
		End If
		
		RecvBuf = New String(Chr(0), 255)
		For i = 0 To sp - 1
			Mid$(RecvBuf, i + 1, 1) = Chr(RdBuf1(i))
		Next 
		DataLen = CInt(RecvBuf)  '読込データ速2500
		ReDim DataBuf1(DataLen + 1) 'DataLen + 1で初期化
		ReDim DataBuf2(DataLen + 1)
		' Reads DataLen+1 bytes into DataBuf1 from element 0. The extra byte is the terminator
		' after the samples.
		ErCode = PCIGPIBAX.gptfrins(DataLen + 1, DataBuf1(0)) '; 速2500bytes + "CrLf" = 2502bytes
		If (ErCode <> 0) And (ErCode <> 24) Then
			PCIGPIBAX.gptfrend()
			IDS_WAVESTATUS.Text = "PCIGPIBAX.gptfrins() error: " & Str(ErCode)
			GoTo Quit
		End If
		
		' gptfrend is called here on success and before quit on each error after gptfrinit.
		PCIGPIBAX.gptfrend()
		
		IDS_WAVESTATUS.Text = "波形データの転送を完了しました｡"
		RcvWaveForm = NO_ERROR
quit: 
		
	End Function
	
	Private Sub IDCANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDCANCEL.Click
		' Cancel uses the same exit path as Pend.
		Pend_Click(Pend, New System.EventArgs())
	End Sub
	
	Public Sub Pend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pend.Click
		'; オフラインへ設定する
		PCIGPIBAX.gplcl(GpAdrsBuf)
		PCIGPIBAX.gplcl("")
		GraphForm.Close()
		Me.Close()
	End Sub
	
	
	''' <summary>
	''' Returns gpwrt's code, which callers treat as success only when it is 0.
	''' </summary>
	Private Function SendCommand(ByVal GpAdrs As String, ByVal Cmd As String) As Integer
		Dim ErCode As Integer
		ErCode = PCIGPIBAX.gpwrt(GpAdrs, Cmd)
		SendCommand = ErCode
	End Function
	
	''' <summary>
	''' Writes the command and then reads the reply into pBuf, which the caller pre-sizes to bufLen
	''' characters.
	''' </summary>
	Private Function SendQuery(ByVal GpAdrs As String, ByVal Cmd As String, ByRef pBuf As String, ByVal bufLen As Integer) As Integer
		Dim ErCode, ReadCode As Integer
		ErCode = PCIGPIBAX.gpwrt(GpAdrs, Cmd)
		If ErCode <> 0 Then
			' On a write failure the read is skipped and the write code is returned.
			SendQuery = ErCode
			Exit Function
		End If
		
		ReadCode = PCIGPIBAX.gpred(GpAdrs, pBuf, bufLen)
		SendQuery = ReadCode
	End Function
	
	''' <summary>
	''' Same write-then-read pattern as SendQuery, with the read going through gptfrin.
	''' </summary>
	Private Function SendQueryforBinary(ByVal GpAdrs As String, ByVal Cmd As String, ByRef pBuf As String, ByVal bufLen As Integer) As Integer
		Dim ErCode, ReadCode As Integer
		ErCode = PCIGPIBAX.gpwrt(GpAdrs, Cmd)
		If ErCode <> 0 Then
			SendQueryforBinary = ErCode
			Exit Function
		End If
		
		ReadCode = PCIGPIBAX.gptfrin(GpAdrs, bufLen, CShort(pBuf))
		SendQueryforBinary = ReadCode
	End Function
	
	Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'; DataNo 0: IDN? (ID? ではない)
		'; DataNo 1: Set auto scale パラメータ変更通知
		VB6.SetItemString(IDC_TXDATA, 0, "*IDN?")
		VB6.SetItemString(IDC_TXDATA, 1, "AUTOSET EXECUTE")
		
		VB6.SetItemString(IDC_TXDATA, 2, "ID?")
		VB6.SetItemString(IDC_TXDATA, 3, "*CLS")
		VB6.SetItemString(IDC_TXDATA, 4, "*RST")
		VB6.SetItemString(IDC_TXDATA, 5, "*TST?")
		VB6.SetItemString(IDC_TXDATA, 6, "CLEARMENU")
		VB6.SetItemString(IDC_TXDATA, 7, "TRIGGER:A?")
		VB6.SetItemString(IDC_TXDATA, 8, "TRIGGER:A:EDGE:SOURCE CH1")
		VB6.SetItemString(IDC_TXDATA, 9, "EVENT?")
		VB6.SetItemString(IDC_TXDATA, 10, "*ESR?")
		VB6.SetItemString(IDC_TXDATA, 11, "*OPC?")
		' Index 1 is "AUTOSET EXECUTE", which has no "?", so sending it takes the write-only path.
		IDC_TXDATA.SelectedIndex = 1
		IDC_CH.SelectedIndex = 0
		
		' Send, waveform and CSV stay disabled until init and capture succeed, in that order.
		IDB_TXDATA.Enabled = False
		IDB_WAVE.Enabled = False
		IDB_CSVSAVE.Enabled = False
		
		' The default device address is 4 and the controller's own address is 0, which
		' IDB_INIT_Click passes to gpinit.
		IDE_GPADRS.Text = "4"
		MyGpibAdrs = 0
		IDE_MYADRS.Text = Str(MyGpibAdrs)
	End Sub
End Class
