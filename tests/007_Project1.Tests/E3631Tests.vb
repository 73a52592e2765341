''' <summary>
''' Tests the E3631 form, which drives a power supply at address 5. Each test scripts only the
''' SYST:ERR? reply, so every error check after a write gets either "no error" or the one error
''' given. The _IDR_VOL radio buttons choose the output range, which sets the current limit shown
''' and the range word in the APPL command. Failures are shown on IDS_STATUS or in a message, and
''' IDOK stays off until initialise succeeds.
''' </summary>
Public Class E3631Tests
    Private Const E3631 As String = "Project1.E3631, Project1"
    Private Const NoError As String = "5|SYST:ERR?|+0,""No error"""

    Private Function Initialised(ByVal ParamArray bus As String()) As Bench
        Return New Bench(E3631, bus).Initialised("IDB_GPINIT")
    End Function

    <Fact>
    Public Sub StartsOnSixVoltRangeWithOutputsDisabled()
        Using bench As New Bench(E3631, NoError)
            Assert.True(bench.Form._IDR_VOL_0.Checked)
            Assert.Equal("0", bench.Form.IDE_VOLTAGE.Text)
            ' Range button 0 starts checked, and its current limit is 5.000.
            Assert.Equal("5.000", bench.Form.IDE_CURRENT.Text)
            Assert.Equal("5", bench.Form.IDE_E3631GPIBADRS.Text)
            Assert.False(bench.Form.IDOK.Enabled)
            Assert.False(bench.Form.IDB_OFF.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseResetsSupplyAndEnablesOutputs()
        Using bench As New Bench(E3631, NoError)
            bench.Click(bench.Form.IDB_GPINIT)
            ' Initialise sets the delimiter and timeout, clears the device, locks out local
            ' control (gpllo) and then sends reset and clear-status.
            Assert.Equal({"gpinit 1 0 0", "gpcli", "gpren", "gpdelm t 10", "gptmout 3", "gpclr 5", "gpllo", "gpwrt 5 *RST;*CLS"}, bench.Log())
            Assert.Equal("初期化正常終了", bench.Form.IDS_STATUS.Text)
            Assert.True(bench.Form.IDOK.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseWithNoSupplyShowsClearError()
        Using bench As New Bench(E3631, NoError)
            bench.Form.IDE_E3631GPIBADRS.Text = "7"
            bench.Click(bench.Form.IDB_GPINIT)
            ' A failed clear is reported on the status label, not in a message box.
            Assert.Equal("PCIGPIBAX.gpclr()ｴﾗｰ :2", bench.Form.IDS_STATUS.Text)
            Assert.False(bench.Form.IDOK.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RangeButtonsSetCurrentLimit()
        Using bench As New Bench(E3631, NoError)
            ' Checking a range button rewrites the current limit at once: 1.000 for button 1 and
            ' 5.000 for button 0.
            bench.Form._IDR_VOL_1.Checked = True
            Assert.Equal("1.000", bench.Form.IDE_CURRENT.Text)
            bench.Form._IDR_VOL_0.Checked = True
            Assert.Equal("5.000", bench.Form.IDE_CURRENT.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OutputOnAppliesSavesAndSwitchesOnCheckingEachStep()
        Using bench = Initialised(NoError)
            bench.Form._IDR_VOL_2.Checked = True
            bench.Form.IDE_VOLTAGE.Text = "12"
            bench.Click(bench.Form.IDOK)
            Dim writes = bench.Log().Where(Function(l) l.StartsWith("gpwrt")).ToArray()
            ' Button 2 gives N25V with a 1.000 limit. Every write is followed by SYST:ERR?, in the
            ' order apply, save to slot 1, display on, output on.
            Assert.Equal({"gpwrt 5 APPL N25V, 12, 1.000", "gpwrt 5 SYST:ERR?", "gpwrt 5 *SAV 1", "gpwrt 5 SYST:ERR?",
                          "gpwrt 5 DISP ON", "gpwrt 5 SYST:ERR?", "gpwrt 5 OUTP ON", "gpwrt 5 SYST:ERR?"}, writes)
            Assert.Equal("出力中！", bench.Form.IDS_STATUS.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OutputOnStopsOnInstrumentError()
        ' The first error check returns -222, so the raw reply is shown and output is never
        ' switched on.
        Using bench = Initialised("5|SYST:ERR?|-222,""Data out of range""")
            bench.Form.IDE_VOLTAGE.Text = "9"
            bench.Click(bench.Form.IDOK)
            Assert.Equal({"-222,""Data out of range"""}, bench.Messages)
            Assert.Equal("出力ONされていません。", bench.Form.IDS_STATUS.Text)
            Assert.DoesNotContain("gpwrt 5 OUTP ON", bench.Log())
        End Using
    End Sub

    <Fact>
    Public Sub OutputOnRejectsCommandSeparators()
        Using bench = Initialised(NoError)
            ' A ";" in the value would add another SCPI command to the APPL line, so the value is
            ' refused before anything is sent.
            bench.Form.IDE_VOLTAGE.Text = "1;OUTP ON"
            bench.Click(bench.Form.IDOK)
            Assert.Equal("設定値が不正です。", bench.Form.IDS_STATUS.Text)
            Assert.Empty(bench.Log())
        End Using
    End Sub

    <Fact>
    Public Sub OutputOffSwitchesOffAndChecks()
        Using bench = Initialised(NoError)
            bench.Click(bench.Form.IDB_OFF)
            ' Switching off sends OUTP OFF and then one error query, which is read back.
            Assert.Equal({"gpwrt 5 OUTP OFF", "gpwrt 5 SYST:ERR?", "gpred 5"}, bench.Log())
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub EndReturnsToLocalAndCloses()
        Using bench As New Bench(E3631, NoError)
            bench.Click(bench.Form.IDCANCEL)
            Assert.Equal({"gplcl "}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
