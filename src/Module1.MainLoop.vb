' Runs the measurement cycle repeatedly until EndDat passes. Each pass locates one waveform period
' and acquires samples, then adjusts input ranges and re-acquires until no range changes. It then
' transforms every sample row with FFT and derives harmonic magnitudes, phases, power sums, RMS
' values and distortion, which it shows, prints, averages and saves. Dat holds samples in groups
' of three rows per input: rows 0–2 are scaled with PT and Vl(0), and rows 3+3m to 5+3m with
' CT(m)/Ir(m) and Vl((m+1)*2). The results pass through fti/r, then aV/bV and aI/bI, into
' module-level per-harmonic arrays.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Module Module1
    'Main_loopからの分────
    Sub Main_loop()
        Dim nouse As Short
        Dim TgChan As Integer
        Dim i As Short, ad As Single, adEnd As Single
        Dim at As Short
        Dim u As Short
        Dim dsizi As Short
        Dim dVh As Short, sSTHD As Short, dVhm As Short, sSTHD0 As Short
        Dim DAT0 As Short, DAT1 As Short, DATA5 As Short
        Dim chg As Short, mlt As Short
        Dim VLSC As Short
        Dim WTa() As Object : Dim WTb() As Object : Dim VAa() As Object
        Dim VAb() As Object : Dim IDdc() As Object

        Dim arc_w0 As Single : Dim arc_v As Single : Dim arc_vw As Single
        Dim arc_va As Single : Dim va As Single : Dim arc_wi As Single
        Dim vsum As Single : Dim ang As Single : Dim pai As Single
        Dim Wht As Single : Dim Qht As Single
        Dim PEC As String : Dim PVL As Single

        Dim maxD As Short, minD As Short

        Dim txt As String : txt = ""

        ' Counts consecutive low-amplitude passes per channel pair. Static keeps the counts across
        ' passes and calls, so a range is lowered only after more than five quiet acquisitions in
        ' a row.
        Static h(9) As Short

        ' One slot per current input, 0 to FidMax; all five are cleared at the start of every
        ' harmonic.
        ReDim WTa(FidMax) : ReDim WTb(FidMax) : ReDim VAa(FidMax) : ReDim VAb(FidMax)
        ReDim IDdc(FidMax)

        GP = 0
        If BiTyp(GP) = 0 Then
            ' maxD and minD bound the period search passed to x_clos, and fractions round on
            ' conversion to Short. Example with S_Div=100 and T_Div=5 in type 0: maxD=160-50=110,
            ' minD=160+292.8-50=402.8→403, TgChan=16000.
            maxD = (S_Div * 80 / 100 * 2 - 50S)
            minD = (S_Div * 80 / 100 * 2 + 18.3 / T_Div * 80 - 50S)
            TgChan = 1 / T_Div * 1000 * 80
        Else
            maxD = (S_Div * 100 / 100 * 2 - 50S)
            minD = (S_Div * 100 / 100 * 2 + 18.3 / T_Div * 100 - 50S)
            TgChan = 1 / T_Div * 1000 * 100
        End If
        ' Only maxD is clamped, so a small S_Div cannot start the search before sample 0.
        If maxD < 0 Then maxD = 0
        Do
            Do
LP7:
                Form03.Label2.Text = "測定中" : Application.DoEvents()

                nouse = 0
                Call star(nouse, u)
                Form03.Label2.Text = "周波数確認中" : Application.DoEvents()
                If X_ClosMod = 0 Then
                    ' x_clos returns -1 when it cannot find a crossing, and the fourth argument is
                    ' TgChan/100 (160 in the example above).
                    ad = x_clos(maxD, CH(0), 0, CShort(TgChan / 100)) : adEnd = x_clos(minD, CH(0), 0, CShort(TgChan / 100))
                    ' Each failure clears the RS ports, waits 500 and restarts at LP7. On the
                    ' sixth consecutive failure at reaches 6, and X_ClosMod switches to 1, which
                    ' uses fixed positions.
                    If ad = -1 Or adEnd = -1 Then
                        stsL = RS_clr(RSAdrs(0)) : If GpSc = 1 Then stsL = RS_clr(RSAdrs(1))
                        nouse = 500 : Wait(nouse) : at = at + 1
                        If at > 5 Then at = 0 : X_ClosMod = 1
                        GoTo LP7
                    End If
                    at = 0 : txt = ""
                ElseIf X_ClosMod = 1 Then
                    ' The fixed modes skip x_clos and use a constant span; txt appends a "固定" tag
                    ' to the frequency display.
                    ad = maxD - 50
                    adEnd = ((S_Div * 80 / 100 * 2) + 20 / T_Div * 80)
                    txt = "固定"
                ElseIf X_ClosMod = 2 Then
                    ad = maxD - 50
                    adEnd = (S_Div * 80 / 100 * 2) + (16.666666666666668 / T_Div * 80)
                    txt = "固定"
                End If
                ' Also reached in the fixed modes. After more than five failures here, X_ClosMod
                ' returns to 0 so the measured search is tried again.
                If ad = -1 Or adEnd = -1 Then
                    stsL = RS_clr(RSAdrs(0)) : If GpSc = 1 Then stsL = RS_clr(RSAdrs(1))
                    nouse = 500 : Wait(nouse) : at = at + 1
                    If at > 5 Then X_ClosMod = 0 : at = 0
                    GoTo LP7
                End If
                at = 0
                ' Frequency is TgChan divided by the period length in samples; 16000/(adEnd-ad)
                ' with a span of 320 shows "50.00Hz".
                Form03.Label2.Text = "基本周波数 " & VB6.Format(TgChan / (adEnd - ad), "##.00") & "Hz" & txt
                Application.DoEvents()
                BDftinput(k0, CH, Dat, ad, adEnd, P, GP, mxd, i)
                ' When i ends above 3 the whole pass restarts, including the period search.
                If i > 3 Then i = 0 : GoTo LP7
                ' PrtDat advances by sm minutes from its previous due time, not from Now, so the
                ' print schedule does not drift.
                If sm > 0 And PrtDat <= Now Then
                    stsL = RS_wrt(RSAdrs(0), ":PRIN")
                    Wait(10000)
                    If GpSc = 1 Then
                        stsL = RS_wrt(RSAdrs(1), ":PRIN")
                        Wait(10000)
                    End If
                    PrtDat = DateAdd(DateInterval.Minute, sm, PrtDat)
                End If

                ' chg counts only RngUp and RngDun changes. A RngYbUp gain step alone leaves chg
                ' at 0 and does not force a re-acquisition.
                chg = 0
                ' The factor 4 for type 3 matches VLSC 640 versus 160 below, so the thresholds
                ' scale with the larger full-scale count.
                If BiTyp(0) = 3 Then mlt = 4 Else mlt = 1
                ' Visits channel pairs (0,1), (2,3) and so on, with h indexed by dVh/2. FidMax=1
                ' gives dVh 0, 2, 4 and h(0) to h(2).
                For dVh = 0 To FidMax * 2 + 3 Step 2
                    'チャンネルを見る
                    If (mxd(dVh) > 1600 * mlt Or mxd(dVh + 1) > 1600 * mlt) And Vl(dVh) < VLMax(GPIBCH(dVh), CH(dVh)) Then
                        RngUp(dVh, Vl, CH, k0, ymg, GPIBCH(dVh))
                        chg = chg + 1
                        h(dVh / 2) = 0
                    ElseIf (mxd(dVh) > 800 * mlt Or mxd(dVh + 1) > 800 * mlt) And ymg(dVh) < 2 Then
                        RngYbUp(dVh, Vl, CH, k0, ymg, GPIBCH(dVh))
                        h(dVh / 2) = 0
                    ElseIf (mxd(dVh) < 400 * mlt And mxd(dVh + 1) < 400 * mlt) And Vl(dVh) > VLMin(GPIBCH(dVh), CH(dVh)) Then
                        h(dVh / 2) = h(dVh / 2) + 1S
                        If h(dVh / 2) > 5S Then
                            h(dVh / 2) = 0
                            RngDun(dVh, Vl, CH, k0, ymg, GPIBCH(dVh))
                            chg = chg + 1
                        End If
                    Else
                        h(dVh / 2) = 0
                    End If
                Next dVh
                ' With no range change the acquired data is kept. Otherwise the code waits 200 per
                ' change (two changes wait 400) and measures again.
                If chg < 1 Then Exit Do
                nouse = chg * 200
                Wait(nouse)
            Loop
            ' For Q(2)=4, row 2 is derived as row 0 minus row 1, and each input's third current
            ' row as the sum of its first two.
            If Q(2) = 4 Then
                For sSTHD = 0 To P
                    Dat(2, sSTHD) = Dat(0, sSTHD) - Dat(1, sSTHD)
                    For dVhm = 0 To FidMax
                        Dat(5 + dVhm * 3, sSTHD) = Dat(3 + dVhm * 3, sSTHD) + Dat(4 + dVhm * 3, sSTHD)
                    Next dVhm
                Next
            End If

            Form03.Label2.Text = "ＦＦＴ演算中" : Application.DoEvents()

            'FFT計算
            For sSTHD = 0 To k2
                ' e is module-level and selects which Dat row FFT transforms.
                e = sSTHD
                ' VLSC is the full-scale divisor: 640 for type 3, 80 for type 1, 160 otherwise.
                ' sSTHD\3*2 is 0 for rows 0–2.
                If BiTyp(GPIBCH(sSTHD \ 3 * 2)) = 3 Then
                    VLSC = 640
                ElseIf BiTyp(GPIBCH(sSTHD \ 3 * 2)) <> 1 Then
                    VLSC = 160
                Else
                    VLSC = 80
                End If
                ' Fresh arrays for each transform, so no bins carry over from the previous row.
                ReDim fti(P), r(P)
                FFT(br, P, l0, fti, r, e)
                '分解能で補正
                For dVh = 1 To hr
                    arc_va = 1
                    ' Combines bin dVh with its mirror bin P-dVh. Dividing by 1.41421 turns peak
                    ' amplitude into RMS, then Vl(0)/VLSC and PT scale to volts.
                    bV(sSTHD, dVh) = ((r(dVh) + r(P - dVh)) * Vl(0) / VLSC / 1.41421 * PT * arc_va)
                    aV(sSTHD, dVh) = ((fti(P - dVh) - fti(dVh)) * Vl(0) / VLSC / 1.41421 * PT * arc_va)
                Next
                ' bv0 and av0 keep the raw bin-1 sums without range or PT scaling.
                bv0(sSTHD) = r(1) + r(P - 1)
                av0(sSTHD) = fti(P - 1) - fti(1)
                For dVhm = 0 To FidMax
                    ' Selects the current rows of input dVhm. With dVhm=1 and sSTHD=2, e=8, so
                    ' VLSC comes from GPIBCH(4), matching Vl(4).
                    e = dVhm * 3 + sSTHD + 3
                    If BiTyp(GPIBCH((e \ 3) * 2)) = 3 Then
                        VLSC = 640
                    ElseIf BiTyp(GPIBCH((e \ 3) * 2)) <> 1 Then
                        VLSC = 160
                    Else
                        VLSC = 80
                    End If
                    ReDim fti(P), r(P)
                    FFT(br, P, l0, fti, r, e)
                    For dVh = 1 To hr
                        arc_va = 1
                        bI(dVhm, sSTHD, dVh) = ((r(dVh) + r(P - dVh)) * Vl((dVhm + 1) * 2) / VLSC / 1.41421 * CT(dVhm) / Ir(dVhm) * arc_va)
                        aI(dVhm, sSTHD, dVh) = ((fti(P - dVh) - fti(dVh)) * Vl((dVhm + 1) * 2) / VLSC / 1.41421 * CT(dVhm) / Ir(dVhm) * arc_va)
                    Next
                    bI0(dVhm, sSTHD) = r(1) + r(P - 1)
                    aI0(dVhm, sSTHD) = fti(P - 1) - fti(1)
                Next dVhm
            Next sSTHD
            Form03.Label2.Text = "各種演算中" : Application.DoEvents()
            '基本信号
            For sSTHD = 0 To k2
                If BiTyp(GPIBCH(sSTHD \ 3 * 2)) = 3 Then
                    VLSC = 640
                ElseIf BiTyp(GPIBCH(sSTHD \ 3 * 2)) <> 1 Then
                    VLSC = 160
                Else
                    VLSC = 80
                End If
                Vrms(sSTHD) = 0
                For DAT0 = 0 To P - 1
                    Vrms(sSTHD) = Vrms(sSTHD) + Dat(sSTHD, DAT0) ^ 2
                Next
                ' Time-domain RMS is the square root of the mean of squares over P samples, so no
                ' 1.41421 factor applies here.
                Vrms(sSTHD) = Math.Sqrt(Vrms(sSTHD) / P) * Vl(0) / VLSC * PT
                For sSTHD0 = 0 To FidMax
                    If BiTyp(GPIBCH((sSTHD \ 3 + sSTHD0 + 1) * 2)) = 3 Then
                        VLSC = 640
                    ElseIf BiTyp(GPIBCH((sSTHD \ 3 + sSTHD0 + 1) * 2)) <> 1 Then
                        VLSC = 160
                    Else
                        VLSC = 80
                    End If
                    Irms(sSTHD0, sSTHD) = 0
                    For DAT0 = 0 To P - 1
                        Irms(sSTHD0, sSTHD) = Irms(sSTHD0, sSTHD) + Dat(sSTHD0 * 3 + sSTHD + 3, DAT0) ^ 2
                    Next

                    Irms(sSTHD0, sSTHD) = Math.Sqrt(Irms(sSTHD0, sSTHD) / P) * Vl((sSTHD0 + 1) * 2) / VLSC * CT(sSTHD0) / Ir(sSTHD0)
                Next
            Next

            '高調波項
            For dVh = 1 To hr
                vsum = 0 : ang = 0 : va = 0 : arc_vw = 0

                For DAT1 = 0 To FidMax
                    WTa(DAT1) = 0 : WTb(DAT1) = 0 : VAa(DAT1) = 0 : VAb(DAT1) = 0 : IDdc(DAT1) = 0
                Next DAT1

                ' At dVh=1, V1r stores each phase's fundamental voltage angle, which the higher
                ' harmonics reuse. This works because dVh starts at 1.
                For DAT0 = 0 To k0
                    ' CShort(True) is -1, so pi is added to the angle when aV is negative. The
                    ' 1E-20 keeps the division finite when aV is zero.
                    If dVh = 1 Then V1r(DAT0) = Math.Atan(bV(DAT0, dVh) / (aV(DAT0, dVh) + 1E-20#)) - CShort(aV(DAT0, dVh) < 0S) * pi
                    VDt(dVh, DAT0) = Math.Sqrt(aV(DAT0, dVh) ^ 2 + bV(DAT0, dVh) ^ 2)
                    For DATA5 = 0 To FidMax
                        IDt(DATA5, dVh, DAT0) = Math.Sqrt(aI(DATA5, DAT0, dVh) ^ 2 + bI(DATA5, DAT0, dVh) ^ 2)
                    Next
                    vsum = vsum + VDt(dVh, DAT0)
                    For DATA5 = 0 To FidMax : IDdc(DATA5) = IDdc(DATA5) + IDt(DATA5, dVh, DAT0) : Next DATA5
                    ' For Q(2)=3 the current phasor is rebuilt with the same angle and √3 times
                    ' the magnitude. This runs after IDt and IDdc, so the magnitudes stay unscaled
                    ' while the power sums below use scaled values.
                    If Q(2) = 3 Then
                        For DATA5 = 0 To FidMax
                            If aI(DATA5, DAT0, dVh) < 0 Then pai = pi Else pai = 0
                            arc_v = ((Math.Atan(bI(DATA5, DAT0, dVh) / (aI(DATA5, DAT0, dVh) + 1E-20#))) + pai)
                            arc_w0 = Math.Sqrt(aI(DATA5, DAT0, dVh) ^ 2 + bI(DATA5, DAT0, dVh) ^ 2)
                            aI(DATA5, DAT0, dVh) = arc_w0 * Math.Cos(arc_v) * Math.Sqrt(3)
                            bI(DATA5, DAT0, dVh) = arc_w0 * Math.Sin(arc_v) * Math.Sqrt(3)
                        Next
                    End If

                    ' Rotating by dVh times the fundamental angle refers each harmonic's phase to
                    ' its own phase's fundamental voltage.
                    arc_w0 = V1r(DAT0) * dVh : arc_wi = Math.Cos(arc_w0) : arc_v = Math.Sin(arc_w0)
                    va = va + arc_wi * aV(DAT0, dVh) + arc_v * bV(DAT0, dVh)
                    arc_vw = arc_vw + arc_wi * bV(DAT0, dVh) - arc_v * aV(DAT0, dVh)
                    For DATA5 = 0 To FidMax
                        ' WTa is the dot product and WTb the cross product of the voltage and
                        ' current phasors, summed across phases.
                        WTa(DATA5) = WTa(DATA5) + aV(DAT0, dVh) * aI(DATA5, DAT0, dVh) + bV(DAT0, dVh) * bI(DATA5, DAT0, dVh)
                        WTb(DATA5) = WTb(DATA5) + aV(DAT0, dVh) * bI(DATA5, DAT0, dVh) - bV(DAT0, dVh) * aI(DATA5, DAT0, dVh)
                        VAa(DATA5) = VAa(DATA5) + arc_wi * aI(DATA5, DAT0, dVh) + arc_v * bI(DATA5, DAT0, dVh)
                        VAb(DATA5) = VAb(DATA5) + arc_wi * bI(DATA5, DAT0, dVh) - arc_v * aI(DATA5, DAT0, dVh)
                    Next DATA5
                Next DAT0

                ' The derived phase 2 adds voltage and current magnitudes and rotated voltage
                ' only, with no WTa/WTb or VAa/VAb contribution.
                If Q(2) = 4 Then
                    VDt(dVh, 2) = Math.Sqrt(aV(2, dVh) ^ 2 + bV(2, dVh) ^ 2)
                    vsum = vsum + VDt(dVh, 2)
                    For DATA5 = 0 To FidMax : IDt(DATA5, dVh, 2) = Math.Sqrt(aI(DATA5, 2, dVh) ^ 2 + bI(DATA5, 2, dVh) ^ 2)
                        IDdc(DATA5) = IDdc(DATA5) + IDt(DATA5, dVh, 2)
                    Next DATA5
                    If dVh = 1 Then V1r(2) = Math.Atan(bV(2, dVh) / (aV(2, dVh) + 1E-20#)) - CShort(aV(2, dVh) < 0S) * pi
                    arc_w0 = V1r(2) * dVh : arc_wi = Math.Cos(arc_w0) : arc_v = Math.Sin(arc_w0)
                    va = va + arc_wi * aV(2, dVh) + arc_v * bV(2, dVh) : arc_vw = arc_vw + arc_wi * bV(2, dVh) - arc_v * aV(2, dVh)
                End If

                ' vt averages over k2+1 rows, which includes phase 2 when Q(2)=4.
                vt(dVh) = vsum / (k2 + 1S)
                ' Atan gives -90..90°, so a negative real part adds ±180 by the sign of the
                ' imaginary part. With va=-1 and arc_vw=1: -45+180=135°.
                If va >= 0 Then ang = 0 Else If arc_vw > 0 Then ang = 180 Else ang = -180
                rt0(dVh) = (Math.Atan(arc_vw / (va + 1E-20#)) * 180 / pi + ang) : wt0(dVh) = va
                va0(dVh) = arc_vw
                For DATA5 = 0 To FidMax
                    IT(DATA5, dVh) = IDdc(DATA5) / (k2 + 1S)
                    If WTa(DATA5) >= 0 Then ang = 0 Else If WTb(DATA5) > 0 Then ang = 180 Else ang = -180
                    Rt(DATA5, dVh) = (Math.Atan(WTb(DATA5) / (WTa(DATA5) + 1E-20#)) * 180 / pi + ang)
                    If VAa(DATA5) >= 0 Then ang = 0 Else If VAb(DATA5) > 0 Then ang = 180 Else ang = -180
                    rt1(DATA5, dVh) = (Math.Atan(VAb(DATA5) / (VAa(DATA5) + 1E-20#)) * 180 / pi + ang)
                    WT(DATA5, dVh) = WTa(DATA5)
                    vrt(DATA5, dVh) = WTb(DATA5)
                    wt1(DATA5, dVh) = VAa(DATA5)
                    va1(DATA5, dVh) = VAb(DATA5)
                Next DATA5
            Next dVh

            ' vhm starts at 1 and Hvhm at 0.1, so the reported maxima never fall below these
            ' floors.
            vht = 0 : Wht = 0 : Qht = 0 : vhm = 1 : Hvhm = 0.1
            For DATA5 = 0 To FidMax : iht(DATA5) = 0 : Ihm(DATA5) = 2 : Whm(DATA5) = 1 / 2 : Next DATA5

            For DAT0 = 0 To 2 : VTotal(DAT0) = 0
                For DAT1 = 0 To FidMax : ITotal(DAT1, DAT0) = 0 : Next DAT1
            Next DAT0
            ' Harmonics start at 2, so the fundamental is excluded from every distortion sum.
            For dVh = 2 To hr
                For DAT0 = 0 To 2
                    VTotal(DAT0) = VTotal(DAT0) + VDt(dVh, DAT0) ^ 2
                    For DAT1 = 0 To FidMax
                        ITotal(DAT1, DAT0) = ITotal(DAT1, DAT0) + IDt(DAT1, dVh, DAT0) ^ 2
                    Next DAT1
                Next DAT0
                ' Example: vt(5)=10 and vt(1)=200 give vh(5)=5.
                If vt(1) > 0 Then vh(dVh) = vt(dVh) / vt(1) * 100 Else vh(dVh) = 0
                vht = vht + vt(dVh) ^ 2
                If vhm < vh(dVh) Then vhm = vh(dVh)
                ' Hvhm tracks only harmonics 50 and above.
                If dVh > 49 And Hvhm < vh(dVh) Then Hvhm = vh(dVh)
            Next dVh

            For DATA5 = 0 To FidMax : Wht = 0 : Qht = 0
                For dVh = 2 To hr
                    ' With zero fundamental current the input is skipped entirely, and its Ih, Wh
                    ' and rht keep the previous pass's values.
                    If IT(DATA5, 1) = 0 Then Exit For
                    Ih(DATA5, dVh) = IT(DATA5, dVh) / IT(DATA5, 1) * 100
                    iht(DATA5) = iht(DATA5) + IT(DATA5, dVh) ^ 2
                    If Ihm(DATA5) < Ih(DATA5, dVh) Then Ihm(DATA5) = Ih(DATA5, dVh)
                    Wh(DATA5, dVh) = WT(DATA5, dVh) / WT(DATA5, 1) * 100
                    Wht = Wht + WT(DATA5, dVh) : Qht = Qht + vrt(DATA5, dVh)
                    If Wht >= 0 Then ang = 0 Else If Qht > 0 Then ang = 180 Else ang = -180
                    ' Recomputed from the running sums at each harmonic, so the final value is the
                    ' angle of the total harmonic power.
                    rht(DATA5) = (Math.Atan(Qht / (Wht + 1E-20#)) * 180 / pi + ang)
                Next dVh
            Next DATA5

            ' Square roots of the sums of squares give root-sum-square harmonic totals.
            For DAT0 = 0 To 2 : VTotal(DAT0) = Math.Sqrt(VTotal(DAT0))
                For DAT1 = 0 To FidMax : ITotal(DAT1, DAT0) = Math.Sqrt(ITotal(DAT1, DAT0))
                Next DAT1
            Next DAT0
            For DAT1 = 0 To FidMax : iht(DAT1) = Math.Sqrt(iht(DAT1)) : Next DAT1
            vht = Math.Sqrt(vht)

            ' The unit is chosen from the FedCh fundamental power: WT=2500 gives PVL=1000 and
            ' shows "2.500kW".
            If WT(FedCh, 1) > 1000000 Or vrt(FedCh, 1) > 1000000 Then
                PEC = "#0.000M" : PVL = 1000000.0#
            ElseIf WT(FedCh, 1) > 1000 Or vrt(FedCh, 1) > 1000 Then
                PEC = "#,##0.000k" : PVL = 1000.0#
            Else
                PEC = "#,##0.0" : PVL = 1.0#
            End If
            Form03.Label2.Text = "データ表示中" : Application.DoEvents()
            ' Distortion is vht/vt(1). For current, 0.001 is added to the divisor so a zero
            ' fundamental does not divide by zero.
            Form03.Label1.Text = "基本波＝" & VB6.Format(vt(1), "##,##0.0") & "V; " & VB6.Format(IT(FedCh, 1), "###0.00") & "A; " & VB6.Format(WT(FedCh, 1) / PVL, PEC) & "W; " & VB6.Format(vrt(FedCh, 1) / PVL, PEC) & "Var; θ=" & VB6.Format(Rt(FedCh, 1), "##0") & "ﾟ; 総合歪率 V= " & VB6.Format(vht / vt(1), "##0.0%") & "; " & VB6.Format(iht(FedCh) / (IT(FedCh, 1) + 0.001), "I= ##0.0% ")
            Call Data_print(pfdt)

            ' dsizi is passed to aver and then to DatSave, in that order.
            Call aver(dsizi)

            ' Saving begins only once StartDat is reached, and ICout runs only when ic>0 and ICDat
            ' is due.
            If StartDat <= Now Then DatSave(dsizi)
            If ic > 0 And ICDat <= Now Then ICout()
            Application.DoEvents()

            'ループ
        Loop Until EndDat <= Now
        ' EndDat is tested only after a full pass, so the last pass always completes before
        ' shutdown.
        Call rs_lcl(RSAdrs(GC))
        ' After file 2 closes, End stops the whole application rather than returning to a caller.
        FileClose(2)
        End

    End Sub

End Module
