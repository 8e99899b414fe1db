' Reads sample data from a measuring instrument over a text command link, queries a channel's
' amplitude range and display magnification, draws a bar chart of harmonic values, and prepares
' tables for an FFT. Dftinput and Range send commands with RS_wrt and read replies with RS_T_Red,
' passing results through the shared RcvData and stsL variables, so one exchange must finish
' before the next starts. Dftinput fills d from the sample positions listed in pl. FFT演算初期値計算
' sizes the harmonic arrays, including the Ih array that GrIprint plots, and builds bit-reversal
' and twiddle tables from P and l0.
Partial Module Module1

    Public Sub Dftinput(ByRef k0 As Object, ByRef CH() As Object, ByRef d(,) As Single, ByRef ST As Object, ByRef SE As Object, ByRef P As Object, ByRef GP As Object, ByRef DtCh As Short, ByRef J As Short, ByRef pl(,) As Single, ByRef er As Short)
        'ST=最初のdata番号 SE=最後のdata番号
        Dim i As Short
        Dim m As Short
        Dim n As Short
        Dim ns As Short
        Dim Ptr() As Short
        Dim b As Short
        Dim c As Short
        Dim d4Over As Short

        If BiTyp(GP) = 0 Then '8bit形式
            ' In the 8-bit format every parsed value has &H800 (2048) subtracted; otherwise values
            ' are stored as read.
            d4Over = &H800S
        Else '-1～+1
            d4Over = 0
        End If

        Form03.Label2.Text = "ｱｽｷｰ取込中"

        '---ｱｽｷｰ---
        System.Windows.Forms.Application.DoEvents()
        '-----Global GPIBを初期化（BUSをデバイスクリアする）-----
        stsL = RS_clr(RSAdrs(GP))
        Wait(100)

        n = 2
        ReDim Ptr(42)
        ' The first 40-value query is sent before the loop, so each pass reads a reply that is
        ' already pending.
        stsL = RS_wrt(RSAdrs(GP), ":MEM:POIN CH" & CH(J) & "," & Str(ST))
        Wait(50)
        i = 0

        stsL = RS_wrt(RSAdrs(GP), ":MEM:ADAT? 40")
        If stsL > 0 Then
            Debug.Print("ﾖｳｷｭｳerr")
            c = SE + 200
        Else
            Wait(20)
            ' Blocks of 40 cover offsets 0 to SE-ST; e.g. ST=0, SE=100 gives c=0, 40 and 80,
            ' reaching offset 119.
            b = SE - ST '初期設定時のSE値
            For c = 0 To b Step 40
                Do While 1
                    RcvData = ""
                    Wait(15)
                    RcvData = RS_T_Red(RSAdrs(GP))

                    ' On the first bad status of a round (er even), the reply is dropped and read
                    ' again without resending the query.
                    If stsL > 1 And er Mod 2 = 0 Then
                        er = er + 1
                        GoTo label100
                    End If
                    m = 0
                    ns = 0
                    ' Ptr(k) is the position of the k-th comma and Ptr(0) stays 0, so field k lies
                    ' between Ptr(k) and Ptr(k+1). A full reply of 40 values has 39 commas, so the
                    ' search stops at m=40, and Ptr(40) becomes one past the reply length taken
                    ' from stsL. Replies of 70 bytes or fewer leave m at 0.
                    If stsL > 70 Then
                        Do
                            ns = InStr(ns + 1, RcvData, ",")
                            m = m + 1
                            Ptr(m) = ns
                        Loop While ns <> 0 And m <= 40
                        Ptr(m) = stsL + 1
                    End If

                    ' Any count other than 40 fails the block. The first failure only rereads;
                    ' later ones clear the link and resend the pointer at ST+c and the query. Once
                    ' er passes 3, the routine returns with d only partly filled.
                    If m <> 40 Then
                        stsL = RS_wrt(RSAdrs(GP), ":ABORT")
                        Wait(200)
                        stsL = RS_wrt(RSAdrs(GP), "*CLS")
                        If er < 1 Then
                            Debug.Write("ｱｽｷｰDT受信エラー:受信ﾊﾞｲﾄ数=" & CStr(stsL) & "Ch=" & CH(J) & " DT =" & c)
                            Debug.Print("受信リトライ")
                            er = er + 1
                            GoTo label100
                        Else
                            If er > 3 Then
                                Exit Sub
                            Else
                                stsL = RS_clr(RSAdrs(GP))
                                Wait(100)
                                Debug.Write("ｱｽｷｰDT受信エラー" & CStr(er))
                                If stsL = 0 Then
                                    Wait(100)
                                    Debug.Write("SDC")
                                Else
                                    Debug.Write("リセットコマンドの送信に失敗しました。")
                                End If
                                Debug.Write("送信リトライ")

                                stsL = RS_wrt(RSAdrs(GP), "*CLS")
                                Wait(500)
                                stsL = RS_wrt(RSAdrs(GP), ":MEM:POIN CH" & CH(J) & "," & (ST + c))
                                Wait(10)

                                stsL = RS_wrt(RSAdrs(GP), ":MEM:ADAT? 40")

                                Wait(10)
                                er = er + 1
                                GoTo label100
                            End If
                        End If
                    End If
                    Exit Do
label100:
                Loop
                ' The next block is queried before this one is parsed, and er is reset because the
                ' block arrived whole.
                stsL = RS_wrt(RSAdrs(GP), ":MEM:ADAT? 40")
                er = 0
                Do
                    ' Copies each sample whose position pl(GP, i) falls in this block; e.g. c=40
                    ' and pl(GP, i)=57 reads field 17. The index i carries over between blocks, so
                    ' pl must list positions in ascending order.
                    d(DtCh, i) = Val(Mid(RcvData, Ptr(pl(GP, i) - c) + 1, Ptr(pl(GP, i) - c + 1) - Ptr(pl(GP, i) - c) - 1)) - d4Over
                    i = i + 1
                Loop While pl(GP, i) - c < 40 And i <= P
            Next c
        End If

        '*-----後処理-----*
        'GPIBのBUSをデバイスクリアする
        Wait(50)
        ' Reads and discards the reply to the query sent after the last block.
        RcvData = RS_T_Red(RSAdrs(GP))

    End Sub

    '----------------------------------------
    '       データのレンジを求める
    '----------------------------------------
    Function Range(ByRef G As Short, ByRef GP As Object, ByRef b As Single) As Object 'R001
        Dim tR As String
        Dim Timer As Single

        ' Repeats until both replies are usable; if the magnification reply has neither '_' nor
        ' 'X', a single measurement is run and both queries are sent again.
        Do 'データ取込の容量はレンジオート設定ではチャンネルごとに決定される。
            '---振幅レンジ---

            stsL = RS_wrt(RSAdrs(GP), ":UNIT:RANG? CH" & CStr(G))
            RcvData = ""
            Timer = Microsoft.VisualBasic.DateAndTime.Timer() * 1!
            ' The wait is at most 2 seconds; if no reply comes, Range is 0 and the loop ends.
            Do
                RcvData = RS_T_Red(GP)
            Loop While RcvData = "" And Math.Abs(Microsoft.VisualBasic.DateAndTime.Timer() * 1! - Timer) <= 2

            '読み取ったデータを値にする
            Range = Val(Mid(RcvData, 5))
            If RcvData = "" Then Exit Do


            stsL = RS_wrt(RSAdrs(GP), ":DISP:YMAG? CH" & CStr(G))
            RcvData = ""
            Timer = Microsoft.VisualBasic.DateAndTime.Timer() * 1!
            Do
                RcvData = RS_T_Red(GP)

            Loop While RcvData = "" And Math.Abs(Microsoft.VisualBasic.DateAndTime.Timer() * 1! - Timer) <= 2
            '読み取ったデータを値にする
            If InStr(RcvData, "_") > 0 Then
                b = Val(Mid(RcvData$, InStr(RcvData, "_") + 1, 1))
                Exit Do
            End If
            If InStr(RcvData, "X") > 0 Then
                b = 1 / Val(Mid(RcvData$, InStr(RcvData, "X") + 1, 1))
                Exit Do
            End If
            'まずシングル測定を実行、Invidがうまくいくように。
            RS_BCls(GP)
            stsL = RS_wrt(RSAdrs(GP), ":ABORT")
            Wait(200)
            stsL = RS_wrt(RSAdrs(GP), ":TRIG:MODE SING")
            stsL = RS_wrt(RSAdrs(GP), ":STAR;:STOP;*OPC?") '測定を一旦開始

            'ｼﾝｸﾞﾙ.測定終了待ち
            Timer = Microsoft.VisualBasic.DateAndTime.Timer() * 1!
            ' Waits up to one second for the operation-complete reply containing 1.
            Do
                tR = RS_T_Red(GP)
            Loop While InStr(tR, "1") <= 0 And Math.Abs(Microsoft.VisualBasic.DateAndTime.Timer() * 1 - Timer) <= 1
        Loop
    End Function

    Sub GrIprint(ByRef x0 As Single, ByRef y0 As Single, ByRef kcha As String, ByRef hm As Single)
        '縦軸をhm回（総数 A T A A AAA)
        '　横軸はI、縦軸には電流をS F,iにより自動で割り振り表示するサブ
        Dim a As Short, b As Short, i As Short, y As Short, g1 As Single, k1 As Long, k2 As Single, g As Short

        a = x0 + 100
        b = y0 - 147
        cha(F03_Col, a, b, kcha)
        '「縦軸に対し電流　AAA」 ---ここまで

        'x、ｙ軸　縦軸
        Form03.F3_Lin(x0, y0, 250, -130, F03_Ds, F03_Col, "B")

        '横軸数取得
        k1 = hm \ 10 + 1 '表示横軸総数を算出
        k2 = k1 * 10
        If k2 = 10 Then
            g1 = 2
        Else
            g1 = 10
        End If
        If hm < 5 Then g1 = 1 : k2 = 5     '必ずk2は5以上となる

        F03_Ds = 2
        For i = 0 To k2 Step g1
            '横軸の作成
            y = i / k2 * -130 + y0
            a = x0 - 40 : b = y - 8
            cha(F03_Col, a, b, Str(i))
            Form03.F3_Lin(x0, y, x0 + 250, y, F03_Ds, 8)
        Next
        '-------------------------------------
        F03_Ds = 0
        '全ての周波数について実行する

        For i = 2 To 49
            ' Orders 2 to 49 are placed 5 units apart with the same scale, so a value above k2
            ' rises past the axis box.
            y = (Ih(FedCh, i) / k2) * (-130)

            ' Odd orders get 4-wide bars in colour 1 and even orders get 2-wide bars in colour 12;
            ' with the box flag, the third and fourth arguments are width and height offsets.
            If i Mod 2 = 1 Then

                F03_Col = 1
                Form03.F3_Lin(x0 + i * 5 - 2, y0, 4, y, F03_Ds, F03_Col, "BF")
            Else
                F03_Col = 12
                Form03.F3_Lin(x0 + i * 5 - 1, y0, 2, y, F03_Ds, F03_Col, "BF")
            End If

            ' Orders 5, 11, 17 and so on up to 47 get a marker line and a label; Mid(Str(i), 2)
            ' drops the leading space that Str adds.
            If (i + 1) Mod 6 = 0 Then
                F03_Ds = 2
                Form03.F3_Lin(x0 + i * 5, y0, x0 + i * 5, y0 - 130, F03_Ds, 8)
                F03_Ds = 0
                If g = 0 Then
                    a = x0 + i * 5 - 6 : b = y0 + 2
                    cha(F03_Col, a, b, Mid(Str(i), 2))
                End If
            End If
        Next '周波数回帰
    End Sub

    Sub FFT演算初期値計算()
        Dim i4 As Short
        Dim k1 As Short
        Dim L4 As Short
        Dim G4 As Short
        Dim th0 As Single
        Dim ii As Short
        Dim N4 As Single

        hr = 99
        ' hr is the top index of each per-harmonic array: 99 normally, or 256 when option 4 is
        ' checked. ReDim without Preserve resets these arrays to zero.
        If Form01.Option8(4).Checked = True Then hr = 256

        ReDim IT(FidMax, hr)
        ReDim WT(FidMax, hr)
        ReDim Rt(FidMax, hr)
        ReDim aI(FidMax, 5, hr)
        ReDim bI(FidMax, 5, hr)
        ReDim aI0(FidMax, 2)
        ReDim bI0(FidMax, 2)
        ReDim IDt(FidMax, hr, 2)
        ReDim rt1(FidMax, hr)

        ReDim Ih(FidMax, hr)
        ReDim Wh(FidMax, hr)
        ReDim vrt(FidMax, hr)
        ReDim ita(FidMax, hr)
        ReDim wta(FidMax, hr)
        ReDim vrta(FidMax, hr)
        ReDim vai(FidMax, hr)
        ReDim wt1(FidMax, hr)
        ReDim va1(FidMax, hr)


        ReDim AV(5, hr)
        ReDim bV(5, hr)

        ReDim VDt(hr, 2)
        ReDim vt(hr)
        ReDim rt0(hr)
        ReDim vh(hr)
        ReDim wt0(hr)
        ReDim va0(hr)

        ReDim wtv(hr)
        ReDim wti(hr)
        ReDim vav(hr)
        ReDim vta(hr)

        N4 = 2 * Math.PI

        ' Bit reversal: each of the l0 low bits of i4 adds k1, which starts at P\2 and halves each
        ' step. With P=8 and l0=3, i4=1 gives 4 and i4=6 gives 3. br is added to and not resized
        ' here, so it must hold zeros beforehand.
        For i4 = 0 To P - 1 '注意ここが0(変更)です
            k1 = P \ 2
            L4 = i4
            For G4 = 1 To l0
                br(i4) = br(i4) + (L4 Mod 2) * k1 'ビット反転配列の計算
                L4 = L4 \ 2
                k1 = k1 \ 2
            Next G4
        Next i4

        ' wr and wi are the cosine and sine of -2π·ii/P for ii from 0 to P/2; e.g. P=8, ii=2 gives
        ' wr≈0, wi=-1.
        For ii = 0 To P / 2
            th0 = -N4 / P * ii
            wr(ii) = Math.Cos(th0)
            wi(ii) = Math.Sin(th0)
        Next ii
    End Sub

End Module
