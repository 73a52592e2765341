''' <summary>
''' Drives the CtrlForm through a Bench that gives each test its own bus file, then checks the
''' form's fields, the calls logged on the bus and the message-box texts the Bench collects. A test
''' builds a Bench, clicks buttons, and reads the log through Calls, which empties it. So each look
''' sees only the calls made since the previous one. Initialised applies the same rule to the
''' initialise click, which lets the run tests start from an uploaded program.
''' </summary>
Public Class CtrlFormTests
    Private Const CtrlForm As String = "Project1.CtrlForm, Project1"
    ''' <summary>
    ''' Bus lines for device 1. The Bench turns each "|" into a tab before it writes the file.
    ''' </summary>
    Private Shared ReadOnly Source As String() = {"1|SPOLL|1", "1|SPOLL|65", "1|OD|NDCV+01.25000E+0", "1|OD|NDCV-02.50000E+0"}

    Private Function Initialised(ByVal ParamArray bus As String()) As Bench
        ' The Bench clicks ComdInit and throws away that click's log, so a test sees only the
        ' calls that come after it.
        Return New Bench(CtrlForm, bus).Initialised("ComdInit")
    End Function

    ''' <summary>The calls since the last look, each as it was sent, without its padding.</summary>
    Private Shared Function Calls(ByVal bench As Bench) As String()
        ' Only trailing padding is trimmed, so the spaces inside a sample such as "1.253332
        ' E+0" are kept.
        Return bench.Log().Select(Function(line) line.TrimEnd()).ToArray()
    End Function

    <Fact>
    Public Sub StartsWithDefaultSettings()
        Using bench As New Bench(CtrlForm, Source)
            Assert.Equal({"2", "1", "0.5", "25", "10"}, {bench.Form.TextMyGpAdrs.Text, bench.Form.TextOtherGpAdrs.Text, bench.Form.TextSampFreq.Text, bench.Form.TextSinFreq.Text, bench.Form.TextSinMag.Text})
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseUploadsTheSineProgram()
        Using bench As New Bench(CtrlForm, Source)
            bench.Click(bench.Form.ComdInit)
            Dim log As String() = Calls(bench)
            Assert.Equal({"gpinit 2 0 0", "gpcli", "gpren", "gpclr 1", "gpwait 1", "gpwrt 1 PRS", "gpwrt 1 F1R5S0.000000        E+0", "gpwrt 1 F1R5S1.253332        E+0"}, log.Take(8))
            Assert.Equal(50, log.Count(Function(line) line.StartsWith("gpwrt 1 F1R5S") And line.EndsWith("E+0")))
            Assert.Contains("gpwrt 1 F1R5S-1.253332       E+0", log)
            ' The six set-up calls plus 50 samples take 56 lines, so skipping 56 leaves exactly
            ' the six closing program lines.
            Assert.Equal({"gpwrt 1 PRE", "gpwrt 1 PI0.500000", "gpwrt 1 SW0", "gpwrt 1 F1R5S+0E", "gpwrt 1 O1E", "gpwrt 1 MS19"}, log.Skip(56))
            Assert.True(bench.Form.ComdOutStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseRejectsSettingsOutOfBounds()
        Using bench As New Bench(CtrlForm, Source)
            ' Each row changes one default in the order my address, other address, sample
            ' frequency, sine frequency, magnitude. All seven rows are rejected, which gives seven
            ' messages and no bus calls.
            For Each setting In {({"31", "1", "0.5", "25", "10"}), ({"1", "1", "0.5", "25", "10"}), ({"2", "1", "0.5", "3600", "10"}),
                                 ({"2", "1", "0.4", "25", "10"}), ({"2", "1", "20", "25", "10"}), ({"2", "1", "0.5", "26", "10"}), ({"2", "1", "0.5", "25", "10.5"})}
                bench.Form.TextMyGpAdrs.Text = setting(0)
                bench.Form.TextOtherGpAdrs.Text = setting(1)
                bench.Form.TextSampFreq.Text = setting(2)
                bench.Form.TextSinFreq.Text = setting(3)
                bench.Form.TextSinMag.Text = setting(4)
                bench.Click(bench.Form.ComdInit)
            Next
            Assert.Equal(7, bench.Messages.Count)
            Assert.Equal("GPIBｱﾄﾞﾚｽは 30より小さく設定して下さい！", bench.Messages(0))
            Assert.Equal("正弦波の振幅は(0, 10)以内に設定して下さい!", bench.Messages(6))
            Assert.Empty(bench.Log())
            Assert.False(bench.Form.ComdOutStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseWithNoSourceShowsClearError()
        Using bench As New Bench(CtrlForm, Source)
            ' Source has lines only for device 1, so clearing device 3 fails before the program
            ' upload.
            bench.Form.TextOtherGpAdrs.Text = "3"
            bench.Click(bench.Form.ComdInit)
            Assert.Equal({"横河7651にﾃﾞｨﾊﾞｲｽｸﾘｱｺﾏﾝﾄﾞ送信ｴﾗｰ"}, bench.Messages)
            Assert.DoesNotContain("gpwrt 1 PRS", Calls(bench))
        End Using
    End Sub

    <Fact>
    Public Sub StartRunsProgramAndReadsEachSampleUntilOneHundred()
        Using bench = Initialised(Source)
            bench.Click(bench.Form.ComdOutStart)
            Assert.Equal("gpwrt 1 RU2", Calls(bench)(0))
            ' This waits up to ten seconds for the receive timer to switch itself off after 100
            ' samples.
            bench.WaitUntil(Function() Not bench.Form.RecvTimer.Enabled)
            Assert.Equal(100, bench.Form.DataCount)
            Assert.False(bench.Form.RecvTimer.Enabled)
            ' The buffer holds the two OD readings in the order they were read, and the label
            ' shows the last one.
            Assert.Equal({1.25, -2.5}, {bench.Form.Databuf(0), bench.Form.Databuf(1)})
            Assert.Equal("現在電圧値： -2.500000 Volt", bench.Form.LabOutData.Text)
            Assert.Equal("カウンタ： 100", bench.Form.LabCount.Text)
            ' The earlier Calls emptied the log, so this one starts at the first sample's calls.
            Assert.Equal({"gpwrt 1 OD", "gprds 1", "gprds 1", "gpred 1"}, Calls(bench).Take(4))
        End Using
    End Sub

    <Fact>
    Public Sub FailedSampleReadStopsTheRun()
        ' A bus with a single status line fails the data read, while the next case fails the
        ' status read.
        Using bench = Initialised("1|SPOLL|65")
            bench.Click(bench.Form.ComdOutStart)
            bench.WaitUntil(Function() bench.Messages.Count > 0)
            Assert.Equal({"YG7651からﾃﾞｰﾀ受信ｴﾗｰ"}, bench.Messages)
            Assert.False(bench.Form.RecvTimer.Enabled)
            Assert.Equal(0, bench.Form.RunFlag)
        End Using
        Using bench = Initialised("1|SPOLL|1")
            bench.Click(bench.Form.ComdOutStart)
            bench.WaitUntil(Function() bench.Messages.Count > 0)
            Assert.Equal({"横河7651からｽﾃｰﾀｽﾊﾞｲﾄ受信ｴﾗｰ"}, bench.Messages)
            Assert.False(bench.Form.RecvTimer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub EndStopsARunReturnsToLocalAndCloses()
        Using bench = Initialised(Source)
            ' Setting RunFlag by hand makes Exit stop the program with RU0 before it returns the
            ' device to local.
            bench.Form.RunFlag = 1
            bench.Click(bench.Form.ComdExit)
            Assert.Equal({"gpwrt 1 RU0", "gplcl"}, Calls(bench))
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
