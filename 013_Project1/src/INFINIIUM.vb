' Drives an oscilloscope over a GPIB bus from a form with three steps, each unlocked by the one
' before. The initialise button sets up the interface, clears and resets the device, and enables
' measuring. The measure button sends setup commands, queries three scaling factors and reads a
' block of raw bytes into wordData, then converts them to wordVolts and shows GraphForm. The save
' button writes wordVolts to a CSV file. MyGpibAdrs, GpAdrsBuf, DataNum, wordData and wordVolts
' are state shared between these handlers, so measuring needs a prior successful initialise and
' saving needs a prior successful measurement.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class Infiniium
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Passed to VB6.ShowForm so the graph form opens modally.
	''' </summary>
	Private Const Modal_Renamed As Short = 1
	Private Const Modeless As Short = 0
	
	Private Sub Infiniium_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' PCI-GPIBのGPIBアドレスを設定
		MyGpibAdrs = 0
		' Str puts a leading space before a non-negative number, giving " 0", which Val reads back
		' unchanged in IDB_INIT_Click.
		IDE_MYGPADRS.Text = Str(MyGpibAdrs)
		' Infiniiumがセットされているアドレス
		GpAdrsBuf = "7" 
		IDE_GPIBADRS.Text = GpAdrsBuf
		
		'----------------------------------
		'// デフォルトボタンの設定 //
		'----------------------------------
		IDB_MEAS.Enabled = False
		IDB_SAVE.Enabled = False
		
		'// フォームの表示 //
		Me.Show()
		
		' 初期化
		IDB_INIT.Enabled = True
		IDB_INIT.Focus()
		
	End Sub
	
	
	'------------------------------------------------------
	'//関数定義部                                 //
	'------------------------------------------------------
	' **********************************************************************************************
	'   機能概要：測定に必要なコマンドを送る
	'   関 数 名：SendMeasureCommand
	'   引    数：なし
	'   返 り 値：0        - 正常
	'           ：0以外  - エラーコード
	' **********************************************************************************************
	' *** Function SendMeasureCommand ***
	Private Function SendMeasureCommand() As Integer
		' The commands go in order, and the first failing write returns its position, 1 to 6,
		' which the measure handler shows as the error code. ConvertWordDataVolts relies on the
		' WORD format and LSBFirst byte order set here.
		Dim Stat As Integer
		
		Stat = PCIGPIBAX.gpwrt(GpAdrsBuf, "AUToscale")
		If Stat Then SendMeasureCommand = 1 : Exit Function
		Stat = PCIGPIBAX.gpwrt(GpAdrsBuf, "DIGitize CHANnel1")
		If Stat Then SendMeasureCommand = 2 : Exit Function
		Stat = PCIGPIBAX.gpwrt(GpAdrsBuf, "CHANnel1:DISPlay ON")
		If Stat Then SendMeasureCommand = 3 : Exit Function
		Stat = PCIGPIBAX.gpwrt(GpAdrsBuf, "WAVeform:ForMat WORD")
		If Stat Then SendMeasureCommand = 4 : Exit Function
		Stat = PCIGPIBAX.gpwrt(GpAdrsBuf, "WAVeform:BYTeorder LSBFirst")
		If Stat Then SendMeasureCommand = 5 : Exit Function
		Stat = PCIGPIBAX.gpwrt(GpAdrsBuf, "WAVeform:SOURce CHANnel1")
		If Stat Then SendMeasureCommand = 6 : Exit Function
		SendMeasureCommand = 0
	End Function
	
	' **********************************************************************************************
	'   機能概要：データを要求し、データバッファにダンプする
	'   関 数 名：SendQuery
	'   引    数：GpAdrs - GPIBデバイスアドレス
	'           ：Cmd - コマンド文字列
	'           ：pBuf - データバッファ
	'           ：BufLen - pBufに必要なバイト数
	'   返 り 値：0        - 正常
	'           ：0以外  - エラーコード
	' **********************************************************************************************
	' *** Function SendQuery ***
	Public Function SendQuery(ByVal GpAdrs As String, ByVal Cmd As String, ByRef pBuf As String, ByVal BufLen As Integer) As Integer
		Dim Stat As Integer
		
		' A failed write returns the fixed code 77, while a failed read passes the gpred status to
		' the caller unchanged.
		Stat = PCIGPIBAX.gpwrt(GpAdrs, Cmd)
		If Stat Then SendQuery = 77 : Exit Function
		SendQuery = PCIGPIBAX.gpred(GpAdrs, pBuf, BufLen)
	End Function
	
	' **********************************************************************************************
	'   機能概要：電圧変換ファクタを問い合わせ取得する
	'   関 数 名：GetVoltageConversionFactors
	'   引    数：yInc - データ間隔
	'           ：yOrg - データ開始位置
	'           ：yRef - キャリブレーション誤差
	'   返 り 値：0        - 正常
	'           ：0以外  - エラーコード
	' **********************************************************************************************
	' *** Function GetVoltageConversionFactors ***
	Private Function GetVoltageConversionFactors(ByRef yInc As Double, ByRef yOrg As Double, ByRef yRef As Double) As Integer
		Dim Stat As Integer
		Dim buf As String
		Dim BufLen As Integer
		Dim Cmd As String
		
		'// yIncを取得 //
		Cmd = "WAVeform:YINCrement?"
		' The reply buffer is pre-filled to BufLen characters so gpred has room to write into it.
		BufLen = 256
		buf = New String(vbNullChar, BufLen)
		Stat = SendQuery(GpAdrsBuf, Cmd, buf, BufLen)
		If Stat Then
			GetVoltageConversionFactors = 1
			Exit Function
		Else
			' CDbl parses the reply text; a reply it cannot parse raises an exception rather than
			' returning an error code.
			yInc = CDbl(buf)
		End If
		
		'// yOrgを取得 //
		Cmd = "WAVeform:YORigin?"
		BufLen = 256
		buf = New String(vbNullChar, BufLen)
		Stat = SendQuery(GpAdrsBuf, Cmd, buf, BufLen)
		If Stat Then
			GetVoltageConversionFactors = 2
			Exit Function
		Else
			yOrg = CDbl(buf)
		End If
		
		'// yRefを取得 //
		Cmd = "WAVeform:YREFerence?"
		BufLen = 256
		buf = New String(vbNullChar, BufLen)
		Stat = SendQuery(GpAdrsBuf, Cmd, buf, BufLen)
		If Stat Then
			GetVoltageConversionFactors = 3
			Exit Function
		Else
			yRef = CDbl(buf)
		End If
		
		' The three ByRef outputs hold valid values only when the result is 0; after an early
		' exit, the factors already read keep their new values.
		GetVoltageConversionFactors = 0
	End Function
	
	' **********************************************************************************************
	'   機能概要：データの送信をセットアップする
	'   関 数 名：SetupDataTransfer
	'   引    数：なし
	'   返 り 値：0        - 正常
	'           ：0以外  - エラーコード
	' **********************************************************************************************
	' *** Function SetupDataTransfer ***
	Private Function SetupDataTransfer() As Integer
		' Reads a definite-length block reply as '#', one digit N, N digits giving the byte count,
		' then the data bytes. For example, "#42000" followed by 2000 bytes gives DigitNum 4 and
		' DataNum 2000. It returns 1 to 5 for the step that failed, and closes the transfer with
		' gptfrend on each exit after the transfer starts.
		Dim bi As Integer
		Dim buf(64) As Short
		Dim Stat As Integer
		Dim bufalpha As String
		Dim DigitNum As Short
		Dim Cmd As String
		
		'// データ送り方を指定 //
		Cmd = "WAVeform:DATA?"
		Stat = PCIGPIBAX.gpwrt(GpAdrsBuf, Cmd)
		If Stat Then
			MsgBox("gp_wrt() error [ERROR:" & Str(Stat) & "]", MsgBoxStyle.OkOnly, "Infiniium")
			SetupDataTransfer = 1
			Exit Function
		End If
		
		'// データ受信準備 //
		Stat = PCIGPIBAX.gptfrinit(GpAdrsBuf)
		If Stat Then
			MsgBox("gp_tfrinit() error [ERROR:" & Str(Stat) & "]", MsgBoxStyle.OkOnly, "Infiniium")
			SetupDataTransfer = 5
			Exit Function
		End If
		'// "#"の次にデータ数を格納するケタ数が入っている
		Do 
			Stat = PCIGPIBAX.gptfrins(1, buf(0))
			' Status 0 and 24 both count as success for these header reads.
			If (Stat <> 0) And (Stat <> 24) Then
				PCIGPIBAX.gptfrend()
				MsgBox("gp_tfrins() error [ERROR:" & Str(Stat) & "]", MsgBoxStyle.OkOnly, "Infiniium")
				SetupDataTransfer = 2
				Exit Function
			End If
		Loop While buf(0) = Asc("#")
		DigitNum = Val(Chr(buf(0)))
		
		'// データ数を格納するバッファの数を取得 //
		Stat = PCIGPIBAX.gptfrins(DigitNum, buf(0))
		If (Stat <> 0) And (Stat <> 24) Then
			PCIGPIBAX.gptfrend()
			MsgBox("gp_tfrins() error [ERROR:" & Str(Stat) & "]", MsgBoxStyle.OkOnly, "Infiniium")
			SetupDataTransfer = 3
			Exit Function
		End If
		bufalpha = New String(vbNullChar, 256)
		' Each pass keeps the first bi characters and appends the next byte, so the digit bytes
		' build up as text for Val.
		For bi = 0 To PCIGPIBAX.gpcount() - 1
			bufalpha = Strings.Left(bufalpha, bi) & Chr(buf(bi))
		Next bi
		
		'// データ数を取得 //
		DataNum = Val(bufalpha)
		'// データを格納するバッファのサイズを決定 //
		ReDim wordData(DataNum)
		ReDim wordVolts(DataNum / 2)
		
		'// データを取り込む //
		Stat = PCIGPIBAX.gptfrins(DataNum, wordData(0))
		' Unlike the header reads, the data read succeeds only with status 24.
		If Stat <> 24 Then
			PCIGPIBAX.gptfrend()
			MsgBox("gp_tfrins() error [ERROR:" & Str(Stat) & "]", MsgBoxStyle.OkOnly, "Infiniium")
			SetupDataTransfer = 4
			Exit Function
		End If
		
		'// 取込終了処理。LWAのタイムアウト防止 //
		PCIGPIBAX.gptfrend()
		
		'// 取り込んだデータ数を確認 //
		If PCIGPIBAX.gpcount <> DataNum Then
			MsgBox("受信データ個数[" & Str(PCIGPIBAX.gpcount) & "]が" & "測定データ個数[" & Str(DataNum) & "]と異なります。", MsgBoxStyle.OkOnly, "Infiniium")
		End If
		'// データ数を正しい値に修正
		DataNum = PCIGPIBAX.gpcount
		SetupDataTransfer = 0
	End Function
	
	' **********************************************************************************************
	'   機能概要：ワードデータを電圧データに変換する
	'   関 数 名：ConvertWordDataVolts
	'   引    数：yInc - データ間隔
	'           ：yOrg - データ開始位置
	'           ：yRef - キャリブレーション誤差
	'   返 り 値：なし
	' **********************************************************************************************
	' *** Sub ConvertWordDataVolts ***
	Private Sub ConvertWordDataVolts(ByVal yInc As Double, ByVal yOrg As Double, ByVal yRef As Double)
		Dim bi As Integer
		Dim i As Integer
		i = 0
		' bi steps over byte pairs while i counts samples, so 2000 bytes give bi 0..1998 and i
		' 0..999. For an odd count, bi+1 can reach index DataNum, which the extra ReDim slot
		' holds.
		For bi = 0 To DataNum - 1 Step 2
			' Each sample is a signed word of two bytes, low byte first, as set by "WAVeform:BYTeorder
			' LSBFirst". For example, low 52 and high 18 give 18*256+52 = 4660, so volts = (4660 -
			' yRef) * yInc + yOrg. Flipping the high byte's sign bit and taking 32768 away gives the
			' sign: low 24 and high 252 give -1000.
			wordVolts(i) = (((wordData(bi + 1) Xor 128) * 256 + wordData(bi) - 32768) - yRef) * yInc + yOrg
			i = i + 1
		Next bi
	End Sub
	
    ''' <summary>
    ''' Runs the measurement in four stages and stops at the first nonzero code, showing that code
    ''' in the status label. DoEvents before each stage lets the label repaint before the blocking
    ''' bus calls.
    ''' </summary>
    Private Sub IDB_MEAS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_MEAS.Click
        Dim Stat As Integer
        Dim yInc As Double
        Dim yOrg As Double
        Dim yRef As Double

        '------------------------------------------------------
        '//測定処理                                //
        '------------------------------------------------------
        '// ステータスラベルの更新 //
        IDS_STATUS.Text = "測定コマンド送信中・・・"
        '// 測定コマンドを送る //
        System.Windows.Forms.Application.DoEvents()
        
        Stat = SendMeasureCommand
        If Stat <> 0 Then
            IDS_STATUS.Text = "測定コマンド送信エラー [ERROR:" & Str(Stat) & "]"
            
            Exit Sub
        End If
        '// ステータスラベルの更新 //
        IDS_STATUS.Text = "測定コマンド送信完了"


        '// ステータスラベルの更新 //
        IDS_STATUS.Text = "電圧ﾊﾟﾗﾒｰﾀ取得中・・・"
        
        '// 変換ファクタを取得 //
        System.Windows.Forms.Application.DoEvents()
        
        Stat = GetVoltageConversionFactors(yInc, yOrg, yRef)
        If Stat <> 0 Then
            IDS_STATUS.Text = "電圧パラメータ取得エラー [ERROR:" & Str(Stat) & "]"
            
            Exit Sub
        End If
        IDS_STATUS.Text = "電圧パラメータ取得完了"


        '// ステータスラベルの更新 //
        IDS_STATUS.Text = "測定データ受信中・・・"
        
        '// データ送信の準備 //
        System.Windows.Forms.Application.DoEvents()
        
        Stat = SetupDataTransfer
        If Stat <> 0 Then
            IDS_STATUS.Text = "測定データ受信エラー [ERROR:" & Str(Stat) & "]"
            
            Exit Sub
        End If
        '// ステータスラベルの更新 //
        IDS_STATUS.Text = "測定データ受信完了"


        '// 変換ファクタを使用してワードデータを電圧データに変換する //
        Call ConvertWordDataVolts(yInc, yOrg, yRef)
        '// 保存ボタンを使用可能にする //
        IDB_SAVE.Enabled = True
        

        '// グラフフォームを表示
        If GraphForm.Visible = True Then
            ' Closing an open graph first lets it reopen at the new position.
            GraphForm.Close()
        End If
        ' Places the graph just right of this form: the twips round trip yields Left plus Width in
        ' pixels.
        GraphForm.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Me.Width))
        GraphForm.Top = Me.Top
        ' Shown modally, so this handler returns only after the graph form closes.
        VB6.ShowForm(GraphForm, Modal_Renamed, Me)
    End Sub
    ''' <summary>
    ''' Each step runs only if the one before succeeded, and Measure is enabled only after the
    ''' reset. The gpcli and gpren results are not checked.
    ''' </summary>
    Private Sub IDB_INIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_INIT.Click
        Dim Stat As Integer

        ' テキストボックスからアドレスを取得
        MyGpibAdrs = Val(IDE_MYGPADRS.Text)
        ' The address stays a string because every later bus call takes it in that form.
        GpAdrsBuf = IDE_GPIBADRS.Text

        '------------------------------------------------------
        '//初期化処理                                //
        '------------------------------------------------------
        '// GPIB機器(インタフェースとデバイス)の初期設定 //
        Stat = PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0)
        If Stat Then
            IDS_STATUS.Text = "PCIGPIBAX.gpinit() error :" & Stat
            
            Exit Sub
        End If
        
        '// データ区切り文字にT、ターミネーターにLを設定					 //
        '// T：TAHモード（データ転送中のラインが自動的にUNTにセット）		   //
        '// L：改行コード（LF ^ J ）										      //
        '// 今回の設定(TL)にした場合は、IDのトップ2が終了文字列として返ってきます	//
        '// デフォルト(TLに設定しない場合) は、IDのトップ3が終了文字列です			 //
        PCIGPIBAX.gpdelm("t", 138)
        PCIGPIBAX.gpdelm("l", 10)

        '// GPIBバスタイムアウト時間の設定 //
        Stat = PCIGPIBAX.gptmout(5)
        If Stat Then
            IDS_STATUS.Text = "PCIGPIBAX.gptmout() error :" & Stat
            
            Exit Sub
        End If

        '// GPIBバスを初期化し、インタフェースをコントローラーとしてアクティブに
        PCIGPIBAX.gpcli()
        '// GPIBの制御線REN(REMOTE ENABLE)をアクティブに
        PCIGPIBAX.gpren()
        '// デバイスをクリア
        Stat = PCIGPIBAX.gpclr(GpAdrsBuf)
        If Stat Then
            IDS_STATUS.Text = "PCIGPIBAX.gpclr() error :" & Stat
            
            Exit Sub
        End If

        '// すべてのデバイスをローカルロックアウト
        Stat = PCIGPIBAX.gpllo
        If Stat Then
            IDS_STATUS.Text = "PCIGPIBAX.gpllo() error :" & Stat
            
            Exit Sub
        End If

        '// Infiniiumをリセット //
        Stat = PCIGPIBAX.gpwrt(GpAdrsBuf, "*RST")
        If Stat <> 0 Then
            IDS_STATUS.Text = "PCIGPIBAX.gpwrt() error :" & Stat
            
            Exit Sub
        End If
        
        '// 測定ボタンを使用可能にする //
        IDB_MEAS.Enabled = True
        
        IDS_STATUS.Text = "初期化正常終了"
        
    End Sub
    Private Sub IDB_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_SAVE.Click
        Dim i As Integer
        Dim FileName As String
        Dim OutStr As String

        '------------------------------------------------------
        '//ダイアログ表示                           //
        '------------------------------------------------------
        CommonDialog1Save.FileName = "sample.csv"
        ' デフォルトの拡張子
        CommonDialog1Save.DefaultExt = "csv"
        ' ダイアログボックスのタイトル
        CommonDialog1Save.Title = "データ保存"
        ' デフォルトのディレクトリ
        CommonDialog1Save.InitialDirectory = My.Application.Info.DirectoryPath

        ' 同じファイル名がある場合に警告を表示
        CommonDialog1Save.OverwritePrompt = True
        '// ファイルフィルタで表示する文字列
        ' ファイルの種類
        CommonDialog1Save.Filter = "csv files(*.csv)|*.csv|All files (*.*)|*.*"
        ' Cancel leaves without creating or touching any file.
        If CommonDialog1Save.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        
        ' ファイル名取得
        FileName = CommonDialog1Save.FileName
        
        '------------------------------------------------------
        '//ファイル                                //
        '------------------------------------------------------
        FileOpen(1, FileName, OpenMode.Output, OpenAccess.Write)
        
        OutStr = "データ No,電圧[V]"
        PrintLine(1, Trim(OutStr))
        ' DataNum counts bytes, so half of it is the number of samples, e.g. 2000 bytes give rows
        ' 0..999.
        For i = 0 To (DataNum / 2) - 1
            ' Writes the index with no padding and the voltage with two decimals; Trim drops any
            ' spaces the formats add.
            OutStr = VB6.Format(i, "##0") & "," & VB6.Format(wordVolts(i), "##0.00")
            PrintLine(1, Trim(OutStr))
        Next i
        
        FileClose(1)
    End Sub
    ''' <summary>
    ''' Releases the local lockout that IDB_INIT_Click set with gpllo, then closes the graph and
    ''' this form.
    ''' </summary>
    Private Sub IDCANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDCANCEL.Click
        ' GPIBデバイスの全てのローカルロックアウトを解除
        PCIGPIBAX.gplcl("")

        GraphForm.Close()
        Me.Close()
    End Sub
End Class
