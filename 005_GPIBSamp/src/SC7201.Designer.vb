<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SC7201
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents RXDATA As System.Windows.Forms.TextBox
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
    Public WithEvents SC7201Timer As System.Windows.Forms.Timer
    Public WithEvents TIME As System.Windows.Forms.ComboBox
    Public WithEvents RANGE As System.Windows.Forms.ComboBox
    Public WithEvents RESET_Renamed As System.Windows.Forms.Button
    Public WithEvents DIFF As System.Windows.Forms.Button
    Public WithEvents ManualOPEN As System.Windows.Forms.Button
    Public WithEvents CHECK As System.Windows.Forms.Button
    Public WithEvents INIT As System.Windows.Forms.Button
    Public WithEvents MyAdrs As System.Windows.Forms.TextBox
    Public WithEvents GpibAdrs As System.Windows.Forms.TextBox
    Public WithEvents End7201 As System.Windows.Forms.Button
    Public WithEvents IDS_STATUS As System.Windows.Forms.Label
    Public WithEvents MyGPIB As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SC7201))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RXDATA = New System.Windows.Forms.TextBox
        Me.SC7201Timer = New System.Windows.Forms.Timer(Me.components)
        Me.TIME = New System.Windows.Forms.ComboBox
        Me.RANGE = New System.Windows.Forms.ComboBox
        Me.RESET_Renamed = New System.Windows.Forms.Button
        Me.DIFF = New System.Windows.Forms.Button
        Me.ManualOPEN = New System.Windows.Forms.Button
        Me.CHECK = New System.Windows.Forms.Button
        Me.INIT = New System.Windows.Forms.Button
        Me.MyAdrs = New System.Windows.Forms.TextBox
        Me.GpibAdrs = New System.Windows.Forms.TextBox
        Me.End7201 = New System.Windows.Forms.Button
        Me.IDS_STATUS = New System.Windows.Forms.Label
        Me.MyGPIB = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RXDATA
        '
        Me.RXDATA.AcceptsReturn = True
        Me.RXDATA.BackColor = System.Drawing.SystemColors.Window
        Me.RXDATA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RXDATA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RXDATA.Location = New System.Drawing.Point(8, 88)
        Me.RXDATA.MaxLength = 0
        Me.RXDATA.Name = "RXDATA"
        Me.RXDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RXDATA.Size = New System.Drawing.Size(161, 19)
        Me.RXDATA.TabIndex = 13
        Me.RXDATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SC7201Timer
        '
        Me.SC7201Timer.Interval = 1
        '
        'TIME
        '
        Me.TIME.BackColor = System.Drawing.SystemColors.Window
        Me.TIME.Cursor = System.Windows.Forms.Cursors.Default
        Me.TIME.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIME.Location = New System.Drawing.Point(8, 160)
        Me.TIME.Name = "TIME"
        Me.TIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIME.Size = New System.Drawing.Size(105, 20)
        Me.TIME.TabIndex = 11
        '
        'RANGE
        '
        Me.RANGE.BackColor = System.Drawing.SystemColors.Window
        Me.RANGE.Cursor = System.Windows.Forms.Cursors.Default
        Me.RANGE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RANGE.Location = New System.Drawing.Point(80, 128)
        Me.RANGE.Name = "RANGE"
        Me.RANGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RANGE.Size = New System.Drawing.Size(129, 20)
        Me.RANGE.TabIndex = 10
        '
        'RESET_Renamed
        '
        Me.RESET_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.RESET_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.RESET_Renamed.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.RESET_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RESET_Renamed.Location = New System.Drawing.Point(216, 160)
        Me.RESET_Renamed.Name = "RESET_Renamed"
        Me.RESET_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RESET_Renamed.Size = New System.Drawing.Size(65, 25)
        Me.RESET_Renamed.TabIndex = 9
        Me.RESET_Renamed.Text = "RESET"
        Me.RESET_Renamed.UseVisualStyleBackColor = False
        '
        'DIFF
        '
        Me.DIFF.BackColor = System.Drawing.SystemColors.Control
        Me.DIFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.DIFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DIFF.Location = New System.Drawing.Point(132, 160)
        Me.DIFF.Name = "DIFF"
        Me.DIFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DIFF.Size = New System.Drawing.Size(65, 25)
        Me.DIFF.TabIndex = 8
        Me.DIFF.Text = "DIFF"
        Me.DIFF.UseVisualStyleBackColor = False
        '
        'ManualOPEN
        '
        Me.ManualOPEN.BackColor = System.Drawing.SystemColors.Control
        Me.ManualOPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.ManualOPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ManualOPEN.Location = New System.Drawing.Point(216, 128)
        Me.ManualOPEN.Name = "ManualOPEN"
        Me.ManualOPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ManualOPEN.Size = New System.Drawing.Size(65, 25)
        Me.ManualOPEN.TabIndex = 7
        Me.ManualOPEN.Text = "OPEN"
        Me.ManualOPEN.UseVisualStyleBackColor = False
        '
        'CHECK
        '
        Me.CHECK.BackColor = System.Drawing.SystemColors.Control
        Me.CHECK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CHECK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CHECK.Location = New System.Drawing.Point(8, 128)
        Me.CHECK.Name = "CHECK"
        Me.CHECK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CHECK.Size = New System.Drawing.Size(65, 25)
        Me.CHECK.TabIndex = 6
        Me.CHECK.Text = "CHECK"
        Me.CHECK.UseVisualStyleBackColor = False
        '
        'INIT
        '
        Me.INIT.BackColor = System.Drawing.SystemColors.Control
        Me.INIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.INIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.INIT.Location = New System.Drawing.Point(8, 192)
        Me.INIT.Name = "INIT"
        Me.INIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.INIT.Size = New System.Drawing.Size(73, 25)
        Me.INIT.TabIndex = 5
        Me.INIT.Text = "ｲﾆｼｬﾗｲｽﾞ"
        Me.INIT.UseVisualStyleBackColor = False
        '
        'MyAdrs
        '
        Me.MyAdrs.AcceptsReturn = True
        Me.MyAdrs.BackColor = System.Drawing.SystemColors.Menu
        Me.MyAdrs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MyAdrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MyAdrs.Location = New System.Drawing.Point(96, 40)
        Me.MyAdrs.MaxLength = 0
        Me.MyAdrs.Name = "MyAdrs"
        Me.MyAdrs.ReadOnly = True
        Me.MyAdrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MyAdrs.Size = New System.Drawing.Size(33, 19)
        Me.MyAdrs.TabIndex = 2
        Me.MyAdrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GpibAdrs
        '
        Me.GpibAdrs.AcceptsReturn = True
        Me.GpibAdrs.BackColor = System.Drawing.SystemColors.Window
        Me.GpibAdrs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GpibAdrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GpibAdrs.Location = New System.Drawing.Point(96, 11)
        Me.GpibAdrs.MaxLength = 0
        Me.GpibAdrs.Name = "GpibAdrs"
        Me.GpibAdrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GpibAdrs.Size = New System.Drawing.Size(33, 19)
        Me.GpibAdrs.TabIndex = 1
        Me.GpibAdrs.Text = "4"
        Me.GpibAdrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'End7201
        '
        Me.End7201.BackColor = System.Drawing.SystemColors.Control
        Me.End7201.Cursor = System.Windows.Forms.Cursors.Default
        Me.End7201.ForeColor = System.Drawing.SystemColors.ControlText
        Me.End7201.Location = New System.Drawing.Point(216, 192)
        Me.End7201.Name = "End7201"
        Me.End7201.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.End7201.Size = New System.Drawing.Size(65, 25)
        Me.End7201.TabIndex = 0
        Me.End7201.Text = "終了"
        Me.End7201.UseVisualStyleBackColor = False
        '
        'IDS_STATUS
        '
        Me.IDS_STATUS.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_STATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_STATUS.Location = New System.Drawing.Point(8, 224)
        Me.IDS_STATUS.Name = "IDS_STATUS"
        Me.IDS_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_STATUS.Size = New System.Drawing.Size(281, 17)
        Me.IDS_STATUS.TabIndex = 14
        '
        'MyGPIB
        '
        Me.MyGPIB.BackColor = System.Drawing.SystemColors.Control
        Me.MyGPIB.Cursor = System.Windows.Forms.Cursors.Default
        Me.MyGPIB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MyGPIB.Location = New System.Drawing.Point(8, 40)
        Me.MyGPIB.Name = "MyGPIB"
        Me.MyGPIB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MyGPIB.Size = New System.Drawing.Size(73, 25)
        Me.MyGPIB.TabIndex = 4
        Me.MyGPIB.Text = "PCI-GPIB  GPIBｱﾄﾞﾚｽ"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(73, 25)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "SC7201GPIB 機器ｱﾄﾞﾚｽ"
        '
        'PCIGPIBAX
        '
        Me.PCIGPIBAX.Enabled = True
        Me.PCIGPIBAX.Location = New System.Drawing.Point(158, 12)
        Me.PCIGPIBAX.Name = "PCIGPIBAX"
        Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PCIGPIBAX.Size = New System.Drawing.Size(100, 50)
        Me.PCIGPIBAX.TabIndex = 15
        '
        'SC7201
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.RESET_Renamed
        Me.ClientSize = New System.Drawing.Size(291, 243)
        Me.Controls.Add(Me.PCIGPIBAX)
        Me.Controls.Add(Me.RXDATA)
        Me.Controls.Add(Me.TIME)
        Me.Controls.Add(Me.RANGE)
        Me.Controls.Add(Me.RESET_Renamed)
        Me.Controls.Add(Me.DIFF)
        Me.Controls.Add(Me.ManualOPEN)
        Me.Controls.Add(Me.CHECK)
        Me.Controls.Add(Me.INIT)
        Me.Controls.Add(Me.MyAdrs)
        Me.Controls.Add(Me.GpibAdrs)
        Me.Controls.Add(Me.End7201)
        Me.Controls.Add(Me.IDS_STATUS)
        Me.Controls.Add(Me.MyGPIB)
        Me.Controls.Add(Me.Label5)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "SC7201"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "SC7201"
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
