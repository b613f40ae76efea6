''' <summary>
''' Draws hourly simulation results for one or more days on PictureBox1: temperature lines in the
''' upper band, stacked load bars in the lower band, and optional humidity and heat lines. Each
''' paint reopens the file named by Fy, reads its header, then reads 24 hourly records per day.
''' AxisDraw2 draws the frame, legend and scales once, then TempDraw runs for each shown day, with
''' Kday counting days from the first shown one. The methods pass state through shared arrays and
''' flags such as Cm, tRSH and zeta rather than parameters. Column 0 of the hourly arrays holds the
''' previous hour, so each day's first segment joins the previous day's last. The buttons close the
''' form after setting Keizoku and choosing the next form.
''' </summary>
Public Class SuccsPost2
    ''' <summary>
    ''' Set by PictureBox1_Paint to 1 for the first shown day, so (Kday - 1) * 24 * Leng is that
    ''' day's x offset from the plot's left edge at 150.
    ''' </summary>
    Dim Kday As Integer
    ''' <summary>
    ''' Pixels per hour, chosen from Nis in PictureBox1_Paint; e.g. Nis = 3 gives 18 / 3 = 6, so 144
    ''' px per day and 432 px in all.
    ''' </summary>
    Dim Leng As Single
    ''' <summary>
    ''' Number of shown days, Mendday - Mstartday + 1; it sets the plot width and, from 30 on,
    ''' switches load bars from rectangles to one-pixel lines.
    ''' </summary>
    Dim Nis As Integer
    ''' <summary>
    ''' Receives fields read only to advance through the file; their values are never used.
    ''' </summary>
    Dim dummy As String
    Dim dispText As String
    ''' <summary>
    ''' Day index of the record just read; TempDraw compares it with 1 or Kstartday to detect the
    ''' first day in the file.
    ''' </summary>
    Dim Nhi As Integer
    ''' <summary>
    ''' Fills the header labels from shared values and resets uSolp, which TempDraw reads as the
    ''' previous hour's value at the first hour it draws.
    ''' </summary>
    Private Sub SuccsPost2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = Title
        Label2.Text = Bldg
        Label3.Text = Regn
        Dim hcName As String

        ' Str puts a leading space before positive numbers, so days 3 to 5 show as 表示日 3～ 5; other
        ' modes show month/day pairs instead.
        If Hasps = "周期計算" Then
            Label4.Text = "表示日" & Str(Mstartday) & "～" & Str(Mendday)
            Select Case Jhc
                Case 1
                    hcName = "暖房"
                Case 2
                    hcName = "冷房"
                Case 3
                    hcName = "非空調"
            End Select

        Else
            Label4.Text = "表示日" & Str(startM) & "/" & Str(startD) & "～" & Str(endM) & "/" & Str(endD)
        End If
        ' Label for row 0, which AxisDraw2 reaches through RN(Nrmshow(i)) when building the
        ' legend.
        RN(0) = "外気"
        uWatp = 0
        uSolp = 0

    End Sub


    ''' <summary>
    ''' Draws one day's 24 hours at the x offset given by Kday, from the hourly arrays
    ''' PictureBox1_Paint filled for that day. Each hour draws a segment from the previous hour's
    ''' value to the current one, so column 0 or hour m - 1 must already hold the previous hour. All
    ''' three Graphics arguments are the same surface in every call here.
    ''' </summary>
    Private Sub TempDraw(ByRef g As Graphics, ByRef ojpGr As Graphics, ByRef GR As Graphics)
        Dim Kx As Integer
        Dim y As Integer
        Dim y2 As Integer
        Dim nn As Integer
        Dim ZZ As Single
        Dim hs2 As Single
        Dim Upoint As Single
        Dim Lpoint As Single
        Dim Lbase As Integer
        Dim rp As Integer
        Dim rp2 As Integer
        Dim uWat As Single
        Dim uWatp As Single

        ' Every series for hour m is drawn in this pass; column 0 of each array is never drawn
        ' itself and only serves as the previous point.
        For m = 1 To 24

            ' Rows with Nrmshow(n) < 0 are hidden here and in the legend; row 0 is included, while
            ' the dotted loops below start at 1.
            For n = 0 To Nsitu
                If Nrmshow(n) >= 0 Then
                    If J1 = "環境" Then
                        CN = Cm(n, m)
                        ' On the first hour of the first day read, column 0 has no earlier day, so
                        ' hour 1 is used as its own previous point and the segment collapses to a
                        ' dot.
                        If (m = 1 And Hasps = "周期計算" And Nhi = 1) Or (m = 1 And Hasps = "期間計算" And Nhi = Kstartday) Then
                            ZZ = Cm(n, 1)
                        Else
                            ZZ = Cm(n, 0)
                        End If
                    Else
                        CN = Cim(n, m)
                        If (m = 1 And Hasps = "周期計算" And Nhi = 1) Or (m = 1 And Hasps = "期間計算" And Nhi = Kstartday) Then
                            ZZ = Cim(n, 1)
                        Else
                            ZZ = Cim(n, 0)
                        End If
                    End If

                    ' Lbase is the y of zero and nn the pixels per degree: Jhc = 1 uses 160 and 4
                    ' px, mapping -20 to 240 and 30 to 40; the others use 8 px with 280 or 360 as
                    ' zero, matching AxisDraw2's labels at y 35 to 235.
                    If Jhc = 3 Then
                        Lbase = 280
                        nn = 8
                    ElseIf Jhc = 2 Then
                        Lbase = 360
                        nn = 8
                    Else
                        Lbase = 160
                        nn = 4
                    End If
                    ' J6 overrides the scale chosen from Jhc. AxisDraw2 applies the same override
                    ' to its labels and the dotted loops below to theirs, so all must change together.
                    If J6 = "高温" Then
                        Lbase = 360
                        nn = 8
                    End If
                    If J6 = "中温" Then
                        Lbase = 280
                        nn = 8
                    End If

                    ' With sPre = 1 this reduces to 150 + Leng * m, so Leng = 15, Kday = 1 and m =
                    ' 5 give Kx = 225 and rp = 210. At m = 24 it reads sPre(25), which is why
                    ' PictureBox1_Paint normalises index 25.
                    Kx = 150 + Leng * (m + (1 - sPre(m + 1))) + (Kday - 1) * 24 * Leng
                    rp = 150 + Leng * (m - 1 + (1 - sPre(m))) + (Kday - 1) * 24 * Leng
                    ' With the Jhc = 1 scale, CN = 20 gives y = 160 - 80 = 80.
                    y = Lbase - CN * nn

                    y2 = Lbase - ZZ * nn
                    g.DrawLine(New Pen(colorx(n), 2), Kx, y, rp, y2)
                    ' Keeps hour m as the previous point for hour m + 1. With 空気+環境 the loop
                    ' below still reads Cm(n, 0) and keeps it itself.
                    If J1 <> "空気+環境" Then Cm(n, 0) = Cm(n, m)
                    Cim(n, 0) = Cim(n, m)
                End If
            Next n ' Situation temperature
            '-----------------------------2011/9/14  组み换内容----------------------------------------------- 
            If J1 = "空気+環境" Then
                For n = 1 To Nsitu   ' Situation temperature
                    If Nrmshow(n) >= 0 Then
                        If Jhc = 1 And J6 = "" Then
                            Lbase = 160       ' 暖房
                        ElseIf (Jhc = 3 And J6 = "") Or J6 = "中温" Then
                            Lbase = 280
                        Else
                            Lbase = 360       ' 冷房
                        End If

                        CN = Cm(n, m)
                        If (m = 1 And Hasps = "周期計算" And Nhi = 1) Or (m = 1 And Hasps = "期間計算" And Nhi = Kstartday) Then
                            ZZ = Cm(n, 1)
                        Else
                            ZZ = Cm(n, 0)
                        End If
                        y = Lbase - CN * nn
                        y2 = Lbase - ZZ * nn
                        Dim pen As New Pen(colorx(n + Nsitu), 2)
                        pen.DashStyle = Drawing2D.DashStyle.Dot
                        g.DrawLine(pen, Kx, y, rp, y2)
                        Cm(n, 0) = Cm(n, m)
                    End If
                Next n ' Situation temperature
            End If
            '-----------------------------2011/9/14 
            If Nsurf > 0 And J1 <> "空気+環境" Then    ' Surface temperature
                For n = 1 To Nsurf
                    If Surfshow(n) > 0 Then
                        If Jhc = 1 And J6 = "" Then
                            Lbase = 160
                        ElseIf (Jhc = 3 And J6 = "") Or J6 = "中温" Then
                            Lbase = 280
                        Else
                            Lbase = 360
                        End If


                        CN = Cwt(n, m)
                        If (m = 1 And Hasps = "周期計算" And Nhi = 1) Or (m = 1 And Hasps = "期間計算" And Nhi = Kstartday) Then
                            ZZ = Cwt(n, 24)
                        Else
                            ZZ = Cwt(n, m - 1)
                        End If

                        Kx = 150 + Leng * m + (Kday - 1) * 24 * Leng
                        rp = 150 + Leng * (m - 1) + (Kday - 1) * 24 * Leng
                        y = Lbase - CN * nn
                        y2 = Lbase - ZZ * nn
                        Dim pen As New Pen(colorx(n + Nsitu), 1)
                        pen.DashStyle = Drawing2D.DashStyle.Dot
                        g.DrawLine(pen, Kx, y, rp, y2)

                        ' Hour 24 goes into column 0, so at m = 1 of the next day the previous
                        ' point is the last hour of this day.
                        Cwt(n, 0) = Cwt(n, 24)
                    End If
                Next n
            End If

            ' y = 280 - RH * 0.4 maps 0 to 280 and 100 to 240, the positions of the 0 and 100
            ' labels in AxisDraw2. Rows need Nrmshow(n) > 0 here, which is stricter than the
            ' temperature loop's >= 0.
            If Humidshow > 0 Then       'Humidity 
                For n = 1 To Nsitu
                    If Nrmshow(n) > 0 Then
                        If (m = 1 And Hasps = "周期計算" And Nhi = 1) Or (m = 1 And Hasps = "期間計算" And Nhi = Kstartday) Then
                            hs2 = RH(n, 24)
                        Else
                            hs2 = RH(n, m - 1)
                        End If
                        Kx = 150 + Leng * m + (Kday - 1) * 24 * Leng
                        rp = 150 + Leng * (m - 1) + (Kday - 1) * 24 * Leng
                        y = 280.0 - RH(n, m) * 0.4
                        y2 = 280.0 - hs2 * 0.4
                        g.DrawLine(New Pen(colorx(n), 1), Kx, y, rp, y2)
                        RH(n, 0) = RH(n, 24)
                    End If
                Next n
            End If

            ' Upoint is the top of the whole load bar and Lpoint the top of its lower part, per
            ' unit of tSf. Jex >= 4 stacks the outdoor terms on top of the room terms; otherwise
            ' they are subtracted from the room total. If J3 matches none of the three modes, both
            ' keep the previous hour's values, or 0 at the first hour.
            If J3 = "空調" Then
                If Jex >= 4 Then
                    Upoint = (Math.Abs(tRSH(m)) + Math.Abs(OSH(m))) / tSf
                    Upoint = Upoint + (Math.Abs(tRLH(m)) + Math.Abs(OLH(m))) / tSf
                    Lpoint = (Math.Abs(tRSH(m)) + Math.Abs(tRLH(m))) / tSf
                Else
                    Upoint = (Math.Abs(tRSH(m)) + Math.Abs(tRLH(m))) / tSf
                    Lpoint = Upoint - Math.Abs(OSH(m)) / tSf - Math.Abs(OLH(m)) / tSf
                End If
            End If
            ' tRSH = 30, tRLH = -10 and tSf = 1 give Upoint = 40 and Lpoint = 30.
            If J3 = "室内" Then
                Upoint = (Math.Abs(tRSH(m)) + Math.Abs(tRLH(m))) / tSf
                Lpoint = Math.Abs(tRSH(m)) / tSf
            End If
            If J3 = "顕熱" Then             '-----------------------------2011/9/14变更
                If Jex >= 4 Then            '-----------------------------2011/9/14
                    Upoint = (Math.Abs(tRSH(m)) + Math.Abs(OSH(m))) / tSf
                    Upoint = Upoint + (Math.Abs(tRLH(m)) + Math.Abs(OLH(m))) / tSf
                    Lpoint = (Math.Abs(tRSH(m)) + Math.Abs(OSH(m))) / tSf
                Else                        '-----------------------------2011/9/14
                    Upoint = (Math.Abs(tRLH(m)) + Math.Abs(tRSH(m))) / tSf
                    Lpoint = Math.Abs(tRSH(m)) / tSf
                End If
            End If


            ' Bars grow up from the baseline at y 480 with zeta pixels per unit, so Upoint = 40
            ' and zeta = 2 span y 400 to 480. rp2 starts each bar sPre(m) hours before the end of
            ' hour m, so a bar of width Leng * sPre(m) ends where hour m ends.
            y = 480 - Upoint * zeta
            y2 = Upoint * zeta
            rp2 = 150 + Leng * (m - sPre(m)) + (Kday - 1) * 24 * Leng

            ' From 30 days on, Leng = 30 / Nis is one pixel or less, so a vertical line at Kx
            ' replaces the rectangle; the sign of OSH(m) picks the colour.
            If Nis < 30 Then
                Dim rectangle1 As New Rectangle(rp2, y, Leng * sPre(m), y2)
                If OSH(m) > 0 Then
                    g.FillRectangle(Brushes.Thistle, rectangle1)
                Else
                    g.FillRectangle(Brushes.PowderBlue, rectangle1)
                End If

            Else
                y2 = 480 - Lpoint * zeta
                g.DrawLine(New Pen(Color.Thistle, 1), Kx, y, Kx, y2)
                If OSH(m) > 0 Then
                    g.DrawLine(New Pen(Color.Thistle, 1), Kx, y, Kx, y2)
                Else
                    g.DrawLine(New Pen(Color.PowderBlue, 1), Kx, y, Kx, y2)
                End If
            End If
            ' The lower part is drawn over the upper bar, so only the band between Lpoint and
            ' Upoint keeps the upper colour. In the example above that band is y 400 to 420, and
            ' 420 to 480 takes the colour set by the sign of tRSH(m).
            y = 480 - Lpoint * zeta
            y2 = Lpoint * zeta
            If Nis < 30 Then
                Dim rectangle2 As New Rectangle(rp2, y, Leng * sPre(m), y2)
                If tRSH(m) > 0 Then
                    g.FillRectangle(Brushes.DarkMagenta, rectangle2)
                Else
                    g.FillRectangle(Brushes.RoyalBlue, rectangle2)
                End If
            Else
                If tRSH(m) > 0 Then
                    g.DrawLine(New Pen(Color.DarkMagenta, 1), Kx, y, Kx, 480)
                Else
                    g.DrawLine(New Pen(Color.RoyalBlue, 1), Kx, y, Kx, 480)
                End If
            End If
            ' With J2 = 発生 the orange series is a step: a vertical line at Kx from the previous
            ' value to the current one, then a horizontal line back to rp. Kx and rp move one hour
            ' left, except at m = 24 for Kx and m = 1 for rp.
            If Heatshow = 1 Then
                If m < 24 Then
                    Kx = Kx - 1.0 * Leng
                End If
                If m > 1 Then
                    rp = rp - 1.0 * Leng
                End If
                If J2 = "発生" Then
                    uWat = Math.Abs(tWat(m) / tSf)
                    y = 480 - uWat * zeta
                    y2 = 480 - uWatp * zeta
                    ojpGr.DrawLine(New Pen(Color.Orange, 2), Kx, y, Kx, y2)
                    ojpGr.DrawLine(New Pen(Color.Orange, 2), Kx, y2, rp, y2)
                Else
                    ' tSWp is the previous hour's value. In 周期計算 PictureBox1_Paint seeds it with
                    ' hour 24 before each day; otherwise it carries over from the last call.
                    y = 480 - tSW(m) / tSf * zeta
                    y2 = 480 - tSWp / tSf * zeta
                    ojpGr.DrawLine(New Pen(Color.Orange, 2), Kx, y, rp, y2)

                End If
                uWatp = uWat
                tSWp = tSW(m)

                ' The pink series returns to the unshifted hour positions: tSol per unit of tSf
                ' from uSolp under 発生, otherwise tSl from tSlp.
                Kx = 150 + Leng * m + (Kday - 1) * 24 * Leng
                rp = 150 + Leng * (m - 1) + (Kday - 1) * 24 * Leng
                If J2 = "発生" Then
                    uSol = tSol(m) / tSf
                    y = 480 - uSol * zeta
                    y2 = 480 - uSolp * zeta
                Else
                    y = 480 - tSl(m) / tSf * zeta
                    y2 = 480 - tSlp / tSf * zeta
                End If
                ojpGr.DrawLine(New Pen(Color.DeepPink, 2), Kx, y, rp, y2)
                uSolp = uSol
                tSlp = tSl(m)
            End If
        Next m

    End Sub
    ''' <summary>
    ''' Draws the frame, grid, legend and axis labels, and sets zeta while it is still 0, so it must
    ''' run before TempDraw. It also fills colorx, which TempDraw indexes by n and by n + Nsitu;
    ''' those indices must stay within 0..20.
    ''' </summary>
    Private Sub AxisDraw2(ByRef g As Graphics, ByRef ojpGr As Graphics, ByRef GR As Graphics)
        Dim ypoint As Single
        Dim rightpoint As Single
        '-----------------------------2011/9/14 
        colorx(0) = Color.RoyalBlue
        colorx(1) = Color.Purple
        colorx(2) = Color.Green
        colorx(3) = Color.BlueViolet
        colorx(4) = Color.DodgerBlue
        colorx(5) = Color.Tomato
        colorx(6) = Color.CornflowerBlue
        colorx(7) = Color.Violet
        colorx(8) = Color.GreenYellow
        colorx(9) = Color.MediumSlateBlue
        colorx(10) = Color.DeepSkyBlue
        colorx(11) = Color.Orange
        colorx(12) = Color.SlateBlue
        colorx(13) = Color.Thistle
        colorx(14) = Color.Olive
        colorx(15) = Color.Gray
        colorx(16) = Color.DeepPink
        colorx(17) = Color.LightBlue
        colorx(18) = Color.LightGreen
        colorx(19) = Color.Lavender
        colorx(20) = Color.LightGray
        '-----------------------------2011/9/14

        Dim FA As Font = New Font("ＭＳ UI Gothic", 10)
        g.DrawString(J1 & "温度", FA, Brushes.Black, 25, 30)
        Dim x As Integer
        ' n counts only the shown rooms, so legend rows are packed 15 px apart from y 55 with no
        ' gaps for hidden ones.
        Dim n As Integer = 0
        For i = 0 To Nsitu   ' Situation temperature
            If Nrmshow(i) >= 0 Then
                ypoint = 55 + 15 * n
                g.DrawLine(New Pen(colorx(i), 2), 25, ypoint, 45, ypoint)
                g.DrawString(RN(Nrmshow(i)), FA, Brushes.Black, 50, ypoint - 7)
                n = n + 1
            End If
        Next i

        If Nsurf > 0 Then                  ' Surface temperature
            For i = 1 To Nsurf
                If Surfshow(i) > 0 Then
                    ' Surface rows sit in fixed slots after all Nsitu + 1 room rows, shown or not;
                    ' Nsitu = 3 and i = 1 give y = 55 + 15 * 5 = 130.
                    ypoint = 55 + 15 * (Nsitu + 1 + i)
                    Dim pen As New Pen(colorx(Nsitu + i), 1)
                    pen.DashStyle = Drawing2D.DashStyle.Dot
                    ojpGr.DrawLine(pen, 25, ypoint, 45, ypoint)
                    ojpGr.DrawString(Wname(i), FA, Brushes.Black, 50, ypoint - 7)
                End If
            Next i
        End If

        ' zeta is chosen once from Hmax and then kept: 1.6 makes 125 reach y 280, 2.66 makes 75
        ' reach about 280, and 2 makes 100 reach it. The load labels below test the same values.
        If zeta = 0 Then
            If Hmax > 100 Then
                zeta = 1.6
            ElseIf Hmax < 60 Then
                zeta = 2.66
            Else
                zeta = 2
            End If
        End If

        ' One day gets an hour scale: Leng = 15 puts grid lines at x 150, 240, 330, 420 and 510,
        ' with labels 5 px left of each line.
        If Nis = 1 Then
            Leng = 15
            rightpoint = 150 + 24 * Leng
            Dim f As Font = New Font("ＭＳ Ｐゴシック", 10)
            Dim p As Pen = New Pen(Color.Black, 1)
            For i = 0 To 24 Step 6
                ojpGr.DrawLine(p, 150 + Leng * i, 40, 150 + Leng * i, 480)

            Next i
            ojpGr.DrawRectangle(p, 150, 40, rightpoint - 150, 440)
            ojpGr.DrawString(" 0", f, Brushes.Black, 145, 490)
            ojpGr.DrawString("12", f, Brushes.Black, 325, 490)
            ojpGr.DrawString("24", f, Brushes.Black, 505, 490)
            ojpGr.DrawString(" 6", f, Brushes.Black, 235, 490)
            ojpGr.DrawString("18", f, Brushes.Black, 415, 490)
            ojpGr.DrawString("時　刻", f, Brushes.Black, 320, 510)
            If Humidshow > 0 Then

                ojpGr.DrawString("100", f, Brushes.Black, 510, 235)
                ojpGr.DrawString("  0", f, Brushes.Black, 510, 275)
                f = New Font("ＭＳ Ｐゴシック", 11, FontStyle.Bold)
                GR.DrawString("％", f, Brushes.Black, 510, 220)
                f = New Font("ＭＳ Ｐゴシック", 10)
                GR.DrawString("湿度", f, Brushes.Black, 480, 223)
            End If



        Else
            Dim f As Font = New Font("ＭＳ Ｐゴシック", 10)
            Dim p As Pen = New Pen(Color.Black, 1)
            ' For several days, one separator line is drawn at each day start, 150 + 24 * Leng *
            ' x; 周期計算 labels each line with its day number counted from Mstartday.
            rightpoint = 150 + 24 * Leng * Nis
            ojpGr.DrawRectangle(New Pen(Color.Black, 2), 150, 40, rightpoint - 150, 440)
            If Humidshow > 0 Then

                ojpGr.DrawString("100", f, Brushes.Black, rightpoint + 5, 235)
                ojpGr.DrawString("  0", f, Brushes.Black, rightpoint + 5, 275)
                f = New Font("ＭＳ Ｐゴシック", 11, FontStyle.Bold)
                GR.DrawString("％", f, Brushes.Black, rightpoint + 5, 220)
                f = New Font("ＭＳ Ｐゴシック", 10)
                GR.DrawString("湿度", f, Brushes.Black, rightpoint - 35, 223)


            End If
            For x = 0 To Nis - 1
                If Hasps = "周期計算" Then
                    ojpGr.DrawString(Str(x + Mstartday) & "日", FA, Brushes.Black, 150 + 24 * Leng * x, 490)
                End If

                ojpGr.DrawLine(p, 150 + 24 * Leng * x, 40, 150 + 24 * Leng * x, 480)
            Next x

            ' Only the first, middle and last dates are written; Nis = 26 puts the middle one at
            ' day Fix(25 / 2) = 12.
            If Hasps = "期間計算" Then
                dispText = Str(startM) & "/" & Str(startD)
                ojpGr.DrawString(dispText, FA, Brushes.Black, 150, 490)
                dispText = Str(m3) & "/" & Str(n3)
                ojpGr.DrawString(dispText, FA, Brushes.Black, 150 + 24 * Leng * Fix((Nis - 1) / 2), 490)
                dispText = Str(endM) & "/" & Str(endD)
                ojpGr.DrawString(dispText, FA, Brushes.Black, 150 + 24 * Leng * (Nis - 1), 490)
            End If
        End If
        For n = 0 To 11
            g.DrawLine(New Pen(Color.Black, 1), 150, 40 + 40 * n, 24 * Leng * Nis + 150, 40 + 40 * n)
        Next n
        Dim fnt As Font = New Font("ＭＳ Ｐゴシック", 10)
        Dim rect As Rectangle = New Rectangle(5, 285, 15, 10)
        ' Legend swatches pick colours by Jhc, while the bars pick theirs from the sign of each
        ' hour's values.
        If Jhc = 1 Then
            g.FillRectangle(Brushes.Thistle, rect)
        Else
            g.FillRectangle(Brushes.PowderBlue, rect)
        End If
        ' The upper bar band is the outdoor part under 空調 and the latent part otherwise, as the
        ' Upoint and Lpoint formulas in TempDraw give.
        If J3 = "空調" Then           '-----------------------------2011/9/14变更
            GR.DrawString("外気負荷", fnt, Brushes.Black, 25, 285)
        ElseIf J3 = "室内" Then
            GR.DrawString("室内潜熱負荷", fnt, Brushes.Black, 25, 285)
        Else
            GR.DrawString("潜熱負荷", fnt, Brushes.Black, 25, 285)
        End If
        rect = New Rectangle(5, 300, 15, 10)
        If Jhc = 1 Then
            g.FillRectangle(Brushes.DarkMagenta, rect)
        Else
            g.FillRectangle(Brushes.RoyalBlue, rect)
        End If
        If J3 = "空調" Then           '-----------------------------2011/9/14变更
            GR.DrawString("室内負荷", fnt, Brushes.Black, 25, 300)
        ElseIf J3 = "室内" Then
            GR.DrawString("室内顕熱負荷", fnt, Brushes.Black, 25, 300)
        Else
            GR.DrawString("顕熱負荷", fnt, Brushes.Black, 25, 300)
        End If
        If Heatshow = 1 Then
            GR.DrawLine(New Pen(Color.Orange, 2), 5, 320, 20, 320)
            If J2 = "発生" Then
                GR.DrawString("室内発生熱", fnt, Brushes.Black, 25, 315)
            Else
                GR.DrawString("室内放熱", fnt, Brushes.Black, 25, 315)
            End If
            GR.DrawLine(New Pen(Color.DeepPink, 2), 5, 335, 20, 335)
            GR.DrawString("透過日射放熱", fnt, Brushes.Black, 25, 330)
        End If
        fnt = New Font("ＭＳ UI Gothic", 11, FontStyle.Bold)
        GR.DrawString("℃", fnt, Brushes.Black, 152, 25)
        GR.DrawString("Wh/㎡h", fnt, Brushes.Black, 155, 305)
        fnt = New Font("ＭＳ Ｐゴシック", 10)
        '-----------------调整左边坐标单位（最大值zeta)----
        If Math.Abs(zeta - 1.6) < 0.1 Then
            GR.DrawString("125", fnt, Brushes.Black, 120, 275)
            GR.DrawString("100", fnt, Brushes.Black, 120, 315)
            GR.DrawString(" 75", fnt, Brushes.Black, 120, 355)
            GR.DrawString(" 50", fnt, Brushes.Black, 120, 395)
            GR.DrawString(" 25", fnt, Brushes.Black, 120, 435)
            GR.DrawString("  0", fnt, Brushes.Black, 120, 475)

        ElseIf Math.Abs(zeta - 2.66) < 0.1 Then
            GR.DrawString(" 75", fnt, Brushes.Black, 120, 275)
            GR.DrawString(" 60", fnt, Brushes.Black, 120, 315)
            GR.DrawString(" 45", fnt, Brushes.Black, 120, 355)
            GR.DrawString(" 30", fnt, Brushes.Black, 120, 395)
            GR.DrawString(" 15", fnt, Brushes.Black, 120, 435)
            GR.DrawString("  0", fnt, Brushes.Black, 120, 475)
        Else
            GR.DrawString("100", fnt, Brushes.Black, 120, 275)
            GR.DrawString(" 80", fnt, Brushes.Black, 120, 315)
            GR.DrawString(" 60", fnt, Brushes.Black, 120, 355)
            GR.DrawString(" 40", fnt, Brushes.Black, 120, 395)
            GR.DrawString(" 20", fnt, Brushes.Black, 120, 435)
            GR.DrawString("  0", fnt, Brushes.Black, 120, 475)
        End If
        ' Uses the same Jhc and J6 conditions as the Lbase choice in TempDraw; 中温 writes 5 at y
        ' 235, near 280 - 5 * 8 = 240.
        If (Jhc = 3 And J6 = "") Or J6 = "中温" Then
            GR.DrawString("  5", fnt, Brushes.Black, 120, 235)
            GR.DrawString(" 10", fnt, Brushes.Black, 120, 195)
            GR.DrawString(" 15", fnt, Brushes.Black, 120, 155)
            GR.DrawString(" 20", fnt, Brushes.Black, 120, 115)
            GR.DrawString(" 25", fnt, Brushes.Black, 120, 75)
            GR.DrawString(" 30", fnt, Brushes.Black, 120, 35)
        ElseIf (Jhc = 2 And J6 = "") Or J6 = "高温" Then
            GR.DrawString(" 15", fnt, Brushes.Black, 120, 235)
            GR.DrawString(" 20", fnt, Brushes.Black, 120, 195)
            GR.DrawString(" 25", fnt, Brushes.Black, 120, 155)
            GR.DrawString(" 30", fnt, Brushes.Black, 120, 115)
            GR.DrawString(" 35", fnt, Brushes.Black, 120, 75)
            GR.DrawString(" 40", fnt, Brushes.Black, 120, 35)
        Else
            GR.DrawString("-20", fnt, Brushes.Black, 120, 235)
            GR.DrawString("-10", fnt, Brushes.Black, 120, 195)
            GR.DrawString("  0", fnt, Brushes.Black, 120, 155)
            GR.DrawString(" 10", fnt, Brushes.Black, 120, 115)
            GR.DrawString(" 20", fnt, Brushes.Black, 120, 75)
            GR.DrawString(" 30", fnt, Brushes.Black, 120, 35)
        End If

        '-------------------------------------------------
        If Hasps = "期間計算" Then
            dispText = Str(m1) & "月" & Str(n1) & "日"
        Else
            Select Case Jhc
                Case 1
                    dispText = "暖房周期計算"
                Case 2
                    dispText = "冷房周期計算"
                Case 3
                    dispText = "中間期周期計算"
            End Select
            GR.DrawString(dispText, fnt, Brushes.Black, 320, 10)
        End If

    End Sub
    ''' <summary>
    ''' Opens a new SuccsPost1 and closes this form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim nForm As Form = New SuccsPost1
        nForm.Show()
        Me.Close()
    End Sub


    ''' <summary>
    ''' Sets Keizoku to 0 and closes without opening another form.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Keizoku = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any JTo outside 0..6 opens nothing, but the form still closes.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Keizoku = 1
        ' JTo picks the next calculation form (case 4 opens Calc6), and case 6 returns
        ' to the menu without continuing.
        Select Case JTo
            Case 0
                Dim newForm As Form = New Calc0
                newForm.Show()
            Case 1
                Dim newForm As Form = New Calc1
                newForm.Show()
            Case 2
                Dim newForm As Form = New Calc2
                newForm.Show()
            Case 3
                Dim newForm As Form = New Calc3
                newForm.Show()
            Case 4
                Dim newForm As Form = New Calc6
                newForm.Show()

            Case 5
                Dim newForm As Form = New Calc7
                newForm.Show()
            Case 6

                Keizoku = 0
                Dim newForm As Form = New Succsmenu
                newForm.Show()
        End Select

        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs on every repaint and rereads the whole file Fy, rebuilding the picture each time. Input
    ''' takes the next delimited field, so each dummy read must match the file layout; one field too
    ''' many or too few shifts every later value. Header counts such as Nsitu, Nsurf and Npre size
    ''' the loops that follow.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint   '--1221追加
        Dim n As Integer
        Dim fn As Integer
        Dim nn As Integer
        ' FreeFile gives an unused file number, which FileClose releases at the end of either
        ' branch.
        fn = FreeFile()

        FileOpen(fn, Fy, OpenMode.Input)
        Input(fn, Title)
        Input(fn, Bldg)
        Input(fn, dummy)
        Input(fn, Nsitu)
        Input(fn, dummy)
        Input(fn, tSf)
        Input(fn, dummy)
        Input(fn, dummy)
        Input(fn, dummy)
        Input(fn, dummy)
        Input(fn, Jex)

        Input(fn, Regn)
        Input(fn, rLati)
        Input(fn, rLong)
        Input(fn, dummy)
        Input(fn, Nsurf)
        Input(fn, dummy)


        ' Only the hour selects the sPre slot, so a later entry for the same hour replaces an
        ' earlier one.
        Input(fn, Npre)
        For n = 1 To Npre
            Input(fn, nn)
            Input(fn, Khour)
            Input(fn, tPre(nn, Khour))
            sPre(Khour) = tPre(nn, Khour)
        Next n
        ' Values at or below 0.05, including slots never set, become 1, which keeps the tRSH
        ' division and the bar widths positive. Index 25 is included for TempDraw's sPre(m + 1).
        For n = 1 To 25
            If sPre(n) > 0.05 Then
                sPre(n) = sPre(n)
            Else
                sPre(n) = 1
            End If
        Next n

        Input(fn, Hasps)

        If Hasps = "周期計算" Then
            Input(fn, dummy)
            Input(fn, Jhc)
            Input(fn, dummy)
            Input(fn, m1)
            Input(fn, dummy)
            Input(fn, n1)
            Input(fn, dummy)
            Input(fn, dummy)
            Input(fn, dummy)
            Input(fn, dummy)
            Input(fn, dummy)
            Input(fn, Ngn)
            If Ngn > 0 Then
                Input(fn, dummy)
                For i = 1 To 2 * Ngn
                    Input(fn, Etmp(i))
                Next i
            End If
        Else
            Input(fn, dummy)
            Input(fn, dummy)
            Input(fn, dummy)
            Input(fn, dummy)
            Input(fn, dummy)
            Input(fn, mm1)
            Input(fn, dummy)
            Input(fn, nn1)
            Input(fn, dummy)
            Input(fn, mm2)
            Input(fn, dummy)
            Input(fn, nn2)
            Input(fn, dummy)
            Input(fn, dummy)
            Input(fn, dummy)
            Input(fn, dummy)
        End If
        Input(fn, dummy)
        Input(fn, dummy)
        Input(fn, dummy)
        Input(fn, dummy)
        ' Blocks of 3 * Nsitu, then Nsurf, then 5 * Nsitu fields are skipped; the same shape is
        ' read again below for names.
        For n = 1 To 3
            For nn = 1 To Nsitu
                Input(fn, dummy)
            Next nn
        Next n

        If Nsurf > 0 Then
            For nn = 1 To Nsurf

                Input(fn, dummy)
            Next nn
        End If
        For n = 1 To 5
            For nn = 1 To Nsitu
                Input(fn, dummy)
            Next nn
        Next n
        Input(fn, dummy)
        Input(fn, dummy)
        Input(fn, dummy)
        Input(fn, dummy)
        Input(fn, dummy)
        Input(fn, dummy)
        Input(fn, dummy)

        ' Each pass overwrites RN(1..Nsitu), so RN ends with the names from the last of the eight
        ' passes.
        For n = 1 To 3
            For nn = 1 To Nsitu
                Input(fn, RN(nn))
            Next nn
        Next n

        If Nsurf > 0 Then
            For nn = 1 To Nsurf
                Input(fn, Wname(nn))
            Next nn
        End If
        For n = 1 To 5
            For nn = 1 To Nsitu
                Input(fn, RN(nn))
            Next nn
        Next n
        Input(fn, dummy)
        Input(fn, dummy)
        Input(fn, dummy)
        Input(fn, dummy)


        ' Leng keeps the span at 360, 432, 576 or 720 px: 15 for one day, 18 / Nis for 2 or 3
        ' days, 24 / Nis for 4 to 6, and 30 / Nis from 7; for example, 10 days give 3.
        If Hasps = "周期計算" Then
            Kday = 0
            Nis = Mendday - Mstartday + 1
            Leng = 18 / Nis
            If Nis = 1 Then
                Leng = 15
            End If
            If Nis >= 4 Then
                Leng = 24 / Nis
            End If
            If Nis >= 7 Then
                Leng = 30 / Nis
            End If

            AxisDraw2(e.Graphics, e.Graphics, e.Graphics)
            ' Days before Mstartday are read only to advance the file; Mstartday = 3 and Mendday =
            ' 5 draw days 3, 4 and 5 with Kday 1, 2 and 3.
            For Nhi = 1 To Nichi

                ' Each hourly record has 8 + 8 * Nsitu + Nsurf fields; Nsitu = 2 and Nsurf = 3
                ' give 27. The totals are summed over rooms as they are read, with each room's RSH
                ' divided by sPre(n) first.
                For n = 1 To 24
                    Input(fn, sig)
                    If n = 1 Then
                        sig1 = sig
                    End If
                    Input(fn, Cm(0, n))
                    ' The copy makes row 0 plot the same values whichever array J1 selects.
                    Cim(0, n) = Cm(0, n)
                    Input(fn, Tv(0, n))
                    Input(fn, OHumid(n))

                    For j = 1 To Nsitu
                        Input(fn, Cm(j, n))
                    Next j
                    For j = 1 To Nsitu
                        Input(fn, Cim(j, n))
                    Next j
                    For j = 1 To Nsitu
                        Input(fn, RH(j, n))
                    Next j

                    If Nsurf > 0 Then
                        For j = 1 To Nsurf
                            Input(fn, Cwt(j, n))
                        Next j
                    End If

                    tWat(n) = 0
                    For j = 1 To Nsitu
                        Input(fn, RSW(j, n))
                        tWat(n) = tWat(n) + RSW(j, n)
                    Next j
                    For j = 1 To Nsitu
                        Input(fn, RLW(j, n))
                    Next j
                    tSol(n) = 0
                    For j = 1 To Nsitu
                        Input(fn, Solr(j, n))
                        tSol(n) = tSol(n) + Solr(j, n)
                    Next j
                    tRSH(n) = 0
                    For j = 1 To Nsitu
                        Input(fn, RSH(j, n))
                        tRSH(n) = tRSH(n) + RSH(j, n) / sPre(n)
                    Next j
                    tRLH(n) = 0
                    For j = 1 To Nsitu
                        Input(fn, RLH(j, n))
                        tRLH(n) = tRLH(n) + RLH(j, n)
                    Next j
                    Input(fn, OSH(n))
                    Input(fn, OLH(n))
                    Input(fn, tSl(n))
                    Input(fn, tSW(n))
                Next n            '24 End
                CP(0) = Cm(0, 24)
                tSW(0) = 0
                ' Seeds the previous-hour values of the tSW and tSl lines with this day's hour 24.
                tSWp = tSW(24)
                tSlp = tSl(24)
                If Nhi >= Mstartday Then
                    Kday = Kday + 1
                    TempDraw(e.Graphics, e.Graphics, e.Graphics)
                End If

                If Nhi = Mendday Then Exit For
                ' Hour 24 moves into column 0 before the next day is read, so that day's first
                ' segment starts where this one ended.
                For j = 0 To Nsitu
                    Cm(j, 0) = Cm(j, 24)
                    Cim(j, 0) = Cim(j, 24)
                    RH(j, 0) = RH(j, 24)
                Next j
                If Nsurf > 0 Then
                    For j = 1 To Nsurf
                        Cwt(j, 0) = Cwt(j, 24)
                    Next j
                End If
            Next Nhi
            FileClose(fn)
        Else
            Kday = 0
            ' A range across the year end is unwrapped: 350 to 10 becomes 350 to 375, so Nis = 26.
            If Mstartday > Mendday Then
                Mendday = Mendday + 365
            End If
            Nis = Mendday - Mstartday + 1
            Leng = 18 / Nis
            If Nis = 1 Then
                Leng = 15
            End If
            If Nis >= 4 Then
                Leng = 24 / Nis
            End If
            If Nis >= 7 Then
                Leng = 30 / Nis
            End If
            AxisDraw2(e.Graphics, e.Graphics, e.Graphics)
            ' Starts at Kstartday, the same day TempDraw's first-day test uses; days before
            ' Mstartday are read but not drawn.
            For Nhi = Kstartday To Mendday

                If Nhi = Mstartday Then
                    sig2 = sig1
                End If
                sig1 = "計算月日＝" & sig2 & "～" & sig1
                For n = 1 To 24
                    Input(fn, sig)
                    If n = 1 Then
                        sig1 = sig
                    End If
                    Input(fn, Cm(0, n))
                    Cim(0, n) = Cm(0, n)
                    Input(fn, Tv(0, n))
                    Input(fn, OHumid(n))

                    For j = 1 To Nsitu
                        Input(fn, Cm(j, n))
                    Next j
                    For j = 1 To Nsitu
                        Input(fn, Cim(j, n))
                    Next j
                    For j = 1 To Nsitu
                        Input(fn, RH(j, n))
                    Next j

                    If Nsurf > 0 Then
                        For j = 1 To Nsurf
                            Input(fn, Cwt(j, n))
                        Next j
                    End If

                    tWat(n) = 0
                    For j = 1 To Nsitu
                        Input(fn, RSW(j, n))

                        tWat(n) = tWat(n) + RSW(j, n)
                    Next j
                    For j = 1 To Nsitu
                        Input(fn, RLW(j, n))
                    Next j
                    tSol(n) = 0
                    For j = 1 To Nsitu
                        Input(fn, Solr(j, n))
                        tSol(n) = tSol(n) + Solr(j, n)
                    Next j
                    tRSH(n) = 0
                    For j = 1 To Nsitu
                        Input(fn, RSH(j, n))
                        tRSH(n) = tRSH(n) + RSH(j, n) / sPre(n)
                    Next j
                    tRLH(n) = 0
                    For j = 1 To Nsitu
                        Input(fn, RLH(j, n))
                        tRLH(n) = tRLH(n) + RLH(j, n)
                    Next j
                    Input(fn, OSH(n))
                    Input(fn, OLH(n))
                    Input(fn, tSl(n))
                    Input(fn, tSW(n))
                Next n            '24 End
                CP(0) = Cm(0, 24)

                If Nhi >= Mstartday Then
                    Kday = Kday + 1
                    TempDraw(e.Graphics, e.Graphics, e.Graphics)
                End If

                If Nhi = Mendday Then Exit For
                For j = 0 To Nsitu
                    Cm(j, 0) = Cm(j, 24)
                    Cim(j, 0) = Cim(j, 24)
                    RH(j, 0) = RH(j, 24)
                Next j
                If Nsurf > 0 Then
                    For j = 1 To Nsurf
                        Cwt(j, 0) = Cwt(j, 24)
                    Next j
                End If

            Next Nhi

            FileClose(fn)
        End If

    End Sub
End Class
