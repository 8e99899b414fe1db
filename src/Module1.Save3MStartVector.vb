' Saves averaged three-phase measurement results to files, starts acquisition on the instruments
' and draws a phasor diagram. DatSave3M writes one interval's record to open files 2, 3 and 4,
' where file 2+j gets array index j+3. It then zeroes the shared accumulators (AV, bV, aI, bI,
' Vrms3, Irms3 and the caller's count) and advances StartDat, so it must run after an interval's
' sums are complete and before the next interval starts. star repeatedly triggers the instruments
' through the RS_ helpers until their reported point counts reach a threshold, or it signals
' failure through intfclr. vectol turns real and imaginary pairs into angles and draws scaled
' voltage and current arrows with yajirusi and Form03.F3_Lin.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Module Module1

    Sub DatSave3M(ByRef acunt As Object)
        Dim sd As Single
        Static ed As Date
        Dim stm As Short
        ed = Nothing
        ' The start time becomes a six-digit yymmdd number stored as a Single. Together with dhh
        ' it forms the header that goes ahead of the data in each of files 2 to 4.
        sd = Val(VB6.Format(StartDat, "yymmdd"))
        Dim hh, dhh As Short
        Dim fk, fms, ysp, i, j As Short
        Dim Mdnchi As Single

        stm = InStr(StartDat, ":")
        ' Reads the two digits on either side of the first colon as hhmm, so a time of 14:37 gives
        ' dhh 1437. StartDat's text must contain a colon with two characters before it.
        dhh = Val(Mid(StartDat, stm - 2, 2)) * 100 + Val(Mid(StartDat, stm + 1, 2))
        FilePut(2, sd)
        FilePut(2, dhh)
        FilePut(3, sd)
        FilePut(3, dhh)
        FilePut(4, sd)
        FilePut(4, dhh)
        ' Option8(4) selects all 256 points. Otherwise only the odd indices 1, 3, ..., 49 are
        ' written, which is 25 values per file, and the reader must use the same choice.
        If Form01.Option8(4).Checked Then
            fms = 256
            ysp = 1
        Else
            fms = 49
            ysp = 2
        End If

        For i = 1 To fms Step ysp
            For j = 0 To 2
                ' Averages the accumulated magnitude over acunt. With AV 3, bV 4 and acunt 10, the
                ' value written is 0.5.
                Mdnchi = Math.Sqrt(AV(j + 3, i) ^ 2 + bV(j + 3, i) ^ 2) / acunt
                FilePut(2 + j, Mdnchi)
            Next
            vta(i) = 0
        Next i
        For fk = 0 To FidMax
            For i = 1 To fms Step ysp
                For j = 0 To 2
                    Mdnchi = Math.Sqrt(aI(fk, j + 3, i) ^ 2 + bI(fk, j + 3, i) ^ 2) / acunt
                    FilePut(2 + j, Mdnchi)
                Next
                ita(fk, i) = 0
            Next
            For i = 1 To fms Step ysp
                For j = 0 To 2
                    Static QtS_re, QtS_im As Single
                    ' QtS_re and QtS_im form the conjugate of V times I, so the argument is the
                    ' current angle minus the voltage angle. It is converted to degrees using
                    ' 3.1415 and rounded into a whole-number Short.
                    QtS_re = AV(j + 3, i) * aI(fk, j + 3, i) + bV(j + 3, i) * bI(fk, j + 3, i)
                    QtS_im = AV(j + 3, i) * bI(fk, j + 3, i) - bV(j + 3, i) * aI(fk, j + 3, i)
                    hh = 複素数.ImARG(QtS_re, QtS_im) * 180 / 3.1415
                    FilePut(2 + j, hh)
                Next
                vrta(fk, i) = 0
                wta(fk, i) = 0
            Next
        Next
        ' Q(15) decides which extra blocks follow. Mode 1 adds voltage angles and feeder 0 current
        ' angles, 3 adds voltage angles and RMS values, 4 adds voltage angles only, and 2 adds RMS
        ' values only.
        If Q(15) = 1 Or Q(15) = 3 Or Q(15) = 4 Then
            For j = 0 To 2
                For i = 1 To fms Step ysp
                    hh = 複素数.ImARG(AV(j + 3, i), bV(j + 3, i)) * 180 / 3.1415
                    FilePut(2 + j, hh)
                Next
            Next
        End If
        fk = 0
        If Q(15) = 1 Then
            For j = 0 To 2
                For i = 1 To fms Step ysp
                    hh = 複素数.ImARG(aI(fk, j + 3, i), bI(fk, j + 3, i)) * 180 / 3.1415
                    FilePut(2 + j, hh)
                Next
            Next
        End If

        If Q(15) = 2 Or Q(15) = 3 Then
            For j = 0 To 2
                ' Every file receives the same three voltage RMS averages. These are followed, for
                ' each feeder, by Irms3 indices 0, 2 and 1 in that order.
                Mdnchi = Vrms3(0) / acunt
                FilePut(2 + j, Mdnchi)
                Mdnchi = Vrms3(1) / acunt
                FilePut(2 + j, Mdnchi)
                Mdnchi = Vrms3(2) / acunt
                FilePut(2 + j, Mdnchi)
                For fk = 0 To FidMax
                    Mdnchi = Irms3(fk, 0) / acunt
                    FilePut(2 + j, Mdnchi)
                    Mdnchi = Irms3(fk, 2) / acunt
                    FilePut(2 + j, Mdnchi)
                    Mdnchi = Irms3(fk, 1) / acunt
                    FilePut(2 + j, Mdnchi)
                Next
            Next
        End If

        ' Clears the accumulators for the next interval. acunt is ByRef, so the caller's count
        ' also returns to 0. The clearing covers every index from 1 to fms, including those
        ' skipped when writing.
        Vrms3(0) = 0 : Vrms3(1) = 0 : Vrms3(2) = 0
        For fk = 0 To FidMax
            Irms3(fk, 0) = 0 : Irms3(fk, 1) = 0 : Irms3(fk, 2) = 0
        Next
        acunt = 0
        For i = 1 To fms
            For j = 0 To 2
                AV(j + 3, i) = 0
                bV(j + 3, i) = 0
                For fk = 0 To FidMax
                    aI(fk, j + 3, i) = 0
                    bI(fk, j + 3, i) = 0
                Next
            Next
        Next
        ' Moves the interval start forward by ms minutes, so the next header carries the next
        ' time.
        StartDat = DateAdd(DateInterval.Minute, ms, StartDat)

        If Form01.Check1.CheckState = CheckState.Checked Then
            ' Optional raw dump to a new file named from PasName and the current time. The file
            ' holds the Short count FidMax*3+5, followed by P, Dat and Vl.
            FileOpen(5, PasName & VB6.Format(Now, "yyyymmdd-hhmm") & "Wev.Sdat", OpenMode.Binary)
            FilePut(5, CShort(FidMax * 3 + 5))
            FilePut(5, P)
            FilePut(5, Dat)
            FilePut(5, Vl)
            FileClose(5)
        End If
    End Sub

    ''' <summary>
    ''' Starts acquisition on the main instrument RSAdrs(GP), with GP set to 0, and on up to three
    ''' others, then checks how many points each one holds. intfclr becomes -1 after the fourth
    ''' shortfall.
    ''' </summary>
    Sub star(ByRef GP As Short, ByRef intfclr As Short)
        Dim wgc As String
        Dim gh, fg As Short
        Dim RSdt(3) As Short
        Dim dC As Short
        Dim et As Single
        Dim TXsp As Integer
        ' TXsp is the minimum average point count per instrument. With S_Div 10 it is 800 when
        ' BiTyp(GC) is 0, and 1000 otherwise.
        If BiTyp(GC) = 0 Then   '１分間換算
            TXsp = S_Div * 80
        Else
            TXsp = S_Div * 100
        End If
        fg = 0 : GP = 0

        Do
            If GpSc >= 1 Then
                For gh = 1 To GpSc   'GPIBｱﾄﾞﾚｽ      7/31
                    stsL = RS_wrt(gh, ":STAR;:STOP;*OPC?")
                Next
                Wait(1200)
            End If
            Do
                RS_BCls(0)
                stsL = RS_wrt(RSAdrs(GP), ":STAR;:STOP;*OPC?")
                ' A single timer start covers the wait for the main instrument's "1" reply and for
                ' the others, so they all share one two-second limit. A timeout simply moves on.
                et = DateAndTime.Timer
                Do
                    wgc = RS_T_Red(0)
                    If wgc = "1" Or Math.Abs(DateAndTime.Timer - et) > 2 Then Exit Do
                Loop
                If GpSc >= 1 Then
                    For gh = 1 To GpSc   'GPIBｱﾄﾞﾚｽ      7/31
                        Do
                            wgc = RS_T_Red(gh)
                            If wgc = "1" Or Math.Abs(DateAndTime.Timer - et) > 2 Then Exit Do
                        Loop
                    Next
                End If
                Debug.Print(DateAndTime.Timer - et & "s")
                For gh = 0 To GpSc
                    stsL = RS_wrt(RSAdrs(gh), ":MEM:MAXP?")
                Next
                ' Each reply waits up to two seconds, and an empty reply makes Val return 0. RSdt
                ' holds indices 0 to 3, which limits GpSc to 3.
                For gh = 0 To GpSc     'GPIBｱﾄﾞﾚｽ8/4
                    et = DateAndTime.Timer
                    Do
                        RcvData = RS_T_Red(RSAdrs(gh))
                        If RcvData <> "" Or Math.Abs(DateAndTime.Timer - et) > 2 Then Exit Do
                    Loop
                    RSdt(gh) = Val(RcvData)
                Next
                ' When every count is zero, the instruments are aborted, cleared and set to single
                ' trigger once, and the inner loop repeats. dC then makes a second all-zero result
                ' leave the loop instead of retrying again.
                If RSdt(0) + RSdt(1) + RSdt(2) + RSdt(3) = 0 And dC = 0 Then
                    dC = 1
                    For gh = 0 To GpSc
                        stsL = RS_wrt(RSAdrs(gh), ":ABORT")
                        Wait(200)
                        stsL = RS_clr(RSAdrs(gh))
                        stsL = RS_wrt(RSAdrs(gh), ":TRIG:MODE SING")
                        'イニシャライズ必要でする
                    Next
                    Wait(200)
                Else
                    dC = 0
                    Exit Do
                End If
            Loop
            ' Entries above GpSc stay 0, so the sum is divided by GpSc+1. With GpSc 1 and counts
            ' of 1000 and 500, the average is 750, below a TXsp of 800, so the instruments are
            ' stopped and cleared and the whole trigger repeats.
            If ((RSdt(0) + RSdt(1) + RSdt(2) + RSdt(3)) / (GpSc + 1) < TXsp) Then
                fg = fg + 1
                ' fg counts shortfalls across outer passes. The fourth one exits with intfclr set
                ' to -1 instead of retrying.
                If fg > 3 Then
                    intfclr = -1
                    Exit Sub
                End If
                Debug.Write("データ切り出しERR ﾃﾞｰﾀｽｳﾌｿｸ" & fg)
                For gh = 0 To GpSc
                    stsL = RS_wrt(RSAdrs(gh), ":STOP")
                    stsL = RS_wrt(RSAdrs(gh), ":ABORT")
                    Wait(200)
                    stsL = RS_clr(RSAdrs(gh))
                    'イニシャライズ必要でする
                Next
                Wait(200)
            End If
        Loop Until (RSdt(0) + RSdt(1) + RSdt(2) + RSdt(3)) / (GpSc + 1) >= TXsp
    End Sub

    ''' <summary>
    ''' abec and bbec hold real and imaginary parts: entries 0 and 2 are drawn as voltages and
    ''' entries 1 and 3 as currents. becr rotates every angle and vbL sets the voltage arrow length.
    ''' y0 is ByRef and is left at the shifted voltage origin.
    ''' </summary>
    Public Sub vectol(ByRef abec() As Single, ByRef bbec() As Single, ByRef becr As Single, _
                 ByRef k0 As Short, ByRef x0 As Short, ByRef y0 As Short, ByRef Q() As Short, _
                 ByRef vbL As Short)
        Dim i, vb, ib, xa0, ya0, xx, xx1, yy, yy1 As Short
        Dim color As Short
        Dim vea() As Single
        Dim uv1, uv3, ia1, ia3, ivx, ivy, iwx, iwy, vang As Single
        Dim i1x, i1y, i3x, i3y, x0_PB, y0_PB, ibL As Short
        ' vea has 5 entries, so k0 may be 0 or 1. A k0 of 0 computes angles 0 and 1, and a k0 of 1
        ' computes angles 0 to 3.
        ReDim vea(4)
        ' The current arrows start vbL divided by about the square root of three below y0, and
        ' their length is half the voltage length.
        y0_PB = y0 + vbL / 1.732
        ibL = vbL / 2
        For i = 0 To k0 * 2 + 1
            ' 10^-20 prevents division by zero; True is -1 in VB, so a negative real part
            ' subtracts pi to move the angle into the left half-plane.
            vea(i) = Math.Atan(bbec(i) / (abec(i) + 10 ^ -20)) + ((abec(i) < 0) * pi)
        Next
        If Q(2) <> 2 And Q(2) <> 4 Then     '2,4直列接続
            y0 = y0_PB
            x0_PB = x0
        Else
            If abec(0) * bbec(2) - bbec(0) * abec(2) < 0 Then
                vang = vea(0) + becr - 2.09
            Else
                vang = vea(0) + becr - 1.05
            End If
        End If
        ' Each voltage magnitude is scaled relative to the pair, so equal magnitudes give
        ' 3/sqrt(2), about 2.12, each, and arrow length follows the ratio rather than the absolute
        ' level. Currents use 1.4, which gives about 0.99 each when equal.
        uv1 = Math.Sqrt(abec(0) ^ 2 + bbec(0) ^ 2) * 3.0 / Math.Sqrt((abec(0) ^ 2 + bbec(0) ^ 2 + abec(2) ^ 2 + bbec(2) ^ 2))
        uv3 = Math.Sqrt(abec(2) ^ 2 + bbec(2) ^ 2) * 3.0 / Math.Sqrt((abec(0) ^ 2 + bbec(0) ^ 2 + abec(2) ^ 2 + bbec(2) ^ 2))
        ia1 = Math.Sqrt(abec(1) ^ 2 + bbec(1) ^ 2) * 1.4 / Math.Sqrt((abec(1) ^ 2 + bbec(1) ^ 2 + abec(3) ^ 2 + bbec(3) ^ 2))
        ia3 = Math.Sqrt(abec(3) ^ 2 + bbec(3) ^ 2) * 1.4 / Math.Sqrt((abec(1) ^ 2 + bbec(1) ^ 2 + abec(3) ^ 2 + bbec(3) ^ 2))


        ivx = Math.Cos(vea(0) + becr) * vbL * uv1
        ivy = Math.Sin(vea(0) + becr) * vbL * uv1
        iwx = Math.Cos(vea(2) + becr) * vbL * uv3
        iwy = Math.Sin(vea(2) + becr) * vbL * uv3
        'ｃ１２相，U群基線端子の補正
        x0_PB = x0 - (ivx + iwx) / 3
        ' Together with the x shift above, this moves the voltage origin back by a third of the
        ' summed voltage vectors. The centroid of the origin and the two voltage tips then lands
        ' on the base point (x0, y0_PB).
        y0 = y0_PB - (ivy + iwy) / 3
        xx = x0_PB
        yy = y0
        color = 10
        xx1 = xx + Math.Cos(vea(0) + becr) * vbL * uv1
        yy1 = yy + Math.Sin(vea(0) + becr) * vbL * uv1
        Call yajirusi(xx, yy, xx1, yy1, color, 0)
        ' vb and ib keep the tip of the first voltage arrow, and xa0 and ya0 keep the second, for
        ' the series lines below. When k0 is 0, xa0 and ya0 stay 0.
        vb = xx1 : ib = yy1
        xx = x0 : yy = y0_PB : color = 11
        xx1 = xx + Math.Cos(vea(1) + becr) * ibL * ia1
        yy1 = yy + Math.Sin(vea(1) + becr) * ibL * ia1
        Call yajirusi(xx, yy, xx1, yy1, color, 0)
        i1x = Math.Cos(vea(1) + becr) * ibL * ia1
        i1y = Math.Sin(vea(1) + becr) * ibL * ia1

        If k0 > 0 Then
            xx = x0_PB
            yy = y0
            color = 12
            xx1 = xx + Math.Cos(vea(2) + becr) * vbL * uv3
            yy1 = yy + Math.Sin(vea(2) + becr) * vbL * uv3
            Call yajirusi(xx, yy, xx1, yy1, color, 0)
            xa0 = xx1 : ya0 = yy1
            xx = x0
            yy = y0_PB
            color = 13
            xx1 = xx + Math.Cos(vea(3) + becr) * ibL * ia3
            yy1 = yy + Math.Sin(vea(3) + becr) * ibL * ia3
            Call yajirusi(xx, yy, xx1, yy1, color, 0)
            i3x = Math.Cos(vea(3) + becr) * ibL * ia3
            i3y = Math.Sin(vea(3) + becr) * ibL * ia3
        End If

        'U,W相和枝振
        If Q(2) = 2 Or Q(2) = 4 Then   '直列接続の時
            ' Form03 lines flip screen y as 400 minus y. The colour-6 arrow starts at the base
            ' point and is minus the sum of the two drawn currents. F03_Ds is set to 2 for the
            ' three lines from the base point and then restored to 0.
            Call Form03.F3_Lin(vb, 400 - ib, xa0, 400 - ya0, F03_Ds, 8, "")
            yy = y0_PB
            color = 6
            xx1 = xx - i1x - i3x
            yy1 = yy - i1y - i3y
            Call yajirusi(xx, yy, xx1, yy1, color, 2)
            F03_Ds = 2
            Call Form03.F3_Lin(x0, 400 - y0_PB, vb, 400 - ib, F03_Ds, 11, "")
            Call Form03.F3_Lin(x0, 400 - y0_PB, xa0, 400 - ya0, F03_Ds, 13, "")
            Call Form03.F3_Lin(x0, 400 - y0_PB, x0_PB, 400 - y0, F03_Ds, 6, "")
            F03_Ds = 0
        End If

    End Sub

End Module
