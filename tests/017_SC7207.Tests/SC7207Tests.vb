''' <summary>
''' Checks the SC7207 counter form against a scripted bus at address 7: start-up defaults, GPIB
''' initialisation, self test and timer-driven measuring. Initialisation must succeed before self
''' test and Measure Start are enabled. Measure Start writes the function and gate settings and
''' reads each back, then leaves Timer1 reading one value per tick into RxData and counting in
''' SampCount. Tests that start the timer wait on Bench.WaitUntil and switch it off themselves when
''' nothing would stop it.
''' </summary>
Public Class SC7207Tests
    Private Const SC7207 As String = "SC7207.Form1, SC7207"
    ''' <summary>
    ''' *TST? is scripted twice, 0 then 1, so two self tests give a pass and then a fault.
    ''' </summary>
    Private Shared ReadOnly Counter As String() = {"7|:FUNC?|PER", "7|:GATE:TIME?|+1E+0", "7|MEAS? XNOW|+1.234567E+3", "7|*TST?|0", "7|*TST?|1"}

    Private Function Initialised(ByVal ParamArray bus As String()) As Bench
        Return New Bench(SC7207, bus).Initialised("GpibClear")
    End Function

    <Fact>
    Public Sub StartsWithDefaultsAndMeasuringDisabled()
        Using bench As New Bench(SC7207, Counter)
            Assert.Equal("7", bench.Form.SC7207GpAddress.Text)
            Assert.Equal("1", bench.Form.MyGpAddress.Text)
            Assert.False(bench.Form.SelfTest.Enabled)
            Assert.False(bench.Form.MeasureStart.Enabled)
            Assert.False(bench.Form.MeasureStop.Enabled)
            Assert.True(bench.Form.FINA.Checked And bench.Form.GATE01s.Checked And bench.Form.CsvOn.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseEnablesSelfTestAndMeasuring()
        Using bench As New Bench(SC7207, Counter)
            bench.Click(bench.Form.GpibClear)
            ' The clear at address 7 is followed by gpwait 1 and local lockout, and the whole
            ' sequence must match in this order.
            Assert.Equal({"gpinit 1 0 0", "gpcli", "gpren", "gptmout 15", "gpclr 7", "gpwait 1", "gpllo"}, bench.Log())
            Assert.Equal("GPIB初期化正常終了", bench.Form.Com.Text)
            Assert.True(bench.Form.SelfTest.Enabled And bench.Form.MeasureStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseWithNoCounterShowsClearError()
        Using bench As New Bench(SC7207, Counter)
            bench.Form.SC7207GpAddress.Text = "3"
            bench.Click(bench.Form.GpibClear)
            ' Nothing is scripted at address 3, so the clear fails with code 2 and measuring stays
            ' disabled.
            Assert.Equal("gpclr()ｴﾗｰ : 2", bench.Form.Com.Text)
            Assert.False(bench.Form.MeasureStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SelfTestReportsPassOnZeroElseFault()
        Using bench = Initialised(Counter)
            bench.Click(bench.Form.SelfTest)
            bench.Click(bench.Form.SelfTest)
            ' A self-test reply of 0 reports 正常 (normal); any other reply reports 異常 (fault).
            Assert.Equal({"SELF TEST結果 = 【 正常 】です。", "SELF TEST結果 = 【 異常 】です。"}, bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureStartSetsFunctionAndGateThenReadsEveryTick()
        Using bench = Initialised(Counter)
            bench.Form.PER.Checked = True
            bench.Form.GATE1s.Checked = True
            bench.Click(bench.Form.MeasureStart)
            Assert.Equal({"gpwrt 7 :FUNC PER", "gpwrt 7 :FUNC?", "gpred 7", "gpwrt 7 :GATE:TIME 1", "gpwrt 7 :GATE:TIME?", "gpred 7"}, bench.Log().Take(6))
            Assert.Equal("PER", bench.Form.Element.Text)
            Assert.Equal(" 1s", bench.Form.Gate.Text)
            ' Timer1 keeps reading while the test waits for two samples. It is then switched off
            ' by hand, because the script would never stop it.
            bench.WaitUntil(Function() bench.Form.SampCount >= 2)
            bench.Form.Timer1.Enabled = False
            Assert.Equal("+1.234567E+3", bench.Form.Measure.Text)
            ' Com shows the running sample count, so it is compared with SampCount only after the
            ' timer is off.
            Assert.Equal("データ取込み回数：" & bench.Form.SampCount, bench.Form.Com.Text)
            Assert.True(bench.Form.SampCount >= 2)
            ' RxData stores each reading as a number, so the reply +1.234567E+3 is held as
            ' 1234.567.
            Assert.Equal(1234.567, bench.Form.RxData(0))
        End Using
    End Sub

    <Fact>
    Public Sub ReadingsStopAtOneThousand()
        Using bench = Initialised(Counter)
            bench.Click(bench.Form.MeasureStart)
            ' Setting SampCount to 1000 lets the next tick hit the limit: the timer stops itself,
            ' shows the limit message and re-enables Measure Start.
            bench.Form.SampCount = 1000
            bench.WaitUntil(Function() Not bench.Form.Timer1.Enabled)
            Assert.False(bench.Form.Timer1.Enabled)
            Assert.Equal("データ計測MAXです。", bench.Messages(0))
            Assert.True(bench.Form.MeasureStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FailedReadingStopsTimer()
        ' The function and gate replies match the default FINA and 0.1 s settings. No MEAS? XNOW
        ' entry exists, so the first tick's read fails with code 3 and stops the timer.
        Using bench = Initialised("7|:FUNC?|FINA", "7|:GATE:TIME?|+1E-1")
            bench.Click(bench.Form.MeasureStart)
            bench.WaitUntil(Function() Not bench.Form.Timer1.Enabled)
            Assert.False(bench.Form.Timer1.Enabled)
            Assert.Equal("gpred()ｴﾗｰ : 3", bench.Form.Com.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EndReturnsToLocalAndCloses()
        Using bench As New Bench(SC7207, Counter)
            bench.Click(bench.Form.Cancel)
            Assert.Equal({"gplcl "}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
