Imports System.Text.RegularExpressions
Imports H88xxRS_Net
Imports H88xxRS_Net.My
Imports Xunit

' 測定を始めから終わりまで (子プロセス; 測定ループは End でプログラムごと終わる)。
' スタンドインの波形 stubs/wave.txt: 6600 V (PT 60)、電圧は5次4%・7次2%、電流 100 A は3次10%・5次20%
Public Class MeasurementTests
    ''' <summary>
    ''' √(4²+2²) = 4.472 and √(10²+20²) = 22.36, from the harmonic content of the wave.
    ''' </summary>
    Private Const VoltageThd As Double = 4.472, CurrentThd As Double = 22.36
    Private Const R8835 As String = "8835:1,1,1,1,:stubs/wave.txt"

    ' 記録計 recorders で種類 q2、フィーダ feeders 本、保存形式 saveFormat (0 平均値、1 瞬時値) の2分間の測定
    Private Shared Function Measure(ByVal q2 As Integer, ByVal feeders As Integer, ByVal saveFormat As Integer, ParamArray recorders() As String) As Dictionary(Of String, String)
        ' The folder is emptied first so that file counts and record reads see only this run. "2"
        ' is the length of the measurement in minutes.
        StartRecorders(recorders)
        IO.Directory.CreateDirectory("/tmp/h88measure")
        For Each old As String In IO.Directory.GetFiles("/tmp/h88measure") : IO.File.Delete(old) : Next
        Return RunChild("measure", CStr(recorders.Length), "/tmp/h88measure/data", CStr(q2), "2", CStr(feeders), CStr(saveFormat))
    End Function

    ' 1記録: 日付(Single)、時分(Short)、256次の電圧(Single)、電流(Single) …
    Private Shared Function Records(ByVal path As String, ByVal size As Integer) As List(Of Single())
        ' Reads each record's header and its first 512 Singles, 6 + 2048 bytes. The rest of size
        ' only sets the record stride and the whole-record length check.
        Dim bytes() As Byte = IO.File.ReadAllBytes(path)
        Assert.Equal(0, bytes.Length Mod size)
        Dim list As New List(Of Single())
        For r As Integer = 0 To bytes.Length \ size - 1
            Dim o As Integer = r * size
            ' 514 entries: two header values, then 256 voltages and 256 currents.
            Dim v(513) As Single
            v(0) = BitConverter.ToSingle(bytes, o)
            ' The Int16 time field is stored in the Single array.
            v(1) = BitConverter.ToInt16(bytes, o + 4)
            For i As Integer = 0 To 511
                v(i + 2) = BitConverter.ToSingle(bytes, o + 6 + 4 * i)
            Next
            list.Add(v)
        Next
        Return list
    End Function

    Private Shared Sub Near(ByVal expected As Double, ByVal actual As Double, ByVal tolerance As Double)
        Assert.InRange(actual, expected - tolerance, expected + tolerance)
    End Sub

    ' 電圧 v(2..257) は1～256次、電流 v(258..513)
    Private Shared Sub AssertWave(ByVal rec As Single(), ByVal volts As Double)
        Near(volts, rec(2), volts * 0.005)
        Near(100, rec(258), 0.5)
        ' The n-th voltage harmonic is v(n+1) and the n-th current harmonic is v(257+n). So rec(6)
        ' and rec(8) are the 5th and 7th voltages, and rec(260) and rec(262) are the 3rd and 5th
        ' currents.
        Near(VoltageThd, Math.Sqrt(rec(6) ^ 2 + rec(8) ^ 2) / rec(2) * 100, 0.1)
        Near(CurrentThd, Math.Sqrt(rec(260) ^ 2 + rec(262) ^ 2) / rec(258) * 100, 0.2)
        ' The 2nd and 3rd voltages and the 2nd current are absent from the wave, so their sum is
        ' near 0.
        Near(0, rec(3) + rec(4) + rec(259), 0.5)
    End Sub

    ' Form02: 周波数と入力値 (実効値は高調波を含む)
    Private Shared Sub AssertInputs(ByVal r As Dictionary(Of String, String))
        Assert.Equal("基本波周波数 50.00Hz", r("form02label4"))
        Dim inputs() As Double = Numbers(r("form02label2"))
        ' 6601.6 × √(1+0.04²+0.02²) = 6608.2, and 100 × √(1+0.1²+0.2²) = 102.5.
        Near(6608.2, inputs(0), 5) : Near(6608.2, inputs(1), 5)
        Near(102.5, inputs(2), 0.5) : Near(102.5, inputs(3), 0.5)
    End Sub

    Private Shared Function Numbers(ByVal text As String) As Double()
        ' Only numbers with a decimal point are taken, with an optional minus sign and thousands
        ' commas. For example, "6,608.2" becomes 6608.2.
        Return Regex.Matches(text, "-?[\d,]+\.\d+").Cast(Of Match).Select(Function(m) CDbl(m.Value.Replace(",", ""))).ToArray()
    End Function

    <Fact>
    Public Sub MainLoopFromStartToEnd()
        ' Three-phase type 2, one feeder, average values, one 8835.
        Dim r = Measure(2, 1, 0, R8835)
        Assert.Equal("0", r("exit"))
        AssertInputs(r)
        Assert.True(CInt(r("picture")) > 50)
        ' Form03: 8835 は1区分100点 (測定ループの周波数)
        Assert.Equal("基本周波数 50.00Hz", r("frequency"))
        ' Form03: 基本波 6601.6 V、2要素の電力 2×6601.6×100×cos30° = 1.143 MW
        Dim summary() As Double = Numbers(r("label1"))
        ' Summary order: voltage, current, power.
        Near(6601.6, summary(0), 5)
        Near(100, summary(1), 0.5)
        Near(1.1434, summary(2), 0.005)
        Assert.Contains("MW", r("label1"))
        Assert.Contains("V= 4.5%", r("label1"))
        Assert.Contains("I= 22.4%", r("label1"))
        ' 表示: 表 (2～5) はグリッド、ほかは Picture1 に描く
        For v As Integer = 0 To 8
            If v >= 1 And v <= 4 Then
                Assert.StartsWith("grid", r("view" & v))
            Else
                Assert.True(CInt(r("view" & v).Replace("picture", "")) > 100, "view " & v)
            End If
        Next
        ' 記録: 保存間隔(1分)ごとに1記録、波形ファイルも1記録ごと
        Dim recs = Records("/tmp/h88measure/data.hn1", 6 + 1024 * 2 + 512 + 50)
        ' A two-minute run saving once a minute leaves 2 to 4 records.
        Assert.InRange(recs.Count, 2, 4)
        ' Consecutive records' time fields differ by exactly one minute.
        Assert.Equal(recs(0)(1) + 1, recs(1)(1))
        AssertWave(recs(0), 6601.6)
        Assert.Equal(recs.Count, IO.Directory.GetFiles("/tmp/h88measure", "*Wev.Sdat").Length)
        ' オートプリントとカード保存 (1分ごと)
        Dim log As String() = IO.File.ReadAllLines("/tmp/recorders/ttyS8.log")
        Assert.InRange(log.Count(Function(l) l = ":PRIN"), 2, 4)
        Assert.InRange(log.Count(Function(l) Regex.IsMatch(l, "^:FDISK:SAVE '\d+D\d+H\d+\.MEM',Bin,ALL$")), 2, 4)
    End Sub

    <Fact>
    Public Sub MainLoop3MFromStartToEnd()
        Dim r = Measure(4, 1, 0, R8835)
        Assert.Equal("0", r("exit"))
        ' 三相３Ｍ (平均値): 相電圧 6601.6/√3、相ごとのファイル
        Near(3811.4, Numbers(r("label1"))(0), 5)
        For Each name As String In {"data.hn1", "data_2.hn1", "data_3.hn1"}
            Dim recs = Records("/tmp/h88measure/" & name, 6 + 1024 * 2 + 512 * 2)
            Assert.InRange(recs.Count, 2, 4)
            Assert.Equal(recs(0)(1) + 1, recs(1)(1))
            If name = "data.hn1" Then AssertWave(recs(0), 3811.4)
            ' 相ごとの基本波電圧の位相は、その相の基本波を基準にして 0°
            Assert.InRange(BitConverter.ToInt16(IO.File.ReadAllBytes("/tmp/h88measure/" & name), 6 + 2048 + 512), -1S, 1S)
        Next
        ' 瞬時値: 2つ目の記録も最後の回の値 (前の記録からの回の和ではない)
        r = Measure(4, 1, 1, R8835)
        Assert.Equal("0", r("exit"))
        ' The fundamental voltage of the second record, index 1.
        Near(3811.4, Records("/tmp/h88measure/data.hn1", 6 + 1024 * 2 + 512 * 2)(1)(2), 5)
    End Sub

    ' 8880 ひとつ (14ビット): 立上りゼロクロスでトリガして結線確認まで
    <Fact>
    Public Sub WiringCheckOnA8880()
        StartRecorders("8880:1,1,1,1,:stubs/wave.txt")
        IO.Directory.CreateDirectory("/tmp/h88measure")
        ' The data path only feeds the file dialog.
        AssertInputs(RunChild("start", "1", "/tmp/h88measure/data"))
    End Sub

    ' 2フィーダの平均の取り直し: 重畳角の有効電力は全フィーダの和 (-1)、無効 1 とで位相 135°
    <Fact>
    Public Sub RestartOfTwoFeeders()
        ' Runs in process, setting the globals directly instead of going through the forms.
        JapaneseCulture()
        MyProject.Forms.Form01.Option8(1).Checked = True
        FidMax = 1 : P = 8 : l0 = 3 : Q(14) = 0
        ' Sized before FFT演算初期値計算 is called.
        ReDim br(7), wr(4), wi(4)
        FFT演算初期値計算()
        ' Active 1 + (-2) = -1 and reactive 1. The angle of (-1, 1) is 180° - 45° = 135°.
        wt1(0, 1) = 1 : wt1(1, 1) = -2 : va1(0, 1) = 1
        Dim count As Short = 0
        aver(count)
        Assert.Equal(-1.0F, wti(1))
        Assert.Equal(135S, CShort(複素数.ImARG(wti(1), vai(0, 1)) * 180 / pi))
    End Sub

    ' 8880 へのカード保存 (時が1桁)、0.2 V/div からのレンジ上げ、応答のない記録計へのレンジ問合せ
    <Fact>
    Public Sub CardSaveRangeStepAndSilentRecorder()
        StartRecorders("8880:1,1,1,1,:stubs/wave.txt", "none")
        ' /dev/ttyS8 answers and /dev/ttyS9 stays silent.
        Dim r = RunChild("commands", "1")
        Assert.Contains(":FDISK:SAVE ""15D9H30"",Bin", IO.File.ReadAllLines("/tmp/recorders/ttyS8.log"))
        Assert.Equal("0.5", r("rngup"))
        Assert.Equal("0", r("range"))
    End Sub

    ' 8808 と 8880 (1区分 160 と 640 カウント) に2フィーダ: F-2 は 8880 の CH1/CH2、
    ' 155.6 V をクランプ 2 A レンジ (0.1) で 1100 A、実効値は高調波を含んで 1101.3 A
    <Fact>
    Public Sub TwoModelsTwoFeeders()
        Dim r = Measure(2, 2, 0, "8808:1,1,1,1,:stubs/wave.txt", "8880:1,1,1,1,:stubs/wave.txt")
        Assert.Equal("0", r("exit"))
        Dim summary() As Double = Numbers(r("label1"))
        Near(6601.6, summary(0), 5)
        Near(1100.2, summary(1), 5)
        ' The last number in the view3 line is F-2's current.
        Near(1101.3, Numbers(r("view3")).Last(), 5)
    End Sub

    ' 記録計4台に7フィーダ: star と EndDat が GC = GpSc + 1 (= 4) を読んでも終わりまで測る。
    ' 1記録 6 + 1024 + 7×1536 + 50 バイト、F-6 は 8842 の CH1/CH2 (1区分80カウント) で 1100 A。
    ' F-7 (8842 の CH3/CH4, tests/wave8842.txt) は 10 A、5次の電流が電圧と同相なので高調波の
    ' 位相差は 0°、総合歪率は 22.4%
    <Fact>
    Public Sub FourRecordersSevenFeeders()
        ' The four recorders take /dev/ttyS8 to /dev/ttyS11. The 8842 reads its own wave file.
        Dim r = Measure(2, 7, 0, R8835, "8808:1,1,1,1,:stubs/wave.txt", "8880:1,1,1,1,:stubs/wave.txt", "8842:1,1,1,1,:tests/wave8842.txt")
        Assert.Equal("0", r("exit"))
        Near(10, Numbers(r("label1"))(1), 0.2)
        Assert.Contains("I= 22.4%", r("label1"))
        ' The angle is taken after a colon and before the half-width ﾟ sign.
        Assert.InRange(CInt(Regex.Match(r("view1"), ":(-?\d+)ﾟ").Groups(1).Value), -3, 3)
        ' 6 + 1024 + 10752 + 50 = 11832 bytes per record.
        Const size As Integer = 6 + 1024 + 7 * 1536 + 50
        Assert.InRange(Records("/tmp/h88measure/data.hn7", size).Count, 2, 4)
        ' 6 + 1024 + 5 × 1536 = 8710, the start of the sixth feeder's block in the first record.
        Near(1100, BitConverter.ToSingle(IO.File.ReadAllBytes("/tmp/h88measure/data.hn7"), 6 + 1024 + 5 * 1536), 5)
    End Sub
End Class
