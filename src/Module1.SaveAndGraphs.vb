' Computes averaged measurement records, waveform plots, harmonic bar charts and instrument save
' commands for a periodic acquisition loop. Running sums are kept in module arrays; DatSave
' divides them by the sample count, appends them to the already open file number 2 and zeroes them
' for the next interval. DatSave and ICout each move their own timestamp (StartDat, ICDat) forward
' after working, so each call schedules the next one. The plotting routines share P for the sample
' count, the module-level k2 for the last channel drawn, and F03_Col/F03_Ds for the colour and
' line style passed to Form03.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Math
Partial Module Module1
    ''' <summary>
    ''' Last channel index drawn by fhpr and fkpr; DatSave declares its own local k2, so its loops
    ''' never change this value.
    ''' </summary>
    Public k2 As Short
	''' <summary>
	''' Parses dtf as "yy-mm-dd" (characters 1-2, 4-5, 7-8) and htf as "hh:mm", adds stim minutes,
	''' and returns the new date while writing the new time back into htf.
	''' </summary>
	Public Function Datset(ByRef stim As Short, ByRef dtf As Object, ByRef htf As Object) As Object
		Dim stm, thh, dmk, tmm, t As String
		Dim nyy, nmm, nddd, nhh, nmn As Short
		stm = Mid(dtf, 1, 2)
        tmm = Mid(dtf, 4, 2)
        dmk = Mid(dtf, 7, 2)
		thh = Mid(htf, 1, 2)
		t = Mid(htf, 4, 2)
		' Carries ripple upward: with htf "23:50" and stim 15, minutes become 65, giving 05 and
		' hour 24, which gives hour 00 and day + 1.
		nmn = Val(t) + stim
		nhh = Val(thh) + nmn \ 60
		nmn = nmn Mod 60
		nddd = Val(dmk) + nhh \ 24
		nhh = nhh Mod 24
		Dim lastday As Short
		' Only the starting month's lastday is used, so a day past it moves one month on: with
		' lastday 31, day 32 gives month + 1 and day 1.
		lastday = mm(Val(tmm))
		nmm = Val(tmm) + (nddd - 1) \ lastday
		nddd = (nddd - 1) Mod lastday + 1
		nyy = Val(stm) + (nmm - 1) \ 12
		nmm = (nmm - 1) Mod 12 + 1
        ' Str puts a leading space before non-negative numbers; Mid(...,2) removes it and
        ' Right("0" & ..., 2) pads to two digits.
        Datset = Right(Str(nyy), 2) & "-" & Right("0" & Mid(Str(nmm), 2), 2) & "-" & Right("0" & Mid(Str(nddd), 2), 2)
		htf = Right("0" & Mid(Str(nhh), 2), 2) & ":" & Right("0" & Mid(Str(nmn), 2), 2)
    End Function

    ''' <summary>
    ''' acunt is the number of samples summed into the accumulators; every stored value is a sum
    ''' divided by it, and it is reset to 0 by reference at the end.
    ''' </summary>
    Public Sub DatSave(ByRef acunt As Object)
        Dim YYMMDD, FL As Single
        Dim HHMM, i As Short
        Dim posi As Short
        Dim k2 As Object
        Dim F_stata As Boolean

        YYMMDD = Val(VB6.Format(StartDat, "yymmdd"))
        posi = InStr(StartDat, ":")
        ' HHMM packs hour and minute from the text around the first colon, so "12:34" becomes
        ' 1234.
        HHMM = Val(Mid(StartDat, posi - 2, 2)) * 100 + Val(Mid(StartDat, posi + 1, 2))
        FilePut(2, YYMMDD)
        FilePut(2, HHMM)

        Dim dnum As Short
        Dim GpMx As Short
        F_stata = Form01.Option8(4).Checked
        ' Checked: all 256 bins 1..256 are written; otherwise only odd indices 1, 3, ..., 49,
        ' which is 25 values per block.
        If F_stata = True Then 'Freq-Varite
            dnum = 256
            GpMx = 1
        Else
            dnum = 49
            GpMx = 2
        End If
        For i = 1 To dnum Step GpMx
            FL = vta(i) / acunt
            FilePut(2, FL)
            vta(i) = 0
        Next

        ' Per feeder, the averaged current block is written first, then its phase block, so the
        ' record layout depends on FidMax and the mode chosen above.
        For k2 = 0 To FidMax
            For i = 1 To dnum Step GpMx
                FL = ita(k2, i) / acunt
                FilePut(2, FL)
                ita(k2, i) = 0
            Next
            For i = 1 To dnum Step GpMx
                ' The ImARG result is scaled by 180/pi to degrees and stored as a Short, so
                ' fractions of a degree are rounded away.
                FL = 複素数.ImARG(wta(k2, i), vrta(k2, i)) * 180 / pi
                FilePut(2, CShort(FL))
                vrta(k2, i) = 0
                wta(k2, i) = 0
            Next i
        Next k2
        For i = 1 To 49 Step 2
            FL = 複素数.ImARG(wtv(i), vav(i)) * 180 / pi
            ' Voltage angles are written only for Q(15) = 1, 3 or 4, but the sums are cleared in
            ' every mode.
            If Q(15) = 1 Or Q(15) = 3 Or Q(15) = 4 Then
                FilePut(2, CShort(FL))
            End If
            vav(i) = 0
            wtv(i) = 0
        Next
        ' Current angles are taken for feeder 0 only and written only when Q(15) = 1.
        k2 = 0
        For i = 1 To 49 Step 2
            FL = 複素数.ImARG(wti(i), vai(k2, i)) * 180 / pi
            If Q(15) = 1 Then
                FilePut(2, CShort(FL))
            End If
            wti(i) = 0
            vai(k2, i) = 0
        Next
        If Q(15) = 2 Or Q(15) = 3 Then
            FL = Vrms3(0) / acunt
            FilePut(2, FL)

            FL = Vrms3(1) / acunt
            FilePut(2, FL)
            FL = Vrms3(2) / acunt
            FilePut(2, FL)
            For k2 = 0 To FidMax
                FL = Irms3(k2, 0) / acunt
                FilePut(2, FL)
                ' The three current values go out in index order 0, 2, 1, unlike the voltage order
                ' 0, 1, 2.
                FL = Irms3(k2, 2) / acunt
                FilePut(2, FL)
                FL = Irms3(k2, 1) / acunt
                FilePut(2, FL)
            Next
        End If

        Vrms3(0) = 0
        Vrms3(1) = 0
        Vrms3(2) = 0

        For k2 = 0 To FidMax
            Irms3(k2, 0) = 0
            Irms3(k2, 1) = 0
            Irms3(k2, 2) = 0
        Next

        acunt = 0
        ' Moves the record timestamp forward by ms minutes, so the next call's header gives the
        ' next interval.
        StartDat = DateAdd(DateInterval.Minute, ms, StartDat)

        If Form01.Check1.CheckState = CheckState.Checked Then
            FileOpen(5, PasName & VB6.Format(Now, "yyyymmdd-hhmm") & "Wev.Sdat", OpenMode.Binary)
            ' The header short is FidMax * 3 + 5, e.g. 8 when FidMax = 1, followed by P, the whole
            ' Dat array and Vl.
            FilePut(5, CShort(FidMax * 3 + 5))
            FilePut(5, P)
            FilePut(5, Dat)
            FilePut(5, Vl)
            FileClose(5)
        End If
    End Sub
    ''' <summary>
    ''' Radix-2 transform in place over P = 2^l0 points of Dat row e; rd supplies the order in which
    ''' samples are loaded, and wr/wi supply the twiddle factors.
    ''' </summary>
    Public Sub FFT(ByRef rd() As Short, ByRef P As Object, ByRef l0 As Short, ByRef ffti() As Single, ByRef fftr() As Single, ByRef e As Short)
        Dim i, j, k As Short '1®”k
        Dim msi As Single
        Dim msr, tmpr, tmpi As Single
        Dim m, n, n1, l, N2, nmax As Short
        nmax = P - 1
        For i = 0 To nmax ' ‘‚«‚àA‰‰Z‚àAŠô”“àŠÖ~”‚Ìˆø”‚¾‚µA‚·‚×‚Ä-2‚³‚ê‚Ä‚é¡
            ffti(i) = 0
            ' Each sample is divided by P as it is loaded, so the output is scaled by 1/P; the
            ' imaginary part starts at zero.
            fftr(i) = Dat(e, rd(i)) / P
        Next i
        For l = 0 To l0 - 1
            ' Stage l pairs points m = 2^l apart in N2 groups; for P = 8, stage 0 pairs (0,1),
            ' (2,3) with k = 0, and stage 2 pairs (0,4) to (3,7) with k = 0..3.
            m = 2 ^ l
            N2 = 2 ^ (l0 - 1 - l)
            For n = 0 To N2 - 1
                For n1 = 0 To m - 1
                    i = n * 2 * m + n1
                    j = i + m
                    k = n1 * N2
                    ' Butterfly: x(i) + w*x(j) and x(i) - w*x(j), with w = wr(k) + i*wi(k)
                    ' multiplied out in full.
                    msr = fftr(i) + fftr(j) * wr(k) - ffti(j) * wi(k)
                    msi = ffti(i) + fftr(j) * wi(k) + ffti(j) * wr(k)
                    tmpr = fftr(i) - fftr(j) * wr(k) + ffti(j) * wi(k)
                    tmpi = ffti(i) - fftr(j) * wi(k) - ffti(j) * wr(k)
                    fftr(i) = msr
                    ffti(i) = msi
                    fftr(j) = tmpr
                    ffti(j) = tmpi
                Next n1
            Next n
        Next l
    End Sub

    ''' <summary>
    ''' For channels 0..k2, plots voltage and feeder current after subtracting av0*sin + bv0*cos
    ''' (aI0/bI0 for current), leaving what the fitted fundamental does not explain.
    ''' </summary>
    Public Sub fhpr(ByRef ymg() As Single)
        Dim k2, i, y As Short
        Dim S1 As Single
        Dim gg As System.Drawing.Graphics = Form03.AutoGraphics(Form03.Picture1)
        Dim myPen As New Pen(ColorTranslator.FromOle(QBColor(12)))
        Dim myPoints(P) As Point
        Dim kx, ddg, k1 As Short
        Dim hz As Short
        ' Channels whose BiTyp is 3 are drawn at a quarter of the vertical scale.
        If BiTyp(0) = 3 Then
            hz = 4
        Else
            hz = 1
        End If
        If BiTyp(GPIBCH((FedCh + 1) * 2)) = 3 Then
            ddg = 4
        Else
            ddg = 1
        End If
        F03_Col = 0
        For k2 = 0 To Module1.k2
            y = k2
            k1 = 0
            ' Point 0 subtracts only bv0, matching the full formula at i = 0 where sin is 0 and
            ' cos is 1; each trace spans 200 pixels starting at kx = 10 + 210 * k2.
            S1 = 120 - (Dat(y, 0) - bv0(k2)) / 500 * 128 / 2 / hz
            kx = 10 + 210 * k2
            cha(F03_Col, kx, 10, "V" & Mid(Str(k2 + 1), 2, 1))
            myPoints(0).X = kx : myPoints(0).Y = S1
            For i = 1 To P
                S1 = 120 - (Dat(y, i) - (av0(k2) * Sin(2 * pi * i / P)) - bv0(k2) * Cos(2 * pi * i / P)) / 500 * 128 / 2 / hz
                myPoints(i).X = kx + i / P * 200 : myPoints(i).Y = S1
            Next
            gg.DrawLines(myPen, myPoints)

            ' Current rows in Dat start at FedCh * 3 + 3, one per channel.
            y = FedCh * 3 + k2 + 3 : k1 = FedCh * 2 + 2
            S1 = 270 - (Dat(y, 0) - bI0(FedCh, k2)) / 500 * 128 / 2 / ddg
            kx = 10 + 210 * k2
            cha(F03_Col, kx, 160, "I" & Mid(Str(k2 + 1), 2, 1))
            myPoints(0).Y = S1
            For i = 1 To P
                S1 = 270 - (Dat(y, i) - (aI0(FedCh, k2) * Sin(2 * pi * i / P)) - bI0(FedCh, k2) * Cos(2 * pi * i / P)) / 500 * 128 / 2 / ddg
                myPoints(i).X = kx + i / P * 200 : myPoints(i).Y = S1
            Next
            gg.DrawLines(myPen, myPoints)
        Next
    End Sub

    ''' <summary>
    ''' Same panel layout as fhpr, but plots raw samples in black with no fundamental subtracted.
    ''' </summary>
    Public Sub fkpr(ByRef ymg() As Single)
        Dim k2, i, y As Short
        Dim S1 As Single
        Dim gg As System.Drawing.Graphics = Form03.AutoGraphics(Form03.Picture1)
        Dim myPen As New Pen(ColorTranslator.FromOle(QBColor(0)))
        Dim myPoints(P) As Point
        Dim kx, ddg, k1 As Short
        Dim hz, n1, dv As Short
        Dim buf As String
        Dim say, ik As Short
        If BiTyp(0) = 3 Then
            hz = 4
        Else
            hz = 1
        End If
        If BiTyp(GPIBCH((FedCh + 1) * 2)) = 3 Then
            ddg = 4
        Else
            ddg = 1
        End If
        F03_Col = 0
        For k2 = 0 To Module1.k2
            For n1 = 0 To 1
                ' For n1 = 0: baseline 120, row k2 and label "V"; for n1 = 1: baseline 270 and row
                ' (FedCh + 1) * 3 + k2, the same current row fhpr uses.
                k1 = 120 + n1 * 150 : say = n1 + n1 * FedCh : y = say * 3 + k2 : ik = say * 2
                If n1 = 0 Then
                    buf = "V"
                    dv = hz
                Else
                    buf = "I"
                    dv = ddg
                End If
                S1 = k1 - Dat(y, 0) / 500 * 128 / 2 / dv
                kx = 10 + 210 * k2
                cha(F03_Col, kx, k1 - 110, buf & Mid(Str(k2 + 1), 2, 1))
                myPoints(0).X = kx : myPoints(0).Y = S1
                For i = 1 To P
                    S1 = k1 - Dat(y, i) / 500 * 128 / 2 / dv
                    myPoints(i).X = kx + i / P * 200 : myPoints(i).Y = S1
                Next
                gg.DrawLines(myPen, myPoints)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Draws a bar chart of vh(2..49) in a 250 x 130 box whose lower-left corner is (x0, y0), with
    ''' hm setting the axis maximum.
    ''' </summary>
    Public Sub Grprint(ByRef x0 As Single, ByRef y0 As Single, ByRef kcha As String, ByRef hm As Single, ByRef vh() As Single)
        Dim i, j, k As Short
        Dim yn, h1 As Single
        Dim kx As Short
        Dim ky As Short
        Dim tex As String

        kx = x0 + 100 : ky = y0 - 147
        cha(F03_Col, kx, ky, kcha)
        Form03.F3_Lin(CShort(x0), CShort(y0), 250, -130, F03_Ds, F03_Col, "B")

        ' Rounds hm up to the next multiple of 10: hm = 23 gives yn = 30 and gridlines at 0, 10,
        ' 20, 30; yn = 10 uses steps of 2, and hm < 5 switches to 0..5 in steps of 1.
        yn = (hm \ 10 + 1) * 10
        If yn = 10 Then
            h1 = 2
        Else
            h1 = 10
        End If
        If hm < 5 Then h1 = 1 : yn = 5
		F03_Ds = 2
        For i = 0 To yn Step h1
            k = i / yn * -130 + y0
            kx = x0 - 40
            ky = k - 8
            tex = Str(i)
            cha(F03_Col, kx, ky, tex)
		  Form03.F3_Lin(CInt(x0), k, CInt(x0 + 250), k, F03_Ds, 8, "")
		Next
		F03_Ds = 0
        For k = 2 To 49
            ' kx is reused here as the bar height, negative so that bars grow upward from y0.
            kx = vh(k) / yn * -130
            ' Odd orders are drawn as 4-pixel bars in colour 1, even orders as 2-pixel bars in
            ' colour 12, each centred near x0 + 5k.
            If k Mod 2 = 1 Then
                F03_Col = 1
                Form03.F3_Lin(x0 + k * 5 - 2, CInt(y0), 4, kx, F03_Ds, F03_Col, "BF")
            Else
                F03_Col = 12
                Form03.F3_Lin(x0 + k * 5 - 1, CInt(y0), 2, kx, F03_Ds, F03_Col, "BF")
            End If
            ' A dashed vertical line and a label mark orders 5, 11, 17, ..., 47.
            If (k + 1) Mod 6 = 0 Then
                F03_Ds = 2
                Form03.F3_Lin(x0 + k * 5, y0, CShort(x0 + k * 5), y0 - 130, F03_Ds, 8, "")
                F03_Ds = 0
                If j = 0 Then
                    kx = x0 + k * 5 - 6
                    ky = y0 + 2
                    cha(F03_Col, kx, ky, Mid(Str(k), 2))
                End If
            End If
        Next k

        F03_Ds = 0
    End Sub


    ''' <summary>
    ''' Builds a file name from ICDat, sends a disk-save command to every instrument 0..GpSc, waits,
    ''' and then moves ICDat forward by ICm minutes.
    ''' </summary>
    Public Sub ICout()
        Dim id, i, posi As Short
        Dim fnam, kchn, tim As String
        posi = InStr(ICDat, ":")
        id = InStr(ICDat, " ")
        ' Takes the two characters before the first space, the text between that space and the
        ' first colon, and two characters after the colon; "05 9:07" gives '05D9H07.MEM'.
        tim = "'" & Mid(ICDat, id - 2, 2) & "D" & Mid(ICDat, id + 1, posi - id - 1) & "H" & Mid(ICDat, posi + 1, 2) & ".MEM" & "'"
        ' ic = 5 saves all channels; any other value saves the single channel CH<ic>.
        If ic = 5 Then
            kchn = "ALL"
        Else
            kchn = "CH" & ic
        End If
        For i = 0 To GpSc
            If BiTyp(i) = 3 Then
                ' Instruments of type 3 get the name in double quotes, without the quote marks or
                ' extension, and no channel argument.
                fnam = ":FDISK:SAVE " & Chr(34) & Mid(tim, 2, InStr(tim, ".") - 2) & Chr(34) & ",Bin"
                ' stsL is overwritten on each pass, so only the last instrument's status remains.
                stsL = RS_wrt(i, fnam)
            Else
                fnam = ":FDISK:SAVE " & tim & ",Bin," & kchn
                stsL = RS_wrt(i, fnam)
            End If
        Next
        Wait(1000)
        ICDat = DateAdd(DateInterval.Minute, ICm, ICDat)
    End Sub 'ICout()
End Module
