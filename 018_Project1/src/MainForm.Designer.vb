<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'フォームは、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
	Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
	Public WithEvents IDC_CH As System.Windows.Forms.ComboBox
	Public WithEvents IDB_CSVSAVE As System.Windows.Forms.Button
	Public WithEvents IDB_WAVE As System.Windows.Forms.Button
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents IDS_TDIV As System.Windows.Forms.Label
	Public WithEvents IDS_VDIV1 As System.Windows.Forms.Label
	Public WithEvents IDS_WAVESTATUS As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents IDCANCEL As System.Windows.Forms.Button
	Public WithEvents IDE_RXDATA As System.Windows.Forms.TextBox
	Public WithEvents IDB_TXDATA As System.Windows.Forms.Button
	Public WithEvents IDC_TXDATA As System.Windows.Forms.ComboBox
	Public WithEvents IDE_TXDATA As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents IDE_GPADRS As System.Windows.Forms.TextBox
	Public WithEvents IDB_INIT As System.Windows.Forms.Button
	Public WithEvents IDE_MYADRS As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.IDC_CH = New System.Windows.Forms.ComboBox
        Me.IDB_CSVSAVE = New System.Windows.Forms.Button
        Me.IDB_WAVE = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.IDS_TDIV = New System.Windows.Forms.Label
        Me.IDS_VDIV1 = New System.Windows.Forms.Label
        Me.IDS_WAVESTATUS = New System.Windows.Forms.Label
        Me.IDCANCEL = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.IDE_RXDATA = New System.Windows.Forms.TextBox
        Me.IDB_TXDATA = New System.Windows.Forms.Button
        Me.IDC_TXDATA = New System.Windows.Forms.ComboBox
        Me.IDE_TXDATA = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.IDE_GPADRS = New System.Windows.Forms.TextBox
        Me.IDB_INIT = New System.Windows.Forms.Button
        Me.IDE_MYADRS = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.Pend = New System.Windows.Forms.ToolStripMenuItem
        Me.File = New System.Windows.Forms.ToolStripMenuItem
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.IDC_CH)
        Me.Frame3.Controls.Add(Me.IDB_CSVSAVE)
        Me.Frame3.Controls.Add(Me.IDB_WAVE)
        Me.Frame3.Controls.Add(Me.Label12)
        Me.Frame3.Controls.Add(Me.Label16)
        Me.Frame3.Controls.Add(Me.Label14)
        Me.Frame3.Controls.Add(Me.IDS_TDIV)
        Me.Frame3.Controls.Add(Me.IDS_VDIV1)
        Me.Frame3.Controls.Add(Me.IDS_WAVESTATUS)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 215)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(313, 127)
        Me.Frame3.TabIndex = 13
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "波形転送"
        '
        'IDC_CH
        '
        Me.IDC_CH.BackColor = System.Drawing.SystemColors.Window
        Me.IDC_CH.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDC_CH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDC_CH.Items.AddRange(New Object() {"CH1", "CH2", "CH3", "CH4"})
        Me.IDC_CH.Location = New System.Drawing.Point(216, 24)
        Me.IDC_CH.Name = "IDC_CH"
        Me.IDC_CH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDC_CH.Size = New System.Drawing.Size(81, 20)
        Me.IDC_CH.TabIndex = 22
        Me.IDC_CH.Text = "Combo1"
        '
        'IDB_CSVSAVE
        '
        Me.IDB_CSVSAVE.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_CSVSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_CSVSAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_CSVSAVE.Location = New System.Drawing.Point(232, 91)
        Me.IDB_CSVSAVE.Name = "IDB_CSVSAVE"
        Me.IDB_CSVSAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_CSVSAVE.Size = New System.Drawing.Size(73, 21)
        Me.IDB_CSVSAVE.TabIndex = 20
        Me.IDB_CSVSAVE.Text = "CSV保存"
        Me.IDB_CSVSAVE.UseVisualStyleBackColor = False
        '
        'IDB_WAVE
        '
        Me.IDB_WAVE.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_WAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_WAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_WAVE.Location = New System.Drawing.Point(200, 64)
        Me.IDB_WAVE.Name = "IDB_WAVE"
        Me.IDB_WAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_WAVE.Size = New System.Drawing.Size(105, 21)
        Me.IDB_WAVE.TabIndex = 19
        Me.IDB_WAVE.Text = "波形書込->転送"
        Me.IDB_WAVE.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(160, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(65, 17)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "測定CH"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(41, 17)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "s/div："
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(43, 17)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "V/div："
        '
        'IDS_TDIV
        '
        Me.IDS_TDIV.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IDS_TDIV.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_TDIV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_TDIV.Location = New System.Drawing.Point(56, 48)
        Me.IDS_TDIV.Name = "IDS_TDIV"
        Me.IDS_TDIV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_TDIV.Size = New System.Drawing.Size(81, 17)
        Me.IDS_TDIV.TabIndex = 16
        Me.IDS_TDIV.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'IDS_VDIV1
        '
        Me.IDS_VDIV1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IDS_VDIV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_VDIV1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_VDIV1.Location = New System.Drawing.Point(56, 24)
        Me.IDS_VDIV1.Name = "IDS_VDIV1"
        Me.IDS_VDIV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_VDIV1.Size = New System.Drawing.Size(81, 17)
        Me.IDS_VDIV1.TabIndex = 15
        Me.IDS_VDIV1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'IDS_WAVESTATUS
        '
        Me.IDS_WAVESTATUS.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_WAVESTATUS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDS_WAVESTATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_WAVESTATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_WAVESTATUS.Location = New System.Drawing.Point(6, 91)
        Me.IDS_WAVESTATUS.Name = "IDS_WAVESTATUS"
        Me.IDS_WAVESTATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_WAVESTATUS.Size = New System.Drawing.Size(185, 17)
        Me.IDS_WAVESTATUS.TabIndex = 14
        '
        'IDCANCEL
        '
        Me.IDCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.IDCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDCANCEL.Location = New System.Drawing.Point(240, 31)
        Me.IDCANCEL.Name = "IDCANCEL"
        Me.IDCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDCANCEL.Size = New System.Drawing.Size(81, 19)
        Me.IDCANCEL.TabIndex = 6
        Me.IDCANCEL.Text = "ﾌﾟﾛｸﾞﾗﾑ終了"
        Me.IDCANCEL.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.IDE_RXDATA)
        Me.Frame1.Controls.Add(Me.IDB_TXDATA)
        Me.Frame1.Controls.Add(Me.IDC_TXDATA)
        Me.Frame1.Controls.Add(Me.IDE_TXDATA)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 56)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(313, 154)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "ｺﾏﾝﾄﾞ・ｸｴﾘ送信"
        '
        'IDE_RXDATA
        '
        Me.IDE_RXDATA.AcceptsReturn = True
        Me.IDE_RXDATA.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.IDE_RXDATA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_RXDATA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_RXDATA.Location = New System.Drawing.Point(80, 72)
        Me.IDE_RXDATA.MaxLength = 0
        Me.IDE_RXDATA.Multiline = True
        Me.IDE_RXDATA.Name = "IDE_RXDATA"
        Me.IDE_RXDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_RXDATA.Size = New System.Drawing.Size(225, 41)
        Me.IDE_RXDATA.TabIndex = 24
        '
        'IDB_TXDATA
        '
        Me.IDB_TXDATA.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_TXDATA.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_TXDATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_TXDATA.Location = New System.Drawing.Point(232, 120)
        Me.IDB_TXDATA.Name = "IDB_TXDATA"
        Me.IDB_TXDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_TXDATA.Size = New System.Drawing.Size(73, 28)
        Me.IDB_TXDATA.TabIndex = 12
        Me.IDB_TXDATA.Text = "ｺﾏﾝﾄﾞ送信"
        Me.IDB_TXDATA.UseVisualStyleBackColor = False
        '
        'IDC_TXDATA
        '
        Me.IDC_TXDATA.BackColor = System.Drawing.SystemColors.Window
        Me.IDC_TXDATA.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDC_TXDATA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDC_TXDATA.Location = New System.Drawing.Point(80, 24)
        Me.IDC_TXDATA.Name = "IDC_TXDATA"
        Me.IDC_TXDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDC_TXDATA.Size = New System.Drawing.Size(225, 20)
        Me.IDC_TXDATA.TabIndex = 10
        '
        'IDE_TXDATA
        '
        Me.IDE_TXDATA.BackColor = System.Drawing.SystemColors.Control
        Me.IDE_TXDATA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDE_TXDATA.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDE_TXDATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDE_TXDATA.Location = New System.Drawing.Point(80, 48)
        Me.IDE_TXDATA.Name = "IDE_TXDATA"
        Me.IDE_TXDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_TXDATA.Size = New System.Drawing.Size(225, 17)
        Me.IDE_TXDATA.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(65, 17)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "受信ﾃﾞｰﾀ："
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "送信ｺﾏﾝﾄﾞ："
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(65, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "ｺﾏﾝﾄﾞ入力："
        '
        'IDE_GPADRS
        '
        Me.IDE_GPADRS.AcceptsReturn = True
        Me.IDE_GPADRS.BackColor = System.Drawing.SystemColors.Window
        Me.IDE_GPADRS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_GPADRS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_GPADRS.Location = New System.Drawing.Point(136, 24)
        Me.IDE_GPADRS.MaxLength = 0
        Me.IDE_GPADRS.Name = "IDE_GPADRS"
        Me.IDE_GPADRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_GPADRS.Size = New System.Drawing.Size(49, 19)
        Me.IDE_GPADRS.TabIndex = 3
        Me.IDE_GPADRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IDB_INIT
        '
        Me.IDB_INIT.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_INIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_INIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_INIT.Location = New System.Drawing.Point(240, 5)
        Me.IDB_INIT.Name = "IDB_INIT"
        Me.IDB_INIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_INIT.Size = New System.Drawing.Size(81, 20)
        Me.IDB_INIT.TabIndex = 0
        Me.IDB_INIT.Text = "GPIB初期化"
        Me.IDB_INIT.UseVisualStyleBackColor = False
        '
        'IDE_MYADRS
        '
        Me.IDE_MYADRS.BackColor = System.Drawing.SystemColors.Control
        Me.IDE_MYADRS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDE_MYADRS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDE_MYADRS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDE_MYADRS.Location = New System.Drawing.Point(136, 8)
        Me.IDE_MYADRS.Name = "IDE_MYADRS"
        Me.IDE_MYADRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_MYADRS.Size = New System.Drawing.Size(49, 17)
        Me.IDE_MYADRS.TabIndex = 4
        Me.IDE_MYADRS.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(129, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "TDS-3054 GPIB ｱﾄﾞﾚｽ"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "PCI20 GPIB ｱﾄﾞﾚｽ"
        '
        'PCIGPIBAX
        '
        Me.PCIGPIBAX.Enabled = True
        Me.PCIGPIBAX.Location = New System.Drawing.Point(190, 15)
        Me.PCIGPIBAX.Name = "PCIGPIBAX"
        Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PCIGPIBAX.Size = New System.Drawing.Size(42, 27)
        Me.PCIGPIBAX.TabIndex = 23
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.File})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(326, 24)
        Me.MainMenu1.TabIndex = 22
        '
        'Pend
        '
        Me.Pend.Name = "Pend"
        Me.Pend.Size = New System.Drawing.Size(174, 22)
        Me.Pend.Text = "ﾌﾟﾛｸﾞﾗﾑの終了(&E)"
        '
        'File
        '
        Me.File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Pend})
        Me.File.Name = "File"
        Me.File.Size = New System.Drawing.Size(61, 20)
        Me.File.Text = "ﾌｧｲﾙ(&F)"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(326, 346)
        Me.Controls.Add(Me.PCIGPIBAX)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.IDCANCEL)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.IDE_GPADRS)
        Me.Controls.Add(Me.IDB_INIT)
        Me.Controls.Add(Me.IDE_MYADRS)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(11, 49)
        Me.Name = "MainForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "TDS3054B制御ｻﾝﾌﾟﾙﾌﾟﾛｸﾞﾗﾑ"
        Me.Frame3.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents File As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Pend As System.Windows.Forms.ToolStripMenuItem
#End Region 
End Class
