<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form02
#Region "Windows フォーム デザイナによって生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームは、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
	Public WithEvents _Command1_1 As System.Windows.Forms.Button
	Public WithEvents _Command1_0 As System.Windows.Forms.Button
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Command1 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	'注: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'修正するには、Windows フォーム デザイナを使用してください。
	'コード エディタを使って修正しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form02))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._Command1_1 = New System.Windows.Forms.Button
		Me._Command1_0 = New System.Windows.Forms.Button
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Command1 = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		Me.Picture1 = New System.Windows.Forms.PictureBox
		CType(Me.Command1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me._Command1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Command1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.SetIndex(_Command1_1, CType(1, Short))
		Me._Command1_1.Location = New System.Drawing.Point(368, 328)
		Me._Command1_1.Name = "_Command1_1"
		Me._Command1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command1_1.Size = New System.Drawing.Size(89, 29)
		Me._Command1_1.TabIndex = 2
		Me._Command1_1.Text = "ＯＫ"
		Me._Command1_1.UseVisualStyleBackColor = False
		Me._Command1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Command1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Command1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.SetIndex(_Command1_0, CType(0, Short))
		Me._Command1_0.Location = New System.Drawing.Point(368, 368)
		Me._Command1_0.Name = "_Command1_0"
		Me._Command1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Command1_0.Size = New System.Drawing.Size(89, 29)
		Me._Command1_0.TabIndex = 1
		Me._Command1_0.Text = "キャンセル"
		Me._Command1_0.UseVisualStyleBackColor = False
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(349, 272)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(145, 16)
		Me.Label4.TabIndex = 6
		Me.Label4.Text = "基本波周波数"
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Window
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(56, 260)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(29, 12)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "iI1r"
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Red
		Me.Label1.Location = New System.Drawing.Point(16, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(241, 25)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "測定器設定内容確認中"
		Me.Picture1.BackColor = System.Drawing.Color.Transparent
		Me.Picture1.Location = New System.Drawing.Point(3, 14)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(491, 243)
		Me.Picture1.TabIndex = 8
		Me.Picture1.TabStop = False
		Me.Picture1.Visible = False
		Me.AcceptButton = Me._Command1_1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(496, 414)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me._Command1_1)
		Me.Controls.Add(Me._Command1_0)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(58, 49)
		Me.Name = "Form02"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "測定器の設定"
		CType(Me.Command1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
#End Region 
End Class
