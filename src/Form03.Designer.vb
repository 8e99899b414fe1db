<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form03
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
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents Combo2 As System.Windows.Forms.ComboBox
	Public WithEvents Grid01 As System.Windows.Forms.DataGridView
	Public WithEvents Grid02 As System.Windows.Forms.DataGridView
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	'注: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'修正するには、Windows フォーム デザイナを使用してください。
	'コード エディタを使って修正しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me.Combo2 = New System.Windows.Forms.ComboBox
		Me.Grid01 = New System.Windows.Forms.DataGridView
		Me.Grid02 = New System.Windows.Forms.DataGridView
		Me.Picture1 = New System.Windows.Forms.PictureBox
		CType(Me.Grid01, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Grid02, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Timer1.Enabled = True
		Me.Timer1.Interval = 500
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label1.Location = New System.Drawing.Point(4, 4)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(640, 20)
		Me.Label1.TabIndex = 0
		Me.Label2.Location = New System.Drawing.Point(4, 436)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(520, 18)
		Me.Label2.TabIndex = 1
		Me.Label3.ForeColor = System.Drawing.Color.Red
		Me.Label3.Location = New System.Drawing.Point(528, 436)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(116, 18)
		Me.Label3.TabIndex = 2
		Me.Label3.Text = "データ取込中"
		Me.Label3.Visible = False
		Me.Label4.Location = New System.Drawing.Point(4, 30)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(40, 18)
		Me.Label4.TabIndex = 3
		Me.Label4.Text = "表示"
		Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo1.Items.AddRange(New Object() {"歪み率グラフ", "表:電圧・電流・歪み率", "表:電圧", "表:電流", "表:位相角", "波形", "高調波波形", "波形と高調波波形", "ベクトル"})
		Me.Combo1.Location = New System.Drawing.Point(48, 27)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.Size = New System.Drawing.Size(200, 20)
		Me.Combo1.TabIndex = 4
		Me.Label5.Location = New System.Drawing.Point(264, 30)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(52, 18)
		Me.Label5.TabIndex = 5
		Me.Label5.Text = "フィーダ"
		Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo2.Location = New System.Drawing.Point(320, 27)
		Me.Combo2.Name = "Combo2"
		Me.Combo2.Size = New System.Drawing.Size(80, 20)
		Me.Combo2.TabIndex = 6
		Me.Grid01.AllowUserToAddRows = False
		Me.Grid01.AllowUserToDeleteRows = False
		Me.Grid01.ReadOnly = True
		Me.Grid01.RowHeadersVisible = False
		Me.Grid01.Location = New System.Drawing.Point(4, 52)
		Me.Grid01.Name = "Grid01"
		Me.Grid01.Size = New System.Drawing.Size(320, 380)
		Me.Grid01.TabIndex = 7
		Me.Grid01.Visible = False
		Me.Grid02.AllowUserToAddRows = False
		Me.Grid02.AllowUserToDeleteRows = False
		Me.Grid02.ReadOnly = True
		Me.Grid02.RowHeadersVisible = False
		Me.Grid02.Location = New System.Drawing.Point(324, 52)
		Me.Grid02.Name = "Grid02"
		Me.Grid02.Size = New System.Drawing.Size(320, 380)
		Me.Grid02.TabIndex = 8
		Me.Grid02.Visible = False
		Me.Picture1.BackColor = System.Drawing.Color.White
		Me.Picture1.Location = New System.Drawing.Point(4, 32)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(640, 400)
		Me.Picture1.TabIndex = 9
		Me.Picture1.TabStop = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(648, 458)
		Me.Controls.Add(Me.Grid01)
		Me.Controls.Add(Me.Grid02)
		Me.Controls.Add(Me.Combo1)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Combo2)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label3)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(13, 27)
		Me.MaximizeBox = False
		Me.Name = "Form03"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "高調波測定．測定画面"
		CType(Me.Grid01, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Grid02, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
