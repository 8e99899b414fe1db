' Shows harmonic measurement results on Form03 in a view chosen by fqd. Codes 2 to 5 fill two
' tables, with odd harmonic orders in Grid01 and even orders in Grid02, showing voltage, current,
' distortion or phase per order. Codes 6 to 8 pass ymg to fkpr and fhpr. Code 9 draws phase
' vectors for eight selected orders. Any other code draws bar charts of voltage distortion,
' current distortion and phase angle. All values come from module-level arrays indexed by harmonic
' order up to hr, and current arrays are also indexed by the channel FedCh. Picture1 gets a blank
' bitmap on every call, before any view is built.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module Module1
    ''' <summary>
    ''' fqd is only read here; 2 to 5 select a table, 6 to 9 a special drawing, anything else the
    ''' charts.
    ''' </summary>
    Public Sub Data_print(ByRef fqd As Short)
        Dim i02 As Short
        Dim i03 As Short
        Dim i04 As Short
        Dim i05 As Short
        Dim i06 As Short
        Dim i09 As Short
        Dim i10 As Short
        Dim i11 As Short
        Dim i12 As Short
        Dim i13 As Short
        Dim i14 As Short
        Dim i15 As Short
        Dim j As Short
        Dim k As Short

        Dim fx, fx1, fy, fy0, fy1 As Single
        Dim FQTS As String

        Dim X(5) As Single
        Dim Y(5) As Single
        Dim CenterA, Num As Single

        Dim i16 As Short


        ' The old bitmap is disposed before it is replaced, and the new one takes the box's
        ' current size.
        If Form03.Picture1.Image IsNot Nothing Then Form03.Picture1.Image.Dispose()
        Form03.Picture1.Image = New System.Drawing.Bitmap(Form03.Picture1.Width, Form03.Picture1.Height)

        ' Setting the fundamental's distortion entries to 100 makes order 1 read 100.0% in the
        ' distortion columns.
        If fqd > 1 And fqd < 6 Then
            vh(1) = 100
            Ih(FedCh, 1) = 100
            ' Both grids stay hidden while their columns and rows are rebuilt and are shown again
            ' once filled.
            Form03.Grid01.Visible = False
            Form03.Grid02.Visible = False

            If fqd = 5 Then
                ' Setting ColumnCount to 1 drops columns left from a previous call and keeps the
                ' one column for the order label. The five Adds then give six columns, which the
                ' alignment loop 0 to 5 covers exactly.
                Form03.Grid01.ColumnCount = 1
                Form03.Grid01.Columns.Add("T1", "電圧")
                Form03.Grid01.Columns.Add("T2", "位相角")
                Form03.Grid01.Columns.Add("T3", "電流")
                Form03.Grid01.Columns.Add("T4", "位相角")
                Form03.Grid01.Columns.Add("T5", "位相差")
                Form03.Grid02.ColumnCount = 1
                Form03.Grid02.Columns.Add("T1", "電圧")
                Form03.Grid02.Columns.Add("T2", "位相角")
                Form03.Grid02.Columns.Add("T3", "電流")
                Form03.Grid02.Columns.Add("T4", "位相角")
                Form03.Grid02.Columns.Add("T5", "位相差")
                For i05 = 0 To 5
                    Form03.Grid01.Columns(i05).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Form03.Grid02.Columns(i05).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Next
            ElseIf fqd = 2 Then
                Form03.Grid01.ColumnCount = 1
                Form03.Grid01.Columns.Add("T1", "電圧")
                Form03.Grid01.Columns.Add("T2", "歪み率")
                Form03.Grid01.Columns.Add("T3", "電流")
                Form03.Grid01.Columns.Add("T4", "歪み率")
                Form03.Grid01.Columns.Add("T5", "位相差")
                Form03.Grid02.ColumnCount = 1
                Form03.Grid02.Columns.Add("T1", "電圧")
                Form03.Grid02.Columns.Add("T2", "歪み率")
                Form03.Grid02.Columns.Add("T3", "電流")
                Form03.Grid02.Columns.Add("T4", "歪み率")
                Form03.Grid02.Columns.Add("T5", "位相差")
                For i05 = 0 To 5
                    Form03.Grid01.Columns(i05).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Form03.Grid02.Columns(i05).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Next
            ElseIf fqd = 3 Then
                ' Per-phase views have four columns, the order plus three phases, matching the
                ' loop 0 to 3.
                Form03.Grid01.ColumnCount = 1
                Form03.Grid01.Columns.Add("T1", "電圧１")
                Form03.Grid01.Columns.Add("T2", "電圧２")
                Form03.Grid01.Columns.Add("T3", "電圧３")
                Form03.Grid02.ColumnCount = 1
                Form03.Grid02.Columns.Add("T1", "電圧１")
                Form03.Grid02.Columns.Add("T2", "電圧２")
                Form03.Grid02.Columns.Add("T3", "電圧３")
                For i05 = 0 To 3
                    Form03.Grid01.Columns(i05).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Form03.Grid02.Columns(i05).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Next
            ElseIf fqd = 4 Then
                Form03.Grid01.ColumnCount = 1
                Form03.Grid01.Columns.Add("T1", "電流１")
                Form03.Grid01.Columns.Add("T2", "電流２")
                Form03.Grid01.Columns.Add("T3", "電流３")
                Form03.Grid02.ColumnCount = 1
                Form03.Grid02.Columns.Add("T1", "電流１")
                Form03.Grid02.Columns.Add("T2", "電流２")
                Form03.Grid02.Columns.Add("T3", "電流３")
                For i05 = 0 To 3
                    Form03.Grid01.Columns(i05).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Form03.Grid02.Columns(i05).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Next
            End If

            ' Odd and even orders share row numbers. With hr = 50 there are 26 rows: orders 1 to
            ' 49 fill Grid01 rows 0 to 24, and orders 2 to 50 fill Grid02 rows 0 to 24.
            Form03.Grid01.RowCount = hr \ 2 + 1
            Form03.Grid02.RowCount = hr \ 2 + 1

            For i12 = 1 To hr
                ' (i12 + 1) \ 2 - 1 puts orders 1 and 2 on row 0, orders 3 and 4 on row 1, and so
                ' on; the parity of i12 picks the grid.
                i15 = (i12 + 1) \ 2 - 1
                If i12 Mod 2 = 0 Then
                    Form03.Grid02(0, i15).Value = VB6.Format(i12, "##次")
                    If fqd = 2 Then
                        ' vh and Ih hold percent values, and the % format multiplies by 100.
                        ' Dividing by 100 first means a stored 3.2 shows as 3.2%.
                        Form03.Grid02(1, i15).Value = VB6.Format(vt(i12), "####0.0V")
                        Form03.Grid02(2, i15).Value = VB6.Format(vh(i12) / 100, "#0.0%")
                        Form03.Grid02(3, i15).Value = VB6.Format(IT(FedCh, i12), "####0.0A")
                        Form03.Grid02(4, i15).Value = VB6.Format(Ih(FedCh, i12) / 100, "##0.0%")
                        Form03.Grid02(5, i15).Value = VB6.Format(Rt(FedCh, i12), "##0ﾟ")
                    ElseIf fqd = 3 Then
                        For i05 = 0 To 2
                            Form03.Grid02(i05 + 1, i15).Value = VB6.Format(VDt(i12, i05), "####0.0V")
                        Next
                    ElseIf fqd = 4 Then
                        For i05 = 0 To 2
                            Form03.Grid02(i05 + 1, i15).Value = VB6.Format(IDt(FedCh, i12, i05), "####0.0A")
                        Next
                    ElseIf fqd = 5 Then
                        Form03.Grid02(1, i15).Value = VB6.Format(vt(i12), "####0.0V")
                        ' Code 5 shows the absolute phase angles, rt0 for voltage and rt1 for
                        ' current, next to their difference Rt.
                        Form03.Grid02(2, i15).Value = VB6.Format(rt0(i12), "##0ﾟ")
                        Form03.Grid02(3, i15).Value = VB6.Format(IT(FedCh, i12), "####0.0A")
                        Form03.Grid02(4, i15).Value = VB6.Format(rt1(FedCh, i12), "##0ﾟ")
                        Form03.Grid02(5, i15).Value = VB6.Format(Rt(FedCh, i12), "##0ﾟ")
                    End If
                Else
                    Form03.Grid01(0, i15).Value = VB6.Format(i12, "##次")
                    If fqd = 2 Then
                        Form03.Grid01(1, i15).Value = VB6.Format(vt(i12), "####0.0V")
                        Form03.Grid01(2, i15).Value = VB6.Format(vh(i12) / 100, "#0.0%")
                        Form03.Grid01(3, i15).Value = VB6.Format(IT(FedCh, i12), "####0.0A")
                        Form03.Grid01(4, i15).Value = VB6.Format(Ih(FedCh, i12) / 100, "##0.0%")
                        Form03.Grid01(5, i15).Value = VB6.Format(Rt(FedCh, i12), "##0ﾟ")
                    ElseIf fqd = 3 Then
                        For i05 = 0 To 2
                            Form03.Grid01(i05 + 1, i15).Value = VB6.Format(VDt(i12, i05), "####0.0V")
                        Next
                    ElseIf fqd = 4 Then
                        For i05 = 0 To 2
                            Form03.Grid01(i05 + 1, i15).Value = VB6.Format(IDt(FedCh, i12, i05), "####0.0A")
                        Next
                    ElseIf fqd = 5 Then
                        Form03.Grid01(1, i15).Value = VB6.Format(vt(i12), "####0.0V")
                        Form03.Grid01(2, i15).Value = VB6.Format(rt0(i12), "##0ﾟ")
                        Form03.Grid01(3, i15).Value = VB6.Format(IT(FedCh, i12), "####0.0A")
                        Form03.Grid01(4, i15).Value = VB6.Format(rt1(FedCh, i12), "##0ﾟ")
                        Form03.Grid01(5, i15).Value = VB6.Format(Rt(FedCh, i12), "##0ﾟ")
                    End If
                End If
            Next

            If fqd >= 2 And fqd <= 4 Then
                ' Row hr \ 2 of Grid02 is always the row after the last even order: for hr = 49
                ' the even orders end at row 23, so the total goes in row 24.
                i15 = hr \ 2
                Form03.Grid02(0, i15).Value = "総合"
                If fqd = 2 Then
                    Form03.Grid02(1, i15).Value = VB6.Format(vht, "####0.0V")
                    ' vht / vt(1) is a plain ratio that the % format scales, so 5 over 100 shows
                    ' as 5.0%.
                    Form03.Grid02(2, i15).Value = VB6.Format(vht / vt(1), "#0.0%")
                    Form03.Grid02(3, i15).Value = VB6.Format(iht(FedCh), "####0.0A")
                    Form03.Grid02(4, i15).Value = VB6.Format(iht(FedCh) / IT(FedCh, 1), "##0.0%")
                    Form03.Grid02(5, i15).Value = VB6.Format(rht(FedCh), "##0ﾟ")
                ElseIf fqd = 3 Then
                    For i05 = 0 To 2
                        Form03.Grid02(i05 + 1, i15).Value = VB6.Format(VTotal(i05), "####0.0V")
                    Next
                ElseIf fqd = 4 Then
                    For i05 = 0 To 2
                        Form03.Grid02(i05 + 1, i15).Value = VB6.Format(ITotal(FedCh, i05), "####0.0A")
                    Next
                End If
            Else
                ' For code 5 this row holds no totals, so columns 0 to 3 are blanked.
                For i05 = 0 To 3
                    i15 = hr \ 2
                    Form03.Grid02(i05, i15).Value = ""
                Next
            End If

            If fqd >= 2 And fqd <= 4 Then
                ' Grid01 gains one row at index hr \ 2 + 1 for RMS values. Code 2 shows the
                ' average of the three phases in this row.
                Form03.Grid01.RowCount = hr \ 2 + 2
                i15 = hr \ 2 + 1
                Form03.Grid01(0, i15).Value = "実効値"
                i15 = hr \ 2 + 1
                If fqd = 2 Then
                    Form03.Grid01(1, i15).Value = VB6.Format((Vrms(0) + Vrms(1) + Vrms(2)) / 3, "####0.0V")
                    Form03.Grid01(2, i15).Value = ""
                    Form03.Grid01(3, i15).Value = VB6.Format((Irms(FedCh, 0) + Irms(FedCh, 1) + Irms(FedCh, 2)) / 3, "####0.0A")
                    Form03.Grid01(4, i15).Value = ""
                    Form03.Grid01(5, i15).Value = ""
                ElseIf fqd = 3 Then
                    For i05 = 0 To 2
                        Form03.Grid01(i05 + 1, i15).Value = VB6.Format(Vrms(i05), "####0.0V")
                    Next
                ElseIf fqd = 4 Then
                    For i05 = 0 To 2
                        Form03.Grid01(i05 + 1, i15).Value = VB6.Format(Irms(FedCh, i05), "####0.0A")
                    Next
                End If
            Else
                ' Code 5 keeps the original row count, so no RMS row appears.
                Form03.Grid01.RowCount = hr \ 2 + 1
            End If

            If fqd >= 2 And fqd <= 4 Then
                ' Grid02 gains the matching last row for total distortion. Code 2 leaves this row
                ' blank.
                Form03.Grid02.RowCount = hr \ 2 + 2
                i15 = hr \ 2 + 1
                Form03.Grid02(0, i15).Value = "全歪"
                i15 = hr \ 2 + 1
                If fqd = 2 Then
                    Form03.Grid02(1, i15).Value = ""
                    Form03.Grid02(2, i15).Value = ""
                    Form03.Grid02(3, i15).Value = ""
                    Form03.Grid02(4, i15).Value = ""
                    Form03.Grid02(5, i15).Value = ""
                ElseIf fqd = 3 Then
                    For i05 = 0 To 2
                        ' The distortion is sqrt(RMS² − fundamental²). A True comparison converts
                        ' to -1, so the factor is 0 when the RMS is below the fundamental and 1
                        ' otherwise. In the first case the square root of a negative is avoided
                        ' and the cell shows the RMS itself. For example, RMS 101 with fundamental
                        ' 100 gives sqrt(201) ≈ 14.2.
                        Form03.Grid02(i05 + 1, i15).Value = VB6.Format(Math.Sqrt(Vrms(i05) ^ 2 - VDt(1, i05) ^ 2 * ((Vrms(i05) - VDt(1, i05) < 0) + 1)), "####0.0V")
                    Next
                ElseIf fqd = 4 Then
                    For i05 = 0 To 2
                        ' This is the same guarded sqrt(RMS² − fundamental²) applied to each phase
                        ' current of channel FedCh.
                        Form03.Grid02(i05 + 1, i15).Value = VB6.Format(Math.Sqrt(Irms(FedCh, i05) ^ 2 - IDt(FedCh, 1, i05) ^ 2 * ((Irms(FedCh, i05) - IDt(FedCh, 1, i05) < 0) + 1)), "####0.0A")
                    Next
                End If
            Else
                Form03.Grid02.RowCount = hr \ 2 + 1
            End If

            Form03.Grid01.Visible = True
            Form03.Grid02.Visible = True
        Else
            'データ表示  --------------------------------------------------------------
            Form03.Grid01.Visible = False
            Form03.Grid02.Visible = False

            ' Code 8 runs fkpr first and then fhpr.
            If fqd = 6 Then
                fkpr(ymg)
            ElseIf fqd = 7 Then
                fhpr(ymg)
            ElseIf fqd = 8 Then
                fkpr(ymg)
                fhpr(ymg)
            ElseIf fqd = 9 Then
                ' Draws eight vector diagrams in four columns. i06 is 2, 6, 12 and 18, and k is
                ' one below and one above it, so orders 1, 3, 5, 7, 11, 13, 17 and 19 appear.
                j = 50
                F03_Col = 3
                For i11 = 0 To 3
                    If i11 = 0 Then
                        i06 = 2
                    Else
                        i06 = i11 * 6
                    End If
                    For i13 = 0 To 1
                        If i13 = 0 Then
                            k = i06 - 1
                        Else
                            k = i06 + 1
                        End If

                        '位相差バー表示
                        For i02 = 0 To k0
                            ' When Q(2) is 4, each voltage is taken relative to phase 2 by
                            ' subtracting its components, so phase 2 itself becomes zero.
                            If Q(2) = 4 Then
                                X(i02 * 2) = AV(i02, k) - AV(2, k)
                                Y(i02 * 2) = bV(i02, k) - bV(2, k)
                            Else
                                X(i02 * 2) = AV(i02, k)
                                Y(i02 * 2) = bV(i02, k)
                            End If
                            X(i02 * 2 + 1) = aI(FedCh, i02, k)
                            Y(i02 * 2 + 1) = bI(FedCh, i02, k)
                        Next
                        ' Diagram centres are at x 110, 238, 366 and 494. The lower order of each
                        ' pair is drawn at y 250 and the higher one at y 100.
                        i10 = i11 * 128 + 110
                        i14 = -i13 * 150 + 250
                        vectol(X, Y, CenterA, k0, i10, i14, Q, j)

                        F03_Col = 0
                        ' Str adds a leading space before positive numbers, so the label reads
                        ' like " 5次".
                        cha(F03_Col, (i11 * 16 + 10) * 8, (12 + i13 * 10) * 15, Str(k) & "次")
                    Next
                Next

                'V&I 表示
                F03_Col = 10 : cha(F03_Col, 584, 256, "V1")
                F03_Col = 11 : cha(F03_Col, 608, 256, "I1")
                ' The second voltage/current legend pair appears only when more than one phase
                ' exists (k0 > 0). The third pair appears only when Q(2) is 2 or 4.
                If k0 > 0 Then
                    F03_Col = 12 : cha(F03_Col, 584, 272, "V2")
                    F03_Col = 13 : cha(F03_Col, 608, 272, "I2")
                End If
                If Q(2) = 2 Or Q(2) = 4 Then
                    F03_Col = 8 : cha(F03_Col, 584, 288, "V3")
                    F03_Col = 6 : cha(F03_Col, 608, 288, "I3")
                End If

                Form03.Picture1.Refresh()
            Else
                ' Left column: Grprint's voltage distortion chart above the high-order voltage
                ' chart for orders 50 to 99. Right column: GrIprint's current chart above the
                ' phase angle chart for orders 1 to 49.
                F03_Col = 0
                fx = 50
                fy = 165
                FQTS = "電圧歪み率(%)"
                Grprint(fx, fy, FQTS, vhm, vh)

                fx = 50 : fy = 340
                F03_Col = 0 : cha(F03_Col, fx + 100, fy - 155, "高次電圧歪み率(%)")
                ' With "B", the last two numbers are a width and a height: a 250 by 130 frame
                ' rising from the baseline fy.
                Form03.F3_Lin(fx, fy, 250, -130, F03_Ds, F03_Col, "B")

                ' Picks the y-axis top fy1 and step fx1 from the peak Hvhm. The first rule rounds
                ' up to the next multiple of 10, so 23 gives top 30 with step 10, and 7 gives top
                ' 10 with step 2. The later Ifs are cumulative, each smaller threshold overriding
                ' the one before: 0.3 passes both < 1 and < 0.5 and ends with top 0.5 and step
                ' 0.1.
                fy1 = (Hvhm \ 10 + 1) * 10

                If fy1 = 10 Then
                    fx1 = 2
                Else
                    fx1 = 10
                End If
                If Hvhm < 5 Then
                    fx1 = 1
                    fy1 = 5
                End If
                If Hvhm < 1 Then
                    fx1 = 0.2
                    fy1 = 1
                End If
                If Hvhm < 0.5 Then
                    fx1 = 0.1
                    fy1 = 0.5
                End If
                If Hvhm < 0.2 Then
                    fx1 = 0.05
                    fy1 = 0.2
                End If
                If Hvhm < 0.1 Then
                    fx1 = 0.02
                    fy1 = 0.1
                End If
                If Hvhm < 0.05 Then
                    fx1 = 0.01
                    fy1 = 0.05
                End If

                ' F03_Ds is 2 while tick lines are drawn and returns to 0 for the bars. Each line
                ' sits at fy - Num / fy1 * 130, so 0 is on the baseline and fy1 is at the top of
                ' the frame.
                F03_Ds = 2
                For Num = 0 To fy1 Step fx1
                    i16 = -Num / fy1 * 130 + fy
                    cha(F03_Col, fx - 40, i16 - 15, Str(Num))
                    Form03.F3_Lin(fx, i16, fx + 250, i16, F03_Ds, 8, "")
                Next

                F03_Ds = 0
                For Num = 50 To 99
                    ' Bars use the same fy1 scale, and a negative height draws upward from the
                    ' baseline. Order 50 sits at fx + 5 and order 99 at fx + 250. Even orders are
                    ' 2 wide in colour 12 and odd orders 4 wide in colour 1, each centred by
                    ' subtracting half its width.
                    i16 = -vh(Num) / fy1 * 130
                    If Num Mod 2 = 0 Then
                        i09 = 0 : i03 = 2 : F03_Col = 12
                    Else
                        i09 = 1 : i03 = 4 : F03_Col = 1
                    End If
                    Form03.F3_Lin(fx + (Num - 49) * 5 - i03 / 2, fy, i03, i16, F03_Ds, F03_Col, "BF")
                    ' A guide line is drawn wherever Num + 1 is a multiple of 6, that is orders
                    ' 53, 59 and so on up to 95. Mid(Str(Num), 2) strips the leading space that
                    ' Str adds.
                    If (Num + 1) Mod 6 = 0 Then
                        F03_Col = 0 : F03_Ds = 2
                        Form03.F3_Lin(fx + (Num - 49) * 5, fy, fx + (Num - 49) * 5, fy - 130, F03_Ds, 8, "")
                        F03_Ds = 0
                        If i04 = 0 Then
                            cha(F03_Col, fx + (Num - 49) * 5 - 6, fy - 10, Mid(Str(Num), 2))
                        End If
                    End If
                Next


                ' The current charts are skipped when the total harmonic current exceeds five
                ' times the fundamental. The tiny addend keeps the division finite when the
                ' fundamental is zero; then any nonzero total exits. Leaving here also skips the
                ' Picture1.Refresh at the end.
                If iht(FedCh) / (IT(FedCh, 1) + 0.00000000000000000001) > 5 Then
                    Exit Sub
                End If

                'ACM
                F03_Col = 0
                fx = 370
                fy = 165
                FQTS = "電流歪み率(%)"
                GrIprint(fx, fy, FQTS, Ihm(FedCh))


                fx = 370 : fy = 340
                F03_Col = 0 : cha(F03_Col, fx + 100, fy - 155, "位　相　角(ﾟ)")
                Form03.F3_Lin(fx, fy, 250, -130, F03_Ds, F03_Col, "B")

                ' The phase axis spans 360 units with lines every 90, labelled Num - 180. That
                ' puts -180 on the baseline, 0 at the middle (fy - 65) and 180 at the top.
                fy1 = 360
                F03_Ds = 2
                For Num = 0 To fy1 Step 90
                    i16 = -Num / fy1 * 130 + fy
                    cha(F03_Col, fx - 50, i16 - 15, Str(Num - 180))
                    Form03.F3_Lin(fx, i16, fx + 250, i16, F03_Ds, 8, "")
                Next

                F03_Ds = 0
                For Num = 1 To 49
                    ' Each bar starts at the 0° line. A positive angle gives a negative i16, so
                    ' the bar rises by |i16| above fy - 65; a negative angle draws down from
                    ' there. An angle of 90° rises about 32 units.
                    i16 = -Rt(FedCh, Num) / 360 * 130
                    ' Angles above 45 or below -135 are drawn in colour 12; all others use colour
                    ' 1.
                    If Rt(FedCh, Num) > 45 Or Rt(FedCh, Num) < -135 Then
                        F03_Col = 12
                    Else
                        F03_Col = 1
                    End If
                    If i16 < 0 Then fy0 = fy - 65 + i16 Else fy0 = fy - 65
                    ' 2 / (7 - (Num Mod 2) * 6) is half the bar width. It is 2 for odd orders,
                    ' giving bars 4 wide, and 2/7 for even orders, giving bars about 0.57 wide.
                    Form03.F3_Lin(fx + Num * 5 - 2 / (7 - (Num Mod 2) * 6), fy0, 2 * (2 / (7 - (Num Mod 2) * 6)), Math.Abs(i16), F03_Ds, F03_Col, "BF")
                    If (Num + 1) Mod 6 = 0 Then
                        F03_Col = 0 : F03_Ds = 2
                        ' Guide lines and labels fall on orders 5, 11 and so on up to 47, where
                        ' Num + 1 is a multiple of 6.
                        Form03.F3_Lin(fx + Num * 5, fy, fx + Num * 5, fy - 130, F03_Ds, 8, "")
                        F03_Ds = 0
                        If i04 = 0 Then
                            cha(F03_Col, fx + Num * 5 - 6, fy - 10, Mid(Str(Num), 2))
                        End If
                    End If
                Next

                ' Reached only when the current-ratio check above did not exit, so the finished
                ' chart is shown.
                Form03.Picture1.Refresh()
                i04 = 0
            End If
        End If
    End Sub
End Module
