''' <summary>
''' Tests Form1, which reads volts, amps and watts from a meter at address 1 on each Timer1 tick.
''' Ready answers *OPC? with 1 so that initialise can finish, and Reading answers the measure query.
''' StartMeasuring clicks the button and then shortens the interval, and NextSample clears the
''' status and waits until a tick writes it again or a message appears. Failures show up as
''' messages, and a failed read also stops the timer.
''' </summary>
Public Class Form1Tests
    Private Const Form1 As String = "Project1.Form1, Project1"
    Private Const Ready As String = "1|*OPC?|1"
    ''' <summary>
    ''' One reply carries all three values, each with its letter and in E notation.
    ''' </summary>
    Private Const Reading As String = "1|MEASure? V,A,W|V +100.00E+0,A +123.45E-6,W +012.34E-3"

    ''' <summary>Starts measuring, at a shorter interval than the meter's 500 ms so the test runs fast.</summary>
    Private Shared Sub StartMeasuring(ByVal bench As Bench)
        bench.Click(bench.Form.IDB_MEAS)
        ' The interval is set after the click because the click itself sets it to 500.
        bench.Form.Timer1.Interval = 20
    End Sub

    ''' <summary>Lets one measurement (or its failure) happen.</summary>
    Private Shared Sub NextSample(ByVal bench As Bench)
        ' Clearing the status first makes a tick's write visible even when it writes the same text
        ' again.
        bench.Form.IDT_STATUS.Text = ""
        bench.WaitUntil(Function() bench.Form.IDT_STATUS.Text <> "" Or bench.Messages.Count > 0)
    End Sub

    <Fact>
    Public Sub InitialiseSetsTheMeterUpAndWaitsForIt()
        Using bench As New Bench(Form1, Ready)
            bench.Click(bench.Form.IDB_INIT)
            ' Initialise sets the delimiters and timeout, clears and resets the meter, sets auto
            ' ranges and fast response, and then waits on *OPC?.
            Assert.Equal({"gpinit 0 0 0", "gpcli", "gpren", "gpdelm t 138", "gpdelm l 10", "gptmout 3", "gpclr 1", "gpwrt 1 *RST", "gpwrt 1 VOLTage:AUTO",
                          "gpwrt 1 CURRent:AUTO", "gpwrt 1 RESPonse FAST", "gpwrt 1 *OPC?", "gpred 1"}, bench.Log())
            Assert.Equal("初期化終了", bench.Form.IDT_STATUS.Text)
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseReportsEachFailingStep()
        ' Three failing initialise runs. An *OPC? reply of 0 means not complete. With only *IDN?
        ' scripted at address 1, reading the *OPC? reply fails with code 4. With the meter at
        ' address 2, the clear fails with code 2 and the status stays empty.
        Using bench As New Bench(Form1, "1|*OPC?|0")
            bench.Click(bench.Form.IDB_INIT)
            Assert.Equal({"動作完了していません。"}, bench.Messages)
        End Using
        Using bench As New Bench(Form1, "1|*IDN?|3332")
            bench.Click(bench.Form.IDB_INIT)
            Assert.Equal({"Initialize error:  4"}, bench.Messages)
        End Using
        Using bench As New Bench(Form1, "2|*OPC?|1")
            bench.Click(bench.Form.IDB_INIT)
            Assert.Equal({"Initialize error:  2"}, bench.Messages)
            Assert.Equal("", bench.Form.IDT_STATUS.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureButtonStartsAndStopsTheHalfSecondMeasurement()
        Using bench As New Bench(Form1, Ready, Reading)
            bench.Click(bench.Form.IDB_INIT)
            ' The button toggles: it first starts the 500 ms timer and shows 停止, then stops the
            ' timer and shows 測定 again.
            bench.Click(bench.Form.IDB_MEAS)
            Assert.Equal("停止", bench.Form.IDB_MEAS.Text)
            Assert.True(bench.Form.Timer1.Enabled)
            Assert.Equal(500, bench.Form.Timer1.Interval)
            bench.Click(bench.Form.IDB_MEAS)
            Assert.Equal("測定", bench.Form.IDB_MEAS.Text)
            Assert.Equal("測定終了", bench.Form.IDT_STATUS.Text)
            Assert.False(bench.Form.Timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub EachMeasurementShowsValuesWithTheirPrefix()
        Using bench As New Bench(Form1, Ready, Reading, "1|MEASure? V,A,W|V +999.99E+9,A +888.88E+9,W +777.77E+9")
            bench.Click(bench.Form.IDB_INIT)
            StartMeasuring(bench)
            ' Throws away the initialise lines so that only one tick's exchange is compared.
            bench.Log()
            NextSample(bench)
            Assert.Equal({"gpwrt 1 MEASure? V,A,W", "gpred 1"}, bench.Log())
            Assert.Equal("電圧： 100[V]", bench.Form.IDT_VAL1.Text)
            ' 123.45E-6 A is shown as 123.45 uA, and 012.34E-3 W as 12.34 mW with the leading zero
            ' dropped.
            Assert.Equal("電流： 123.45[uA]", bench.Form.IDT_VAL2.Text)
            Assert.Equal("電力： 12.34[mW]", bench.Form.IDT_VAL3.Text)
            NextSample(bench)
            ' The second reply's E+9 values are shown as dashes, while measuring continues.
            Assert.Equal({"電圧： ------", "電流： ------", "電力： ------"}, {bench.Form.IDT_VAL1.Text, bench.Form.IDT_VAL2.Text, bench.Form.IDT_VAL3.Text})
            Assert.Equal("測定中・・・", bench.Form.IDT_STATUS.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FailedReadStopsMeasuring()
        ' No measure reply is scripted, so the first read fails with code 2, the timer stops and
        ' the button goes back to 測定.
        Using bench As New Bench(Form1, Ready)
            bench.Click(bench.Form.IDB_INIT)
            StartMeasuring(bench)
            NextSample(bench)
            Assert.Equal({"Measure error:  2"}, bench.Messages)
            Assert.Equal("測定", bench.Form.IDB_MEAS.Text)
            Assert.False(bench.Form.Timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub GraphTimeLabelsFollowEveryFourthSample()
        Using bench As New Bench(Form1, Ready, Reading)
            bench.Click(bench.Form.IDB_INIT)
            StartMeasuring(bench)
            ' After seven samples the x-axis label still reads 0 seconds; the eighth sample moves
            ' it to 2.
            For sample As Integer = 1 To 7
                NextSample(bench)
            Next
            Assert.Equal(" 0 秒", bench.Form.IDT_XMAX.Text)
            NextSample(bench)
            bench.Form.Timer1.Enabled = False
            ' The timer is stopped and the UI is given time to finish the last tick before the
            ' label is read.
            bench.Wait(100)
            Assert.Equal(" 2 秒", bench.Form.IDT_XMAX.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EndReturnsToLocalAndCloses()
        Using bench As New Bench(Form1, Ready)
            bench.Click(bench.Form.IDB_INIT)
            bench.Log()
            bench.Click(bench.Form.IDCANCEL)
            ' After initialise, ending returns only address 1 to local.
            Assert.Equal({"gplcl 1"}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
