' Stand-in for one memory recorder (a device that can't be had here), answering on one serial
' line as ../../../shared/recorder.md says: its standard input and output are the line (socat
' joins them to a pseudo-terminal). Every point it sends is computed from the wave spec and the
' settings it was sent: range, time per division, record length, pre-trigger and trigger.
'
'   Recorder.exe <model> <options> <wave file> [<trigger file> [<log file>]]
'
' model: 8808, 8835, 8841, 8842 or 8880. options: the *OPT? answer, e.g. "1,1,1,1,".
' wave file: "freq <Hz>", then per channel "ch <n> <range V/div> <peak V> <phase °>" followed by
' harmonics as "<order> <percent> <phase °>" triples ("#" starts a comment).
' trigger file: the trigger cable. A recorder triggered on a channel writes its trigger time
' there; one on external trigger takes its record at the time found there.
' log file: every command line received is appended (where :PRIN and :FDISK:SAVE can be seen).
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Threading

Module Recorder
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private Model As Integer, Options As String
    Private Freq As Double = 50
    ' 各チャンネルの波形 (次数, ピーク V, 位相 rad) とレンジ、表示倍率
    Private ReadOnly Wave As New Dictionary(Of Integer, List(Of Double()))
    Private ReadOnly RangeOf As New Dictionary(Of Integer, Double)
    Private ReadOnly YmagOf As New Dictionary(Of Integer, String)
    Private TDivMs As Double = 1, Shots As Integer = 20, PreTrigPercent As Double = 0
    Private TrigCh As Integer, ExtTrig As Boolean
    Private TrigFile As String, LogFile As String
    ' 記録: トリガ時刻 (秒) と点数。Nothing なら記録なし
    Private RecordTime As Double?, PointCh As Integer = 1, PointPos As Integer
    Private CardFree As Long = 64L * 1024 * 1024
    Private ReadOnly Epoch As New DateTime(2026, 1, 1, 0, 0, 0, DateTimeKind.Utc)
    Private Output As Stream

    Sub Main(ByVal args() As String)
        Model = Integer.Parse(args(0), Inv)
        Options = args(1)
        ReadWave(args(2))
        If args.Length > 3 Then TrigFile = args(3)
        If args.Length > 4 Then LogFile = args(4)
        Output = Console.OpenStandardOutput()
        Dim input As Stream = Console.OpenStandardInput()
        Dim line As New StringBuilder
        Do
            Dim b As Integer = input.ReadByte()
            If b < 0 Then Exit Do
            If b = 10 Then
                Dim text As String = line.ToString().TrimEnd(ChrW(13))
                line.Clear()
                If LogFile IsNot Nothing Then File.AppendAllText(LogFile, text & vbLf)
                For Each cmd As String In text.Split(";"c)
                    Execute(cmd.Trim())
                Next
                Output.Flush()
            Else
                line.Append(ChrW(b))
            End If
        Loop
    End Sub

    Private Sub ReadWave(ByVal path As String)
        For Each raw As String In File.ReadAllLines(path)
            Dim f() As String = raw.Split("#"c)(0).Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
            If f.Length = 0 Then Continue For
            If f(0) = "freq" Then Freq = Num(f(1))
            If f(0) = "ch" Then
                Dim n As Integer = CInt(Num(f(1)))
                RangeOf(n) = Num(f(2))
                Dim parts As New List(Of Double()) From {New Double() {1, Num(f(3)), Num(f(4)) * Math.PI / 180}}
                For i As Integer = 5 To f.Length - 3 Step 3
                    parts.Add(New Double() {Num(f(i)), Num(f(3)) * Num(f(i + 1)) / 100, Num(f(i + 2)) * Math.PI / 180})
                Next
                Wave(n) = parts
            End If
        Next
    End Sub

    Private Function Num(ByVal s As String) As Double
        Return Double.Parse(s, NumberStyles.Float, Inv)
    End Function

    Private Function Now() As Double
        Return (DateTime.UtcNow - Epoch).TotalSeconds
    End Function

    Private Function PointsPerDiv() As Integer
        Return If(Model = 8808, 80, 100)
    End Function

    Private Function CountsPerDiv() As Integer
        If Model = 8880 Then Return 640
        Return If(Model = 8841 OrElse Model = 8842, 80, 160)
    End Function

    Private Function Points() As Integer
        Return Shots * PointsPerDiv()
    End Function

    Private Function Volts(ByVal ch As Integer, ByVal t As Double) As Double
        Dim v As Double = 0
        If Wave.ContainsKey(ch) Then
            For Each h As Double() In Wave(ch)
                v += h(1) * Math.Sin(2 * Math.PI * Freq * h(0) * t + h(2))
            Next
        End If
        Return v
    End Function

    ' "CHn,..." の n
    Private Function ChannelOf(ByVal arg As String) As Integer
        Return Integer.Parse(arg.Substring(2).Split(","c)(0), Inv)
    End Function

    Private Sub Reply(ByVal text As String)
        Dim bytes() As Byte = Encoding.ASCII.GetBytes(text & vbCrLf)
        Output.Write(bytes, 0, bytes.Length)
    End Sub

    Private Sub Execute(ByVal cmd As String)
        If cmd = "" Then Exit Sub
        Dim sp As Integer = cmd.IndexOf(" "c)
        Dim head As String = (If(sp < 0, cmd, cmd.Substring(0, sp))).ToUpperInvariant().TrimStart(":"c)
        Dim arg As String = If(sp < 0, "", cmd.Substring(sp + 1).Trim())
        Dim a() As String = arg.Split(","c)
        Select Case head
            Case "*IDN?" : Reply("STANDIN," & Model & ",000000,V1.00")
            Case "*OPT?" : Reply(Options)
            Case "*OPC?" : Reply("1")
            Case "FDISK:FREE?" : Reply(CardFree.ToString(Inv))
            Case "FDISK:SAVE"
                ' 1記録をカードに保存: 空き容量が記録の大きさだけ減る
                If RecordTime.HasValue Then CardFree = Math.Max(0, CardFree - Points() * 2L * Math.Max(1, Wave.Count))
            Case "UNIT:RANG?" : Reply("CH" & ChannelOf(arg) & "," & RangeFor(ChannelOf(arg)).ToString(Inv))
            Case "UNIT:RANG" : RangeOf(ChannelOf(arg)) = Num(a(1))
            Case "DISP:YMAG?" : Reply(If(YmagOf.ContainsKey(ChannelOf(arg)), YmagOf(ChannelOf(arg)), "X1"))
            Case "DISP:YMAG" : YmagOf(ChannelOf(arg)) = a(1)
            Case "CONF:TDIV" : TDivMs = Num(arg) * 1000
            Case "CONF:SHOT" : Shots = CInt(Num(arg))
            Case "TRIG:PRET" : PreTrigPercent = Num(arg)
            Case "TRIG:KIND"
                If a(1).ToUpperInvariant() = "LEVE" Then
                    TrigCh = ChannelOf(arg)
                ElseIf ChannelOf(arg) = TrigCh Then
                    TrigCh = 0
                End If
            Case "TRIG:EXTE" : ExtTrig = arg.ToUpperInvariant() = "ON"
            Case "STAR" : Capture()
            Case "ABORT" : RecordTime = Nothing
            Case "MEM:MAXP?" : Reply(If(RecordTime.HasValue, Points(), 0).ToString(Inv))
            Case "MEM:POIN"
                PointCh = ChannelOf(arg)
                PointPos = CInt(Num(a(1)))
            Case "MEM:BDAT?" : SendBlock(CInt(Num(arg)))
        End Select
    End Sub

    Private Function RangeFor(ByVal ch As Integer) As Double
        If Not RangeOf.ContainsKey(ch) Then RangeOf(ch) = 1
        Return RangeOf(ch)
    End Function

    ' 1記録を取る: トリガ点 (チャンネルの波形の立上りゼロクロス、外部トリガ、またはすぐ) が
    ' プリトリガの位置に来るように、記録が終わるまで待つ
    Private Sub Capture()
        Dim armed As Double = Now()
        Dim t As Double = armed
        If TrigCh > 0 AndAlso Wave.ContainsKey(TrigCh) Then
            Dim phase As Double = Wave(TrigCh)(0)(2) / (2 * Math.PI)
            t = (Math.Ceiling(armed * Freq + phase + 0.001) - phase) / Freq
            ' レベルトリガは波形そのものが 0 を上に横切る点: 基本波のゼロクロスから符号が変わるまで動かす
            Dim stp As Double = 0.0001 / Freq
            Do While Volts(TrigCh, t) > 0 : t -= stp : Loop
            Do While Volts(TrigCh, t) <= 0 : t += stp : Loop
            If t < armed Then t += 1 / Freq
            If TrigFile IsNot Nothing Then File.WriteAllText(TrigFile, t.ToString("R", Inv))
        ElseIf ExtTrig AndAlso TrigFile IsNot Nothing Then
            RecordTime = Nothing
            Do
                If File.Exists(TrigFile) Then
                    Dim text As String = File.ReadAllText(TrigFile).Trim()
                    If text <> "" AndAlso Num(text) > armed Then t = Num(text) : Exit Do
                End If
                If Now() - armed > 5 Then Exit Sub
                Thread.Sleep(5)
            Loop
        End If
        RecordTime = t
        Dim finish As Double = t + Points() * (1 - PreTrigPercent / 100) * TDivMs / PointsPerDiv() / 1000
        Do While Now() < finish
            Thread.Sleep(1)
        Loop
    End Sub

    ' "#0" に続けて N 点、各点2バイト (上位, 下位)。続きは次の要求で送る
    Private Sub SendBlock(ByVal n As Integer)
        Dim buf(2 * n + 1) As Byte
        buf(0) = AscW("#"c) : buf(1) = AscW("0"c)
        Dim dt As Double = TDivMs / PointsPerDiv() / 1000
        Dim start As Double = If(RecordTime, 0.0) - Math.Floor(Points() * PreTrigPercent / 100) * dt
        Dim full As Integer = If(Model = 8880, 8191, 2047)
        For i As Integer = 0 To n - 1
            Dim v As Integer = 0
            If RecordTime.HasValue AndAlso PointPos < Points() Then
                Dim c As Double = Volts(PointCh, start + PointPos * dt) / RangeFor(PointCh) * CountsPerDiv()
                v = CInt(Math.Max(-full - 1, Math.Min(full, Math.Round(c))))
            End If
            If Model = 8880 Then v += 8192 Else v = v And &HFFF
            buf(2 + 2 * i) = CByte(v >> 8)
            buf(3 + 2 * i) = CByte(v And &HFF)
            PointPos += 1
        Next
        Output.Write(buf, 0, buf.Length)
    End Sub
End Module
