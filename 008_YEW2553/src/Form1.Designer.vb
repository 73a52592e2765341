Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
#Region "Windows Form デザイナーで生成されたコード"
    'Form は、コンポーネント一覧に後処理を実行するために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'このフォームは Windows Form デザイナーで必要です。
    Private components As System.ComponentModel.IContainer
    'Windows Form デザイナーを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.SweepDown = New System.Windows.Forms.RadioButton
        Me.SweepUp = New System.Windows.Forms.RadioButton
        Me.SweepOFF = New System.Windows.Forms.Button
        Me.SweepON = New System.Windows.Forms.Button
        Me.SweepEndData = New System.Windows.Forms.TextBox
        Me.SweepInputData = New System.Windows.Forms.TextBox
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.SweepMinusPolarity = New System.Windows.Forms.RadioButton
        Me.SweepPlusPolarity = New System.Windows.Forms.RadioButton
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.Sweep100mA = New System.Windows.Forms.RadioButton
        Me.Sweep10mA = New System.Windows.Forms.RadioButton
        Me.Sweep1mA = New System.Windows.Forms.RadioButton
        Me.Sweep10V = New System.Windows.Forms.RadioButton
        Me.Sweep1V = New System.Windows.Forms.RadioButton
        Me.Sweep100mV = New System.Windows.Forms.RadioButton
        Me.Sweep10mV = New System.Windows.Forms.RadioButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Cancel = New System.Windows.Forms.Button
        Me.InData = New System.Windows.Forms.TextBox
        Me.YEW2553ON = New System.Windows.Forms.Button
        Me.YEW2553OFF = New System.Windows.Forms.Button
        Me.Msg = New System.Windows.Forms.TextBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Range100mA = New System.Windows.Forms.RadioButton
        Me.Range10mA = New System.Windows.Forms.RadioButton
        Me.Range1mA = New System.Windows.Forms.RadioButton
        Me.Range10V = New System.Windows.Forms.RadioButton
        Me.Range1V = New System.Windows.Forms.RadioButton
        Me.Range100mV = New System.Windows.Forms.RadioButton
        Me.Range10mV = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GpibClear = New System.Windows.Forms.Button
        Me.YEW2553GpAddress = New System.Windows.Forms.TextBox
        Me.MyGpAddress = New System.Windows.Forms.TextBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.PlusPolarity = New System.Windows.Forms.RadioButton
        Me.MinusPolarity = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Line2 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.SweepDown)
        Me.Frame5.Controls.Add(Me.SweepUp)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(240, 304)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(201, 41)
        Me.Frame5.TabIndex = 46
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "スイープ方向設定"
        '
        'SweepDown
        '
        Me.SweepDown.BackColor = System.Drawing.SystemColors.Control
        Me.SweepDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.SweepDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SweepDown.Location = New System.Drawing.Point(96, 16)
        Me.SweepDown.Name = "SweepDown"
        Me.SweepDown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SweepDown.Size = New System.Drawing.Size(97, 17)
        Me.SweepDown.TabIndex = 48
        Me.SweepDown.TabStop = True
        Me.SweepDown.Text = "ｽｲｰﾌﾟDOWN"
        Me.SweepDown.UseVisualStyleBackColor = False
        '
        'SweepUp
        '
        Me.SweepUp.BackColor = System.Drawing.SystemColors.Control
        Me.SweepUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.SweepUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SweepUp.Location = New System.Drawing.Point(16, 16)
        Me.SweepUp.Name = "SweepUp"
        Me.SweepUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SweepUp.Size = New System.Drawing.Size(73, 17)
        Me.SweepUp.TabIndex = 47
        Me.SweepUp.TabStop = True
        Me.SweepUp.Text = "ｽｲｰﾌﾟUP"
        Me.SweepUp.UseVisualStyleBackColor = False
        '
        'SweepOFF
        '
        Me.SweepOFF.BackColor = System.Drawing.SystemColors.Control
        Me.SweepOFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.SweepOFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SweepOFF.Location = New System.Drawing.Point(352, 408)
        Me.SweepOFF.Name = "SweepOFF"
        Me.SweepOFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SweepOFF.Size = New System.Drawing.Size(73, 25)
        Me.SweepOFF.TabIndex = 34
        Me.SweepOFF.Text = "出力OFF"
        Me.SweepOFF.UseVisualStyleBackColor = False
        '
        'SweepON
        '
        Me.SweepON.BackColor = System.Drawing.SystemColors.Control
        Me.SweepON.Cursor = System.Windows.Forms.Cursors.Default
        Me.SweepON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SweepON.Location = New System.Drawing.Point(256, 408)
        Me.SweepON.Name = "SweepON"
        Me.SweepON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SweepON.Size = New System.Drawing.Size(73, 25)
        Me.SweepON.TabIndex = 33
        Me.SweepON.Text = "出力ON"
        Me.SweepON.UseVisualStyleBackColor = False
        '
        'SweepEndData
        '
        Me.SweepEndData.AcceptsReturn = True
        Me.SweepEndData.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.SweepEndData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SweepEndData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SweepEndData.Location = New System.Drawing.Point(400, 360)
        Me.SweepEndData.MaxLength = 0
        Me.SweepEndData.Name = "SweepEndData"
        Me.SweepEndData.ReadOnly = True
        Me.SweepEndData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SweepEndData.Size = New System.Drawing.Size(41, 19)
        Me.SweepEndData.TabIndex = 32
        Me.SweepEndData.Text = "Text6"
        Me.SweepEndData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SweepInputData
        '
        Me.SweepInputData.AcceptsReturn = True
        Me.SweepInputData.BackColor = System.Drawing.SystemColors.Window
        Me.SweepInputData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SweepInputData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SweepInputData.Location = New System.Drawing.Point(296, 360)
        Me.SweepInputData.MaxLength = 0
        Me.SweepInputData.Name = "SweepInputData"
        Me.SweepInputData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SweepInputData.Size = New System.Drawing.Size(41, 19)
        Me.SweepInputData.TabIndex = 30
        Me.SweepInputData.Text = "Text5"
        Me.SweepInputData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.SweepMinusPolarity)
        Me.Frame4.Controls.Add(Me.SweepPlusPolarity)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(240, 256)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(201, 41)
        Me.Frame4.TabIndex = 28
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "極性設定"
        '
        'SweepMinusPolarity
        '
        Me.SweepMinusPolarity.BackColor = System.Drawing.SystemColors.Control
        Me.SweepMinusPolarity.Cursor = System.Windows.Forms.Cursors.Default
        Me.SweepMinusPolarity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SweepMinusPolarity.Location = New System.Drawing.Point(112, 16)
        Me.SweepMinusPolarity.Name = "SweepMinusPolarity"
        Me.SweepMinusPolarity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SweepMinusPolarity.Size = New System.Drawing.Size(73, 17)
        Me.SweepMinusPolarity.TabIndex = 45
        Me.SweepMinusPolarity.TabStop = True
        Me.SweepMinusPolarity.Text = "－極性"
        Me.SweepMinusPolarity.UseVisualStyleBackColor = False
        '
        'SweepPlusPolarity
        '
        Me.SweepPlusPolarity.BackColor = System.Drawing.SystemColors.Control
        Me.SweepPlusPolarity.Cursor = System.Windows.Forms.Cursors.Default
        Me.SweepPlusPolarity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SweepPlusPolarity.Location = New System.Drawing.Point(24, 16)
        Me.SweepPlusPolarity.Name = "SweepPlusPolarity"
        Me.SweepPlusPolarity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SweepPlusPolarity.Size = New System.Drawing.Size(81, 17)
        Me.SweepPlusPolarity.TabIndex = 44
        Me.SweepPlusPolarity.TabStop = True
        Me.SweepPlusPolarity.Text = "＋極性"
        Me.SweepPlusPolarity.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Sweep100mA)
        Me.Frame3.Controls.Add(Me.Sweep10mA)
        Me.Frame3.Controls.Add(Me.Sweep1mA)
        Me.Frame3.Controls.Add(Me.Sweep10V)
        Me.Frame3.Controls.Add(Me.Sweep1V)
        Me.Frame3.Controls.Add(Me.Sweep100mV)
        Me.Frame3.Controls.Add(Me.Sweep10mV)
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(240, 112)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(201, 137)
        Me.Frame3.TabIndex = 27
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "YEW2553 スイープ出力設定"
        '
        'Sweep100mA
        '
        Me.Sweep100mA.BackColor = System.Drawing.SystemColors.Control
        Me.Sweep100mA.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sweep100mA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sweep100mA.Location = New System.Drawing.Point(24, 112)
        Me.Sweep100mA.Name = "Sweep100mA"
        Me.Sweep100mA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sweep100mA.Size = New System.Drawing.Size(81, 17)
        Me.Sweep100mA.TabIndex = 43
        Me.Sweep100mA.TabStop = True
        Me.Sweep100mA.Text = "100mAﾚﾝｼﾞ"
        Me.Sweep100mA.UseVisualStyleBackColor = False
        '
        'Sweep10mA
        '
        Me.Sweep10mA.BackColor = System.Drawing.SystemColors.Control
        Me.Sweep10mA.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sweep10mA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sweep10mA.Location = New System.Drawing.Point(112, 96)
        Me.Sweep10mA.Name = "Sweep10mA"
        Me.Sweep10mA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sweep10mA.Size = New System.Drawing.Size(81, 17)
        Me.Sweep10mA.TabIndex = 42
        Me.Sweep10mA.TabStop = True
        Me.Sweep10mA.Text = "10mAﾚﾝｼﾞ"
        Me.Sweep10mA.UseVisualStyleBackColor = False
        '
        'Sweep1mA
        '
        Me.Sweep1mA.BackColor = System.Drawing.SystemColors.Control
        Me.Sweep1mA.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sweep1mA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sweep1mA.Location = New System.Drawing.Point(24, 96)
        Me.Sweep1mA.Name = "Sweep1mA"
        Me.Sweep1mA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sweep1mA.Size = New System.Drawing.Size(81, 17)
        Me.Sweep1mA.TabIndex = 41
        Me.Sweep1mA.TabStop = True
        Me.Sweep1mA.Text = "1mAﾚﾝｼﾞ"
        Me.Sweep1mA.UseVisualStyleBackColor = False
        '
        'Sweep10V
        '
        Me.Sweep10V.BackColor = System.Drawing.SystemColors.Control
        Me.Sweep10V.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sweep10V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sweep10V.Location = New System.Drawing.Point(112, 56)
        Me.Sweep10V.Name = "Sweep10V"
        Me.Sweep10V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sweep10V.Size = New System.Drawing.Size(81, 17)
        Me.Sweep10V.TabIndex = 39
        Me.Sweep10V.TabStop = True
        Me.Sweep10V.Text = "10Vﾚﾝｼﾞ"
        Me.Sweep10V.UseVisualStyleBackColor = False
        '
        'Sweep1V
        '
        Me.Sweep1V.BackColor = System.Drawing.SystemColors.Control
        Me.Sweep1V.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sweep1V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sweep1V.Location = New System.Drawing.Point(24, 56)
        Me.Sweep1V.Name = "Sweep1V"
        Me.Sweep1V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sweep1V.Size = New System.Drawing.Size(81, 17)
        Me.Sweep1V.TabIndex = 38
        Me.Sweep1V.TabStop = True
        Me.Sweep1V.Text = "1Vﾚﾝｼﾞ"
        Me.Sweep1V.UseVisualStyleBackColor = False
        '
        'Sweep100mV
        '
        Me.Sweep100mV.BackColor = System.Drawing.SystemColors.Control
        Me.Sweep100mV.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sweep100mV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sweep100mV.Location = New System.Drawing.Point(112, 40)
        Me.Sweep100mV.Name = "Sweep100mV"
        Me.Sweep100mV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sweep100mV.Size = New System.Drawing.Size(81, 17)
        Me.Sweep100mV.TabIndex = 37
        Me.Sweep100mV.TabStop = True
        Me.Sweep100mV.Text = "100mVﾚﾝｼﾞ"
        Me.Sweep100mV.UseVisualStyleBackColor = False
        '
        'Sweep10mV
        '
        Me.Sweep10mV.BackColor = System.Drawing.SystemColors.Control
        Me.Sweep10mV.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sweep10mV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sweep10mV.Location = New System.Drawing.Point(24, 40)
        Me.Sweep10mV.Name = "Sweep10mV"
        Me.Sweep10mV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sweep10mV.Size = New System.Drawing.Size(81, 17)
        Me.Sweep10mV.TabIndex = 35
        Me.Sweep10mV.TabStop = True
        Me.Sweep10mV.Text = "10mVﾚﾝｼﾞ"
        Me.Sweep10mV.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(16, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(81, 17)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "電流ﾚﾝｼﾞ設定"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(81, 17)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "電圧ﾚﾝｼﾞ設定"
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.SystemColors.Control
        Me.Cancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cancel.Location = New System.Drawing.Point(376, 440)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cancel.Size = New System.Drawing.Size(73, 25)
        Me.Cancel.TabIndex = 26
        Me.Cancel.Text = "終了"
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'InData
        '
        Me.InData.AcceptsReturn = True
        Me.InData.BackColor = System.Drawing.SystemColors.Window
        Me.InData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.InData.Location = New System.Drawing.Point(80, 312)
        Me.InData.MaxLength = 0
        Me.InData.Name = "InData"
        Me.InData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InData.Size = New System.Drawing.Size(97, 19)
        Me.InData.TabIndex = 24
        Me.InData.Text = "Text3"
        Me.InData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'YEW2553ON
        '
        Me.YEW2553ON.BackColor = System.Drawing.SystemColors.Control
        Me.YEW2553ON.Cursor = System.Windows.Forms.Cursors.Default
        Me.YEW2553ON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YEW2553ON.Location = New System.Drawing.Point(40, 336)
        Me.YEW2553ON.Name = "YEW2553ON"
        Me.YEW2553ON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YEW2553ON.Size = New System.Drawing.Size(73, 25)
        Me.YEW2553ON.TabIndex = 23
        Me.YEW2553ON.Text = "出力ON"
        Me.YEW2553ON.UseVisualStyleBackColor = False
        '
        'YEW2553OFF
        '
        Me.YEW2553OFF.BackColor = System.Drawing.SystemColors.Control
        Me.YEW2553OFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.YEW2553OFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YEW2553OFF.Location = New System.Drawing.Point(136, 336)
        Me.YEW2553OFF.Name = "YEW2553OFF"
        Me.YEW2553OFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YEW2553OFF.Size = New System.Drawing.Size(73, 25)
        Me.YEW2553OFF.TabIndex = 22
        Me.YEW2553OFF.Text = "出力OFF"
        Me.YEW2553OFF.UseVisualStyleBackColor = False
        '
        'Msg
        '
        Me.Msg.AcceptsReturn = True
        Me.Msg.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Msg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Msg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Msg.Location = New System.Drawing.Point(24, 424)
        Me.Msg.MaxLength = 0
        Me.Msg.Name = "Msg"
        Me.Msg.ReadOnly = True
        Me.Msg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Msg.Size = New System.Drawing.Size(201, 19)
        Me.Msg.TabIndex = 17
        Me.Msg.Text = "Text4"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Range100mA)
        Me.Frame1.Controls.Add(Me.Range10mA)
        Me.Frame1.Controls.Add(Me.Range1mA)
        Me.Frame1.Controls.Add(Me.Range10V)
        Me.Frame1.Controls.Add(Me.Range1V)
        Me.Frame1.Controls.Add(Me.Range100mV)
        Me.Frame1.Controls.Add(Me.Range10mV)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(24, 112)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(201, 137)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "YEW2553 定電圧・電流出力設定"
        '
        'Range100mA
        '
        Me.Range100mA.BackColor = System.Drawing.SystemColors.Control
        Me.Range100mA.Cursor = System.Windows.Forms.Cursors.Default
        Me.Range100mA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Range100mA.Location = New System.Drawing.Point(24, 112)
        Me.Range100mA.Name = "Range100mA"
        Me.Range100mA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Range100mA.Size = New System.Drawing.Size(81, 17)
        Me.Range100mA.TabIndex = 15
        Me.Range100mA.TabStop = True
        Me.Range100mA.Text = "100mAﾚﾝｼﾞ"
        Me.Range100mA.UseVisualStyleBackColor = False
        '
        'Range10mA
        '
        Me.Range10mA.BackColor = System.Drawing.SystemColors.Control
        Me.Range10mA.Cursor = System.Windows.Forms.Cursors.Default
        Me.Range10mA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Range10mA.Location = New System.Drawing.Point(112, 96)
        Me.Range10mA.Name = "Range10mA"
        Me.Range10mA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Range10mA.Size = New System.Drawing.Size(73, 17)
        Me.Range10mA.TabIndex = 14
        Me.Range10mA.TabStop = True
        Me.Range10mA.Text = "10mAﾚﾝｼﾞ"
        Me.Range10mA.UseVisualStyleBackColor = False
        '
        'Range1mA
        '
        Me.Range1mA.BackColor = System.Drawing.SystemColors.Control
        Me.Range1mA.Cursor = System.Windows.Forms.Cursors.Default
        Me.Range1mA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Range1mA.Location = New System.Drawing.Point(24, 96)
        Me.Range1mA.Name = "Range1mA"
        Me.Range1mA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Range1mA.Size = New System.Drawing.Size(81, 17)
        Me.Range1mA.TabIndex = 13
        Me.Range1mA.TabStop = True
        Me.Range1mA.Text = "1mAﾚﾝｼﾞ"
        Me.Range1mA.UseVisualStyleBackColor = False
        '
        'Range10V
        '
        Me.Range10V.BackColor = System.Drawing.SystemColors.Control
        Me.Range10V.Cursor = System.Windows.Forms.Cursors.Default
        Me.Range10V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Range10V.Location = New System.Drawing.Point(112, 56)
        Me.Range10V.Name = "Range10V"
        Me.Range10V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Range10V.Size = New System.Drawing.Size(73, 17)
        Me.Range10V.TabIndex = 11
        Me.Range10V.TabStop = True
        Me.Range10V.Text = "10Vﾚﾝｼﾞ"
        Me.Range10V.UseVisualStyleBackColor = False
        '
        'Range1V
        '
        Me.Range1V.BackColor = System.Drawing.SystemColors.Control
        Me.Range1V.Cursor = System.Windows.Forms.Cursors.Default
        Me.Range1V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Range1V.Location = New System.Drawing.Point(24, 56)
        Me.Range1V.Name = "Range1V"
        Me.Range1V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Range1V.Size = New System.Drawing.Size(65, 17)
        Me.Range1V.TabIndex = 10
        Me.Range1V.TabStop = True
        Me.Range1V.Text = "1Vﾚﾝｼﾞ"
        Me.Range1V.UseVisualStyleBackColor = False
        '
        'Range100mV
        '
        Me.Range100mV.BackColor = System.Drawing.SystemColors.Control
        Me.Range100mV.Cursor = System.Windows.Forms.Cursors.Default
        Me.Range100mV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Range100mV.Location = New System.Drawing.Point(112, 40)
        Me.Range100mV.Name = "Range100mV"
        Me.Range100mV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Range100mV.Size = New System.Drawing.Size(81, 17)
        Me.Range100mV.TabIndex = 9
        Me.Range100mV.TabStop = True
        Me.Range100mV.Text = "100mVﾚﾝｼﾞ"
        Me.Range100mV.UseVisualStyleBackColor = False
        '
        'Range10mV
        '
        Me.Range10mV.BackColor = System.Drawing.SystemColors.Control
        Me.Range10mV.Cursor = System.Windows.Forms.Cursors.Default
        Me.Range10mV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Range10mV.Location = New System.Drawing.Point(24, 40)
        Me.Range10mV.Name = "Range10mV"
        Me.Range10mV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Range10mV.Size = New System.Drawing.Size(82, 20)
        Me.Range10mV.TabIndex = 8
        Me.Range10mV.TabStop = True
        Me.Range10mV.Text = "10mVﾚﾝｼﾞ"
        Me.Range10mV.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(81, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "電流ﾚﾝｼﾞ設定"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(81, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "電圧ﾚﾝｼﾞ設定"
        '
        'GpibClear
        '
        Me.GpibClear.BackColor = System.Drawing.SystemColors.Control
        Me.GpibClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.GpibClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GpibClear.Location = New System.Drawing.Point(168, 64)
        Me.GpibClear.Name = "GpibClear"
        Me.GpibClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GpibClear.Size = New System.Drawing.Size(113, 25)
        Me.GpibClear.TabIndex = 5
        Me.GpibClear.Text = "GPIB 初期化"
        Me.GpibClear.UseVisualStyleBackColor = False
        '
        'YEW2553GpAddress
        '
        Me.YEW2553GpAddress.AcceptsReturn = True
        Me.YEW2553GpAddress.BackColor = System.Drawing.SystemColors.Window
        Me.YEW2553GpAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YEW2553GpAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YEW2553GpAddress.Location = New System.Drawing.Point(160, 32)
        Me.YEW2553GpAddress.MaxLength = 0
        Me.YEW2553GpAddress.Name = "YEW2553GpAddress"
        Me.YEW2553GpAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YEW2553GpAddress.Size = New System.Drawing.Size(25, 19)
        Me.YEW2553GpAddress.TabIndex = 4
        Me.YEW2553GpAddress.Text = "Text1"
        Me.YEW2553GpAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MyGpAddress
        '
        Me.MyGpAddress.AcceptsReturn = True
        Me.MyGpAddress.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.MyGpAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MyGpAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MyGpAddress.Location = New System.Drawing.Point(280, 32)
        Me.MyGpAddress.MaxLength = 0
        Me.MyGpAddress.Name = "MyGpAddress"
        Me.MyGpAddress.ReadOnly = True
        Me.MyGpAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MyGpAddress.Size = New System.Drawing.Size(25, 19)
        Me.MyGpAddress.TabIndex = 3
        Me.MyGpAddress.Text = "Text2"
        Me.MyGpAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.PlusPolarity)
        Me.Frame2.Controls.Add(Me.MinusPolarity)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(24, 256)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(201, 41)
        Me.Frame2.TabIndex = 18
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "極性設定"
        '
        'PlusPolarity
        '
        Me.PlusPolarity.BackColor = System.Drawing.SystemColors.Control
        Me.PlusPolarity.Cursor = System.Windows.Forms.Cursors.Default
        Me.PlusPolarity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PlusPolarity.Location = New System.Drawing.Point(24, 16)
        Me.PlusPolarity.Name = "PlusPolarity"
        Me.PlusPolarity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PlusPolarity.Size = New System.Drawing.Size(65, 20)
        Me.PlusPolarity.TabIndex = 20
        Me.PlusPolarity.TabStop = True
        Me.PlusPolarity.Text = "＋極性"
        Me.PlusPolarity.UseVisualStyleBackColor = False
        '
        'MinusPolarity
        '
        Me.MinusPolarity.BackColor = System.Drawing.SystemColors.Control
        Me.MinusPolarity.Cursor = System.Windows.Forms.Cursors.Default
        Me.MinusPolarity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MinusPolarity.Location = New System.Drawing.Point(112, 16)
        Me.MinusPolarity.Name = "MinusPolarity"
        Me.MinusPolarity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MinusPolarity.Size = New System.Drawing.Size(57, 17)
        Me.MinusPolarity.TabIndex = 19
        Me.MinusPolarity.TabStop = True
        Me.MinusPolarity.Text = "－極性"
        Me.MinusPolarity.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(57, 17)
        Me.Label4.TabIndex = 21
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.Desktop
        Me.Line2.Location = New System.Drawing.Point(81, 168)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(76, 1)
        Me.Line2.TabIndex = 47
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(152, 384)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(297, 17)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "終了値は、ｽｲｰﾌﾟUP：ﾚﾝｼﾞMax、ｽｲｰﾌﾟDOWN：0になります"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(352, 360)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(49, 17)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "終了値："
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(248, 360)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(49, 17)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "開始値："
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(32, 312)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(49, 18)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "出力値："
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(24, 408)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(57, 17)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "各ｺﾏﾝﾄﾞ"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(248, 16)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(97, 17)
        Me._Label1_1.TabIndex = 2
        Me._Label1_1.Text = "PCI-GPIB ｱﾄﾞﾚｽ"
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(114, 16)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(119, 17)
        Me._Label1_0.TabIndex = 1
        Me._Label1_0.Text = "YEW2553 GPIBｱﾄﾞﾚｽ"
        '
        'PCIGPIBAX
        '
        Me.PCIGPIBAX.Enabled = True
        Me.PCIGPIBAX.Location = New System.Drawing.Point(350, 38)
        Me.PCIGPIBAX.Name = "PCIGPIBAX"
        Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PCIGPIBAX.Size = New System.Drawing.Size(100, 50)
        Me.PCIGPIBAX.TabIndex = 50
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(463, 478)
        Me.Controls.Add(Me.PCIGPIBAX)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.SweepOFF)
        Me.Controls.Add(Me.SweepON)
        Me.Controls.Add(Me.SweepEndData)
        Me.Controls.Add(Me.SweepInputData)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.InData)
        Me.Controls.Add(Me.YEW2553ON)
        Me.Controls.Add(Me.YEW2553OFF)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.GpibClear)
        Me.Controls.Add(Me.YEW2553GpAddress)
        Me.Controls.Add(Me.MyGpAddress)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._Label1_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.ScrollBar
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "YEW2553 (VB)SAMPLE"
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents SweepDown As System.Windows.Forms.RadioButton
    Public WithEvents SweepUp As System.Windows.Forms.RadioButton
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents SweepOFF As System.Windows.Forms.Button
    Public WithEvents SweepON As System.Windows.Forms.Button
    Public WithEvents SweepEndData As System.Windows.Forms.TextBox
    Public WithEvents SweepInputData As System.Windows.Forms.TextBox
    Public WithEvents SweepMinusPolarity As System.Windows.Forms.RadioButton
    Public WithEvents SweepPlusPolarity As System.Windows.Forms.RadioButton
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents Sweep100mA As System.Windows.Forms.RadioButton
    Public WithEvents Sweep10mA As System.Windows.Forms.RadioButton
    Public WithEvents Sweep1mA As System.Windows.Forms.RadioButton
    Public WithEvents Sweep10V As System.Windows.Forms.RadioButton
    Public WithEvents Sweep1V As System.Windows.Forms.RadioButton
    Public WithEvents Sweep100mV As System.Windows.Forms.RadioButton
    Public WithEvents Sweep10mV As System.Windows.Forms.RadioButton
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Cancel As System.Windows.Forms.Button
    Public WithEvents InData As System.Windows.Forms.TextBox
    Public WithEvents YEW2553ON As System.Windows.Forms.Button
    Public WithEvents YEW2553OFF As System.Windows.Forms.Button
    Public WithEvents Msg As System.Windows.Forms.TextBox
    Public WithEvents Range100mA As System.Windows.Forms.RadioButton
    Public WithEvents Range10mA As System.Windows.Forms.RadioButton
    Public WithEvents Range1mA As System.Windows.Forms.RadioButton
    Public WithEvents Range10V As System.Windows.Forms.RadioButton
    Public WithEvents Range1V As System.Windows.Forms.RadioButton
    Public WithEvents Range100mV As System.Windows.Forms.RadioButton
    Public WithEvents Range10mV As System.Windows.Forms.RadioButton
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents GpibClear As System.Windows.Forms.Button
    Public WithEvents YEW2553GpAddress As System.Windows.Forms.TextBox
    Public WithEvents MyGpAddress As System.Windows.Forms.TextBox
    Public WithEvents PlusPolarity As System.Windows.Forms.RadioButton
    Public WithEvents MinusPolarity As System.Windows.Forms.RadioButton
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
#End Region
End Class
