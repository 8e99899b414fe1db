Imports H88xxRS_Net
Imports H88xxRS_Net.My

' 子プロセスとして動かす筋書き: プログラムのフォームを人が操作するように動かし、結果を
' "名前=値" の行で書き出す (End でプログラムごと終わる測定もここで動く)
'   H88xxRSNet.Tests.exe <筋書き> <出力ファイル> [引数...]
Module Child
    ''' <summary>
    ''' Writer for the result file named by the second argument. AutoFlush sends each Report line to
    ''' disk at once, so lines already written survive even if the program ends without returning
    ''' from Main.
    ''' </summary>
    Private Out As IO.StreamWriter
    ''' <summary>
    ''' Text of each message box that AnswerDialogs closes; it is reported as one "said" line joined
    ''' with "|", and stays empty when no box appeared.
    ''' </summary>
    Private ReadOnly Said As New List(Of String)

    ''' <summary>
    ''' The arguments are: args(0) the scenario, args(1) the result file, args(2) the recorder
    ''' count, args(3) the file name for file dialogs, and args(4..7) the measurement settings. The
    ''' reports after the scenario are only written if the scenario returns.
    ''' </summary>
    Sub Main(ByVal args() As String)
        Out = New IO.StreamWriter(args(1)) With {.AutoFlush = True}
        ' The dialog timer must run before anything can open a modal box. args(3) is optional and
        ' falls back to an empty name.
        AnswerDialogs(Said, If(args.Length > 3, args(3), ""))
        MyProject.Forms.CommForm.Show()
        ' Lets CommForm finish loading and handle pending messages before its combos are touched.
        Pump(0.3)
        Connect(CInt(args(2)))
        If args(0) = "start" Then Start()
        ' MeasurementTests sends "measure", n, the data path, q2, "2", feeders and saveFormat. So
        ' the data path is args(3), q2 is args(4), minutes is args(5), feeders is args(6) and
        ' saveFormat is args(7).
        If args(0) = "measure" Then Measure(CShort(args(4)), CInt(args(5)), CShort(args(6)), CShort(args(7)))
        If args(0) = "again" Then Again()
        If args(0) = "commands" Then Commands()
        Report("said", String.Join("|", Said))
        Report("commform", MyProject.Forms.CommForm.Visible)
        Report("form01", MyProject.Forms.Form01.Visible)
        ' One label line and one bityp line per connected recorder, for indices 0 to n-1.
        For i As Integer = 0 To CInt(args(2)) - 1
            Report("label" & i, CommFormLabels(i))
            Report("bityp" & i, BiTyp(i))
        Next
        Report("maxch", MaxCh)
        Report("ch", String.Join(",", Enumerable.Range(0, 10).Select(Function(i) CH(i))))
        Report("gpibch", String.Join(",", Enumerable.Range(0, 10).Select(Function(i) GPIBCH(i))))
    End Sub

    Private Function CommFormLabels(ByVal i As Integer) As String
        Dim c As CommForm = MyProject.Forms.CommForm
        ' Joins three label arrays for recorder i, giving lines such as "8835/4/64.0MB" in
        ' CommFormTests.
        Return c.Label5(i).Text & "/" & c.Label11(i).Text & "/" & c.Label13(i).Text
    End Function

    Public Sub Report(ByVal name As String, ByVal value As Object)
        ' CStr turns Booleans into "True" or "False", which is the form the tests compare against.
        Out.WriteLine(name & "=" & CStr(value))
    End Sub

    ' 通信管理: ポート /dev/ttyS8 から n 台を選んで通信開始
    Private Sub Connect(ByVal n As Integer)
        Dim c As CommForm = MyProject.Forms.CommForm
        ' Only four port combos exist, so n must be from 1 to 4.
        Dim combos() As ComboBox = {c.cmbPortName1, c.cmbPortName2, c.cmbPortName3, c.cmbPortName4}
        For i As Integer = 0 To n - 1
            ' The order matters: combo i-1 gets its port before Check1(i) is clicked, because that
            ' box is only enabled once the previous port is chosen, and the click in turn enables
            ' combo i.
            If i > 0 Then Raise(c.Check1(i), "Click")
            ' Recorder i sits on /dev/ttyS(8+i). For example, the second recorder uses /dev/ttyS9.
            combos(i).SelectedItem = "/dev/ttyS" & (8 + i)
        Next
        ' The half-second pump lets the recorder replies, and any boxes they cause, run before
        ' returning.
        c.Command1.PerformClick()
        Pump(0.5)
    End Sub

    ' 通信開始が途中で失敗したあと、2台目を外してもう一度通信開始
    Private Sub Again()
        Dim c As CommForm = MyProject.Forms.CommForm
        ' This is the same Click as in Connect, here unticking the second recorder so only the
        ' first port is used.
        Raise(c.Check1(1), "Click")
        c.Command1.PerformClick()
        Pump(0.5)
    End Sub

    ' 8880 (/dev/ttyS8) へのカード保存とレンジ上げ、何もつながらない /dev/ttyS9 へのレンジ問合せ
    Private Sub Commands()
        ' The hour has a single digit, so the card-save name in the recorder log carries a
        ' one-digit hour, which the test checks.
        ICDat = #12/15/2026 9:30:01 AM# : ic = 5
        ICout()
        ' One-element arrays let RngUp write the new range back into ranges(0). The test expects
        ' 0.2 to become 0.5.
        Dim ranges() As Single = {0.2F}, channels() As Short = {1}, mags() As Single = {1}
        RngUp(0, ranges, channels, 0, mags, 0)
        Report("rngup", ranges(0))
        Dim c As CommForm = MyProject.Forms.CommForm
        ' The test puts no recorder on /dev/ttyS9, so Range gets no answer and the test expects 0.
        c.SerialPort2.PortName = "/dev/ttyS9"
        c.SerialPort2.Open()
        Report("range", Range(1, 1, mags(0)))
    End Sub

    ' 設定画面: 5秒待ってから ".." でファイルを選び、三相３Ｍで測定開始
    Private Sub Start()
        Dim f As Form01 = MyProject.Forms.Form01
        ' Six seconds leave a one-second margin over the five-second wait. The two reports capture
        ' the form's state after it.
        Pump(6)
        Report("command4", f.Command4.Enabled)
        Report("label4", f.Label4.Visible)
        ' Command10 opens the file dialog, which AnswerDialogs fills with args(3). label7 and
        ' PasName then show the chosen file.
        f.Command10.PerformClick()
        Report("label7", f.Label7.Text)
        Report("pasname", PasName)
        f.Option2(4).PerformClick()
        f.Command4.PerformClick()
        ' Each visibility line reads "Form01/Form02", for example "False/True" once the
        ' measurement form has taken over.
        Report("started", f.Visible & "/" & MyProject.Forms.Form02.Visible)
        ' 結線確認のあとキャンセルで設定画面に戻る
        WiringChecked().Command1(0).PerformClick()
        ' Gives the cancel time to bring Form01 back before its visibility is read.
        Pump(1)
        Report("cancel", f.Visible & "/" & MyProject.Forms.Form02.Visible)
        ' もう一度測定開始 (前に開いたファイルを開き直す)
        f.Command4.PerformClick()
        Report("again", f.Visible & "/" & MyProject.Forms.Form02.Visible)
    End Sub

    ' Form02 が結線確認を出すまで待ち、周波数と入力値を書き出す
    Private Function WiringChecked() As Form02
        Dim f2 As Form02 = MyProject.Forms.Form02
        Dim limit As Date = Now.AddSeconds(120)
        ' Polls every 0.2 s. After 120 s it gives up and reports whatever text Label2 holds.
        Do Until f2.Label2.Text.Contains("結線") Or Now > limit
            Pump(0.2)
        Loop
        ' Label2 spans several lines. Report writes one line per name, and RunChild parses line by
        ' line, so vbCr becomes "|".
        Report("form02label2", f2.Label2.Text.Replace(vbCr, "|"))
        Report("form02label4", f2.Label4.Text)
        Return f2
    End Function

    ' 測定: 種類 q2、期間 minutes 分、フィーダ feeders 本 (Form03 は最後のフィーダを表示)、保存形式 saveFormat、
    ' 保存・印刷・カード保存は1分ごと、波形ファイルあり。
    ' Form02 の結線確認を待ってＯＫ、あとは Form03 の測定ループが End で終わるまで回る
    Private Sub Measure(ByVal q2 As Short, ByVal minutes As Integer, ByVal feeders As Short, ByVal saveFormat As Short)
        Dim f As Form01 = MyProject.Forms.Form01
        Pump(6)
        ' Combo1 lists feeder counts from 1 upwards, so a count of feeders is index feeders-1.
        f.Combo1.SelectedIndex = feeders - 1
        f.Option2(q2).PerformClick()
        f.Option7(saveFormat).PerformClick()
        f.Check1.Checked = True
        f.Option11(0).PerformClick()
        ' With Option11(0) chosen, NumericUpDown2 feeds sm, so records are saved every minute.
        ' Option10(5) does the same for card saves through ic, as Form01Tests shows.
        f.NumericUpDown2.Value = 1
        f.Option10(5).PerformClick()
        ' 分の初めに始める: 最初の保存が次の分にずれると、追いつく2記録が同じ分の波形ファイル1つになる
        Do While Now.Second > 15 : Pump(0.5) : Loop
        Dim t0 As Date = Now
        ' Start is t0 to the minute and end is t0 plus minutes. For example, t0 at 10:00:12 with 2
        ' minutes gives 10:00 and 10:02.
        f.Text5(0).Text = Format(t0, "yyyy/MM/dd")
        f.Text6(0).Text = Format(t0, "HH:mm")
        f.Text5(1).Text = Format(t0.AddMinutes(minutes), "yyyy/MM/dd")
        f.Text6(1).Text = Format(t0.AddMinutes(minutes), "HH:mm")
        ' The file is chosen through the dialog before Command4 starts.
        f.Command10.PerformClick()
        f.Command4.PerformClick()
        Dim f2 As Form02 = WiringChecked()
        Report("picture", Drawn(f2.Picture1))
        ' Form03 の表示を測定のたびに順に切り替えて、前の回に描いたものを書き出す
        Dim shown As Integer = -1
        Dim f3 As Form03 = MyProject.Forms.Form03
        ' The handler is attached before OK is clicked so the first display is caught. Each data
        ' display reports the view chosen at the previous one, then moves Combo1 on, wrapping to 0
        ' after the last item.
        AddHandler f3.Label2.TextChanged, Sub()
                                              If f3.Label2.Text.StartsWith("基本周波数") Then Report("frequency", f3.Label2.Text)
                                              If f3.Label2.Text <> "データ表示中" Then Exit Sub
                                              Report("label1", f3.Label1.Text)
                                              ' A grid view reports its row count, the last Grid02
                                              ' column at row hr\2, and the first and last Grid01
                                              ' rows of column 1. A picture view reports its Drawn
                                              ' count.
                                              If shown >= 0 Then Report("view" & shown, If(f3.Grid01.Visible, "grid" & f3.Grid01.RowCount & ":" & CStr(f3.Grid02(f3.Grid02.ColumnCount - 1, hr \ 2).Value) & ":" & CStr(f3.Grid01(1, 0).Value) & ":" & CStr(f3.Grid01(1, f3.Grid01.RowCount - 1).Value), "picture" & Drawn(f3.Picture1)))
                                              shown = (f3.Combo1.SelectedIndex + 1) Mod f3.Combo1.Items.Count
                                              f3.Combo1.SelectedIndex = shown
                                          End Sub
        ' Command1(1) is the OK button.
        f2.Command1(1).PerformClick()
        f3.Combo2.SelectedIndex = feeders - 1
        ' An hour of pumping is far longer than a two-minute run. Run in Helpers kills the process
        ' after ten minutes.
        Pump(3600)
    End Sub

    ' 描いた点 (白でも透明でもない画素) の数
    Private Function Drawn(ByVal pic As PictureBox) As Integer
        Dim b As Bitmap = pic.Image, n As Integer = 0
        ' Only every second pixel in each direction is sampled. For example, a 100×100 image has
        ' at most 2500 sampled points.
        For x As Integer = 0 To b.Width - 1 Step 2
            For y As Integer = 0 To b.Height - 1 Step 2
                Dim c As Color = b.GetPixel(x, y)
                ' Fully transparent pixels are left out. White is compared by ARGB value, so any
                ' opaque white counts as undrawn.
                If c.A > 0 And c.ToArgb() <> Color.White.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>
    ''' Runs the message loop, with DoEvents every 10 ms, so timers and form events, including
    ''' AnswerDialogs, run while the scenario waits.
    ''' </summary>
    Public Sub Pump(ByVal seconds As Double)
        Dim until As Date = Now.AddSeconds(seconds)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub
End Module
