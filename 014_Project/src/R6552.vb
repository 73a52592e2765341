' Runs a GPIB measurement form through the PCIGPIBAX calls. Load sets the device address to 1 and
' disables OK. INIT initializes the board, clears the device and enables OK. OK writes a settings
' string, triggers a measurement and shows the reply. End returns the device to local and closes
' the form. All handlers share GpAdrsBuf, Status and MyGpibAdrs from Module1, and OK can only be
' used after INIT succeeds.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class R6552
    Inherits System.Windows.Forms.Form
    Private Msg As String

    <System.STAThread()> Public Shared Sub Main()
        Application.Run(My.Forms.R6552)
    End Sub

    ''' <summary>
    ''' A nonzero gplcl status is written to IDS_STATUS, but the form closes either way.
    ''' </summary>
    Private Sub EndR6552_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EndR6552.Click
        'GPIBをローカル状態にする
        Status = CType(PCIGPIBAX.gplcl(GpAdrsBuf), Short)

        If Status <> 0 Then
            'ローカルできなかった場合
            IDS_STATUS.Text = "gp_lcl()ｴﾗｰ ERROR:" + Str(Status)
        End If

        'フォームをアンロードする
        Me.Close()
    End Sub

    Private Sub R6552_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'R6552のアドレスを設定 1
        GpAdrsBuf = CStr(1)
        ' MyGpibAdrs starts at 0 here and is the board address that the first INIT passes to
        ' gpinit.
        GpibAdrs.Text = CStr(1)

        'OKボタン使用不可
        OK.Enabled = False

        'GPIBｱﾄﾞﾚｽ初期化
        MyGpibAdrs = 0
    End Sub

    ''' <summary>
    ''' Re-reads the address box on each run, so an edited address takes effect.
    ''' </summary>
    Private Sub INIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INIT.Click
        'R6552初期化

        'R6552GPIBｱﾄﾞﾚｽ読み込み
        GpAdrsBuf = GpibAdrs.Text

        'PCI-GPIBを初期化
        Status = CType(PCIGPIBAX.gpinit(MyGpibAdrs, _
                    DISABLE_SRQ_INTERRUPT, _
                    0 _
                    ), Short)

        If Status <> 0 Then
            'GPIBｲﾆｼｬﾗｲｽﾞに失敗した場合
            Msg = "PCIGPIBAX.GPinit()ｴﾗｰ :" & Status
            MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
            ' Any failure in INIT leaves OK disabled, which blocks measurement until INIT
            ' succeeds.
            OK.Enabled = False
        Else

            'ローカルロックアウトを解除
            PCIGPIBAX.gpcli()
            'リモートに設定
            PCIGPIBAX.gpren()

            'GPIBをリセット
            Status = CType(PCIGPIBAX.gpclr(GpAdrsBuf), Short)
            If Status <> 0 Then
                'GPIBをリセットできなかった場合
                Msg = "PCIGPIBAX.GPclr()ｴﾗｰ :" & Status
                MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
                OK.Enabled = False
            Else

                'GPIBｱﾄﾞﾚｽを表示
                MyGpibAdrs = CType(PCIGPIBAX.gpmyadr(), Short)
                ' Storing the value from gpmyadr means a later INIT passes this address to gpinit
                ' instead of 0.
                MyAdrs.Text = CStr(MyGpibAdrs)

                'OKボタンを使用可にする
                OK.Enabled = True

            End If

        End If
    End Sub

    ''' <summary>
    ''' Each step exits on a nonzero status, leaving Counter unchanged.
    ''' </summary>
    Private Sub OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OK.Click

        Dim Buf As String

        'GPIBｱﾄﾞﾚｽを読み込む
        GpAdrsBuf = GpibAdrs.Text

        'デバイスにコマンドを書き込む
        Status = CType(PCIGPIBAX.gpwrt(GpAdrsBuf, "F3,R0,M1,PR1,H1,DL0"), Short)

        If Status <> 0 Then
            '書き込みに失敗した場合
            Msg = "PCIGPIBAX.GPwrt()ｴﾗｰ :" & Status
            MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
            Exit Sub
        End If

        '測定をトリガする
        Status = CType(PCIGPIBAX.gptrg(GpAdrsBuf), Short)
        If Status <> 0 Then
            'トリガできなかった場合
            Msg = "PCIGPIBAX.GPtrg()ｴﾗｰ :" & Status
            MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
            Exit Sub
        End If

        'デバイスから読み込む
        Buf = New String(Chr(0), 256)
        ' The buffer is presized to 256 NUL characters, and Len(Buf), which is 256, is passed as
        ' its capacity.
        Status = CType(PCIGPIBAX.gpred(GpAdrsBuf, Buf, Len(Buf)), Short)

        If Status <> 0 Then
            '読み込みに失敗した場合
            Msg = "PCIGPIBAX.GPred()ｴﾗｰ :" & Status
            MsgBox(Msg, MsgBoxStyle.Critical, "GPIB")
            Exit Sub
        End If

        '読み込んだ値を表示
        Counter.Text = ""
        Counter.Text = Buf

    End Sub
End Class
