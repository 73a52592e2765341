Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a program's form against the board stand-in: a bus file of the test's own, the call log,
''' and the message boxes a click opens (closed and their texts kept).
''' </summary>
Public Class Bench
    Implements IDisposable

    Private ReadOnly busPath As String = Path.GetTempFileName()
    Private ReadOnly logPath As String = Path.GetTempFileName()
    Public ReadOnly Form As Object
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The program's own modal forms that were shown, then closed.</summary>
    Public ReadOnly Dialogs As New List(Of Form)

    ''' <param name="formType">the form's full name and its program's assembly, e.g. "Project.R6552, Project"</param>
    ''' <param name="bus">bus file lines, fields separated by "|" for readability</param>
    Public Sub New(ByVal formType As String, ByVal ParamArray bus As String())
        Me.New(Activator.CreateInstance(Type.GetType(formType, True), True), bus)
    End Sub

    ''' <param name="programForm">the form itself, for a program whose parts reach it as My.Forms' instance</param>
    Public Sub New(ByVal programForm As Object, ByVal ParamArray bus As String())
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        File.WriteAllLines(busPath, bus.Select(Function(line) line.Replace("|", vbTab)))
        Environment.SetEnvironmentVariable("GPIB_BUS", busPath)
        Environment.SetEnvironmentVariable("GPIB_LOG", logPath)
        Form = programForm
        Run(Sub() programForm.Show())
    End Sub

    ''' <summary>The calls that reached the bus since the last look.</summary>
    Public Function Log() As String()
        Dim lines As String() = File.ReadAllLines(logPath)
        File.WriteAllText(logPath, "")
        Return lines
    End Function

    Public Sub Click(ByVal button As Button)
        Run(Sub() button.PerformClick())
    End Sub

    ''' <summary>Clicks the form's initialise button, named, and forgets the calls it made.</summary>
    Public Function Initialised(ByVal button As String) As Bench
        Click(CallByName(Form, button, CallType.Get))
        Log()
        Return Me
    End Function

    ''' <summary>
    ''' Clicks the button and answers the file dialog it opens, each time it opens: accepts the name
    ''' the program offers, or cancels. Returns how many times it opened.
    ''' </summary>
    Public Function ClickAndAnswer(ByVal button As Button, ByVal dialog As FileDialog, ByVal accept As Boolean) As Integer
        Dim answerButton As Button = CType(GetType(FileDialog).GetField(If(accept, "openSaveButton", "cancelButton"), BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), Button)
        Dim answered As Integer = 0
        Using answer As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler answer.Tick, Sub()
                                        If Application.OpenForms.Cast(Of Form)().Any(Function(open) open.GetType().Name = "DialogForm") Then
                                            answered += 1
                                            answerButton.PerformClick()
                                        End If
                                    End Sub
            answer.Start()
            Click(button)
        End Using
        Return answered
    End Function

    ''' <summary>Lets the form's timers and posted events run for a while.</summary>
    Public Sub Wait(ByVal milliseconds As Integer)
        Run(Sub()
            End Sub, milliseconds)
    End Sub

    ''' <summary>Lets the form's timers and posted events run until the condition holds (ten seconds at most).</summary>
    Public Sub WaitUntil(ByVal condition As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(10)
        Do
            Wait(5)
        Loop Until condition() Or Now > until
    End Sub

    ''' <summary>Does the action, closing each message box and modal form it opens, then lets posted events run.</summary>
    Public Sub Run(ByVal action As Action, Optional ByVal milliseconds As Integer = 100)
        Using closer As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler closer.Tick, AddressOf CloseModalForms
            closer.Start()
            action()
            Dim until As Date = Now.AddMilliseconds(milliseconds)
            Do
                Application.DoEvents()
                Thread.Sleep(10)
            Loop While Now < until
            closer.Stop()
        End Using
    End Sub

    Private Sub CloseModalForms(ByVal sender As Object, ByVal e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If box.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                box.Close()
            ElseIf box.Modal And box IsNot Form And box.GetType().Name <> "DialogForm" Then
                ' Closed on the tick after it is first seen, so that it has drawn itself.
                If Dialogs.Contains(box) Then box.Close() Else Dialogs.Add(box)
            End If
        Next
    End Sub

    ''' <summary>Disposes the form and any other form the program left open.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Run(Sub()
                Form.Dispose()
                For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    open.Dispose()
                Next
            End Sub)
        File.Delete(busPath)
        File.Delete(logPath)
    End Sub
End Class
