Option Strict Off
Option Explicit On
Module Module1

    ' *** PCI-GPIB(Ver3.0)専用定数集 ***
    Public Const EVENT_INTERRUPT As Short = 1 '   一定時間経過でTRUE(gpeve(wTime)）
    Public Const STOP_INTERRUPT As Short = 4 '    STOP割込み発生　(gpsto())
    Public Const ERROR_INTERRUPT As Short = 8 '   エラー割込み　(gperr(wMsg))
    Public MyGpibAdrs As Short

    ' *** PCI-GPIB専用定数定義 ***
    Public GpAdrsBuf As String

    ' *** 2.動作設定関連関数 ***
    ' ① イベント設定：gpsrq(),gpint(),gpieo()
    Public Const DISABLE_SRQ_INTERRUPT As Short = 0 '   SRQ検出による割込みを禁止にする
    Public Const ENABLE_SRQ_INTERRUPT As Short = 1 '   SRQ検出により割込

    ''' <summary>
    ''' Status holds only the result of the last PCI-GPIB call, and every handler overwrites it
    ''' before checking.
    ''' </summary>
    Public Status As Short

End Module
