' Drives an instrument over GPIB from a Windows form. It initializes the bus and the device, sends
' single commands or queries, uploads two chained programs step by step, starts them and polls
' their state. The init button unlocks sending and upload. The upload button shows the graph form
' and unlocks run. Run starts a 100 ms timer that polls SYST:ERR? and PROG:EXEC? until the program
' ends, an error appears or stop is pressed. All device exchanges go through SendCommand or
' SendQuery, where 0 means success, and stopflg, startflg, GpAdrsBuf and g_time carry state
' between the handlers and the timer.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class MainForm
	Inherits System.Windows.Forms.Form

    Private Const Modal_Renamed As Short = 1
    ''' <summary>
    ''' Modeless (0) is the style passed to VB6.ShowForm for the graph form, so this form stays
    ''' usable while the graph is open.
    ''' </summary>
    Private Const Modeless As Short = 0
	'//プログラムのデータ取り込みフラグ（表示用）

	Dim stopflg As Byte
	''' <summary>
	''' The run button sets both this flag and stopflg above to 0. The timer sets startflg to 1 on
	''' the first PROG:EXEC? reply that starts with RUN. stopflg becomes 1 from the stop button,
	''' from a device error, or when the program leaves RUN after it has started, and the next tick
	''' then runs the stop sequence.
	''' </summary>
	Dim startflg As Byte


    ''' <summary>
    ''' Fills the command combo, disables every action button except init, and puts default
    ''' addresses into the globals and edit boxes; nothing is sent on the bus here.
    ''' </summary>
    Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '////////////////////////////////////////////////
        '//コンボボックス
        '////////////////////////////////////////////////
        '//送信コマンド文字列
        VB6.SetItemString(Me.IDC_TXDATA, 0, "*CLS")
        ' The send button writes strings that end in "?" as queries and reads a reply; the rest
        ' are only written.
        VB6.SetItemString(Me.IDC_TXDATA, 1, "*IDN?")
        VB6.SetItemString(Me.IDC_TXDATA, 2, "*STB?")
        VB6.SetItemString(Me.IDC_TXDATA, 3, "*RST")
        VB6.SetItemString(Me.IDC_TXDATA, 4, "PROG:MODE?")
        VB6.SetItemString(Me.IDC_TXDATA, 5, "PROG:VRAN?")
        VB6.SetItemString(Me.IDC_TXDATA, 6, "PROG:CRAN?")
        VB6.SetItemString(Me.IDC_TXDATA, 7, "SYST:ERR?")
        VB6.SetItemString(Me.IDC_TXDATA, 8, "SYST:VERS?")
        VB6.SetItemString(Me.IDC_TXDATA, 9, "*ESR?")
        VB6.SetItemString(Me.IDC_TXDATA, 10, "*OPC?")

        '//最初に "*IDN?" を選択した状態にする
        IDC_TXDATA.SelectedIndex = 1
        '////////////////////////////////////////////////
        '//項目表示を行うボタン
        '////////////////////////////////////////////////
        '//グレー表示として使用不可とする
        IDB_TXDATA.Enabled = False
        ' Send and upload stay disabled until init succeeds, run until upload succeeds, and stop
        ' until run is clicked.
        IDB_PRO_INS.Enabled = False
        IDB_PRO_RUN.Enabled = False
        IDB_PRO_STOP.Enabled = False

        '////////////////////////////////////////////////
        '//グローバル領域の初期化
        '////////////////////////////////////////////////
        '//GPIBデバイスアドレス
        GpAdrsBuf = "2"
        ' GpAdrsBuf is read again from IDE_GPADRS when init is clicked, so an address typed before
        ' then replaces this default.
        IDE_GPADRS.Text = GpAdrsBuf

        '//GPIBアドレス
        MyGpibAdrs = 0
        ' Str() puts a leading space before non-negative numbers, so the box shows " 0".
        IDE_MYADRS.Text = Str(MyGpibAdrs)

        '//ステータス表示を初期化
        IDT_STATUS.Text = ""

        '//送信文字列をクリア
        IDE_TXDATA.Text = ""

        '//返信文字列をクリア
        IDE_RXDATA.Text = ""

        '//表示タイマーオフ
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Sets up the bus and the device in a fixed order and stops at the first failure. A failure
    ''' shows a message and re-enables this button so the user can retry. Only full success enables
    ''' sending and upload, and this button then stays disabled.
    ''' </summary>
    Private Sub IDB_INIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_INIT.Click
        Dim pBuf As String = New String(Chr(0), 255)
        Dim bufLen As Integer = 256
        Dim ret As Short
        Dim TxCmd As String
        '//ステータス表示を初期化
        IDT_STATUS.Text = ""
        '//「初期化ボタン」をグレー表示(使用不可)にする

        IDB_INIT.Enabled = False

        '// IDE_GPADRS の文字列を取り出して、GpAdrsBufにセット
        '// GPIB制御する機器のGPIBアドレス

        GpAdrsBuf = IDE_GPADRS.Text

        '// GPIB制御ボードを初期設定
        ret = PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0)

        '// エラーチェック
        If ret <> 0 Then
            ' A nonzero code from gpinit ends setup before any timeout, delimiter or device
            ' command is set.
            MsgBox("PCIGPIBAX.gpinit() error: " & Str(ret), MsgBoxStyle.OkOnly, "初期化")
            '//初期化ボタンの表示をグレー状態からもとに戻す
            IDB_INIT.Enabled = True
        Else
            '//GPIB制御ボードのタイムアウト時間を設定
            PCIGPIBAX.gptmout(5)

            '//GPIB制御ボードのデリミタを設定
            PCIGPIBAX.gpdelm("t", 138)
            ' Asc(Chr(10)) passes 10, the line feed code, as the delimiter for mode "l".
            PCIGPIBAX.gpdelm("l", Asc(Chr(10)))


            '// アドレス指定の初期化
            PCIGPIBAX.gpcli()
            '// リモート切り替え
            PCIGPIBAX.gpren()

            '// 機器の送信ポートと受信ポートをクリア
            ret = PCIGPIBAX.gpclr("")

            '//エラーチェック
            If ret <> 0 Then
                MsgBox("PCIGPIBAX.gpclr() error: " & Str(ret), MsgBoxStyle.OkOnly, "初期化")
                '//初期化ボタンの表示をグレー状態からもとに戻す
                IDB_INIT.Enabled = True
            Else
                '// 機器にコマンド送信、返信受信（機器固有のレジスタをクリアするため）
                '// "*ESR?" のクエリー送信をして、返信を受け取る
                '// エラーチェック付き
                TxCmd = "*ESR?"
                ' Under IEEE 488.2, reading *ESR? clears the standard event status register; the
                ' reply itself is not used.
                ret = SendQuery(GpAdrsBuf, TxCmd, pBuf, bufLen)
                If ret <> 0 Then
                    '//初期化ボタンの表示をグレー状態からもとに戻す
                    MsgBox("SendQuery[" & TxCmd & "] error: " & Str(ret), MsgBoxStyle.OkOnly, "初期化")
                    IDB_INIT.Enabled = True
                Else
                    '// SRQマスクを正しく設定する
                    TxCmd = "*SRE 0"
                    ' *SRE 0 sets the service request enable mask to zero, so no status event asks
                    ' for service; the run phase checks state by polling on the timer.
                    ret = SendCommand(GpAdrsBuf, TxCmd)

                    '//エラーチェック
                    If ret <> 0 Then
                        MsgBox("SendCommand[" & TxCmd & "] error: " & Str(ret), MsgBoxStyle.OkOnly, "初期化")
                        '//初期化ボタンの表示をグレー状態からもとに戻す
                        IDB_INIT.Enabled = True
                    Else
                        '//ボタンをグレー表示から使用可にする
                        IDB_TXDATA.Enabled = True
                        ' IDB_PRO_RUN stays disabled until the upload button completes.
                        IDB_PRO_INS.Enabled = True
                        '//ステータス表示
                        IDT_STATUS.Text = "初期化正常終了"
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uploads two programs. It first clears the steps of programs 1 to 10, then configures program
    ''' 1 and inserts list rows 0 to 2, then program 2 with rows 3 to 5. The first failed command
    ''' jumps to ERR_FUNC with that command in the status bar. The run button is left as it was, and
    ''' anything already written stays on the device.
    ''' </summary>
    Private Sub IDB_PRO_INS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_PRO_INS.Click
        Dim TxCmd As String
        Dim pBuf As String = New String(Chr(0), 255)
        Dim bufLen As Integer = 256
        Dim ret As Short
        Dim i As Integer


        '//ステータス表示クリア
        IDT_STATUS.Text = ""
        '//強制的に書き換える
        IDT_STATUS.Refresh()

        '*************************************************
        '* プログラムリセット
        '*************************************************

        For i = 1 To 10
            '//プログラム番号指定
            TxCmd = "PROG:NAME " & Trim(Str(i))
            ' PROG:NAME selects the program that the following PROG commands act on, so each
            ' DEL:ALL clears program i. Trim drops the space Str adds, so i = 1 gives "PROG:NAME
            ' 1" rather than "PROG:NAME  1".
            ret = SendCommand(GpAdrsBuf, TxCmd)
            '//エラーチェック
            If ret <> 0 Then
                '//ステータスバー
                IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
                '//汎用エラーキャッチ
                GoTo ERR_FUNC
            End If

            '  プログラムリセット用コマンドセット
            TxCmd = "PROG:NSP:DEL:ALL"
            ret = SendCommand(GpAdrsBuf, TxCmd)

            '//エラーチェック
            If ret <> 0 Then
                '//ステータスバー
                IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
                '//汎用エラーキャッチ
                GoTo ERR_FUNC
            End If
        Next i

        '*************************************************
        '* プログラム登録 main
        '*************************************************
        '//プログラムを番号１から
        TxCmd = "PROG:NAME 1"
        ' The settings below reach program 1 only because it is selected here first, so they must
        ' follow this line.
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '  プログラムリセット用コマンドセット
        TxCmd = "PROG:NSP:DEL:ALL"
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラムメモリー 文字列 送信
        TxCmd = "PROG:MEMO " & Chr(34) & "TestPro1" & Chr(34)
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラム実行モード:ノーマルコンスタントカレント
        TxCmd = "PROG:MODE NCC"
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラム電流レンジ:ミドルレンジ
        TxCmd = "PROG:CRAN MED"
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラム電圧レンジ:ハイレンジ
        TxCmd = "PROG:VRAN HIGH"
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラム繰り返し数:1回
        TxCmd = "PROG:LOOP 1"
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラム最後の負荷開放:負荷開放なし
        TxCmd = "PROG:LINP OFF"
        ret = SendCommand(GpAdrsBuf, TxCmd)

        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラム最後の負荷開放値	単精度浮動少数点型　送信


        TxCmd = "PROG:LVAL 0.000"
        ret = SendCommand(GpAdrsBuf, TxCmd)


        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラムチェーン:プログラム2へ
        TxCmd = "PROG:CHA 2"
        ' The run button never selects program 2; this chain setting is what links it after
        ' program 1.
        ret = SendCommand(GpAdrsBuf, TxCmd)


        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If


        ' The six step strings are staged in IDL_LIST so the loops below can send them by index.
        ' Rows 0 to 2 belong to program 1 and rows 3 to 5 to program 2, so any change to the rows
        ' must match the loop bounds.
        VB6.SetItemString(Me.IDL_LIST, 0, "PROG:NSP:INS 1,0.700,5.000,1,1,0,0")
        VB6.SetItemString(Me.IDL_LIST, 1, "PROG:NSP:INS 2,0.700,3.000,1,0,0,0")
        VB6.SetItemString(Me.IDL_LIST, 2, "PROG:NSP:INS 3,0.050,1.800,1,0,0,0")
        VB6.SetItemString(Me.IDL_LIST, 3, "PROG:NSP:INS 1,1.000,5.000,1,1,0,0")
        VB6.SetItemString(Me.IDL_LIST, 4, "PROG:NSP:INS 2,0.500,2.000,1,0,0,0")
        VB6.SetItemString(Me.IDL_LIST, 5, "PROG:NSP:INS 3,0.800,4.000,1,1,0,0")

        '//プログラムコマンド送信
        For i = 0 To 2
            '//プログラムステップ登録
            TxCmd = VB6.GetItemString(IDL_LIST, i)
            ' The device error queue is read after every insert, so a rejected step stops the
            ' upload at that row rather than at the end.
            ret = SendCommand(GpAdrsBuf, TxCmd)

            '//エラーチェック
            If ret <> 0 Then
                '//ステータスバー
                IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
                '//汎用エラーキャッチ
                GoTo ERR_FUNC
            End If

            TxCmd = "SYST:ERR?"
            ret = SendQuery(GpAdrsBuf, TxCmd, pBuf, bufLen)

            '//ERRORチェック
            If ret <> 0 Then
                '//ステータスバー
                IDT_STATUS.Text = "SendQuery[" & TxCmd & "] error: " & Str(ret)
                '//汎用エラーキャッチ
                GoTo ERR_FUNC
            End If

            ' The 12 compared characters are exactly 0,"No error": digit, comma, two quotes and
            ' the eight characters of No error. Any other reply is shown to the user as received
            ' and ends the upload.
            If VB.Left(pBuf, 12) <> "0,""No error""" Then
                MsgBox(pBuf, MsgBoxStyle.OkOnly, "PLZ164Wﾒｯｾｰｼﾞ")
                GoTo ERR_FUNC
            End If
        Next i

        '*************************************************
        '* プログラム登録 No.1
        '*************************************************
        '//プログラムを番号２に設定
        TxCmd = "PROG:NAME 2"
        ' Program 2 is set up like program 1 except for LOOP 2 and CHA 0, which ends the chain
        ' here.
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '  プログラムリセット用コマンドセット
        TxCmd = "PROG:NSP:DEL:ALL"
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラムメモリー 文字列 送信
        TxCmd = "PROG:MEMO " & Chr(34) & "TestPro2" & Chr(34)
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック

        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラム実行モード:ノーマルコンスタントカレント
        TxCmd = "PROG:MODE NCC"
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラム電流レンジ:ミドルレンジ
        TxCmd = "PROG:CRAN MED"
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラム電圧レンジ:ハイレンジ
        TxCmd = "PROG:VRAN HIGH"
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラム繰り返し数:2回
        TxCmd = "PROG:LOOP 2"
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラム最後の負荷開放:負荷開放なし
        TxCmd = "PROG:LINP OFF"

        ret = SendCommand(GpAdrsBuf, TxCmd)

        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラム最後の負荷開放電流値	単精度浮動少数点型　送信

        TxCmd = "PROG:LVAL 0.000"
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラムチェーン:なし
        TxCmd = "PROG:CHA 0"
        ret = SendCommand(GpAdrsBuf, TxCmd)

        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラムコマンド送信
        For i = 3 To 5
            '//プログラムステップ登録
            TxCmd = VB6.GetItemString(IDL_LIST, i)
            ret = SendCommand(GpAdrsBuf, TxCmd)

            '//エラーチェック
            If ret <> 0 Then
                '//ステータスバー
                IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
                '//汎用エラーキャッチ
                GoTo ERR_FUNC
            End If

            TxCmd = "SYST:ERR?"
            ret = SendQuery(GpAdrsBuf, TxCmd, pBuf, bufLen)


            '//ERRORチェック
            If ret <> 0 Then
                '//ステータスバー
                IDT_STATUS.Text = "SendQuery[" & TxCmd & "] error: " & Str(ret)
                '//汎用エラーキャッチ
                GoTo ERR_FUNC
            End If

            If VB.Left(pBuf, 12) <> "0,""No error""" Then
                MsgBox(pBuf, MsgBoxStyle.OkOnly, "PLZ164Wﾒｯｾｰｼﾞ")
                GoTo ERR_FUNC
            End If
        Next i

        '//データ取り込み時間を初期化
        g_time = 0
        '//グラフ（ステータスフォーム）表示位置を決定
        GraphForm.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX( _
                            Me.Left) + VB6.PixelsToTwipsX(Me.Width))
        ' The line above puts GraphForm at this form's right edge: Left plus Width, converted to
        ' twips and back, so Left 100 and Width 400 pixels give 500; Top lines up with this form.
        GraphForm.Top = Me.Top
        '//グラフ（ステータスフォーム）表示
        VB6.ShowForm(GraphForm, Modeless, Me)
        '//強制的に書き換える
        GraphForm.Refresh()

        '//グレー表示を無効にする
        IDB_PRO_RUN.Enabled = True

        '//完了表示
        IDT_STATUS.Text = "プログラム転送完了"
' Both the success path and every GoTo reach ERR_FUNC. It only ends the handler, so status text
' set by a failure stays visible.
ERR_FUNC:
    End Sub

    ''' <summary>
    ''' Selects program 1, starts it, clears both flags and starts the timer that watches the run.
    ''' Buttons other than stop stay disabled until the timer's stop sequence re-enables them.
    ''' </summary>
    Private Sub IDB_PRO_RUN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_PRO_RUN.Click
        Dim ret As Short
        Dim TxCmd As String

        '//ステータス表示を初期化
        IDT_STATUS.Text = ""
        '//停止のグレー表示を無効にする
        IDB_PRO_STOP.Enabled = True

        '*********************************
        '      プログラム実行
        '*********************************
        '//プログラムを番号１に設定
        TxCmd = "PROG:NAME 1"
        ret = SendCommand(GpAdrsBuf, TxCmd)
        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        '//プログラムスタートコマンド送信
        TxCmd = "PROG:STAT RUN"
        ret = SendCommand(GpAdrsBuf, TxCmd)

        '//エラーチェック
        If ret <> 0 Then
            '//ステータスバー
            IDT_STATUS.Text = "SendCommand[" & TxCmd & "] error: " & Str(ret)
            '//汎用エラーキャッチ
            GoTo ERR_FUNC
        End If

        ' Both flags must be cleared before the timer starts. A startflg left at 1 from an earlier
        ' run would make the first tick that still sees a non-RUN state set stopflg and stop at
        ' once.
        stopflg = 0
        startflg = 0

        '//表示タイマーオン
        Timer1.Interval = 100
        ' Interval is in milliseconds, so the timer ticks about ten times a second.
        Timer1.Enabled = True
        '//ステータス表示
        IDT_STATUS.Text = "プログラム実行中"

        '// ボタンをグレー表示（使用不可)にする
        IDB_TXDATA.Enabled = False
        IDB_PRO_INS.Enabled = False
        IDB_PRO_RUN.Enabled = False
        ' With IDCANCEL disabled, the form cannot be closed through it while the timer is still
        ' polling the device.
        IDCANCEL.Enabled = False
        '*********************************
        '      プログラム実行ここまで
        '*********************************
ERR_FUNC:
    End Sub

    ''' <summary>
    ''' This handler only re-enables buttons and raises stopflg. The next timer tick sends the stop
    ''' command and re-enables the same buttons.
    ''' </summary>
    Private Sub IDB_PRO_STOP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_PRO_STOP.Click
        '// ボタンを使用可にする
        IDB_TXDATA.Enabled = True
        IDB_PRO_INS.Enabled = True
        IDB_PRO_RUN.Enabled = True
        IDCANCEL.Enabled = True

        stopflg = 1
    End Sub


    ''' <summary>
    ''' Sends the combo text as typed, and its last character chooses the path: "*RST" is only
    ''' written, while "*IDN?" is written and its reply is read and shown. Empty text has no "?" and
    ''' goes down the command path.
    ''' </summary>
    Private Sub IDB_TXDATA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_TXDATA.Click
        Dim pBuf As String = New String(Chr(0), 255)
        Dim bufLen As Integer = 256
        Dim ret As Integer
        Dim strvar As String

        '//ステータス表示を初期化
        IDT_STATUS.Text = ""
        '//文字列をクリア
        IDE_TXDATA.Text = ""
        IDE_RXDATA.Text = ""

        '// コンボボックスの文字列を取り出して、アスキー文字使用準備

        strvar = IDC_TXDATA.Text
        Dim var_index As Integer = Len(strvar)

        '//文字列の最終文字が "?" かどうかを調べる(最終文字の抽出)


        If VB.Right(strvar, 1) <> "?" Then

            '//※※文字列の最後が"?"でない(コマンド送信)

            '//コマンド送信

            ret = SendCommand(GpAdrsBuf, strvar)

            '//エラーチェック
            If ret <> 0 Then
                '//汎用エラーキャッチ
                MsgBox("コマンド送信エラー: " & Str(ret), MsgBoxStyle.OkOnly, "コマンド送信")
            Else
                '//送信ステータスの表示
                IDE_TXDATA.Text = strvar
            End If
        Else
            '//※※文字列の最後が"?"(クエリー送信)

            '// クエリー送信
            ret = SendQuery(GpAdrsBuf, strvar, pBuf, bufLen)

            '//エラーチェック
            If ret <> 0 Then
                '//汎用エラーキャッチ
                MsgBox("受信エラー: " & Str(ret), MsgBoxStyle.OkOnly, "コマンド送信")

            Else
                '//送受信文字列の表示
                IDE_TXDATA.Text = strvar
                IDE_RXDATA.Text = pBuf
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sets timeout value 1, then returns the chosen device and then all devices to local control
    ''' before closing. No return code is checked, so the form closes whatever the bus calls return.
    ''' </summary>
    Private Sub IDCANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDCANCEL.Click
        '// GPIB制御ボードのタイムアウトをタイマーモードに設定
        PCIGPIBAX.gptmout(1)

        '// 指定アドレスGPIB機器のローカル制御へ移行
        PCIGPIBAX.gplcl(GpAdrsBuf)

        '// すべてのGPIB機器のローカル制御へ移行
        PCIGPIBAX.gplcl("")

        '//プログラム終了処理
        Me.Close()
    End Sub


    ''' <summary>
    ''' Returns the code from gpwrt unchanged, and every caller treats 0 as success.
    ''' </summary>
    Private Function SendCommand(ByVal GpAdrs As String, ByVal Cmd As String) As Integer
        Dim ret As Integer

        '// 機器にコマンド送信
        ret = PCIGPIBAX.gpwrt(GpAdrs, Cmd)

        '// 関数戻り値をセットする
        SendCommand = ret
    End Function

    ''' <summary>
    ''' Writes the query, then reads the reply into pBuf. The returned code comes from gpwrt when the
    ''' write fails, else from gpred, and 0 means success. The reply is padded with NULs to bufLen,
    ''' so callers compare only a prefix of it.
    ''' </summary>
    Private Function SendQuery(ByVal GpAdrs As String, ByVal Cmd As String, ByRef pBuf As String, ByVal bufLen As Integer) As Integer
        Dim ret As Integer

        '// 機器にコマンド送信、返信読み込み
        ret = PCIGPIBAX.gpwrt(GpAdrs, Cmd)
        ' A failed write returns at once with the gpwrt code and leaves pBuf as the caller passed
        ' it.
        If ret <> 0 Then SendQuery = ret : Exit Function
        pBuf = New String(Chr(0), bufLen)
        ret = PCIGPIBAX.gpred(GpAdrs, pBuf, bufLen)

        '// 関数戻り値をセットする
        SendQuery = ret

    End Function

    ''' <summary>
    ''' Writes Cmd with gpwrt, then reads up to bufLen characters with gptfrin into a fresh
    ''' NUL-filled pBuf; the code returned is the one from gptfrin.
    ''' </summary>
    Private Function SendQueryforBinary(ByVal GpAdrs As String, ByVal Cmd As String, ByRef pBuf As String, ByVal bufLen As Integer) As Integer
        Dim ret As Integer

        '// 機器にコマンド送信、返信読み込み
        ret = PCIGPIBAX.gpwrt(GpAdrs, Cmd)
        pBuf = New String(Chr(0), bufLen)
        ret = PCIGPIBAX.gptfrin(GpAdrs, bufLen, pBuf)

        '// 関数戻り値をセットする
        SendQueryforBinary = ret

    End Function

    '//ステータスバー表示
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Static values survive between ticks. countflg is cleared on the stop path and when a run
        ' first sees RUN (startflg still 0), so the start time is taken once per run.
        Static startpoint As Integer
        ' countflg 1 means startpoint holds the tick count taken at the first RUN reply of the
        ' current run.
        Static countflg As Byte
        Dim ntime As Integer
        Dim pBuf As String = New String(Chr(0), 255)
        Dim bufLen As Integer = 256
        Dim ret As Integer
        Dim TxCmd As String


        '// エラーをチェック
        TxCmd = "SYST:ERR?"

        ' Each tick makes two queries, SYST:ERR? then PROG:EXEC?. A bus failure on either one
        ' stops the timer and returns without the stop sequence below.
        ret = SendQuery(GpAdrsBuf, TxCmd, pBuf, bufLen)

        '//ERRORチェック
        If ret <> 0 Then
            Timer1.Enabled = False
            MsgBox("SendQuery[" & TxCmd & "] error: " & Str(ret), MsgBoxStyle.OkOnly, "初期化")
            Exit Sub
        Else
            ' A device error stops further ticks, but this tick goes on. The stopflg set here
            ' makes the same tick run the stop sequence after PROG:EXEC? is read.
            If VB.Left(pBuf, 12) <> "0,""No error""" Then
                Timer1.Enabled = False
                MsgBox(pBuf, MsgBoxStyle.OkOnly, "PLZ164Wﾒｯｾｰｼﾞ")
                stopflg = 1
            End If

            '//プログラムの実行状態をチェック
            TxCmd = "PROG:EXEC?"

            ret = SendQuery(GpAdrsBuf, TxCmd, pBuf, bufLen)
            If ret <> 0 Then
                Timer1.Enabled = False
                MsgBox("SendQuery[" & TxCmd & "] error: " & Str(ret), MsgBoxStyle.OkOnly, "初期化")
                Exit Sub
            Else
                '//文字列を表示
                GraphForm.IDT_CHK.Text = pBuf
                '//最初にRUN開始状態を確認
                If VB.Left(pBuf, 3) <> "RUN" Then
                    ' While startflg is 0, non-RUN states are ignored and the timer keeps waiting
                    ' for the program to start. Once RUN has been seen, any other state counts as
                    ' the end of the run.
                    If startflg = 1 Then
                        '//STOPかを確認し、STOPであればstopflgをたてる
                        stopflg = 1
                    End If
                Else
                    '//スタート確認
                    If startflg = 0 Then countflg = 0
                    startflg = 1
                    ' GetTickCount is the Windows millisecond counter. startpoint is set once per
                    ' run and g_time is the elapsed time: startpoint 10000 and ntime 10350 give
                    ' g_time 350.
                    If countflg = 0 Then
                        '//スタートから時間をとる
                        '//スタートポイント
                        startpoint = GetTickCount
                        '//スタート後のカウント中にする
                        countflg = 1

                    End If
                    ntime = GetTickCount
                    '//ポイント時間
                    g_time = ntime - startpoint
                    '//強制的に書き換える
                    GraphForm.Refresh()
                End If

                ' The stop sequence runs after the stop button, a device error or the end of the
                ' run. It turns the timer off, sends PROG:STAT STOP, reads the state once more for
                ' display, then re-enables every button except stop.
                If stopflg = 1 Then
                    '//後処理開始
                    '//タイマー停止
                    Timer1.Enabled = False
                    '//カウントフラグを初期化
                    countflg = 0
                    '////////////////////////////////////////////////////////
                    '//プログラムRUN入力を０にする
                    '////////////////////////////////////////////////////////

                    TxCmd = "PROG:STAT STOP"
                    ret = SendCommand(GpAdrsBuf, TxCmd)

                    '//エラーチェック
                    If ret <> 0 Then
                        ' A failed stop command returns before the status text and buttons are
                        ' updated.
                        MsgBox("SendCommand[" & TxCmd & "] error: " & Str(ret), MsgBoxStyle.OkOnly, "初期化")
                        Exit Sub
                    Else
                        '//ステータス表示
                        IDT_STATUS.Text = "プログラム終了"

                        TxCmd = "PROG:EXEC?"

                        ret = SendQuery(GpAdrsBuf, TxCmd, pBuf, bufLen)

                        '//エラーチェック
                        If ret <> 0 Then
                            MsgBox("SendQuery[" & TxCmd & "] error: " & Str(ret), MsgBoxStyle.OkOnly, "初期化")
                            Exit Sub
                        Else
                            '//文字列を表示
                            GraphForm.IDT_CHK.Text = pBuf

                            '// ボタンを使用可にする
                            IDB_TXDATA.Enabled = True
                            IDB_PRO_INS.Enabled = True
                            IDB_PRO_RUN.Enabled = True
                            IDCANCEL.Enabled = True
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If
    End Sub
End Class
