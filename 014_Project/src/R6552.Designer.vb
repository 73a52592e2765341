<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class R6552
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents EndR6552 As System.Windows.Forms.Button
	Public WithEvents OK As System.Windows.Forms.Button
	Public WithEvents Counter As System.Windows.Forms.TextBox
	Public WithEvents INIT As System.Windows.Forms.Button
	Public WithEvents GpibAdrs As System.Windows.Forms.TextBox
	Public WithEvents MyAdrs As System.Windows.Forms.TextBox
	Public WithEvents IDS_STATUS As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents MyGPIB As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(R6552))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EndR6552 = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.Counter = New System.Windows.Forms.TextBox
        Me.INIT = New System.Windows.Forms.Button
        Me.GpibAdrs = New System.Windows.Forms.TextBox
        Me.MyAdrs = New System.Windows.Forms.TextBox
        Me.IDS_STATUS = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.MyGPIB = New System.Windows.Forms.Label
        Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EndR6552
        '
        Me.EndR6552.BackColor = System.Drawing.SystemColors.Control
        Me.EndR6552.Cursor = System.Windows.Forms.Cursors.Default
        Me.EndR6552.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EndR6552.Location = New System.Drawing.Point(160, 136)
        Me.EndR6552.Name = "EndR6552"
        Me.EndR6552.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EndR6552.Size = New System.Drawing.Size(65, 25)
        Me.EndR6552.TabIndex = 5
        Me.EndR6552.Text = "終了"
        Me.EndR6552.UseVisualStyleBackColor = False
        '
        'OK
        '
        Me.OK.BackColor = System.Drawing.SystemColors.Control
        Me.OK.Cursor = System.Windows.Forms.Cursors.Default
        Me.OK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OK.Location = New System.Drawing.Point(88, 136)
        Me.OK.Name = "OK"
        Me.OK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OK.Size = New System.Drawing.Size(65, 25)
        Me.OK.TabIndex = 4
        Me.OK.Text = "計測"
        Me.OK.UseVisualStyleBackColor = False
        '
        'Counter
        '
        Me.Counter.AcceptsReturn = True
        Me.Counter.BackColor = System.Drawing.SystemColors.Window
        Me.Counter.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Counter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Counter.Location = New System.Drawing.Point(8, 72)
        Me.Counter.MaxLength = 0
        Me.Counter.Name = "Counter"
        Me.Counter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Counter.Size = New System.Drawing.Size(153, 19)
        Me.Counter.TabIndex = 3
        '
        'INIT
        '
        Me.INIT.BackColor = System.Drawing.SystemColors.Control
        Me.INIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.INIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.INIT.Location = New System.Drawing.Point(8, 136)
        Me.INIT.Name = "INIT"
        Me.INIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.INIT.Size = New System.Drawing.Size(73, 25)
        Me.INIT.TabIndex = 2
        Me.INIT.Text = "ｲﾆｼｬﾗｲｽﾞ"
        Me.INIT.UseVisualStyleBackColor = False
        '
        'GpibAdrs
        '
        Me.GpibAdrs.AcceptsReturn = True
        Me.GpibAdrs.BackColor = System.Drawing.SystemColors.Window
        Me.GpibAdrs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GpibAdrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GpibAdrs.Location = New System.Drawing.Point(112, 11)
        Me.GpibAdrs.MaxLength = 0
        Me.GpibAdrs.Name = "GpibAdrs"
        Me.GpibAdrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GpibAdrs.Size = New System.Drawing.Size(33, 19)
        Me.GpibAdrs.TabIndex = 1
        Me.GpibAdrs.Text = "3"
        Me.GpibAdrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MyAdrs
        '
        Me.MyAdrs.AcceptsReturn = True
        Me.MyAdrs.BackColor = System.Drawing.SystemColors.Menu
        Me.MyAdrs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MyAdrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MyAdrs.Location = New System.Drawing.Point(112, 40)
        Me.MyAdrs.MaxLength = 0
        Me.MyAdrs.Name = "MyAdrs"
        Me.MyAdrs.ReadOnly = True
        Me.MyAdrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MyAdrs.Size = New System.Drawing.Size(33, 19)
        Me.MyAdrs.TabIndex = 0
        Me.MyAdrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IDS_STATUS
        '
        Me.IDS_STATUS.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_STATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_STATUS.Location = New System.Drawing.Point(8, 112)
        Me.IDS_STATUS.Name = "IDS_STATUS"
        Me.IDS_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_STATUS.Size = New System.Drawing.Size(225, 17)
        Me.IDS_STATUS.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(73, 25)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "R6552    GPIBｱﾄﾞﾚｽ"
        '
        'MyGPIB
        '
        Me.MyGPIB.BackColor = System.Drawing.SystemColors.Control
        Me.MyGPIB.Cursor = System.Windows.Forms.Cursors.Default
        Me.MyGPIB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MyGPIB.Location = New System.Drawing.Point(24, 40)
        Me.MyGPIB.Name = "MyGPIB"
        Me.MyGPIB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MyGPIB.Size = New System.Drawing.Size(73, 25)
        Me.MyGPIB.TabIndex = 6
        Me.MyGPIB.Text = "PCI-GPIB  GPIBｱﾄﾞﾚｽ"
        '
        'PCIGPIBAX
        '
        Me.PCIGPIBAX.Enabled = True
        Me.PCIGPIBAX.Location = New System.Drawing.Point(151, 12)
        Me.PCIGPIBAX.Name = "PCIGPIBAX"
        Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PCIGPIBAX.Size = New System.Drawing.Size(82, 50)
        Me.PCIGPIBAX.TabIndex = 10
        '
        'R6552
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(240, 170)
        Me.Controls.Add(Me.PCIGPIBAX)
        Me.Controls.Add(Me.EndR6552)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Counter)
        Me.Controls.Add(Me.INIT)
        Me.Controls.Add(Me.GpibAdrs)
        Me.Controls.Add(Me.MyAdrs)
        Me.Controls.Add(Me.IDS_STATUS)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.MyGPIB)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "R6552"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "R6552"
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
#End Region 
End Class
