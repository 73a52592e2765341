<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class GraphForm
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームはコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
    Public WithEvents IDP_GRAPH As System.Windows.Forms.PictureBox
    Public WithEvents IDS_MAX As System.Windows.Forms.Label
    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.IDP_GRAPH = New System.Windows.Forms.PictureBox
        Me.IDS_MAX = New System.Windows.Forms.Label
        CType(Me.IDP_GRAPH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IDP_GRAPH
        '
        Me.IDP_GRAPH.BackColor = System.Drawing.SystemColors.Control
        Me.IDP_GRAPH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IDP_GRAPH.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDP_GRAPH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDP_GRAPH.Location = New System.Drawing.Point(8, 8)
        Me.IDP_GRAPH.Name = "IDP_GRAPH"
        Me.IDP_GRAPH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDP_GRAPH.Size = New System.Drawing.Size(353, 241)
        Me.IDP_GRAPH.TabIndex = 0
        '
        'IDS_MAX
        '
        Me.IDS_MAX.BackColor = System.Drawing.SystemColors.Control
        Me.IDS_MAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.IDS_MAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IDS_MAX.Location = New System.Drawing.Point(80, 256)
        Me.IDS_MAX.Name = "IDS_MAX"
        Me.IDS_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IDS_MAX.Size = New System.Drawing.Size(217, 25)
        Me.IDS_MAX.TabIndex = 1
        Me.IDS_MAX.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GraphForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(371, 282)
        Me.Controls.Add(Me.IDP_GRAPH)
        Me.Controls.Add(Me.IDS_MAX)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "GraphForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ｸﾞﾗﾌ"
        CType(Me.IDP_GRAPH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
