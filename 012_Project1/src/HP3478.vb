' Drives a measuring instrument on the GPIB bus through the PCIGPIBAX control, keeping the bus
' address, the controller address and the last call's Status in shared Module1 fields. INIT must
' run first: it sets up the interface, clears and locks the device, sends the setup message and
' only then enables OK. OK turns on SRQ detection and triggers a measurement. The device's service
' request then arrives in OnEventMsg, which calls Data_Read and turns SRQ detection off again.
' Errors go to the ERROR_Renamed label.
Option Strict Off
Option Explicit On
Partial Friend Class HP3478
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows any error from releasing the lockout but closes the form either way.
    ''' </summary>
    Private Sub End3478_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles End3478.Click
        ' PCI-GPIB ﾘﾓｰﾄｺﾝﾄﾛｰﾙLLO解除
        Status = PCIGPIBAX.gplcl("")
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gplcl()ｴﾗｰ ERROR:" & Str(Status)
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Defaults to device address "3" and own address 1. Str adds a leading space for positive
    ''' numbers, so MyAdrs shows " 1".
    ''' </summary>
    Private Sub HP3478_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        OK.Enabled = False

        GpAdrsBuf = "3"
        GpibAdrs.Text = "3"

        MyGpibAdrs = 1
        MyAdrs.Text = Str(MyGpibAdrs)

    End Sub

    ''' <summary>
    ''' GpAdrsBuf is copied from the text box only here, so OK and Data_Read use the address from
    ''' the last INIT click. The steps run in order, and the first nonzero Status shows its error
    ''' and exits, leaving OK disabled.
    ''' </summary>
    Private Sub INIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles INIT.Click

        Dim WrtStr As String

        GpAdrsBuf = GpibAdrs.Text
        OK.Enabled = False

        ' PCI-GPIBの初期化（スレーブ設定）
        Status = PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0)
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gpinit()ｴﾗｰ :" & Status
            Exit Sub
        End If
        ' PCI-GPIBのC/L設定(C/L=ON）
        Status = PCIGPIBAX.gpcli()
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gpcli()ｴﾗｰ :" & Status
            Exit Sub
        End If
        ' PCI-GPIBのREN設定（ON）
        Status = PCIGPIBAX.gpren()
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gpren()ｴﾗｰ :" & Status
            Exit Sub
        End If
        ' PCI-GPIB 3秒のﾀｲﾑｱｳﾄ設定
        Status = PCIGPIBAX.gptmout(3)
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gptmout()ｴﾗｰ :" & Status
            Exit Sub
        End If
        ' GPIB機器のｸﾘｱを行う
        Status = PCIGPIBAX.gpclr(GpAdrsBuf)
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gpclr()ｴﾗｰ :" & Status
            Exit Sub
        End If
        ' PCI-GPIBをLLO設定
        Status = PCIGPIBAX.gpllo()
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gpllo()ｴﾗｰ :" & Status
            Exit Sub
        End If
        ' GPIB機器へ機器の初期化メッセージを送信
        WrtStr = "H0KM01"
        Status = PCIGPIBAX.gpwrt(GpAdrsBuf, WrtStr)
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gpwrt()ｴﾗｰ :" & Status
            Exit Sub
        End If

        ERROR_Renamed.Text = "初期化正常終了"
        OK.Enabled = True

    End Sub

    ''' <summary>
    ''' SRQ detection is turned on before the trigger so the device's request after measuring raises
    ''' OnEventMsg. The reading arrives there, not in this handler.
    ''' </summary>
    Private Sub OK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OK.Click
        ' PCI-GPIBのSRQ検出(割込み)設定(検出すると送信される）
        READVAL.Text = ""
        SBYTE_Renamed.Text = ""
        ERROR_Renamed.Text = ""
        Status = PCIGPIBAX.gpsrq(0, ENABLE_SRQ_INTERRUPT)
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gpsrq()ｴﾗｰ :" & Status
            Exit Sub
        End If

        ' HP3478計測開始
        Status = PCIGPIBAX.gptrg(GpAdrsBuf)
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gptrg()ｴﾗｰ :" & Status
            Exit Sub
        End If

    End Sub

    Private Sub STOP_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles STOP_Renamed.Click
        ' With detection off, a pending measurement is not read.
        Status = PCIGPIBAX.gpsrq(0, DISABLE_SRQ_INTERRUPT)
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gpsrq()ｴﾗｰ :" & Status
        End If

    End Sub

    Private Sub PCIGPIBAX_OnEventMsg(ByVal sender As Object, ByVal e As AxPCIGPIBAXLib._DPCIGPIBAXEvents_OnEventMsgEvent) _
        Handles PCIGPIBAX.OnEventMsg

        ' wParam is compared with the Module1 constants 1, 4 and 8, and any other value is
        ' ignored.
        Select Case e.wParam
            '一定時間経過したらTrue　　*gpeve(wTime)
            Case EVENT_INTERRUPT
                ERROR_Renamed.Text = "SRQイベント発生"
                ' Lets the label repaint before the read. Detection is turned off afterwards, so
                ' each OK click yields at most one reading.
                Application.DoEvents()
                'データの読み込み
                Call Data_Read()
                ' PCI-GPIBのSRQ検出(割込み) をDisableに設定
                PCIGPIBAX.gpsrq(0, DISABLE_SRQ_INTERRUPT)
                'STOP割込み発生　　*gpsto()
            Case STOP_INTERRUPT
                ERROR_Renamed.Text = "SRQ待ち終了"
                'エラー割込み発生　*gperr(wMsg)
            Case ERROR_INTERRUPT
                ERROR_Renamed.Text = "予期しないエラー"
        End Select
    End Sub

    Public Sub Data_Read()

        Dim RevBuf(8) As Short ' 9byte分
        Dim RdsBuf As String

        ' HP3478からのデータを受信する

        Status = PCIGPIBAX.gprds(GpAdrsBuf, RevBuf(0))
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gprds()ｴﾗｰ :" & Status
            Exit Sub
        End If
        ' ステータスバイト値の表示
        SBYTE_Renamed.Text = Hex(RevBuf(0))

        ' A 256-character buffer whose length is passed to gpred as the maximum to read.
        RdsBuf = New String(Chr(0), 256)

        Status = PCIGPIBAX.gpred(GpAdrsBuf, RdsBuf, Len(RdsBuf))
        If (Status <> 0) Then
            ERROR_Renamed.Text = "PCIGPIBAX.gpred()ｴﾗｰ :" & Status
            Exit Sub
        End If
        READVAL.Text = RdsBuf

    End Sub
End Class
