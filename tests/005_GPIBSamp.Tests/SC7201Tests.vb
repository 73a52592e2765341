Imports System.Windows.Forms

Public Class SC7201Tests
    Private Const SC7201 As String = "GPIBSamp.SC7201, GPIBSamp"
    ''' <summary>
    ''' Address 4 answers G0 with a padded reply; after the "FA" prefix and the spaces are stripped,
    ''' it reads "+1.2345678E+06" in RXDATA.
    ''' </summary>
    Private Const Counter As String = "4|G0|FA   +1.2345678E+06  "

    Private Function Initialised(ByVal ParamArray bus As String()) As Bench
        Return New Bench(SC7201, bus).Initialised("INIT")
    End Function

    ''' <summary>What was sent since the last look, polling left out.</summary>
    Private Shared Function Settings(ByVal bench As Bench) As String()
        ' Polling keeps sending G0 and reading address 4 on a timer, so dropping those lines
        ' leaves only the commands that change the counter's settings.
        Return bench.Log().Where(Function(line) line <> "gpwrt 4 G0" And line <> "gpred 4").ToArray()
    End Function

    <Fact>
    Public Sub StartsWithListsAndOnlyInitAndEndEnabled()
        Using bench As New Bench(SC7201, Counter)
            ' RANGE has seven entries and TIME has five, both starting at index 1; before INIT
            ' only INIT and End can be used.
            Assert.Equal(7, bench.Form.RANGE.Items.Count)
            Assert.Equal(1, bench.Form.RANGE.SelectedIndex)
            Assert.Equal(5, bench.Form.TIME.Items.Count)
            Assert.Equal(1, bench.Form.TIME.SelectedIndex)
            Assert.Equal("4", bench.Form.GpibAdrs.Text)
            Assert.False(bench.Form.CHECK.Enabled Or bench.Form.RANGE.Enabled Or bench.Form.ManualOPEN.Enabled Or bench.Form.TIME.Enabled Or bench.Form.DIFF.Enabled Or bench.Form.RESET_Renamed.Enabled)
            Assert.True(bench.Form.INIT.Enabled And bench.Form.End7201.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseSendsSettingsAndStartsPolling()
        Using bench As New Bench(SC7201, Counter)
            bench.Click(bench.Form.INIT)
            ' The first reading shows that polling is running; the timer is then stopped so that
            ' no more poll lines enter the log.
            bench.WaitUntil(Function() bench.Form.RXDATA.Text <> "")
            bench.Form.SC7201Timer.Enabled = False
            ' F2R5P0 is the default settings string: F2 from RANGE index 1, R5 from TIME index 1,
            ' and P0 with DIFF off.
            Assert.Equal({"gpinit 1 0 0", "gpcli", "gpren", "gpclr 4", "gptmout 11", "gpwrt 4 F2R5P0"}, Settings(bench))
            Assert.Equal("1", bench.Form.MyAdrs.Text)
            Assert.True(bench.Form.RANGE.Enabled And bench.Form.RESET_Renamed.Enabled)
            Assert.Equal("+1.2345678E+06", bench.Form.RXDATA.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseWithNoCounterShowsClearError()
        Using bench As New Bench(SC7201, Counter)
            ' Nothing answers at address 9, so the clear fails with code 2 (the message is in
            ' half-width katakana) and polling never starts.
            bench.Form.GpibAdrs.Text = "9"
            bench.Click(bench.Form.INIT)
            Assert.Equal({"PCIGPIBAX.gpclr()ｴﾗｰ :2"}, bench.Messages)
            Assert.False(bench.Form.SC7201Timer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RangeSendsItsFunctionAndManualStopsPolling()
        Using bench = Initialised(Counter)
            ' Range indexes 0, 4, 5 and 6 map to F1, F6, F5 and F7; the R and P parts are sent
            ' again each time. Index 6 is manual: it stops polling and enables ManualOPEN.
            For Each index As Integer In {0, 4, 5, 6}
                bench.Run(Sub() bench.Form.RANGE.SelectedIndex = index)
            Next
            Assert.Equal({"gpwrt 4 F1R5P0", "gpwrt 4 F6R5P0", "gpwrt 4 F5R5P0", "gpwrt 4 F7R5P0"}, Settings(bench))
            Assert.False(bench.Form.SC7201Timer.Enabled)
            Assert.True(bench.Form.ManualOPEN.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub OpenTogglesManualGate()
        Using bench = Initialised(Counter)
            bench.Run(Sub() bench.Form.RANGE.SelectedIndex = 6)
            ' Calling Settings here throws away the range write so that only the gate toggles are
            ' compared.
            Settings(bench)
            For i As Integer = 1 To 3
                bench.Click(bench.Form.ManualOPEN)
            Next
            ' Each OPEN click flips the manual gate, starting from F8: F8, then F9, then F8 again.
            Assert.Equal({"gpwrt 4 F8R5P0", "gpwrt 4 F9R5P0", "gpwrt 4 F8R5P0"}, Settings(bench))
        End Using
    End Sub

    <Fact>
    Public Sub TimeAndDiffAreSentWithTheOtherSettings()
        Using bench = Initialised(Counter)
            bench.Run(Sub() bench.Form.TIME.SelectedIndex = 0)
            bench.Run(Sub() bench.Form.TIME.SelectedIndex = 4)
            bench.Click(bench.Form.DIFF)
            bench.Click(bench.Form.DIFF)
            ' TIME index 0 gives R3 and index 4 gives R0, with the range F2 kept. Each DIFF click
            ' flips P between 1 and 0, and the full string is resent every time.
            Assert.Equal({"gpwrt 4 F2R3P0", "gpwrt 4 F2R0P0", "gpwrt 4 F2R0P1", "gpwrt 4 F2R0P0"}, Settings(bench))
        End Using
    End Sub

    <Fact>
    Public Sub CheckAlternatesSelfCheckAndClear()
        Using bench = Initialised(Counter)
            bench.Click(bench.Form.CHECK)
            bench.Click(bench.Form.CHECK)
            ' Across the two clicks the log holds the self-check F0, then the settings string, a
            ' device clear, and the settings string again.
            Assert.Equal({"gpwrt 4 F0", "gpwrt 4 F2R5P0", "gpclr 4", "gpwrt 4 F2R5P0"}, Settings(bench))
        End Using
    End Sub

    <Fact>
    Public Sub ResetGoesLocalOrResetsDifference()
        Using bench = Initialised(Counter)
            bench.Click(bench.Form.RESET_Renamed)
            ' With DIFF off, RESET only returns address 4 to local.
            Assert.Equal({"gplcl 4"}, Settings(bench))
            bench.Click(bench.Form.DIFF)
            Settings(bench)
            bench.Click(bench.Form.RESET_Renamed)
            ' With DIFF on, RESET sends G1 and then the settings with P1, and polling is running
            ' afterwards.
            Assert.Equal({"gpwrt 4 G1", "gpwrt 4 F2R5P1"}, Settings(bench))
            Assert.True(bench.Form.SC7201Timer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FailedPollStopsPollingBeforeItsMessage()
        ' Only *IDN? is scripted, so the read in the first poll fails with code 3. A separate 10
        ' ms timer samples SC7201Timer.Enabled whenever a form whose type is named MessageBoxForm
        ' is open.
        Using bench As New Bench(SC7201, "4|*IDN?|SC7201"), watch As New Timer With {.Interval = 10}
            Dim pollingUnderMessage As New List(Of Boolean)
            AddHandler watch.Tick, Sub()
                                       If Application.OpenForms.Cast(Of Form)().Any(Function(box) box.GetType().Name = "MessageBoxForm") Then pollingUnderMessage.Add(bench.Form.SC7201Timer.Enabled)
                                   End Sub
            watch.Start()
            bench.Click(bench.Form.INIT)
            bench.WaitUntil(Function() bench.Messages.Count > 0)
            Assert.Equal({"PCIGPIBAX.gpred()ｴﾗｰ :3"}, bench.Messages)
            ' The list must not be empty, which shows the message box was seen, and it must not
            ' contain True, which shows polling was already off while the box was open.
            Assert.NotEmpty(pollingUnderMessage)
            Assert.DoesNotContain(True, pollingUnderMessage)
        End Using
    End Sub

    <Fact>
    Public Sub EndReturnsToLocalAndCloses()
        Using bench As New Bench(SC7201, Counter)
            bench.Click(bench.Form.End7201)
            ' Ending before INIT sends only a gplcl with no address after it.
            Assert.Equal({"gplcl "}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
