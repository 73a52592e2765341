Imports System.IO

Public Class MainFormTests
    ''' <summary>
    ''' Type name and assembly, in the "Type, Assembly" form that .NET uses for a qualified type
    ''' name.
    ''' </summary>
    Private Const MainForm As String = "Project1.MainForm, Project1"
    ''' <summary>
    ''' Bus script for address 1, written as address|command|reply. The three "*" readings are
    ''' handed out in turn and then start over: in the four-reading run below, the fourth row is
    ''' +1.0000E+3 again.
    ''' </summary>
    Private Shared ReadOnly Meter As String() = {"1|FUNC?|RES", "1|SPOLL|80", "1|*|+1.0000E+3", "1|*|+1.0002E+3", "1|*|+0.9998E+3"}

    ''' <summary>
    ''' Returns a bench that has already gone through the IDB_INIT click, so sending and measuring
    ''' are enabled before the test begins.
    ''' </summary>
    Private Function Initialised(ByVal ParamArray bus As String()) As Bench
        Return New Bench(MainForm, bus).Initialised("IDB_INIT")
    End Function

    ''' <summary>
    ''' A run can end by reaching the count or by an error, and either way Timer1 is switched off;
    ''' waiting for that is the only signal that the run has finished.
    ''' </summary>
    Private Shared Sub MeasureUntilStopped(ByVal bench As Bench)
        bench.Click(bench.Form.IDB_MEAS)
        bench.WaitUntil(Function() Not bench.Form.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub StartsWithCommandListAndButtonsDisabled()
        Using bench As New Bench(MainForm, Meter)
            ' Six commands are offered with FUNC? preselected. The address and count fields are
            ' compared exactly, including the leading space in " 0".
            Assert.Equal({"DATA?", "FUNC?", "*CLS", "*IDN?", "*STB?", "*RST"}, CType(bench.Form.IDC_TXDATA.Items, IEnumerable).Cast(Of String)())
            Assert.Equal("FUNC?", bench.Form.IDC_TXDATA.Text)
            Assert.Equal({"1", " 0", "50"}, {bench.Form.IDE_GPADRS.Text, bench.Form.IDE_MYADRS.Text, bench.Form.IDE_NUM.Text})
            ' VB's Or on Booleans is logical, so this passes only when all three buttons are
            ' disabled.
            Assert.False(bench.Form.IDB_TXDATA.Enabled Or bench.Form.IDB_MEAS.Enabled Or bench.Form.IDB_SAVE.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseEnablesSendingAndMeasuring()
        Using bench As New Bench(MainForm, Meter)
            bench.Click(bench.Form.IDB_INIT)
            ' The whole initialise exchange is compared in order; the final gpclr 1 is the first
            ' line that needs a device at address 1.
            Assert.Equal({"gpinit 0 0 0", "gptmout 5", "gpdelm b 512", "gpcli", "gpren", "gpclr 1"}, bench.Log())
            Assert.Equal("初期化正常終了", bench.Form.IDT_STATUS.Text)
            Assert.True(bench.Form.IDB_TXDATA.Enabled And bench.Form.IDB_MEAS.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseWithNoMeterShowsClearErrorAndGivesInitBack()
        Using bench As New Bench(MainForm, Meter)
            ' No device is scripted at address 5, so the device clear fails with code 2 and INIT
            ' stays enabled for another try.
            bench.Form.IDE_GPADRS.Text = "5"
            bench.Click(bench.Form.IDB_INIT)
            Assert.Equal({"PCIGPIBAX.gpclr() error:  2"}, bench.Messages)
            Assert.True(bench.Form.IDB_INIT.Enabled)
            Assert.False(bench.Form.IDB_MEAS.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SendWritesCommandsAndReadsQueryReplies()
        Using bench = Initialised(Meter)
            ' Index 2 is *CLS, which has no "?" and is only written, so the receive box stays
            ' empty; index 1, FUNC?, is written and then read back as RES.
            bench.Form.IDC_TXDATA.SelectedIndex = 2
            bench.Click(bench.Form.IDB_TXDATA)
            Assert.Equal({"gpwrt 1 *CLS"}, bench.Log())
            Assert.Equal({"*CLS", ""}, {bench.Form.IDE_TXDATA.Text, bench.Form.IDE_RXDATA.Text})
            bench.Form.IDC_TXDATA.SelectedIndex = 1
            bench.Click(bench.Form.IDB_TXDATA)
            Assert.Equal({"gpwrt 1 FUNC?", "gpred 1"}, bench.Log())
            Assert.Equal({"FUNC?", "RES"}, {bench.Form.IDE_TXDATA.Text, bench.Form.IDE_RXDATA.Text})
        End Using
    End Sub

    <Fact>
    Public Sub SendQueryWithoutReplyShowsReceiveError()
        Using bench = Initialised("1|FUNC?|RES")
            ' Index 3 is *IDN?, which has no scripted reply, so the read after the write fails
            ' with code 3.
            bench.Form.IDC_TXDATA.SelectedIndex = 3
            bench.Click(bench.Form.IDB_TXDATA)
            Assert.Equal({"受信エラー:  3"}, bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureReadsOnEachServiceRequestUntilTheCount()
        Using bench = Initialised(Meter)
            bench.Form.IDE_NUM.Text = "4"
            MeasureUntilStopped(bench)
            ' Only the first seven lines are checked: setup, then one cycle of waiting for a
            ' service request, polling and reading.
            Assert.Equal({"gpsetdelay 5000", "gpwrt 1 DATA?", "gpwrt 1 SRQ=ENABLE", "gpsetdelay 0", "gpwsrqb 3", "gprds 1", "gpred 1"}, bench.Log().Take(7))
            ' Rows are numbered 01 to 04 and stop at the count of 4 entered above.
            Assert.Equal({"01,+1.0000E+3", "02,+1.0002E+3", "03,+0.9998E+3", "04,+1.0000E+3"}, CType(bench.Form.IDL_LIST.Items, IEnumerable).Cast(Of String)())
            Assert.Equal("測定停止[ 4]", bench.Form.IDT_STATUS.Text)
            Assert.True(bench.Form.IDB_SAVE.Enabled And bench.Form.IDCANCEL.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureStopsOnNoRequestOnPollWithoutServiceBitAndOnFailedRead()
        ' Three ways a run stops. With nobody requesting service, the SRQ wait times out. With
        ' address 2 requesting (64) while address 1 polls 0, the poll reports no service bit and
        ' sByte 0x0. With address 1 polling 64 but no "*" reading scripted, the read fails with
        ' code 3 after 0 readings.
        Using bench = Initialised("1|SPOLL|0")
            MeasureUntilStopped(bench)
            Assert.StartsWith("gp_wsrqb() NO SRQ:  3", bench.Messages(0))
        End Using
        Using bench = Initialised("1|SPOLL|0", "2|SPOLL|64")
            MeasureUntilStopped(bench)
            Assert.Equal({"gp_rds() error:  0 cnt: 0 sByte:0x0"}, bench.Messages)
        End Using
        Using bench = Initialised("1|SPOLL|64")
            MeasureUntilStopped(bench)
            Assert.StartsWith("gpred() error:  3 cnt: 0", bench.Messages(0))
            Assert.Equal("測定停止[ 0]", bench.Form.IDT_STATUS.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StopShowsTheCountAndEnablesTheButtons()
        Using bench = Initialised(Meter)
            bench.Click(bench.Form.IDB_MEAS)
            ' Stopping the timer first keeps further ticks from changing g_cnt between the STOP
            ' click and the assertion.
            bench.Form.Timer1.Enabled = False
            bench.Click(bench.Form.IDB_STOP)
            ' The count is read back from g_cnt because it depends on how many ticks ran before
            ' the timer was stopped.
            Assert.Equal("測定停止[ " & bench.Form.g_cnt & "]", bench.Form.IDT_STATUS.Text)
            Assert.True(bench.Form.IDB_MEAS.Enabled And bench.Form.IDB_SAVE.Enabled And bench.Form.IDCANCEL.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheListToTheDatedCsvFile()
        ' The save dialog's path is expected under the current directory, so the test points the
        ' current directory at a fresh temporary folder.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim previous As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = folder
        Try
            Using bench = Initialised(Meter)
                bench.Form.IDE_NUM.Text = "2"
                MeasureUntilStopped(bench)
                bench.ClickAndAnswer(bench.Form.IDB_SAVE, bench.Form.CommonDialog1Save, True)
                ' The file name is month and day joined as text and then formatted to four digits:
                ' 5 March gives "35" and then "0035", and 25 December gives "1225".
                Dim name As String = Format(CInt(Month(Today) & Day(Today)), "000#") & ".csv"
                Assert.Equal(Path.Combine(folder, name), bench.Form.CommonDialog1Save.FileName)
                Assert.Equal({"01,+1.0000E+3", "02,+1.0002E+3"}, File.ReadAllLines(Path.Combine(folder, name)))
            End Using
        Finally
            ' The current directory is restored first so the folder is no longer in use by the
            ' process when it is deleted.
            Environment.CurrentDirectory = previous
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub EndReturnsToLocalAndCloses()
        Using bench As New Bench(MainForm, Meter)
            bench.Click(bench.Form.IDCANCEL)
            ' Ending without initialising still sends a timeout, local for address 1, and then a
            ' gplcl that has no address after it.
            Assert.Equal({"gptmout 1", "gplcl 1", "gplcl "}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
