<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommForm
  Inherits System.Windows.Forms.Form

  'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
    If Disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(Disposing)
  End Sub

  'Windows フォーム デザイナーに必要です。
  Private components As System.ComponentModel.IContainer
  Public ToolTip1 As System.Windows.Forms.ToolTip
  Public WithEvents _Check1_3 As System.Windows.Forms.CheckBox
  Public WithEvents _Check1_2 As System.Windows.Forms.CheckBox
  Public WithEvents _Check1_1 As System.Windows.Forms.CheckBox
  Public WithEvents _Check1_0 As System.Windows.Forms.CheckBox
  Public WithEvents Timer2 As System.Windows.Forms.Timer
  Public WithEvents Timer1 As System.Windows.Forms.Timer
  Public WithEvents Text3 As System.Windows.Forms.TextBox
  Public WithEvents Text2 As System.Windows.Forms.TextBox
  Public WithEvents Text1 As System.Windows.Forms.TextBox
  Public WithEvents Command2 As System.Windows.Forms.Button
  Public WithEvents Command1 As System.Windows.Forms.Button
  Public WithEvents Label15 As System.Windows.Forms.Label
  Public WithEvents _Label14_3 As System.Windows.Forms.Label
  Public WithEvents _Label14_2 As System.Windows.Forms.Label
  Public WithEvents _Label14_1 As System.Windows.Forms.Label
  Public WithEvents _Label14_0 As System.Windows.Forms.Label
  Public WithEvents _Label13_3 As System.Windows.Forms.Label
  Public WithEvents _Label13_2 As System.Windows.Forms.Label
  Public WithEvents _Label13_1 As System.Windows.Forms.Label
  Public WithEvents _Label13_0 As System.Windows.Forms.Label
  Public WithEvents Label12 As System.Windows.Forms.Label
  Public WithEvents _Label5_3 As System.Windows.Forms.Label
  Public WithEvents _Label11_3 As System.Windows.Forms.Label
  Public WithEvents _Label5_2 As System.Windows.Forms.Label
  Public WithEvents _Label11_2 As System.Windows.Forms.Label
  Public WithEvents _Label5_1 As System.Windows.Forms.Label
  Public WithEvents _Label11_1 As System.Windows.Forms.Label
  Public WithEvents _Label11_0 As System.Windows.Forms.Label
  Public WithEvents Label10 As System.Windows.Forms.Label
  Public WithEvents Label9 As System.Windows.Forms.Label
  Public WithEvents Label8 As System.Windows.Forms.Label
  Public WithEvents Label7 As System.Windows.Forms.Label
  Public WithEvents Label6 As System.Windows.Forms.Label
  Public WithEvents _Label5_0 As System.Windows.Forms.Label
  Public WithEvents Label4 As System.Windows.Forms.Label
  Public WithEvents _Label2_5 As System.Windows.Forms.Label
  Public WithEvents _Label2_4 As System.Windows.Forms.Label
  Public WithEvents Label3 As System.Windows.Forms.Label
  Public WithEvents _Label2_3 As System.Windows.Forms.Label
  Public WithEvents _Label2_2 As System.Windows.Forms.Label
  Public WithEvents _Label2_1 As System.Windows.Forms.Label
  Public WithEvents _Label2_0 As System.Windows.Forms.Label
  Public WithEvents Label1 As System.Windows.Forms.Label
  Public WithEvents Check1 As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
  Public WithEvents Label11 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
  Public WithEvents Label13 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
  Public WithEvents Label14 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
  Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
  Public WithEvents Label5 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
  'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
  'Windows フォーム デザイナーを使用して変更できます。  
  'コード エディタを使って変更しないでください。
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CommForm))
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me._Check1_3 = New System.Windows.Forms.CheckBox()
    Me._Check1_2 = New System.Windows.Forms.CheckBox()
    Me._Check1_1 = New System.Windows.Forms.CheckBox()
    Me._Check1_0 = New System.Windows.Forms.CheckBox()
    Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.Text3 = New System.Windows.Forms.TextBox()
    Me.Text2 = New System.Windows.Forms.TextBox()
    Me.Text1 = New System.Windows.Forms.TextBox()
    Me.Command2 = New System.Windows.Forms.Button()
    Me.Command1 = New System.Windows.Forms.Button()
    Me.Label15 = New System.Windows.Forms.Label()
    Me._Label14_3 = New System.Windows.Forms.Label()
    Me._Label14_2 = New System.Windows.Forms.Label()
    Me._Label14_1 = New System.Windows.Forms.Label()
    Me._Label14_0 = New System.Windows.Forms.Label()
    Me._Label13_3 = New System.Windows.Forms.Label()
    Me._Label13_2 = New System.Windows.Forms.Label()
    Me._Label13_1 = New System.Windows.Forms.Label()
    Me._Label13_0 = New System.Windows.Forms.Label()
    Me.Label12 = New System.Windows.Forms.Label()
    Me._Label5_3 = New System.Windows.Forms.Label()
    Me._Label11_3 = New System.Windows.Forms.Label()
    Me._Label5_2 = New System.Windows.Forms.Label()
    Me._Label11_2 = New System.Windows.Forms.Label()
    Me._Label5_1 = New System.Windows.Forms.Label()
    Me._Label11_1 = New System.Windows.Forms.Label()
    Me._Label11_0 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me._Label5_0 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me._Label2_5 = New System.Windows.Forms.Label()
    Me._Label2_4 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me._Label2_3 = New System.Windows.Forms.Label()
    Me._Label2_2 = New System.Windows.Forms.Label()
    Me._Label2_1 = New System.Windows.Forms.Label()
    Me._Label2_0 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Check1 = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
    Me.Label11 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.Label13 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.Label14 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.Label2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.Label5 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.SerialPort1 = New Stubs.PolledSerialPort(Me.components)
    Me.SerialPort2 = New Stubs.PolledSerialPort(Me.components)
    Me.SerialPort3 = New Stubs.PolledSerialPort(Me.components)
    Me.SerialPort4 = New Stubs.PolledSerialPort(Me.components)
    Me.cmbPortName1 = New System.Windows.Forms.ComboBox()
    Me.cmbPortName2 = New System.Windows.Forms.ComboBox()
    Me.cmbPortName3 = New System.Windows.Forms.ComboBox()
    Me.cmbPortName4 = New System.Windows.Forms.ComboBox()
    Me.Label16 = New System.Windows.Forms.Label()
    CType(Me.Check1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    '_Check1_3
    '
    Me._Check1_3.BackColor = System.Drawing.SystemColors.Control
    Me._Check1_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._Check1_3.Enabled = False
    Me._Check1_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Check1.SetIndex(Me._Check1_3, CType(3, Short))
    Me._Check1_3.Location = New System.Drawing.Point(4, 244)
    Me._Check1_3.Name = "_Check1_3"
    Me._Check1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Check1_3.Size = New System.Drawing.Size(21, 21)
    Me._Check1_3.TabIndex = 49
    Me._Check1_3.UseVisualStyleBackColor = False
    '
    '_Check1_2
    '
    Me._Check1_2.BackColor = System.Drawing.SystemColors.Control
    Me._Check1_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._Check1_2.Enabled = False
    Me._Check1_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Check1.SetIndex(Me._Check1_2, CType(2, Short))
    Me._Check1_2.Location = New System.Drawing.Point(4, 220)
    Me._Check1_2.Name = "_Check1_2"
    Me._Check1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Check1_2.Size = New System.Drawing.Size(21, 21)
    Me._Check1_2.TabIndex = 46
    Me._Check1_2.UseVisualStyleBackColor = False
    '
    '_Check1_1
    '
    Me._Check1_1.BackColor = System.Drawing.SystemColors.Control
    Me._Check1_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._Check1_1.Enabled = False
    Me._Check1_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Check1.SetIndex(Me._Check1_1, CType(1, Short))
    Me._Check1_1.Location = New System.Drawing.Point(4, 196)
    Me._Check1_1.Name = "_Check1_1"
    Me._Check1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Check1_1.Size = New System.Drawing.Size(21, 21)
    Me._Check1_1.TabIndex = 43
    Me._Check1_1.UseVisualStyleBackColor = False
    '
    '_Check1_0
    '
    Me._Check1_0.BackColor = System.Drawing.SystemColors.Control
    Me._Check1_0.Checked = True
    Me._Check1_0.CheckState = System.Windows.Forms.CheckState.Checked
    Me._Check1_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._Check1_0.Enabled = False
    Me._Check1_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Check1.SetIndex(Me._Check1_0, CType(0, Short))
    Me._Check1_0.Location = New System.Drawing.Point(4, 172)
    Me._Check1_0.Name = "_Check1_0"
    Me._Check1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Check1_0.Size = New System.Drawing.Size(21, 21)
    Me._Check1_0.TabIndex = 40
    Me._Check1_0.UseVisualStyleBackColor = False
    '
    'Timer2
    '
    Me.Timer2.Interval = 1000
    '
    'Timer1
    '
    Me.Timer1.Interval = 1000
    '
    'Text3
    '
    Me.Text3.AcceptsReturn = True
    Me.Text3.BackColor = System.Drawing.SystemColors.Window
    Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Text3.Location = New System.Drawing.Point(228, 328)
    Me.Text3.MaxLength = 0
    Me.Text3.Name = "Text3"
    Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Text3.Size = New System.Drawing.Size(33, 19)
    Me.Text3.TabIndex = 18
    Me.Text3.Text = "1000"
    Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me.Text3.Visible = False
    '
    'Text2
    '
    Me.Text2.AcceptsReturn = True
    Me.Text2.BackColor = System.Drawing.SystemColors.Window
    Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Text2.Location = New System.Drawing.Point(88, 304)
    Me.Text2.MaxLength = 0
    Me.Text2.Name = "Text2"
    Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Text2.Size = New System.Drawing.Size(177, 19)
    Me.Text2.TabIndex = 16
    '
    'Text1
    '
    Me.Text1.AcceptsReturn = True
    Me.Text1.BackColor = System.Drawing.SystemColors.Window
    Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Text1.Location = New System.Drawing.Point(88, 280)
    Me.Text1.MaxLength = 0
    Me.Text1.Name = "Text1"
    Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Text1.Size = New System.Drawing.Size(177, 19)
    Me.Text1.TabIndex = 13
    Me.Text1.Text = "*IDN?"
    '
    'Command2
    '
    Me.Command2.BackColor = System.Drawing.SystemColors.Control
    Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
    Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Command2.Location = New System.Drawing.Point(244, 120)
    Me.Command2.Name = "Command2"
    Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Command2.Size = New System.Drawing.Size(69, 25)
    Me.Command2.TabIndex = 9
    Me.Command2.Text = "キャンセル"
    Me.Command2.UseVisualStyleBackColor = False
    '
    'Command1
    '
    Me.Command1.BackColor = System.Drawing.SystemColors.Control
    Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Command1.Location = New System.Drawing.Point(244, 92)
    Me.Command1.Name = "Command1"
    Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Command1.Size = New System.Drawing.Size(69, 25)
    Me.Command1.TabIndex = 8
    Me.Command1.Text = "通信開始"
    Me.Command1.UseVisualStyleBackColor = False
    '
    'Label15
    '
    Me.Label15.AutoSize = True
    Me.Label15.BackColor = System.Drawing.SystemColors.Control
    Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label15.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label15.Location = New System.Drawing.Point(32, 152)
    Me.Label15.Name = "Label15"
    Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label15.Size = New System.Drawing.Size(53, 16)
    Me.Label15.TabIndex = 37
    Me.Label15.Text = "PotNo."
    '
    '_Label14_3
    '
    Me._Label14_3.AutoSize = True
    Me._Label14_3.BackColor = System.Drawing.SystemColors.Control
    Me._Label14_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label14_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label14.SetIndex(Me._Label14_3, CType(3, Short))
    Me._Label14_3.Location = New System.Drawing.Point(84, 236)
    Me._Label14_3.Name = "_Label14_3"
    Me._Label14_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label14_3.Size = New System.Drawing.Size(9, 12)
    Me._Label14_3.TabIndex = 36
    Me._Label14_3.Text = " "
    '
    '_Label14_2
    '
    Me._Label14_2.AutoSize = True
    Me._Label14_2.BackColor = System.Drawing.SystemColors.Control
    Me._Label14_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label14_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label14.SetIndex(Me._Label14_2, CType(2, Short))
    Me._Label14_2.Location = New System.Drawing.Point(84, 216)
    Me._Label14_2.Name = "_Label14_2"
    Me._Label14_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label14_2.Size = New System.Drawing.Size(9, 12)
    Me._Label14_2.TabIndex = 35
    Me._Label14_2.Text = " "
    '
    '_Label14_1
    '
    Me._Label14_1.AutoSize = True
    Me._Label14_1.BackColor = System.Drawing.SystemColors.Control
    Me._Label14_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label14_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label14.SetIndex(Me._Label14_1, CType(1, Short))
    Me._Label14_1.Location = New System.Drawing.Point(84, 196)
    Me._Label14_1.Name = "_Label14_1"
    Me._Label14_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label14_1.Size = New System.Drawing.Size(9, 12)
    Me._Label14_1.TabIndex = 34
    Me._Label14_1.Text = " "
    '
    '_Label14_0
    '
    Me._Label14_0.AutoSize = True
    Me._Label14_0.BackColor = System.Drawing.SystemColors.Control
    Me._Label14_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label14_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label14.SetIndex(Me._Label14_0, CType(0, Short))
    Me._Label14_0.Location = New System.Drawing.Point(84, 176)
    Me._Label14_0.Name = "_Label14_0"
    Me._Label14_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label14_0.Size = New System.Drawing.Size(9, 12)
    Me._Label14_0.TabIndex = 33
    Me._Label14_0.Text = " "
    '
    '_Label13_3
    '
    Me._Label13_3.BackColor = System.Drawing.SystemColors.Control
    Me._Label13_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Label13_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label13_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label13.SetIndex(Me._Label13_3, CType(3, Short))
    Me._Label13_3.Location = New System.Drawing.Point(224, 244)
    Me._Label13_3.Name = "_Label13_3"
    Me._Label13_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label13_3.Size = New System.Drawing.Size(89, 17)
    Me._Label13_3.TabIndex = 32
    Me._Label13_3.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_Label13_2
    '
    Me._Label13_2.BackColor = System.Drawing.SystemColors.Control
    Me._Label13_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Label13_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label13_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label13.SetIndex(Me._Label13_2, CType(2, Short))
    Me._Label13_2.Location = New System.Drawing.Point(224, 220)
    Me._Label13_2.Name = "_Label13_2"
    Me._Label13_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label13_2.Size = New System.Drawing.Size(89, 17)
    Me._Label13_2.TabIndex = 31
    Me._Label13_2.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_Label13_1
    '
    Me._Label13_1.BackColor = System.Drawing.SystemColors.Control
    Me._Label13_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Label13_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label13_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label13.SetIndex(Me._Label13_1, CType(1, Short))
    Me._Label13_1.Location = New System.Drawing.Point(224, 196)
    Me._Label13_1.Name = "_Label13_1"
    Me._Label13_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label13_1.Size = New System.Drawing.Size(89, 17)
    Me._Label13_1.TabIndex = 30
    Me._Label13_1.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_Label13_0
    '
    Me._Label13_0.BackColor = System.Drawing.SystemColors.Control
    Me._Label13_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Label13_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label13_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label13.SetIndex(Me._Label13_0, CType(0, Short))
    Me._Label13_0.Location = New System.Drawing.Point(224, 172)
    Me._Label13_0.Name = "_Label13_0"
    Me._Label13_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label13_0.Size = New System.Drawing.Size(89, 17)
    Me._Label13_0.TabIndex = 29
    Me._Label13_0.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.BackColor = System.Drawing.SystemColors.Control
    Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label12.Location = New System.Drawing.Point(224, 156)
    Me.Label12.Name = "Label12"
    Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label12.Size = New System.Drawing.Size(93, 12)
    Me.Label12.TabIndex = 28
    Me.Label12.Text = "PCカード空き容量"
    '
    '_Label5_3
    '
    Me._Label5_3.BackColor = System.Drawing.SystemColors.Control
    Me._Label5_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Label5_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label5_3.Enabled = False
    Me._Label5_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label5_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.SetIndex(Me._Label5_3, CType(3, Short))
    Me._Label5_3.Location = New System.Drawing.Point(100, 244)
    Me._Label5_3.Name = "_Label5_3"
    Me._Label5_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label5_3.Size = New System.Drawing.Size(65, 17)
    Me._Label5_3.TabIndex = 27
    Me._Label5_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    '_Label11_3
    '
    Me._Label11_3.BackColor = System.Drawing.SystemColors.Control
    Me._Label11_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Label11_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label11_3.Enabled = False
    Me._Label11_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label11.SetIndex(Me._Label11_3, CType(3, Short))
    Me._Label11_3.Location = New System.Drawing.Point(176, 244)
    Me._Label11_3.Name = "_Label11_3"
    Me._Label11_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label11_3.Size = New System.Drawing.Size(37, 17)
    Me._Label11_3.TabIndex = 26
    Me._Label11_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    '_Label5_2
    '
    Me._Label5_2.BackColor = System.Drawing.SystemColors.Control
    Me._Label5_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Label5_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label5_2.Enabled = False
    Me._Label5_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label5_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.SetIndex(Me._Label5_2, CType(2, Short))
    Me._Label5_2.Location = New System.Drawing.Point(100, 220)
    Me._Label5_2.Name = "_Label5_2"
    Me._Label5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label5_2.Size = New System.Drawing.Size(65, 17)
    Me._Label5_2.TabIndex = 25
    Me._Label5_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    '_Label11_2
    '
    Me._Label11_2.BackColor = System.Drawing.SystemColors.Control
    Me._Label11_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Label11_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label11_2.Enabled = False
    Me._Label11_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label11.SetIndex(Me._Label11_2, CType(2, Short))
    Me._Label11_2.Location = New System.Drawing.Point(176, 220)
    Me._Label11_2.Name = "_Label11_2"
    Me._Label11_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label11_2.Size = New System.Drawing.Size(37, 17)
    Me._Label11_2.TabIndex = 24
    Me._Label11_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    '_Label5_1
    '
    Me._Label5_1.BackColor = System.Drawing.SystemColors.Control
    Me._Label5_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Label5_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label5_1.Enabled = False
    Me._Label5_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label5_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.SetIndex(Me._Label5_1, CType(1, Short))
    Me._Label5_1.Location = New System.Drawing.Point(100, 196)
    Me._Label5_1.Name = "_Label5_1"
    Me._Label5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label5_1.Size = New System.Drawing.Size(65, 17)
    Me._Label5_1.TabIndex = 23
    Me._Label5_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    '_Label11_1
    '
    Me._Label11_1.BackColor = System.Drawing.SystemColors.Control
    Me._Label11_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Label11_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label11_1.Enabled = False
    Me._Label11_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label11.SetIndex(Me._Label11_1, CType(1, Short))
    Me._Label11_1.Location = New System.Drawing.Point(176, 196)
    Me._Label11_1.Name = "_Label11_1"
    Me._Label11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label11_1.Size = New System.Drawing.Size(37, 17)
    Me._Label11_1.TabIndex = 22
    Me._Label11_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    '_Label11_0
    '
    Me._Label11_0.BackColor = System.Drawing.SystemColors.Control
    Me._Label11_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Label11_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label11_0.Enabled = False
    Me._Label11_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label11_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label11.SetIndex(Me._Label11_0, CType(0, Short))
    Me._Label11_0.Location = New System.Drawing.Point(176, 172)
    Me._Label11_0.Name = "_Label11_0"
    Me._Label11_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label11_0.Size = New System.Drawing.Size(37, 17)
    Me._Label11_0.TabIndex = 21
    Me._Label11_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.BackColor = System.Drawing.SystemColors.Control
    Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label10.Location = New System.Drawing.Point(168, 156)
    Me.Label10.Name = "Label10"
    Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label10.Size = New System.Drawing.Size(53, 12)
    Me.Label10.TabIndex = 20
    Me.Label10.Text = "有効ch数"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.BackColor = System.Drawing.SystemColors.Control
    Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label9.Location = New System.Drawing.Point(264, 332)
    Me.Label9.Name = "Label9"
    Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label9.Size = New System.Drawing.Size(20, 12)
    Me.Label9.TabIndex = 19
    Me.Label9.Text = "ms"
    Me.Label9.Visible = False
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.BackColor = System.Drawing.SystemColors.Control
    Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label8.Location = New System.Drawing.Point(160, 332)
    Me.Label8.Name = "Label8"
    Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label8.Size = New System.Drawing.Size(65, 12)
    Me.Label8.TabIndex = 17
    Me.Label8.Text = "最大待時間"
    Me.Label8.Visible = False
    '
    'Label7
    '
    Me.Label7.BackColor = System.Drawing.SystemColors.Control
    Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label7.Location = New System.Drawing.Point(20, 304)
    Me.Label7.Name = "Label7"
    Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label7.Size = New System.Drawing.Size(61, 13)
    Me.Label7.TabIndex = 15
    Me.Label7.Text = "受信データ"
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.SystemColors.Control
    Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label6.Location = New System.Drawing.Point(4, 280)
    Me.Label6.Name = "Label6"
    Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label6.Size = New System.Drawing.Size(78, 12)
    Me.Label6.TabIndex = 12
    Me.Label6.Text = "ﾃｽﾄ送信データ"
    '
    '_Label5_0
    '
    Me._Label5_0.BackColor = System.Drawing.SystemColors.Control
    Me._Label5_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me._Label5_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label5_0.Enabled = False
    Me._Label5_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label5_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.SetIndex(Me._Label5_0, CType(0, Short))
    Me._Label5_0.Location = New System.Drawing.Point(100, 172)
    Me._Label5_0.Name = "_Label5_0"
    Me._Label5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label5_0.Size = New System.Drawing.Size(65, 17)
    Me._Label5_0.TabIndex = 11
    Me._Label5_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.BackColor = System.Drawing.SystemColors.Control
    Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label4.Location = New System.Drawing.Point(100, 156)
    Me.Label4.Name = "Label4"
    Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label4.Size = New System.Drawing.Size(65, 12)
    Me.Label4.TabIndex = 10
    Me.Label4.Text = "検出測定器"
    '
    '_Label2_5
    '
    Me._Label2_5.AutoSize = True
    Me._Label2_5.BackColor = System.Drawing.SystemColors.Control
    Me._Label2_5.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label2_5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label2_5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.SetIndex(Me._Label2_5, CType(5, Short))
    Me._Label2_5.Location = New System.Drawing.Point(15, 136)
    Me._Label2_5.Name = "_Label2_5"
    Me._Label2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label2_5.Size = New System.Drawing.Size(96, 15)
    Me._Label2_5.TabIndex = 7
    Me._Label2_5.Text = "・ヘッダ＝OFF"
    '
    '_Label2_4
    '
    Me._Label2_4.AutoSize = True
    Me._Label2_4.BackColor = System.Drawing.SystemColors.Control
    Me._Label2_4.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label2_4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label2_4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.SetIndex(Me._Label2_4, CType(4, Short))
    Me._Label2_4.Location = New System.Drawing.Point(15, 120)
    Me._Label2_4.Name = "_Label2_4"
    Me._Label2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label2_4.Size = New System.Drawing.Size(130, 15)
    Me._Label2_4.TabIndex = 6
    Me._Label2_4.Text = "・デミリッタ＝CR+LF"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.SystemColors.Control
    Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label3.Location = New System.Drawing.Point(16, 28)
    Me.Label3.Name = "Label3"
    Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label3.Size = New System.Drawing.Size(234, 12)
    Me.Label3.TabIndex = 5
    Me.Label3.Text = "(8808は測定器の設定は｢ｼｽﾃﾑ｣ｷｰを３回押す)"
    '
    '_Label2_3
    '
    Me._Label2_3.AutoSize = True
    Me._Label2_3.BackColor = System.Drawing.SystemColors.Control
    Me._Label2_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label2_3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label2_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.SetIndex(Me._Label2_3, CType(3, Short))
    Me._Label2_3.Location = New System.Drawing.Point(15, 88)
    Me._Label2_3.Name = "_Label2_3"
    Me._Label2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label2_3.Size = New System.Drawing.Size(118, 15)
    Me._Label2_3.TabIndex = 4
    Me._Label2_3.Text = "・パリティー＝なし"
    '
    '_Label2_2
    '
    Me._Label2_2.AutoSize = True
    Me._Label2_2.BackColor = System.Drawing.SystemColors.Control
    Me._Label2_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label2_2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label2_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.SetIndex(Me._Label2_2, CType(2, Short))
    Me._Label2_2.Location = New System.Drawing.Point(15, 104)
    Me._Label2_2.Name = "_Label2_2"
    Me._Label2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label2_2.Size = New System.Drawing.Size(137, 15)
    Me._Label2_2.TabIndex = 3
    Me._Label2_2.Text = "・ストップビット＝1Bit"
    '
    '_Label2_1
    '
    Me._Label2_1.AutoSize = True
    Me._Label2_1.BackColor = System.Drawing.SystemColors.Control
    Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label2_1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.SetIndex(Me._Label2_1, CType(1, Short))
    Me._Label2_1.Location = New System.Drawing.Point(15, 72)
    Me._Label2_1.Name = "_Label2_1"
    Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label2_1.Size = New System.Drawing.Size(110, 15)
    Me._Label2_1.TabIndex = 2
    Me._Label2_1.Text = "・データ長＝8Bit"
    '
    '_Label2_0
    '
    Me._Label2_0.AutoSize = True
    Me._Label2_0.BackColor = System.Drawing.SystemColors.Control
    Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._Label2_0.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me._Label2_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.SetIndex(Me._Label2_0, CType(0, Short))
    Me._Label2_0.Location = New System.Drawing.Point(15, 56)
    Me._Label2_0.Name = "_Label2_0"
    Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._Label2_0.Size = New System.Drawing.Size(157, 15)
    Me._Label2_0.TabIndex = 1
    Me._Label2_0.Text = "・伝送速度＝19,200Bps"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(12, 8)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label1.Size = New System.Drawing.Size(281, 16)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "測定器のＲＳ２３２Ｃ設定は次にあわせる"
    '
    'SerialPort1
    '
    Me.SerialPort1.BaudRate = 19200
    '
    'SerialPort2
    '
    Me.SerialPort2.BaudRate = 19200
    Me.SerialPort2.PortName = "COM2"
    '
    'SerialPort3
    '
    Me.SerialPort3.BaudRate = 19200
    Me.SerialPort3.PortName = "COM3"
    '
    'SerialPort4
    '
    Me.SerialPort4.BaudRate = 19200
    Me.SerialPort4.PortName = "COM4"
    '
    'cmbPortName1
    '
    Me.cmbPortName1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbPortName1.FormattingEnabled = True
    Me.cmbPortName1.Location = New System.Drawing.Point(31, 173)
    Me.cmbPortName1.Name = "cmbPortName1"
    Me.cmbPortName1.Size = New System.Drawing.Size(62, 20)
    Me.cmbPortName1.TabIndex = 50
    '
    'cmbPortName2
    '
    Me.cmbPortName2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbPortName2.Enabled = False
    Me.cmbPortName2.FormattingEnabled = True
    Me.cmbPortName2.Location = New System.Drawing.Point(31, 197)
    Me.cmbPortName2.Name = "cmbPortName2"
    Me.cmbPortName2.Size = New System.Drawing.Size(62, 20)
    Me.cmbPortName2.TabIndex = 51
    '
    'cmbPortName3
    '
    Me.cmbPortName3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbPortName3.Enabled = False
    Me.cmbPortName3.FormattingEnabled = True
    Me.cmbPortName3.Location = New System.Drawing.Point(31, 221)
    Me.cmbPortName3.Name = "cmbPortName3"
    Me.cmbPortName3.Size = New System.Drawing.Size(62, 20)
    Me.cmbPortName3.TabIndex = 52
    '
    'cmbPortName4
    '
    Me.cmbPortName4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbPortName4.Enabled = False
    Me.cmbPortName4.FormattingEnabled = True
    Me.cmbPortName4.Location = New System.Drawing.Point(32, 244)
    Me.cmbPortName4.Name = "cmbPortName4"
    Me.cmbPortName4.Size = New System.Drawing.Size(62, 20)
    Me.cmbPortName4.TabIndex = 53
    '
    'Label16
    '
    Me.Label16.AutoSize = True
    Me.Label16.BackColor = System.Drawing.SystemColors.Control
    Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label16.Location = New System.Drawing.Point(16, 40)
    Me.Label16.Name = "Label16"
    Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label16.Size = New System.Drawing.Size(293, 12)
    Me.Label16.TabIndex = 54
    Me.Label16.Text = "(MR8880はドライバインストールで測定器の設定は設定不要)"
    '
    'CommForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(324, 270)
    Me.Controls.Add(Me.Label16)
    Me.Controls.Add(Me.cmbPortName4)
    Me.Controls.Add(Me.cmbPortName3)
    Me.Controls.Add(Me.cmbPortName2)
    Me.Controls.Add(Me.cmbPortName1)
    Me.Controls.Add(Me._Check1_3)
    Me.Controls.Add(Me._Check1_2)
    Me.Controls.Add(Me._Check1_1)
    Me.Controls.Add(Me._Check1_0)
    Me.Controls.Add(Me.Text3)
    Me.Controls.Add(Me.Text2)
    Me.Controls.Add(Me.Text1)
    Me.Controls.Add(Me.Command2)
    Me.Controls.Add(Me.Command1)
    Me.Controls.Add(Me.Label15)
    Me.Controls.Add(Me._Label14_3)
    Me.Controls.Add(Me._Label14_2)
    Me.Controls.Add(Me._Label14_1)
    Me.Controls.Add(Me._Label14_0)
    Me.Controls.Add(Me._Label13_3)
    Me.Controls.Add(Me._Label13_2)
    Me.Controls.Add(Me._Label13_1)
    Me.Controls.Add(Me._Label13_0)
    Me.Controls.Add(Me.Label12)
    Me.Controls.Add(Me._Label5_3)
    Me.Controls.Add(Me._Label11_3)
    Me.Controls.Add(Me._Label5_2)
    Me.Controls.Add(Me._Label11_2)
    Me.Controls.Add(Me._Label5_1)
    Me.Controls.Add(Me._Label11_1)
    Me.Controls.Add(Me._Label11_0)
    Me.Controls.Add(Me.Label10)
    Me.Controls.Add(Me.Label9)
    Me.Controls.Add(Me.Label8)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me._Label5_0)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me._Label2_5)
    Me.Controls.Add(Me._Label2_4)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me._Label2_3)
    Me.Controls.Add(Me._Label2_2)
    Me.Controls.Add(Me._Label2_1)
    Me.Controls.Add(Me._Label2_0)
    Me.Controls.Add(Me.Label1)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(3, 22)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "CommForm"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Text = "通信管理"
    CType(Me.Check1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents SerialPort1 As Stubs.PolledSerialPort
  Friend WithEvents SerialPort2 As Stubs.PolledSerialPort
  Friend WithEvents SerialPort3 As Stubs.PolledSerialPort
  Friend WithEvents SerialPort4 As Stubs.PolledSerialPort
  Friend WithEvents cmbPortName1 As System.Windows.Forms.ComboBox
  Friend WithEvents cmbPortName2 As System.Windows.Forms.ComboBox
  Friend WithEvents cmbPortName3 As System.Windows.Forms.ComboBox
  Friend WithEvents cmbPortName4 As System.Windows.Forms.ComboBox
  Public WithEvents Label16 As System.Windows.Forms.Label
End Class
