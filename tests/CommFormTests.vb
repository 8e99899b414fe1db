Imports H88xxRS_Net
Imports Xunit

Public Class CommFormTests
    <Fact>
    Public Sub PortListsAndBoxes()
        StartRecorders("8835:1,1,1,1,:stubs/wave.txt", "8835:1,1,1,1,:stubs/wave.txt")
        ' Runs the form inside the test process, unlike the other tests, which go through
        ' RunChild.
        Dim c As New CommForm
        c.Show()
        Assert.Contains("/dev/ttyS8", c.cmbPortName1.Items.Cast(Of String))
        ' Check1(1) stays disabled until the first port has been chosen.
        Assert.False(c.Check1(1).Enabled)
        c.cmbPortName1.SelectedItem = "/dev/ttyS8"
        Assert.Equal("/dev/ttyS8", c.SerialPort1.PortName)
        Assert.True(c.Check1(1).Enabled)
        Assert.False(c.cmbPortName2.Enabled)
        ' Raise calls OnClick directly, the same path a user click takes.
        Raise(c.Check1(1), "Click")
        Assert.True(c.cmbPortName2.Enabled)
    End Sub

    <Fact>
    Public Sub ConnectOne8835()
        StartRecorders("8835:1,1,1,1,:stubs/wave.txt")
        ' The "connect" scenario with a count of 1 and no dialog file name.
        Dim r = RunChild("connect", "1")
        Assert.Equal("", r("said"))
        Assert.Equal("8835/4/64.0MB", r("label0"))
        Assert.Equal("2", r("bityp0"))
        Assert.Equal("4", r("maxch"))
        Assert.Equal("1,2,3,4,0,0,0,0,0,0", r("ch"))
        ' A successful connection hides CommForm and shows Form01. NoRecorderOnThePort expects the
        ' reverse.
        Assert.Equal("False", r("commform"))
        Assert.Equal("True", r("form01"))
    End Sub

    <Fact>
    Public Sub ConnectTwoRecorders()
        StartRecorders("8808:1,7,0,1,1,1:stubs/wave.txt", "8880:1,1,1,1,:stubs/wave.txt")
        Dim r = RunChild("connect", "2")
        Assert.Equal("8808/3/64.0MB", r("label0"))
        Assert.Equal("8880/4/64.0MB", r("label1"))
        Assert.Equal("0", r("bityp0"))
        Assert.Equal("3", r("bityp1"))
        Assert.Equal("7", r("maxch"))
        ' The 8808 keeps the first four slots (1,7,0,1): channels 1, 2 and 4.
        Assert.Equal("1,2,4,1,2,3,4,0,0,0", r("ch"))
        ' The first three channels report 0 and the next four report 1. The entries past the seven
        ' channels come out empty.
        Assert.Equal("0,0,0,1,1,1,1,,,", r("gpibch"))
        Assert.Equal("True", r("form01"))
    End Sub

    ' 2台目が古い機種で止まったあと1台でやり直す: チャンネル表は1台分から数え直す
    <Fact>
    Public Sub ConnectAgainAfterAFailure()
        StartRecorders("8835:1,1,1,1,:stubs/wave.txt", "8800:1,1,1,1,:stubs/wave.txt")
        ' Connects two recorders, then the "again" scenario retries with the first only.
        Dim r = RunChild("again", "2")
        Assert.Contains("エラー", r("said"))
        Assert.Equal("4", r("maxch"))
        Assert.Equal("1,2,3,4,0,0,0,0,0,0", r("ch"))
        Assert.Equal("True", r("form01"))
    End Sub

    <Fact>
    Public Sub NoRecorderOnThePort()
        ' "none" means nothing answers on /dev/ttyS8.
        StartRecorders("none")
        Dim r = RunChild("connect", "1")
        Assert.Contains("エラー", r("said"))
        Assert.Equal("True", r("commform"))
        Assert.Equal("False", r("form01"))
    End Sub
End Class
