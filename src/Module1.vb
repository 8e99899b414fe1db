' Holds the program-wide constants and shared arrays used by the measurement code, plus three
' routines that work on them. x_clos2 pulls one channel's samples from an instrument through
' Rs232cCont into signed integers, then searches for the window length, starting at sample 200,
' that gives the largest fundamental magnitude; it returns that window's end index, or -1. aver
' either restarts or adds to running sums of the spectral arrays (vt, IT, WT and others) and of
' the RMS values, keeping the count in its argument. cha draws text onto Form03's Picture1,
' scaling coordinates by P1WS and P1HS.
Partial Module Module1
    '''<summary>
    '''アプリケーション定数
    '''</summary>
    Public Const sc As Single = 57.29578F, pi As Single = 3.1415925F

    '''<summary>
    '''アプリケーション変数
    '''</summary>
    Public icd As String, df As String, dd As String, hd As String, hf As String
    Public ich As String
    Public pr As String
    Public GC As Short, sm As Short
    Public br(), in_ch As Short
    Public StartDat As Date, EndDat As Date, ICDat As Date, PrtDat As Date
    Public wr() As Single, wi() As Single
    Public in_dt As Object
    Public ChN As Short, LoodFG As Short
    Public k0 As Short, prout As Short

    Public pl(,) As Single, CT(8) As Short, Ir(8) As Single
    Public FedCh As Short, FidMax As Short, MaxCh As Short, X_ClosMod As Short
    Public P3F As Short, CH(19) As Short, Q(18) As Short
    Public hr As Short
    Public P1HS As Single
    Public P1WS As Single
    '--表示追加
    '主回路状態表示
    Public l0, ic As Short
    Public PT As Short, ms As Short
    Public InStep As Short, fti() As Single
    '１次変動量表示
    Public ICm As Short
    Public mm(12) As Short
    '100%計測データ画面表示設定順ＮＯ．
    Public fc(25) As Short
    '入力信号記録設定
    Public fom03go As Boolean
    Public P, GP, GpSc As Short, Tip As Short
    Public mxd(20) As Short, comg_er As Short
    ''' <summary>
    ''' Holds the status of the latest Rs232cCont call in x_clos2. After a write, a positive value
    ''' ends the read with -1; after a receive, a negative value triggers a retry.
    ''' </summary>
    Public red As Short, stsL As Integer
    Public r() As Single, Dat(,) As Single
    Public AV(,) As Single, bV(,) As Single, VDt(,) As Single, aI(,,) As Single, bI(,,) As Single
    Public aI0(,) As Single, bI0(,) As Single, IDt(,,) As Single
    '複素フーリェ・ｽﾍｸﾄﾙ(3相)
    Public vt() As Single, IT(,) As Single, WT(,) As Single, Rt(,) As Single, rt0() As Short, rt1(,) As Short
    Public vrt(,) As Single
    Public vh() As Single, Ih(,) As Single, Wh(,) As Single
    ''' <summary>
    ''' iht(0) is the threshold aver compares against when Q(14) = 3.
    ''' </summary>
    Public rht(8) As Short, Ihm(8) As Single, Whm(8) As Single, iht(8) As Single, wt0() As Single, va0() As Single
    Public wt1(,) As Single, va1(,) As Single, e As Short
    ''' <summary>
    ''' vht is the threshold aver compares against when Q(14) = 2.
    ''' </summary>
    Public vhm As Single, Hvhm As Single, pfdt As Short, vht As Single
    ''' <summary>
    ''' Vrms and Irms hold the current values, and Vrms3 and Irms3 hold their sums over the
    ''' averaging run kept by aver.
    ''' </summary>
    Public Vrms3(2) As Single, Irms3(8, 2) As Single, Vrms(2) As Single, Irms(8, 2) As Single

    Public vta() As Single, ita(,) As Single, wta(,) As Single, vrta(,) As Single
    Public wtv() As Single, wti() As Single, vav() As Single, vai(,) As Single
    Public ymg(20) As Single, Vl(20) As Single
    Public av0(2) As Single, bv0(2) As Single, V1r(2) As Single
    Public PasName As String, RcvData As String
    Public SetF As String, fom As String
    Public VTotal(2) As Single, ITotal(9, 2) As Single

    Public KikiTip(3) As Short, BiTyp(4) As Short   '(4) は記録計4台のとき GC = GpSc + 1 で読む空き
    Public VLMax(3, 15) As Short, VLMin(3, 15) As Single
    Public KikiOPT(3, 15)
    Public F03_Col As Short, F03_Ds As Short
    Public GPIBCH(19)

    ''' <summary>
    ''' Returns 200 + n, where n is the best window length, or -1 on a refused request, repeated
    ''' transfer errors or a search out of range. ST2 is overwritten with 200, so the caller reads
    ''' back 200.
    ''' </summary>
    Public Function x_clos2(ByRef f0 As Short,
                          ByRef CH As Short, ByRef GP As Short, ByRef ST2 As Single) As Object
        '１次変動量ｸﾛｽ・ｿﾎﾞｰﾄﾞ ｶｰｿﾙ移動処理
        '程式は１周期分の　取り込み時　（f0はA/Ddata数)
        'ST2は初期位置

        Dim n As Short, i As Short, lp As Short, m As Short, k As Short, n3 As Short
        Dim cosx As Single, wa As Single, wb As Single, pi2 As Single, n8 As Single, avg As Single
        ' bx has f0 + 301 entries because the last block starts at most at n3 and writes a full
        ' block. For example, f0 = 1000 gives n3 = 1050 and a last block at i = 1000, so the
        ' highest index is 1199.
        Dim i2 As Short, cnt As Short, amax As Single, bx(f0 + 300) As Short
        Rs232cCont.RS_ByIN(Rs232cCont.RSAdrs(GP))
        cnt = 0
        lp = 0
        n3 = f0 + 50
        '計測データのPoint指示
        stsL = Rs232cCont.RS_ByWrt(Rs232cCont.RSAdrs(GP), ":MEM:POIN CH" & CH & "," & lp)

        '計測データの転送
        i2 = 0
        ' A zero BiTyp(GP) selects 200-sample blocks of 403 bytes; any other value selects
        ' 125-sample blocks of 253 bytes. Each block is 3 header bytes followed by 2 bytes per
        ' sample, so the data starts at Bdt(3).
        If BiTyp(GP) = 0 Then GoTo Tip_bi
tip_Fg:
        stsL = Rs232cCont.RS_ByWrt(Rs232cCont.RSAdrs(GP), ":MEM:BDAT? 125")
        'データをRS232CからInputする
        For i = 0 To n3 - lp Step 125
            If stsL > 0 Then Debug.Print("要求err") : Return -1
get_Fg:
            stsL = Rs232cCont.RS_tfrin(Rs232cCont.RSAdrs(GP), 253)

            '計測データ転送エラーが規定回数たってもやまぬ場合は、終了
            If m > 3 Then Return -1
            If stsL < 0 Then
                m = m + 1
                Form03.Label2.Text = "データ転送エラー CH=" & CH & "ﾃﾞｰﾀ位置" & i & "連続エラー数=" & Str(m) & "受信データ数=" & stsL
                ' The retry re-points the memory to offset lp + i, so the failed block is read
                ' again from the same position.
                stsL = Rs232cCont.RS_ByWrt(Rs232cCont.RSAdrs(GP), ":MEM:POIN CH" & CH & "," & lp + i)
                stsL = Rs232cCont.RS_ByWrt(Rs232cCont.RSAdrs(GP), ":MEM:BDAT? 125")
                Rs232cCont.Wait(10)
                GoTo get_Fg
            Else
                m = 0
                ' The next block is requested before the current one is converted, except after
                ' the last block.
                If i >= n3 - lp Then GoTo nono
                stsL = Rs232cCont.RS_ByWrt(Rs232cCont.RSAdrs(GP), ":MEM:BDAT? 125")
            End If
nono:       '採録したデータをバイナリ変換
            For k = 0 To 124
                ' This decodes 12-bit offset binary: &H08,&H00 gives 0 and &H0F,&HFF gives 2047.
                bx(k + i) = (Rs232cCont.Bdt(k * 2 + 3) And &HF) * 256 + Rs232cCont.Bdt(k * 2 + 4) - 2048
            Next
        Next

        GoTo Et1
Tip_bi:
        stsL = Rs232cCont.RS_ByWrt(Rs232cCont.RSAdrs(GP), ":MEM:BDAT? 200")
        'データをRS232CからInputする
        For i = 0 To n3 - lp Step 200
            If stsL > 0 Then Debug.Print("ﾖｳｷｭｳerr") : Return -1
get_bi:
            stsL = Rs232cCont.RS_tfrin(Rs232cCont.RSAdrs(GP), 403)

            '計測データ転送エラーが規定回数たってもやまぬ場合は、終了
            If m > 3 Then Return -1
            If stsL < 0 Then
                m = m + 1
                Form03.Label2.Text = "データ転送エラー CH=" & CH & "ﾃﾞｰﾀ位置" & Str(i) & "連続エラー数=" & Str(m) & "受信データ数=" & stsL
                stsL = Rs232cCont.RS_ByWrt(Rs232cCont.RSAdrs(GP), ":MEM:POIN CH" & CH & "," & lp + i)
                stsL = Rs232cCont.RS_ByWrt(Rs232cCont.RSAdrs(GP), ":MEM:BDAT? 200")
                Rs232cCont.Wait(10)
                GoTo get_bi
            Else
                m = 0
                If i >= n3 - lp Then GoTo nono_h
                stsL = Rs232cCont.RS_ByWrt(Rs232cCont.RSAdrs(GP), ":MEM:BDAT? 200")
            End If
nono_h:     '採録したデータをバイナリー＊サインccomplementへ変換
            ' The format is chosen by BiTyp at index RSAdrs(GP), not at GP. Type 3 is a 16-bit
            ' value minus 8192, so &H20,&H00 gives 0.
            If BiTyp(Rs232cCont.RSAdrs(GP)) = 3 Then
                For k = 0 To 199
                    bx(k + i) = Rs232cCont.Bdt(k * 2 + 3) * 256 + Rs232cCont.Bdt(k * 2 + 4) - 8192
                Next
            Else
                For k = 0 To 199
                    ' Bit 3 of the first byte acts as a 12-bit sign: &H0F,&HFF gives (7 - 8) * 256
                    ' + 255 = -1, and &H07,&HFF gives 2047.
                    bx(k + i) = ((Rs232cCont.Bdt(k * 2 + 3) And &H7) - (Rs232cCont.Bdt(k * 2 + 3) And &H8)) * 256 + Rs232cCont.Bdt(k * 2 + 4)
                Next
            End If
        Next
Et1:

        'ST2の位置でのﾍｸﾄﾙ基本波の大きさを求める
        pi2 = 3.1415926535# * 2
        ' The first window runs from index 200 to f0 - 1, and it sets the reference magnitude
        ' amax.
        ST2 = 200
        n8 = 0
        n = f0 - 200

        wa = 0
        wb = 0
        cosx = 0
        avg = 0
        For i2 = ST2 To ST2 + n - 1
            ' Each sum is one DFT bin at one cycle per n samples, so the magnitude peaks when n
            ' matches the signal period.
            wa = wa + bx(i2) * Math.Sin(pi2 * (i2 - ST2) / (n))
            wb = wb + bx(i2) * Math.Cos(pi2 * (i2 - ST2) / (n))
        Next
        amax = Math.Sqrt(((wa ^ 2 + wb ^ 2) / (1)))
        '===================================ST2のﾎﾞｰﾀｰの座標が決まった
        'ST2が幅n1を動いてｿﾚﾝﾄﾞ
        Do
            wa = 0
            wb = 0
            cosx = 0
            n = n + 1
            avg = 0
            For i2 = ST2 To ST2 + n - 1
                wa = wa + bx(i2) * Math.Sin(pi2 * (i2 - ST2) / (n))
                wb = wb + bx(i2) * Math.Cos(pi2 * (i2 - ST2) / (n))
            Next
            If amax < Math.Sqrt(((wa ^ 2 + wb ^ 2) / (1))) Then amax = Math.Sqrt(((wa ^ 2 + wb ^ 2) / (1))) Else n = n - 1 : Exit Do
            If n >= f0 - 150 Then GoTo er

        Loop  '=================================ST2が長くなる方向==============OK
        ' If lengthening improved at least once, n now exceeds f0 - 200 and the search is done.
        ' Otherwise shortening is tried from f0 - 200.
        If n > f0 - ST2 Then GoTo y2

        Do
            wa = 0
            wb = 0
            cosx = 0
            n = n - 1
            avg = 0
            For i2 = ST2 To ST2 + n - 1
                wa = wa + bx(i2) * Math.Sin(pi2 * (i2 - ST2) / (n))
                wb = wb + bx(i2) * Math.Cos(pi2 * (i2 - ST2) / (n))
            Next
            If amax < Math.Sqrt(((wa ^ 2 + wb ^ 2) / (1))) Then amax = Math.Sqrt(((wa ^ 2 + wb ^ 2) / (1))) Else n = n + 1 : Exit Do
            ' Shortening fails once n drops to f0 - 300, which is 700 when f0 = 1000.
            If n <= f0 - 300 Then GoTo er
        Loop '=======================ST2が長くなる方向NG
y2:
        x_clos2 = n + 200
        Exit Function
er:
        x_clos2 = -1
        Exit Function
    End Function
    ''' <summary>
    ''' Q(14) picks the mode. Mode 0 always restarts the sums. Modes 2 and 3 restart them when lvl
    ''' is below vht or iht(0), and otherwise return with the sums untouched. Any other value adds
    ''' the current data and counts it in acunt.
    ''' </summary>
    Public Sub aver(ByRef acunt As Short)
        '       Argument   :acunt---実行回数
        Dim i As Short
        Dim j As Short
        Dim nn, np As Short
        Dim lvl As Single
        If Q(14) = 0 Then GoTo avr_p
        If Q(14) = 2 Then
            ' lvl is never assigned, so it holds 0 here.
            If lvl < vht Then GoTo avr_p
            Exit Sub
        End If
        If Q(14) = 3 Then
            If lvl < iht(0) Then GoTo avr_p
            Exit Sub
        End If
tyan:
        ' This selects the indices to add: every index 1 to 256, or the odd ones 1, 3, ..., 49.
        If Form01.Option8(4).Checked = True Then
            np = 256 : nn = 1
        Else
            np = 49 : nn = 2
        End If
        For i = 1 To np Step nn
            vta(i) = vta(i) + vt(i)
            wtv(i) = wtv(i) + wt0(i)
            vav(i) = vav(i) + va0(i)
            For j = 0 To FidMax
                ita(j, i) = ita(j, i) + IT(j, i)
                wta(j, i) = wta(j, i) + WT(j, i)
                wti(i) = wti(i) + wt1(j, i)
                vrta(j, i) = vrta(j, i) + vrt(j, i)
                vai(j, i) = vai(j, i) + va1(j, i)
            Next j
        Next i
        For j = 0 To 2
            Vrms3(j) = Vrms3(j) + Vrms(j)
        Next
        For i = 0 To FidMax
            For j = 0 To 2
                Irms3(i, j) = Irms3(i, j) + Irms(i, j)
            Next
        Next

        acunt = acunt + 1
        Exit Sub
avr_p:
        ' Restarting copies indices 1 to hr, whatever Option8(4) is set to.
        For i = 1 To hr
            vta(i) = vt(i)
            wtv(i) = wt0(i)
            vav(i) = va0(i)
            ' wti starts from the sum over all feeders, as it is added up above.
            wti(i) = 0
            For j = 0 To FidMax
                ita(j, i) = IT(j, i)
                wta(j, i) = WT(j, i)
                wti(i) = wti(i) + wt1(j, i)
                vrta(j, i) = vrt(j, i)
                vai(j, i) = va1(j, i)
            Next j
        Next i

        For j = 0 To 2
            Vrms3(j) = Vrms(j)
        Next

        For i = 0 To FidMax
            For j = 0 To 2
                Irms3(i, j) = Irms(i, j)
            Next
        Next

        ' The count becomes 1 because the sums now hold a single set of data.
        acunt = 1
        Exit Sub
    End Sub
    ''' <summary>
    ''' Col goes to QBColor, so it must be in the 0 to 15 palette range. X and Y are scaled by P1WS
    ''' and P1HS to give pixel positions.
    ''' </summary>
    Public Sub cha(ByVal Col As Short, ByRef X As Short, ByRef Y As Short, ByRef pr As String)
        ' 文字列(pr)をForm03のPache1(Picture1)のグラフィック領域にプリント
        Dim bSolid As SolidBrush
        Dim g As Graphics
        g = Form03.AutoGraphics(Form03.Picture1)                       'Graphicsオブジェクトを作る
        bSolid = New SolidBrush(ColorTranslator.FromOle(QBColor(Col))) 'Brushオブジェクトを作る
        g.DrawString(pr, Form03.Font, bSolid, X * P1WS, Y * P1HS)
        ' The brush and the Graphics object are created and disposed on each call.
        bSolid.Dispose() : g.Dispose()
    End Sub
End Module
