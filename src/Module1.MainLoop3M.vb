' Runs a repeated acquire-and-analyse cycle until EndDat passes. Each pass measures the
' fundamental period from two level crossings and reads a record with BDftinput. It then adjusts
' input ranges and repeats the acquisition until no range was raised or lowered. After that it
' derives dependent rows, runs an FFT per row, and computes harmonic magnitudes, RMS values, power
' sums and phase angles into module-level arrays. Data_print, aver, DatSave or DatSave3M, and
' ICout then read those arrays, in that order, at the end of every pass.
Imports System.Math
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module Module1
    Public Sub Main_Loop3M()
        Dim test As Short
        Dim m As Single
        Dim n As Short, FCh As Short
        Dim Cross2 As Single, Cross1 As Single
        Dim PcntRD As Short
        Dim AD17 As Single, cs As Single, sn As Single
        Dim sayuV As Short, PcntR As Short
        Dim SFqc As String = ""
        ' Keeps one counter per channel pair that survives across passes and across calls, so a
        ' range is lowered only after readings stay low on more than five consecutive passes.
        Static i(9) As Short
        Dim j As Short
        Dim remFreq As Single
        Dim LC As Short
        Dim W1 As Single, a As Single
        ' All five are declared As Object and indexed by feeder j; they are reset for each
        ' harmonic before its sums start.
        Dim TotI(FidMax), TotW(FidMax), ReTotW(FidMax), SumW(FidMax), ReSumT(FidMax) As Object
        Dim LE As Short, tt As Short
        Dim c As Single
        Dim Over5 As Integer
        Dim fmt As String
        Dim ttl2 As Single
        Dim LA As Short
        Dim LS As Single
        Dim ttj As Short
        Dim rv As Single, iv As Single
        Dim vt12 As Short
        Dim VSum As Single
        Dim rvh As Single, ivh As Single

        GP = 0
        ' Over5 converts the distance between crossings into a frequency: with BiTyp(0)=0 and
        ' T_Div=5, Over5 is 1/5*1000*80 = 16000, so crossings 320 apart give 16000/320 = 50 Hz.
        ' sayuV and PcntR are the two start positions handed to x_clos.
        If (BiTyp(GP) = 0) Then
            sayuV = S_Div * 80 / 100 * 2 - 50
            If sayuV < 0 Then sayuV = 0
            PcntR = sayuV + 18.3 / T_Div * 80
            Over5 = 1 / T_Div * 1000 * 80
        Else
            sayuV = S_Div * 100 / 100 * 2 - 50
            PcntR = S_Div * 100 / 100 * 2 + 18.3 / T_Div * 100 - 50
            Over5 = 1 / T_Div * 1000 * 100
        End If
        ' Needed for the Else branch, which has no clamp of its own; a negative start position is
        ' raised to 0.
        If sayuV < 0 Then sayuV = 0

        Do
            Do
' GoTo Re30 jumps back here to repeat the acquisition without leaving the inner loop, so every
' retry redoes star and the crossing search.
Re30:
                Form03.Label3.Visible = True
                System.Windows.Forms.Application.DoEvents()
                Call star(0, FCh)

                Form03.Label2.Text = "周波数確認中"
                System.Windows.Forms.Application.DoEvents()
                Form03.Label3.Visible = False

                ' X_ClosMod is module-level, so the chosen mode persists between passes: mode 0
                ' searches crossings in the data, modes 1 and 2 use fixed crossing positions and
                ' tag the frequency text with SFqc.
                If X_ClosMod = 0 Then
                    Cross1 = x_clos(sayuV, CH(0), 0, Over5 / 100)
                    Cross2 = x_clos(PcntR, CH(0), 0, Over5 / 100)
                    ' A -1 from either search counts as a failure: the instruments are cleared,
                    ' and after more than five failures in a row the search gives way to fixed
                    ' mode 1.
                    If Cross1 = -1 Or Cross2 = -1 Then
                        stsL = RS_clr(RSAdrs(0))
                        If GpSc = 1 Then stsL = RS_clr(RSAdrs(1))
                        Call Wait(500)
                        PcntRD = PcntRD + 1

                        If PcntRD > 5 Then
                            PcntRD = 0
                            X_ClosMod = 1
                        End If
                        GoTo Re30
                    Else
                        PcntRD = 0
                        SFqc = ""
                    End If

                ElseIf X_ClosMod = 1 Then
                    Cross1 = sayuV - 50
                    Cross2 = S_Div * 80 / 100 * 2 + 20 / T_Div * 80
                    SFqc = "固定"
                ElseIf X_ClosMod = 2 Then
                    Cross1 = sayuV - 50
                    Cross2 = S_Div * 80 / 100 * 2 + (0.5 * (1000 / 30)) / T_Div * 80
                    SFqc = "固定"
                End If

                ' Also catches equal crossings, which would divide by zero in the frequency. After
                ' more than five such failures the mode returns to 0. sayuV is set to 0 and not
                ' recomputed later in this call, so fixed modes then use Cross1 = -50.
                If Cross1 = -1 Or Cross2 = -1 Or (Cross2 - Cross1 = 0) Then
                    stsL = RS_clr(RSAdrs(0))
                    If GpSc = 1 Then stsL = RS_clr(RSAdrs(1))
                    Call Wait(500)
                    PcntRD = PcntRD + 1
                    sayuV = 0
                    If PcntRD > 5 Then
                        X_ClosMod = 0
                        PcntRD = 0
                    End If
                    GoTo Re30
                Else
                    PcntRD = 0
                    SetF = "基本周波数 " + VB6.Format(Over5 / (Cross2 - Cross1), "##.00") + "Hz" + SFqc
                    Debug.Print(Cross2 & "," & Cross1 & "," & SetF)
                    Form03.Label2.Text = SetF
                    Form03.Label2.Refresh()

                    ' BDftinput fills Dat, mxd and n using the crossing window; an n above 3
                    ' discards the record and restarts the acquisition.
                    Call BDftinput(k0, CH, Dat, Cross1, Cross2, P, GP, mxd, n)


                    If n > 3 Then n = 0 : GoTo Re30

                    ' When sm is positive and PrtDat is reached, each instrument gets a print
                    ' command followed by a 10 s wait; PrtDat then advances by sm minutes from its
                    ' previous value, not from Now.
                    If sm > 0 And PrtDat <= Now Then
                        stsL = RS_wrt(RSAdrs(0), ":PRIN")
                        Call Wait(10000)
                        If GpSc = 1 Then
                            stsL = RS_wrt(RSAdrs(1), ":PRIN")
                            Call Wait(10000)
                        End If
                        PrtDat = DateAdd(DateInterval.Minute, sm, PrtDat)
                    End If

                    tt = 0
                    ' LC walks channel pairs two at a time, and mxd(LC) and mxd(LC + 1) are the
                    ' pair's peaks. Thresholds are four times larger when the channel's BiTyp is
                    ' 3, so 1600 becomes 6400.
                    For LC = 0 To FidMax * 2 + 3 Step 2
                        If BiTyp(GPIBCH(LC)) = 3 Then
                            ttj = 4
                        Else
                            ttj = 1
                        End If

                        ' Over 1600 raises the range and counts in tt. Over 800 with ymg below 4
                        ' calls RngYbUp, which does not count in tt, so that pass is still
                        ' analysed. Both below 400 lowers the range only after the counter passes
                        ' 5. Any other case resets the counter.
                        If (mxd(LC) > 1600 * ttj Or mxd(LC + 1) > 1600 * ttj) And Vl(LC) < VLMax(GPIBCH(LC), CH(LC)) Then
                            Call RngUp(LC, Vl, CH, k0, ymg, GPIBCH(LC))
                            tt = tt + 1
                            i(LC / 2) = 0
                        ElseIf (mxd(LC) > 800 * ttj Or mxd(LC + 1) > 800 * ttj) And ymg(LC) < 4 Then
                            Call RngYbUp(LC, Vl, CH, k0, ymg, GPIBCH(LC))
                            i(LC / 2) = 0
                        ElseIf (mxd(LC) < 400 * ttj And mxd(LC + 1) < 400 * ttj) And Vl(LC) > VLMin(GPIBCH(LC), CH(LC)) Then
                            i(LC / 2) += 1
                            If i(LC / 2) > 5 Then
                                i(LC / 2) = 0
                                Call RngDun(LC, Vl, CH, k0, ymg, GPIBCH(LC))
                                tt = tt + 1
                            End If
                        Else
                            i(LC / 2) = 0
                        End If

                    Next LC
                    ' Any RngUp or RngDun forces a new acquisition after waiting 200 ms per
                    ' change; with no change the inner loop ends and the record is analysed.
                    If tt >= 1 Then
                        Call Wait(tt * 200)
                    Else : Exit Do
                    End If
                End If
            Loop


            ' With Q(2)=2 the third voltage row is row 0 minus row 1, and each feeder's third
            ' current row is the sum of its first two.
            If Q(2) = 2 Then
                For LE = 0 To P
                    Dat(2, LE) = Dat(0, LE) - Dat(1, LE)
                    For LC = 0 To FidMax
                        Dat(5 + LC * 3, LE) = Dat(3 + LC * 3, LE) + Dat(4 + LC * 3, LE)
                    Next LC
                Next
            ElseIf Q(2) = 4 Then '二電力7MOD
                ' For rows a and b, c = -(a+b)/3 and then c is added to a and b, so the three rows
                ' sum to zero; a=3, b=0 gives a=2, b=-1, c=-1.
                For LE = 0 To P

                    Dat(2, LE) = ((-(Dat(0, LE) + Dat(1, LE))) / 3)

                    Dat(0, LE) = Dat(0, LE) + Dat(2, LE)
                    Dat(1, LE) = Dat(1, LE) + Dat(2, LE)

                    For LC = 0 To FidMax
                        Dat(5 + LC * 3, LE) = Dat(3 + LC * 3, LE) + Dat(4 + LC * 3, LE)
                    Next LC
                Next

            End If

            Form03.Label2.Text = "ＦＦＴ演算中"
            System.Windows.Forms.Application.DoEvents()
            ' For each voltage row LA, vt12 is picked by the channel's BiTyp: 640 for type 3, 80
            ' for type 1, 160 otherwise. Bins LE and P-LE are combined into the harmonic's two
            ' components, and dividing by 1.41421 turns peak into RMS.
            For LA = 0 To k2
                e = LA
                If BiTyp(GPIBCH(e \ 3 * 2)) = 3 Then
                    vt12 = 640
                ElseIf Not BiTyp(GPIBCH(e \ 3 * 2)) = 1 Then
                    vt12 = 160
                Else
                    vt12 = 80
                End If
                ReDim fti(P)
                ReDim r(P)
                FFT(br, P, l0, fti, r, e)
                For LE = 1 To hr
                    remFreq = 1
                    bV(LA, LE) = (r(LE) + r(P - LE)) * Vl(0) / vt12 / 1.41421 * PT * remFreq
                    AV(LA, LE) = (fti(P - LE) - fti(LE)) * Vl(0) / vt12 / 1.41421 * PT * remFreq

                    ' m is the negated fundamental angle of this row. It is set at LE=1 before any
                    ' rotation, and harmonic LE is rotated by m*LE, so slot LA+3 holds spectra
                    ' referenced to this row's fundamental.
                    If LE = 1 Then m = -複素数.ImARG(AV(LA, LE), bV(LA, LE))

                    ' The rotated value is added into slot LA + 3, which DatSave3M clears after each
                    ' record. Where aver restarts its sums on every pass (Q(14) other than 1), the
                    ' slot restarts from this pass as well.
                    If Q(14) <> 1 Then AV(LA + 3, LE) = 0 : bV(LA + 3, LE) = 0
                    AV(LA + 3, LE) = AV(LA + 3, LE) + 複素数.ImPRO(AV(LA, LE), bV(LA, LE), Cos(m * LE), Sin(m * LE))
                    bV(LA + 3, LE) = bV(LA + 3, LE) + 複素数.ImPROj(AV(LA, LE), bV(LA, LE), Cos(m * LE), Sin(m * LE))
                Next
                ' bv0 and av0 keep the first bin without any range or transformer scaling.
                bv0(LA) = r(1) + r(P - 1)
                av0(LA) = fti(P - 1) - fti(1)
                For j = 0 To FidMax
                    ' Rows 3 to 5 belong to feeder 0, rows 6 to 8 to feeder 1, and so on; e\3*2
                    ' therefore selects channel (j+1)*2, whose range Vl((j+1)*2) scales the
                    ' current together with CT(j)/Ir(j).
                    e = j * 3 + LA + 3
                    If BiTyp(GPIBCH((e \ 3) * 2)) = 3 Then
                        vt12 = 640
                    ElseIf Not BiTyp(GPIBCH((e \ 3) * 2)) = 1 Then
                        vt12 = 160
                    Else
                        vt12 = 80
                    End If
                    ReDim fti(P)
                    ReDim r(P)
                    FFT(br, P, l0, fti, r, e)
                    For LE = 1 To hr
                        remFreq = 1
                        bI(j, LA, LE) = (r(LE) + r(P - LE)) * Vl((j + 1) * 2) / vt12 / 1.41421 * CT(j) / Ir(j) * remFreq
                        aI(j, LA, LE) = (fti(P - LE) - fti(LE)) * Vl((j + 1) * 2) / vt12 / 1.41421 * CT(j) / Ir(j) * remFreq

                        If Q(14) <> 1 Then aI(j, LA + 3, LE) = 0 : bI(j, LA + 3, LE) = 0
                        ' Currents are rotated by the voltage row's m, not by their own angle, so
                        ' the voltage-to-current phase is kept in the LA+3 slots.
                        bI(j, LA + 3, LE) = bI(j, LA + 3, LE) + 複素数.ImPROj(aI(j, LA, LE), bI(j, LA, LE), Cos(m * LE), Sin(m * LE))
                        aI(j, LA + 3, LE) = aI(j, LA + 3, LE) + 複素数.ImPRO(aI(j, LA, LE), bI(j, LA, LE), Cos(m * LE), Sin(m * LE))
                    Next
                    bI0(j, LA) = r(1) + r(P - 1)
                    aI0(j, LA) = fti(P - 1) - fti(1)
                Next
            Next

            Form03.Label2.Text = "各種演算中"
            System.Windows.Forms.Application.DoEvents()

            For LC = 0 To k2
                If BiTyp(GPIBCH(LC \ 3 * 2)) = 3 Then
                    vt12 = 640
                ElseIf Not BiTyp(GPIBCH(LC \ 3 * 2)) = 1 Then
                    vt12 = 160
                Else
                    vt12 = 80
                End If
                Vrms(LC) = 0
                For LE = 0 To P - 1
                    Vrms(LC) = Vrms(LC) + (Dat(LC, LE) ^ 2)
                Next LE
                ' Time-domain RMS over P samples, scaled like the FFT values but without the
                ' 1.41421 factor, since squaring already yields RMS.
                Vrms(LC) = Sqrt(Vrms(LC) / P) * Vl(0) / vt12 * PT

                For j = 0 To FidMax
                    ' While LC is below 3, LC\3 is 0 and this selects channel (j+1)*2, the same
                    ' one used for the FFT scaling.
                    If BiTyp(GPIBCH(((LC \ 3 + j + 1) * 2))) = 3 Then
                        vt12 = 640 * 1
                    ElseIf Not BiTyp(GPIBCH(((LC \ 3 + j + 1) * 2))) = 1 Then
                        vt12 = 160 * 1
                    Else
                        vt12 = 80
                    End If

                    Irms(j, LC) = 0
                    For LE = 0 To P - 1
                        Irms(j, LC) = Irms(j, LC) + (Dat(j * 3 + LC + 3, LE) ^ 2)
                    Next LE
                    Irms(j, LC) = Sqrt(Irms(j, LC) / P) * Vl((j + 1) * 2) / vt12 * CT(j) / Ir(j)

                Next j
            Next LC

            '位相
            For LE = 1 To hr
                ' For each harmonic LE, the loop over rows averages magnitudes and sums rotated
                ' voltages; V1r is set on the LE=1 pass, before any higher harmonic uses it.
                VSum = 0 : c = 0 : rv = 0 : iv = 0

                For j = 0 To FidMax : TotI(j) = 0 : TotW(j) = 0 : ReTotW(j) = 0 : SumW(j) = 0 : ReSumT(j) = 0 : Next

                For LA = 0 To k2

                    ' In VB, True is -1, so a negative AV adds pi to the angle. The 1e-20 term
                    ' keeps Atan from dividing by zero.
                    If LE = 1 Then V1r(LA) = Atan(bV(LA, LE) / (AV(LA, LE) + 0.00000000000000000001)) _
                   - ((AV(LA, LE) < 0) * pi) 'この時の位相を求める
                    VDt(LE, LA) = System.Math.Sqrt(AV(LA, LE) ^ 2 + bV(LA, LE) ^ 2)

                    For j = 0 To FidMax
                        IDt(j, LE, LA) = Sqrt(aI(j, LA, LE) ^ 2 + bI(j, LA, LE) ^ 2)
                    Next

                    VSum = VSum + VDt(LE, LA)

                    For j = 0 To FidMax : TotI(j) = TotI(j) + IDt(j, LE, LA) : Next

                    ' Q(2)=3 rewrites each current phasor with the same angle and √3 times its
                    ' magnitude. This happens after IDt and TotI are taken, so magnitudes stay
                    ' unscaled while the power sums below use the scaled values.
                    If Q(2) = 3 Then
                        For j = 0 To FidMax
                            If aI(j, LA, LE) < 0 Then
                                a = pi
                            Else
                                a = 0
                            End If

                            W1 = Atan(bI(j, LA, LE) / (aI(j, LA, LE) + 0.00000000000000000001)) + (a)
                            AD17 = Sqrt((aI(j, LA, LE) ^ 2 + bI(j, LA, LE) ^ 2))
                            aI(j, LA, LE) = AD17 * System.Math.Cos(W1) * Sqrt(3)
                            bI(j, LA, LE) = AD17 * System.Math.Sin(W1) * Sqrt(3)
                        Next
                    End If

                    LS = V1r(LA) * LE
                    cs = System.Math.Cos(LS)

                    sn = Sin(LS)

                    ' rv and iv rotate each voltage phasor back by LE times its fundamental angle
                    ' and sum over the rows.
                    rv = rv + cs * AV(LA, LE) + sn * bV(LA, LE)
                    iv = iv + cs * bV(LA, LE) - sn * AV(LA, LE)
                Next

                ' Power sums run over rows 0 to k0, while the magnitude averages above use 0 to
                ' k2. SumW and ReSumT are the dot and cross products of voltage and current
                ' components, and TotW and ReTotW rotate the current by the voltage's fundamental
                ' angle.
                For LA = 0 To k0
                    LS = V1r(LA) * LE
                    cs = Cos(LS)

                    sn = Sin(LS)

                    For j = 0 To FidMax

                        SumW(j) = SumW(j) + AV(LA, LE) * aI(j, LA, LE) + bV(LA, LE) * bI(j, LA, LE)
                        ReSumT(j) = ReSumT(j) + AV(LA, LE) * bI(j, LA, LE) - bV(LA, LE) * aI(j, LA, LE)
                        TotW(j) = TotW(j) + cs * aI(j, LA, LE) + sn * bI(j, LA, LE)
                        ReTotW(j) = ReTotW(j) + cs * bI(j, LA, LE) - sn * aI(j, LA, LE)
                    Next
                Next
                vt(LE) = VSum / (k2 + 1)

                ' Quadrant correction for Atan: with rv=-1 and iv=1, Atan gives -45 and c=180
                ' yields 135 degrees. The same pattern recurs for Rt, rt1 and rht.
                If rv >= 0 Then
                    c = 0
                ElseIf iv > 0 Then
                    c = 180
                Else
                    c = -180
                End If

                rt0(LE) = Atan(iv / (rv + 0.00000000000000000001)) * 180 / pi + c

                wt0(LE) = rv
                va0(LE) = iv

                For j = 0 To FidMax

                    IT(j, LE) = TotI(j) / (k2 + 1)

                    If SumW(j) >= 0 Then
                        c = 0
                    ElseIf ReSumT(j) > 0 Then
                        c = 180
                    Else
                        c = -180
                    End If

                    Rt(j, LE) = Atan(ReSumT(j) / (SumW(j) + 0.00000000000000000001)) * 180 / pi + c

                    If TotW(j) >= 0 Then
                        c = 0
                    ElseIf ReTotW(j) > 0 Then
                        c = 180
                    Else
                        c = -180
                    End If

                    rt1(j, LE) = Atan(ReTotW(j) / (TotW(j) + 0.00000000000000000001)) * 180 / pi + c

                    WT(j, LE) = SumW(j)
                    vrt(j, LE) = ReSumT(j)
                    wt1(j, LE) = TotW(j)
                    va1(j, LE) = ReTotW(j)
                Next
            Next

            vht = 0 : rvh = 0 : ivh = 0
            ' vhm, Hvhm and Ihm start at floors of 1, 0.1 and 2, so the maxima found below never
            ' fall under them; Whm is only reset here.
            vhm = 1 : Hvhm = 0.1
            For j = 0 To FidMax : iht(j) = 0 : Ihm(j) = 2 : Whm(j) = 0.5 : Next
            For LE = 0 To 2
                VTotal(LE) = 0
                For j = 0 To FidMax : ITotal(j, LE) = 0 : Next
            Next
            ' For harmonics 2 to hr, VTotal and ITotal collect squares for rows 0 to 2, and vh is
            ' each harmonic as a percent of the fundamental. Hvhm tracks only orders from 50 up.
            For LC = 2 To hr
                For LE = 0 To 2
                    VTotal(LE) = VTotal(LE) + VDt(LC, LE) ^ 2
                    For j = 0 To FidMax
                        ITotal(j, LE) = ITotal(j, LE) + IDt(j, LC, LE) ^ 2
                    Next
                Next
                If vt(1) > 0 Then
                    vh(LC) = vt(LC) / vt(1) * 100
                Else
                    vh(LC) = 0
                End If

                vht = vht + vt(LC) ^ 2
                If vhm < vh(LC) Then vhm = vh(LC)
                If LC > 49 And Hvhm < vh(LC) Then Hvhm = vh(LC)
            Next LC

            For j = 0 To FidMax : rvh = 0 : ivh = 0
                For LC = 2 To hr
                    ' A zero fundamental current skips the whole feeder, leaving Ih and Wh as they
                    ' were and iht at 0.
                    If IT(j, 1) = 0 Then Exit For

                    Ih(j, LC) = IT(j, LC) / IT(j, 1) * 100

                    iht(j) = iht(j) + IT(j, LC) ^ 2
                    If Ihm(j) < Ih(j, LC) Then Ihm(j) = Ih(j, LC)

                    Wh(j, LC) = WT(j, LC) / WT(j, 1) * 100
                    rvh = rvh + WT(j, LC)
                    ivh = ivh + vrt(j, LC)
                    If rvh >= 0 Then
                        c = 0
                    ElseIf ivh > 0 Then
                        c = 180
                    Else
                        c = -180
                    End If

                    ' rht is recomputed from the running sums, so after the loop it holds the
                    ' angle of the summed powers of harmonics 2 to hr.
                    rht(j) = Atan(ivh / (rvh + 0.00000000000000000001)) * 180 / pi + c
                Next LC
            Next j

            ' Square roots turn the sums of squares into harmonic totals that exclude the
            ' fundamental.
            For LE = 0 To 2
                VTotal(LE) = Sqrt(VTotal(LE))
                For j = 0 To FidMax
                    ITotal(j, LE) = Sqrt(ITotal(j, LE))
                Next
            Next
            For j = 0 To FidMax : iht(j) = Sqrt(iht(j)) : Next
            vht = Sqrt(vht)


            ' Picks power units from feeder FedCh: above 1,000,000 uses M, above 1,000 uses k;
            ' negative values stay in base units.
            If (WT(FedCh, 1) > 1000 * 1000) Or (vrt(FedCh, 1) > 1000 * 1000) Then
                fmt = "#0.000M"
                ttl2 = 1000 * 1000
            ElseIf (WT(FedCh, 1) > 1000) Or (vrt(FedCh, 1) > 1000) Then
                fmt = "#,##0.000k"
                ttl2 = 1000
            Else
                fmt = "#,##0.0"
                ttl2 = 1
            End If

            Form03.Label2.Text = "データ表示中"
            System.Windows.Forms.Application.DoEvents()

            ' The 0.001 added to IT keeps the current distortion ratio finite when the fundamental
            ' current is zero.
            Form03.Label1.Text = "基本波＝" & VB6.Format(vt(1), "##,##0.0") & "V; " &
            VB6.Format(IT(FedCh, 1), "###0.00") & "A; " &
            VB6.Format((WT(FedCh, 1)) / ttl2, fmt) & "W; " &
            VB6.Format((vrt(FedCh, 1) / ttl2), fmt) & "Var; " &
            "θ=" & VB6.Format(Rt(FedCh, 1), "##0") & "ﾟ; " &
            "総合歪率 V= " & VB6.Format(vht / vt(1), "##0.0%") & "; " &
            VB6.Format(iht(FedCh) / (IT(FedCh, 1) + 0.001), "I= ##0.0% ") &
                "; " & VB6.Format(Over5 / (Cross2 - Cross1), "##.00") & "Hz"


            ' Saving starts only once StartDat is reached, and Q(2)=4 selects DatSave3M.
            Call Data_print(pfdt)


            Call aver(test)
            If StartDat <= Now Then
                If Q(2) = 4 Then
                    Call DatSave3M(test)
                Else
                    Call DatSave(test)
                End If
            End If
            ' ICout runs only when ic is positive and ICDat has been reached.
            If ic > 0 And ICDat <= Now Then ICout()
            System.Windows.Forms.Application.DoEvents()
        Loop While EndDat > Now

        ' After EndDat passes, the instrument at RSAdrs(GC) is returned to local, file 2 is
        ' closed, and End stops the whole application.
        Call rs_lcl(RSAdrs(GC))
        FileClose(2)
        End

    End Sub
End Module
