Imports Xunit

Public Class StartTests
    ' 設定画面: 5秒後の終了・測定開始、".." のファイル名と拡張子、測定開始でファイルとForm02
    <Fact>
    Public Sub FileAndMeasurementStart()
        StartRecorders("8835:1,1,1,1,:stubs/wave.txt")
        IO.Directory.CreateDirectory("/tmp/h88start")
        For Each old As String In IO.Directory.GetFiles("/tmp/h88start") : IO.File.Delete(old) : Next
        Dim r = RunChild("start", "1", "/tmp/h88start/data")
        Assert.Equal("False", r("command4"))
        Assert.Equal("True", r("label4"))
        Assert.Equal("/tmp/h88start/data.hn1", r("label7"))
        Assert.Equal("/tmp/h88start/", r("pasname"))
        Assert.Equal("True", r("form02"))
        Assert.Equal("False", r("form01"))
        Assert.True(IO.File.Exists("/tmp/h88start/data.hn1"))
        Assert.True(IO.File.Exists("/tmp/h88start/data_2.hn1"))
        Assert.True(IO.File.Exists("/tmp/h88start/data_3.hn1"))
        ' 5秒後のタイマーは記録計を止め直す
        Dim log As String() = IO.File.ReadAllLines("/tmp/recorders/ttyS8.log")
        Assert.Equal(2, log.Count(Function(l) l = ":ABORT"))
    End Sub
End Class
