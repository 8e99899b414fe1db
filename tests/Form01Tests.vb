Imports H88xxRS_Net
Imports Xunit

Public Class Form01Tests
    <Fact>
    Public Sub LeavingShuntAndDateBoxes()
        ' Date boxes are parsed and written as yyyy/MM/dd.
        JapaneseCulture()
        Dim f As New Form01
        f.Text1(0).Text = "0.4"
        ' Raise calls OnLeave. The text box array forwards Leave to Form01's handler.
        Raise(f.Text1(0), "Leave")
        ' In both checks the two boxes multiply to 0.2: 0.4 gives 0.5, and 4 gives 0.05.
        Assert.Equal("0.5", f.Text1(1).Text)
        Assert.Equal(0.4F, Ir(0))
        f.Text1(1).Text = "4"
        Raise(f.Text1(1), "Leave")
        Assert.Equal("0.05", f.Text1(0).Text)

        f.Text5(0).Text = "2026/3/4"
        f.Text6(0).Text = "7:05"
        Raise(f.Text5(0), "Leave")
        Assert.Equal("2026/03/04", f.Text5(0).Text)
        ' StartDat takes the entered day and time with seconds set to 1.
        Assert.Equal(#3/4/2026 7:05:01 AM#, StartDat)
    End Sub
    <Fact>
    Public Sub SettingsReachTheGlobals()
        JapaneseCulture()
        ' Set before the form is created. Combo1's feeder choices are checked for this channel
        ' count.
        MaxCh = 8
        Dim f As New Form01
        f.Show()
        ' 設計時の選択: 高次(256次)は1024点、三相２Ｍ、平均値、ゼロクロス、保存・印刷なし
        Assert.Equal(New Object() {1024S, 10S, 2S, 1S, 4S, 256S, 0S, 0S, 0S, 1S, 1S, 0S}, New Object() {P, l0, Q(2), Q(14), Q(15), hr, X_ClosMod, ic, sm, ICm, Module1.ms, FidMax})
        Assert.Equal(New Object() {1S, 2S, 3S}, f.Combo1.Items.Cast(Of Object).ToArray())
        Assert.Equal(31S, mm(12))

        ' Each click changes its global at once, with no confirm step.
        f.Option8(0).PerformClick()
        Assert.Equal(99S, hr)
        f.Option1(0).PerformClick()
        Assert.Equal(New Object() {256S, 8S}, New Object() {P, l0})
        f.Option2(4).PerformClick()
        Assert.Equal(4S, Q(2))
        f.Option7(1).PerformClick()
        Assert.Equal(0S, Q(14))
        f.Option7(3).PerformClick()
        Assert.Equal(3S, Q(14))
        f.Option13(2).PerformClick()
        Assert.Equal(2S, X_ClosMod)
        f.Option3(2).PerformClick()
        f.Option6(0).PerformClick()
        ' Option3(2) and Option6(0) together set CH(0) to 3 and CH(3) to 1.
        Assert.Equal(New Short() {3, 1}, New Short() {CH(0), CH(3)})
        f.Option12(1).PerformClick()
        Assert.True(f.Text1(1).Enabled And Not f.Text1(0).Enabled)

        ' Index 2 gives FidMax 2 and swaps the visible frames.
        f.Combo1.SelectedIndex = 2
        Assert.Equal(2S, FidMax)
        Assert.True(f.Frame15.Visible And f.Frame16.Visible And Not f.Frame11.Visible And Not f.Frame3.Visible)
        ' 保存形式の拡張子: 4文字の拡張子も取り替え、「なし」は配電線の数 (.hm3)
        f.Label7.Text = "/tmp/x/data.abcd"
        f.Option8(1).PerformClick()
        ' The whole four-letter extension is replaced, so only the stem of the name is kept.
        Assert.Equal("/tmp/x/data.ha4", f.Label7.Text)
        f.Option8(0).PerformClick()
        Assert.Equal("/tmp/x/data.hm3", f.Label7.Text)

        f.Option10(5).PerformClick()
        Assert.True(f.NumericUpDown1.Enabled)
        ' NumericUpDown1 only matters after Option10(5) has enabled it.
        f.NumericUpDown1.Value = 7
        Assert.Equal(New Object() {5S, 7S}, New Object() {ic, ICm})
        ' While Option11(1) is chosen, sm stays 0. Choosing Option11(0) copies the current 15,
        ' later changes follow the box, and Option11(1) resets sm to 0.
        f.NumericUpDown2.Value = 15
        Assert.Equal(0S, sm)
        f.Option11(0).PerformClick()
        Assert.Equal(15S, sm)
        f.NumericUpDown2.Value = 20
        Assert.Equal(20S, sm)
        f.Option11(1).PerformClick()
        Assert.Equal(0S, sm)
        f.NumericUpDown3.Value = 10
        Assert.Equal(10S, Module1.ms)

        ' ＋／－: 時刻は1分、日付は1日 (年・月をまたいでも)
        f.Text5(0).Text = "2026/12/31"
        f.Text6(0).Text = "23:59"
        ' Command2(0) is + for the start time and Command1(0) is -. One minute past 23:59 on the
        ' last day of the year rolls the date, month and year.
        f.Command2(0).PerformClick()
        Assert.Equal(#1/1/2027 12:00:01 AM#, StartDat)
        Assert.Equal("2027/01/01 00:00", f.Text5(0).Text & " " & f.Text6(0).Text)
        f.Command1(0).PerformClick()
        Assert.Equal(#12/31/2026 11:59:01 PM#, StartDat)
        f.Text5(1).Text = "2027/03/01"
        f.Text6(1).Text = "00:10"
        ' Command8(1) steps the end date back a day, giving the 28th of February, and Command3(1)
        ' steps it forward again.
        f.Command8(1).PerformClick()
        Assert.Equal(#2/28/2027 12:10:01 AM#, EndDat)
        f.Command3(1).PerformClick()
        Assert.Equal(#3/1/2027 12:10:01 AM#, EndDat)
        ' Closes the shown form so it does not stay open into later tests.
        f.Dispose()
    End Sub

End Class
