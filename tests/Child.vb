Imports H88xxRS_Net
Imports H88xxRS_Net.My

' 子プロセスとして動かす筋書き: プログラムのフォームを人が操作するように動かし、結果を
' "名前=値" の行で書き出す (End でプログラムごと終わる測定もここで動く)
'   H88xxRSNet.Tests.exe <筋書き> <出力ファイル> [引数...]
Module Child
    Private Out As IO.StreamWriter
    Private ReadOnly Said As New List(Of String)

    Sub Main(ByVal args() As String)
        Out = New IO.StreamWriter(args(1)) With {.AutoFlush = True}
        AnswerDialogs(Said, If(args.Length > 3, args(3), ""))
        MyProject.Forms.CommForm.Show()
        Pump(0.3)
        Connect(CInt(args(2)))
        If args(0) = "start" Then Start()
        Report("said", String.Join("|", Said))
        Report("commform", MyProject.Forms.CommForm.Visible)
        Report("form01", MyProject.Forms.Form01.Visible)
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
        Return c.Label5(i).Text & "/" & c.Label11(i).Text & "/" & c.Label13(i).Text
    End Function

    Public Sub Report(ByVal name As String, ByVal value As Object)
        Out.WriteLine(name & "=" & CStr(value))
    End Sub

    ' 通信管理: ポート /dev/ttyS8 から n 台を選んで通信開始
    Private Sub Connect(ByVal n As Integer)
        Dim c As CommForm = MyProject.Forms.CommForm
        Dim combos() As ComboBox = {c.cmbPortName1, c.cmbPortName2, c.cmbPortName3, c.cmbPortName4}
        For i As Integer = 0 To n - 1
            If i > 0 Then Raise(c.Check1(i), "Click")
            combos(i).SelectedItem = "/dev/ttyS" & (8 + i)
        Next
        c.Command1.PerformClick()
        Pump(0.5)
    End Sub

    ' 設定画面: 5秒待ってから ".." でファイルを選び、三相３Ｍで測定開始
    Private Sub Start()
        Dim f As Form01 = MyProject.Forms.Form01
        Pump(6)
        Report("command4", f.Command4.Enabled)
        Report("label4", f.Label4.Visible)
        f.Command10.PerformClick()
        Report("label7", f.Label7.Text)
        Report("pasname", PasName)
        f.Option2(4).PerformClick()
        f.Command4.PerformClick()
        Report("form02", MyProject.Forms.Form02.Visible)
    End Sub

    Public Sub Pump(ByVal seconds As Double)
        Dim until As Date = Now.AddSeconds(seconds)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub
End Module
