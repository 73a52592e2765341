' Drives a GPIB instrument from one form through the PCIGPIBAX control. Init stores the device
' address in GpAdrsBuf, sets up the bus and enables the send, measure and waveform buttons. Every
' later handler talks to that stored address through SendCommand and SendQuery. The waveform
' handler runs RcvWaveForm for channels 1 and 2, which fills DataBuf1, DataBuf2 and DataLen; only
' then is CSV saving enabled, and the save reads those same shared buffers. Closing through either
' exit button releases the device, closes GraphForm and then closes this form.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class MainForm
	Inherits System.Windows.Forms.Form
	'************************************************
	'
	'     File Name   : MainForm.frm
	'     Contents    : VB Sample for DS-8812
	'
	'
	'
	'************************************************

	Private Const Modal_Renamed As Short = 1
    ''' <summary>
    ''' Modal_Renamed (1) is the style passed to VB6.ShowForm when the graph window opens, so that
    ''' window opens modally.
    ''' </summary>
    Private Const Modeless As Short = 0

    ''' <summary>
    ''' Runs the message loop on the default MainForm instance, so the application ends when this
    ''' form closes.
    ''' </summary>
    <System.STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(My.Forms.MainForm)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the preset command list at indices 0 to 14 and preselects index 12, which is "*IDN?".
    ''' It then loads default range, start address and length values. The send, measure, waveform
    ''' and CSV buttons stay disabled until Init succeeds.
    ''' </summary>
    Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '*** Main Form Load time............

        '*** コマンドコンボボックにリストを追加
        VB6.SetItemString(IDC_TXDATA, 0, "C1:TRA ON;VDIV 2m;VDIV?")
        ' Presets that end in "?" are sent as queries by IDB_TXDATA_Click; the rest are sent as
        ' plain commands.
        VB6.SetItemString(IDC_TXDATA, 1, "C1:CPL AC;CPL?")

        VB6.SetItemString(IDC_TXDATA, 2, "C2:TRA ON;VDIV 1v;OFST 1v;OFST?")
        VB6.SetItemString(IDC_TXDATA, 3, "C3:TRA ON;VDIV 2v;OFST 2v;OFST?")
        VB6.SetItemString(IDC_TXDATA, 4, "C4:TRA ON;VDIV 5v;OFST 5v;OFST?")

        VB6.SetItemString(IDC_TXDATA, 5, "TDIV 100u;TDIV?")
        VB6.SetItemString(IDC_TXDATA, 6, "ROLL ON;TDIV 1s;SWMD AUTO;SWMD?")

        VB6.SetItemString(IDC_TXDATA, 7, "STOP;TRDL 10n;TRDL?")
        VB6.SetItemString(IDC_TXDATA, 8, "RUN;TRDL 1m;TRDL?")

        VB6.SetItemString(IDC_TXDATA, 9, "TDIV 1u;TTYP EVENT;EVNT EXTRA,3u;EVNT?")
        VB6.SetItemString(IDC_TXDATA, 10, "TTYP TV;TVFL BOTH;TVFL?")

        VB6.SetItemString(IDC_TXDATA, 11, "MSEL CH1,TR;MSEL?")

        VB6.SetItemString(IDC_TXDATA, 12, "*IDN?")
        VB6.SetItemString(IDC_TXDATA, 13, "*CLS")
        VB6.SetItemString(IDC_TXDATA, 14, "ASET")

        '*** コンボボックの初期選択項目設定
        IDC_TXDATA.SelectedIndex = 12

        ' Selects the first entry of each measurement combo, so the DIRM, MSEL and MSR commands
        ' always have a value to build from.
        IDC_ABCD.SelectedIndex = 0
        IDC_CH.SelectedIndex = 0
        IDC_TYPE.SelectedIndex = 0

        '*** 測定範囲初期値
        IDE_MIN.Text = "-5.0"
        IDE_MAX.Text = "5.0"

        '*** データ転送開始ｱﾄﾞﾚｽの初期値
        IDE_STATADRS.Text = "24"

        '*** データ転送長ｱﾄﾞﾚｽの初期値
        IDE_DATLENGTH.Text = "10000"

        '*** 各コントロールの初期状態
        IDB_TXDATA.Enabled = False
        IDB_MEAS.Enabled = False
        IDB_WAVE.Enabled = False
        IDB_CSVSAVE.Enabled = False

        '*** デバイス元来初期値設定
        IDE_GPADRS.Text = "10"

        ' MyGpibAdrs is the controller's own address, which Init passes to gpinit.
        MyGpibAdrs = 0

        ' Str puts a leading space before non-negative numbers, so the box shows " 0".
        IDE_MYADRS.Text = Str(MyGpibAdrs)
    End Sub

    Private Sub IDB_CSVSAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_CSVSAVE.Click
        ' Any error in this handler, including a failed open, closes the file and ends the save
        ' with a message.
        On Error GoTo IDB_CSVSAVE_ClickError
        Dim wPath As String
        Dim Buf As String
        Dim Cnt As Integer

        Buf = ""

        With CommonDialog1Save
            .FileName = "sample.csv"
            .DefaultExt = "csv"
            .Title = "データ保存"
            .InitialDirectory = My.Application.Info.DirectoryPath	' カレントディレクトリの設定
            .OverwritePrompt = True '上書きメッセージをだす
            .Filter = "csv files(*.csv)|*.csv|All files (*.*)|*.*"

            If .ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            wPath = .FileName
            ' The file uses fixed file number 1, and the error handler closes that number too, so
            ' a failure after opening does not leave the file open.
            FileOpen(1, wPath, OpenMode.Output, OpenAccess.Write)

            '*** csv用タイトル文字列設定............................
            Buf = "Address,CH1,CH2"
            '*** csv ファイルタイトル行の作成......................
            PrintLine(1, Trim(Buf))

            ' DataLen here holds the count left by the most recent RcvWaveForm call, which is
            ' channel 2. Each row writes CH1 and CH2 samples at the same index.
            For Cnt = 0 To DataLen - 1
                ' The address column is the start address plus the row index: with the default
                ' start "24", rows 0 and 1 print 24 and 25. A non-numeric start box makes CShort
                ' fail and sends control to the error handler.
                Buf = VB6.Format(CShort(IDE_STATADRS.Text) + Cnt, "##0") & "," & VB6.Format(DataBuf1(Cnt), "##0") & "," & VB6.Format(DataBuf2(Cnt), "##0")

                '*** １行分のデータをファイル書き込み
                PrintLine(1, Trim(Buf))
            Next Cnt
            FileClose(1)
        End With

        Exit Sub
IDB_CSVSAVE_ClickError:
        FileClose(1)
        MsgBox(Err.Description, MsgBoxStyle.Critical, "データ保存")
    End Sub

    ''' <summary>
    ''' Copies the address box into GpAdrsBuf so later handlers keep using this address even if the
    ''' box is edited afterwards. On any failure before the final write, the other buttons stay
    ''' disabled.
    ''' </summary>
    Private Sub IDB_INIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_INIT.Click
        Dim rc As Integer
        Dim Stat(64) As Short

        '*** バッファに現在のアドレス表示
        GpAdrsBuf = IDE_GPADRS.Text

        '*** GPIB 初期化
        rc = PCIGPIBAX.gpinit((MyGpibAdrs), False, False)
        If rc <> 0 Then
            '*** 初期化エラー
            MsgBox("PCIGPIBAX.gpinit() error: " & Str(rc), MsgBoxStyle.OkOnly, "初期化")
        Else
            '*** EOI, トーカ off, リッスン on
            PCIGPIBAX.gpdelm("t", 10)
            '*** EOI, トーカ on, リッスン on
            PCIGPIBAX.gpdelm("l", 10)

            '*** Universal Commands ***
            '*** AT Command
            PCIGPIBAX.gpcli() 'IFC command transmiter
            PCIGPIBAX.gpren() 'REN set true
            ' A failed device clear ends Init here, so the buttons stay disabled.
            rc = PCIGPIBAX.gpclr(GpAdrsBuf)
            If rc <> 0 Then
                MsgBox("PCIGPIBAX.gpclr() error: " & Str(rc), MsgBoxStyle.OkOnly, "初期化")
                Exit Sub
            End If

            '*** ステータスバイト読み込み
            rc = PCIGPIBAX.gprds(GpAdrsBuf, Stat(0))
            ' A failed status read is only reported on the waveform status label and does not stop
            ' initialisation.
            If rc <> 0 Then
                IDS_WAVESTATUS.Text = "PCIGPIBAX.gprds() error: " & Str(rc)
            End If

            '*** ステータスバイトレジスタ、イベントステータスイネーブルレジスタ設定
            rc = PCIGPIBAX.gpwrt(GpAdrsBuf, "*SRE 255;*ESE 255;TESE 1")
            ' The three buttons are enabled only when this register setup string is accepted. CSV
            ' saving stays off until a waveform has been read.
            If rc <> 0 Then
                MsgBox("初期化コマンド送信 error: " & Str(rc), MsgBoxStyle.OkOnly, "初期化")
            Else
                '*** 各コントロールの初期状態設定
                IDB_TXDATA.Enabled = True
                IDB_MEAS.Enabled = True
                IDB_WAVE.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs one measurement in order: turn FFT math off if it is on, set up SRQ, source, parameter,
    ''' cursor mode and range, trigger WSGL, wait for SRQ, read the status byte, then query
    ''' MSR&lt;source&gt;?. Only the query and status-read results can end the handler early.
    ''' </summary>
    Private Sub IDB_MEAS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_MEAS.Click
        Dim rc As Integer
        Dim Stat(64) As Short
        Dim Buf As String
        Dim Cmd As String

        '*** デバイス状態表示クリア
        IDS_MEASTATUS.Text = "測定パラメータ設定"

        '*** 測定結果表示クリア
        IDS_RESULT.Text = ""

        '*** MATH表示が on の時は MATH OFF を実行する(パラメータDt, VSとならない)
        Buf = New String(Chr(0), 255)
        '*** 応答文字列の最後のNULL文字はトリムする
        rc = SendQuery(GpAdrsBuf, "MATH?", Buf, Len(Buf))
        If rc <> 0 Then
            IDS_MEASTATUS.Text = "SendQuery[MATH?] error: " & Str(rc)
            Exit Sub
        End If

        ' MATH OFF is sent only when the reply equals "FFT" exactly.
        If Buf = "FFT" Then
            SendCommand(GpAdrsBuf, "MATH OFF")
        End If

        SendCommand(GpAdrsBuf, "*SRE 255") 'Service requestをSRQに設定

        '*** Source DIRM
        Cmd = "DIRM " & IDC_ABCD.Text
        ' Return codes of these setup writes are stored but not checked, so a rejected command
        ' does not stop the measurement.
        rc = SendCommand(GpAdrsBuf, Cmd)

        '*** Parameter on
        Cmd = "MSEL " & IDC_CH.Text & "," & IDC_TYPE.Text
        rc = SendCommand(GpAdrsBuf, Cmd)

        '*** GATE ON
        rc = SendCommand(GpAdrsBuf, "CURM DT")

        '*** 測定範囲 ON (未設定の場合は画面中央からのパラメータが入っています｡)
        Cmd = "HCUR " & IDE_MIN.Text & "," & IDE_MAX.Text
        rc = SendCommand(GpAdrsBuf, Cmd)

        '*** 測定結果表示
        IDS_MEASTATUS.Text = "波形取込みを待っています｡"
        ' DoEvents lets the status label repaint before the blocking SRQ wait.
        System.Windows.Forms.Application.DoEvents()

        '*** 測定指令
        rc = SendCommand(GpAdrsBuf, "WSGL")

        '*** SRQが返るまで待つ
        rc = PCIGPIBAX.gpwsrqb(10)
        ' A missing SRQ only shows a warning; the handler still reads the status byte and the
        ' result.
        If rc <> 0 Then
            MsgBox("SRQ未受信です。: " & Str(rc), MsgBoxStyle.OkOnly, "自動測定")
        End If

        '*** ステータスバイト読み込み
        rc = PCIGPIBAX.gprds(GpAdrsBuf, Stat(0))
        ' A failed status read ends the handler before the result is queried.
        If rc <> 0 Then
            IDS_MEASTATUS.Text = "PCIGPIBAX.gprds() error: " & Str(rc)
            Exit Sub
        End If

        '*** ステータスバイトの異常応答は無視する.
        If Stat(0) And 0 Then
            MsgBox("SRQが異常です。: " & Str(Stat(0)), MsgBoxStyle.OkOnly, "自動測定")
        End If

        '*** 正常終了
        IDS_MEASTATUS.Text = "波形取込みを完了しました｡"

        '*** 測定結果読み込み
        Cmd = "MSR" & IDC_ABCD.Text & "?"

        Buf = New String(Chr(0), 255)
        '*** 応答文字列の最後のNULL文字はトリムする
        rc = SendQuery(GpAdrsBuf, Cmd, Buf, Len(Buf))
        If rc <> 0 Then
            IDS_MEASTATUS.Text = "SendQuery[MSRx?] error: " & Str(rc)
            Exit Sub
        End If
        IDS_RESULT.Text = Buf
    End Sub

    ''' <summary>
    ''' Chooses between write-only and write-then-read by the last character of the command text.
    ''' "*IDN?" is queried and the reply shown; "*CLS" is only written.
    ''' </summary>
    Private Sub IDB_TXDATA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_TXDATA.Click
        Dim cmd As String
        Dim ans As String
        Dim rc As Integer

        '*** 各コントロールは一旦クリアする
        IDE_TXDATA.Text = ""
        IDS_RXDATA.Text = ""

        cmd = IDC_TXDATA.Text
        '*** コマンドか、クエリかを判断する.....................................
        If Microsoft.VisualBasic.Right(cmd, 1) <> "?" Then '*** コマンド
            rc = SendCommand(GpAdrsBuf, cmd)

            If rc <> 0 Then
                MsgBox("コマンド送信エラー: " & Str(rc), MsgBoxStyle.OkOnly, "コマンド送信")
                Exit Sub
            End If
            ' The sent command is echoed only after the write returns 0.
            IDE_TXDATA.Text = cmd

        Else '*** クエリ

            '*** 応答文字列の最後のNULL文字がトリムされる
            ans = New String(Chr(0), 255)
            rc = SendQuery(GpAdrsBuf, cmd, ans, Len(ans))
            If rc <> 0 Then
                MsgBox("データ受信エラー: " & Str(rc), MsgBoxStyle.OkOnly, "コマンド送信")
                Exit Sub
            End If
            IDE_TXDATA.Text = cmd
            IDS_RXDATA.Text = ans

        End If
    End Sub

    ''' <summary>
    ''' Triggers one capture, waits for SRQ, then transfers channel 1 and channel 2 in that order.
    ''' On success it enables CSV saving and opens the graph window beside this form.
    ''' </summary>
    Private Sub IDB_WAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_WAVE.Click
        Dim rc As Integer
        Dim SqType As String
        Dim Stat(64) As Short
        '*** デバイス状態表示クリア
        IDS_WAVESTATUS.Text = ""
        '*** VDIV表示クリア
        IDS_VDIV1.Text = ""
        IDS_VDIV2.Text = ""
        '*** カップリング状態表示クリア
        IDS_COUPLE.Text = ""
        '*** TDIV表示クリア
        IDS_TDIV.Text = ""
        '*** MATH表示が on の時は MATH OFF を実行する(ScreenツールのFFT )
        SqType = New String(Chr(0), 255)
        '*** 応答文字列の最後のNULL文字はトリムする
        rc = SendQuery(GpAdrsBuf, "MATH?", SqType, Len(SqType))
        ' Unlike the measurement handler, a failed MATH? query is only reported here and the
        ' capture continues.
        If rc <> 0 Then
            IDS_WAVESTATUS.Text = "SendQuery[MATH?] error: " & Str(rc)
        End If

        If SqType = "FFT" Then
            SendCommand(GpAdrsBuf, "MATH OFF")
        End If
        '*** SQ取込み中表示
        IDS_WAVESTATUS.Text = "波形取込みを待っています｡"
        System.Windows.Forms.Application.DoEvents()

        '*** 波形取込み指令(波形書込み)
        rc = SendCommand(GpAdrsBuf, "WSGL")

        '*** SRQが返るまで待つ
        rc = PCIGPIBAX.gpwsrqb(10)
        If rc <> 0 Then
            MsgBox("SRQ未受信です。: " & Str(rc), MsgBoxStyle.OkOnly, "波形転送")
        End If

        '*** ステータスバイト読み込み
        rc = PCIGPIBAX.gprds(GpAdrsBuf, Stat(0))
        If rc <> 0 Then
            IDS_WAVESTATUS.Text = "PCIGPIBAX.gprds() error: " & Str(rc)
        End If

        '*** ステータスバイトの異常応答は無視する.
        If Stat(0) And 0 Then
            MsgBox("SRQが異常です。: " & Str(Stat(0)), MsgBoxStyle.OkOnly, "波形転送")
        End If
        '*** 正常終了表示
        IDS_WAVESTATUS.Text = "波形取込みを完了しました｡"

        '********************************
        '************ ch1データ読み込み
        '********************************
        rc = RcvWaveForm(1)
        If rc <> 0 Then
            Exit Sub
        End If
        '********************************
        '************ ch2データ読み込み
        '********************************
        '*** CH2波形データ読み込み
        rc = RcvWaveForm(2)
        If rc <> 0 Then
            Exit Sub
        End If

        '*** CSVファイル書き込みが可能
        IDB_CSVSAVE.Enabled = True

        '*** 波形表示ｳｨﾝﾄﾞｳが表示中の時は,閉める.
        If GraphForm.Visible Then
            Call GraphForm.Close()
        End If
        '*** 波形表示ｳｨﾝﾄﾞｳは、秒ｳｨﾝﾄﾞｳの右側に作成
        '*** 波形表示ｳｨﾝﾄﾞｳの Top, Left 設定
        GraphForm.Left = CInt(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Me.Width)))
        GraphForm.Top = Me.Top

        '*** 波形表示ｳｨﾝﾄﾞｳ表示
        VB6.ShowForm(GraphForm, Modal_Renamed, Me)
    End Sub

    '*** チャンネルの波形データを入力. ***
    Private Function RcvWaveForm(ByVal ch As Short) As Short
        Dim i As Integer
        Dim rc As Integer
        Dim Stat(16) As Short
        Dim temp As String
        Dim Str_Renamed As String

        '*** SQ波形読み込み中表示
        IDS_WAVESTATUS.Text = "波形を転送しています｡"

        '*** MATH表示が on の時は MATH OFF を実行する(ScreenツールのFFT )
        Str_Renamed = New String(Chr(0), 255)
        '*** 応答文字列の最後のNULL文字はトリムする
        rc = SendQuery(GpAdrsBuf, "MATH?", Str_Renamed, Len(Str_Renamed))
        If rc <> 0 Then
            IDS_WAVESTATUS.Text = "SendQuery[MATH?] error: " & Str(rc)
            RcvWaveForm = 1
            Exit Function
        End If

        '*** デフォールトを使用する
        '***  FORM? WORD,PC
        '***  DTSA?   0000

        '*** 波形データの形 8ビット 2の補数
        rc = SendCommand(GpAdrsBuf, "DTFORM BYTE")

        '*** 開始アドレスの設定
        temp = "DTSTART " & IDE_STATADRS.Text
        ' With the defaults the instrument receives "DTSTART 24" and then "DTPOINTS 10000".
        rc = SendCommand(GpAdrsBuf, temp)

        '*** データ転送長の設定
        temp = "DTPOINTS " & IDE_DATLENGTH.Text
        rc = SendCommand(GpAdrsBuf, temp)

        '*** データソース設定指令
        rc = SendCommand(GpAdrsBuf, "WAVESRC CH" & Str(ch))

        '*** データ読出し指令
        rc = SendCommand(GpAdrsBuf, "DTWAVE?")

        System.Windows.Forms.Application.DoEvents()

        '*** データレシーバ動作開始
        rc = PCIGPIBAX.gptfrinit(GpAdrsBuf)

        '*** データ受信 (IFC割込みによる).
        rc = PCIGPIBAX.gptfrins(10, Stat(0))

        '*** SRQ割り込みの時もプログラム終了.
        '*** エラーはエラーコード 24(srq)の時とIFC割込みの時
        If (rc <> 0) And (rc <> 24) Then
            '** エラーメッセージ表示
            IDS_WAVESTATUS.Text = "PCIGPIBAX.gptfrins() error: " & Str(rc)
            RcvWaveForm = 2
            Exit Function
        End If

        ' Header elements 2 to 9 are read as eight characters and converted to a number. For
        ' example, character codes spelling "00010000" give DataLen 10000. Elements 0 and 1 are
        ' skipped.
        DataLen = CInt(Chr(Stat(2)) & Chr(Stat(3)) & Chr(Stat(4)) & Chr(Stat(5)) & Chr(Stat(6)) & Chr(Stat(7)) & Chr(Stat(8)) & Chr(Stat(9)))

        '*** データ格納バッファ確保
        If ch = 1 Then
            '*** データ格納バッファにデータ読み込み
            ReDim DataBuf1(DataLen)

            For i = 0 To DataLen - 1
                DataBuf1(i) = 0
            Next i
            rc = PCIGPIBAX.gptfrins(DataLen, DataBuf1(0))
        Else '*** case ch2 ,ch3, ch4...
            '*** データ格納バッファにデータ読み込み
            ReDim DataBuf2(DataLen)

            For i = 0 To DataLen - 1
                DataBuf2(i) = 0
            Next i
            rc = PCIGPIBAX.gptfrins(DataLen, DataBuf2(0))
        End If

        ' Code 24 is the normal end and is passed silently. Code 0 shows an EOI warning but still
        ' continues. Any other code returns 3 without calling gptfrend.
        If rc <> 24 Then
            '*** transfer end by EOI
            If rc = 0 Then
                MsgBox("EOI未受信です。: " & Str(rc), MsgBoxStyle.OkOnly, "波形転送")
            Else
                '** エラーメッセージ表示
                IDS_WAVESTATUS.Text = "PCIGPIBAX.gptfrins() error: " & Str(rc)
                RcvWaveForm = 3
                Exit Function
            End If
        End If

        '*** 正常終了.
        DataLen = PCIGPIBAX.gpcount()

        Call PCIGPIBAX.gptfrend()

        '*** 1byte ずつ CH1 のデータをchar変数に移し込む
        If ch = 1 Then
            ' Maps raw bytes 0 to 255 onto signed values: 200 becomes 200 - 256 = -56, while 127
            ' and below are unchanged.
            For i = 0 To DataLen - 1
                If DataBuf1(i) > 127 Then
                    DataBuf1(i) = DataBuf1(i) - 256
                End If
            Next i
        Else '*** case ch2 ,ch3, ch4...
            For i = 0 To DataLen - 1
                If DataBuf2(i) > 127 Then
                    DataBuf2(i) = DataBuf2(i) - 256
                End If
            Next i
        End If

        '*** 波形取込み終了がステータス行に書き込まれます
        IDS_WAVESTATUS.Text = "波形の転送を完了しました｡"

        '*** SQ TDIV取得表示
        Str_Renamed = New String(Chr(0), 255)
        '*** 応答文字列の最後のNULL文字はトリムする
        rc = SendQuery(GpAdrsBuf, "TDIV?", Str_Renamed, 255)
        IDS_TDIV.Text = Str_Renamed

        '*** CH1 VDIV取得表示
        If ch = 1 Then
            Str_Renamed = New String(Chr(0), 255)
            '*** 応答文字列の最後のNULL文字はトリムする
            rc = SendQuery(GpAdrsBuf, "C1:VDIV?", Str_Renamed, 255)
            IDS_VDIV1.Text = Str_Renamed
        Else '*** case ch2 ,ch3, ch4...
            Str_Renamed = New String(Chr(0), 255)
            '*** 応答文字列の最後のNULL文字はトリムする
            rc = SendQuery(GpAdrsBuf, "C2:VDIV?", Str_Renamed, 255)
            IDS_VDIV2.Text = Str_Renamed
        End If

        '*** SQ カップリング状態取得
        Str_Renamed = New String(Chr(0), 255)
        '*** 応答文字列の最後のNULL文字はトリムする
        rc = SendQuery(GpAdrsBuf, "CPL?", Str_Renamed, Len(Str_Renamed))
        IDS_COUPLE.Text = Str_Renamed

        RcvWaveForm = 0
    End Function


    '========================
    Private Sub IDCANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDCANCEL.Click
        ' Routes the cancel button through the same shutdown path as Pend.
        Pend_Click(Pend, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Calls gplcl with the stored address and then with an empty address, closes GraphForm and
    ''' finally closes this form. Closing this form ends Application.Run in Main.
    ''' </summary>
    Public Sub Pend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pend.Click
        '*** アプリケーションの終了指令 ***
        '*** PCI-Twenty20,GPIBとのリンクを切る(必要ないかも)
        PCIGPIBAX.gplcl(GpAdrsBuf)

        '*** おまじない GPIBデバイスをクリア(16ビットVBではラベルなしは必須)
        PCIGPIBAX.gplcl("")

        '*** 波形表示ウィンドウを閉じる
        Call GraphForm.Close()

        '*** 正常終了
        Call Me.Close()
    End Sub


    '*** コマンド文字列を書く
    Private Function SendCommand(ByVal GpAdrs As String, ByVal Cmd As String) As Integer
        ' Returns the gpwrt code unchanged; callers treat 0 as success.
        Dim rc As Integer

        rc = PCIGPIBAX.gpwrt(GpAdrs, Cmd)
        SendCommand = rc
    End Function

    '*** クエリ文字列を書き、回答を読む ***
    Private Function SendQuery(ByVal GpAdrs As String, ByVal Cmd As String, ByRef pBuf As String, ByVal bufLen As Integer) As Integer
        ' Writes the query and then reads the reply into pBuf, passing bufLen to gpred. Callers
        ' pre-fill the buffer with 255 NUL characters and pass a matching length.
        Dim ans As Integer
        Dim rc As Integer

        '*** 送信
        rc = PCIGPIBAX.gpwrt(GpAdrs, Cmd)
        If rc <> 0 Then
            ' A write failure returns the write code and skips the read, so the caller's buffer
            ' keeps its padding.
            ans = rc
            SendQuery = ans
            Exit Function
        End If

        '*** 受信
        ans = PCIGPIBAX.gpred(GpAdrs, pBuf, bufLen)
        SendQuery = ans
    End Function

    '*** クエリ文字列を書き、回答を読む ***
    Private Function SendQueryforBinary(ByVal GpAdrs As String, ByVal Cmd As String, ByRef pBuf As String, ByVal bufLen As Integer) As Integer
        ' Uses the same write step and early return as SendQuery, but reads the reply through
        ' gptfrin with the address and bufLen.
        Dim ans As Integer
        Dim rc As Integer

        '*** 送信
        rc = PCIGPIBAX.gpwrt(GpAdrs, Cmd)
        If rc <> 0 Then
            ans = rc
            SendQueryforBinary = ans
            Exit Function
        End If

        '*** 受信
        ans = PCIGPIBAX.gptfrin(GpAdrs, bufLen, CShort(pBuf))
        SendQueryforBinary = ans
    End Function

End Class
