Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MainForm
#Region "Windows Form Designer generated code "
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
	Public WithEvents IDB_CSVSAVE As System.Windows.Forms.Button
    Public WithEvents IDB_WAVE As System.Windows.Forms.Button
    Public WithEvents IDE_DATLENGTH As System.Windows.Forms.TextBox
    Public WithEvents IDE_STATADRS As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents IDS_VDIV2 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents IDS_TDIV As System.Windows.Forms.Label
    Public WithEvents IDS_COUPLE As System.Windows.Forms.Label
    Public WithEvents IDS_VDIV1 As System.Windows.Forms.Label
    Public WithEvents IDS_WAVESTATUS As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents IDB_MEAS As System.Windows.Forms.Button
    Public WithEvents IDE_MAX As System.Windows.Forms.TextBox
    Public WithEvents IDE_MIN As System.Windows.Forms.TextBox
    Public WithEvents IDC_TYPE As System.Windows.Forms.ComboBox
    Public WithEvents IDC_CH As System.Windows.Forms.ComboBox
    Public WithEvents IDC_ABCD As System.Windows.Forms.ComboBox
    Public WithEvents IDS_MEASTATUS As System.Windows.Forms.Label
    Public WithEvents IDS_RESULT As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents IDCANCEL As System.Windows.Forms.Button
    Public WithEvents IDB_TXDATA As System.Windows.Forms.Button
    Public WithEvents IDC_TXDATA As System.Windows.Forms.ComboBox
    Public WithEvents IDS_RXDATA As System.Windows.Forms.Label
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
	Public WithEvents Pend As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents File As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.IDB_CSVSAVE = New System.Windows.Forms.Button
        Me.IDB_WAVE = New System.Windows.Forms.Button
        Me.IDE_DATLENGTH = New System.Windows.Forms.TextBox
        Me.IDE_STATADRS = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.IDS_VDIV2 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.IDS_TDIV = New System.Windows.Forms.Label
        Me.IDS_COUPLE = New System.Windows.Forms.Label
        Me.IDS_VDIV1 = New System.Windows.Forms.Label
        Me.IDS_WAVESTATUS = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.IDB_MEAS = New System.Windows.Forms.Button
        Me.IDE_MAX = New System.Windows.Forms.TextBox
        Me.IDE_MIN = New System.Windows.Forms.TextBox
        Me.IDC_TYPE = New System.Windows.Forms.ComboBox
        Me.IDC_CH = New System.Windows.Forms.ComboBox
        Me.IDC_ABCD = New System.Windows.Forms.ComboBox
        Me.IDS_MEASTATUS = New System.Windows.Forms.Label
        Me.IDS_RESULT = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.IDCANCEL = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.IDB_TXDATA = New System.Windows.Forms.Button
        Me.IDC_TXDATA = New System.Windows.Forms.ComboBox
        Me.IDS_RXDATA = New System.Windows.Forms.Label
        Me.IDE_TXDATA = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.IDE_GPADRS = New System.Windows.Forms.TextBox
        Me.IDB_INIT = New System.Windows.Forms.Button
        Me.IDE_MYADRS = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.File = New System.Windows.Forms.ToolStripMenuItem
        Me.Pend = New System.Windows.Forms.ToolStripMenuItem
        Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.IDB_CSVSAVE)
        Me.Frame3.Controls.Add(Me.IDB_WAVE)
        Me.Frame3.Controls.Add(Me.IDE_DATLENGTH)
        Me.Frame3.Controls.Add(Me.IDE_STATADRS)
        Me.Frame3.Controls.Add(Me.Label17)
        Me.Frame3.Controls.Add(Me.IDS_VDIV2)
        Me.Frame3.Controls.Add(Me.Label16)
        Me.Frame3.Controls.Add(Me.Label15)
        Me.Frame3.Controls.Add(Me.Label14)
        Me.Frame3.Controls.Add(Me.IDS_TDIV)
        Me.Frame3.Controls.Add(Me.IDS_COUPLE)
        Me.Frame3.Controls.Add(Me.IDS_VDIV1)
        Me.Frame3.Controls.Add(Me.IDS_WAVESTATUS)
        Me.Frame3.Controls.Add(Me.Label13)
        Me.Frame3.Controls.Add(Me.Label12)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 337)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(313, 152)
        Me.Frame3.TabIndex = 29
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "波形転送"
        '
        'IDB_CSVSAVE
        '
        Me.IDB_CSVSAVE.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_CSVSAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_CSVSAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_CSVSAVE.Location = New System.Drawing.Point(232, 123)
        Me.IDB_CSVSAVE.Name = "IDB_CSVSAVE"
        Me.IDB_CSVSAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_CSVSAVE.Size = New System.Drawing.Size(73, 22)
        Me.IDB_CSVSAVE.TabIndex = 42
        Me.IDB_CSVSAVE.Text = "CSV保存"
        Me.IDB_CSVSAVE.UseVisualStyleBackColor = False
        '
        'IDB_WAVE
        '
        Me.IDB_WAVE.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_WAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_WAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_WAVE.Location = New System.Drawing.Point(200, 100)
        Me.IDB_WAVE.Name = "IDB_WAVE"
        Me.IDB_WAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_WAVE.Size = New System.Drawing.Size(105, 21)
        Me.IDB_WAVE.TabIndex = 41
        Me.IDB_WAVE.Text = "波形書込->転送"
        Me.IDB_WAVE.UseVisualStyleBackColor = False
        '
        'IDE_DATLENGTH
        '
        Me.IDE_DATLENGTH.AcceptsReturn = True
        Me.IDE_DATLENGTH.BackColor = System.Drawing.SystemColors.Window
        Me.IDE_DATLENGTH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_DATLENGTH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_DATLENGTH.Location = New System.Drawing.Point(216, 24)
        Me.IDE_DATLENGTH.MaxLength = 0
        Me.IDE_DATLENGTH.Name = "IDE_DATLENGTH"
        Me.IDE_DATLENGTH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_DATLENGTH.Size = New System.Drawing.Size(57, 19)
        Me.IDE_DATLENGTH.TabIndex = 33
        Me.IDE_DATLENGTH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IDE_STATADRS
        '
        Me.IDE_STATADRS.AcceptsReturn = True
        Me.IDE_STATADRS.BackColor = System.Drawing.SystemColors.Window
        Me.IDE_STATADRS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_STATADRS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_STATADRS.Location = New System.Drawing.Point(72, 24)
        Me.IDE_STATADRS.MaxLength = 0
        Me.IDE_STATADRS.Name = "IDE_STATADRS"
        Me.IDE_STATADRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_STATADRS.Size = New System.Drawing.Size(57, 19)
        Me.IDE_STATADRS.TabIndex = 32
        Me.IDE_STATADRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(143, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(42, 25)
        Me.Label17.TabIndex = 44
        Me.Label17.Text = "CH2 V/div："
        '
        'IDS_VDIV2
        '
        Me.IDS_VDIV2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IDS_VDIV2.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_VDIV2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_VDIV2.Location = New System.Drawing.Point(192, 56)
        Me.IDS_VDIV2.Name = "IDS_VDIV2"
        Me.IDS_VDIV2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_VDIV2.Size = New System.Drawing.Size(89, 17)
        Me.IDS_VDIV2.TabIndex = 43
        Me.IDS_VDIV2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(10, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(39, 17)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "s/div："
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(136, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(57, 17)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Coupling："
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(41, 33)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "CH1 V/div："
        '
        'IDS_TDIV
        '
        Me.IDS_TDIV.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IDS_TDIV.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_TDIV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_TDIV.Location = New System.Drawing.Point(56, 80)
        Me.IDS_TDIV.Name = "IDS_TDIV"
        Me.IDS_TDIV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_TDIV.Size = New System.Drawing.Size(81, 17)
        Me.IDS_TDIV.TabIndex = 37
        Me.IDS_TDIV.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'IDS_COUPLE
        '
        Me.IDS_COUPLE.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IDS_COUPLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_COUPLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_COUPLE.Location = New System.Drawing.Point(194, 80)
        Me.IDS_COUPLE.Name = "IDS_COUPLE"
        Me.IDS_COUPLE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_COUPLE.Size = New System.Drawing.Size(87, 17)
        Me.IDS_COUPLE.TabIndex = 36
        Me.IDS_COUPLE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'IDS_VDIV1
        '
        Me.IDS_VDIV1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IDS_VDIV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_VDIV1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_VDIV1.Location = New System.Drawing.Point(56, 56)
        Me.IDS_VDIV1.Name = "IDS_VDIV1"
        Me.IDS_VDIV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_VDIV1.Size = New System.Drawing.Size(81, 17)
        Me.IDS_VDIV1.TabIndex = 35
        Me.IDS_VDIV1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'IDS_WAVESTATUS
        '
        Me.IDS_WAVESTATUS.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_WAVESTATUS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDS_WAVESTATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_WAVESTATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_WAVESTATUS.Location = New System.Drawing.Point(8, 120)
        Me.IDS_WAVESTATUS.Name = "IDS_WAVESTATUS"
        Me.IDS_WAVESTATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_WAVESTATUS.Size = New System.Drawing.Size(185, 17)
        Me.IDS_WAVESTATUS.TabIndex = 34
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(144, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(65, 17)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "転送ﾃﾞｰﾀ長"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(65, 17)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "開始ｱﾄﾞﾚｽ"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.IDB_MEAS)
        Me.Frame2.Controls.Add(Me.IDE_MAX)
        Me.Frame2.Controls.Add(Me.IDE_MIN)
        Me.Frame2.Controls.Add(Me.IDC_TYPE)
        Me.Frame2.Controls.Add(Me.IDC_CH)
        Me.Frame2.Controls.Add(Me.IDC_ABCD)
        Me.Frame2.Controls.Add(Me.IDS_MEASTATUS)
        Me.Frame2.Controls.Add(Me.IDS_RESULT)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 189)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(313, 144)
        Me.Frame2.TabIndex = 14
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "自動測定"
        '
        'IDB_MEAS
        '
        Me.IDB_MEAS.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_MEAS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_MEAS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_MEAS.Location = New System.Drawing.Point(240, 108)
        Me.IDB_MEAS.Name = "IDB_MEAS"
        Me.IDB_MEAS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_MEAS.Size = New System.Drawing.Size(65, 23)
        Me.IDB_MEAS.TabIndex = 28
        Me.IDB_MEAS.Text = "測定実行"
        Me.IDB_MEAS.UseVisualStyleBackColor = False
        '
        'IDE_MAX
        '
        Me.IDE_MAX.AcceptsReturn = True
        Me.IDE_MAX.BackColor = System.Drawing.SystemColors.Window
        Me.IDE_MAX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_MAX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_MAX.Location = New System.Drawing.Point(264, 48)
        Me.IDE_MAX.MaxLength = 0
        Me.IDE_MAX.Name = "IDE_MAX"
        Me.IDE_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_MAX.Size = New System.Drawing.Size(41, 19)
        Me.IDE_MAX.TabIndex = 25
        Me.IDE_MAX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IDE_MIN
        '
        Me.IDE_MIN.AcceptsReturn = True
        Me.IDE_MIN.BackColor = System.Drawing.SystemColors.Window
        Me.IDE_MIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_MIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_MIN.Location = New System.Drawing.Point(208, 48)
        Me.IDE_MIN.MaxLength = 0
        Me.IDE_MIN.Name = "IDE_MIN"
        Me.IDE_MIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_MIN.Size = New System.Drawing.Size(41, 19)
        Me.IDE_MIN.TabIndex = 23
        Me.IDE_MIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IDC_TYPE
        '
        Me.IDC_TYPE.BackColor = System.Drawing.SystemColors.Window
        Me.IDC_TYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDC_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IDC_TYPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDC_TYPE.Items.AddRange(New Object() {"OFF", "TR", "TF", "VRMS", "VMEAN", "FREAQ", "PERIOD", "+PW", "-PW", "DUTY", "+PEAK", "-PEAK", "P-P", "TOP", "BASE", "T-B", "SKEW", "DELTAT"})
        Me.IDC_TYPE.Location = New System.Drawing.Point(208, 24)
        Me.IDC_TYPE.Name = "IDC_TYPE"
        Me.IDC_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDC_TYPE.Size = New System.Drawing.Size(97, 20)
        Me.IDC_TYPE.TabIndex = 22
        '
        'IDC_CH
        '
        Me.IDC_CH.BackColor = System.Drawing.SystemColors.Window
        Me.IDC_CH.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDC_CH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IDC_CH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDC_CH.Items.AddRange(New Object() {"CH1", "CH2", "CH3", "CH4", "CH1&2", "CH3&4", "CH1&3", "NON"})
        Me.IDC_CH.Location = New System.Drawing.Point(64, 48)
        Me.IDC_CH.Name = "IDC_CH"
        Me.IDC_CH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDC_CH.Size = New System.Drawing.Size(73, 20)
        Me.IDC_CH.TabIndex = 21
        '
        'IDC_ABCD
        '
        Me.IDC_ABCD.BackColor = System.Drawing.SystemColors.Window
        Me.IDC_ABCD.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDC_ABCD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IDC_ABCD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDC_ABCD.Items.AddRange(New Object() {"A", "B", "C", "D"})
        Me.IDC_ABCD.Location = New System.Drawing.Point(64, 24)
        Me.IDC_ABCD.Name = "IDC_ABCD"
        Me.IDC_ABCD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDC_ABCD.Size = New System.Drawing.Size(49, 20)
        Me.IDC_ABCD.TabIndex = 20
        '
        'IDS_MEASTATUS
        '
        Me.IDS_MEASTATUS.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_MEASTATUS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDS_MEASTATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_MEASTATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_MEASTATUS.Location = New System.Drawing.Point(8, 112)
        Me.IDS_MEASTATUS.Name = "IDS_MEASTATUS"
        Me.IDS_MEASTATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_MEASTATUS.Size = New System.Drawing.Size(225, 17)
        Me.IDS_MEASTATUS.TabIndex = 27
        '
        'IDS_RESULT
        '
        Me.IDS_RESULT.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_RESULT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDS_RESULT.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_RESULT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_RESULT.Location = New System.Drawing.Point(64, 88)
        Me.IDS_RESULT.Name = "IDS_RESULT"
        Me.IDS_RESULT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_RESULT.Size = New System.Drawing.Size(241, 17)
        Me.IDS_RESULT.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(248, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(17, 17)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "～"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(65, 17)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "測定結果"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(146, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(55, 33)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "測定範囲　  (div)"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(146, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(55, 17)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "測定種別"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(50, 18)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "測定CH"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(33, 17)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "項目"
        '
        'IDCANCEL
        '
        Me.IDCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.IDCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDCANCEL.Location = New System.Drawing.Point(224, 43)
        Me.IDCANCEL.Name = "IDCANCEL"
        Me.IDCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDCANCEL.Size = New System.Drawing.Size(81, 25)
        Me.IDCANCEL.TabIndex = 6
        Me.IDCANCEL.Text = "ﾌﾟﾛｸﾞﾗﾑ終了"
        Me.IDCANCEL.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.IDB_TXDATA)
        Me.Frame1.Controls.Add(Me.IDC_TXDATA)
        Me.Frame1.Controls.Add(Me.IDS_RXDATA)
        Me.Frame1.Controls.Add(Me.IDE_TXDATA)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 66)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(313, 121)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "ｺﾏﾝﾄﾞ・ｸｴﾘ送信"
        '
        'IDB_TXDATA
        '
        Me.IDB_TXDATA.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_TXDATA.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_TXDATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_TXDATA.Location = New System.Drawing.Point(232, 95)
        Me.IDB_TXDATA.Name = "IDB_TXDATA"
        Me.IDB_TXDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_TXDATA.Size = New System.Drawing.Size(65, 23)
        Me.IDB_TXDATA.TabIndex = 13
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
        'IDS_RXDATA
        '
        Me.IDS_RXDATA.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_RXDATA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDS_RXDATA.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_RXDATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_RXDATA.Location = New System.Drawing.Point(80, 72)
        Me.IDS_RXDATA.Name = "IDS_RXDATA"
        Me.IDS_RXDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_RXDATA.Size = New System.Drawing.Size(225, 17)
        Me.IDS_RXDATA.TabIndex = 12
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
        Me.IDE_GPADRS.Location = New System.Drawing.Point(128, 41)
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
        Me.IDB_INIT.Location = New System.Drawing.Point(224, 17)
        Me.IDB_INIT.Name = "IDB_INIT"
        Me.IDB_INIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_INIT.Size = New System.Drawing.Size(81, 25)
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
        Me.IDE_MYADRS.Location = New System.Drawing.Point(128, 25)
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
        Me.Label2.Location = New System.Drawing.Point(8, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(129, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "DS-8812 GPIB ｱﾄﾞﾚｽ"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(117, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "PCI20 GPIB ｱﾄﾞﾚｽ"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.File})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(326, 24)
        Me.MainMenu1.TabIndex = 46
        '
        'File
        '
        Me.File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Pend})
        Me.File.Name = "File"
        Me.File.Size = New System.Drawing.Size(61, 20)
        Me.File.Text = "ﾌｧｲﾙ(&F)"
        '
        'Pend
        '
        Me.Pend.Name = "Pend"
        Me.Pend.Size = New System.Drawing.Size(174, 22)
        Me.Pend.Text = "ﾌﾟﾛｸﾞﾗﾑの終了(&E)"
        '
        'PCIGPIBAX
        '
        Me.PCIGPIBAX.Enabled = True
        Me.PCIGPIBAX.Location = New System.Drawing.Point(183, 18)
        Me.PCIGPIBAX.Name = "PCIGPIBAX"
        Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PCIGPIBAX.Size = New System.Drawing.Size(35, 40)
        Me.PCIGPIBAX.TabIndex = 47
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(326, 491)
        Me.Controls.Add(Me.PCIGPIBAX)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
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
        Me.Text = "岩通DS-8812制御ｻﾝﾌﾟﾙﾌﾟﾛｸﾞﾗﾑ"
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

    Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
End Class
