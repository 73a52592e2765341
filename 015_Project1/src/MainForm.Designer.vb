<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        '次の呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームは、コンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents IDL_LIST As System.Windows.Forms.ListBox
    Public WithEvents IDB_PRO_STOP As System.Windows.Forms.Button
    Public WithEvents IDB_PRO_RUN As System.Windows.Forms.Button
    Public WithEvents IDB_PRO_INS As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents IDB_TXDATA As System.Windows.Forms.Button
    Public WithEvents IDE_RXDATA As System.Windows.Forms.TextBox
    Public WithEvents IDE_TXDATA As System.Windows.Forms.TextBox
    Public WithEvents IDC_TXDATA As System.Windows.Forms.ComboBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents IDCANCEL As System.Windows.Forms.Button
    Public WithEvents IDB_INIT As System.Windows.Forms.Button
    Public WithEvents IDE_GPADRS As System.Windows.Forms.TextBox
    Public WithEvents IDE_MYADRS As System.Windows.Forms.TextBox
    Public WithEvents IDT_STATUS As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    '注: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して修正できます。  
    'コード エディタを使って修正しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.IDL_LIST = New System.Windows.Forms.ListBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.IDB_PRO_STOP = New System.Windows.Forms.Button
        Me.IDB_PRO_RUN = New System.Windows.Forms.Button
        Me.IDB_PRO_INS = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.IDB_TXDATA = New System.Windows.Forms.Button
        Me.IDE_RXDATA = New System.Windows.Forms.TextBox
        Me.IDE_TXDATA = New System.Windows.Forms.TextBox
        Me.IDC_TXDATA = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.IDCANCEL = New System.Windows.Forms.Button
        Me.IDB_INIT = New System.Windows.Forms.Button
        Me.IDE_GPADRS = New System.Windows.Forms.TextBox
        Me.IDE_MYADRS = New System.Windows.Forms.TextBox
        Me.IDT_STATUS = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'IDL_LIST
        '
        Me.IDL_LIST.BackColor = System.Drawing.SystemColors.Window
        Me.IDL_LIST.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDL_LIST.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDL_LIST.ItemHeight = 12
        Me.IDL_LIST.Location = New System.Drawing.Point(184, 72)
        Me.IDL_LIST.Name = "IDL_LIST"
        Me.IDL_LIST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDL_LIST.Size = New System.Drawing.Size(105, 16)
        Me.IDL_LIST.TabIndex = 20
        Me.IDL_LIST.Visible = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.IDB_PRO_STOP)
        Me.Frame2.Controls.Add(Me.IDB_PRO_RUN)
        Me.Frame2.Controls.Add(Me.IDB_PRO_INS)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 248)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(289, 65)
        Me.Frame2.TabIndex = 14
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "ｼｰｹﾝｽ作成・実行"
        '
        'IDB_PRO_STOP
        '
        Me.IDB_PRO_STOP.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_PRO_STOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_PRO_STOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_PRO_STOP.Location = New System.Drawing.Point(200, 24)
        Me.IDB_PRO_STOP.Name = "IDB_PRO_STOP"
        Me.IDB_PRO_STOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_PRO_STOP.Size = New System.Drawing.Size(73, 25)
        Me.IDB_PRO_STOP.TabIndex = 17
        Me.IDB_PRO_STOP.Text = "停止"
        Me.IDB_PRO_STOP.UseVisualStyleBackColor = False
        '
        'IDB_PRO_RUN
        '
        Me.IDB_PRO_RUN.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_PRO_RUN.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_PRO_RUN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_PRO_RUN.Location = New System.Drawing.Point(104, 24)
        Me.IDB_PRO_RUN.Name = "IDB_PRO_RUN"
        Me.IDB_PRO_RUN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_PRO_RUN.Size = New System.Drawing.Size(73, 25)
        Me.IDB_PRO_RUN.TabIndex = 16
        Me.IDB_PRO_RUN.Text = "実行"
        Me.IDB_PRO_RUN.UseVisualStyleBackColor = False
        '
        'IDB_PRO_INS
        '
        Me.IDB_PRO_INS.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_PRO_INS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_PRO_INS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_PRO_INS.Location = New System.Drawing.Point(16, 24)
        Me.IDB_PRO_INS.Name = "IDB_PRO_INS"
        Me.IDB_PRO_INS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_PRO_INS.Size = New System.Drawing.Size(73, 25)
        Me.IDB_PRO_INS.TabIndex = 15
        Me.IDB_PRO_INS.Text = "作成"
        Me.IDB_PRO_INS.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.IDB_TXDATA)
        Me.Frame1.Controls.Add(Me.IDE_RXDATA)
        Me.Frame1.Controls.Add(Me.IDE_TXDATA)
        Me.Frame1.Controls.Add(Me.IDC_TXDATA)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 88)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(289, 145)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "ｺﾏﾝﾄﾞ・ｸｴﾘ送信"
        '
        'IDB_TXDATA
        '
        Me.IDB_TXDATA.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_TXDATA.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_TXDATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_TXDATA.Location = New System.Drawing.Point(200, 112)
        Me.IDB_TXDATA.Name = "IDB_TXDATA"
        Me.IDB_TXDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_TXDATA.Size = New System.Drawing.Size(81, 25)
        Me.IDB_TXDATA.TabIndex = 13
        Me.IDB_TXDATA.Text = "ｺﾏﾝﾄﾞ送信"
        Me.IDB_TXDATA.UseVisualStyleBackColor = False
        '
        'IDE_RXDATA
        '
        Me.IDE_RXDATA.AcceptsReturn = True
        Me.IDE_RXDATA.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.IDE_RXDATA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_RXDATA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_RXDATA.Location = New System.Drawing.Point(80, 80)
        Me.IDE_RXDATA.MaxLength = 0
        Me.IDE_RXDATA.Name = "IDE_RXDATA"
        Me.IDE_RXDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_RXDATA.Size = New System.Drawing.Size(201, 19)
        Me.IDE_RXDATA.TabIndex = 12
        '
        'IDE_TXDATA
        '
        Me.IDE_TXDATA.AcceptsReturn = True
        Me.IDE_TXDATA.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.IDE_TXDATA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_TXDATA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_TXDATA.Location = New System.Drawing.Point(80, 48)
        Me.IDE_TXDATA.MaxLength = 0
        Me.IDE_TXDATA.Name = "IDE_TXDATA"
        Me.IDE_TXDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_TXDATA.Size = New System.Drawing.Size(201, 19)
        Me.IDE_TXDATA.TabIndex = 11
        '
        'IDC_TXDATA
        '
        Me.IDC_TXDATA.BackColor = System.Drawing.SystemColors.Window
        Me.IDC_TXDATA.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDC_TXDATA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDC_TXDATA.Location = New System.Drawing.Point(80, 24)
        Me.IDC_TXDATA.Name = "IDC_TXDATA"
        Me.IDC_TXDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDC_TXDATA.Size = New System.Drawing.Size(201, 20)
        Me.IDC_TXDATA.TabIndex = 10
        Me.IDC_TXDATA.Text = "Combo1"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 88)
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
        Me.Label4.Location = New System.Drawing.Point(16, 56)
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
        Me.Label3.Location = New System.Drawing.Point(16, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(65, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "ｺﾏﾝﾄﾞ入力："
        '
        'IDCANCEL
        '
        Me.IDCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.IDCANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDCANCEL.Location = New System.Drawing.Point(192, 40)
        Me.IDCANCEL.Name = "IDCANCEL"
        Me.IDCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDCANCEL.Size = New System.Drawing.Size(81, 25)
        Me.IDCANCEL.TabIndex = 5
        Me.IDCANCEL.Text = "ﾌﾟﾛｸﾞﾗﾑ終了"
        Me.IDCANCEL.UseVisualStyleBackColor = False
        '
        'IDB_INIT
        '
        Me.IDB_INIT.BackColor = System.Drawing.SystemColors.Control
        Me.IDB_INIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDB_INIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDB_INIT.Location = New System.Drawing.Point(192, 8)
        Me.IDB_INIT.Name = "IDB_INIT"
        Me.IDB_INIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDB_INIT.Size = New System.Drawing.Size(81, 25)
        Me.IDB_INIT.TabIndex = 4
        Me.IDB_INIT.Text = "GPIB初期化"
        Me.IDB_INIT.UseVisualStyleBackColor = False
        '
        'IDE_GPADRS
        '
        Me.IDE_GPADRS.AcceptsReturn = True
        Me.IDE_GPADRS.BackColor = System.Drawing.SystemColors.Window
        Me.IDE_GPADRS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_GPADRS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_GPADRS.Location = New System.Drawing.Point(72, 48)
        Me.IDE_GPADRS.MaxLength = 0
        Me.IDE_GPADRS.Name = "IDE_GPADRS"
        Me.IDE_GPADRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_GPADRS.Size = New System.Drawing.Size(41, 19)
        Me.IDE_GPADRS.TabIndex = 3
        Me.IDE_GPADRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IDE_MYADRS
        '
        Me.IDE_MYADRS.AcceptsReturn = True
        Me.IDE_MYADRS.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.IDE_MYADRS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IDE_MYADRS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IDE_MYADRS.Location = New System.Drawing.Point(72, 16)
        Me.IDE_MYADRS.MaxLength = 0
        Me.IDE_MYADRS.Name = "IDE_MYADRS"
        Me.IDE_MYADRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDE_MYADRS.Size = New System.Drawing.Size(41, 19)
        Me.IDE_MYADRS.TabIndex = 2
        Me.IDE_MYADRS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IDT_STATUS
        '
        Me.IDT_STATUS.BackColor = System.Drawing.SystemColors.Control
        Me.IDT_STATUS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDT_STATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDT_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDT_STATUS.Location = New System.Drawing.Point(8, 320)
        Me.IDT_STATUS.Name = "IDT_STATUS"
        Me.IDT_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDT_STATUS.Size = New System.Drawing.Size(289, 25)
        Me.IDT_STATUS.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(65, 33)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "PLZ164 GPIBｱﾄﾞﾚｽ"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PCI-GPIB GPIBｱﾄﾞﾚｽ"
        '
        'PCIGPIBAX
        '
        Me.PCIGPIBAX.Enabled = True
        Me.PCIGPIBAX.Location = New System.Drawing.Point(119, 16)
        Me.PCIGPIBAX.Name = "PCIGPIBAX"
        Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PCIGPIBAX.Size = New System.Drawing.Size(55, 34)
        Me.PCIGPIBAX.TabIndex = 21
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(312, 350)
        Me.Controls.Add(Me.PCIGPIBAX)
        Me.Controls.Add(Me.IDL_LIST)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.IDCANCEL)
        Me.Controls.Add(Me.IDB_INIT)
        Me.Controls.Add(Me.IDE_GPADRS)
        Me.Controls.Add(Me.IDE_MYADRS)
        Me.Controls.Add(Me.IDT_STATUS)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "MainForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "DORVATIX PLZ164W 制御プログラム"
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
#End Region 
End Class
