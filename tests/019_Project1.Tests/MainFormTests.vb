Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

Public Class MainFormTests
    Private Const MainForm As String = "Project1.MainForm, Project1"
    ''' <summary>
    ''' The two DTWAVE? entries answer the CH1 and CH2 block reads in turn, and each header #8
    ''' 00000004 declares four data bytes. The SPOLL reply 65 has the request-service bit (64) set.
    ''' </summary>
    Private Shared ReadOnly Scope As String() = {"10|SPOLL|65", "10|MATH?|OFF", "10|*IDN?|IWATSU,DS-8812", "10|MSRA?|1.234E+0",
        "10|DTWAVE?|#800000004\x10\x20\xF0\x80", "10|DTWAVE?|#800000004\x01\x02\x03\xFF",
        "10|TDIV?|1.0E-3", "10|C1:VDIV?|2.0E-1", "10|C2:VDIV?|1.0E+0", "10|CPL?|DC"}

    Private Function Initialised(ByVal ParamArray bus As String()) As Bench
        Return New Bench(MainForm, bus).Initialised("IDB_INIT")
    End Function

    <Fact>
    Public Sub StartsWithListsAndDefaults()
        Using bench As New Bench(MainForm, Scope)
            Assert.Equal(15, bench.Form.IDC_TXDATA.Items.Count)
            Assert.Equal("*IDN?", bench.Form.IDC_TXDATA.Text)
            ' The start address 24 and the length 10000 shown here are the values later written as
            ' DTSTART and DTPOINTS.
            Assert.Equal({"-5.0", "5.0", "24", "10000", "10"}, {bench.Form.IDE_MIN.Text, bench.Form.IDE_MAX.Text, bench.Form.IDE_STATADRS.Text, bench.Form.IDE_DATLENGTH.Text, bench.Form.IDE_GPADRS.Text})
            Assert.Equal({"A", "CH1"}, {bench.Form.IDC_ABCD.Text, bench.Form.IDC_CH.Text})
            Assert.False(bench.Form.IDB_MEAS.Enabled Or bench.Form.IDB_WAVE.Enabled Or bench.Form.IDB_CSVSAVE.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseSetsServiceRequestsAndEnablesTheButtons()
        Using bench As New Bench(MainForm, Scope)
            bench.Click(bench.Form.IDB_INIT)
            ' INIT polls the scope once (gprds 10), then enables every service-request and event
            ' source with a single write.
            Assert.Equal({"gpinit 0 0 0", "gpdelm t 10", "gpdelm l 10", "gpcli", "gpren", "gpclr 10", "gprds 10", "gpwrt 10 *SRE 255;*ESE 255;TESE 1"}, bench.Log())
            Assert.True(bench.Form.IDB_TXDATA.Enabled And bench.Form.IDB_MEAS.Enabled And bench.Form.IDB_WAVE.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseWithNoScopeShowsClearError()
        ' The only entry is at address 4, so the clear at address 10 fails with code 2.
        Using bench As New Bench(MainForm, "4|*IDN?|IWATSU")
            bench.Click(bench.Form.IDB_INIT)
            Assert.Equal({"PCIGPIBAX.gpclr() error:  2"}, bench.Messages)
            Assert.False(bench.Form.IDB_MEAS.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SendShowsQueryRepliesAndOnlyWritesCommands()
        Using bench = Initialised(Scope)
            bench.Click(bench.Form.IDB_TXDATA)
            Assert.Equal({"gpwrt 10 *IDN?", "gpred 10"}, bench.Log())
            Assert.Equal("IWATSU,DS-8812", bench.Form.IDS_RXDATA.Text)
            ' Index 14 is ASET, which has no reply, so only its write is logged and it is echoed
            ' in IDE_TXDATA.
            bench.Form.IDC_TXDATA.SelectedIndex = 14
            bench.Click(bench.Form.IDB_TXDATA)
            Assert.Equal({"gpwrt 10 ASET"}, bench.Log())
            Assert.Equal("ASET", bench.Form.IDE_TXDATA.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureSetsUpWaitsForServiceAndShowsTheResult()
        Using bench = Initialised(Scope)
            bench.Click(bench.Form.IDB_MEAS)
            ' Measure checks MATH? first, then writes the A and CH1 selections and the -5.0 and
            ' 5.0 limits from the form, starts one acquisition with WSGL, waits for the service
            ' request, and only then queries MSRA?. The MSEL type is taken from IDC_TYPE, so the
            ' expected line reads it back from the form.
            Assert.Equal({"gpwrt 10 MATH?", "gpred 10", "gpwrt 10 *SRE 255", "gpwrt 10 DIRM A", "gpwrt 10 MSEL CH1," & bench.Form.IDC_TYPE.Text, "gpwrt 10 CURM DT",
                          "gpwrt 10 HCUR -5.0,5.0", "gpwrt 10 WSGL", "gpwsrqb 10", "gprds 10", "gpwrt 10 MSRA?", "gpred 10"}, bench.Log())
            Assert.Equal("1.234E+0", bench.Form.IDS_RESULT.Text)
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureWithoutServiceRequestOrResultReportsBoth()
        Using bench = Initialised("10|MATH?|OFF")
            bench.Click(bench.Form.IDB_MEAS)
            ' Only MATH? is scripted, so the wait reports no SRQ with code 3 in a message, and the
            ' MSRx? query then fails with code 3 on the status line.
            Assert.Equal({"SRQ未受信です。:  3"}, bench.Messages)
            Assert.Equal("SendQuery[MSRx?] error:  3", bench.Form.IDS_MEASTATUS.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WaveTransferReadsBothChannelsAndShowsTheGraph()
        Using bench = Initialised(Scope)
            bench.Click(bench.Form.IDB_WAVE)
            Dim log As String() = bench.Log()
            ' Per channel the transfer sets the byte format, the start and point count from
            ' IDE_STATADRS and IDE_DATLENGTH, and the source. It then reads the block as a 10-byte
            ' header piece followed by the 4 declared bytes.
            Assert.Equal({"gpwrt 10 DTFORM BYTE", "gpwrt 10 DTSTART 24", "gpwrt 10 DTPOINTS 10000", "gpwrt 10 WAVESRC CH 1", "gpwrt 10 DTWAVE?",
                          "gptfrinit 10", "gptfrins 10", "gptfrins 4", "gptfrend"}, log.SkipWhile(Function(line) line <> "gpwrt 10 DTFORM BYTE").Take(9))
            ' CH2 follows with the same sequence, and its block comes from the second DTWAVE?
            ' entry.
            Assert.Contains("gpwrt 10 WAVESRC CH 2", log)
            Assert.Equal({"1.0E-3", "2.0E-1", "1.0E+0", "DC"}, {bench.Form.IDS_TDIV.Text, bench.Form.IDS_VDIV1.Text, bench.Form.IDS_VDIV2.Text, bench.Form.IDS_COUPLE.Text})
            Dim graph As Object = bench.Dialogs.Single()
            Assert.Equal("データ数 [ 4]個", graph.IDS_MAX.Text)
            Assert.True(bench.Form.IDB_CSVSAVE.Enabled)
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub GraphEndsAtTheLastPointReceived()
        ' A two-point block checks that the trace is drawn as far as the last point received, not
        ' across the 10000 points requested.
        Using bench = Initialised("10|SPOLL|65", "10|MATH?|OFF", "10|DTWAVE?|#800000002\x32\x32")
            bench.Click(bench.Form.IDB_WAVE)
            Dim graph As PictureBox = CType(bench.Dialogs.Single(), Object).IDP_GRAPH
            Using image As New Bitmap(graph.Width, graph.Height)
                graph.DrawToBitmap(image, New Rectangle(0, 0, graph.Width, graph.Height))
                ' Both series hold 50, 50: one level line a quarter of the way down, up to the right edge.
                Dim x As Integer = graph.Width - 6
                ' Collects the rows that are pure black in the pixel column six pixels in from the
                ' right edge.
                Dim black As Integer() = Enumerable.Range(0, graph.Height).Where(Function(y) image.GetPixel(x, y).ToArgb() = Color.Black.ToArgb()).ToArray()
                Assert.NotEmpty(black)
                ' Every black pixel in that column must lie within two pixels of a quarter of the
                ' height (integer division), and at least one must exist.
                Assert.All(black, Sub(y) Assert.InRange(y, graph.Height \ 4 - 2, graph.Height \ 4 + 2))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub WaveBlockWithoutEndShowsEoiMessage()
        ' Three bytes follow a header that declares two, so the read for each channel reports EOI
        ' not received with code 0.
        Using bench = Initialised("10|SPOLL|65", "10|MATH?|OFF", "10|DTWAVE?|#800000002\x10\x20\x0A")
            bench.Click(bench.Form.IDB_WAVE)
            Assert.Equal({"EOI未受信です。:  0", "EOI未受信です。:  0"}, bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub CsvSaveWritesBothChannelsPerAddress()
        Using bench = Initialised(Scope)
            bench.Click(bench.Form.IDB_WAVE)
            ' A non-numeric start address makes the save show one message. The test deletes the
            ' path the dialog returned before trying again.
            bench.Form.IDE_STATADRS.Text = "x"
            bench.ClickAndAnswer(bench.Form.IDB_CSVSAVE, bench.Form.CommonDialog1Save, True)
            Dim saved As String = bench.Form.CommonDialog1Save.FileName
            Try
                Assert.Single(bench.Messages)
                File.Delete(saved)
                bench.Form.IDE_STATADRS.Text = "24"
                bench.ClickAndAnswer(bench.Form.IDB_CSVSAVE, bench.Form.CommonDialog1Save, True)
                ' Addresses count up from the start address 24, and the CH1 and CH2 columns hold
                ' the raw samples as signed bytes, not volts.
                Assert.Equal({"Address,CH1,CH2", "24,16,1", "25,32,2", "26,-16,3", "27,-128,-1"}, File.ReadAllLines(saved))
            Finally
                File.Delete(saved)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub EndReturnsToLocalAndCloses()
        Using bench = Initialised(Scope)
            bench.Click(bench.Form.IDCANCEL)
            ' End returns the scope at address 10 to local, then sends local with an empty
            ' argument and hides the form.
            Assert.Equal({"gplcl 10", "gplcl "}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
