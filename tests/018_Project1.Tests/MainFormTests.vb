Imports System.IO

Public Class MainFormTests
    Private Const MainForm As String = "Project1.MainForm, Project1"
    ''' <summary>
    ''' The preamble query is sent as one string, and the script keys its reply on the same text.
    ''' </summary>
    Private Const Preamble As String = "DATA:SOURCE CH1;:HEADER OFF;:WFMPRE:CH1:YOFF?;YMULT?;YZERO?;XINCR?;PT_OFF?"
    ''' <summary>
    ''' The SPOLL reply 96 is 64 + 32: under IEEE 488.2 the request-service bit plus the
    ''' event-status summary bit that *SRE 32 enables. The CURVE? header #14 declares four data
    ''' bytes.
    ''' </summary>
    Private Shared ReadOnly Scope As String() = {"4|*ESR?|0", "4|*IDN?|TEKTRONIX,TDS 3054B", "4|HEADER OFF;HOR:RECO?|10000", "4|SPOLL|96",
        "4|CURVE?|#14\x10\x20\xF0\x80\x0A", "4|" & Preamble & "|0.0E+0;4.0E-2;0.0E+0;4.0E-4;0",
        "4|WFMPRE:WFID?|""Ch1, DC coupling, 1.0E0 V/div, 4.0E-4 s/div, 10000 points, Sample mode"""}

    Private Function Initialised(ByVal ParamArray bus As String()) As Bench
        Return New Bench(MainForm, bus).Initialised("IDB_INIT")
    End Function

    <Fact>
    Public Sub StartsWithListsAndButtonsDisabled()
        Using bench As New Bench(MainForm, Scope)
            Assert.Equal(12, bench.Form.IDC_TXDATA.Items.Count)
            Assert.Equal("AUTOSET EXECUTE", bench.Form.IDC_TXDATA.Text)
            Assert.Equal({"CH1", "4"}, {bench.Form.IDC_CH.Text, bench.Form.IDE_GPADRS.Text})
            Assert.False(bench.Form.IDB_TXDATA.Enabled Or bench.Form.IDB_WAVE.Enabled Or bench.Form.IDB_CSVSAVE.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseClearsTheScopeAtItsAddressAndTurnsChannelsOff()
        Using bench As New Bench(MainForm, Scope)
            bench.Click(bench.Form.IDB_INIT)
            ' INIT clears address 4 and reads *ESR?, which also clears that register under IEEE
            ' 488.2. It then turns all four channels off and writes *SRE 0.
            Assert.Equal({"gpinit 0 0 0", "gptmout 5", "gpdelm t 10", "gpdelm l 10", "gpcli", "gpren", "gpclr 4", "gpwrt 4 *ESR?", "gpred 4",
                          "gpwrt 4 SELECT:CH1 OFF", "gpwrt 4 SELECT:CH2 OFF", "gpwrt 4 SELECT:CH3 OFF", "gpwrt 4 SELECT:CH4 OFF", "gpwrt 4 *SRE 0"}, bench.Log())
            Assert.True(bench.Form.IDB_TXDATA.Enabled And bench.Form.IDB_WAVE.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseWithNoScopeAtTheAddressShowsClearError()
        Using bench As New Bench(MainForm, "10|*ESR?|0")
            bench.Click(bench.Form.IDB_INIT)
            ' The script answers only at address 10 while the form targets 4, so the clear fails
            ' with code 2.
            Assert.Equal({"PCIGPIBAX.gpclr() error:  2"}, bench.Messages)
            Assert.False(bench.Form.IDB_WAVE.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SendShowsQueryRepliesAndOnlyWritesCommands()
        Using bench = Initialised(Scope)
            bench.Click(bench.Form.IDB_TXDATA)
            ' AUTOSET EXECUTE has no reply, so only its write is logged and the reply box stays
            ' empty.
            Assert.Equal({"gpwrt 4 AUTOSET EXECUTE"}, bench.Log())
            Assert.Equal({"AUTOSET EXECUTE", ""}, {bench.Form.IDE_TXDATA.Text, bench.Form.IDE_RXDATA.Text})
            bench.Form.IDC_TXDATA.SelectedIndex = 0
            bench.Click(bench.Form.IDB_TXDATA)
            Assert.Equal({"gpwrt 4 *IDN?", "gpred 4"}, bench.Log())
            Assert.Equal("TEKTRONIX,TDS 3054B", bench.Form.IDE_RXDATA.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WaveTransferReadsTheCurveAndScaleAndShowsTheGraph()
        Using bench = Initialised(Scope)
            bench.Click(bench.Form.IDB_WAVE)
            ' The record length read back becomes DATA:STOP, and the double space in that write is
            ' expected. The acquisition is armed for one sequence, *OPC leads to the service
            ' request that gpwsrqb waits for, and the poll is checked. CURVE? is then read in
            ' pieces of 2, 1 and 5 bytes: #1, the length digit 4, then the four data bytes and the
            ' trailing byte.
            Assert.Equal({"gpwrt 4 DATA:WIDTH 1", "gpwrt 4 DATA:ENCDG SRIBINARY", "gpwrt 4 DATA:SOURCE CH1", "gpwrt 4 DATA:START 1", "gpwrt 4 SELECT:CH1 ON",
                          "gpwrt 4 HEADER OFF;HOR:RECO?", "gpred 4", "gpwrt 4 DATA:STOP  10000", "gpwrt 4 DESE 1;*ESE 1;*SRE 32", "gpwrt 4 ACQUIRE:STOPAFTER SEQ",
                          "gpwrt 4 HEADER OFF", "gpwrt 4 *CLS", "gpwrt 4 ACQUIRE:STATE ON", "gpwrt 4 *OPC", "gpwsrqb 3", "gprds 4", "gpwrt 4 CURVE?",
                          "gptfrinit 4", "gptfrins 2", "gptfrins 1", "gptfrins 5", "gptfrend", "gpwrt 4 " & Preamble, "gpred 4", "gpwrt 4 WFMPRE:WFID?", "gpred 4"}, bench.Log())
            ' Both division labels match the values in the WFMPRE:WFID? reply, formatted with two
            ' decimals and an exponent.
            Assert.Equal({"1.00E+00", "4.00E-04"}, {bench.Form.IDS_VDIV1.Text, bench.Form.IDS_TDIV.Text})
            Dim graph As Object = bench.Dialogs.Single()
            ' The four data bytes give four points on the graph dialog.
            Assert.Equal("データ数 [ 4]個", graph.IDS_MAX.Text)
            Assert.True(bench.Form.IDB_CSVSAVE.Enabled)
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub WaveTransferReportsMissingOrUnexpectedServiceRequest()
        Using bench = Initialised(Scope.Select(Function(line) If(line = "4|SPOLL|96", "4|SPOLL|0", line)).ToArray())
            bench.Click(bench.Form.IDB_WAVE)
            ' A poll reply of 0 gives two messages: no service request arrived, and the status
            ' byte 0x0 is not the one expected.
            Assert.Equal({"SRQ未受信です。", "SRQが異常です。ステータスバイト: 0x0"}, bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub WaveTransferWithoutCurveReplyStops()
        ' Without a CURVE? reply the block read fails with code 3, shown on the wave status line,
        ' and no graph dialog opens.
        Using bench = Initialised(Scope.Where(Function(line) Not line.StartsWith("4|CURVE?")).ToArray())
            bench.Click(bench.Form.IDB_WAVE)
            Assert.Equal("PCIGPIBAX.gptfrins() error:  3", bench.Form.IDS_WAVESTATUS.Text)
            Assert.Empty(bench.Dialogs)
        End Using
    End Sub

    <Fact>
    Public Sub CsvSaveWritesTimeAndVoltPerPoint()
        Using bench = Initialised(Scope)
            bench.Click(bench.Form.IDB_WAVE)
            bench.ClickAndAnswer(bench.Form.IDB_CSVSAVE, bench.Form.CommonDialog1Save, True)
            Dim saved As String = bench.Form.CommonDialog1Save.FileName
            Try
                ' Time steps by the XINCR of 4.0E-4 from the preamble, so row three is 2 × 4.0E-4
                ' = 8.00E-04. Volts are the signed samples scaled by the YMULT of 4.0E-2, which is
                ' why they can be negative.
                Assert.Equal({"Time,Volt", "0.00E+00,6.40E-01", "4.00E-04,1.28E+00", "8.00E-04,-6.40E-01", "1.20E-03,-5.12E+00"}, File.ReadAllLines(saved))
            Finally
                File.Delete(saved)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub EndButtonAndMenuReturnToLocalAndClose()
        Using bench = Initialised(Scope)
            bench.Click(bench.Form.IDCANCEL)
            ' End returns the scope at address 4 to local, then sends local with an empty argument
            ' and hides the form.
            Assert.Equal({"gplcl 4", "gplcl "}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
        Using bench = Initialised(Scope)
            ' The Pend menu item must log exactly what the End button logs; PerformClick is run
            ' through bench.Run.
            bench.Run(Sub() bench.Form.Pend.PerformClick())
            Assert.Equal({"gplcl 4", "gplcl "}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
