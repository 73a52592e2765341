Imports System.IO

Public Class InfiniiumTests
    Private Const Infiniium As String = "Project1.Infiniium, Project1"
    ''' <summary>
    ''' Scope at address 7: the three scale queries each have one reply, and DATA? answers with an
    ''' IEEE 488.2 definite-length block whose header #8 00000008 declares 8 data bytes.
    ''' </summary>
    Private Shared ReadOnly Scope As String() = {"7|WAVeform:YINCrement?|1.0E-3", "7|WAVeform:YORigin?|0.0E+0", "7|WAVeform:YREFerence?|0",
        "7|WAVeform:DATA?|#800000008\x00\x00\xE8\x03\x18\xFC\xD0\x07"}

    Private Function Initialised(ByVal ParamArray bus As String()) As Bench
        Return New Bench(Infiniium, bus).Initialised("IDB_INIT")
    End Function

    <Fact>
    Public Sub StartsWithAddressesAndMeasureDisabled()
        Using bench As New Bench(Infiniium, Scope)
            Assert.Equal({" 0", "7"}, {bench.Form.IDE_MYGPADRS.Text, bench.Form.IDE_GPIBADRS.Text})
            Assert.False(bench.Form.IDB_MEAS.Enabled Or bench.Form.IDB_SAVE.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseResetsTheScopeAndEnablesMeasure()
        Using bench As New Bench(Infiniium, Scope)
            bench.Click(bench.Form.IDB_INIT)
            ' The address 7 clear, the delimiter and timeout settings and the *RST reset are
            ' compared in exact order, so any change to the INIT sequence shows up here.
            Assert.Equal({"gpinit 0 0 0", "gpdelm t 138", "gpdelm l 10", "gptmout 5", "gpcli", "gpren", "gpclr 7", "gpllo", "gpwrt 7 *RST"}, bench.Log())
            Assert.Equal("初期化正常終了", bench.Form.IDS_STATUS.Text)
            Assert.True(bench.Form.IDB_MEAS.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseWithNoScopeShowsClearError()
        Using bench As New Bench(Infiniium, Scope)
            bench.Form.IDE_GPIBADRS.Text = "8"
            bench.Click(bench.Form.IDB_INIT)
            ' Nothing is scripted at address 8, so the clear fails: the status shows code 2 and
            ' Measure stays disabled.
            Assert.Equal("PCIGPIBAX.gpclr() error :2", bench.Form.IDS_STATUS.Text)
            Assert.False(bench.Form.IDB_MEAS.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureReadsTheWordBlockAndShowsTheGraph()
        Using bench = Initialised(Scope)
            bench.Click(bench.Form.IDB_MEAS)
            ' Each scale query is a write followed by a read. The block is then read in pieces of
            ' 1, 1, 8 and 8, matching the #, the digit count 8, the 8-digit length field and the 8
            ' data bytes.
            Assert.Equal({"gpwrt 7 AUToscale", "gpwrt 7 DIGitize CHANnel1", "gpwrt 7 CHANnel1:DISPlay ON", "gpwrt 7 WAVeform:ForMat WORD", "gpwrt 7 WAVeform:BYTeorder LSBFirst",
                          "gpwrt 7 WAVeform:SOURce CHANnel1", "gpwrt 7 WAVeform:YINCrement?", "gpred 7", "gpwrt 7 WAVeform:YORigin?", "gpred 7", "gpwrt 7 WAVeform:YREFerence?", "gpred 7",
                          "gpwrt 7 WAVeform:DATA?", "gptfrinit 7", "gptfrins 1", "gptfrins 1", "gptfrins 8", "gptfrins 8", "gptfrend"}, bench.Log())
            Assert.Equal("測定データ受信完了", bench.Form.IDS_STATUS.Text)
            Dim graph As Object = bench.Dialogs.Single()
            ' WORD format with LSB-first order means two bytes per point, so the 8 data bytes make
            ' the 4 points counted on the graph dialog.
            Assert.Equal("データ数 [ 4]個", graph.IDS_MAX.Text)
            Assert.True(bench.Form.IDB_SAVE.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MeasureReportsEachFailingStepWithItsCode()
        ' This scope answers only *IDN?, so the first scale query fails and the status carries
        ' step code 1.
        Using bench = Initialised("7|*IDN?|AGILENT")
            bench.Click(bench.Form.IDB_MEAS)
            Assert.Equal("電圧パラメータ取得エラー [ERROR: 1]", bench.Form.IDS_STATUS.Text)
        End Using
        ' The scale queries are answered but DATA? is not: the transfer shows error 3 in a message
        ' box and the status shows step code 2.
        Using bench = Initialised(Scope.Take(3).ToArray())
            bench.Click(bench.Form.IDB_MEAS)
            Assert.Equal({"gp_tfrins() error [ERROR: 3]"}, bench.Messages)
            Assert.Equal("測定データ受信エラー [ERROR: 2]", bench.Form.IDS_STATUS.Text)
        End Using
        ' Five bytes follow a header that declares four: the transfer reports error 0, the status
        ' shows step code 4 and no graph dialog opens.
        Using bench = Initialised(Scope.Take(3).Concat({"7|WAVeform:DATA?|#800000004\x00\x80\xE8\x83\x0A"}).ToArray())
            bench.Click(bench.Form.IDB_MEAS)
            Assert.Equal({"gp_tfrins() error [ERROR: 0]"}, bench.Messages)
            Assert.Equal("測定データ受信エラー [ERROR: 4]", bench.Form.IDS_STATUS.Text)
            Assert.Empty(bench.Dialogs)
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesOneVoltRowPerPointAndNothingWhenCancelled()
        Using bench = Initialised(Scope)
            bench.Click(bench.Form.IDB_MEAS)
            ' ClickAndAnswer presses Save and answers the save dialog with OK (True) or Cancel
            ' (False); both calls in this test expect it to return 1.
            Assert.Equal(1, bench.ClickAndAnswer(bench.Form.IDB_SAVE, bench.Form.CommonDialog1Save, True))
            Dim saved As String = bench.Form.CommonDialog1Save.FileName
            Try
                ' The file has one header row, then one row per point: the point index, and the
                ' volts to two decimals scaled from the values queried during Measure.
                Assert.Equal({"データ No,電圧[V]", "0,0.00", "1,1.00", "2,-1.00", "3,2.00"}, File.ReadAllLines(saved))
                File.Delete(saved)
                ' After the earlier delete, the File.Exists check proves that a cancelled save
                ' writes nothing.
                Assert.Equal(1, bench.ClickAndAnswer(bench.Form.IDB_SAVE, bench.Form.CommonDialog1Save, False))
                Assert.False(File.Exists(saved))
            Finally
                ' Deleting again in Finally leaves no file behind when an assertion fails.
                ' File.Delete does not throw if the file is already gone.
                File.Delete(saved)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub EndReturnsToLocalAndCloses()
        Using bench = Initialised(Scope)
            bench.Click(bench.Form.IDCANCEL)
            ' End sends go-to-local with an empty address argument, then hides the form.
            Assert.Equal({"gplcl "}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
