''' <summary>
''' Tests the YEW2553 form, which drives a source at address 4. As the logs show, each command is
''' written and then triggered with gptrg 4. Settings travel as one string: a range letter and
''' digit, P for polarity, S and a five-digit value, and O for output. Only *IDN? is scripted, so
''' the tests depend on bus writes only. Initialised clicks GpibClear, after which output and sweep
''' are enabled.
''' </summary>
Public Class YEW2553Tests
    Private Const YEW2553 As String = "YEW2553.Form1, YEW2553"
    Private Const Source As String = "4|*IDN?|YEW2553"

    Private Function Initialised() As Bench
        Return New Bench(YEW2553, Source).Initialised("GpibClear")
    End Function

    <Fact>
    Public Sub StartsWithDefaultsAndOutputsDisabled()
        Using bench As New Bench(YEW2553, Source)
            Assert.Equal("4", bench.Form.YEW2553GpAddress.Text)
            Assert.Equal("1", bench.Form.MyGpAddress.Text)
            Assert.False(bench.Form.YEW2553ON.Enabled Or bench.Form.SweepON.Enabled)
            Assert.Equal("0.1", bench.Form.InData.Text)
            ' VB's And on Booleans is logical, so all four default buttons must be checked.
            Assert.True(bench.Form.Range1V.Checked And bench.Form.PlusPolarity.Checked And bench.Form.Sweep10V.Checked And bench.Form.SweepUp.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseZeroesSourceAndEnablesOutputs()
        Using bench As New Bench(YEW2553, Source)
            bench.Click(bench.Form.GpibClear)
            ' Initialise ends by sending a zero value with output off (S00000, O0) and triggering
            ' it.
            Assert.Equal({"gpinit 1 0 0", "gpcli", "gpren", "gptmout 5", "gpclr 4", "gpwait 1", "gpllo", "gpwrt 4 V2P0S00000O0", "gptrg 4"}, bench.Log())
            Assert.Equal("初期化正常終了", bench.Form.Msg.Text)
            Assert.True(bench.Form.YEW2553ON.Enabled And bench.Form.SweepOFF.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseWithNoSourceShowsClearError()
        Using bench As New Bench(YEW2553, Source)
            bench.Form.YEW2553GpAddress.Text = "6"
            bench.Click(bench.Form.GpibClear)
            ' Nothing answers at address 6, so the clear error shows in Msg and output stays
            ' disabled.
            Assert.Equal("gpclr()ｴﾗｰ : 2", bench.Form.Msg.Text)
            Assert.False(bench.Form.YEW2553ON.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub OutputOnSendsRangePolarityAndScaledValue()
        Using bench = Initialised()
            bench.Click(bench.Form.YEW2553ON)
            ' The default 0.1 on the 1 V range (V2) becomes S01000. The output is first set with
            ' O0, and then O1 is sent separately to switch it on.
            Assert.Equal({"gpwrt 4 V2P0S01000O0", "gptrg 4", "gpwrt 4 O1", "gptrg 4"}, bench.Log())
            bench.Form.Range100mA.Checked = True
            bench.Form.MinusPolarity.Checked = True
            bench.Form.InData.Text = "55.5"
            bench.Click(bench.Form.YEW2553ON)
            ' On the 100 mA range (A2) with minus polarity (P1), 55.5 becomes S05550: 55.5 × 100 =
            ' 5550, padded to five digits.
            Assert.Equal("gpwrt 4 A2P1S05550O0", bench.Log()(0))
        End Using
    End Sub

    <Fact>
    Public Sub OutputOnOverRangeSendsNothing()
        Using bench = Initialised()
            ' 1.5 is over the 1 V range, and -0.1 is also refused because polarity comes from the
            ' buttons and not from the sign. Neither value is written to the bus.
            For Each value As String In {"1.5", "-0.1"}
                bench.Form.InData.Text = value
                bench.Click(bench.Form.YEW2553ON)
            Next
            Assert.Equal({"レンジオーバー", "レンジオーバー"}, bench.Messages)
            Assert.Empty(bench.Log())
        End Using
    End Sub

    <Fact>
    Public Sub OutputOffSwitchesOff()
        Using bench = Initialised()
            bench.Click(bench.Form.YEW2553OFF)
            Assert.Equal({"gpwrt 4 O0", "gptrg 4"}, bench.Log())
        End Using
    End Sub

    <Fact>
    Public Sub SweepOnSetsStartThenSweepsUpOrDown()
        Using bench = Initialised()
            bench.Click(bench.Form.SweepON)
            ' A sweep first sets the start point 0.1 on the 10 V sweep range (V3) and switches
            ' output on, then sends the end point 10 as S10000 with R1C1.
            Assert.Equal({"gpwrt 4 V3P0S01000O0", "gptrg 4", "gpwrt 4 O1", "gptrg 4", "gpwrt 4 S10000R1C1", "gptrg 4"}, bench.Log())
            Assert.Equal("10", bench.Form.SweepEndData.Text)
            bench.Form.SweepDown.Checked = True
            bench.Click(bench.Form.SweepON)
            ' With SweepDown checked, the fifth line becomes R1C2 and the end point shown drops to
            ' 0.
            Assert.Equal("gpwrt 4 R1C2", bench.Log()(4))
            Assert.Equal("0", bench.Form.SweepEndData.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SweepOffStopsSweepAndOutput()
        Using bench = Initialised()
            bench.Click(bench.Form.SweepOFF)
            ' Stopping ends the sweep (R0) before switching output off, and each step is
            ' triggered.
            Assert.Equal({"gpwrt 4 R0", "gptrg 4", "gpwrt 4 O0", "gptrg 4"}, bench.Log())
        End Using
    End Sub

    <Fact>
    Public Sub EndReturnsToLocalAndCloses()
        Using bench As New Bench(YEW2553, Source)
            bench.Click(bench.Form.Cancel)
            Assert.Equal({"gplcl "}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
