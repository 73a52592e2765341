Imports System.Reflection

''' <summary>
''' Each test drives the HP3478 meter form against a scripted bus and checks the GPIB calls it logs
''' and the texts it shows.
''' </summary>
Public Class HP3478Tests
    Private Const HP3478 As String = "Project1.HP3478, Project1"
    ''' <summary>
    ''' Scripted bus for the meter at address 3, one entry per address|command|reply: the SPOLL
    ''' entries answer serial polls and the * entry supplies the reading.
    ''' </summary>
    Private Shared ReadOnly Meter As String() = {"3|SPOLL|65", "3|SPOLL|1", "3|*|+1.23456E+0"}

    ''' <summary>
    ''' Returns a bench already past INIT, so the first Log() call in a test shows only the calls
    ''' made by that test's own clicks.
    ''' </summary>
    Private Function Initialised(ByVal ParamArray bus As String()) As Bench
        Return New Bench(HP3478, bus).Initialised("INIT")
    End Function

    <Fact>
    Public Sub StartsWithMeasureDisabled()
        Using bench As New Bench(HP3478, Meter)
            Assert.False(bench.Form.OK.Enabled)
            Assert.Equal("3", bench.Form.GpibAdrs.Text)
            Assert.Equal(" 1", bench.Form.MyAdrs.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseSetsMeterUpAndEnablesMeasure()
        Using bench As New Bench(HP3478, Meter)
            bench.Click(bench.Form.INIT)
            ' The whole sequence is compared in order, so adding, dropping or reordering any setup
            ' call in INIT fails here.
            Assert.Equal({"gpinit 1 0 0", "gpcli", "gpren", "gptmout 3", "gpclr 3", "gpllo", "gpwrt 3 H0KM01"}, bench.Log())
            Assert.Equal("初期化正常終了", bench.Form.ERROR_Renamed.Text)
            Assert.True(bench.Form.OK.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseWithNoMeterShowsClearError()
        Using bench As New Bench(HP3478, Meter)
            ' No bus entry answers at address 9, so the clear is the first call to fail: the error
            ' text carries code 2 and Measure stays disabled.
            bench.Form.GpibAdrs.Text = "9"
            bench.Click(bench.Form.INIT)
            Assert.Equal("PCIGPIBAX.gpclr()ｴﾗｰ :2", bench.Form.ERROR_Renamed.Text)
            Assert.False(bench.Form.OK.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureReadsOnTheServiceRequestEvent()
        Using bench = Initialised(Meter)
            bench.Click(bench.Form.OK)
            ' Measure arms SRQ events, triggers, polls and reads, then disarms the events, all
            ' within the one click.
            Assert.Equal({"gpsrq 0 1", "gptrg 3", "gprds 3", "gpred 3", "gpsrq 0 0"}, bench.Log())
            Assert.Equal("SRQイベント発生", bench.Form.ERROR_Renamed.Text)
            ' SBYTE shows the polled status byte in hex, so the poll reply 65 appears as 41.
            Assert.Equal("41", bench.Form.SBYTE_Renamed.Text)
            Assert.Equal("+1.23456E+0", bench.Form.READVAL.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureWithoutServiceRequestReadsNothing()
        ' With the poll reply 0 the click stops after the trigger, so no poll or read is logged
        ' and READVAL stays empty.
        Using bench = Initialised("3|SPOLL|0", "3|*|+1.23456E+0")
            bench.Click(bench.Form.OK)
            Assert.Equal({"gpsrq 0 1", "gptrg 3"}, bench.Log())
            Assert.Equal("", bench.Form.READVAL.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StopTurnsServiceRequestEventsOff()
        Using bench = Initialised(Meter)
            bench.Click(bench.Form.STOP_Renamed)
            Assert.Equal({"gpsrq 0 0"}, bench.Log())
        End Using
    End Sub

    <Fact>
    Public Sub StopAndErrorEventsShowTheirTexts()
        Using bench = Initialised(Meter)
            ' Reads the ActiveX wrapper's private event multicaster by reflection and raises
            ' OnEventMsg on it directly, so the form's handler runs with no bus traffic. The calls
            ' bind late through Object.
            Dim multicaster As Object = GetType(AxPCIGPIBAXLib.AxPCIGPIBAX).GetField("eventMulticaster", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(bench.Form.Controls("PCIGPIBAX"))
            multicaster.OnEventMsg(CShort(4), CShort(0))
            Assert.Equal("SRQ待ち終了", bench.Form.ERROR_Renamed.Text)
            multicaster.OnEventMsg(CShort(8), CShort(0))
            Assert.Equal("予期しないエラー", bench.Form.ERROR_Renamed.Text)
            Assert.Empty(bench.Log())
        End Using
    End Sub

    <Fact>
    Public Sub EndReturnsToLocalAndCloses()
        Using bench As New Bench(HP3478, Meter)
            bench.Click(bench.Form.End3478)
            ' End sends go-to-local with an empty address argument, then hides the form.
            Assert.Equal({"gplcl "}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
