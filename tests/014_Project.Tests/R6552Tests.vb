''' <summary>
''' Drives the R6552 meter form against a scripted bus at address 1 and checks the GPIB calls,
''' texts, messages and button states it produces. Each test builds its own Bench from the form's
''' type name and the script, and clicks INIT before Measure. Log() returns the calls made since it
''' was last read, so a discarded read separates setup from the step under test.
''' </summary>
Public Class R6552Tests
    Private Const R6552 As String = "Project.R6552, Project"
    ''' <summary>
    ''' One script entry: writing this setup string to address 1 is answered with the reading the
    ''' form then shows.
    ''' </summary>
    Private Const Meter As String = "1|F3,R0,M1,PR1,H1,DL0|DCV +1.23456E+0"

    <Fact>
    Public Sub StartsWithAddressOneAndMeasureDisabled()
        Using bench As New Bench(R6552, Meter)
            Assert.Equal("1", bench.Form.GpibAdrs.Text)
            Assert.False(bench.Form.OK.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseShowsBoardAddressAndEnablesMeasure()
        Using bench As New Bench(R6552, Meter)
            bench.Click(bench.Form.INIT)
            ' INIT ends with the clear at address 1 and then shows the board address as 0.
            Assert.Equal({"gpinit 0 0 0", "gpcli", "gpren", "gpclr 1"}, bench.Log())
            Assert.Equal("0", bench.Form.MyAdrs.Text)
            Assert.True(bench.Form.OK.Enabled)
            Assert.Empty(bench.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseWithNoInstrumentAtAddressFailsOnClear()
        Using bench As New Bench(R6552, Meter)
            bench.Form.GpibAdrs.Text = "9"
            bench.Click(bench.Form.INIT)
            Assert.Equal({"PCIGPIBAX.GPclr()ｴﾗｰ :2"}, bench.Messages)
            Assert.False(bench.Form.OK.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureWritesTriggersAndShowsEachReading()
        ' Two entries for the same command answer successive reads in order, so the second click
        ' shows the second reading.
        Using bench As New Bench(R6552, Meter, "1|F3,R0,M1,PR1,H1,DL0|DCV +1.50000E+0")
            bench.Click(bench.Form.INIT)
            ' Discards the INIT calls so that the next Log() holds only Measure's calls.
            bench.Log()
            bench.Click(bench.Form.OK)
            Assert.Equal({"gpwrt 1 F3,R0,M1,PR1,H1,DL0", "gptrg 1", "gpred 1"}, bench.Log())
            Assert.Equal("DCV +1.23456E+0", bench.Form.Counter.Text)
            bench.Click(bench.Form.OK)
            Assert.Equal("DCV +1.50000E+0", bench.Form.Counter.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureWithNoReplyShowsReadError()
        Using bench As New Bench(R6552, "1|*RST|")
            bench.Click(bench.Form.INIT)
            bench.Click(bench.Form.OK)
            ' Only *RST is scripted, so the read after the trigger gets no reply: the message
            ' carries code 3 and Counter stays empty.
            Assert.Equal({"PCIGPIBAX.GPred()ｴﾗｰ :3"}, bench.Messages)
            Assert.Equal("", bench.Form.Counter.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EndReturnsMeterToLocalAndCloses()
        Using bench As New Bench(R6552, Meter)
            bench.Click(bench.Form.EndR6552)
            ' End returns the meter at address 1 to local and hides the form.
            Assert.Equal({"gplcl 1"}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
