' STAND-IN: not Microsoft's VB6 compatibility library (Microsoft.VisualBasic.Compatibility),
' which isn't served here. A small replacement with only the members these programs call, doing
' the real work.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        ''' <summary>As VB's Format, with a numeric string taken as its number.</summary>
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If TypeOf Expression Is String AndAlso IsNumeric(Expression) Then Expression = CDbl(Expression)
            Return Strings.Format(Expression, Style)
        End Function

        ''' <summary>Replaces item Index of a ListBox or ComboBox, or adds it at the end.</summary>
        Public Sub SetItemString(ByVal List As ListControl, ByVal Index As Integer, ByVal Item As String)
            Dim items As IList = CType(List, Object).Items
            If Index = items.Count Then
                items.Add(Item)
            Else
                items(Index) = Item
            End If
        End Sub

        Public Function GetItemString(ByVal List As ListControl, ByVal Index As Integer) As String
            Return List.GetItemText(CType(List, Object).Items(Index))
        End Function

        Private Function ScreenDpiX() As Double
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return g.DpiX
            End Using
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X * ScreenDpiX() / 1440
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * 1440 / ScreenDpiX()
        End Function

        ''' <summary>Modal 1 shows the form modally, 0 modelessly, owned by Owner.</summary>
        Public Sub ShowForm(ByVal Form As Form, Optional ByVal Modal As Integer = 0, Optional ByVal Owner As Form = Nothing)
            If Modal = 1 Then
                Form.ShowDialog(Owner)
            Else
                Form.Show(Owner)
            End If
        End Sub

    End Module

    ''' <summary>A string that is always MaxChars characters: space-padded or cut.</summary>
    Public Class FixedLengthString
        Private ReadOnly length As Integer
        Private text As String

        Public Sub New(ByVal MaxChars As Integer)
            length = MaxChars
            Value = ""
        End Sub

        Public Property Value() As String
            Get
                Return text
            End Get
            Set(ByVal Value As String)
                text = Strings.Left(Value & Space(length), length)
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return text
        End Function
    End Class

    ''' <summary>A VB6 control array: the controls of one name, each with its index.</summary>
    Public Class ControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly indexes As New Dictionary(Of T, Short)

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Overridable Sub SetIndex(ByVal o As T, ByVal Index As Short)
            indexes(o) = Index
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            Return indexes(o)
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                For Each pair As KeyValuePair(Of T, Short) In indexes
                    If pair.Value = Index Then Return pair.Key
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public Class LabelArray
        Inherits ControlArray(Of Label)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits ControlArray(Of RadioButton)

        ''' <summary>Relayed from each button, with the button as sender.</summary>
        Public Event CheckedChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Public Overrides Sub SetIndex(ByVal o As RadioButton, ByVal Index As Short)
            MyBase.SetIndex(o, Index)
            AddHandler o.CheckedChanged, Sub(sender As Object, e As EventArgs) RaiseEvent CheckedChanged(sender, e)
        End Sub
    End Class

End Namespace
