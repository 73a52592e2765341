<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class E3631
#Region "ウィンドウ フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、ウィンドウ フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'ウィンドウ フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents IDCANCEL As System.Windows.Forms.Button
	Public WithEvents IDB_OFF As System.Windows.Forms.Button
	Public WithEvents IDOK As System.Windows.Forms.Button
	Public WithEvents IDB_GPINIT As System.Windows.Forms.Button
	Public WithEvents IDE_CURRENT As System.Windows.Forms.TextBox
	Public WithEvents IDE_VOLTAGE As System.Windows.Forms.TextBox
	Public WithEvents _IDR_VOL_2 As System.Windows.Forms.RadioButton
	Public WithEvents _IDR_VOL_1 As System.Windows.Forms.RadioButton
	Public WithEvents _IDR_VOL_0 As System.Windows.Forms.RadioButton
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents IDE_E3631GPIBADRS As System.Windows.Forms.TextBox
	Public WithEvents IDS_STATUS As System.Windows.Forms.Label
	Public WithEvents IDS_MYGPIBADRS As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents IDR_VOL As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    'メモ: 以下のプロシージャはウィンドウ フォーム デザイナで必要です。
    'ウィンドウ フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(E3631))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.IDCANCEL = New System.Windows.Forms.Button
        Me.IDB_OFF = New System.Windows.Forms.Button
        Me.IDOK = New System.Windows.Forms.Button
        Me.IDB_GPINIT = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.IDE_CURRENT = New System.Windows.Forms.TextBox
        Me.IDE_VOLTAGE = New System.Windows.Forms.TextBox
        Me._IDR_VOL_2 = New System.Windows.Forms.RadioButton
        Me._IDR_VOL_1 = New System.Windows.Forms.RadioButton
        Me._IDR_VOL_0 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.IDE_E3631GPIBADRS = New System.Windows.Forms.TextBox
        Me.IDS_STATUS = New System.Windows.Forms.Label
        Me.IDS_MYGPIBADRS = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.IDR_VOL = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
        Me.Frame1.SuspendLayout()
        CType(Me.IDR_VOL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IDCANCEL
        '
        Me.IDCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.IDCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDCANCEL.Location = New System.Drawing.Point(198, 248)
        Me.IDCANCEL.Name = "IDCANCEL"
        Me.IDCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDCANCEL.Size = New System.Drawing.Size(41, 25)
        Me.IDCANCEL.TabIndex = 16
        Me.IDCANCEL.Text = "終了"
        Me.IDCANCEL.UseVisualStyleBackColor = False
        '
        'IDB_OFF
        '
        Me.IDB_OFF.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_OFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_OFF.Location = New System.Drawing.Point(130, 248)
        Me.IDB_OFF.Name = "IDB_OFF"
        Me.IDB_OFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_OFF.Size = New System.Drawing.Size(65, 25)
        Me.IDB_OFF.TabIndex = 15
        Me.IDB_OFF.Text = "出力OFF"
        Me.IDB_OFF.UseVisualStyleBackColor = False
        '
        'IDOK
        '
        Me.IDOK.BackColor = System.Drawing.SystemColors.Control
        Me.IDOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDOK.Location = New System.Drawing.Point(68, 248)
        Me.IDOK.Name = "IDOK"
        Me.IDOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDOK.Size = New System.Drawing.Size(59, 25)
        Me.IDOK.TabIndex = 14
        Me.IDOK.Text = "出力ON"
        Me.IDOK.UseVisualStyleBackColor = False
        '
        'IDB_GPINIT
        '
        Me.IDB_GPINIT.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_GPINIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_GPINIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_GPINIT.Location = New System.Drawing.Point(8, 248)
        Me.IDB_GPINIT.Name = "IDB_GPINIT"
        Me.IDB_GPINIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_GPINIT.Size = New System.Drawing.Size(57, 25)
        Me.IDB_GPINIT.TabIndex = 13
        Me.IDB_GPINIT.Text = "初期化"
        Me.IDB_GPINIT.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.IDE_CURRENT)
        Me.Frame1.Controls.Add(Me.IDE_VOLTAGE)
        Me.Frame1.Controls.Add(Me._IDR_VOL_2)
        Me.Frame1.Controls.Add(Me._IDR_VOL_1)
        Me.Frame1.Controls.Add(Me._IDR_VOL_0)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 80)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(232, 121)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "設定"
        '
        'IDE_CURRENT
        '
        Me.IDE_CURRENT.AcceptsReturn = True
        Me.IDE_CURRENT.BackColor = System.Drawing.SystemColors.Window
        Me.IDE_CURRENT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_CURRENT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_CURRENT.Location = New System.Drawing.Point(96, 80)
        Me.IDE_CURRENT.MaxLength = 0
        Me.IDE_CURRENT.Name = "IDE_CURRENT"
        Me.IDE_CURRENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_CURRENT.Size = New System.Drawing.Size(89, 19)
        Me.IDE_CURRENT.TabIndex = 11
        Me.IDE_CURRENT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IDE_VOLTAGE
        '
        Me.IDE_VOLTAGE.AcceptsReturn = True
        Me.IDE_VOLTAGE.BackColor = System.Drawing.SystemColors.Window
        Me.IDE_VOLTAGE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_VOLTAGE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_VOLTAGE.Location = New System.Drawing.Point(96, 56)
        Me.IDE_VOLTAGE.MaxLength = 0
        Me.IDE_VOLTAGE.Name = "IDE_VOLTAGE"
        Me.IDE_VOLTAGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_VOLTAGE.Size = New System.Drawing.Size(89, 19)
        Me.IDE_VOLTAGE.TabIndex = 10
        Me.IDE_VOLTAGE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_IDR_VOL_2
        '
        Me._IDR_VOL_2.BackColor = System.Drawing.SystemColors.Control
        Me._IDR_VOL_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._IDR_VOL_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDR_VOL.SetIndex(Me._IDR_VOL_2, CType(2, Short))
        Me._IDR_VOL_2.Location = New System.Drawing.Point(128, 24)
        Me._IDR_VOL_2.Name = "_IDR_VOL_2"
        Me._IDR_VOL_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._IDR_VOL_2.Size = New System.Drawing.Size(49, 25)
        Me._IDR_VOL_2.TabIndex = 7
        Me._IDR_VOL_2.TabStop = True
        Me._IDR_VOL_2.Text = "-25V"
        Me._IDR_VOL_2.UseVisualStyleBackColor = False
        '
        '_IDR_VOL_1
        '
        Me._IDR_VOL_1.BackColor = System.Drawing.SystemColors.Control
        Me._IDR_VOL_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._IDR_VOL_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDR_VOL.SetIndex(Me._IDR_VOL_1, CType(1, Short))
        Me._IDR_VOL_1.Location = New System.Drawing.Point(72, 24)
        Me._IDR_VOL_1.Name = "_IDR_VOL_1"
        Me._IDR_VOL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._IDR_VOL_1.Size = New System.Drawing.Size(49, 25)
        Me._IDR_VOL_1.TabIndex = 6
        Me._IDR_VOL_1.TabStop = True
        Me._IDR_VOL_1.Text = "+25V"
        Me._IDR_VOL_1.UseVisualStyleBackColor = False
        '
        '_IDR_VOL_0
        '
        Me._IDR_VOL_0.BackColor = System.Drawing.SystemColors.Control
        Me._IDR_VOL_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._IDR_VOL_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDR_VOL.SetIndex(Me._IDR_VOL_0, CType(0, Short))
        Me._IDR_VOL_0.Location = New System.Drawing.Point(24, 24)
        Me._IDR_VOL_0.Name = "_IDR_VOL_0"
        Me._IDR_VOL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._IDR_VOL_0.Size = New System.Drawing.Size(49, 25)
        Me._IDR_VOL_0.TabIndex = 5
        Me._IDR_VOL_0.TabStop = True
        Me._IDR_VOL_0.Text = "+6V"
        Me._IDR_VOL_0.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(75, 26)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "出力電流(A)     Limit"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(73, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "出力電圧(V)"
        '
        'IDE_E3631GPIBADRS
        '
        Me.IDE_E3631GPIBADRS.AcceptsReturn = True
        Me.IDE_E3631GPIBADRS.BackColor = System.Drawing.SystemColors.Window
        Me.IDE_E3631GPIBADRS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_E3631GPIBADRS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_E3631GPIBADRS.Location = New System.Drawing.Point(16, 48)
        Me.IDE_E3631GPIBADRS.MaxLength = 0
        Me.IDE_E3631GPIBADRS.Name = "IDE_E3631GPIBADRS"
        Me.IDE_E3631GPIBADRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_E3631GPIBADRS.Size = New System.Drawing.Size(41, 19)
        Me.IDE_E3631GPIBADRS.TabIndex = 2
        Me.IDE_E3631GPIBADRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IDS_STATUS
        '
        Me.IDS_STATUS.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_STATUS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDS_STATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_STATUS.Location = New System.Drawing.Point(8, 216)
        Me.IDS_STATUS.Name = "IDS_STATUS"
        Me.IDS_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_STATUS.Size = New System.Drawing.Size(232, 25)
        Me.IDS_STATUS.TabIndex = 12
        '
        'IDS_MYGPIBADRS
        '
        Me.IDS_MYGPIBADRS.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_MYGPIBADRS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDS_MYGPIBADRS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_MYGPIBADRS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_MYGPIBADRS.Location = New System.Drawing.Point(128, 48)
        Me.IDS_MYGPIBADRS.Name = "IDS_MYGPIBADRS"
        Me.IDS_MYGPIBADRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_MYGPIBADRS.Size = New System.Drawing.Size(41, 17)
        Me.IDS_MYGPIBADRS.TabIndex = 3
        Me.IDS_MYGPIBADRS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(128, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(97, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "PCI-GPIB        GPIB機器アドレス"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(101, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "E3631              GPIB機器アドレス"
        '
        'PCIGPIBAX
        '
        Me.PCIGPIBAX.Enabled = True
        Me.PCIGPIBAX.Location = New System.Drawing.Point(198, 44)
        Me.PCIGPIBAX.Name = "PCIGPIBAX"
        Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PCIGPIBAX.Size = New System.Drawing.Size(36, 34)
        Me.PCIGPIBAX.TabIndex = 17
        '
        'E3631
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(246, 279)
        Me.Controls.Add(Me.PCIGPIBAX)
        Me.Controls.Add(Me.IDCANCEL)
        Me.Controls.Add(Me.IDB_OFF)
        Me.Controls.Add(Me.IDOK)
        Me.Controls.Add(Me.IDB_GPINIT)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.IDE_E3631GPIBADRS)
        Me.Controls.Add(Me.IDS_STATUS)
        Me.Controls.Add(Me.IDS_MYGPIBADRS)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "E3631"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "E3631A コントロール"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.IDR_VOL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
#End Region
End Class
