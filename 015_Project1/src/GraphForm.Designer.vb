Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class GraphForm
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームが Dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
	Public WithEvents IDCANCEL As System.Windows.Forms.Button
	Public WithEvents IDP_VIEW As System.Windows.Forms.PictureBox
	Public WithEvents IDT_CHK As System.Windows.Forms.Label
	Public WithEvents IDT_TIM As System.Windows.Forms.Label
	Public WithEvents IDT_CUR As System.Windows.Forms.Label
	'メモ : 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタは使用しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.IDCANCEL = New System.Windows.Forms.Button
		Me.IDP_VIEW = New System.Windows.Forms.PictureBox
		Me.IDT_CHK = New System.Windows.Forms.Label
		Me.IDT_TIM = New System.Windows.Forms.Label
		Me.IDT_CUR = New System.Windows.Forms.Label
		CType(Me.IDP_VIEW, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		' 
		'IDCANCEL
		' 
		Me.IDCANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.IDCANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDCANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDCANCEL.Location = New System.Drawing.Point(288, 232)
		Me.IDCANCEL.Name = "IDCANCEL"
		Me.IDCANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDCANCEL.Size = New System.Drawing.Size(49, 25)
		Me.IDCANCEL.TabIndex = 4
		Me.IDCANCEL.Text = "OK"
		Me.IDCANCEL.UseVisualStyleBackColor = False
		' 
		'IDP_VIEW
		' 
		Me.IDP_VIEW.BackColor = System.Drawing.SystemColors.Control
		Me.IDP_VIEW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.IDP_VIEW.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDP_VIEW.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDP_VIEW.Location = New System.Drawing.Point(48, 8)
		Me.IDP_VIEW.Name = "IDP_VIEW"
		Me.IDP_VIEW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDP_VIEW.Size = New System.Drawing.Size(289, 193)
		Me.IDP_VIEW.TabIndex = 0
		' 
		'IDT_CHK
		' 
		Me.IDT_CHK.BackColor = System.Drawing.SystemColors.Control
		Me.IDT_CHK.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDT_CHK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDT_CHK.Location = New System.Drawing.Point(48, 232)
		Me.IDT_CHK.Name = "IDT_CHK"
		Me.IDT_CHK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDT_CHK.Size = New System.Drawing.Size(217, 25)
		Me.IDT_CHK.TabIndex = 3
		' 
		'IDT_TIM
		' 
		Me.IDT_TIM.BackColor = System.Drawing.SystemColors.Control
		Me.IDT_TIM.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDT_TIM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDT_TIM.Location = New System.Drawing.Point(304, 208)
		Me.IDT_TIM.Name = "IDT_TIM"
		Me.IDT_TIM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDT_TIM.Size = New System.Drawing.Size(49, 17)
		Me.IDT_TIM.TabIndex = 2
		' 
		'IDT_CUR
		' 
		Me.IDT_CUR.BackColor = System.Drawing.SystemColors.Control
		Me.IDT_CUR.Cursor = System.Windows.Forms.Cursors.Default
		Me.IDT_CUR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IDT_CUR.Location = New System.Drawing.Point(0, 8)
		Me.IDT_CUR.Name = "IDT_CUR"
		Me.IDT_CUR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IDT_CUR.Size = New System.Drawing.Size(49, 25)
		Me.IDT_CUR.TabIndex = 1
		' 
		'GraphForm
		' 
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6F, 12F)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(359, 261)
		Me.Controls.Add(IDCANCEL)
		Me.Controls.Add(IDP_VIEW)
		Me.Controls.Add(IDT_CHK)
		Me.Controls.Add(IDT_TIM)
		Me.Controls.Add(IDT_CUR)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "GraphForm"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "ｼｰｹﾝｽ"
		CType(Me.IDP_VIEW, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
