Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Infiniium
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
	'VB.NET で変更するには Windows フォーム デザイナを使用してください。
	'コード エディタを使って変更しないでください。
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
	Public WithEvents IDB_SAVE As System.Windows.Forms.Button
	Public WithEvents IDCANCEL As System.Windows.Forms.Button
	Public WithEvents IDB_MEAS As System.Windows.Forms.Button
	Public WithEvents IDB_INIT As System.Windows.Forms.Button
    Public WithEvents IDE_GPIBADRS As System.Windows.Forms.TextBox
    Public WithEvents IDE_MYGPADRS As System.Windows.Forms.TextBox
    Public WithEvents IDS_STATUS As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents MyGPIB As System.Windows.Forms.Label
    Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使っては変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Infiniium))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.IDB_SAVE = New System.Windows.Forms.Button
        Me.IDCANCEL = New System.Windows.Forms.Button
        Me.IDB_MEAS = New System.Windows.Forms.Button
        Me.IDB_INIT = New System.Windows.Forms.Button
        Me.IDE_GPIBADRS = New System.Windows.Forms.TextBox
        Me.IDE_MYGPADRS = New System.Windows.Forms.TextBox
        Me.IDS_STATUS = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.MyGPIB = New System.Windows.Forms.Label
        Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IDB_SAVE
        '
        Me.IDB_SAVE.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_SAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_SAVE.Location = New System.Drawing.Point(136, 120)
        Me.IDB_SAVE.Name = "IDB_SAVE"
        Me.IDB_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_SAVE.Size = New System.Drawing.Size(57, 25)
        Me.IDB_SAVE.TabIndex = 8
        Me.IDB_SAVE.Text = "保存"
        Me.IDB_SAVE.UseVisualStyleBackColor = False
        '
        'IDCANCEL
        '
        Me.IDCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.IDCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDCANCEL.Location = New System.Drawing.Point(200, 120)
        Me.IDCANCEL.Name = "IDCANCEL"
        Me.IDCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDCANCEL.Size = New System.Drawing.Size(57, 25)
        Me.IDCANCEL.TabIndex = 4
        Me.IDCANCEL.Text = "終了"
        Me.IDCANCEL.UseVisualStyleBackColor = False
        '
        'IDB_MEAS
        '
        Me.IDB_MEAS.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_MEAS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_MEAS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_MEAS.Location = New System.Drawing.Point(72, 120)
        Me.IDB_MEAS.Name = "IDB_MEAS"
        Me.IDB_MEAS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_MEAS.Size = New System.Drawing.Size(57, 25)
        Me.IDB_MEAS.TabIndex = 3
        Me.IDB_MEAS.Text = "計測"
        Me.IDB_MEAS.UseVisualStyleBackColor = False
        '
        'IDB_INIT
        '
        Me.IDB_INIT.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_INIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_INIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_INIT.Location = New System.Drawing.Point(8, 120)
        Me.IDB_INIT.Name = "IDB_INIT"
        Me.IDB_INIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_INIT.Size = New System.Drawing.Size(57, 25)
        Me.IDB_INIT.TabIndex = 2
        Me.IDB_INIT.Text = "初期化"
        Me.IDB_INIT.UseVisualStyleBackColor = False
        '
        'IDE_GPIBADRS
        '
        Me.IDE_GPIBADRS.AcceptsReturn = True
        Me.IDE_GPIBADRS.BackColor = System.Drawing.SystemColors.Window
        Me.IDE_GPIBADRS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_GPIBADRS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_GPIBADRS.Location = New System.Drawing.Point(80, 19)
        Me.IDE_GPIBADRS.MaxLength = 0
        Me.IDE_GPIBADRS.Name = "IDE_GPIBADRS"
        Me.IDE_GPIBADRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_GPIBADRS.Size = New System.Drawing.Size(33, 18)
        Me.IDE_GPIBADRS.TabIndex = 1
        Me.IDE_GPIBADRS.Text = "3"
        Me.IDE_GPIBADRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IDE_MYGPADRS
        '
        Me.IDE_MYGPADRS.AcceptsReturn = True
        Me.IDE_MYGPADRS.BackColor = System.Drawing.SystemColors.Menu
        Me.IDE_MYGPADRS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_MYGPADRS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_MYGPADRS.Location = New System.Drawing.Point(192, 19)
        Me.IDE_MYGPADRS.MaxLength = 0
        Me.IDE_MYGPADRS.Name = "IDE_MYGPADRS"
        Me.IDE_MYGPADRS.ReadOnly = True
        Me.IDE_MYGPADRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_MYGPADRS.Size = New System.Drawing.Size(33, 18)
        Me.IDE_MYGPADRS.TabIndex = 0
        Me.IDE_MYGPADRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IDS_STATUS
        '
        Me.IDS_STATUS.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_STATUS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDS_STATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_STATUS.Location = New System.Drawing.Point(8, 96)
        Me.IDS_STATUS.Name = "IDS_STATUS"
        Me.IDS_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_STATUS.Size = New System.Drawing.Size(249, 17)
        Me.IDS_STATUS.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(65, 25)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Infiniium     GPIBｱﾄﾞﾚｽ"
        '
        'MyGPIB
        '
        Me.MyGPIB.BackColor = System.Drawing.SystemColors.Control
        Me.MyGPIB.Cursor = System.Windows.Forms.Cursors.Default
        Me.MyGPIB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MyGPIB.Location = New System.Drawing.Point(128, 16)
        Me.MyGPIB.Name = "MyGPIB"
        Me.MyGPIB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MyGPIB.Size = New System.Drawing.Size(65, 25)
        Me.MyGPIB.TabIndex = 5
        Me.MyGPIB.Text = "PCI-GPIB GPIBｱﾄﾞﾚｽ"
        '
        'PCIGPIBAX
        '
        Me.PCIGPIBAX.Enabled = True
        Me.PCIGPIBAX.Location = New System.Drawing.Point(159, 60)
        Me.PCIGPIBAX.Name = "PCIGPIBAX"
        Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PCIGPIBAX.Size = New System.Drawing.Size(66, 33)
        Me.PCIGPIBAX.TabIndex = 10
        '
        'Infiniium
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(265, 156)
        Me.Controls.Add(Me.PCIGPIBAX)
        Me.Controls.Add(Me.IDB_SAVE)
        Me.Controls.Add(Me.IDCANCEL)
        Me.Controls.Add(Me.IDB_MEAS)
        Me.Controls.Add(Me.IDB_INIT)
        Me.Controls.Add(Me.IDE_GPIBADRS)
        Me.Controls.Add(Me.IDE_MYGPADRS)
        Me.Controls.Add(Me.IDS_STATUS)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.MyGPIB)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "Infiniium"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Infiniium 54846A制御プログラム"
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
