' Drives a programmable power supply over GPIB through the PCIGPIBAX calls, sharing the Status and
' GpAdrsBuf values between handlers. On load the form fills in defaults and disables the output
' buttons. The init button opens the card, sets the bus options, clears and locks the instrument
' and resets it, and only then enables the output buttons. Each command sent to turn output on or
' off is followed by ErrorCheck, which queries the instrument's error queue. Cancel returns the
' instrument to local control and closes the form.
Option Strict Off
Option Explicit On
Friend Class E3631
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Returns 0 when the instrument reports no error, -1 if the query write fails, -2 if the read
	''' fails, and -3 after showing the instrument's error text. The result is an Object, so callers
	''' convert it with CShort.
	''' </summary>
	Private Function ErrorCheck() As Object
		Dim MsgReadBuf(256) As String
		'姑息なエラーチェック
		
		'エラー読み込み(出力OFFの時)
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "SYST:ERR?")
		
		If Status <> 0 Then
            IDS_STATUS.Text = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & Status
			ErrorCheck = -1
			Exit Function
		End If
		
		Status = PCIGPIBAX.gpred(GpAdrsBuf, MsgReadBuf(0), 256)
		If Status <> 0 Then
            IDS_STATUS.Text = "PCIGPIBAX.gpred()ｴﾗｰ :" & Status
			ErrorCheck = -2
			Exit Function
		End If
		
		' The error reply begins with a signed code, so characters 2 and 3 hold the code and
		' comma. For example, "+0,\"No error\"" gives "0," and returns 0, while "-222,..." gives
		' "22" and leads to the message box.
		If Mid(MsgReadBuf(0), 2, 2) = "0," Then
			ErrorCheck = 0
		Else 
			
			MsgBox(MsgReadBuf(0), MsgBoxStyle.OkOnly, "E3631Aエラーメッセージ")
			ErrorCheck = -3
		End If
	End Function
	
	
	Private Sub E3631_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'運用データ初期化
		IDR_VOL(0).Checked = True
		IDE_VOLTAGE.Text = "0"
		IDE_CURRENT.Text = "5.000"
		
		' This is the card's own bus address passed to gpinit, not the instrument's.
		MyGpibAdrs = 1 'PC-GPIBカード内部アドレス
		'画面に外部機器アドレスセット
		IDS_MYGPIBADRS.Text = Str(MyGpibAdrs)
		' 画面のE3631外部機器アドレスは5
		IDE_E3631GPIBADRS.Text = 5
		'フォームのコントロール初期化
		IDOK.Enabled = False 'E3631A出力オン無効
		IDB_OFF.Enabled = False 'E3631A出力オフ無効
	End Sub
	
	Private Sub IDB_GPINIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_GPINIT.Click
		'GP-IB関数を用いてE3631Aを初期化する
		
		IDS_STATUS.Text = "" '状態表示ラベルのキャプションに空白設定
		'GPIBアドレスをセット
		GpAdrsBuf = IDE_E3631GPIBADRS.Text
		'GPIBアドレス設定

		Status = PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0)
		
		' Every later step depends on the card being open, so any failure stops here and leaves
		' the output buttons disabled.
		If Status <> 0 Then '実行が正常でない場合,エラー
            IDS_STATUS.Text = "PCIGPIBAX.gpinit()ｴﾗｰ :" & Status
			Exit Sub '終了する
		End If
		'GPIBバストラブルリセット
		PCIGPIBAX.gpcli()
		'REN信号出力
		PCIGPIBAX.gpren()
		'デリミタ設定
		PCIGPIBAX.gpdelm("t", 10)
		'タイムアウト値の設定:
		'PCIGPIBAX.gpwrt/gpred/gpclr/gpcliのタイムアウト。引数は秒単位での時間
		'例 500msの場合は0.5を渡す
		'コントローラーのタイムアウト値をセットする
		Status = PCIGPIBAX.gptmout(3) '3[sec]に設定
		If Status <> 0 Then '実行が正常出ない場合,エラー
            IDS_STATUS.Text = "PCIGPIBAX.gptmout()ｴﾗｰ :" & Status
			Exit Sub '正常終了せず終了する
		End If
		
		'プログラムデバイスクリア
		Status = PCIGPIBAX.gpclr(GpAdrsBuf)
		If Status <> 0 Then
            IDS_STATUS.Text = "PCIGPIBAX.gpclr()ｴﾗｰ :" & Status
			Exit Sub
		End If
		'ローカルロックアウト(E3631Aパネル操作を禁止する)
		Status = PCIGPIBAX.gpllo()
		If Status <> 0 Then
            IDS_STATUS.Text = "PCIGPIBAX.gpllo()ｴﾗｰ :" & Status
			Exit Sub
		End If
		
        Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "*RST;*CLS")
        If Status <> 0 Then
            IDS_STATUS.Text = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & Status
            Exit Sub
        End If
        IDS_STATUS.Text = "初期化正常終了"

        ' The buttons are enabled only after every init step succeeds, so no output command can
        ' reach an uninitialised bus.
        IDOK.Enabled = True 'E3631A出力オン
        IDB_OFF.Enabled = True 'E3631A出力オフ
	End Sub
	
	Private Sub IDB_OFF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_OFF.Click
		IDS_STATUS.Text = "" '状態表示ラベルのキャプションに空白設定
		'GPIBアドレスをセット
		GpAdrsBuf = IDE_E3631GPIBADRS.Text
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "OUTP OFF")
        If Status <> 0 Then
            IDS_STATUS.Text = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & Status
            Exit Sub
        End If
		Status = CShort(ErrorCheck())
        If Status <> 0 Then
            Exit Sub
        End If

	End Sub
	
	Private Sub IDCANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDCANCEL.Click
		'ローカル状態に戻す
		Status = PCIGPIBAX.gplcl("")
		If Status <> 0 Then
            IDS_STATUS.Text = "gp_lcl()ｴﾗｰ ERROR:" & Str(Status)
		End If

        Close()
	End Sub
	
	Private Sub IDOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDOK.Click
        Dim SetupBuf As String
		'GP-IB関数を用いてE3631Aを制御する
		IDS_STATUS.Text = "" '状態表示ラベルのキャプションに空白設定
		'GPIBアドレスをセット
		GpAdrsBuf = IDE_E3631GPIBADRS.Text
		
		'設定値にコマンド区切り文字が含まれていないか確認する
		If (IDE_VOLTAGE.Text & IDE_CURRENT.Text).IndexOfAny(New Char() {";"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
			' Rejecting ';', CR and LF stops the typed values from adding extra commands or ending
			' the message early under the LF delimiter.
			IDS_STATUS.Text = "設定値が不正です。"
			Exit Sub
		End If
		
		' For example, with range 0 selected, voltage "3.3" and current "5.000", the command
		' becomes "APPL P6V, 3.3, 5.000".
		SetupBuf = "APPL "
		If IDR_VOL(0).Checked = True Then
			SetupBuf = SetupBuf & "P6V, "
		ElseIf IDR_VOL(1).Checked = True Then 
			SetupBuf = SetupBuf & "P25V, "
		Else
			SetupBuf = SetupBuf & "N25V, "
		End If
		SetupBuf = SetupBuf & IDE_VOLTAGE.Text
		SetupBuf = SetupBuf & ", " & IDE_CURRENT.Text
		
		'セットアップ実行
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, SetupBuf) '出力設定のコマンドを書き込む
		If Status <> 0 Then
            IDS_STATUS.Text = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & Status
			Exit Sub
		End If
		
		' Stopping here when APPL was rejected means a bad setting is neither saved to memory 1
		' nor switched on.
		Status = CShort(ErrorCheck)
		If Status <> 0 Then
			IDS_STATUS.Text = "出力ONされていません。"
			Exit Sub
		End If
		' 表示中の設定をメモリ1にセーブする。
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "*SAV 1")
        If Status <> 0 Then
            IDS_STATUS.Text = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & Status
            Exit Sub
        End If
		Status = CShort(ErrorCheck)
		If Status <> 0 Then
			IDS_STATUS.Text = "出力ONされていません。"
			Exit Sub
		End If
		'操作パネルの表示をONにする
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "DISP ON")
        If Status <> 0 Then
            IDS_STATUS.Text = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & Status
            Exit Sub
        End If
		Status = CShort(ErrorCheck)
		If Status <> 0 Then
			Exit Sub
		End If
		' 出力オン
		Status = PCIGPIBAX.gpwrt(GpAdrsBuf, "OUTP ON")
        If Status <> 0 Then
            IDS_STATUS.Text = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & Status
            Exit Sub
        End If
		Status = CShort(ErrorCheck)
		If Status <> 0 Then
			Exit Sub
		End If
		
		IDS_STATUS.Text = "出力中！"
	End Sub
	
	

	''' <summary>
	''' Choosing a range resets the current field to that range's default: 5.000 for index 0 and
	''' 1.000 for indexes 1 and 2. The Checked test skips the event raised by the button being
	''' cleared.
	''' </summary>
	Private Sub IDR_VOL_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDR_VOL.CheckedChanged
		If eventSender.Checked Then
			Select Case IDR_VOL.GetIndex(eventSender)
				Case 0
					IDE_CURRENT.Text = "5.000"
				Case 1
					IDE_CURRENT.Text = "1.000"
				Case 2
					IDE_CURRENT.Text = "1.000"
			End Select
		End If
	End Sub
End Class
