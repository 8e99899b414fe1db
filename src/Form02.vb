' Confirms the wiring of a multi-channel recorder setup before measurement. When the form is
' activated, it programs each instrument over the bus with RS_wrt commands, polling each *OPC?
' until the reply "1" or a timeout. It then captures one triggered record, reads it into Dat
' through BDftinput, and reduces each channel to an RMS value and a fundamental sine/cosine pair.
' vectol2 and yajirusi2 draw those pairs as phasor arrows per feeder on Picture1 through F2_Lin
' and cha2, with coordinates in twips divided by 15. The DbCx flag limits the sequence to one run
' per activation until a button clears it; Command1 then either moves on to Form03 or restores the
' instruments and shows Form01.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math

Friend Class Form02
    Inherits System.Windows.Forms.Form

    '測定器の設定 

    Dim DbCx As Boolean
    ''' <summary>
    ''' DTRch is only the loop counter for starting the secondary instruments. DbCx above it is set
    ''' when the Activated sequence starts and cleared by either Command1 button.
    ''' </summary>
    Dim DTRch As Short

    ''' <summary>
    ''' Draws pr in QBColor colour Col with the form font at twip position X, Y, divided by 15 like
    ''' F2_Lin. The text goes into Picture1's backing bitmap and appears after Picture1.Refresh.
    ''' </summary>
    Private Sub cha2(ByVal Col As Short, ByVal X As Short, ByVal Y As Short, ByRef pr As String)
        Dim g As System.Drawing.Graphics
        g = AutoGraphics(Picture1)
        Dim myBrush As New SolidBrush(ColorTranslator.FromOle(QBColor(Col)))
        g.DrawString(pr, Me.Font, myBrush, X / 15, Y / 15)
        myBrush.Dispose() : g.Dispose()
    End Sub


    ''' <summary>
    ''' Index 1 goes on to measurement; any other index cancels. Cancelling stops instruments
    ''' 0..GpSc, puts them back into single trigger and memory mode with the current T_Div and
    ''' S_Div, and shrinks the form to the layout of Form02_Load.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim KDTim As Single
        Dim stemp As String
        Dim Index As Short = Command1.GetIndex(eventSender)

        '設定を行い測定に進む場合は表示
        If Index = 1 Then
            FFT演算初期値計算()

            Visible = False
            Form03.Visible = True
            fom03go = True


        Else
            '終了する
            Form01.Visible = True


            ' Each poll loop ends after 0.5 s of Timer time even if the reply "1" never comes.
            For GP = 0 To GpSc
                Wait(500)

                stsL = RS_wrt(RSAdrs(GP), ":ABORT")
                Wait(200)

                stsL = RS_wrt(RSAdrs(GP), ":TRIG:MODE SING;*OPC?")

                ''反し終了まで待つ
                KDTim = DateAndTime.Timer
                RS_BCls(GP)
                Do
                    stemp = RS_T_Red(GP)
                Loop Until stemp = "1" Or Math.Abs(DateAndTime.Timer - KDTim) > 0.5
            Next GP


            For GC = 0 To GpSc
                ' BiTyp 0 instruments get only the memory-mode timebase; the others also get
                ' :DISP:CHAN DISP.
                If BiTyp(GC) = 0 Then
                    stsL = RS_wrt(RSAdrs(GC), ":FUNM MEM;:CONF:TDIV " & T_Div & "E-3;:CONF:SHOT " & S_Div)
                Else
                    stsL = RS_wrt(RSAdrs(GC), ":DISP:CHAN DISP;:FUNM MEM;:CONF:TDIV " & T_Div & "E-3;:CONF:SHOT " & S_Div)
                End If

                stsL = RS_wrt(RSAdrs(GC), ":HEAD OFF")

            Next GC

            Visible = False

            Cursor = System.Windows.Forms.Cursors.Default      'マウスカーソルを通常の形に
            Form01.Cursor = System.Windows.Forms.Cursors.Default   'マウスカーソルを通常の形に

            ' Back to the compact waiting layout, with Picture1 hidden and Label1 shown, ready for
            ' the next activation.
            Visible = False
            Left = VB6.TwipsToPixelsX(3330)
            Top = VB6.TwipsToPixelsY(2500)
            Width = VB6.TwipsToPixelsX(4200)
            Height = VB6.TwipsToPixelsY(1500)
            Picture1.Visible = False
            Label1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Activated fires each time the form gains focus, so the DbCx check makes later activations
    ''' return at once until a Command1 button clears the flag. A cleared flag also ends the capture
    ''' retry loop below.
    ''' </summary>
    Private Sub Form02_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim stemp As String = ""
        Dim Wv, Sw, Iv As Single
        Dim Koto(), Sout(), Iout(), CO, S As Single
        Dim xt1 As Short
        Dim xt2 As Single
        Dim xs1, xs2, Wd As Short
        Dim wt1, wt2 As Single
        Dim xhaba As Integer
        Dim nm As Single

        Dim koe, Ix, II, Kara3, KDTim, ChNo, STAop As Short

        Dim GP As Object

        Dim strcom, Sv, Sdr As String

        Dim XS, I, x As Single

        Dim Ch1 As Short
        Dim Rt As Single

        If DbCx = True Then

            Exit Sub
        End If
        DbCx = True


        ' The largest Dat row read below is I + I \ 2 with I = FidMax * 2 + 3, i.e. FidMax * 3 +
        ' 4, within the FidMax * 3 + 5 bound.
        ReDim Dat(FidMax * 3 + 5, P)
        ReDim br(P)
        ReDim wr(P / 2)
        ReDim wi(P / 2)
        ReDim pl(GpSc, P + 1)
        ReDim fti(P)
        ReDim r(P)

        xt1 = 4150


        ' k0 is 1 for Q(2) = 1, 2 or 4 and 0 for Q(2) = 0 or 3. Loops stepping by 2 - k0 therefore
        ' visit every channel when k0 = 1 and only even channels when k0 = 0.
        If Q(2) < 2 Then
            k0 = Q(2)
        ElseIf Q(2) = 2 Then
            k0 = 1
        ElseIf Q(2) = 3 Then
            k0 = 0
        ElseIf Q(2) = 4 Then
            k0 = 1
        End If
        ' 三相３Ｍは3相目を合成するので3波形、ほかはk0+1波形
        If Q(2) = 4 Then k2 = 2 Else k2 = k0

        ReDim Sout(15)
        ReDim Koto(15)
        ReDim Iout(15)

        'ピーク探索

        'DUAL（付属の1000pの方のGP-IBアダプタに接続されている物に関して変更

        GC = 0
        ' T_Div is sent with an E-3 suffix, so it is in milliseconds per division.
        For GC = 0 To GpSc
            If BiTyp(GC) = 0 Or BiTyp(GC) = 3 Then
                stsL = RS_wrt(RSAdrs(GC), ":CONF:TDIV " & T_Div & "E-3;:CONF:FORM DUAL")
            End If
        Next GC

        GP = 0
        koe = 0 : stemp = ""
        RS_BCls(GPIBCH(ChNo))

        ' CH(ChNo) is the channel number on instrument GPIBCH(ChNo), with 0 meaning unused. Slots
        ' below (FidMax + 2) * 2 are drawn, odd ones on C1 and even on C2, and are counted in koe;
        ' higher slots are switched off. Example: FidMax = 1 draws slots 0 to 5.
        For ChNo = 0 To 15
            If CH(ChNo) > 0 Then
                If (FidMax + 2) * 2 > ChNo Then
                    If ChNo Mod 2 = 1 Then
                        Sdr = ",C1"
                    Else
                        Sdr = ",C2"
                    End If
                    koe = koe + 1
                Else
                    Sdr = ",OFF"

                End If

                stsL = RS_wrt(GPIBCH(ChNo), ":DISP:DRAW CH" & CH(ChNo) & Sdr)
                ' Graph number is CH \ 3 + 1: channels 1-2 go to graph 1, channels 3-5 to graph 2.
                stsL = RS_wrt(GPIBCH(ChNo), ":DISP:GRAPH CH" & CH(ChNo) & "," & CH(ChNo) \ 3 + 1)
                stsL = RS_wrt(GPIBCH(ChNo), ":TRIG:KIND CH" & CH(ChNo) & ",OFF;*OPC?")
                Wv = DateAndTime.Timer
                Do
                    stemp = RS_T_Red(GPIBCH(ChNo))
                Loop Until stemp = "1" Or Math.Abs(DateAndTime.Timer - Wv) > 5

                ' When the next slot is empty or on another instrument, this instrument's timebase
                ' is sent. More than two drawn channels select DUAL, otherwise SING, and koe
                ' restarts at 0.
                If CH(ChNo + 1) = 0 Or GPIBCH(ChNo) <> GPIBCH(ChNo + 1) Then
                    RS_BCls(GPIBCH(ChNo))
                    If koe > 2 Then
                        fom = "DUAL"
                    Else
                        fom = "SING"
                    End If
                    stsL = RS_wrt(GPIBCH(ChNo), ":CONF:TDIV " & T_Div & "E-3;:CONF:SHOT " & S_Div & ";:CONF:FORM " & fom & ";:DISP:XMAG X1_2;*OPC?")
                    koe = 0
                    Wv = DateAndTime.Timer
                    Do
                        stemp = RS_T_Red(GPIBCH(ChNo))
                    Loop Until stemp = "1" Or Math.Abs(DateAndTime.Timer - Wv) > 5

                End If
            End If
        Next ChNo

        ' Vl(Ix) keeps the range Range returns for each used channel; it later scales the RMS
        ' values and is matched within pairs.
        For Ix = 0 To FidMax * 2 + 3 Step 2 - k0
            stemp = ""
            GP = GPIBCH(Ix)
            RS_RedDT(GP) = ""

            Vl(Ix) = Range(CH(Ix), GP, ymg(Ix))


            stsL = RS_wrt(GPIBCH(Ix), ":UNIT:POSI CH" & CH(Ix) & ",50;*OPC?")
            Wv = DateAndTime.Timer
            Do
                stemp = RS_T_Red(GPIBCH(Ix))
            Loop Until stemp = "1" Or Math.Abs(DateAndTime.Timer - Wv) > 5

            stsL = RS_wrt(GPIBCH(Ix), ":TRIG:KIND CH" & CH(Ix) & ",OFF;*OPC?")
            Wv = DateAndTime.Timer
            Do
                stemp = RS_T_Red(GPIBCH(Ix))
            Loop Until stemp = "1" Or Math.Abs(DateAndTime.Timer - Wv) > 5

        Next Ix

        'トリガー
        GP = 0 : stemp = ""
        ' Instrument 0 triggers on the rising slope of CH(0) at level 0, and the others use their
        ' external trigger input. Each then gets single mode with pretrigger 5.
        For GP = 0 To GpSc

            If GP = 0 Then
                stsL = RS_wrt(RSAdrs(GP), ":TRIG:TIME OFF")
                stsL = RS_wrt(RSAdrs(GP), ":TRIG:KIND CH" & CH(0) & ",LEVE")
                stsL = RS_wrt(RSAdrs(GP), ":TRIG:LEVE CH" & CH(0) & ",0 ;SLOP CH" & CH(0) & ",UP;*OPC?")

            Else
                stsL = RS_wrt(RSAdrs(GP), ":TRIG:EXTE ON;*OPC?")
            End If

            Wv = DateAndTime.Timer
            RS_BCls(GP)
            Do
                stemp = RS_T_Red(GP)
            Loop Until stemp = "1" Or Math.Abs(DateAndTime.Timer - Wv) > 3

            stsL = RS_wrt(RSAdrs(GP), ":TRIG:MODE SING;:TRIG:PRET 5;*OPC?")
            Wv = DateAndTime.Timer
            RS_BCls(GP)
            Do
                stemp = RS_T_Red(GP)
            Loop Until stemp = "1" Or Math.Abs(DateAndTime.Timer - Wv) > 3
        Next GP

        'test逆相

        If Q(2) <> 0 And Q(2) <> 3 Then
            ' Both channels of each pair are set to the larger of their two ranges, so Vl(x) =
            ' Vl(x + 1) afterwards. Example: Vl = 50 and 100 raises the first channel to 100
            ' through RangeSet.
            For x = 0 To FidMax * 2 + 3 Step 2
                If Vl(x) > Vl(x + 1) Then
                    RangeSet(CH(x + 1), Vl(x), GPIBCH(x), ymg(x))
                    Vl(x + 1) = Vl(x)
                End If
                If Vl(x) < Vl(x + 1) Then
                    RangeSet(CH(x), Vl(x + 1), GPIBCH(x), ymg(x + 1))
                    Vl(x) = Vl(x + 1)
                End If

            Next x
        End If

        ' Secondary instruments start first; after the pause, the master gets :STAR;:STOP and is
        ' polled for up to 4 s. The loop repeats when x_clos returns -1 or BDftinput reports Rt
        ' above 3.
        Do
            Wait(1000)
            'スターストップ

            If GpSc >= 1 Then
                For DTRch = 1 To GpSc
                    stsL = RS_wrt(DTRch, ":STAR")
                Next DTRch
            End If
            Wait(2000)
            stsL = RS_wrt(RSAdrs(0), ":STAR;:STOP;*OPC?")

            Wv = DateAndTime.Timer
            RS_BCls(0)
            Do
                stemp = RS_T_Red(0)
            Loop Until stemp = "1" Or Math.Abs(DateAndTime.Timer - Wv) > 4

            Visible = True
            Form01.Cursor = Cursors.WaitCursor
            Cursor = Cursors.WaitCursor

            Picture1.Visible = False
            Label1.Visible = True
            Left = VB6.TwipsToPixelsX(3330)
            Top = VB6.TwipsToPixelsY(2500)
            Width = VB6.TwipsToPixelsX(4200)
            Height = VB6.TwipsToPixelsY(1500)

            'ここからテスト
            GP = 0
            ' Positions assume 80 points per division for BiTyp 0 and 100 otherwise. xhaba is
            ' points per second, and xt2 lies 20 ms of points after xt1. Example: T_Div = 5 with
            ' BiTyp 0 gives xhaba = 16000 and xt2 - xt1 = 320.
            If BiTyp(GP) = 0 Then
                xt1 = S_Div * 80 / 100 * 2 - 50
                xt2 = S_Div * 80 / 100 * 2 + 20 / T_Div * 80 - 50
                xhaba = 1 / T_Div * 1000 * 80
            Else
                xt1 = S_Div * 100 / 100 * 2 - 50
                xt2 = S_Div * 100 / 100 * 2 + 20 / T_Div * 100 - 50
                xhaba = 1 / T_Div * 1000 * 100
            End If

            If xt1 < 0 Then xt1 = 0

            '入力６C、Ipの定数を求める
            wt1 = x_clos(xt1, CH(0), GP, xhaba / 100)
            wt2 = x_clos(xt2, CH(0), GP, xhaba / 100)

            ' A -1 from x_clos makes the whole start/stop capture repeat, until ＯＫ or キャンセル
            ' clears DbCx.
            If wt1 = -1 Or wt2 = -1 Then
                If DbCx = False Then Exit Sub
                Continue Do
            End If

            ' Points per second divided by the point distance: xhaba = 16000 with wt2 - wt1 = 320
            ' shows 50.00Hz.
            Label4.Text = "基本波周波数 " & VB6.Format(xhaba / (wt2 - wt1), "##.00") & "Hz"

            BDftinput(k0, CH, Dat, wt1, wt2, P, GP, mxd, Rt)

            ' Rt above 3 is printed as a bus error and the capture repeats; otherwise the loop
            ' ends with Dat and mxd as BDftinput left them.
            If Rt > 3 Then
                Debug.Print("GP-IBｴﾗｰ")
                Rt = 0
            Else
                Exit Do
            End If

        Loop

        ' Row XS = I + I \ 2 skips every third Dat row (I = 0, 1, 2, 3 map to rows 0, 1, 3, 4).
        ' The RMS of P points is scaled by Vl(I) and divided by 640 for BiTyp 3, 80 for BiTyp 1
        ' and 160 otherwise.
        For I = 0 To FidMax * 2 + 3 Step 2 - k0
            CO = 0
            XS = I + I \ 2

            For nm = 0 To P - 1
                CO = CO + Dat(XS, nm) ^ 2

            Next nm

            If BiTyp(GPIBCH(I)) = 3 Then
                KDTim = 640
            ElseIf BiTyp(GPIBCH(I)) <> 1 Then
                KDTim = 160
            Else
                KDTim = 80
            End If

            Iout(I) = Sqrt(CO / P) * Vl(I) / KDTim

            Sout(I) = 0 : Koto(I) = 0

        Next I

        ' Projection onto the fundamental from 8 points (nm = 0, P/8, ..., 7P/8), treating the P
        ' points as one period. Sout collects sine-weighted samples and Koto cosine-weighted
        ' samples.
        For nm = 0 To P - 1 Step P / 8
            Sw = Sin(2 * PI * nm / P)
            Iv = Cos(2 * PI * nm / P)

            For I = 0 To FidMax * 2 + 3 Step 2 - k0
                XS = I + I \ 2

                Sout(I) = Sout(I) + Sw * Dat(XS, nm)
                Koto(I) = Koto(I) + Iv * Dat(XS, nm)

            Next I

        Next nm

        ' In three-phase mode, the sign of the cross product of the r and t voltage pairs picks
        ' the rotation S that vectol2 adds to every angle. It is 2.09 rad (about 120°) when
        ' negative and 1.05 rad (about 60°) otherwise.
        If Q(2) = 2 Or Q(2) = 4 Then
            If ((Sout(0) * Koto(1)) - (Koto(0) * Sout(1))) < 0 Then
                S = 2.09
            Else
                S = 1.05
            End If
        Else
            S = 0

        End If

        ' Voltages are multiplied by PT, and feeder I's currents (rows I*2+2 and I*2+3) by
        ' CT(I)/Ir(I). Mid(Str(n), 2) drops the leading space Str puts before positive numbers.
        strcom = "入力電圧,Vr-s=" & VB6.Format(Iout(0) * PT, " ####0.0V") & " ,Vt-s=" & VB6.Format(Iout(1) * PT, " ####0.0V")
        Sv = ""

        For I = 0 To FidMax
            Sv = Sv & ("入力電流,I" & Mid(Str(I + 1), 2) & "r=" & VB6.Format(Iout(I * 2 + 2) * CT(I) / Ir(I), " ####0.0A") & " ,I" & Mid(Str(I + 1), 2) & "t=" & VB6.Format(Iout(I * 2 + 3) * CT(I) / Ir(I), " ####0.0A") & vbCr)
        Next I

        Left = VB6.TwipsToPixelsX(1000)
        Top = VB6.TwipsToPixelsY(800)
        Width = VB6.TwipsToPixelsX(7500)
        Height = VB6.TwipsToPixelsY(6500)
        Picture1.Visible = True
        Label1.Visible = False


        ' A new bitmap replaces the old image, so each activation draws on a blank picture.
        Picture1.Image = New System.Drawing.Bitmap(Picture1.Width, Picture1.Height)

        ' FidMax sets how many diagrams share a row, and the rows use one or two lines. xs1 is the
        ' centre x and xs2 the y-up height of the base point. Example: FidMax = 3 with II = 2
        ' gives xs1 = 1800 and xs2 = 400, the left diagram of the lower row. Except when FidMax =
        ' 0, the F-n caption goes 200 units left of and below the base point, in colour Ch1, which
        ' is still 0 here.
        For II = 0 To FidMax
            If FidMax = 0 Then
                xs1 = 3200
                xs2 = 1000
                Wd = 1500

            ElseIf FidMax = 1 Then
                xs1 = 1800 + 3000 * II
                xs2 = 1000
                Wd = 1500
                cha2(Ch1, xs1 - 200, 3750 - xs2 + 200, "F-" & Mid(Str(II + 1), 2))


            ElseIf FidMax = 2 Then
                xs1 = 1300 + 2400 * II
                xs2 = 1000
                Wd = 1200
                cha2(Ch1, xs1 - 200, 3750 - xs2 + 200, "F-" & Mid(Str(II + 1), 2))


            ElseIf FidMax = 3 Then
                xs1 = 1800 + 3000 * (II Mod 2)
                xs2 = 1800 * (1 - II \ 2) + 400
                Wd = 1200
                cha2(Ch1, xs1 - 200, 3750 - xs2 + 200, "F-" & Mid(Str(II + 1), 2))

            ElseIf FidMax = 4 Or FidMax = 5 Then
                xs1 = 1300 + 2400 * (II Mod 3)
                xs2 = 1800 * (1 - II \ 3) + 400
                Wd = 1200
                cha2(Ch1, xs1 - 200, 3750 - xs2 + 200, "F-" & Mid(Str(II + 1), 2))


            ElseIf FidMax = 6 Or FidMax = 7 Then
                xs1 = 1100 + 1700 * (II Mod 4)
                xs2 = 1800 * (1 - II \ 4) + 400
                Wd = 1100
                cha2(Ch1, xs1 - 200, 3750 - xs2 + 200, "F-" & Mid(Str(II + 1), 2))


            ElseIf FidMax = 8 Then
                xs1 = 1100 + 1300 * (II Mod 5)
                xs2 = 1800 * (1 - II \ 5) + 400
                Wd = 1000
                cha2(Ch1, xs1 - 200, 3750 - xs2 + 200, "F-" & Mid(Str(II + 1), 2))


            End If
            vectol2(Sout, Koto, S, k0, xs1, xs2, Q, Wd, II)
        Next II

        ' Legend colours match vectol2's arrows: 10/11 for r voltage and current, 12/13 for t, and
        ' 8/6 for the r-t line and derived s current.
        Ch1 = 10
        cha2(Ch1, 6600, 3060, "Vr-s")
        Ch1 = 11
        cha2(Ch1, 7050, 3060, "Ir")
        If k0 > 0 Then
            Ch1 = 12
            cha2(Ch1, 6600, 3240, "Vt-s")
            Ch1 = 13
            cha2(Ch1, 7050, 3240, "It")
        End If

        If Q(2) = 2 Or Q(2) = 4 Then
            Ch1 = 8
            cha2(Ch1, 6600, 3420, "Vr-t")
            Ch1 = 6
            cha2(Ch1, 7050, 3420, "Is")
        End If

        Picture1.Refresh()
        Label2.Text = strcom & vbCr & Sv & "結線はこのままでよいですか"
        Cursor = Cursors.Default


        'test

        x = 0
        ' Only the first pair is checked, using the peaks in mxd, and thresholds double for BiTyp
        ' 3. A peak above 1600 raises the range below VLMax, a peak above 800 raises ymg while
        ' under 2, and both peaks under 500 lower a range above VLMin. Example: Kara3 = 1 with
        ' peaks 450 and 300 calls RngDun, then RngYbUp if ymg < 2, since 900 > 800.
        If BiTyp(GPIBCH(x)) = 3 Then Kara3 = 2 Else Kara3 = 1

        If (mxd(x) > 1600 * Kara3 Or mxd(x + 1) > 1600 * Kara3) And Vl(x) < VLMax(GPIBCH(x), CH(x)) Then
            RngUp(x, Vl, CH, k0, ymg, GPIBCH(x))
            STAop += 1
        ElseIf (mxd(x) > 800 * Kara3 Or mxd(x + 1) > 800 * Kara3) And ymg(x) < 2 Then
            RngYbUp(x, Vl, CH, k0, ymg, GPIBCH(x))
        ElseIf mxd(x) < 500 * Kara3 And mxd(x + 1) < 500 * Kara3 And Vl(x) > VLMin(GPIBCH(x), CH(x)) Then
            RngDun(x, Vl, CH, k0, ymg, GPIBCH(x))
            STAop += 1

            If (mxd(x) * 2 > 800 * Kara3 Or mxd(x + 1) * 2 > 800 * Kara3) And ymg(x) < 2 Then
                RngYbUp(x, Vl, CH, k0, ymg, GPIBCH(x))
            End If
        End If

        stsL = RS_wrt(RSAdrs(GP), ":ABORT") : Wait(200)
        stsL = RS_wrt(RSAdrs(GP), ":TRIG:MODE SING")

        ' STAop counts range changes; only then is one more capture started on instrument 0.
        If STAop > 0 Then 'test
            stsL = RS_wrt(RSAdrs(GP), ":STAR;STOP;*OPC?")

            Wv = DateAndTime.Timer
            RS_BCls(0)
            Do
                stemp = RS_T_Red(GP)
            Loop Until stemp = "1" Or Math.Abs(DateAndTime.Timer - Wv) > 0.5

        End If

    End Sub

    ''' <summary>
    ''' Same compact size that Command1_Click and the capture loop restore.
    ''' </summary>
    Private Sub Form02_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Left = VB6.TwipsToPixelsX(3330)
        Top = VB6.TwipsToPixelsY(2500)
        Width = VB6.TwipsToPixelsX(4200)
        Height = VB6.TwipsToPixelsY(1500)
    End Sub

    ''' <summary>
    ''' Draws one feeder's phasor diagram. The voltage arrows come from a shared origin, the
    ''' feeder's current arrows (rows 2 + Fed*2 and 3 + Fed*2) from the centre, and three-phase mode
    ''' adds the r-t line, the derived s current and dotted spokes. becr is the rotation S; y0 is
    ''' ByRef and gets overwritten.
    ''' </summary>
    Private Sub vectol2(ByRef abec() As Single, ByRef bbec() As Single, ByRef becr As Single, ByRef k0 As Single, ByRef x0 As Short, ByRef y0 As Short, ByRef Q() As Short, ByRef vbL As Short, ByRef Fed As Short)

        Dim b, I, H2 As Short
        Dim Sb(15) As Single
        Dim Ox0, X, Y, X2, Y2, Rx1, Ry1, Rx2, Ry2 As Short
        Dim xs1, ys1, xs2, ys2 As Short
        Dim xx, yy, Rxx, Ryy, Oxx, Oyy As Single
        Dim becU, becI, P0 As Single
        Dim Ib1, vbu5 As Short

        ' The centre sits vbL / 1.732 above the base point, and current arrows use half the
        ' voltage length.
        Ib1 = y0 + vbL / 1.732
        vbu5 = vbL / 2


        ' Atan only spans -π/2..π/2, and CShort(True) is -1, so π is subtracted when abec is
        ' negative. Example: abec = -1 and bbec = 0 give -π. 1E-20 avoids division by zero.
        For I = 0 To FidMax * 2 + 3 Step 2 - k0
            Sb(I) = Atan(bbec(I) / (abec(I) + 0.00000000000000000001)) + CShort(abec(I) < 0) * PI
        Next I

        If Q(2) <> 2 And Q(2) <> 4 Then
            y0 = Ib1
            Ox0 = x0
        ElseIf abec(0) * bbec(1) - bbec(0) * abec(1) < 0 Then
            becU = Sb(0) + becr - 2.09
        Else
            becU = Sb(0) + becr - 1.05
        End If

        ' Within a pair, each magnitude is divided by the pair's total and multiplied by k0 + 1.
        ' With k0 = 1, magnitudes 3 and 1 give lengths 1.5 and 0.5.
        Rxx = Sqrt((abec(0) ^ 2 + bbec(0) ^ 2)) * (k0 + 1) / (Sqrt(abec(1) ^ 2 + bbec(1) ^ 2) + Sqrt(abec(0) ^ 2 + bbec(0) ^ 2) + 0.00000000000000000001)
        Ryy = Sqrt((abec(1) ^ 2 + bbec(1) ^ 2)) * (k0 + 1) / (Sqrt(abec(1) ^ 2 + bbec(1) ^ 2) + Sqrt(abec(0) ^ 2 + bbec(0) ^ 2) + 0.00000000000000000001)
        becI = Sqrt((abec(2 + Fed * 2) ^ 2 + bbec(2 + Fed * 2) ^ 2)) * (k0 + 1) / (Sqrt(abec(3 + Fed * 2) ^ 2 + bbec(3 + Fed * 2) ^ 2) + Sqrt(abec(2 + Fed * 2) ^ 2 + bbec(2 + Fed * 2) ^ 2) + 0.00000000000000000001)
        P0 = Sqrt((abec(3 + Fed * 2) ^ 2 + bbec(3 + Fed * 2) ^ 2)) * (k0 + 1) / (Sqrt(abec(3 + Fed * 2) ^ 2 + bbec(3 + Fed * 2) ^ 2) + Sqrt(abec(2 + Fed * 2) ^ 2 + bbec(2 + Fed * 2) ^ 2) + 0.00000000000000000001)


        Oxx = Cos(Sb(0) + becr) * vbL * Rxx
        Oyy = Sin(Sb(0) + becr) * vbL * Rxx
        xx = Cos(Sb(1) + becr) * vbL * Ryy
        yy = Sin(Sb(1) + becr) * vbL * Ryy

        ' Moving the origin by minus a third of both voltage arrows puts the centroid of the
        ' origin and the two tips at (x0, Ib1).
        Ox0 = x0 - (Oxx + xx) / 3
        y0 = Ib1 - (Oyy + yy) / 3

        X = Ox0
        Y = y0
        b = 10
        ' Coordinates are y-up; yajirusi2 flips them about 3750. Rx1/Ry1 keep the r voltage tip
        ' for the connecting lines.
        X2 = X + Cos(Sb(0) + becr) * vbL * Rxx
        Y2 = Y + Sin(Sb(0) + becr) * vbL * Rxx
        Call yajirusi2(X, Y, X2, Y2, b, 0)

        Rx1 = X2
        Ry1 = Y2

        X = x0
        Y = Ib1
        b = 11
        X2 = X + Cos(Sb(2 + Fed * 2) + becr) * vbu5 * becI
        Y2 = Y + Sin(Sb(2 + Fed * 2) + becr) * vbu5 * becI
        Call yajirusi2(X, Y, X2, Y2, b, 0)

        ' xs1/ys1 and xs2/ys2 keep the current vectors so the s current can be drawn as their
        ' negative sum.
        xs1 = X2 - X
        ys1 = Y2 - Y

        If k0 > 0 Then

            X = Ox0
            Y = y0
            b = 12
            X2 = X + Cos(Sb(1) + becr) * vbL * Ryy
            Y2 = Y + Sin(Sb(1) + becr) * vbL * Ryy
            Call yajirusi2(X, Y, X2, Y2, b, 0)
            Rx2 = X2
            Ry2 = Y2

            X = x0
            Y = Ib1
            b = 13
            X2 = X + Cos(Sb(3 + Fed * 2) + becr) * vbu5 * P0
            Y2 = Y + Sin(Sb(3 + Fed * 2) + becr) * vbu5 * P0
            Call yajirusi2(X, Y, X2, Y2, b, 0)
            xs2 = X2 - X
            ys2 = Y2 - Y
        End If

        ' X still holds x0 from the t current arrow, since k0 = 1 in these modes. Dash style 2
        ' draws the spokes, and H2 then returns to 0.
        If Q(2) = 2 Or Q(2) = 4 Then
            F2_Lin(Rx1, 3750 - Ry1, Rx2, 3750 - Ry2, H2, 8)

            Y = Ib1
            b = 6
            X2 = X - xs1 - xs2
            Y2 = Y - ys1 - ys2
            Call yajirusi2(X, Y, X2, Y2, b, 2)
            H2 = 2
            F2_Lin(x0, 3750 - Ib1, Rx1, 3750 - Ry1, H2, 11)
            F2_Lin(x0, 3750 - Ib1, Rx2, 3750 - Ry2, H2, 13)
            F2_Lin(x0, 3750 - Ib1, Ox0, 3750 - y0, H2, 6)
            H2 = 0

        End If


    End Sub

    ''' <summary>
    ''' Draws an arrow in y-up coordinates, flipped about 3750. The shaft uses dash style L; L is
    ''' then reset to 0 so the two 50-unit head strokes at ±0.5 rad are solid.
    ''' </summary>
    Private Sub yajirusi2(ByRef x1 As Short, ByRef y1 As Short, ByRef x2 As Short, ByRef y2 As Short, ByRef c As Short, ByVal L As Short)

        Dim Theta As Single

        Dim Ya1, Ya2 As Short
        Ya1 = 3750 - y1
        Ya2 = 3750 - y2
        F2_Lin(x1, Ya1, x2, Ya2, L, c)

        ' Theta points from the tip back toward the start because π is subtracted when x2 >= x1.
        ' Example: (0,0)→(100,0) gives Theta = -π, with strokes ending near (56, 3774) and (56,
        ' 3726).
        Theta = Atan((y2 - y1) / ((x2 - x1) + 0.00000000000000000001)) + CShort(x2 >= x1) * PI
        L = 0

        F2_Lin(x2, Ya2, x2 + 50 * Cos(Theta + 0.5), Ya2 - 50 * Sin(Theta + 0.5), L, c)
        F2_Lin(x2, Ya2, x2 + 50 * Cos(Theta - 0.5), Ya2 - 50 * Sin(Theta - 0.5), L, c)

    End Sub

    ''' <summary>
    ''' Prints the pointer position in twips, the unit of the drawing coordinates.
    ''' </summary>
    Private Sub Picture1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        Debug.Print(VB6.TabLayout(X, Y))

    End Sub


    ''' <summary>
    ''' Dr_S becomes a DashStyle value (0 solid, 2 dotted). Twip coordinates are divided by 15 and
    ''' rounded to whole pixels because the parameters are Short.
    ''' </summary>
    Private Sub F2_Lin(ByVal x1 As Short, ByVal y1 As Short, ByVal x2 As Short, ByVal y2 As Short, ByVal Dr_S As Short, Optional ByVal col As Short = 0, Optional ByVal BF As String = "")

        Dim g As System.Drawing.Graphics
        g = AutoGraphics(Picture1)

        Dim p As New Pen(ColorTranslator.FromOle(QBColor(col)))

        p.DashStyle = Dr_S

        x1 = x1 / 15
        y1 = y1 / 15
        x2 = x2 / 15
        y2 = y2 / 15

        g.DrawLine(p, x1, y1, x2, y2)
        p.Dispose() : g.Dispose()

    End Sub

    ''' <summary>
    ''' Creates a client-sized bitmap on first use, then returns a Graphics on Picture1's image;
    ''' callers dispose it after drawing.
    ''' </summary>
    Private Function AutoGraphics(ByVal picSource As PictureBox) As Graphics
        If picSource.Image Is Nothing Then
            picSource.Image = New Bitmap(picSource.ClientRectangle.Width, picSource.ClientRectangle.Height)
        End If
        Return Graphics.FromImage(picSource.Image)
    End Function

    ''' <summary>
    ''' Clearing DbCx lets the next activation run the sequence again and makes a retrying capture
    ''' loop exit.
    ''' </summary>
    Private Sub _Command1_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Command1_1.Click
        '追加20040516
        DbCx = False

    End Sub

    Private Sub _Command1_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Command1_0.Click
        '追加20040516
        DbCx = False

    End Sub

End Class
