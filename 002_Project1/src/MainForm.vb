' Drives a GPIB instrument through the PCIGPIBAX interface from a single form. Load fills the
' command list and disables the action buttons. INIT opens the board and clears the device, and
' only then are Send and Measure enabled. Send writes the chosen command and, when it ends in "?",
' reads the reply. Measure sends DATA? and SRQ=ENABLE and starts Timer1, whose ticks each wait for
' a service request, serial-poll, read one reading and append it to the list until the requested
' count, Stop or an error ends the run; Save writes the list to CSV. GpAdrsBuf, g_cnt and Totalcnt
' are the state these handlers share.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Friend Class MainForm
	Inherits System.Windows.Forms.Form
	
	
	Private Const Modal_Renamed As Short = 1
	Private Const Modeless As Short = 0
	''' <summary>
	''' Number of readings stored in the current run; Timer1_Tick uses it as the row label and list
	''' index, and the status texts show it.
	''' </summary>
	Public g_cnt As Integer 'カウンター
	''' <summary>
	''' Read from IDE_NUM when a run starts, and Val turns non-numeric text into 0; since g_cnt is
	''' already 1 when first compared, a count of zero or less only ends by Stop or an error.
	''' </summary>
	Public Totalcnt As Integer '測定回数
	
    '******************************************************************************
    '　関数名 : Form_Load()
    '　機能　 : ﾌｫｰﾑ表示及び初期化

    ' ******************************************************************************/
    Private Sub MainForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        ' コマンド一覧　初期化
        Call SetItemString(IDC_TXDATA, 0, "DATA?")
        Call SetItemString(IDC_TXDATA, 1, "FUNC?")
        Call SetItemString(IDC_TXDATA, 2, "*CLS")
        Call SetItemString(IDC_TXDATA, 3, "*IDN?")
        Call SetItemString(IDC_TXDATA, 4, "*STB?")
        Call SetItemString(IDC_TXDATA, 5, "*RST")
        ' Indexes 0 to 5 fill the combo in the order above, so index 1 preselects FUNC?.
        IDC_TXDATA.SelectedIndex = 1

        '   コマンド送信ボタン　無効化
        IDB_TXDATA.Enabled = False
        '   測定ボタン　無効化
        IDB_MEAS.Enabled = False
        '   保存ボタン　無効化
        IDB_SAVE.Enabled = False
        ' Gp-Ib アドレス　表示
        GpAdrsBuf = "1"
        ' "1" is only the default shown in the box; IDB_INIT_Click copies the box text back into
        ' GpAdrsBuf, which every later GPIB call uses.
        IDE_GPADRS.Text = GpAdrsBuf
        ' Gp-Ib　マイアドレス　表示
        MyGpibAdrs = 0
        ' Str puts a leading space before non-negative numbers, so the box shows " 0".
        IDE_MYADRS.Text = Str(MyGpibAdrs)

        'プログラム状態　表示クリア
        IDT_STATUS.Text = ""
        'コマンド送信データ　表示クリア
        IDE_TXDATA.Text = ""
        '受信データ　表示クリア
        IDE_RXDATA.Text = ""


        ' 表示クリア
        IDE_NUM.Text = "50"

        ' Timer1 drives measurement and stays off until Measure starts a run.
        Timer1.Enabled = False

    End Sub

    '******************************************************************************
    '　関数名 : IDB_INIT_Click()
    '　機能　 : GP-IB初期化


    '******************************************************************************/
    Private Sub IDB_INIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_INIT.Click
        Dim status As Short '　GPIB操作の結果



        'プログラム状態　表示クリア
        IDT_STATUS.Text = ""

        ' GPIB初期化実行中　なので　初期化ボタン無効化
        IDB_INIT.Enabled = False

        ' GP-IB アドレス　取得
        GpAdrsBuf = IDE_GPADRS.Text

        'ダウンローダ　初期化処理
        status = PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0)
        ' After a failed board init the button is re-enabled for a retry, while Send and Measure
        ' stay disabled.
        If status <> 0 Then
            MsgBox("PCIGPIBAX.gpinit() error: " & Str(status), MsgBoxStyle.OkOnly, "初期化")
            IDB_INIT.Enabled = True
            Exit Sub
        End If
        '終了キャラクタ「NL^END」
        PCIGPIBAX.gptmout(5)
        ' Timeout, delimiter, interface clear and remote enable are set before the device clear,
        ' and their return values are not checked.
        PCIGPIBAX.gpdelm("b", 512)
        PCIGPIBAX.gpcli()
        PCIGPIBAX.gpren()

        'ターゲットCPU　初期化
        status = PCIGPIBAX.gpclr(GpAdrsBuf)
        ' A failed device clear also re-enables INIT and leaves Send and Measure disabled.
        If status <> 0 Then
            MsgBox("PCIGPIBAX.gpclr() error: " & Str(status), MsgBoxStyle.OkOnly, "初期化")
            IDB_INIT.Enabled = True
            Exit Sub
        End If

        ' GPIB初期化　終了
        IDB_TXDATA.Enabled = True
        '   測定ボタン　有効化
        IDB_MEAS.Enabled = True


        ' On success IDB_INIT stays disabled, because no handler in this form enables it again, so
        ' later edits to the address box have no effect.
        IDT_STATUS.Text = "初期化正常終了"


    End Sub

    '******************************************************************************
    '　関数名 : IDB_MEAS_Click()
    '　機能　 : 測定　開始命令発行

    '******************************************************************************/
    Private Sub IDB_MEAS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_MEAS.Click

        Dim status As Integer '　GPIB操作の結果


        'プログラム状態　表示クリア
        IDT_STATUS.Text = ""
        'プログラム状態　再表示
        IDT_STATUS.Refresh()

        '3573のタイムアウトを延長
        PCIGPIBAX.gpsetdelay(5000)

        'データを要求　(DATA? 送信）
        status = PCIGPIBAX.gpwrt(GpAdrsBuf, "DATA?")
        ' SRQ=ENABLE is sent only if the DATA? write returned 0, so status holds the code of the
        ' first write that failed.
        If status = 0 Then status = PCIGPIBAX.gpwrt(GpAdrsBuf, "SRQ=ENABLE")

        ' On failure the timer is not started and the buttons are untouched; the 5000 delay stays
        ' set because the reset to 0 below is skipped.
        If status <> 0 Then
            IDT_STATUS.Text = "PCIGPIBAX.gpwrt() error: " & Str(status)
            Exit Sub
        End If

        '通常のタイムアウトに戻す
        PCIGPIBAX.gpsetdelay(0)

        ' With a 1 ms interval ticks run back to back, paced by the SRQ wait inside each tick; the
        ' WinForms timer ticks on the UI thread, so the list clear and counter setup below finish
        ' before the first tick.
        Timer1.Interval = 1
        'TIMER起動
        Timer1.Enabled = True


        '   コマンド送信ボタン　無効化
        IDB_TXDATA.Enabled = False
        '   測定ボタン　無効化
        IDB_MEAS.Enabled = False
        '   保存ボタン　無効化
        IDB_SAVE.Enabled = False
        '   終了ボタン　無効化
        IDCANCEL.Enabled = False

        ' リストボックス全削除
        IDL_LIST.Items.Clear()


        '測定回数　取得
        Totalcnt = CInt(Val(IDE_NUM.Text))

        'カウンター　クリア
        g_cnt = 0

    End Sub

    '******************************************************************************
    '　関数名 : IDB_SAVE_Click()
    '　機能　 : リスト　CSVファイル出力メニュー


    '******************************************************************************/

    Private Sub IDB_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_SAVE.Click
        ' Any runtime error from here on jumps to the handler, which closes file 1 and reports.
        On Error GoTo ErroHandler

        ' Month and day are joined and padded to four digits: 3/7 gives "37" and then "0037", and
        ' 12/25 gives "1225".
        CommonDialog1Save.FileName = VB6.Format(Trim(VB.Month(Today)) & Trim(VB.Day(Today)), "000#")
        CommonDialog1Save.DefaultExt = "csv"
        CommonDialog1Save.Title = ""
        CommonDialog1Save.InitialDirectory = CurDir()
        CommonDialog1Save.OverwritePrompt = True
        CommonDialog1Save.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*"

        ' Cancel jumps to the handler with no error pending, so FileClose runs, neither branch
        ' matches, and the sub ends without a message.
        If CommonDialog1Save.ShowDialog() = Windows.Forms.DialogResult.Cancel Then GoTo ErroHandler

        Dim filename1 As String = CommonDialog1Save.FileName

        ' File number 1 is shared with the handler, which closes it on every error path.
        FileOpen(1, filename1, OpenMode.Output)

        On Error GoTo ErroHandler
        '----------------------------------------------------------------------------
        ' リストデータのCSV出力
        '----------------------------------------------------------------------------
        Dim i As Integer
        Dim wlist1 As String
        Dim wlist3 As Integer
        '   リスト数　取得
        wlist3 = IDL_LIST.Items.Count
        '   ループ
        If wlist3 = 0 Then
            'CSVファイル終了
            FileClose(1)
            ' An empty list still leaves an empty file behind.
            Exit Sub

        Else
            '   ループ
            For i = 0 To wlist3 - 1
                ' リスト１行分の内容　取得
                wlist1 = GetItemString(IDL_LIST, i)
                ' CSVファイル書き込み
                PrintLine(1, Trim(wlist1))
            Next


        End If

        'CSVファイル終了
        FileClose(1)
        Exit Sub

ErroHandler:
        Dim wstr As String
        FileClose(1)
        ' Error 32755 exits silently, and any other nonzero error is shown with its number, source
        ' and description.
        If (Err.Number <> 0) And (Err.Number <> 32755) Then
            wstr = "Error # " & Str(Err.Number) & " was generated by " _
                & Err.Source & Chr(13) & Err.Description
            MsgBox(wstr, MsgBoxStyle.MsgBoxHelp, "Error")
        ElseIf Err.Number = 32755 Then
            Exit Sub
        End If

    End Sub
    '******************************************************************************
    '　関数名 : IDB_STOP_Click()
    '　機能　 : 測定　停止

    '******************************************************************************/
    Private Sub IDB_STOP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_STOP.Click
        'TIMER停止
        Timer1.Enabled = False
        'メッセージ表示
        IDT_STATUS.Text = "測定停止[" & Str(g_cnt) & "]"
        '   コマンド送信ボタン　有効化
        IDB_TXDATA.Enabled = True
        '   測定ボタン　有効化
        IDB_MEAS.Enabled = True
        '   保存ボタン　有効化
        IDB_SAVE.Enabled = True
        '   終了ボタン　有効化
        IDCANCEL.Enabled = True

    End Sub

    '******************************************************************************
    '　関数名 : IDB_TXDATA_Click()
    '　機能　 : コマンド送信処理

    '******************************************************************************/
    Private Sub IDB_TXDATA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDB_TXDATA.Click

        '------------------------------------------------------------------------------
        '1.ローカル変数の定義
        '------------------------------------------------------------------------------
        Dim Cmd As String '　コマンド文字列
        Dim cntCmd As Integer '　コマンドの長さ
        Dim status As Integer '　GPIB操作の結果
        Dim pBuf As String
        Dim bufLen As Integer

        ' SendQuery replaces pBuf with bufLen (256) nulls before reading, so only bufLen decides
        ' the receive size.
        pBuf = New String(Chr(0), 255)

        bufLen = 256

        ' プログラム状態　表示クリア
        IDT_STATUS.Text = ""

        ' コマンド送信データ表示クリア
        IDE_TXDATA.Text = ""

        ' 受信データ　表示クリア
        IDE_RXDATA.Text = ""

        ' コマンド文字列を取得
        Cmd = IDC_TXDATA.Text
        cntCmd = Len(Cmd)

        ' コマンド文字列最終桁が"？"のクエリーはSEND_QUERY()確認
        ' "？"以外のコマンドはSEND_COMMAND()で確認
        If VB.Right(Cmd, 1) <> "?" Then
            ' コマンド送信　実行（送信のみ）
            status = SendCommand(GpAdrsBuf, Cmd)
            If status <> 0 Then
                MsgBox("コマンド送信エラー: " & Str(status), MsgBoxStyle.OkOnly, "コマンド送信")
                Exit Sub
            Else
                ' コマンド送信データ表示
                IDE_TXDATA.Text = Cmd
                ' After a send-only command just the sent text is shown, and the receive box stays
                ' cleared.
                Exit Sub
            End If
        End If

        ' コマンド送信　実行（送信と受信）
        status = SendQuery(GpAdrsBuf, Cmd, pBuf, bufLen)
        If status <> 0 Then
            MsgBox("受信エラー: " & Str(status), MsgBoxStyle.OkOnly, "コマンド送信")
            Exit Sub
        End If

        ' コマンド送信データ表示
        IDE_TXDATA.Text = Cmd
        ' 受信データ表示
        IDE_RXDATA.Text = pBuf

    End Sub

    '******************************************************************************
    '　関数名 : IDCANCEL_Click()
    '　機能　 : ダウンローダプログラム終了処理

    '******************************************************************************/
    Private Sub IDCANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDCANCEL.Click


        'GPIBの元に戻す
        PCIGPIBAX.gptmout(1)
        ' The timeout is shortened to 1, and gplcl is called with the device address and then with
        ' an empty string before closing; no return code is checked.
        PCIGPIBAX.gplcl((GpAdrsBuf))
        PCIGPIBAX.gplcl("")

        'ダウンローダ終了処理　実行
        Me.Close()

    End Sub

    '******************************************************************************
    '　関数名 : SendCommand()
    '　機能　 : コマンドの送信


    '******************************************************************************/
    Private Function SendCommand(ByVal GpAdrs As String, ByVal Cmd As String) As Integer

        Dim status As Integer '　GPIB操作の結果


        'GP-IB送信
        status = PCIGPIBAX.gpwrt(GpAdrs, Cmd)
        ' Returns the raw gpwrt status, which callers treat as success only when it is 0.
        SendCommand = status

    End Function

    '******************************************************************************
    '　関数名 : SendQuery()
    '　機能　 : コマンドの送信の後に紹介される応答の受信
    '******************************************************************************/
    Private Function SendQuery(ByVal GpAdrs As String, ByVal Cmd As String, ByRef pBuf As String, ByVal bufLen As Integer) As Integer
        Dim status As Integer '　GPIB操作の結果


        ' コマンド送信
        status = PCIGPIBAX.gpwrt(GpAdrs, Cmd)
        ' A failed write returns before the read, so the caller's pBuf keeps its old contents.
        If status <> 0 Then SendQuery = status : Exit Function

        ' メッセージ受信
        pBuf = New String(Chr(0), bufLen)

        ' メッセージ受信
        status = PCIGPIBAX.gpred(GpAdrs, pBuf, bufLen)
        ' ステータス返送

        SendQuery = status
        ' The reply comes back through ByRef pBuf, and IDB_TXDATA_Click shows it in IDE_RXDATA.
        Exit Function

    End Function

    '******************************************************************************
    '　関数名 : SendQueryforBinary()
    '　機能　 : コマンドの送信の後に紹介される応答の受信
    '******************************************************************************/
    Private Function SendQueryforBinary(ByVal GpAdrs As String, ByVal Cmd As String, ByRef pBuf As String, ByVal bufLen As Integer) As Integer
        Dim status As Integer '　GPIB操作の結果

        ' コマンド送信
        status = PCIGPIBAX.gpwrt(GpAdrs, Cmd)

        ' メッセージ受信
        pBuf = New String(Chr(0), bufLen)

        ' メッセージ受信

        status = PCIGPIBAX.gptfrin(GpAdrs, bufLen, CShort(pBuf))

        ' ステータス返送

        SendQueryforBinary = status
        Exit Function

    End Function
    


    ''' <summary>
    ''' Each tick handles one reading: it waits for SRQ, serial-polls, reads and stores the value.
    ''' Any failure stops Timer1 and re-enables the same buttons as IDB_STOP_Click, and the last
    ''' tick of a full run does the same.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Dim status As Integer 'GPIB操作の状態
        ' Only element 0 receives the status byte.
        Dim [sByte](4) As Short ' シリアルポール
        Dim pBuf As String
        Dim pData As String


        '------------------------------------------------------------------------------
        '2. ステータス確認
        '------------------------------------------------------------------------------
        'メッセージ表示
        IDT_STATUS.Text = "測定中。。。[" & Str(g_cnt) & "]"
        'メッセージ再表示
        IDT_STATUS.Refresh()

        ' デバイス読み込み(サービスリクエストによる)
        'スペシャルポールする
        status = PCIGPIBAX.gpwsrqb(3)

        '2.1 SRQ発生しているかどうか()
        If status <> 0 Then
            '   メッセージ表示
            IDT_STATUS.Text = ""
            ' This and the two other failure exits below repeat the re-enable block of
            ' IDB_STOP_Click, as does the completion branch; keep all of them in step when a
            ' button is added.
            '　　TIMER Timer1停止
            Timer1.Enabled = False
            ' Shows the gpwsrqb status together with the gpcount value.
            MsgBox("gp_wsrqb() NO SRQ: " & Str(status) & "cnt:" & Str(PCIGPIBAX.gpcount()), MsgBoxStyle.OkOnly)
            'メッセージ表示
            IDT_STATUS.Text = "測定停止[" & Str(g_cnt) & "]"
            '   コマンド送信ボタン　有効化
            IDB_TXDATA.Enabled = True
            '   測定ボタン　有効化
            IDB_MEAS.Enabled = True
            '   保存ボタン　有効化
            IDB_SAVE.Enabled = True
            '   終了ボタン　有効化
            IDCANCEL.Enabled = True

            Exit Sub
        End If

        'シリアルポーリングを実行
        [sByte](0) = 0
        ' Element 0 is zeroed first so that a poll writing nothing fails the bit-64 test below.
        status = PCIGPIBAX.gprds(GpAdrsBuf, [sByte](0))

        '2.3 デバイス読み取り過多ステータスバイトをチェックする
        If ([sByte](0) And 64) <> 64 Or status <> 0 Then

            'メッセージ表示
            IDT_STATUS.Text = ""
            'TIMER Timer1停止
            Timer1.Enabled = False
            MsgBox("gp_rds() error: " & Str(status) & " cnt:" & Str(g_cnt) & " sByte:0x" & Hex([sByte](0)), MsgBoxStyle.OkOnly)

            'メッセージ表示
            IDT_STATUS.Text = "測定停止[" & Str(g_cnt) & "]"
            '   コマンド送信ボタン　有効化
            IDB_TXDATA.Enabled = True
            '   測定ボタン　有効化
            IDB_MEAS.Enabled = True
            '   保存ボタン　有効化
            IDB_SAVE.Enabled = True
            '   終了ボタン　有効化
            IDCANCEL.Enabled = True

            Exit Sub
        End If

        '------------------------------------------------------------------------------
        '3. 受信
        '------------------------------------------------------------------------------
        'メッセージ受信
        pBuf = New String(Chr(0), 256)
        ' Reads at most Len(pBuf) = 256 characters into the null-filled buffer.
        status = PCIGPIBAX.gpred(GpAdrsBuf, pBuf, Len(pBuf))
        If status <> 0 Then
            IDT_STATUS.Text = ""
            'TIMER Timer1停止
            Timer1.Enabled = False
            MsgBox("gpred() error: " & Str(status) & " cnt:" & Str(g_cnt) & " data:" & Str(PCIGPIBAX.gpcount()), MsgBoxStyle.OkOnly)
            'メッセージ表示
            IDT_STATUS.Text = "測定停止[" & Str(g_cnt) & "]"
            '   コマンド送信ボタン　有効化
            IDB_TXDATA.Enabled = True
            '   測定ボタン　有効化
            IDB_MEAS.Enabled = True
            '   保存ボタン　有効化
            IDB_SAVE.Enabled = True
            '   終了ボタン　有効化
            IDCANCEL.Enabled = True
            Exit Sub
        End If

        ' The count rises only after a good read, so a failed tick stores no row.
        g_cnt = g_cnt + 1

        ' "0#" pads to at least two digits: reading 5 becomes "05,data" and reading 123 becomes
        ' "123,data".
        pData = VB6.Format(g_cnt, "0#") & "," & pBuf
        ' The list was cleared when the run started and gets one row per reading, so inserting at
        ' g_cnt - 1 appends at the end.
        IDL_LIST.Items.Insert(g_cnt - 1, pData)
        ' Stops once exactly Totalcnt rows are stored; for example, with 50, the 50th good read
        ' ends the run.
        If g_cnt = Totalcnt Then
            'TIMER Timer1停止
            Timer1.Enabled = False
            'メッセージ表示
            IDT_STATUS.Text = "測定停止[" & Str(g_cnt) & "]"
            '   コマンド送信ボタン　有効化
            IDB_TXDATA.Enabled = True
            '   測定ボタン　有効化
            IDB_MEAS.Enabled = True
            '   保存ボタン　有効化
            IDB_SAVE.Enabled = True
            '   終了ボタン　有効化
            IDCANCEL.Enabled = True
        End If
    End Sub

End Class
