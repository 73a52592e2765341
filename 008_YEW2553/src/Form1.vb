' Sets an instrument to a voltage or current range, polarity and value over GPIB through the
' PCIGPIBAX calls, and can start or stop a sweep. Load fills in default addresses and settings and
' disables the output and sweep buttons. GpibClear initialises the bus and resets the instrument,
' and only its success path enables those buttons. Each later handler builds an ASCII command from
' the checked options and entered value, writes it to GpAdrsBuf and sends a trigger, checking
' Status after every call and stopping at the first nonzero result. Status, GpAdrsBuf and
' MyGpibAdrs are shared by all handlers.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Command text sent to the instrument; each handler that uses it rebuilds it from scratch, so
	''' nothing carries over between clicks.
	''' </summary>
	Public szBuf As String

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	
	''' <summary>
	''' Must succeed before the other command buttons work, and it disables itself on success.
	''' GpAdrsBuf is re-read from the address box here, so an edited instrument address takes effect
	''' only through this handler.
	''' </summary>
	Private Sub GpibClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GpibClear.Click
		
		'画面クリア
		Msg.Refresh()
		Msg.Text = ""
		
		'入力アドレスバッファのクリア
		GpAdrsBuf = YEW2553GpAddress.Text

		'ＧＰＩＢ初期化
		Status = PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0)
		' Each failure shows the call name and status code and returns before the buttons change,
		' so GpibClear stays enabled and initialisation can be retried.
		If Status <> 0 Then
			Msg.Text = "gpinit()ｴﾗｰ : " & Status
			Exit Sub
		End If
				
		'遠隔解除
		PCIGPIBAX.gpcli()
		PCIGPIBAX.gpren()

		'タイムアウトを５秒に設定
		Status = PCIGPIBAX.gptmout(5)
		If Status <> 0 Then
			Msg.Text = "gptmout()ｴﾗｰ : " & Status
			Exit Sub
		End If
		
        'デバイスクリア
        Status = PCIGPIBAX.gpclr(GpAdrsBuf)
        If Status <> 0 Then
            Msg.Text = "gpclr()ｴﾗｰ : " & Status
            Exit Sub
        End If

        'デバイスオールクリア
        PCIGPIBAX.gpWait(1)
        Status = PCIGPIBAX.gpllo()
        If Status <> 0 Then
            Msg.Text = "gpllo()ｴﾗｰ : " & Status
            Exit Sub
        End If

		'バッファのメモリ確保
        szBuf = New String(Chr(0), 256)
		
		'リセット
		szBuf = "V2"
		szBuf = szBuf & "P0"
		szBuf = szBuf & "S00000"
		szBuf = szBuf & "O0"
        Status = PCIGPIBAX.gpwrt(GpAdrsBuf, szBuf)
		If Status <> 0 Then Msg.Text = "gpwrt()ｴﾗｰ : " & Status : Exit Sub
		
		' Every gpwrt in this file is followed by gptrg, so each command is written first and then
		' triggered.
		Status = PCIGPIBAX.gptrg(GpAdrsBuf)
		If Status <> 0 Then Msg.Text = "gptrg()ｴﾗｰ : " & Status : Exit Sub
		
		YEW2553ON.Enabled = True
		YEW2553OFF.Enabled = True
		
		SweepON.Enabled = True
		SweepOFF.Enabled = True
		
		GpibClear.Enabled = False
		Msg.Text = "初期化正常終了"
		
	End Sub
	
	
	''' <summary>
	''' Sends range, polarity and value in one command with output held off and triggers it, then
	''' sends O1 and triggers again. A failure part way does not undo earlier commands; a failing
	''' second write leaves the new setting sent with output still off. Val turns non-numeric text
	''' into 0, which passes every range check.
	''' </summary>
	Private Sub YEW2553ON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YEW2553ON.Click
		
		Dim szInBuf As String
		Dim RangeVal As Short
		Dim DspVal As Double

		'データ取得
		DspVal = Val(InData.Text)
		' The sign is set by the polarity buttons, so a negative value is out of range.
		If DspVal < 0 Then MsgBox("レンジオーバー", MsgBoxStyle.Critical) : Exit Sub
						
		'バッファのメモリ確保
        szBuf = New String(Chr(0), 256)

		'設定レンジ変換
		Select Case True
			' Each range maps its own unit (mV, V or mA) to a count where full scale is 10000: 10
			' × 1000, 100 × 100 and 1 × 10000 all give 10000. Only the upper bound is checked
			' here; a negative value was refused above.
			Case Range10mV.Checked
                If DspVal <= 10.0# Then
                    szBuf = "V0"
                    RangeVal = 1000
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
			Case Range100mV.Checked
                If DspVal <= 100.0# Then
                    szBuf = "V1"
                    RangeVal = 100
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
			Case Range1V.Checked
                If DspVal <= 1.0# Then
                    szBuf = "V2"
                    RangeVal = 10000
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
			Case Range10V.Checked
                If DspVal <= 10.0# Then
                    szBuf = "V3"
                    RangeVal = 1000
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
			Case Range1mA.Checked
                If DspVal <= 1.0# Then
                    szBuf = "A0"
                    RangeVal = 10000
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
			Case Range10mA.Checked
                If DspVal <= 10.0# Then
                    szBuf = "A1"
                    RangeVal = 1000
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
			Case Range100mA.Checked
                If DspVal <= 100.0# Then
                    szBuf = "A2"
                    RangeVal = 100
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
		End Select
		
		'極性設定
		Select Case True
			' Select Case True takes the first checked option; if neither polarity is checked, no
			' P field is added.
			Case PlusPolarity.Checked
				szBuf = szBuf & "P0"
			Case MinusPolarity.Checked
				szBuf = szBuf & "P1"
		End Select
		
		'データ変換
		DspVal = DspVal * RangeVal
		' The format has no decimal places, so a value finer than one count, such as 0.12345 V
		' giving 1234.5, is not sent as a fraction.
		szInBuf = VB6.Format(DspVal, "00###")
		
		'分解能設定
		szBuf = szBuf & "S" & szInBuf
		
		'起動モード設定
		szBuf = szBuf & "O0"
		
		' PCI-GPIB経由でコマンドとデータを送信
        Status = PCIGPIBAX.gpwrt(GpAdrsBuf, szBuf)
		If Status <> 0 Then Msg.Text = "gpwrt()ｴﾗｰ : " & Status : Exit Sub
		
		'起動トリガ送信
		Status = PCIGPIBAX.gptrg(GpAdrsBuf)
		If Status <> 0 Then Msg.Text = "gptrg()ｴﾗｰ : " & Status : Exit Sub
		
		'出力ON
        Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "O1")
		If Status <> 0 Then Msg.Text = "gpwrt()ｴﾗｰ : " & Status : Exit Sub
		
		'起動トリガ送信
		Status = PCIGPIBAX.gptrg(GpAdrsBuf)
		If Status <> 0 Then Msg.Text = "gptrg()ｴﾗｰ : " & Status : Exit Sub
		
	End Sub
	
	
	''' <summary>
	''' Only switches output off; range, polarity and value are left as last sent.
	''' </summary>
	Private Sub YEW2553OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YEW2553OFF.Click
		
        Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "O0")    '出力OFF
		If Status <> 0 Then Msg.Text = "gpwrt()ｴﾗｰ : " & Status : Exit Sub
		
		Status = PCIGPIBAX.gptrg(GpAdrsBuf) '起動トリガ送信
		If Status <> 0 Then Msg.Text = "gptrg()ｴﾗｰ : " & Status : Exit Sub
		
	End Sub
	
	
	''' <summary>
	''' If gplcl fails, the error is shown and the form stays open.
	''' </summary>
	Private Sub Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cancel.Click
		
		'各バスラインをＬＯにする
        Status = PCIGPIBAX.gplcl("")
		
		If Status <> 0 Then
			Msg.Text = "gplcl()ｴﾗｰ : " & Status
			Exit Sub
		End If
		
		'終了
		Me.Close()
	End Sub
	
	
	''' <summary>
	''' Repeats the output handler's sequence using the sweep controls, then sends a sweep command.
	''' SVal is the range's full scale in its own unit, such as 10 for the 10 V range, and EVal is
	''' 0; the one matching the direction is shown in SweepEndData.
	''' </summary>
	Private Sub SweepON_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SweepON.Click
		
		Dim szInBuf As String
		Dim RangeVal As Short
		Dim SVal, EVal As Short
		Dim szInst As String = New String(Chr(0), 8)
		Dim DspVal As Double

		'データ取得
		DspVal = Val(SweepInputData.Text)
		If DspVal < 0 Then MsgBox("レンジオーバー", MsgBoxStyle.Critical) : Exit Sub
				
		'バッファのメモリ確保
        szBuf = New String(Chr(0), 256)

		'設定レンジ変換
		Select Case True
			Case Sweep10mV.Checked
                If DspVal <= 10.0# Then
                    szBuf = "V0"
                    RangeVal = 1000
                    SVal = 10
                    EVal = 0
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
			Case Sweep100mV.Checked
                If DspVal <= 100.0# Then
                    szBuf = "V1"
                    RangeVal = 100
                    SVal = 100
                    EVal = 0
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
			Case Sweep1V.Checked
                If DspVal <= 1.0# Then
                    szBuf = "V2"
                    RangeVal = 10000
                    SVal = 1
                    EVal = 0
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
			Case Sweep10V.Checked
                If DspVal <= 10.0# Then
                    szBuf = "V3"
                    RangeVal = 1000
                    SVal = 10
                    EVal = 0
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
			Case Sweep1mA.Checked
                If DspVal <= 1.0# Then
                    szBuf = "A0"
                    RangeVal = 10000
                    SVal = 1
                    EVal = 0
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
			Case Sweep10mA.Checked
                If DspVal <= 10.0# Then
                    szBuf = "A1"
                    RangeVal = 1000
                    SVal = 10
                    EVal = 0
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
			Case Sweep100mA.Checked
                If DspVal <= 100.0# Then
                    szBuf = "A2"
                    RangeVal = 100
                    SVal = 100
                    EVal = 0
                Else
                    MsgBox("レンジオーバー", MsgBoxStyle.Critical)
                    Exit Sub
                End If
		End Select
		
		'極性設定
		Select Case True
			Case SweepPlusPolarity.Checked
				szBuf = szBuf & "P0"
			Case SweepMinusPolarity.Checked
				szBuf = szBuf & "P1"
		End Select
		
		'データ変換
		DspVal = DspVal * RangeVal
		szInBuf = VB6.Format(DspVal, "00###")
		
		'分解能設定
		szBuf = szBuf & "S" & szInBuf
		
		'起動モード設定
		szBuf = szBuf & "O0"
		
		' PCI-GPIB経由でコマンドとデータを送信
        Status = PCIGPIBAX.gpwrt(GpAdrsBuf, szBuf)
		If Status <> 0 Then Msg.Text = "gpwrt()ｴﾗｰ : " & Status : Exit Sub
		
		'起動トリガ送信
		Status = PCIGPIBAX.gptrg(GpAdrsBuf)
		If Status <> 0 Then Msg.Text = "gptrg()ｴﾗｰ : " & Status : Exit Sub
		
		'出力ON
        Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "O1")
		If Status <> 0 Then Msg.Text = "gpwrt()ｴﾗｰ : " & Status : Exit Sub
		
		'起動トリガ送信
		Status = PCIGPIBAX.gptrg(GpAdrsBuf)
		If Status <> 0 Then Msg.Text = "gptrg()ｴﾗｰ : " & Status : Exit Sub
		
		
		'スィープ方向設定
		Select Case True
			' Up puts S10000, the full-scale count, before the sweep fields and sends C1; down
			' sends only the sweep fields with C2.
			Case SweepUp.Checked
				SweepEndData.Text = CStr(SVal)
				szInst = "C1"
				szBuf = "S10000"
			Case SweepDown.Checked
				SweepEndData.Text = CStr(EVal)
				szInst = "C2"
				szBuf = ""
		End Select
		
		'スィープ有効
		szBuf = szBuf & "R1"
		
		'スィープ方向設定
		szBuf = szBuf & szInst
		
		'ｽｲｰﾌﾟ開始確認メッセージ
        MsgBox("スイープを開始します", MsgBoxStyle.OkOnly)
		
		'スィープ開始
        Status = PCIGPIBAX.gpwrt(GpAdrsBuf, szBuf)
		' This write happens only after the confirmation box is closed, and the output was already
		' switched on above it.
		If Status <> 0 Then Msg.Text = "gpwrt()ｴﾗｰ : " & Status : Exit Sub
		
		'起動トリガ送信
		Status = PCIGPIBAX.gptrg(GpAdrsBuf)
		If Status <> 0 Then Msg.Text = "gptrg()ｴﾗｰ : " & Status : Exit Sub
	End Sub
	
	
	''' <summary>
	''' Stops the sweep before switching output off, each with its own trigger; if the first pair
	''' fails, output is left on.
	''' </summary>
	Private Sub SweepOFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SweepOFF.Click
		
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "R0")
		If Status <> 0 Then Msg.Text = "gpwrt()ｴﾗｰ : " & Status : Exit Sub
		
		Status = PCIGPIBAX.gptrg(GpAdrsBuf)
		If Status <> 0 Then Msg.Text = "gptrg()ｴﾗｰ : " & Status : Exit Sub
		
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "O0")
		If Status <> 0 Then Msg.Text = "gpwrt()ｴﾗｰ : " & Status : Exit Sub
		
		Status = PCIGPIBAX.gptrg(GpAdrsBuf)
		If Status <> 0 Then Msg.Text = "gptrg()ｴﾗｰ : " & Status : Exit Sub
		
	End Sub
	
	
	''' <summary>
	''' Everything except GpibClear and Cancel is disabled here until initialisation succeeds.
	''' </summary>
	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'デフォルトGPIBアドレス初期設定（YEW2553）

        GpAdrsBuf = 4
		' With Option Strict Off the number becomes text for the box, and GpibClear converts the
		' box text back into GpAdrsBuf.
		YEW2553GpAddress.Text = GpAdrsBuf
		
        'PCI-GPIBスロットのデフォルトアドレス値（GPIB1）

        MyGpibAdrs = 1
		' The box only displays this value; GpibClear passes MyGpibAdrs to gpinit without reading
		' the box.
		MyGpAddress.Text = MyGpibAdrs
		
		'各コマンドボタン停止
		YEW2553ON.Enabled = False
		YEW2553OFF.Enabled = False
		
		SweepON.Enabled = False
		SweepOFF.Enabled = False
		
		'デフォルト値初期設定

        Msg.Text = ""        '表示メッセージ
        InData.Text = "0.1"    '電圧・電流初期値
        SweepInputData.Text = "1"

        SweepEndData.Text = "10"    'スイープ終了値初期値

        ' These defaults pass the output handler's checks, since 0.1 is below the 1 V range's
        ' limit of 1.
        Range1V.Checked = True

        PlusPolarity.Checked = True '+極性

        ' Sweep input 1 on the 10 V range gives 1 × 1000 = 1000 counts, and SweepEndData's default
        ' of 10 is that range's full scale.
        Sweep10V.Checked = True  '10Vレンジ

        SweepPlusPolarity.Checked = True '+極性

        SweepUp.Checked = True    'スィープUP
		
	End Sub
End Class
