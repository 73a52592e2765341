<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Friend Partial Class Form1
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents IDP_BAR2 As System.Windows.Forms.PictureBox
	Public WithEvents IDP_BAR1 As System.Windows.Forms.PictureBox
	Public WithEvents IDP_GRAPH As System.Windows.Forms.PictureBox
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents IDCANCEL As System.Windows.Forms.Button
	Public WithEvents IDB_MEAS As System.Windows.Forms.Button
	Public WithEvents IDB_INIT As System.Windows.Forms.Button
	Public WithEvents IDT_CURMAX As System.Windows.Forms.Label
	Public WithEvents IDT_POWMAX As System.Windows.Forms.Label
	Public WithEvents IDT_XMIN As System.Windows.Forms.Label
	Public WithEvents IDT_XMAX As System.Windows.Forms.Label
	Public WithEvents IDT_VAL3 As System.Windows.Forms.Label
	Public WithEvents IDT_VAL2 As System.Windows.Forms.Label
	Public WithEvents IDT_VAL1 As System.Windows.Forms.Label
	Public WithEvents IDT_STATUS As System.Windows.Forms.Label
	'メモ : 次のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.IDP_BAR2 = New System.Windows.Forms.PictureBox
		Me.IDP_BAR1 = New System.Windows.Forms.PictureBox
		Me.IDP_GRAPH = New System.Windows.Forms.PictureBox
		Me.Timer1 = New System.Windows.Forms.Timer(components)
		Me.IDCANCEL = New System.Windows.Forms.Button
		Me.IDB_MEAS = New System.Windows.Forms.Button
		Me.IDB_INIT = New System.Windows.Forms.Button
		Me.IDT_CURMAX = New System.Windows.Forms.Label
		Me.IDT_POWMAX = New System.Windows.Forms.Label
		Me.IDT_XMIN = New System.Windows.Forms.Label
		Me.IDT_XMAX = New System.Windows.Forms.Label
		Me.IDT_VAL3 = New System.Windows.Forms.Label
		Me.IDT_VAL2 = New System.Windows.Forms.Label
		Me.IDT_VAL1 = New System.Windows.Forms.Label
		Me.IDT_STATUS = New System.Windows.Forms.Label
		Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
		CType(Me.IDP_BAR2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IDP_BAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IDP_GRAPH, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.IDP_BAR2.BackColor = System.Drawing.SystemColors.Control
		Me.IDP_BAR2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IDP_BAR2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDP_BAR2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDP_BAR2.Location = New System.Drawing.Point(192, 80)
		Me.IDP_BAR2.Name = "IDP_BAR2"
		Me.IDP_BAR2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDP_BAR2.Size = New System.Drawing.Size(57, 9)
		Me.IDP_BAR2.TabIndex = 14
		Me.IDP_BAR2.TabStop = False
		Me.IDP_BAR1.BackColor = System.Drawing.SystemColors.Control
		Me.IDP_BAR1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IDP_BAR1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDP_BAR1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDP_BAR1.Location = New System.Drawing.Point(192, 48)
		Me.IDP_BAR1.Name = "IDP_BAR1"
		Me.IDP_BAR1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDP_BAR1.Size = New System.Drawing.Size(57, 9)
		Me.IDP_BAR1.TabIndex = 13
		Me.IDP_BAR1.TabStop = False
		Me.IDP_GRAPH.BackColor = System.Drawing.SystemColors.Control
		Me.IDP_GRAPH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IDP_GRAPH.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDP_GRAPH.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDP_GRAPH.Location = New System.Drawing.Point(128, 128)
		Me.IDP_GRAPH.Name = "IDP_GRAPH"
		Me.IDP_GRAPH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDP_GRAPH.Size = New System.Drawing.Size(241, 81)
		Me.IDP_GRAPH.TabIndex = 8
		Me.IDP_GRAPH.TabStop = False
		Me.Timer1.Interval = 1
		Me.IDCANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.IDCANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDCANCEL.Location = New System.Drawing.Point(8, 88)
		Me.IDCANCEL.Name = "IDCANCEL"
		Me.IDCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDCANCEL.Size = New System.Drawing.Size(81, 25)
		Me.IDCANCEL.TabIndex = 2
		Me.IDCANCEL.Text = "終了"
		Me.IDCANCEL.UseVisualStyleBackColor = False
		Me.IDB_MEAS.BackColor = System.Drawing.SystemColors.Control
		Me.IDB_MEAS.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDB_MEAS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDB_MEAS.Location = New System.Drawing.Point(8, 56)
		Me.IDB_MEAS.Name = "IDB_MEAS"
		Me.IDB_MEAS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDB_MEAS.Size = New System.Drawing.Size(81, 25)
		Me.IDB_MEAS.TabIndex = 1
		Me.IDB_MEAS.Text = "測定"
		Me.IDB_MEAS.UseVisualStyleBackColor = False
		Me.IDB_INIT.BackColor = System.Drawing.SystemColors.Control
		Me.IDB_INIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDB_INIT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDB_INIT.Location = New System.Drawing.Point(8, 24)
		Me.IDB_INIT.Name = "IDB_INIT"
		Me.IDB_INIT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDB_INIT.Size = New System.Drawing.Size(81, 25)
		Me.IDB_INIT.TabIndex = 0
		Me.IDB_INIT.Text = "初期化"
		Me.IDB_INIT.UseVisualStyleBackColor = False
		Me.IDT_CURMAX.BackColor = System.Drawing.SystemColors.Control
		Me.IDT_CURMAX.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDT_CURMAX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDT_CURMAX.Location = New System.Drawing.Point(104, 112)
		Me.IDT_CURMAX.Name = "IDT_CURMAX"
		Me.IDT_CURMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDT_CURMAX.Size = New System.Drawing.Size(41, 17)
		Me.IDT_CURMAX.TabIndex = 12
		Me.IDT_CURMAX.Text = "1mA"
		Me.IDT_POWMAX.BackColor = System.Drawing.SystemColors.Control
		Me.IDT_POWMAX.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDT_POWMAX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDT_POWMAX.Location = New System.Drawing.Point(368, 112)
		Me.IDT_POWMAX.Name = "IDT_POWMAX"
		Me.IDT_POWMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDT_POWMAX.Size = New System.Drawing.Size(41, 17)
		Me.IDT_POWMAX.TabIndex = 11
		Me.IDT_POWMAX.Text = "1mW"
		Me.IDT_XMIN.BackColor = System.Drawing.SystemColors.Control
		Me.IDT_XMIN.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDT_XMIN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDT_XMIN.Location = New System.Drawing.Point(96, 216)
		Me.IDT_XMIN.Name = "IDT_XMIN"
		Me.IDT_XMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDT_XMIN.Size = New System.Drawing.Size(49, 25)
		Me.IDT_XMIN.TabIndex = 10
		Me.IDT_XMIN.Text = "Label1"
		Me.IDT_XMAX.BackColor = System.Drawing.SystemColors.Control
		Me.IDT_XMAX.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDT_XMAX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDT_XMAX.Location = New System.Drawing.Point(352, 216)
		Me.IDT_XMAX.Name = "IDT_XMAX"
		Me.IDT_XMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDT_XMAX.Size = New System.Drawing.Size(49, 25)
		Me.IDT_XMAX.TabIndex = 9
		Me.IDT_XMAX.Text = "Label1"
		Me.IDT_VAL3.BackColor = System.Drawing.SystemColors.Control
		Me.IDT_VAL3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IDT_VAL3.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDT_VAL3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDT_VAL3.Location = New System.Drawing.Point(256, 72)
		Me.IDT_VAL3.Name = "IDT_VAL3"
		Me.IDT_VAL3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDT_VAL3.Size = New System.Drawing.Size(153, 25)
		Me.IDT_VAL3.TabIndex = 6
		Me.IDT_VAL2.BackColor = System.Drawing.SystemColors.Control
		Me.IDT_VAL2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IDT_VAL2.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDT_VAL2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDT_VAL2.Location = New System.Drawing.Point(256, 40)
		Me.IDT_VAL2.Name = "IDT_VAL2"
		Me.IDT_VAL2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDT_VAL2.Size = New System.Drawing.Size(153, 25)
		Me.IDT_VAL2.TabIndex = 5
		Me.IDT_VAL1.BackColor = System.Drawing.SystemColors.Control
		Me.IDT_VAL1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IDT_VAL1.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDT_VAL1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDT_VAL1.Location = New System.Drawing.Point(256, 8)
		Me.IDT_VAL1.Name = "IDT_VAL1"
		Me.IDT_VAL1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDT_VAL1.Size = New System.Drawing.Size(153, 25)
		Me.IDT_VAL1.TabIndex = 4
		Me.IDT_STATUS.BackColor = System.Drawing.SystemColors.Control
		Me.IDT_STATUS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IDT_STATUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDT_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDT_STATUS.Location = New System.Drawing.Point(8, 256)
		Me.IDT_STATUS.Name = "IDT_STATUS"
		Me.IDT_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDT_STATUS.Size = New System.Drawing.Size(401, 33)
		Me.IDT_STATUS.TabIndex = 3
		Me.PCIGPIBAX.Enabled = True
		Me.PCIGPIBAX.Location = New System.Drawing.Point(12, 148)
		Me.PCIGPIBAX.Name = "PCIGPIBAX"
		Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
		Me.PCIGPIBAX.Size = New System.Drawing.Size(100, 50)
		Me.PCIGPIBAX.TabIndex = 15
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(417, 296)
		Me.Controls.Add(Me.PCIGPIBAX)
		Me.Controls.Add(Me.IDP_BAR2)
		Me.Controls.Add(Me.IDP_BAR1)
		Me.Controls.Add(Me.IDP_GRAPH)
		Me.Controls.Add(Me.IDCANCEL)
		Me.Controls.Add(Me.IDB_MEAS)
		Me.Controls.Add(Me.IDB_INIT)
		Me.Controls.Add(Me.IDT_CURMAX)
		Me.Controls.Add(Me.IDT_POWMAX)
		Me.Controls.Add(Me.IDT_XMIN)
		Me.Controls.Add(Me.IDT_XMAX)
		Me.Controls.Add(Me.IDT_VAL3)
		Me.Controls.Add(Me.IDT_VAL2)
		Me.Controls.Add(Me.IDT_VAL1)
		Me.Controls.Add(Me.IDT_STATUS)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "Form1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "BRILAVEL 3332"
		CType(Me.IDP_BAR2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IDP_BAR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.IDP_GRAPH, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
	Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
#End Region
End Class
