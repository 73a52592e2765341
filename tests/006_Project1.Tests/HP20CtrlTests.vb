''' <summary>
''' Tests the HP20Ctrl form, which drives a function generator at address 5 through initialise, FSK
''' or burst output, instrument error reporting and exit. Initialised chooses the waveform in
''' CBOutWave before clicking ComdInit, because the output sequence depends on that choice. Writes
''' keeps only the gpwrt lines, with trailing spaces trimmed, so the assertions compare commands and
''' ignore reads and waits. The Generator script answers the reset query with 1 and reports no error
''' when asked.
''' </summary>
Public Class HP20CtrlTests
    Private Const HP20Ctrl As String = "Project1.HP20Ctrl, Project1"
    Private Shared ReadOnly Generator As String() = {"5|*RST;*CLS;*OPC?|1", "5|SYST:ERR?|+0,""No error"""}

    Private Function Initialised(ByVal wave As String, ByVal ParamArray bus As String()) As Bench
        Dim bench As New Bench(HP20Ctrl, bus)
        ' The waveform is chosen before ComdInit so that ComdOutStart later runs the sequence for
        ' this wave.
        bench.Form.CBOutWave.Text = wave
        Return bench.Initialised("ComdInit")
    End Function

    Private Shared Function Writes(ByVal bench As Bench) As String()
        Return bench.Log().Select(Function(line) line.TrimEnd()).Where(Function(line) line.StartsWith("gpwrt")).ToArray()
    End Function

    <Fact>
    Public Sub StartsWithAddressesAndOutputTypes()
        Using bench As New Bench(HP20Ctrl, Generator)
            Assert.Equal("1", bench.Form.TextMyGpAdrs.Text)
            Assert.Equal("5", bench.Form.TextMachineGpAdrs.Text)
            Assert.Equal({"FSK波形", "バースト波形"}, CType(bench.Form.CBOutWave.Items, IEnumerable).Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseClearsGeneratorAndEnablesOutput()
        Using bench As New Bench(HP20Ctrl, Generator)
            bench.Click(bench.Form.ComdInit)
            ' After the device clear, initialise waits (gpwait 1) and then enables ComdOutStart.
            Assert.Equal({"gpinit 1 0 0", "gpcli", "gpren", "gpclr 5", "gpwait 1"}, bench.Log())
            Assert.True(bench.Form.ComdOutStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseRejectsBadAddressesAndMissingGenerator()
        Using bench = Initialised("FSK波形", Generator)
            ' Address 31 is refused by the under-30 check, and address 1 clashes with
            ' TextMyGpAdrs, which is also 1. Neither attempt reaches the bus, so the log stays
            ' empty.
            bench.Form.TextMachineGpAdrs.Text = "31"
            bench.Click(bench.Form.ComdInit)
            bench.Form.TextMachineGpAdrs.Text = "1"
            bench.Click(bench.Form.ComdInit)
            Assert.Empty(bench.Log())
            ' Address 6 passes both checks, but nothing answers there, so the device clear fails.
            bench.Form.TextMachineGpAdrs.Text = "6"
            bench.Click(bench.Form.ComdInit)
            Assert.Equal({"GPIBｱﾄﾞﾚｽは 30より小さく設定して下さい！", "GPIBｱﾄﾞﾚｽは重複しないように設定して下さい！", "HP33120Aにﾃﾞｨﾊﾞｲｽｸﾘｱｺﾏﾝﾄﾞ送信ｴﾗｰ"}, bench.Messages)
            Assert.False(bench.Form.ComdOutStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FskOutputSetsGeneratorAndShowsParameters()
        Using bench = Initialised("FSK波形", Generator)
            bench.Click(bench.Form.ComdOutStart)
            ' The extra space after APPL:SIN, FSK:FREQ and FSK:INT:RATE is part of the sent text
            ' and is compared exactly. Every sequence ends by asking for errors with SYST:ERR?.
            Assert.Equal({"gpwrt 5 *RST;*CLS;*OPC?", "gpwrt 5 OUTP:LOAD 50", "gpwrt 5 APPL:SIN  2000, 4", "gpwrt 5 FSK:FREQ  500",
                          "gpwrt 5 FSK:INT:RATE  100", "gpwrt 5 FSK:SOUR INT", "gpwrt 5 FSK:STAT ON", "gpwrt 5 SYST:ERR?"}, Writes(bench))
            Assert.Equal("FSK波形出力中", bench.Form.LabOutWaveType.Text)
            ' The parameter label repeats the FSK frequency of 500 sent above.
            Assert.Equal(" 500 Hz", bench.Form.LabParam6.Text)
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub BurstOutputSetsGeneratorAndIsAnnouncedAsBurst()
        Using bench = Initialised("バースト波形", Generator)
            bench.Click(bench.Form.ComdOutStart)
            Assert.Equal({"gpwrt 5 *RST;*CLS;*OPC?", "gpwrt 5 OUTP:LOAD 50", "gpwrt 5 APPL:SIN  100, 5", "gpwrt 5 BM:NCYC  3",
                          "gpwrt 5 BM:INT:RATE  50", "gpwrt 5 TRIG:SOUR IMM", "gpwrt 5 BM:STAT ON", "gpwrt 5 SYST:ERR?"}, Writes(bench))
            Assert.Equal("バースト波形出力中", bench.Form.LabOutWaveType.Text)
            ' For a burst, the label shows the cycle count of 3 from BM:NCYC.
            Assert.Equal(" 3 CYC", bench.Form.LabParam6.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OutputReportsEachInstrumentErrorUntilNone()
        ' SYST:ERR? is asked again until it returns +0: the two non-zero errors give two messages,
        ' and the wave label stays hidden.
        Using bench = Initialised("FSK波形", "5|*RST;*CLS;*OPC?|1", "5|SYST:ERR?|-222,""Data out of range""", "5|SYST:ERR?|-113,""Undefined header""", "5|SYST:ERR?|+0,""No error""")
            bench.Click(bench.Form.ComdOutStart)
            Assert.Equal(2, bench.Messages.Count)
            Assert.StartsWith("HP33120Aにｺﾏﾝﾄﾞｾｯﾄｴﾗｰが発生しました：-222", bench.Messages(0))
            Assert.False(bench.Form.LabOutWaveType.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub OutputStopsWhenResetIsNotCompleted()
        ' When *OPC? returns 0, a message carrying that 0 is shown and nothing after the reset
        ' line is written.
        Using bench = Initialised("FSK波形", "5|*RST;*CLS;*OPC?|0")
            bench.Click(bench.Form.ComdOutStart)
            Assert.StartsWith("HP33120Aにｺﾏﾝﾄﾞｾｯﾄｴﾗｰが発生しました：0", bench.Messages(0))
            Assert.Equal({"gpwrt 5 *RST;*CLS;*OPC?"}, Writes(bench))
        End Using
    End Sub

    <Fact>
    Public Sub EndReturnsToLocalHidesParametersAndCloses()
        Using bench As New Bench(HP20Ctrl, Generator)
            bench.Click(bench.Form.ComdExit)
            Assert.Equal({"gplcl "}, bench.Log())
            Assert.False(bench.Form.LabOutWaveType.Visible)
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
