' 子プロセスとして動かす筋書き (End でプログラムごと終わる測定など)
Module Child
    Sub Main(ByVal args() As String)
    End Sub
End Module
