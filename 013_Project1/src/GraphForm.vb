' Plots a waveform on the IDP_GRAPH control from wordData, a byte buffer of DataNum bytes holding
' 16-bit samples. Each paint fills a translucent background and draws a dotted grid. It then calls
' DrawGraph last, so the blue trace sits on top. DrawGraph also writes the sample count into
' IDS_MAX.
Option Strict Off
Option Explicit On
Friend Class GraphForm
    Inherits System.Windows.Forms.Form

    Private Sub DrawGraph(ByVal grph As System.Drawing.Graphics)

        Dim linePoint(2) As POINTAPI
        Dim i As Integer
        Dim pen As New System.Drawing.Pen(System.Drawing.Color.Blue, 2.0F)

        ' Each step of 2 bytes joins one sample to the next. Stopping at DataNum - 3 keeps index i
        ' + 3 inside the buffer. For example, DataNum = 4 gives one segment, from x = 0 to x =
        ' Width, and fewer than 4 bytes draws nothing.
        For i = 0 To (DataNum - 3) Step 2
            ' Dividing by DataNum - 2 puts the last sample, at byte DataNum - 2, exactly on the
            ' right edge.
            linePoint(0).x = CInt(i / (DataNum - 2) * Me.IDP_GRAPH.Width)
            ' Low byte comes first, and the word is signed: flipping the high byte's sign bit maps
            ' -32768 to 0 and a zero word to 32768, half of 65536, so y lands at mid-height.
            ' Subtracting from Height puts the lowest value at the bottom.
            linePoint(0).y = Me.IDP_GRAPH.Height - (((wordData(i + 1) Xor 128) * 256) + wordData(i)) / 65536 * Me.IDP_GRAPH.Height

            linePoint(1).x = CInt(((i + 2) / (DataNum - 2)) * Me.IDP_GRAPH.Width)
            linePoint(1).y = Me.IDP_GRAPH.Height - (((wordData(i + 3) Xor 128) * 256) + wordData(i + 2)) / 65536 * Me.IDP_GRAPH.Height
            grph.DrawLine(pen, linePoint(0).x, linePoint(0).y, linePoint(1).x, linePoint(1).y)
        Next i
        pen.Dispose()

        ' Two bytes per sample, so DataNum / 2 is the count shown.
        Me.IDS_MAX.Text = "データ数 [" & Str((DataNum / 2)) & "]個"

    End Sub

    Private Sub GraphForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub IDP_GRAPH_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles IDP_GRAPH.Paint

        Dim rect As System.Drawing.Rectangle
        Dim i As Integer
        Dim solidBrush As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(100, 200, 200, 195))
        Dim pen As New System.Drawing.Pen(System.Drawing.Color.Black, 2.0F)
        Dim gridPen As New System.Drawing.Pen(System.Drawing.Color.FromArgb(170, 170, 170), 2.0F)
        Dim grph As System.Drawing.Graphics

        grph = e.Graphics

        rect.X = 0
        rect.Y = 0
        rect.Width = Me.IDP_GRAPH.Width
        rect.Height = Me.IDP_GRAPH.Height
        grph.FillRectangle(solidBrush, rect)

        'グリッドを描く
        gridPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        ' Lines fall at eighths of the height, and i = 8 lands on the bottom edge.
        For i = 1 To 8
            grph.DrawLine(gridPen, rect.X, CInt(rect.Height * i / 8), rect.Width, CInt(rect.Height * i / 8))
        Next i
        ' The ten vertical lines split the width into tenths.
        For i = 1 To 10
            grph.DrawLine(gridPen, CInt(rect.Width * i / 10), rect.Y, CInt(rect.Width * i / 10), rect.Height)
        Next i

        '波形を描く
        Call DrawGraph(grph)
        solidBrush.Dispose()
        pen.Dispose()
        gridPen.Dispose()

    End Sub
End Class
