' Drives up to four serial ports on CommForm, chosen by channel index 0–3, sending CRLF-terminated
' text and reading replies either from a per-channel text buffer or straight from the port. Every
' wait is a loop that pumps DoEvents until data appears or until a CommForm timer reads as
' disabled, which is how timeouts are detected. Rs_inp_Mod tracks each channel's receive mode:
' RS_ByOut and RS_ByIN switch it, RS_T_Red picks its read path from it, and RS_tfrin moves a
' channel to block mode on timeout. Out-of-range indexes fall through the Select Case blocks, but
' the per-channel arrays throw for them.
Imports VB = Microsoft.VisualBasic

Module Rs232cCont

    ''' <summary>
    ''' RS_tfrin fills this from index 1 onward and never writes element 0. With 1001 elements, one
    ''' read can take at most 1000 bytes.
    ''' </summary>
    Public Bdt(1000) As Byte
    ''' <summary>
    ''' RS_RedDT holds each channel's received text that has not been consumed yet. RS_red and
    ''' RS_T_Red pump DoEvents while polling it, so it must be able to grow between polls.
    ''' </summary>
    Public RSAdrs(4) As Integer, RS_RedDT(3) As String   '11/07  (4) は GC = GpSc + 1 の空き
    Public MemCard(3) As Single '11/07
    ''' <summary>
    ''' Per channel, 0 is line mode (threshold 1) and 1 is block mode (threshold 1000). Only RS_ByIN
    ''' and RS_ByOut change it.
    ''' </summary>
    Public Rs_inp_Mod(3) As Short  '06/30,11/07 REM④
    Public T_Div, S_Div As Short ' 12/08

    ''' <summary>
    ''' Dropping the pending text keeps earlier unread lines from being returned by the next RS_red.
    ''' The function returns the default 0.
    ''' </summary>
    Public Function RS_clr(ByVal Adrs As Integer) As Integer
        RS_RedDT(Adrs) = ""

    End Function

    '＜呼出 Modules＞

    '＜戻り値＞ 

    'Wait : RS232CのWait関数

    '＜履歴＞
    '95/09/13　作成
    '95/09/14　タイマ制御法変更
    '95/09/14　修正(if文の判定条件)　　’①
    '97/09/30  修正(ﾎﾟｰﾑｽ量・時間を1/100刻みに)　’②
    Public Sub Wait(ByRef W As Short)

        ' Interval is in milliseconds. The loop below ends only once Timer2.Enabled reads False,
        ' and DoEvents keeps the form's events running meanwhile.
        CommForm.Timer2.Interval = W '9/14
        CommForm.Timer2.Enabled = True '9/14

        System.Windows.Forms.Application.DoEvents()
        While CommForm.Timer2.Enabled
            System.Windows.Forms.Application.DoEvents()
        End While


    End Sub

    '＜呼出 Modules＞
    '＜戻り値＞ 0  :Err
    '        0  :Normal

    '＜その他＞
    'ストリング用なので、使用順番があります。必ず通信を終了時は通信クロース（31)
    'を使用して正常ターミネート＝ＣＯＭＭポート閉める（いろいろ用意があります。）

    '＜履歴＞
    '95/03/15 作成
    Public Function RS_wrt(ByVal Adrs As Integer, ByRef WrtData As String) As Integer

        ' A negative channel, or one above 3, writes nothing. The result is still 0, so it never
        ' reports a failure.
        If Adrs < 0 Then


        Else
            Select Case Adrs
                Case 0
                    CommForm.SerialPort1.Write(WrtData & vbCrLf)
                Case 1
                    CommForm.SerialPort2.Write(WrtData & vbCrLf)
                Case 2
                    CommForm.SerialPort3.Write(WrtData & vbCrLf)
                Case 3
                    CommForm.SerialPort4.Write(WrtData & vbCrLf)
            End Select
            RS_wrt = 0

        End If
    End Function

    '＜呼出 Modules＞
    '＜戻り値＞ 終端子まで　-1:Err


    '＜履歴＞
    '95/03/28 作成  データ終了子"@"
    '97/01/06 全文書換え
    '97/06/24 データ修正
    Public Function RS_red(ByVal Adrs As Integer, ByRef RedDat As String, ByRef Dami As Short) As Integer

        Dim i As Short

        System.Windows.Forms.Application.DoEvents()


        ' Example: a buffer of "AB", CRLF, "CD" gives i=3, so RedDat="AB" and "CD" remains. The +2
        ' skips both CR and LF.
        i = InStr(RS_RedDT(Adrs), vbCrLf)

        If i > 0 Then
            RedDat = Left$(RS_RedDT(Adrs), i - 1)
            RS_RedDT(Adrs) = Mid$(RS_RedDT(Adrs), i + 2)
            RS_red = 0

        Else

            ' Timer1 keeps whatever Interval was last set on it (RS_tfrin sets 300). Its becoming
            ' disabled is the timeout signal.
            CommForm.Timer1.Enabled = True
            Do
                System.Windows.Forms.Application.DoEvents()

                i = InStr(RS_RedDT(Adrs), vbCrLf)

                If i > 0 Then
                    RedDat = Left$(RS_RedDT(Adrs), i - 1)
                    RS_RedDT(Adrs) = Mid$(RS_RedDT(Adrs), i + 2)

                    RS_red = 0
                    CommForm.Timer1.Enabled = False
                    Exit Do
                End If

                If CommForm.Timer1.Enabled = False Then
                    ' On timeout the buffer is left as it is, so a partial line stays for the next
                    ' call.
                    RedDat = "TimeOut"
                    RS_red = -1
                    Exit Do
                End If
            Loop
            System.Diagnostics.Debug.Print(CStr(Adrs) & "=" & RedDat)

        End If
    End Function


    '＜呼出 Modules＞
    '＜戻り値＞   0:指定カウント受信
    '       　　 1:受信カウントなり

    '＜履歴＞
    '97/06/17 @@
    Public Function RS_tfrin(ByVal Adrs As Integer, ByRef RedCnt As Integer) As Integer

        Dim i, j As Integer

        ' This 300 ms interval also stays on Timer1 for later RS_red and RS_T_Red waits.
        CommForm.Timer1.Interval = 300
        CommForm.Timer1.Enabled = True
        Do
            i = RS_InBufferCount(CShort(Adrs))
            ' On an exact count, the bytes go into Bdt(1..RedCnt-1) and the negated read count is
            ' returned. For example, RedCnt=5 with 4 bytes queued returns -4. RedCnt=1 with an
            ' empty port returns 0 at once.
            If i = (RedCnt - 1) Then
                Select Case Adrs
                    Case 0
                        If CommForm.SerialPort1.BytesToRead > 0 Then _
                            j = CommForm.SerialPort1.Read(Bdt, 1, RedCnt - 1)
                    Case 1
                        If CommForm.SerialPort2.BytesToRead > 0 Then _
                            j = CommForm.SerialPort2.Read(Bdt, 1, RedCnt - 1)
                    Case 2
                        If CommForm.SerialPort3.BytesToRead > 0 Then _
                            j = CommForm.SerialPort3.Read(Bdt, 1, RedCnt - 1)
                    Case 3
                        If CommForm.SerialPort4.BytesToRead > 0 Then _
                            j = CommForm.SerialPort4.Read(Bdt, 1, RedCnt - 1)
                End Select

                CommForm.Timer1.Enabled = False

                RS_tfrin = j * (-1)
                Exit Do
            End If

            ' When more bytes are queued than expected, nothing is read and the positive count is
            ' returned, leaving the bytes for the caller.
            If i > (RedCnt - 1) Then
                RS_tfrin = i
                Exit Do
            End If

            ' On timeout with fewer bytes, the queued count (0 if none) is returned and the
            ' channel switches to block mode.
            If CommForm.Timer1.Enabled = False Then
                If i > 0 Then
                    RS_tfrin = i
                    RS_ByIN(Adrs)
                Else
                    RS_ByIN(Adrs)
                    RS_tfrin = 0
                End If
                Exit Do
            End If
            System.Windows.Forms.Application.DoEvents() '10/30
        Loop

        ' Every exit path passes here, so the next wait starts with Timer1 off.
        CommForm.Timer1.Enabled = False
    End Function

    '＜呼出 Modules＞
    '＜戻り値＞ 無し

    '＜履歴＞
    '96/11/08 新規作成
    '97/06/03 CASE文変更
    Public Sub RS_ByIN(ByVal Adrs As Integer)

        ' The flag makes repeated calls harmless.
        If Rs_inp_Mod(Adrs) = 1 Then Exit Sub
        Select Case Adrs
            Case 0
                ' A threshold of 1000 makes DataReceived wait for 1000 queued bytes, leaving short
                ' replies in the driver buffer for direct reads.
                CommForm.SerialPort1.ReceivedBytesThreshold = 1000
            Case 1
                CommForm.SerialPort2.ReceivedBytesThreshold = 1000
            Case 2
                CommForm.SerialPort3.ReceivedBytesThreshold = 1000
            Case 3
                CommForm.SerialPort4.ReceivedBytesThreshold = 1000
        End Select

        Rs_inp_Mod(Adrs) = 1
    End Sub

    '＜呼出 Modules＞
    '＜戻り値＞ 無し

    '＜履歴＞
    '96/11/08 新規作成
    '97/06/03 CASE文変更
    Public Sub RS_ByOut(ByVal Adrs As Integer)
        If Rs_inp_Mod(Adrs) = 0 Then Exit Sub
        Select Case Adrs
            Case 0
                ' Threshold 1 raises DataReceived for each arriving byte again.
                CommForm.SerialPort1.ReceivedBytesThreshold = 1
            Case 1
                CommForm.SerialPort2.ReceivedBytesThreshold = 1
            Case 2
                CommForm.SerialPort3.ReceivedBytesThreshold = 1
            Case 3
                CommForm.SerialPort4.ReceivedBytesThreshold = 1
        End Select
        Rs_inp_Mod(Adrs) = 0

    End Sub

    ''' <summary>
    ''' This is RS_wrt without the negative-index check. Any index above 3 writes nothing, and 0 is
    ''' returned.
    ''' </summary>
    Public Function RS_ByWrt(ByVal Adrs As Integer, ByRef WrtData As String) As Integer
        Select Case Adrs
            Case 0
                CommForm.SerialPort1.Write(WrtData & vbCrLf)
            Case 1
                CommForm.SerialPort2.Write(WrtData & vbCrLf)
            Case 2
                CommForm.SerialPort3.Write(WrtData & vbCrLf)
            Case 3
                CommForm.SerialPort4.Write(WrtData & vbCrLf)
        End Select
        RS_ByWrt = 0
    End Function

    '＜呼出 Modules＞
    '＜戻り値＞　0:NOERR  -1:Err

    '＜履歴＞
    '95/03/08 新規作成
    '97/01/20 全文書換え
    Public Sub rs_lcl(ByVal Adrs As Integer)

        If Adrs < 0 Then

        Else
            Select Case Adrs
                Case 0
                    CommForm.SerialPort1.Close()
                Case 1
                    CommForm.SerialPort2.Close()
                Case 2
                    CommForm.SerialPort3.Close()
                Case 3
                    CommForm.SerialPort4.Close()
            End Select

        End If
    End Sub

    '＜呼出 Modules＞


    '＜戻り値＞ 無し

    '＜履歴＞
    '97/02/17 作成 Win95はata from serial portの関係でＩＮＰＵＴバッファを
    '               空にしないとアスキー送信中の受信はできない
    Public Sub RS_DTRchSet(ByRef CH As Short)

    End Sub

    '＜呼出 Modules＞

    '＜戻り値＞ 無し

    '＜履歴＞
    '95/07/26 作成
    '97/01/21 4CH全部に対応
    Public Sub RS_BCls(ByVal CH As Short)
        Dim Dumy As String
        Select Case CH
            Case 0
                If CommForm.SerialPort1.BytesToRead > 0 Then
                    ' The read text is discarded. Together with the clear below, both the driver
                    ' queue and the line buffer end up empty.
                    Dumy = CommForm.SerialPort1.ReadExisting()
                End If
            Case 1
                If CommForm.SerialPort2.BytesToRead > 0 Then
                    Dumy = CommForm.SerialPort2.ReadExisting()
                End If
            Case 2
                If CommForm.SerialPort3.BytesToRead > 0 Then
                    Dumy = CommForm.SerialPort3.ReadExisting()
                End If
            Case 3
                If CommForm.SerialPort4.BytesToRead > 0 Then
                    Dumy = CommForm.SerialPort4.ReadExisting()
                End If
        End Select
        RS_RedDT(CH) = ""
    End Sub

    '＜呼出 Modules＞
    '＜戻り値＞ 無し

    '＜その他＞
    '最後の数字までを文字として戻す

    '＜履歴＞
    '95/01/29 作成
    '97/01/27 全文改定
    Public Function RS_T_Red(ByVal CH As Short) As String
        Dim i As Short
        Dim RSdt As String
        RSdt = ""
        ' In line mode this works like RS_red, but a timeout returns an empty string and nothing
        ' is logged.
        If Rs_inp_Mod(CH) = 0 Then
            System.Windows.Forms.Application.DoEvents()
            i = InStr(RS_RedDT(CH), vbCrLf)
            If i > 0 Then
                RSdt = Left(RS_RedDT(CH), i - 1)
                RS_RedDT(CH) = Mid$(RS_RedDT(CH), i + 2)
            Else
                CommForm.Timer1.Enabled = True
                Do
                    System.Windows.Forms.Application.DoEvents()
                    i = InStr(RS_RedDT(CH), vbCrLf)
                    If i > 0 Then
                        RSdt = Left(RS_RedDT(CH), i - 1)
                        RS_RedDT(CH) = Mid$(RS_RedDT(CH), i + 2)
                        CommForm.Timer1.Enabled = False
                        Exit Do
                    End If
                    If CommForm.Timer1.Enabled = False Then
                        RSdt = ""
                        Exit Do
                    End If
                Loop
            End If
        Else
            ' In block mode, port text accumulates until a CRLF appears past the first character.
            ' The text before the last CRLF is returned, and any trailing partial line is dropped.
            CommForm.Timer1.Enabled = True
            Do
                Select Case CH
                    Case 0
                        If CommForm.SerialPort1.BytesToRead > 0 Then RSdt = RSdt & CommForm.SerialPort1.ReadExisting()
                    Case 1
                        If CommForm.SerialPort2.BytesToRead > 0 Then RSdt = RSdt & CommForm.SerialPort2.ReadExisting()
                    Case 2
                        If CommForm.SerialPort3.BytesToRead > 0 Then RSdt = RSdt & CommForm.SerialPort3.ReadExisting()
                    Case 3
                        If CommForm.SerialPort4.BytesToRead > 0 Then RSdt = RSdt & CommForm.SerialPort4.ReadExisting()
                End Select
                System.Windows.Forms.Application.DoEvents()
                ' Example: "12", CRLF, "34", CRLF, "5" gives i=7 and returns "12", CRLF, "34". A
                ' lone leading CRLF (i=1) keeps waiting. On timeout, all collected text is
                ' returned uncut.
                i = InStrRev(RSdt, vbCrLf) '④
                If i > 1 Then
                    RSdt = Left(RSdt, i - 1)
                    Exit Do
                End If
                If CommForm.Timer1.Enabled = False Then Exit Do
            Loop
        End If
        Return RSdt

    End Function


    '＜呼出 Modules＞

    '＜戻り値＞ 受信バッファーカウント

    '＜履歴＞
    '96/08/01 作成
    '97/01/22 CH対応
    Public Function RS_InBufferCount(ByVal CH As Short) As Short
        Dim i As Short
        ' An index outside 0–3 leaves i at 0. BytesToRead is narrowed to Short.
        Select Case CH
            Case 0
                i = CommForm.SerialPort1.BytesToRead
            Case 1
                i = CommForm.SerialPort2.BytesToRead
            Case 2
                i = CommForm.SerialPort3.BytesToRead
            Case 3
                i = CommForm.SerialPort4.BytesToRead
        End Select
        Return i
    End Function


End Module
