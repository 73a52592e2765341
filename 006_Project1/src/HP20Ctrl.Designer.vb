<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HP20Ctrl
#Region "Windows Form Deisgner generated code"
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
	Public WithEvents ComdExit As System.Windows.Forms.Button
	Public WithEvents ComdOutStart As System.Windows.Forms.Button
	Public WithEvents ComdInit As System.Windows.Forms.Button
	Public WithEvents TextMachineGpAdrs As System.Windows.Forms.TextBox
	Public WithEvents TextMyGpAdrs As System.Windows.Forms.TextBox
	Public WithEvents CBOutWave As System.Windows.Forms.ComboBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents _Label4_1 As System.Windows.Forms.Label
	Public WithEvents _Label4_0 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents IDS_STATUS As System.Windows.Forms.Label
	Public WithEvents LabParam9 As System.Windows.Forms.Label
	Public WithEvents LabParam8 As System.Windows.Forms.Label
	Public WithEvents LabParam6 As System.Windows.Forms.Label
	Public WithEvents LabParam5 As System.Windows.Forms.Label
	Public WithEvents LabParam3 As System.Windows.Forms.Label
	Public WithEvents LabParam2 As System.Windows.Forms.Label
	Public WithEvents LabParam7 As System.Windows.Forms.Label
	Public WithEvents LabParam4 As System.Windows.Forms.Label
	Public WithEvents LabParam1 As System.Windows.Forms.Label
	Public WithEvents LabOutWaveType As System.Windows.Forms.Label
	Public WithEvents LabOutParam As System.Windows.Forms.Label
	Public WithEvents Label4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HP20Ctrl))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComdExit = New System.Windows.Forms.Button
        Me.ComdOutStart = New System.Windows.Forms.Button
        Me.ComdInit = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.TextMachineGpAdrs = New System.Windows.Forms.TextBox
        Me.TextMyGpAdrs = New System.Windows.Forms.TextBox
        Me.CBOutWave = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me._Label4_1 = New System.Windows.Forms.Label
        Me._Label4_0 = New System.Windows.Forms.Label
        Me.IDS_STATUS = New System.Windows.Forms.Label
        Me.LabParam9 = New System.Windows.Forms.Label
        Me.LabParam8 = New System.Windows.Forms.Label
        Me.LabParam6 = New System.Windows.Forms.Label
        Me.LabParam5 = New System.Windows.Forms.Label
        Me.LabParam3 = New System.Windows.Forms.Label
        Me.LabParam2 = New System.Windows.Forms.Label
        Me.LabParam7 = New System.Windows.Forms.Label
        Me.LabParam4 = New System.Windows.Forms.Label
        Me.LabParam1 = New System.Windows.Forms.Label
        Me.LabOutWaveType = New System.Windows.Forms.Label
        Me.LabOutParam = New System.Windows.Forms.Label
        Me.Label4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
        Me.Frame2.SuspendLayout()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComdExit
        '
        Me.ComdExit.BackColor = System.Drawing.SystemColors.Control
        Me.ComdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ComdExit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComdExit.Location = New System.Drawing.Point(296, 336)
        Me.ComdExit.Name = "ComdExit"
        Me.ComdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComdExit.Size = New System.Drawing.Size(97, 25)
        Me.ComdExit.TabIndex = 7
        Me.ComdExit.Text = "終  了"
        Me.ComdExit.UseVisualStyleBackColor = False
        '
        'ComdOutStart
        '
        Me.ComdOutStart.BackColor = System.Drawing.SystemColors.Control
        Me.ComdOutStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComdOutStart.Enabled = False
        Me.ComdOutStart.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComdOutStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComdOutStart.Location = New System.Drawing.Point(168, 336)
        Me.ComdOutStart.Name = "ComdOutStart"
        Me.ComdOutStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComdOutStart.Size = New System.Drawing.Size(97, 25)
        Me.ComdOutStart.TabIndex = 6
        Me.ComdOutStart.Text = "波形出力"
        Me.ComdOutStart.UseVisualStyleBackColor = False
        '
        'ComdInit
        '
        Me.ComdInit.BackColor = System.Drawing.SystemColors.Control
        Me.ComdInit.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComdInit.Enabled = False
        Me.ComdInit.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComdInit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComdInit.Location = New System.Drawing.Point(40, 336)
        Me.ComdInit.Name = "ComdInit"
        Me.ComdInit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComdInit.Size = New System.Drawing.Size(97, 25)
        Me.ComdInit.TabIndex = 5
        Me.ComdInit.Text = "GPIB初期化"
        Me.ComdInit.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.TextMachineGpAdrs)
        Me.Frame2.Controls.Add(Me.TextMyGpAdrs)
        Me.Frame2.Controls.Add(Me.CBOutWave)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me._Label4_1)
        Me.Frame2.Controls.Add(Me._Label4_0)
        Me.Frame2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 8)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(193, 119)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "制御ﾊﾟﾗﾒｰﾀ設定"
        '
        'TextMachineGpAdrs
        '
        Me.TextMachineGpAdrs.AcceptsReturn = True
        Me.TextMachineGpAdrs.BackColor = System.Drawing.SystemColors.Window
        Me.TextMachineGpAdrs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextMachineGpAdrs.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextMachineGpAdrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextMachineGpAdrs.Location = New System.Drawing.Point(120, 48)
        Me.TextMachineGpAdrs.MaxLength = 0
        Me.TextMachineGpAdrs.Name = "TextMachineGpAdrs"
        Me.TextMachineGpAdrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextMachineGpAdrs.Size = New System.Drawing.Size(63, 21)
        Me.TextMachineGpAdrs.TabIndex = 9
        Me.TextMachineGpAdrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextMyGpAdrs
        '
        Me.TextMyGpAdrs.AcceptsReturn = True
        Me.TextMyGpAdrs.BackColor = System.Drawing.SystemColors.Window
        Me.TextMyGpAdrs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextMyGpAdrs.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextMyGpAdrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextMyGpAdrs.Location = New System.Drawing.Point(120, 20)
        Me.TextMyGpAdrs.MaxLength = 0
        Me.TextMyGpAdrs.Name = "TextMyGpAdrs"
        Me.TextMyGpAdrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextMyGpAdrs.Size = New System.Drawing.Size(63, 21)
        Me.TextMyGpAdrs.TabIndex = 8
        Me.TextMyGpAdrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CBOutWave
        '
        Me.CBOutWave.BackColor = System.Drawing.SystemColors.Window
        Me.CBOutWave.Cursor = System.Windows.Forms.Cursors.Default
        Me.CBOutWave.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBOutWave.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CBOutWave.Location = New System.Drawing.Point(76, 76)
        Me.CBOutWave.Name = "CBOutWave"
        Me.CBOutWave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CBOutWave.Size = New System.Drawing.Size(109, 20)
        Me.CBOutWave.TabIndex = 4
        Me.CBOutWave.TabStop = False
        Me.CBOutWave.Text = "FSK波形"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(67, 19)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "出力波形"
        '
        '_Label4_1
        '
        Me._Label4_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_1, CType(1, Short))
        Me._Label4_1.Location = New System.Drawing.Point(8, 50)
        Me._Label4_1.Name = "_Label4_1"
        Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_1.Size = New System.Drawing.Size(107, 17)
        Me._Label4_1.TabIndex = 2
        Me._Label4_1.Text = "計測器GPIBｱﾄﾞﾚｽ"
        '
        '_Label4_0
        '
        Me._Label4_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_0, CType(0, Short))
        Me._Label4_0.Location = New System.Drawing.Point(8, 22)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_0.Size = New System.Drawing.Size(101, 17)
        Me._Label4_0.TabIndex = 1
        Me._Label4_0.Text = "PCI-GPIBｱﾄﾞﾚｽ"
        '
        'IDS_STATUS
        '
        Me.IDS_STATUS.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_STATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_STATUS.Location = New System.Drawing.Point(16, 312)
        Me.IDS_STATUS.Name = "IDS_STATUS"
        Me.IDS_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_STATUS.Size = New System.Drawing.Size(401, 17)
        Me.IDS_STATUS.TabIndex = 22
        '
        'LabParam9
        '
        Me.LabParam9.AutoSize = True
        Me.LabParam9.BackColor = System.Drawing.SystemColors.ControlText
        Me.LabParam9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabParam9.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabParam9.ForeColor = System.Drawing.Color.Red
        Me.LabParam9.Location = New System.Drawing.Point(140, 268)
        Me.LabParam9.Name = "LabParam9"
        Me.LabParam9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabParam9.Size = New System.Drawing.Size(54, 16)
        Me.LabParam9.TabIndex = 20
        Me.LabParam9.Text = "100 Hz"
        Me.LabParam9.Visible = False
        '
        'LabParam8
        '
        Me.LabParam8.BackColor = System.Drawing.SystemColors.ControlText
        Me.LabParam8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabParam8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabParam8.ForeColor = System.Drawing.Color.Red
        Me.LabParam8.Location = New System.Drawing.Point(138, 262)
        Me.LabParam8.Name = "LabParam8"
        Me.LabParam8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabParam8.Size = New System.Drawing.Size(269, 27)
        Me.LabParam8.TabIndex = 19
        Me.LabParam8.Visible = False
        '
        'LabParam6
        '
        Me.LabParam6.AutoSize = True
        Me.LabParam6.BackColor = System.Drawing.SystemColors.ControlText
        Me.LabParam6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabParam6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabParam6.ForeColor = System.Drawing.Color.Red
        Me.LabParam6.Location = New System.Drawing.Point(140, 228)
        Me.LabParam6.Name = "LabParam6"
        Me.LabParam6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabParam6.Size = New System.Drawing.Size(54, 16)
        Me.LabParam6.TabIndex = 18
        Me.LabParam6.Text = "500 Hz"
        Me.LabParam6.Visible = False
        '
        'LabParam5
        '
        Me.LabParam5.BackColor = System.Drawing.SystemColors.ControlText
        Me.LabParam5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabParam5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabParam5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabParam5.Location = New System.Drawing.Point(138, 222)
        Me.LabParam5.Name = "LabParam5"
        Me.LabParam5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabParam5.Size = New System.Drawing.Size(269, 27)
        Me.LabParam5.TabIndex = 17
        Me.LabParam5.Text = "Label12"
        Me.LabParam5.Visible = False
        '
        'LabParam3
        '
        Me.LabParam3.AutoSize = True
        Me.LabParam3.BackColor = System.Drawing.SystemColors.ControlText
        Me.LabParam3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabParam3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabParam3.ForeColor = System.Drawing.Color.Red
        Me.LabParam3.Location = New System.Drawing.Point(140, 188)
        Me.LabParam3.Name = "LabParam3"
        Me.LabParam3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabParam3.Size = New System.Drawing.Size(231, 16)
        Me.LabParam3.TabIndex = 16
        Me.LabParam3.Text = "正弦波      20000 Hz        4 VPP"
        Me.LabParam3.Visible = False
        '
        'LabParam2
        '
        Me.LabParam2.BackColor = System.Drawing.SystemColors.ControlText
        Me.LabParam2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabParam2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabParam2.ForeColor = System.Drawing.Color.Red
        Me.LabParam2.Location = New System.Drawing.Point(138, 182)
        Me.LabParam2.Name = "LabParam2"
        Me.LabParam2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabParam2.Size = New System.Drawing.Size(269, 27)
        Me.LabParam2.TabIndex = 15
        Me.LabParam2.Visible = False
        '
        'LabParam7
        '
        Me.LabParam7.BackColor = System.Drawing.SystemColors.Control
        Me.LabParam7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabParam7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabParam7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabParam7.Location = New System.Drawing.Point(38, 268)
        Me.LabParam7.Name = "LabParam7"
        Me.LabParam7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabParam7.Size = New System.Drawing.Size(93, 21)
        Me.LabParam7.TabIndex = 14
        Me.LabParam7.Text = "ｼﾌﾄ周波数"
        Me.LabParam7.Visible = False
        '
        'LabParam4
        '
        Me.LabParam4.BackColor = System.Drawing.SystemColors.Control
        Me.LabParam4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabParam4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabParam4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabParam4.Location = New System.Drawing.Point(38, 228)
        Me.LabParam4.Name = "LabParam4"
        Me.LabParam4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabParam4.Size = New System.Drawing.Size(91, 21)
        Me.LabParam4.TabIndex = 13
        Me.LabParam4.Text = "ﾎｯﾌﾟ周波数"
        Me.LabParam4.Visible = False
        '
        'LabParam1
        '
        Me.LabParam1.BackColor = System.Drawing.SystemColors.Control
        Me.LabParam1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabParam1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabParam1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabParam1.Location = New System.Drawing.Point(38, 188)
        Me.LabParam1.Name = "LabParam1"
        Me.LabParam1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabParam1.Size = New System.Drawing.Size(83, 19)
        Me.LabParam1.TabIndex = 12
        Me.LabParam1.Text = "搬送波"
        Me.LabParam1.Visible = False
        '
        'LabOutWaveType
        '
        Me.LabOutWaveType.AutoSize = True
        Me.LabOutWaveType.BackColor = System.Drawing.SystemColors.Control
        Me.LabOutWaveType.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabOutWaveType.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabOutWaveType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabOutWaveType.Location = New System.Drawing.Point(148, 148)
        Me.LabOutWaveType.Name = "LabOutWaveType"
        Me.LabOutWaveType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabOutWaveType.Size = New System.Drawing.Size(136, 19)
        Me.LabOutWaveType.TabIndex = 11
        Me.LabOutWaveType.Text = "FSK波形出力中"
        Me.LabOutWaveType.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabOutWaveType.Visible = False
        '
        'LabOutParam
        '
        Me.LabOutParam.BackColor = System.Drawing.SystemColors.Control
        Me.LabOutParam.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabOutParam.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabOutParam.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabOutParam.ForeColor = System.Drawing.Color.Red
        Me.LabOutParam.Location = New System.Drawing.Point(16, 172)
        Me.LabOutParam.Name = "LabOutParam"
        Me.LabOutParam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabOutParam.Size = New System.Drawing.Size(401, 129)
        Me.LabOutParam.TabIndex = 10
        Me.LabOutParam.Visible = False
        '
        'Label4
        '
        '
        'PCIGPIBAX
        '
        Me.PCIGPIBAX.Enabled = True
        Me.PCIGPIBAX.Location = New System.Drawing.Point(236, 62)
        Me.PCIGPIBAX.Name = "PCIGPIBAX"
        Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PCIGPIBAX.Size = New System.Drawing.Size(100, 50)
        Me.PCIGPIBAX.TabIndex = 23
        '
        'HP20Ctrl
        '
        Me.AcceptButton = Me.ComdInit
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.ComdExit
        Me.ClientSize = New System.Drawing.Size(434, 368)
        Me.Controls.Add(Me.PCIGPIBAX)
        Me.Controls.Add(Me.ComdExit)
        Me.Controls.Add(Me.ComdOutStart)
        Me.Controls.Add(Me.ComdInit)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.IDS_STATUS)
        Me.Controls.Add(Me.LabParam9)
        Me.Controls.Add(Me.LabParam8)
        Me.Controls.Add(Me.LabParam6)
        Me.Controls.Add(Me.LabParam5)
        Me.Controls.Add(Me.LabParam3)
        Me.Controls.Add(Me.LabParam2)
        Me.Controls.Add(Me.LabParam7)
        Me.Controls.Add(Me.LabParam4)
        Me.Controls.Add(Me.LabParam1)
        Me.Controls.Add(Me.LabOutWaveType)
        Me.Controls.Add(Me.LabOutParam)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(148, 113)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HP20Ctrl"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "【HP331120A出力波形制御】"
        Me.Frame2.ResumeLayout(False)
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
#End Region 
End Class
