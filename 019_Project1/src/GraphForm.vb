Option Strict Off
Option Explicit On
Friend Class GraphForm
	Inherits System.Windows.Forms.Form
	
	'Функция обрабатывается при загрузки формы
	Private Sub GraphForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		

	End Sub
	
	'Процедура рисования графика
	Private Sub DrawGraph(ByVal grph As System.Drawing.Graphics)
		Dim i As Integer
		Dim point(2) As POINTAPI
		Dim pen As System.Drawing.Pen
		
		pen = New System.Drawing.Pen(System.Drawing.Color.Black, 2)
		' Each pass draws segment i to i + 1 for both series, so only the DataLen points received
		' are drawn. Fewer than two points draw nothing.
		For i = 0 To DataLen - 2
			' The / is floating division, so the ratio is not truncated, and the last point lands
			' at the full width.
			point(0).x = i / (DataLen - 1) * IDP_GRAPH.Width
			' A value of 100 maps to the top, 0 to the middle and -100 to the bottom. With Height
			' 265, a value of 50 gives 132.5 - 66.25, stored as 66.
			point(0).y = IDP_GRAPH.Height / 2 - DataBuf1(i) / 100 * IDP_GRAPH.Height / 2
			point(1).x = (i + 1) / (DataLen - 1) * IDP_GRAPH.Width
			point(1).y = IDP_GRAPH.Height / 2 - DataBuf1(i + 1) / 100 * IDP_GRAPH.Height / 2
			grph.DrawLine(pen, point(0).x, point(0).y, point(1).x, point(1).y)
			
			point(0).x = i / (DataLen - 1) * IDP_GRAPH.Width
			point(0).y = IDP_GRAPH.Height / 2 - DataBuf2(i) / 100 * IDP_GRAPH.Height / 2
			point(1).x = (i + 1) / (DataLen - 1) * IDP_GRAPH.Width
			point(1).y = IDP_GRAPH.Height / 2 - DataBuf2(i + 1) / 100 * IDP_GRAPH.Height / 2
			grph.DrawLine(pen, point(0).x, point(0).y, point(1).x, point(1).y)
		Next i
		pen.Dispose()
	End Sub
	
	'Прорисовка графика
	Private Sub IDP_GRAPH_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles IDP_GRAPH.Paint
		Dim rect As System.Drawing.Rectangle
		Dim PrimaryPen As System.Drawing.Pen
		Dim SecondPen As System.Drawing.Pen
		Dim i As Integer
		Dim GridColor As System.Drawing.Color
		Dim MyGraphics As Graphics = e.Graphics
		Dim SolidBrush1 As System.Drawing.SolidBrush
		SolidBrush1 = New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(100, 200, 200, 195))
		PrimaryPen = New System.Drawing.Pen(System.Drawing.Color.Black, 2)
		GridColor = System.Drawing.Color.FromArgb(170, 170, 170)
		
		SecondPen = New System.Drawing.Pen(GridColor, 2)
		
		'Рисование фона графика
		rect.X = 0
		rect.Y = 0
		rect.Width = IDP_GRAPH.Width
		rect.Height = IDP_GRAPH.Height
		MyGraphics.FillRectangle(SolidBrush1, rect)
		
		'Рисование сетки графика
		SecondPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
		' These lines split the height into eighths, and i = 8 lands on the bottom edge. With
		' Height 265, i = 1 gives 33.
		For i = 1 To 8
			MyGraphics.DrawLine(SecondPen, rect.X, CInt(rect.Height * i / 8), rect.Width, CInt(rect.Height * i / 8))
		Next i
		
		For i = 1 To 10
			MyGraphics.DrawLine(SecondPen, CInt(rect.Width * i / 10), rect.Y, CInt(rect.Width * i / 10), rect.Height)
		Next i
		
		
		' Str puts a leading space before a non-negative count.
		IDS_MAX.Text = "データ数 [" & Str(DataLen) & "]個"
		
		' The series are drawn last so they sit above the background and grid.
		Call DrawGraph(MyGraphics)
		SolidBrush1.Dispose()
		PrimaryPen.Dispose()
		SecondPen.Dispose()
		
	End Sub
End Class
