Imports Xunit

Public Class StartTests
    ' 設定画面: 5秒後の測定開始、".." のファイル名と拡張子、測定開始でファイルとForm02、そのキャンセル
    ' と2度目の測定開始
    <Fact>
    Public Sub FileAndMeasurementStart()
        StartRecorders("8835:1,1,1,1,:stubs/wave.txt")
        ' Creating the directory first lets the cleanup loop run on a fresh machine, because
        ' GetFiles fails on a missing directory.
        IO.Directory.CreateDirectory("/tmp/h88start")
        ' Clearing leftover files makes the File.Exists checks below pass only for files written
        ' by this run.
        For Each old As String In IO.Directory.GetFiles("/tmp/h88start") : IO.File.Delete(old) : Next
        ' r maps result names to strings, so booleans are compared as "True" and "False".
        Dim r = RunChild("start", "1", "/tmp/h88start/data")
        Assert.Equal("False", r("command4"))
        Assert.Equal("True", r("label4"))
        Assert.Equal("/tmp/h88start/data.hn1", r("label7"))
        Assert.Equal("/tmp/h88start/", r("pasname"))
        Assert.Equal("False/True", r("started"))
        Assert.True(IO.File.Exists("/tmp/h88start/data.hn1"))
        ' One run must produce the base file plus the _2 and _3 variants.
        Assert.True(IO.File.Exists("/tmp/h88start/data_2.hn1"))
        Assert.True(IO.File.Exists("/tmp/h88start/data_3.hn1"))
        ' Form02 のキャンセル: 記録計を単発トリガに戻して設定画面へ
        Assert.Equal("True/False", r("cancel"))
        Assert.Equal("False/True", r("again"))
        ' Assert.Contains on a string array matches whole lines, so each expected command must
        ' appear as an exact log line.
        Dim log As String() = IO.File.ReadAllLines("/tmp/recorders/ttyS8.log")
        Assert.Contains(":TRIG:MODE SING;*OPC?", log)
        Assert.Contains(":DISP:CHAN DISP;:FUNM MEM;:CONF:TDIV 2E-3;:CONF:SHOT 20", log)
    End Sub
End Class
