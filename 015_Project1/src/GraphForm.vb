' Plots a current-versus-time step profile in the IDP_VIEW box. The paint handler fills the
' background and a dotted grid, then calls DrawGraph. DrawGraph reads the step rows from
' MainForm.IDL_LIST, draws them as a blue polyline, and adds a yellow vertical line at g_time. The
' axes are fixed at 0 to 1 A and 0 to 35 s. Nothing is cached, so every repaint reads the list
' again.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class GraphForm
	Inherits System.Windows.Forms.Form

	'------------------------------------------------- GraphForm_Load

	Private Sub GraphForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

	End Sub

	'------------------------------------------------- DrawGraph

	Private Sub DrawGraph(ByVal grph As Graphics)

		Dim step_prm(8) As STEP_PARAM				'ステップパラメータ
		Dim st_ten(2) As POINTAPI							'ステップ座標
		Dim step_pen As Pen, time_pen As Pen
		Dim t_time As Double, t_curr As Double				'現在の時間、現在の電流
		Dim i As Integer



		step_pen = New Pen(Color.Blue, 2)
		time_pen = New Pen(Color.Yellow, 2)


		'パラメータワーク生成
		For i = 0 To 5
			' Each list row is read as fixed-width text: characters 16 to 20 hold the current, 22
			' to 26 the time, and 30 the ramp flag. CDbl and CShort throw if those columns are not
			' numeric.
			step_prm(i).current = CDbl(Mid(VB6.GetItemString(MainForm.IDL_LIST, i), 16, 5))
			step_prm(i).tim = CDbl(Mid(VB6.GetItemString(MainForm.IDL_LIST, i), 22, 5))
			step_prm(i).ramp = CShort(Mid(VB6.GetItemString(MainForm.IDL_LIST, i), 30, 1))
		Next 

		IDT_CUR.Text = "1.0[A]"
		IDT_TIM.Text = "35[sec]"

		t_time = 0
		t_curr = 0
		' Time maps to x as time/35 of the width, and current maps to y as height minus current
		' times height, so 1 A is at the top. For example, with width 350, height 200, 7 s and 0.5
		' A, the point is (70, 100).
		st_ten(0).x = CInt(t_time / 35 * IDP_VIEW.Width)
		st_ten(0).y = CInt(IDP_VIEW.Height - t_curr / 1 * IDP_VIEW.Height)



		'１段目
		For i = 0 To 5
			t_curr = step_prm(i).current

			'ランプか？
			If step_prm(i).ramp = 0 Then
				st_ten(1).x = CInt(t_time / 35 * IDP_VIEW.Width)
				st_ten(1).y = CInt(IDP_VIEW.Height - t_curr / 1 * IDP_VIEW.Height)
				grph.DrawLine(step_pen, st_ten(0).x, st_ten(0).y, st_ten(1).x, st_ten(1).y)
				st_ten(0).x = st_ten(1).x
				st_ten(0).y = st_ten(1).y

			End If

			t_time = t_time + step_prm(i).tim
			st_ten(1).x = CInt(t_time / 35 * IDP_VIEW.Width)
			st_ten(1).y = CInt(IDP_VIEW.Height - t_curr / 1 * IDP_VIEW.Height)
			grph.DrawLine(step_pen, st_ten(0).x, st_ten(0).y, st_ten(1).x, st_ten(1).y)

			st_ten(0).x = st_ten(1).x
			st_ten(0).y = st_ten(1).y

		Next 

		'２段目
		For i = 0 To 2
			' This pass replays steps 3 to 5 from the accumulated time, so those steps appear
			' twice. A total over 35 s runs past the right edge.
			t_curr = step_prm(i + 3).current

			'ランプか？
			If step_prm(i + 3).ramp = 0 Then
				st_ten(1).x = CInt(t_time / 35 * IDP_VIEW.Width)
				st_ten(1).y = CInt(IDP_VIEW.Height - t_curr / 1 * IDP_VIEW.Height)
				grph.DrawLine(step_pen, st_ten(0).x, st_ten(0).y, st_ten(1).x, st_ten(1).y)
				st_ten(0).x = st_ten(1).x
				st_ten(0).y = st_ten(1).y

			End If

			t_time = t_time + step_prm(i + 3).tim
			st_ten(1).x = CInt(t_time / 35 * IDP_VIEW.Width)
			st_ten(1).y = CInt(IDP_VIEW.Height - t_curr / 1 * IDP_VIEW.Height)
			grph.DrawLine(step_pen, st_ten(0).x, st_ten(0).y, st_ten(1).x, st_ten(1).y)

			st_ten(0).x = st_ten(1).x
			st_ten(0).y = st_ten(1).y

		Next 

		' Drops the line back to zero current at the final time.
		st_ten(1).y = IDP_VIEW.Height
		grph.DrawLine(step_pen, st_ten(0).x, st_ten(0).y, st_ten(1).x, st_ten(1).y)

		' g_time is divided by 1000, so it is treated as milliseconds to match the seconds axis.
		t_time = g_time / 1000

		st_ten(0).x = CInt(t_time / 35 * IDP_VIEW.Width)
		st_ten(0).y = 0
		st_ten(1).x = CInt(t_time / 35 * IDP_VIEW.Width)
		st_ten(1).y = IDP_VIEW.Height
		grph.DrawLine(time_pen, st_ten(0).x, st_ten(0).y, st_ten(1).x, st_ten(1).y)
		step_pen.Dispose()
		time_pen.Dispose()

	End Sub

	Private Sub IDCANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IDCANCEL.Click
		Me.Close()
	End Sub

	Private Sub IDP_VIEW_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles IDP_VIEW.Paint

		Dim i As Integer
		Dim grap As Graphics = e.Graphics
		Dim fill_br As New SolidBrush(Color.FromArgb(100, 200, 200, 195))
		Dim black_pen As New Pen(Color.Black, 2), gray_pen As New Pen(Color.FromArgb(170, 170, 170), 2)
		Dim b_rect As Rectangle


		b_rect.X = 0
		b_rect.Y = 0
		b_rect.Width = IDP_VIEW.Width
		b_rect.Height = IDP_VIEW.Height

		grap.FillRectangle(fill_br, b_rect)

		gray_pen.DashStyle = Drawing2D.DashStyle.Dot

		'横線
		For i = 1 To 8
			grap.DrawLine(gray_pen, b_rect.X, CInt(b_rect.Height * i / 8), b_rect.Width, CInt(b_rect.Height * i / 8))
		Next 

		'縦線
		For i = 1 To 10
			' Dividing the width by 7 gives 5-second divisions on the 35 s axis. The horizontal
			' lines divide the height by 8, giving 0.125 A each.
			grap.DrawLine(gray_pen, CInt(b_rect.Width * i / 7), b_rect.Y, CInt(b_rect.Width * i / 7), b_rect.Height)
		Next 

		'グラフ
		DrawGraph(grap)
		fill_br.Dispose()
		black_pen.Dispose()
		gray_pen.Dispose()

	End Sub
End Class
