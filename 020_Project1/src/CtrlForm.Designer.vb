<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtrlForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents ComdInit As System.Windows.Forms.Button
    Public WithEvents TextSinMag As System.Windows.Forms.TextBox
    Public WithEvents TextSinFreq As System.Windows.Forms.TextBox
    Public WithEvents TextSampFreq As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents LabRange As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents GraphRect1 As System.Windows.Forms.PictureBox
    Public WithEvents RecvTimer As System.Windows.Forms.Timer
    Public WithEvents ComdExit As System.Windows.Forms.Button
    Public WithEvents ComdOutStart As System.Windows.Forms.Button
    Public WithEvents TextOtherGpAdrs As System.Windows.Forms.TextBox
    Public WithEvents TextMyGpAdrs As System.Windows.Forms.TextBox
    Public WithEvents _Label4_1 As System.Windows.Forms.Label
    Public WithEvents _Label4_0 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents IDS_STATUS As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents LabCount As System.Windows.Forms.Label
    Public WithEvents LabOutData As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtrlForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComdInit = New System.Windows.Forms.Button
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.TextSinMag = New System.Windows.Forms.TextBox
        Me.TextSinFreq = New System.Windows.Forms.TextBox
        Me.TextSampFreq = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.LabRange = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GraphRect1 = New System.Windows.Forms.PictureBox
        Me.RecvTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ComdExit = New System.Windows.Forms.Button
        Me.ComdOutStart = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.TextOtherGpAdrs = New System.Windows.Forms.TextBox
        Me.TextMyGpAdrs = New System.Windows.Forms.TextBox
        Me._Label4_1 = New System.Windows.Forms.Label
        Me._Label4_0 = New System.Windows.Forms.Label
        Me.IDS_STATUS = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.LabCount = New System.Windows.Forms.Label
        Me.LabOutData = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
        Me.Frame3.SuspendLayout()
        CType(Me.GraphRect1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComdInit
        '
        Me.ComdInit.BackColor = System.Drawing.SystemColors.Control
        Me.ComdInit.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComdInit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComdInit.Location = New System.Drawing.Point(240, 308)
        Me.ComdInit.Name = "ComdInit"
        Me.ComdInit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComdInit.Size = New System.Drawing.Size(83, 25)
        Me.ComdInit.TabIndex = 4
        Me.ComdInit.Text = "GPIB初期化"
        Me.ComdInit.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.TextSinMag)
        Me.Frame3.Controls.Add(Me.TextSinFreq)
        Me.Frame3.Controls.Add(Me.TextSampFreq)
        Me.Frame3.Controls.Add(Me.Label14)
        Me.Frame3.Controls.Add(Me.Label13)
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.LabRange)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(12, 152)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(189, 165)
        Me.Frame3.TabIndex = 9
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "出力正弦波設定"
        '
        'TextSinMag
        '
        Me.TextSinMag.AcceptsReturn = True
        Me.TextSinMag.BackColor = System.Drawing.SystemColors.Window
        Me.TextSinMag.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextSinMag.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextSinMag.Location = New System.Drawing.Point(90, 130)
        Me.TextSinMag.MaxLength = 5
        Me.TextSinMag.Name = "TextSinMag"
        Me.TextSinMag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextSinMag.Size = New System.Drawing.Size(61, 19)
        Me.TextSinMag.TabIndex = 22
        Me.TextSinMag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextSinFreq
        '
        Me.TextSinFreq.AcceptsReturn = True
        Me.TextSinFreq.BackColor = System.Drawing.SystemColors.Window
        Me.TextSinFreq.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextSinFreq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextSinFreq.Location = New System.Drawing.Point(90, 96)
        Me.TextSinFreq.MaxLength = 5
        Me.TextSinFreq.Name = "TextSinFreq"
        Me.TextSinFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextSinFreq.Size = New System.Drawing.Size(61, 19)
        Me.TextSinFreq.TabIndex = 21
        Me.TextSinFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextSampFreq
        '
        Me.TextSampFreq.AcceptsReturn = True
        Me.TextSampFreq.BackColor = System.Drawing.SystemColors.Window
        Me.TextSampFreq.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextSampFreq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextSampFreq.Location = New System.Drawing.Point(90, 62)
        Me.TextSampFreq.MaxLength = 5
        Me.TextSampFreq.Name = "TextSampFreq"
        Me.TextSampFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextSampFreq.Size = New System.Drawing.Size(61, 19)
        Me.TextSampFreq.TabIndex = 20
        Me.TextSampFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(154, 134)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(26, 12)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "Volt"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(156, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(23, 12)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "sec"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(156, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(23, 12)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "sec"
        '
        'LabRange
        '
        Me.LabRange.BackColor = System.Drawing.SystemColors.Control
        Me.LabRange.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabRange.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabRange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabRange.Location = New System.Drawing.Point(90, 28)
        Me.LabRange.Name = "LabRange"
        Me.LabRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabRange.Size = New System.Drawing.Size(85, 19)
        Me.LabRange.TabIndex = 19
        Me.LabRange.Text = "-10V～＋10V"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "正弦波振幅"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "正弦波周期"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(76, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "ｻﾝﾌﾟﾘﾝｸﾞ周期"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "出力電圧ﾚﾝｼﾞ"
        '
        'GraphRect1
        '
        Me.GraphRect1.BackColor = System.Drawing.Color.Black
        Me.GraphRect1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GraphRect1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GraphRect1.Location = New System.Drawing.Point(284, 144)
        Me.GraphRect1.Name = "GraphRect1"
        Me.GraphRect1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GraphRect1.Size = New System.Drawing.Size(269, 112)
        Me.GraphRect1.TabIndex = 8
        Me.GraphRect1.TabStop = False
        '
        'RecvTimer
        '
        Me.RecvTimer.Interval = 1
        '
        'ComdExit
        '
        Me.ComdExit.BackColor = System.Drawing.SystemColors.Control
        Me.ComdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ComdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComdExit.Location = New System.Drawing.Point(450, 310)
        Me.ComdExit.Name = "ComdExit"
        Me.ComdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComdExit.Size = New System.Drawing.Size(83, 23)
        Me.ComdExit.TabIndex = 15
        Me.ComdExit.Text = "終  了"
        Me.ComdExit.UseVisualStyleBackColor = False
        '
        'ComdOutStart
        '
        Me.ComdOutStart.BackColor = System.Drawing.SystemColors.Control
        Me.ComdOutStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComdOutStart.Enabled = False
        Me.ComdOutStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComdOutStart.Location = New System.Drawing.Point(346, 310)
        Me.ComdOutStart.Name = "ComdOutStart"
        Me.ComdOutStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComdOutStart.Size = New System.Drawing.Size(83, 23)
        Me.ComdOutStart.TabIndex = 3
        Me.ComdOutStart.Text = "計測開始"
        Me.ComdOutStart.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.TextOtherGpAdrs)
        Me.Frame2.Controls.Add(Me.TextMyGpAdrs)
        Me.Frame2.Controls.Add(Me._Label4_1)
        Me.Frame2.Controls.Add(Me._Label4_0)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 14)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(189, 97)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "GPIBｱﾄﾞﾚｽ設定"
        '
        'TextOtherGpAdrs
        '
        Me.TextOtherGpAdrs.AcceptsReturn = True
        Me.TextOtherGpAdrs.BackColor = System.Drawing.SystemColors.Window
        Me.TextOtherGpAdrs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextOtherGpAdrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextOtherGpAdrs.Location = New System.Drawing.Point(140, 58)
        Me.TextOtherGpAdrs.MaxLength = 2
        Me.TextOtherGpAdrs.Name = "TextOtherGpAdrs"
        Me.TextOtherGpAdrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextOtherGpAdrs.Size = New System.Drawing.Size(37, 19)
        Me.TextOtherGpAdrs.TabIndex = 6
        Me.TextOtherGpAdrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextMyGpAdrs
        '
        Me.TextMyGpAdrs.AcceptsReturn = True
        Me.TextMyGpAdrs.BackColor = System.Drawing.SystemColors.Window
        Me.TextMyGpAdrs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextMyGpAdrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextMyGpAdrs.Location = New System.Drawing.Point(140, 22)
        Me.TextMyGpAdrs.MaxLength = 2
        Me.TextMyGpAdrs.Name = "TextMyGpAdrs"
        Me.TextMyGpAdrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextMyGpAdrs.Size = New System.Drawing.Size(37, 19)
        Me.TextMyGpAdrs.TabIndex = 5
        Me.TextMyGpAdrs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_Label4_1
        '
        Me._Label4_1.AutoSize = True
        Me._Label4_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_1, CType(1, Short))
        Me._Label4_1.Location = New System.Drawing.Point(8, 60)
        Me._Label4_1.Name = "_Label4_1"
        Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_1.Size = New System.Drawing.Size(102, 12)
        Me._Label4_1.TabIndex = 2
        Me._Label4_1.Text = "計測器 GPIBｱﾄﾞﾚｽ"
        '
        '_Label4_0
        '
        Me._Label4_0.AutoSize = True
        Me._Label4_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_0, CType(0, Short))
        Me._Label4_0.Location = New System.Drawing.Point(8, 26)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_0.Size = New System.Drawing.Size(121, 12)
        Me._Label4_0.TabIndex = 1
        Me._Label4_0.Text = "PCI-GPIB GPIBｱﾄﾞﾚｽ"
        '
        'IDS_STATUS
        '
        Me.IDS_STATUS.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_STATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_STATUS.Location = New System.Drawing.Point(8, 336)
        Me.IDS_STATUS.Name = "IDS_STATUS"
        Me.IDS_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_STATUS.Size = New System.Drawing.Size(545, 17)
        Me.IDS_STATUS.TabIndex = 32
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(236, 244)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(31, 12)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "-10.0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(248, 194)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(19, 12)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "0.0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(236, 144)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(31, 12)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "+10.0"
        '
        'LabCount
        '
        Me.LabCount.AutoSize = True
        Me.LabCount.BackColor = System.Drawing.SystemColors.Control
        Me.LabCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabCount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabCount.Location = New System.Drawing.Point(446, 278)
        Me.LabCount.Name = "LabCount"
        Me.LabCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabCount.Size = New System.Drawing.Size(0, 12)
        Me.LabCount.TabIndex = 27
        '
        'LabOutData
        '
        Me.LabOutData.AutoSize = True
        Me.LabOutData.BackColor = System.Drawing.SystemColors.Control
        Me.LabOutData.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabOutData.ForeColor = System.Drawing.Color.Blue
        Me.LabOutData.Location = New System.Drawing.Point(282, 278)
        Me.LabOutData.Name = "LabOutData"
        Me.LabOutData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabOutData.Size = New System.Drawing.Size(0, 12)
        Me.LabOutData.TabIndex = 26
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(370, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(105, 16)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "計測ﾃﾞｰﾀ波形"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(236, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(34, 12)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "[Volt]"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(278, 272)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(273, 17)
        Me.Label19.TabIndex = 14
        '
        'PCIGPIBAX
        '
        Me.PCIGPIBAX.Enabled = True
        Me.PCIGPIBAX.Location = New System.Drawing.Point(238, 29)
        Me.PCIGPIBAX.Name = "PCIGPIBAX"
        Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PCIGPIBAX.Size = New System.Drawing.Size(100, 50)
        Me.PCIGPIBAX.TabIndex = 33
        '
        'CtrlForm
        '
        Me.AcceptButton = Me.ComdInit
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.ComdExit
        Me.ClientSize = New System.Drawing.Size(565, 360)
        Me.Controls.Add(Me.PCIGPIBAX)
        Me.Controls.Add(Me.GraphRect1)
        Me.Controls.Add(Me.ComdInit)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.ComdExit)
        Me.Controls.Add(Me.ComdOutStart)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.IDS_STATUS)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LabCount)
        Me.Controls.Add(Me.LabOutData)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label19)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(136, 109)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CtrlForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "【 横河7651出力ﾃﾞｰﾀ制御計測】"
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.GraphRect1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
End Class
