Imports System.Reflection
Imports System.Windows.Forms

Public Class MainFormTests
    ''' <summary>
    ''' The error-queue reply checked after each step insert; the test in which the load rejects a
    ''' step replaces it.
    ''' </summary>
    Private Const NoError As String = "2|SYST:ERR?|0,""No error"""
    ''' <summary>
    ''' Load at address 2. PROG:EXEC? is scripted as RUN, then STOP twice, with one reply per query
    ''' taken in order.
    ''' </summary>
    Private Shared ReadOnly Load As String() = {"2|*ESR?|0", "2|*IDN?|KIKUSUI,PLZ164W", NoError, "2|PROG:EXEC?|RUN", "2|PROG:EXEC?|STOP", "2|PROG:EXEC?|STOP"}

    ''' <summary>MainForm as the program runs it: My.Forms' instance, which GraphForm reads its step list from.</summary>
    Private Shared Function MainForm() As Object
        ' Reads the non-public shared Forms property of the project's My class by reflection. Its
        ' MainForm member returns the default instance, which is created on first access.
        Dim forms As Object = Type.GetType("Project1.My.MyProject, Project1", True).GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Return forms.MainForm
    End Function

    Private Shared Function GraphForm() As Object
        ' Finds the open GraphForm by name; Single fails the test when none or more than one is
        ' open.
        Return Application.OpenForms.Cast(Of Form)().Single(Function(open) open.Name = "GraphForm")
    End Function

    Private Function Initialised(ByVal ParamArray bus As String()) As Bench
        Return New Bench(MainForm(), bus).Initialised("IDB_INIT")
    End Function

    ''' <summary>
    ''' Clicks the create button after INIT and discards its log, so the test starts with the
    ''' programs already uploaded.
    ''' </summary>
    Private Function Created(ByVal ParamArray bus As String()) As Bench
        Dim bench = Initialised(bus)
        bench.Click(bench.Form.IDB_PRO_INS)
        bench.Log()
        Return bench
    End Function

    <Fact>
    Public Sub StartsWithCommandListAndButtonsDisabled()
        Using bench As New Bench(MainForm(), Load)
            ' The command list has 11 preset entries, and *IDN? is shown first.
            Assert.Equal(11, bench.Form.IDC_TXDATA.Items.Count)
            Assert.Equal("*IDN?", bench.Form.IDC_TXDATA.Text)
            Assert.False(bench.Form.IDL_LIST.Visible)
            Assert.Equal("2", bench.Form.IDE_GPADRS.Text)
            Assert.False(bench.Form.IDB_TXDATA.Enabled Or bench.Form.IDB_PRO_INS.Enabled Or bench.Form.IDB_PRO_RUN.Enabled Or bench.Form.IDB_PRO_STOP.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseEnablesSendingAndCreating()
        Using bench As New Bench(MainForm(), Load)
            bench.Click(bench.Form.IDB_INIT)
            ' The clear is logged with an empty argument, while the *ESR? query and the *SRE 0
            ' write go to address 2.
            Assert.Equal({"gpinit 0 0 0", "gptmout 5", "gpdelm t 138", "gpdelm l 10", "gpcli", "gpren", "gpclr ", "gpwrt 2 *ESR?", "gpred 2", "gpwrt 2 *SRE 0"}, bench.Log())
            Assert.Equal("初期化正常終了", bench.Form.IDT_STATUS.Text)
            Assert.True(bench.Form.IDB_TXDATA.Enabled And bench.Form.IDB_PRO_INS.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InitialiseWithNoLoadShowsQueryError()
        ' The only entry is at address 5, so the *ESR? query to address 2 fails with code 2 and
        ' INIT stays enabled.
        Using bench As New Bench(MainForm(), "5|*ESR?|0")
            bench.Click(bench.Form.IDB_INIT)
            Assert.Equal({"SendQuery[*ESR?] error:  2"}, bench.Messages)
            Assert.True(bench.Form.IDB_INIT.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SendShowsQueryRepliesAndOnlyWritesCommands()
        Using bench = Initialised(Load)
            bench.Click(bench.Form.IDB_TXDATA)
            Assert.Equal({"gpwrt 2 *IDN?", "gpred 2"}, bench.Log())
            Assert.Equal("KIKUSUI,PLZ164W", bench.Form.IDE_RXDATA.Text)
            ' Index 0 holds *CLS, which has no reply, so only its write is logged.
            bench.Form.IDC_TXDATA.SelectedIndex = 0
            bench.Click(bench.Form.IDB_TXDATA)
            Assert.Equal({"gpwrt 2 *CLS"}, bench.Log())
        End Using
    End Sub

    <Fact>
    Public Sub CreateUploadsBothProgramsCheckingEachStepAndShowsTheProfile()
        Using bench = Initialised(Load)
            bench.Click(bench.Form.IDB_PRO_INS)
            Dim writes As String() = bench.Log().Where(Function(line) line.StartsWith("gpwrt")).ToArray()
            ' The first 20 writes select each program slot from 1 to 10 and delete all of its
            ' steps.
            Assert.Equal(Enumerable.Range(1, 10).SelectMany(Function(i) {"gpwrt 2 PROG:NAME " & i, "gpwrt 2 PROG:NSP:DEL:ALL"}), writes.Take(20))
            ' Program 1 is then configured, and each of its three steps is inserted and followed
            ' by SYST:ERR?. The last write shown switches to program 2.
            Assert.Equal({"gpwrt 2 PROG:NAME 1", "gpwrt 2 PROG:NSP:DEL:ALL", "gpwrt 2 PROG:MEMO ""TestPro1""", "gpwrt 2 PROG:MODE NCC", "gpwrt 2 PROG:CRAN MED", "gpwrt 2 PROG:VRAN HIGH",
                          "gpwrt 2 PROG:LOOP 1", "gpwrt 2 PROG:LINP OFF", "gpwrt 2 PROG:LVAL 0.000", "gpwrt 2 PROG:CHA 2",
                          "gpwrt 2 PROG:NSP:INS 1,0.700,5.000,1,1,0,0", "gpwrt 2 SYST:ERR?", "gpwrt 2 PROG:NSP:INS 2,0.700,3.000,1,0,0,0", "gpwrt 2 SYST:ERR?",
                          "gpwrt 2 PROG:NSP:INS 3,0.050,1.800,1,0,0,0", "gpwrt 2 SYST:ERR?", "gpwrt 2 PROG:NAME 2"}, writes.Skip(20).Take(17))
            ' Program 2 ends the same way, with its third step insert and its error check as the
            ' last two writes.
            Assert.Equal({"gpwrt 2 PROG:NSP:INS 3,0.800,4.000,1,1,0,0", "gpwrt 2 SYST:ERR?"}, writes.Skip(writes.Length - 2))
            Assert.Equal("プログラム転送完了", bench.Form.IDT_STATUS.Text)
            Assert.True(GraphForm().Visible)
            ' GraphForm's IDT_TIM shows 35[sec] for the profile that was uploaded.
            Assert.Equal("35[sec]", GraphForm().IDT_TIM.Text)
            Assert.True(bench.Form.IDB_PRO_RUN.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub CreateStopsOnTheFirstStepTheLoadRejects()
        ' Every error check answers -222, so the first inserted step is rejected. The reply is
        ' shown as it came, step 2 is never written, and Run stays disabled.
        Using bench = Initialised("2|*ESR?|0", "2|SYST:ERR?|-222,""Data out of range""")
            bench.Click(bench.Form.IDB_PRO_INS)
            Assert.Equal({"-222,""Data out of range"""}, bench.Messages)
            Assert.DoesNotContain("gpwrt 2 PROG:NSP:INS 2,0.700,3.000,1,0,0,0", bench.Log())
            Assert.False(bench.Form.IDB_PRO_RUN.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RunFollowsTheProgramUntilItEnds()
        Using bench = Created(Load)
            bench.Click(bench.Form.IDB_PRO_RUN)
            Assert.Equal("プログラム実行中", bench.Form.IDT_STATUS.Text)
            ' Run is driven by Timer1; WaitUntil holds the test until the timer switches itself
            ' off.
            bench.WaitUntil(Function() Not bench.Form.Timer1.Enabled)
            Dim log As String() = bench.Log()
            ' A run selects program 1, starts it, reads the error queue, then polls PROG:EXEC?.
            Assert.Equal({"gpwrt 2 PROG:NAME 1", "gpwrt 2 PROG:STAT RUN", "gpwrt 2 SYST:ERR?", "gpred 2", "gpwrt 2 PROG:EXEC?", "gpred 2"}, log.Take(6))
            ' After the STOP reply the log ends with a stop write followed by one more status
            ' query.
            Assert.Equal({"gpwrt 2 PROG:STAT STOP", "gpwrt 2 PROG:EXEC?", "gpred 2"}, log.Skip(log.Length - 3))
            Assert.Equal("プログラム終了", bench.Form.IDT_STATUS.Text)
            Assert.Equal("STOP", GraphForm().IDT_CHK.Text)
            Assert.True(bench.Form.IDB_PRO_RUN.Enabled And bench.Form.IDCANCEL.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StopAsksTheRunToStop()
        ' PROG:EXEC? is scripted only with RUN, so the timer is still on after 250 ms and the Stop
        ' button has to end the run.
        Using bench = Created("2|*ESR?|0", NoError, "2|PROG:EXEC?|RUN")
            bench.Click(bench.Form.IDB_PRO_RUN)
            bench.Wait(250)
            Assert.True(bench.Form.Timer1.Enabled)
            bench.Click(bench.Form.IDB_PRO_STOP)
            bench.WaitUntil(Function() Not bench.Form.Timer1.Enabled)
            Assert.False(bench.Form.Timer1.Enabled)
            Assert.Contains("gpwrt 2 PROG:STAT STOP", bench.Log())
            Assert.Equal("プログラム終了", bench.Form.IDT_STATUS.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EndReturnsToLocalAndClosesAndGraphClosesItself()
        Using bench = Created(Load)
            ' GraphForm's own cancel button closes it before the main form's End runs.
            bench.Click(GraphForm().IDCANCEL)
            Assert.False(Application.OpenForms.Cast(Of Form)().Any(Function(open) open.Name = "GraphForm"))
            bench.Click(bench.Form.IDCANCEL)
            ' End shortens the timeout to 1, returns the load at address 2 to local, then sends
            ' local with an empty argument.
            Assert.Equal({"gptmout 1", "gplcl 2", "gplcl "}, bench.Log())
            Assert.False(bench.Form.Visible)
        End Using
    End Sub
End Class
