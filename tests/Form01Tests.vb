Imports H88xxRS_Net
Imports Xunit

Public Class Form01Tests
    <Fact>
    Public Sub LeavingShuntAndDateBoxes()
        JapaneseCulture()
        Dim f As New Form01
        f.Text1(0).Text = "0.4"
        Raise(f.Text1(0), "Leave")
        Assert.Equal("0.5", f.Text1(1).Text)
        Assert.Equal(0.4F, Ir(0))
        f.Text1(1).Text = "4"
        Raise(f.Text1(1), "Leave")
        Assert.Equal("0.05", f.Text1(0).Text)

        f.Text5(0).Text = "2026/3/4"
        f.Text6(0).Text = "7:05"
        Raise(f.Text5(0), "Leave")
        Assert.Equal("2026/03/04", f.Text5(0).Text)
        Assert.Equal(#3/4/2026 7:05:01 AM#, StartDat)
    End Sub
End Class
