' Lets the operator pick up to four serial ports, then probes, identifies and sets up one
' measuring instrument per checked port before showing Form01. CommForm_Load fills the port lists,
' and picking a port closes and renames that SerialPort and may enable the next checkbox.
' Command1_Click then opens the ports in slot order and fills the shared arrays KikiTip, BiTyp,
' KikiOPT, CH, GPIBCH, VLMax, VLMin and MemCard for later code. Each port's DataReceived handler
' appends incoming text to its RS_RedDT entry while the matching Rs_inp_Mod entry is zero.
Imports System.IO.Ports
Imports Microsoft.VisualBasic.Compatibility
Friend Class CommForm
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Number of serial ports found at load; it decides which further slot checkboxes a port
  ''' selection may enable.
  ''' </summary>
  Dim MaxPot As Short
  ''' <summary>
  ''' A nonzero check state turns into True, so the port lists for slots 2 to 4 follow their
  ''' checkboxes; the first list is not toggled here.
  ''' </summary>
  Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
    Dim Index As Short = Check1.GetIndex(eventSender)
    cmbPortName2.Enabled = Check1(1).CheckState
    cmbPortName3.Enabled = Check1(2).CheckState
    cmbPortName4.Enabled = Check1(3).CheckState

  End Sub
  Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
    Dim GPIBCD As Integer
    Dim SWaitT As Single
    Dim CnLp As Short
    Dim OptLp As Object
    Dim j As Short
    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
    ' Fixed acquisition settings, sent later as ":CONF:SHOT 20" and ":CONF:TDIV 2E-3".
    T_Div = 2
    S_Div = 20
    GpSc = 3
    GC = 0
    MaxCh = 0

    '使用測定器の検索
    ''接続されている機器のコントローラ検索
    For GC = 0 To GpSc
      If Check1(GC).CheckState = CheckState.Checked Then
        If GC = 0 And (SerialPort1.IsOpen = False) Then
          ' Only the Open call is guarded; if it fails, control jumps to RS232Err, which reports a
          ' missing port and ends the click.
          On Error GoTo RS232Err
          SerialPort1.Open()
          On Error GoTo 0
        ElseIf GC = 1 And (SerialPort2.IsOpen = False) Then
          On Error GoTo RS232Err
          SerialPort2.Open()
          On Error GoTo 0
        ElseIf GC = 2 And (SerialPort3.IsOpen = False) Then
          On Error GoTo RS232Err
          SerialPort3.Open()
          On Error GoTo 0

        ElseIf GC = 3 And (SerialPort4.IsOpen = False) Then
          On Error GoTo RS232Err
          SerialPort4.Open()
          On Error GoTo 0
        End If

        ' Sends ":ABORT", waits 200 ms, sends the ATSA setting, then asks for the identity reply.
        stsL = RS_wrt(RSAdrs(GC), ":ABORT")
        Wait(200)
        stsL = RS_wrt(RSAdrs(GC), ":CONF:ATSA OFF")
        stsL = RS_wrt(RSAdrs(GC), "*IDN?")
        '機器アイテムの検索
        RcvData = ""
        RcvData = RS_T_Red(RSAdrs(GC))
        Dim wrks() As String = Split(RcvData, ",")
        ' A reply with no comma, empty included, splits into one element and is taken as no
        ' instrument answering; only this slot's port is closed.
        If UBound(wrks) = 0 Then
          MsgBox(GC + 1 & "の測定器が確認できません.測定器のアドレスと設定があっているかを確認して下さい．", , "エラー")
          Select Case GC
            Case 0
              SerialPort1.Close()
            Case 1
              SerialPort2.Close()
            Case 2
              SerialPort3.Close()
            Case 3
              SerialPort4.Close()
          End Select
          Me.Cursor = System.Windows.Forms.Cursors.Default
          Exit Sub
        End If
        Label5(GC).Text = wrks(1)
      Else
        ' The first unchecked slot gets address -1, and the loop ends with GC one past the last
        ' probed slot.
        RSAdrs(GC) = -1
        Exit For
      End If

      '次の機器のポートを開く
    Next GC
    GpSc = GC - 1
    ' GpSc is -1 only when slot 1 itself was unchecked.
    If GpSc = -1 Then
      MsgBox("測定器が確認できません.測定器のアドレスと設定があっているかを確認して下さい．", , "エラー")
      Me.Cursor = System.Windows.Forms.Cursors.Default
      SerialPort1.Close()
      Exit Sub
    End If
    '---機器の個数分繰り返し
    '  測定器の初期化
    For CnLp = 0 To GpSc
      ' GC tracks CnLp because the port calls and some arrays below are indexed by GC.
      GC = CnLp
      Select Case GC
        Case 0
          If SerialPort1.IsOpen = False Then SerialPort1.Open()
        Case 1
          If SerialPort2.IsOpen = False Then SerialPort2.Open()
        Case 2
          If SerialPort3.IsOpen = False Then SerialPort3.Open()
        Case 3
          If SerialPort4.IsOpen = False Then SerialPort4.Open()
      End Select

      ' GPIBCD keeps the status returned for "*CLS"; a nonzero value stops setup below.
      GPIBCD = RS_wrt(RSAdrs(GC), "*CLS")
      stsL = RS_wrt(RSAdrs(GC), "*IDN?")
      '機器アイテムの検索
      RcvData = ""
      RcvData = RS_T_Red(RSAdrs(GC))
      Dim wrks() As String = Split(RcvData, ",")
      ' The model number is read from the second identity field, starting at its first "8"; e.g.
      ' "8835-01" gives Val("8835-01") = 8835.
      KikiTip(CnLp) = Val(Mid(wrks(1), InStr(wrks(1), "8")))
      Label5(CnLp).Text = KikiTip(CnLp)
      Label5(CnLp).Enabled = True
      Label11(CnLp).Enabled = True
      If GPIBCD <> 0 Or KikiTip(CnLp) < 8808 Then
        MsgBox("測定器が初期化できません.測定器のアドレスと設定があっているかを確認して下さい．", , "エラー")
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
      End If
      '測定器タイプの検出
      If KikiTip(CnLp) = 8808 Then
        BiTyp(CnLp) = 0
      ElseIf KikiTip(CnLp) = 8880 Then
        BiTyp(CnLp) = 3
        RcvData = "1,1,1,1,"
        GoTo Opt_Ins
      ElseIf KikiTip(CnLp) = 8835 Then
        BiTyp(CnLp) = 2
      ElseIf KikiTip(CnLp) = 8841 Or KikiTip(CnLp) = 8842 Then
        BiTyp(GC) = 1
      End If
      '8880以外オプション検索
      stsL = RS_wrt(RSAdrs(GC), "*OPT?")
      RcvData = ""
      RcvData = RS_T_Red(RSAdrs(GC))
      ' For 8808 only the first 8 characters are kept, which covers the first four option codes.
      If KikiTip(CnLp) = 8808 Then RcvData = Mid(RcvData, 1, 8)
Opt_Ins:
      Dim ChNum As Short = 0
      ' Padding with 32 zeros means all 16 codes can be read; e.g. "1,1,1,1," gives codes 1 for
      ' slots 0 to 3 and 0 for slots 4 to 15.
      RcvData = RcvData & "00000000000000000000000000000000"
      For OptLp = 0 To 15
        ' Each code is the single character at position 2*OptLp+1, one digit per comma-separated
        ' field.
        KikiOPT(CnLp, OptLp) = Val(Mid(RcvData, OptLp * 2 + 1, 1))
      Next OptLp
      For j = 0 To 15
        '        AIQ=HIOKI,3304,173427208,01-01
        '8880ch数
        If KikiOPT(CnLp, j) = 1 Or KikiOPT(CnLp, j) = 4 Or KikiOPT(CnLp, j) = 7 Then
          ChNum = ChNum + 1
          CH(MaxCh + ChNum - 1) = j + 1
          GPIBCH(MaxCh + ChNum - 1) = CnLp
        End If
        'ﾚﾝｼﾞの設定
        If KikiTip(CnLp) = 8808 Or KikiTip(CnLp) = 8880 Then
          VLMax(CnLp, j) = 100 : VLMin(CnLp, j) = 0.01
        ElseIf KikiTip(CnLp) = 8835 Then
          If KikiOPT(CnLp, j) = 1 Or KikiOPT(CnLp, j) = 4 Then
            VLMax(CnLp, j) = 50 : VLMin(CnLp, j) = 0.01
          ElseIf KikiOPT(CnLp, j) = 7 Then
            VLMax(CnLp, j) = 5 : VLMin(CnLp, j) = 0.02
          Else
            VLMax(CnLp, j) = 0 : VLMin(CnLp, j) = 0
          End If
        Else
          If KikiOPT(CnLp, j) = 1 Or KikiOPT(CnLp, j) = 4 Then
            VLMax(CnLp, j) = 20 : VLMin(CnLp, j) = 0.005
          ElseIf KikiOPT(CnLp, j) = 7 Then
            VLMax(CnLp, j) = 2 : VLMin(CnLp, j) = 0.01
          Else
            VLMax(CnLp, j) = 0 : VLMin(CnLp, j) = 0
          End If
        End If
      Next j
      ' An instrument with no channels ends the whole program, not just this click.
      If ChNum = 0 Then
        MsgBox("測定器" & KikiTip(CnLp) & "で必要な入力チャンネルが確認できませんでした。プログラムを終了します。", , "エラー")
        Me.Cursor = System.Windows.Forms.Cursors.Default
        End
      End If
      Label11(CnLp).Text = ChNum

      'PCカード対応
      stsL = RS_wrt(RSAdrs(GC), ":FDISK:FREE?")         '---空き容量
      RcvData = ""
      RcvData = RS_T_Red(RSAdrs(GC))

      ' A reply of "T" counts as no card (0 MB); otherwise the reply is divided by 1024 twice,
      ' e.g. "1048576" is shown as "1.0MB".
      If RcvData = "T" Then
        MemCard(CnLp) = 0
      Else
        MemCard(CnLp) = Val(Val(RcvData) / 1024 / 1024)  'MB
      End If
      Label13(CnLp).Text = VB6.Format(MemCard(CnLp), "#,##0.0MB")
      Wait(500)
      ' MaxCh grows so the next instrument's channels follow on in CH and GPIBCH.
      MaxCh = MaxCh + ChNum
    Next CnLp
    Wait(1000)
    GC = 0
    ''---機器毎の初期化処理
    For GC = 0 To GpSc
      ' Per-instrument setup: headers off, memory function, shot length and time per division,
      ' then a display command chosen by BiTyp, with "*OPC?" added.
      stsL = RS_wrt(RSAdrs(GC), ":HEAD OFF")
      stsL = RS_wrt(RSAdrs(GC), ":FUNM MEM")
      stsL = RS_wrt(RSAdrs(GC), ":CONF:SHOT " & S_Div & ";:CONF:TDIV " & T_Div & "E-3")
      If BiTyp(GC) = 0 Then
        stsL = RS_wrt(RSAdrs(GC), ":DISP:DIRE DISP;*OPC?")
      Else
        stsL = RS_wrt(RSAdrs(GC), ":DISP:CHAN DISP;*OPC?")
      End If
      ' Polls for the "1" reply to "*OPC?" for at most about one second; Abs makes a midnight
      ' reset of Timer end the wait instead of making it longer.
      SWaitT = DateAndTime.Timer
      Call RS_BCls(GC)
      Dim RcvData As String
      Do
        RcvData = RS_T_Red(GC)
      Loop Until RcvData = "1" Or Math.Abs(DateAndTime.Timer - SWaitT) > 1
      Debug.Print(DateAndTime.Timer - SWaitT)
      '日付、時刻
      stsL = RS_wrt(RSAdrs(GC), ":SYST:DATE " & VB6.Format(Now, "yy,m,d"))
      stsL = RS_wrt(RSAdrs(GC), ":SYST:TIME " & VB6.Format(Now, "h,m,s"))
    Next GC
    GC = 0
    ' The form is hidden, not closed, so its opened SerialPorts and their handlers stay in place
    ' while Form01 runs.
    Me.Visible = False
    Form01.Show()
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Exit Sub
RS232Err:
    MsgBox("Commポートがありません.ポートのアドレスを確認して下さい．", , "エラー")
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Exit Sub
  End Sub
  

  ''' <summary>
  ''' End stops the whole application at once.
  ''' </summary>
  Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
    End
  End Sub

  ''' <summary>
  ''' Slot i gets address i.
  ''' </summary>
  Private Sub CommForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    Dim ii As Short
    For ii = 0 To 3
      RSAdrs(ii) = ii
      RSAdrs(ii) = ii
    Next
    Dim PortNames() As String = IO.Ports.SerialPort.GetPortNames()
    Dim PortName As String
    cmbPortName1.Items.Clear()
    cmbPortName2.Items.Clear()
    cmbPortName3.Items.Clear()
    cmbPortName4.Items.Clear()
    ' List k is filled only when at least k ports exist, and each filled list gets every port
    ' name; e.g. two ports fill lists 1 and 2 only.
    MaxPot = PortNames.Length
    For ii = 1 To PortNames.Length
      Select Case ii
        Case 1
          For Each PortName In PortNames
            cmbPortName1.Items.Add(PortName)
          Next PortName
        Case 2
          For Each PortName In PortNames
            cmbPortName2.Items.Add(PortName)
          Next PortName

        Case 3
          For Each PortName In PortNames
            cmbPortName3.Items.Add(PortName)
          Next PortName

        Case 4
          For Each PortName In PortNames
            cmbPortName4.Items.Add(PortName)
          Next PortName

      End Select

    Next

  End Sub

  Private Sub Text3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.TextChanged
    ' Positive values set Timer1's interval in milliseconds; both timer ticks turn off their own
    ' timer, so each fires once.
    If Val(Text3.Text) > 0 Then Timer1.Interval = Val(Text3.Text)
  End Sub

  Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
    Timer1.Enabled = False
  End Sub

  Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
    Timer2.Enabled = False
  End Sub

  Private Sub _Label16_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub

  Private Sub _Check1_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Check1_0.CheckedChanged

  End Sub

  Private Sub cmbPortName1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPortName1.SelectedIndexChanged
    ' The port is closed before renaming because a SerialPort's PortName cannot be changed while
    ' it is open; the next checkbox is enabled only if that many ports exist.
    SerialPort1.Close()
    SerialPort1.PortName = cmbPortName1.SelectedItem.ToString()
    If MaxPot > 1 Then
      Check1(1).Enabled = True
    End If
    

  End Sub
  Private Sub cmbPortName2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPortName2.SelectedIndexChanged
    SerialPort2.Close()
    SerialPort2.PortName = cmbPortName2.SelectedItem.ToString()
    If MaxPot > 2 Then
      Check1(2).Enabled = True
    End If

  End Sub
  Private Sub cmbPortName3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPortName3.SelectedIndexChanged
    SerialPort3.Close()
    SerialPort3.PortName = cmbPortName3.SelectedItem.ToString()
    If MaxPot > 3 Then
      Check1(3).Enabled = True
    End If

  End Sub
  Private Sub cmbPortName4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPortName4.SelectedIndexChanged
    SerialPort4.Close()
    ' Slot 4 is the last, so no further checkbox is enabled.
    SerialPort4.PortName = cmbPortName4.SelectedItem.ToString()

  End Sub
  ''' <summary>
  ''' These handlers run on the port's own thread; text is appended to the slot's buffer only while
  ''' its Rs_inp_Mod entry is zero.
  ''' </summary>
  Private Sub SerialPort4_DataReceived(ByVal sender As System.Object, _
   ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) _
   Handles SerialPort4.DataReceived
    If SerialPort4.BytesToRead > 0 And (Rs_inp_Mod(3) = 0) Then
      RS_RedDT(3) = RS_RedDT(3) + SerialPort4.ReadExisting()

    End If

  End Sub
  Private Sub SerialPort3_DataReceived(ByVal sender As System.Object, _
   ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) _
   Handles SerialPort3.DataReceived
    If SerialPort3.BytesToRead > 0 And (Rs_inp_Mod(2) = 0) Then
      RS_RedDT(2) = RS_RedDT(2) + SerialPort3.ReadExisting()

    End If
  End Sub
  Private Sub SerialPort2_DataReceived(ByVal sender As System.Object, _
       ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) _
   Handles SerialPort2.DataReceived
    If SerialPort2.BytesToRead > 0 And (Rs_inp_Mod(1) = 0) Then
      RS_RedDT(1) = RS_RedDT(1) + SerialPort2.ReadExisting()

    End If
  End Sub
  Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, _
      ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) _
  Handles SerialPort1.DataReceived
    If SerialPort1.BytesToRead > 0 And (Rs_inp_Mod(0) = 0) Then
      RS_RedDT(0) = RS_RedDT(0) + SerialPort1.ReadExisting()

    End If

  End Sub

  Private Sub _Check1_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Check1_1.CheckedChanged

  End Sub
End Class
