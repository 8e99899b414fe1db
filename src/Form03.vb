''' <summary>
''' Runs the measurement screen: the two drop-downs set the display mode (pfdt) and the feeder
''' channel (FedCh), and the timer starts the measurement loop once fom03go is set. Drawing takes
''' 640×400 coordinates and scales them by P1WS and P1HS, which Load sets from Picture1's size, so
''' Load must run before any drawing. F3_Lin draws each line or box onto Picture1's bitmap through
''' AutoGraphics.
''' </summary>
Friend Class Form03
    Inherits System.Windows.Forms.Form

    '測定画面

    Private Sub Form03_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        ' 描画は640×400の座標で行い、Picture1の大きさに合わせて拡大縮小する
        P1WS = Picture1.Width / 640
        P1HS = Picture1.Height / 400
        Combo2.Items.Clear()
        For i = 0 To FidMax
            ' Str puts a space before positive numbers and Mid strips it, so i = 0 gives "F-1".
            Combo2.Items.Add("F-" & Mid(Str(i + 1), 2))
        Next i
        Combo2.SelectedIndex = FedCh
        ' Selecting item 0 raises Combo1's handler, so pfdt starts at 1.
        Combo1.SelectedIndex = 0
    End Sub

    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        ' 1:歪み率グラフ 2～5:表 6～8:波形 9:ベクトル
        pfdt = Combo1.SelectedIndex + 1
    End Sub

    Private Sub Combo2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.SelectedIndexChanged
        FedCh = Combo2.SelectedIndex
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Form02のＯＫで fom03go が立ったら測定ループを開始する
        If Not fom03go Then Exit Sub
        ' Clearing the flag and stopping the timer first keeps later ticks from starting a second
        ' loop.
        fom03go = False
        Timer1.Enabled = False
        If Q(2) = 4 Then
            Main_Loop3M()
        Else
            Main_loop()
        End If
    End Sub

    Public Function AutoGraphics(ByVal picSource As PictureBox) As Graphics
        If picSource.Image Is Nothing Then
            ' The bitmap is created only when missing, so successive drawing calls build up on one
            ' image.
            picSource.Image = New Bitmap(picSource.ClientRectangle.Width, picSource.ClientRectangle.Height)
        End If
        Return Graphics.FromImage(picSource.Image)
    End Function

    Public Sub F3_Lin(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal Dr_S As Short, ByVal col As Short, Optional ByVal BF As String = "")
        ' 線を引く。"B"は枠、"BF"は塗りつぶした箱で、そのときx2,y2は幅と高さ(負も可)
        Dim g As Graphics = AutoGraphics(Picture1)
        Dim p As New Pen(ColorTranslator.FromOle(QBColor(col)))
        ' Dr_S is used as a DashStyle value, where 0 is solid.
        p.DashStyle = Dr_S
        If BF = "B" Or BF = "BF" Then
            ' Negative sizes flip the box, so x1 = 50 and x2 = -10 give a left edge of 40 and a
            ' width of 10 before scaling.
            Dim r As New RectangleF(Math.Min(x1, x1 + x2) * P1WS, Math.Min(y1, y1 + y2) * P1HS, Math.Abs(x2) * P1WS, Math.Abs(y2) * P1HS)
            If BF = "BF" Then
                g.FillRectangle(New SolidBrush(p.Color), r)
            Else
                g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height)
            End If
        Else
            g.DrawLine(p, x1 * P1WS, y1 * P1HS, x2 * P1WS, y2 * P1HS)
        End If
        g.Dispose()
    End Sub

End Class
