' Reads waveform data from measuring instruments over a serial link and turns it into crossing
' positions and resampled values, with helpers that set channel ranges and draw arrows. x_clos
' moves through an instrument's memory in 100-sample windows until a smoothed signal turns
' non-negative, then interpolates that crossing. BDftinput pulls 200-sample blocks for each
' channel and resamples them at the fractional positions that Dftstep writes into pl. RngDun,
' RngUp and RngYbUp change range or Y magnification through RangeSet. Device calls go through
' Rs232cCont, whose Bdt buffer holds the bytes of the last block read, and stsL carries each
' call's status.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Partial Module Module1
 
    Private f As Single


	''' <summary>
	''' Returns the fractional memory index where the 11-sample sum of channel CH first becomes
	''' non-negative, or -1 if no such point is found. It also moves f0 by reference so the next
	''' call starts near the crossing.
	''' </summary>
	Public Function x_clos(ByRef f0 As Short, ByRef CH As Short, ByRef GP As Object, ByRef fck As Short) As Single
        Dim d1(100) As Short
        Dim Dd(100) As Integer
        Dim Buff(220) As Object
        Dim fs As New VB6.FixedLengthString(250)
        Dim Ds As Integer
        Dim W202 As Short
        Dim z1 As Short
        Dim BS2 As Short
        Dim D0 As Short
        Dim F22 As Short


        Call Rs232cCont.RS_ByIN(Rs232cCont.RSAdrs(GP))

        'クローズ
        If f0 < 0 Then f0 = 0
        ' W202 keeps the starting index. Every failure path restores f0 to it, and the loop stops
        ' once the window has drifted more than fck away from it.
        W202 = f0

        Do While (Math.Abs(f0 - W202) <= fck) And f0 >= -87
SM_01:      Call Rs232cCont.RS_BCls((Rs232cCont.RSAdrs(GP)))
            stsL = Rs232cCont.RS_ByWrt(Rs232cCont.RSAdrs(GP), ":MEM:POIN CH" & CStr(CH) & "," & CStr(f0))
            stsL = Rs232cCont.RS_ByWrt(Rs232cCont.RSAdrs(GP), ":MEM:BDAT? 100")

SM_02:      Ds = 203
            ' A negative status counts as a completed block and is parsed at BS. A count of Ds-1
            ' or more forces a resend. Other counts are re-read up to twice (D0) before a resend,
            ' and the call gives up once BS2 reaches 2.
            stsL = Rs232cCont.RS_tfrin(Rs232cCont.RSAdrs(GP), Ds)
            If stsL < 0 Then GoTo BS
            If stsL >= Ds - 1 Then
                Debug.Print("x 送信リトライ")
                BS2 = BS2 + 1
                GoTo SM_01
            End If
            stsL = Rs232cCont.RS_clr(Rs232cCont.RSAdrs(GP))
            Call Rs232cCont.Wait(500)
            If BS2 >= 2 Then f0 = W202 : x_clos = -1 : Exit Function
            If D0 < 2 Then D0 = D0 + 1 : GoTo SM_02
            Debug.Print("X 送信リトライ")
            BS2 = BS2 + 1
            GoTo SM_01

BS:         D0 = 0 : BS2 = 0
            ' Any block without the expected two header bytes is requested again.
            If Rs232cCont.Bdt(1) <> &H23S Or Rs232cCont.Bdt(2) <> &H30S Then GoTo SM_01

            If BiTyp(0) = 3 Then
                ' Type-3 samples are 16-bit big-endian values offset by 8192. If the first sample
                ' is already positive, the crossing lies before the window, so the window moves
                ' back 87. If the last sample is negative, it moves forward 87. Because 87 is less
                ' than 100, consecutive windows overlap.
                If Rs232cCont.Bdt(3) * 256 + Rs232cCont.Bdt(4) - 8192 > 0 Then
                    f0 = f0 - 87
                ElseIf Rs232cCont.Bdt(201) * 256 + Rs232cCont.Bdt(202) - 8192 < 0 Then
                    f0 = f0 + 87
                Else
                    GoTo TRID
                End If
            Else
                ' Other types use a 12-bit two's-complement value, with bit 3 of the high byte as
                ' the sign. For example, a high byte of &H0F and a low byte of &HFF give
                ' (7-8)*256+255 = -1. Samples 5 and 94 are the outermost points the 11-sample sum
                ' can reach.
                If ((Rs232cCont.Bdt(13) And 7) - (Rs232cCont.Bdt(13) And 8)) * 256 + Rs232cCont.Bdt(14) > 0 Then
                    f0 = f0 - 87
                ElseIf ((Rs232cCont.Bdt(191) And 7) - (Rs232cCont.Bdt(191) And 8)) * 256 + Rs232cCont.Bdt(192) < 0 Then
                    f0 = f0 + 87
                Else
                    GoTo TRID
                End If
            End If
        Loop
        f0 = W202 : x_clos = -1 : Exit Function
TRID:
        'デジタル微分 2 まえステップ 3 後段
        F22 = -1
        If BiTyp(0) = 3 Then
            For z1 = 0 To 99
                d1(z1) = Rs232cCont.Bdt(z1 * 2 + 3) * 256 + Rs232cCont.Bdt(z1 * 2 + 4) - 8192
            Next z1
            ' Dd(z) is the sum of d1(z-5) through d1(z+5). The loop below slides this window by
            ' dropping the oldest sample and adding the newest.
            Dd(5) = d1(0) + d1(1) + d1(2) + d1(3) + d1(4) + d1(5) + d1(6) + d1(7) + d1(8) + d1(9) + d1(10)
            For z1 = 6 To 94
                Dd(z1) = Dd(z1 - 1) - d1(z1 - 6) + d1(z1 + 5)
                If Dd(z1) >= 0 Then
                    F22 = z1
                    Exit For
                End If
            Next z1
        Else
            For z1 = 0 To 99
                d1(z1) = ((Rs232cCont.Bdt(z1 * 2 + 3) And 7) - (Rs232cCont.Bdt(z1 * 2 + 3) And 8)) * 256 + Rs232cCont.Bdt(z1 * 2 + 4)
            Next z1
            Dd(5) = d1(0) + d1(1) + d1(2) + d1(3) + d1(4) + d1(5) + d1(6) + d1(7) + d1(8) + d1(9) + d1(10)
            For z1 = 6 To 94
                Dd(z1) = Dd(z1 - 1) - d1(z1 - 6) + d1(z1 + 5)
                If Dd(z1) >= 0 Then
                    F22 = z1
                    Exit For
                End If
            Next z1
        End If

        If F22 > 0 Then
            ' Interpolates linearly between F22-1 and F22. For example, with Dd(F22-1) = -30 and
            ' Dd(F22) = 10, the crossing falls 0.75 past F22-1, at f0+F22-0.25.
            x_clos = -Dd(F22 - 1) / (Dd(F22) - Dd(F22 - 1)) + F22 + f0 - 1
            ' Recentres f0 so the crossing sits near index 50 of the next window.
            f0 = f0 + F22 - 50
        Else
            x_clos = -1 : f0 = W202
        End If
        If f0 < 0 Then
            f0 = 0
        End If

    End Function
	''' <summary>
	''' Draws a line from (x1,y1) to (x2,y2) in colour c with style L, flipping y about 400, and
	''' then adds a two-stroke arrowhead at the second point.
	''' </summary>
	Sub yajirusi(ByRef x1 As Object, ByRef y1 As Object, ByRef x2 As Object, ByRef y2 As Object, ByRef c As Object, ByRef L As Object)
        Dim R As Single
		Dim Yhen1, Yhen2 As Short
        Yhen1 = 400 - y1
        Yhen2 = 400 - y2
        F03_Ds = L
        Form03.F3_Lin(x1, Yhen1, x2, Yhen2, F03_Ds, c, "")
        ' CShort(True) is -1, so R always points from the tip back toward the start. The 1e-20
        ' term prevents division by zero when x1 = x2.
        R = Atan((y2 - y1) / (x2 - x1 + 0.00000000000000000001)) + CShort(x2 >= x1) * pi
        F03_Ds = 0
        ' Each barb is 5 units long, at ±0.5 rad around R, and is drawn with F03_Ds set to 0
        ' instead of L.
        Form03.F3_Lin(x2, Yhen2, x2 + 5 * Cos(R + 0.5), Yhen2 - 5 * Sin(R + 0.5), F03_Ds, c, "")
        Form03.F3_Lin(x2, Yhen2, x2 + 5 * Cos(R - 0.5), Yhen2 - 5 * Sin(R - 0.5), F03_Ds, c, "")

	End Sub
	''' <summary>
	''' Steps the range of channel V down one step in a 1-2-5 sequence. When k0 is nonzero, channel
	''' V+1 is given the same range and magnification.
	''' </summary>
	Sub RngDun(ByRef V As Short, ByRef Vl() As Single, ByRef CH() As Short, ByRef k0 As Short, ByRef ymg() As Single, ByRef GP As Object)
		Form03.Label2.Text = "測定レンジ調整中"
		System.Windows.Forms.Application.DoEvents()
        ' Str of 0.5 is " .5", so 0.5 becomes 0.2, 5 becomes 2, 2 becomes 1, and 10 becomes 5.
        If InStr(Str(Vl(V)), "5") > 0 Then Vl(V) = Vl(V) / 2.5 Else Vl(V) = Vl(V) / 2
		Call RangeSet(CH(V), Vl(V), GP, ymg(V))
		If k0 = 0 Then Exit Sub
		Call Rs232cCont.Wait(500)
		Vl(V + 1) = Vl(V)
		ymg(V + 1) = ymg(V)
		Call RangeSet(CH(V + 1), Vl(V), GP, ymg(V))
	End Sub
	Sub RngUp(ByRef V As Short, ByRef Vl() As Single, ByRef CH() As Short, ByRef k0 As Short, ByRef ymg() As Single, ByRef GP As Object)
		Form03.Label2.Text = "測定レンジ調整中"
		System.Windows.Forms.Application.DoEvents()
		' Steps up in a 1-2-5 sequence: 2 to 5 (also 0.2, whose Str is " .2"), 5 to 10, 1 to 2.
		If InStr(Str(Vl(V)), "2") > 0 Then Vl(V) = Vl(V) * 2.5 Else Vl(V) = Vl(V) * 2
		Call RangeSet(CH(V), Vl(V), GP, ymg(V))
		If k0 = 0 Then Exit Sub
		Call Rs232cCont.Wait(500)
		Vl(V + 1) = Vl(V)
		ymg(V + 1) = ymg(V)
		Call RangeSet(CH(V + 1), Vl(V), GP, ymg(V))
	End Sub

	''' <summary>
	''' Keeps the current range and sets the display Y magnification to 2, also on the paired
	''' channel when k0 is nonzero.
	''' </summary>
	Sub RngYbUp(ByRef V As Short, ByRef Vl() As Single, ByRef CH() As Short, ByRef k0 As Short, ByRef ymg() As Single, ByRef GP As Object)
		Form03.Label2.Text = "測定レンジ調整中"
		System.Windows.Forms.Application.DoEvents()
		Call RangeSet(CH(V), Vl(V), GP, 2)
		ymg(V) = 2
		If k0 = 0 Then Exit Sub
		ymg(V + 1) = 2
		Call RangeSet(CH(V + 1), Vl(V), GP, 2)

	End Sub
	''' <summary>
	''' Sends a range command and then a Y-magnification command. After each one, it polls until the
	''' device answers "1" to *OPC? or 5 seconds pass.
	''' </summary>
	Sub RangeSet(ByRef CH As Short, ByRef Rng As Object, ByRef GP As Object, ByRef L As Single)
        Dim S1 As Single
        Dim Re As Integer
        Dim RespByte As String
        '立ち上がり

        Re = Rs232cCont.RSAdrs(GP)
        stsL = Rs232cCont.RS_wrt(Re, ":UNIT:RANG CH" & CStr(CH) & "," & Rng & ";*OPC?")
        S1 = VB.Timer
        ' Timer counts seconds since midnight. At rollover, the absolute difference jumps far past
        ' 5, so the wait ends at once.
        Do
            RespByte = Rs232cCont.RS_T_Red((GP))
        Loop Until (RespByte = "1") Or (Math.Abs(VB.Timer - S1) > 5)
        RespByte = ""
        stsL = Rs232cCont.RS_wrt(Rs232cCont.RSAdrs(GP), ":DISP:YMAG CH" & CStr(CH) & "," & "X1_" & CStr(L) & ";*OPC?")
        S1 = VB.Timer
        Do
            RespByte = Rs232cCont.RS_T_Red((GP))
        Loop Until (RespByte = "1") Or (Math.Abs(VB.Timer - S1) > 5)
    End Sub
	''' <summary>
	''' For each channel x, reads the span from MST to MSE out of instrument memory and stores P+1
	''' interpolated values in row smr of d. It stores the channel's peak magnitude in mxd(x), and
	''' er counts consecutive transfer errors.
	''' </summary>
	Sub BDftinput(ByRef k0 As Object, ByRef CH() As Short, ByRef d(,) As Single, ByRef MST As Single, ByRef MSE As Single, ByRef P As Short, ByVal GP As Short, ByRef mxd() As Short, ByRef er As Short)


		Dim x, smp As Short
        Dim Frt As Short
		Dim smr As Short
        Dim Re As String
        Dim YMX As Short
        Dim S1 As Single
		Dim smpEd, fl As Single
        Dim t(), p1 As Short

        For GP = 0 To GpSc
            Call Rs232cCont.RS_ByIN((Rs232cCont.RSAdrs(GP)))
        Next GP
        Call Dftstep(MST, MSE, P, pl)
        ' When k0 is 0 the step is 2, so only every other channel is read.
        For x = 0 To FidMax * 2 + 3 Step 2 - k0
            ' smr leaves every third row of d unused. For example, x = 0, 1, 2, 3 map to rows 0,
            ' 1, 3, 4.
            smr = x + x \ 2
            GP = GPIBCH(x)
            ' Instruments from a different type family than instrument 0 are sampled at a 0.8 time
            ' ratio, so the span is scaled to their memory index.
            If (BiTyp(0) = 0 And BiTyp(GP) = 0) Or (BiTyp(0) > 0 And BiTyp(GP) > 0) Then
                fl = MST
                smpEd = MSE
            ElseIf BiTyp(0) = 0 And BiTyp(GP) > 0 Then
                fl = MST / 0.8
                smpEd = MSE / 0.8
            Else
                fl = MST * 0.8
                smpEd = MSE * 0.8
            End If
            ' The extra 202 entries leave room for the last 200-sample block, which can run past
            ' the requested span.
            ReDim t(smpEd - fl + 202)
            YMX = 0

            stsL = Rs232cCont.RS_ByWrt((Rs232cCont.RSAdrs(GPIBCH(x))), ":MEM:POIN CH" & CStr(CH(x)) & "," & CStr(Int(fl)) & ";:MEM:BDAT? 200")

            Call Rs232cCont.Wait(10)
            p1 = 0
            Form03.Label2.Text = SetF & "  測定器=" & GPIBCH(x) + 1 & " CH=" & CH(x) & "データ転送中"

            For smp = 0 To Int(smpEd) - Int(fl) + 1 Step 200

                ' A positive status from the request ends this channel's block loop by pushing smp
                ' past its limit.
                If stsL > 0 Then
                    Debug.Print("要求err; ")
                    smp = smpEd + 210
                Else

retu:
                    S1 = VB.Timer
                    ' Waits up to 0.2 s for bytes to arrive. If none arrive, stsL becomes 0 and
                    ' the error branch runs.
                    Do
                    Loop While (Math.Abs(VB.Timer - S1) < 0.2) And Rs232cCont.RS_InBufferCount((GPIBCH(x))) = 0
                    If Rs232cCont.RS_InBufferCount((GPIBCH(x))) > 0 Then
                        stsL = Rs232cCont.RS_tfrin((Rs232cCont.RSAdrs(GPIBCH(x))), 200 * 2 + 3)
                    Else
                        stsL = 0
                    End If

                    ' After more than three consecutive errors, aborts the instrument, restores
                    ' trigger, range and timebase settings, and skips the rest of this channel.
                    If er > 3 Then
                        stsL = Rs232cCont.RS_wrt((Rs232cCont.RSAdrs(GPIBCH(x))), ":ABORT")
                        Call Rs232cCont.Wait(200)

                        stsL = Rs232cCont.RS_wrt((Rs232cCont.RSAdrs(GPIBCH(x))), ":TRIG:MODE SING")
                        stsL = Rs232cCont.RS_wrt((Rs232cCont.RSAdrs(GPIBCH(x))), ":TRIG:KIND CH" & CStr(CH(0)) & ",LEVE")

                        For Frt = 0 To FidMax * 2 + 3
                            Call RangeSet(CH(Frt), Vl(Frt), GPIBCH(Frt), ymg(Frt))
                        Next Frt
                        stsL = Rs232cCont.RS_wrt((Rs232cCont.RSAdrs(GPIBCH(x))), ":CONF:TDIV " & CStr(Rs232cCont.T_Div) & "E-3;:CONF:SHOT " & CStr(Rs232cCont.S_Div) & ";:CONF:FORM " & fom & ";:DISP:XMAG X1_2;*OPC?")
                        S1 = VB.Timer
                        er = 0
                        Do
                            Re = Rs232cCont.RS_T_Red((GP))
                        Loop Until (Re = "1") Or (Math.Abs(VB.Timer - S1) > 5)
                        If er > 3 Then Exit Sub
                        smp = smpEd - fl
                    ElseIf stsL >= 0 Then
                        ' A non-negative count means an incomplete transfer. The memory pointer is
                        ' reset to the current block and the block is requested again.
                        Form03.Label2.Text = "データ転送エラー 測定器=" & GPIBCH(x) + 1 & " CH=" & CH(x) & "ﾃﾞｰﾀ位置" & Str(smp) & "連続エラー数=" & Str(er) & "受信データ数=" & stsL
                        Call Rs232cCont.RS_BCls((Rs232cCont.RSAdrs(GPIBCH(x))))
                        stsL = Rs232cCont.RS_ByWrt((Rs232cCont.RSAdrs(GPIBCH(x))), ":MEM:POIN CH" & CStr(CH(x)) & "," & CStr(Int(fl + smp)) & ";:MEM:BDAT? 200")
                        er = er + 1
                        Call Rs232cCont.Wait(10)
                        GoTo retu
                    Else
                        ' A negative status marks a complete block. The next block is requested
                        ' before this one is decoded, but only while a full block remains.
                        er = 0
                        If smp + 198 <= smpEd - fl Then
                            stsL = Rs232cCont.RS_ByWrt((Rs232cCont.RSAdrs(GPIBCH(x))), ":MEM:BDAT? 200")
                        End If
                        If BiTyp(GPIBCH(x)) = 3 Then
                            For Frt = 0 To 100 * 2 - 1
                                t(smp + Frt) = Rs232cCont.Bdt(Frt * 2 + 3) * 256 + Rs232cCont.Bdt(Frt * 2 + 4) - 8192
                            Next Frt
                        Else

                            For Frt = 0 To 100 * 2 - 1
                                t(smp + Frt) = ((Rs232cCont.Bdt(Frt * 2 + 3) And 7) - (Rs232cCont.Bdt(Frt * 2 + 3) And 8)) * 256 + Rs232cCont.Bdt(Frt * 2 + 4)
                            Next Frt
                        End If
                    End If
                End If
            Next smp

            For p1 = 0 To P
                ' Linear interpolation between neighbouring samples at the fractional position pl.
                ' For example, pl = 5.4 gives t(5)+(t(6)-t(5))*0.4.
                d(smr, p1) = t(Int(pl(GP, p1))) + (t(Int(pl(GP, p1)) + 1) - t(Int(pl(GP, p1)))) * (pl(GP, p1) - Int(pl(GP, p1)))
                If YMX < Abs(d(smr, p1)) Then
                    YMX = Math.Abs(d(smr, p1))
                End If
            Next p1

            mxd(x) = YMX

            System.Windows.Forms.Application.DoEvents()


        Next x
        GP = 0
	End Sub

	''' <summary>
	''' Fills pl(GP, 0..P) with P+1 evenly spaced sample positions for each instrument, counted from
	''' Int of the scaled start. Each instrument uses the same 0.8 time-ratio rule as BDftinput.
	''' </summary>
	Sub Dftstep(ByRef MST As Single, ByRef MSE As Single, ByRef P As Object, ByRef pl(,) As Single)

		Dim smp As Short
		Dim redef1, redef3 As Single


        For GP = 0 To GpSc
            If (BiTyp(0) = 0 And BiTyp(GP) = 0) Or (BiTyp(0) > 0 And BiTyp(GP) > 0) Then
                redef3 = MST
                redef1 = MSE
            ElseIf BiTyp(0) = 0 And BiTyp(GP) > 0 Then
                redef3 = MST / 0.8
                redef1 = MSE / 0.8
            Else
                redef3 = MST * 0.8
                redef1 = MSE * 0.8
            End If
            For smp = 0 To P
                ' For example, with MST = 10.4, MSE = 30.4 and P = 4, the positions are 0.4, 5.4,
                ' 10.4, 15.4 and 20.4, measured from memory index 10.
                pl(GP, smp) = (redef1 - redef3) / P * smp + redef3 - Int(redef3)
            Next smp
        Next GP

	End Sub

End Module
