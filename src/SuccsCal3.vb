''' <summary>
''' Runs a multi-room heat and moisture simulation and writes hourly or daily results to the file
''' named by CoeffCom.Fy. It works either as one day repeated nissu times or as a calendar range of
''' days read from weather files. The Load handler picks the mode and Result1 writes the header.
''' Each recorded day then runs clear3, the weather read with AllSet, Solar and GroundTemp (range
''' mode only), then TempCalc, then result2 or result3. TempCalc solves the room balances through
''' GausCalc and the moisture balance through TransAbs, HumidCalc, TransRH and clearRH. Nearly all
''' state lives in CoeffCom and in this form's arrays, and it carries over from one day to the next.
''' </summary>
Public Class SuccsCal3
    Dim strMessage As String
    Dim strtitle As String
    Dim intReturn As String


    ''' <summary>
    ''' Relative path of the holiday list, read once in range mode: Load skips three leading items,
    ''' then keeps every third item as a day number.
    ''' </summary>
    Dim Holidayfile As String = "../../Calcdat\祝日03.txt"
    ''' <summary>
    ''' Holiday day numbers, stored from index 1 in file order. AllSet compares indices 1 to 25
    ''' against CoeffCom.nisu, and slots never filled stay 0.
    ''' </summary>
    Dim iHoliday(25) As Integer

    Dim michi As Integer
    Dim bee As Double
    Dim sg As Single
    Dim AF As Single
    Dim SGX As Single
    Dim SGY As Single
    Dim Xsd As Single
    Dim Xsu As Single
    Dim Ysd As Single
    Dim Ysu As Single
    Dim wid As String
    Dim Xwi As Single
    Dim Sxy As Single
    Dim Ysu1 As Single
    Dim Ysu2 As Single
    Dim KD As Integer
    Dim PTA As Integer
    Dim xx1 As Integer
    Dim xx2 As Integer
    Dim yy1 As Integer
    Dim yy2 As Integer
    Dim y0 As Integer
    Dim RHp As Single
    ''' <summary>
    ''' Per-room work arrays indexed by room number. WS and WL are set by Oqupant. HH and LH receive
    ''' the room sensible and latent load that TempCalc solves. OHH and OLL receive the share moved
    ''' to outdoor air. HK and HJ collect wall terms, and VK and VCK collect ventilation terms for
    ''' the matrix.
    ''' </summary>
    Dim WS(20), WSp(100), WL(20), HH(20), LH(20), OHH(20), OLL(20), HJ(20), HK(20), VK(20), VCK(20) As Single
    ''' <summary>
    ''' Heat flow of each wall k, computed after a substep's solve settles; it feeds tSW, tSl and
    ''' the wall temperature Cwt.
    ''' </summary>
    Dim WH(1100) As Single
    ''' <summary>
    ''' idr(i) = 1 means both temperature rates of the node are unknowns of the solve and no load is
    ''' taken; 0 means the room is held and its load HH is solved instead, or that the node's rate
    ''' is already known.
    ''' </summary>
    Dim idr(500) As Integer
    ''' <summary>
    ''' Substeps per hour, Int(1 / dt); for example dt = 0.25 gives 4.
    ''' </summary>
    Dim Kaisu As Integer
    Dim V As Single
    ''' <summary>
    ''' Per-node rates: after a substep C becomes CP + A * dt and CI becomes CIP + Ai * dt. tempe
    ''' keeps the last set value taken from the schedule.
    ''' </summary>
    Dim A(1100), Ai(1100), tempe(1100) As Single
    ''' <summary>
    ''' Label for how room i treats outdoor air in the current substep. TempCalc compares it with
    ''' fixed Japanese strings, so any label text must match them exactly.
    ''' </summary>
    Dim sign(20) As String
    Dim Cx As Single
    ''' <summary>
    ''' Schedule column of RHum that TransAbs reads for room i. It is reset to kjz each substep and
    ''' moved to kz or kz + 3 when the intermediate-season check pulls a room back.
    ''' </summary>
    Dim kj(20) As Integer
    ''' <summary>
    ''' Value read from the weather line; AllSet tests it for 1 and 7 to choose the day type.
    ''' </summary>
    Dim k1, kan As Integer
    ''' <summary>
    ''' Run extremes of room temperature. They start at -100 and 100 so any real value replaces
    ''' them, and Rmax and Rmin keep the name of the room that set each one.
    ''' </summary>
    Dim Tmax As Single
    Dim Tmin As Single
    Dim Rmax As String
    Dim Rmin As String
    Dim dummy As String
    ''' <summary>
    ''' Preheat ramp of each room for the current hour: jPre counts positive partial values before
    ''' the hour, and iPre adds the run of full-hour values after it.
    ''' </summary>
    Dim iPre(20), jPre(20) As Integer
    ''' <summary>
    ''' DLt1 is DLt + DDt + WS for a room. Half of it goes to the room's extra node and the other
    ''' half enters the air balance through VCK.
    ''' </summary>
    Dim DLt1(50), DLt2(50), DLt24(50) As Single

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Runs the whole calculation in the Load event, so the form first appears after every day has
    ''' been computed and written. JTo up to 3 selects periodic mode (one day repeated); higher
    ''' values select range mode over calendar days. Keizoku = 0 marks a fresh start. Button3 sets
    ''' it to 1, and then initial values, the header and the warm-up are skipped.
    ''' </summary>
    Private Sub SuccsCal3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i, iday As Integer
        Dim fileNo As Integer
        ' File number used for the holiday list in range mode.
        fileNo = FreeFile()

        Label1.Text = CoeffCom.Bldg & CoeffCom.Title & "(" & CoeffCom.Regn & ")"
        Label2.Text = "計算実施中！"
        Label3.Text = "しばらくお待ちください。"

        ' m1/n1 restart from m11/n11. In period mode each weather read overwrites them with the
        ' file's month/day, and GroundTemp follows that date.
        CoeffCom.m1 = CoeffCom.m11 : CoeffCom.n1 = CoeffCom.n11
        ' ck1 and ck2 collect warnings raised inside TempCalc. "-" means none, and the warning
        ' labels below are hidden for any check still at "-".
        CoeffCom.ck1 = "-" : CoeffCom.ck2 = "-"
        If CoeffCom.JTo <= 3 Then
            CoeffCom.Hasps = "周期計算"
            If CoeffCom.Keizoku = 0 Then
                ' Outdoor node 0 starts at hour 24, so the first hour ramps from the end of the
                ' same daily cycle.
                CoeffCom.CP(0) = CoeffCom.Temp(0, 1, 24) : CoeffCom.CIP(0) = CoeffCom.Temp(0, 1, 24)
                ' Starting room temperatures depend on Jhc. In heating, rooms with JTs 0 or 2
                ' start at 18 and others at 10, and CP and CIP always get the same value.
                For i1 = 1 To CoeffCom.Nsitu Step 1
                    Select Case CoeffCom.Jhc
                        Case 1
                            If CoeffCom.JTs(i1) = 0 Or CoeffCom.JTs(i1) = 2 Then
                                CoeffCom.CP(i1) = 18.0 : CoeffCom.CIP(i1) = 18.0
                            Else
                                CoeffCom.CP(i1) = 10.0 : CoeffCom.CIP(i1) = 10.0
                            End If
                        Case 2
                            CoeffCom.CP(i1) = 25.0 : CoeffCom.CIP(i1) = 25.0
                        Case 3
                            CoeffCom.CP(i1) = 20.0 : CoeffCom.CIP(i1) = 20.0
                    End Select
                Next i1
                ' Result1 overwrites the output file with the header; result2 and result3 only
                ' append, so it must run before the day loop.
                Result1()
            End If

            ' Hmax starts at 100, so hours whose summed absolute loads stay below 100 never raise
            ' it.
            CoeffCom.Hmax = 100 : Tmax = -100 : Tmin = 100

            ' Each pass reuses CP, CIP and the wall response terms left by the pass before it, so
            ' the output shows how the repeated day settles over nissu passes.
            For iday = 1 To CoeffCom.nissu Step 1
                ' Daily averages and sums must be zero before TempCalc adds the day's 24 hours
                ' into them.
                clear3()
                CoeffCom.ck1 = "-" : CoeffCom.ck2 = "-"
                TempCalc()
                ' Nichi counts passes and appears as the day label in result2 and result3.
                CoeffCom.Nichi = CoeffCom.Nichi + 1
                ' "日々" writes one daily row through result3; any other value writes 24 hourly rows
                ' through result2.
                If CoeffCom.J7 = "日々" Then
                    result3()
                Else
                    result2()
                End If
            Next iday

            ' Format with "0.#" returns a string with at most one decimal, which is converted back
            ' to Single; for example 27.46 becomes 27.5 and 27.0 becomes 27.
            Tmax = Format(Tmax, "0.#") : Tmin = Format(Tmin, "0.#")

            ' Hmax from result2 is divided by tSf and truncated; for example 25400 / 1000 = 25.4
            ' and Int keeps 25.
            CoeffCom.Hmax = Int(CoeffCom.Hmax / CoeffCom.tSf)
            Label4.Text = "最高温度；" & Rmax & " " & Tmax & "℃　最低温度；" & Rmin & " " & Tmin & "℃  Hmax=" & CoeffCom.Hmax
            ' Only ck1 and ck2 are reset in this form. ck3, ck4 and ck5 keep whatever they held
            ' before, so their labels show any warning set earlier.
            If CoeffCom.ck1 <> "-" Then
                Label5.Text = "注意!" & CoeffCom.ck1
            Else
                Label5.Visible = False
            End If
            If CoeffCom.ck2 <> "-" Then
                Label6.Text = "注意!" & CoeffCom.ck2
            Else
                Label6.Visible = False
            End If
            If CoeffCom.ck3 <> "-" Then
                Label7.Text = "注意!" & CoeffCom.ck3
            Else
                Label7.Visible = False
            End If
            If CoeffCom.ck4 <> "-" Then
                Label8.Text = "注意!" & CoeffCom.ck4
            Else
                Label8.Visible = False
            End If
            If CoeffCom.ck5 <> "-" Then
                Label9.Text = "注意!" & CoeffCom.ck5
            Else
                Label9.Visible = False
            End If
        Else
            ' Ndays(month) plus the day gives the day numbers used as nisu; the wrap below runs
            ' them up to 365. For example start 120 and end 150 give hikazu = 31.
            CoeffCom.Kstartday = CoeffCom.Ndays(CoeffCom.mm1) + CoeffCom.nn1
            CoeffCom.Kendday = CoeffCom.Ndays(CoeffCom.mm2) + CoeffCom.nn2
            CoeffCom.hikazu = CoeffCom.Kendday - CoeffCom.Kstartday + 1

            If CoeffCom.Keizoku = 0 Then
                ' Opened for input at a relative path, so the working folder decides which file is
                ' found.
                FileOpen(fileNo, Holidayfile, OpenMode.Input)

                ' Three header items are discarded. After that each record has three items, and
                ' only the third, the day number, is kept.
                Input(fileNo, dummy)
                Input(fileNo, dummy)
                Input(fileNo, dummy)
                ' i counts records from 1, so the first holiday goes to iHoliday(1).
                i = 0
                Do Until EOF(fileNo)
                    i = i + 1
                    Input(fileNo, dummy)
                    Input(fileNo, dummy)
                    Input(fileNo, iHoliday(i))
                Loop

                FileClose(fileNo)

                ' As in periodic mode, node 0 starts from the hour-24 outdoor value.
                CoeffCom.CP(0) = CoeffCom.Temp(0, 1, 24) : CoeffCom.CIP(0) = CoeffCom.Temp(0, 1, 24)
                Result1()

                ' The extremes are reset before the warm-up, so the label below reports warm-up
                ' values.
                Tmax = -100 : Tmin = 100
                ' The warm-up simulates the first day of the range, so its weather block is read.
                CoeffCom.nisu = CoeffCom.Kstartday

                ' JTo = 4 reads the .has format with 3-character fields; other values read the
                ' .hasH format with 4-character fields.
                If CoeffCom.JTo = 4 Then
                    has_DataRead()
                Else
                    hasH_DataRead()
                End If

                ' AllSet needs k1 and Jhc from the weather read just made, so the read must come
                ' first.
                AllSet()

                ' Solar takes the m1 and n1 just read from the weather line.
                CoeffCom.Solar(CoeffCom.m1, CoeffCom.n1)

                ' Warm-up: the first day runs nissu times without clear3 or output, so rooms and
                ' walls start the recorded run from a settled state.
                For iday = 1 To CoeffCom.nissu
                    TempCalc()
                Next iday

                Tmax = Format(Tmax, "0.#") : Tmin = Format(Tmin, "0.#")
                Label4.Text = "最高温度；" & Rmax & " " & Tmax & "℃　最低温度；" & Rmin & " " & Tmin & "℃"

                strMessage = "本計算を実行しますか?"
                strtitle = "問い合わせメッセージ"
                intReturn = MsgBox(strMessage, MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, strtitle)
                ' Cancel opens the menu, closes this form and stops the run.
                If intReturn = vbCancel Then
                    Dim formx As Form
                    formx = New Succsmenu
                    formx.Show()
                    Me.Close()
                    Exit Sub
                End If
            End If

            ' When the start month comes after the end month, the range crosses the year end: days
            ' Kstartday to 365 run first, then 1 to Kendday. For example 335 and 31 give 31 + 31 =
            ' 62 days.
            If CoeffCom.mm1 <= CoeffCom.mm2 Then
                For iday = CoeffCom.Kstartday To CoeffCom.Kendday Step 1

                    clear3()

                    ' nisu selects the weather block to read and is the value matched against the
                    ' holiday list.
                    CoeffCom.nisu = iday

                    If CoeffCom.JTo = 4 Then
                        has_DataRead()
                    Else
                        hasH_DataRead()
                    End If

                    AllSet()
                    ' Solar and GroundTemp use m1 and n1 from the weather line, so they must
                    ' follow the read. GroundTemp runs only when there are ground-contact rooms.
                    CoeffCom.Solar(CoeffCom.m1, CoeffCom.n1)
                    If CoeffCom.Ngn > 0 Then
                        CoeffCom.GroundTemp(CoeffCom.m1, CoeffCom.n1)
                    End If

                    TempCalc()

                    If CoeffCom.J7 = "日々" Then
                        result3()
                    Else
                        result2()
                    End If

                Next iday
            Else
                ' First part of a year-crossing range, up to day 365.
                For iday = CoeffCom.Kstartday To 365 Step 1

                    clear3()

                    CoeffCom.nisu = iday

                    If CoeffCom.JTo = 4 Then
                        has_DataRead()
                    Else
                        hasH_DataRead()
                    End If

                    AllSet()
                    CoeffCom.Solar(CoeffCom.m1, CoeffCom.n1)
                    If CoeffCom.Ngn > 0 Then
                        CoeffCom.GroundTemp(CoeffCom.m1, CoeffCom.n1)
                    End If

                    TempCalc()

                    If CoeffCom.J7 = "日々" Then
                        result3()
                    Else
                        result2()
                    End If

                Next iday
                ' Second part of a year-crossing range, from day 1 to the end day.
                For iday = 1 To CoeffCom.Kendday

                    clear3()

                    CoeffCom.nisu = iday

                    If CoeffCom.JTo = 4 Then
                        has_DataRead()
                    Else
                        hasH_DataRead()
                    End If

                    AllSet()
                    CoeffCom.Solar(CoeffCom.m1, CoeffCom.n1)
                    If CoeffCom.Ngn > 0 Then
                        CoeffCom.GroundTemp(CoeffCom.m1, CoeffCom.n1)
                    End If

                    TempCalc()

                    If CoeffCom.J7 = "日々" Then
                        result3()
                    Else
                        result2()
                    End If

                Next iday
            End If
        End If
        ' Reached only after all days are computed, unless Cancel was chosen above.
        ProgressBar1.Value = 100
        Label2.Text = "計算が終了しました。！"
        Label3.Text = "計算結果をファイルへ出力しました。"

        Me.BringToFront()
    End Sub

    '
    Sub has_DataRead()
        '
        Dim Dfile As String = "../../has-Data\" & CoeffCom.Regn & ".has"

        Dim i, j, nq As Integer
        Dim dum As Single
        j = (CoeffCom.nisu - 1) * 7 + 1
        '　データの読み込み
        Using reader As New System.IO.StreamReader(Dfile)
            nq = 1
            Do While Not reader.EndOfStream
                Dim line As String = reader.ReadLine()
                If nq = j Then
                    For i = 1 To 24
                        ' Each hour is a 3-character field at column 3i - 2, divided by 10 and
                        ' offset by 50; for example "623" gives 62.3 - 50 = 12.3.
                        CoeffCom.Temp(0, 1, i) = (Val(Mid(line, i * 3 - 2, 3)) / 10.0 - 50)
                    Next i
                    ' Month, day and k1 sit after the 24 hourly fields. This m1 and n1 replace the
                    ' values Load set at the start.
                    CoeffCom.m1 = Val(Mid(line, 75, 2)) : CoeffCom.n1 = Val(Mid(line, 77, 2))
                    k1 = Val(Mid(line, 79, 1))
                    ' Jhc defaults to 3. It becomes 1 when nisu is on or before NheatEnd or after
                    ' NheatStart, which covers a heating period across the year end. It becomes 2
                    ' inside the cooling window, and the cooling test comes last, so it wins when
                    ' both match.
                    CoeffCom.Jhc = 3
                    If CoeffCom.nisu <= CoeffCom.NheatEnd Or CoeffCom.nisu > CoeffCom.NheatStart Then
                        CoeffCom.Jhc = 1
                    End If
                    If CoeffCom.nisu >= CoeffCom.NcoolStart And CoeffCom.nisu <= CoeffCom.NcoolEnd Then
                        CoeffCom.Jhc = 2
                    End If
                End If

                If nq = j + 1 Then
                    For i = 1 To 24
                        ' Second line: OHumid keeps the value divided by 10, and Ft turns it into
                        ' vapour pressure by dum * 760 / (dum + 622); for example 10 gives 7600 /
                        ' 632, about 12.0.
                        dum = (Val(Mid(line, i * 3 - 2, 3)) / 10.0)
                        CoeffCom.OHumid(i) = dum
                        CoeffCom.Ft(i) = dum * 760 / (dum + 622)      '絶対湿度から蒸気圧へ変換
                    Next i
                End If
                If nq = j + 2 Then
                    For i = 1 To 24
                        ' The third and fourth lines are divided by 0.86 into Dn and Sh; the Exit
                        ' Do after the fourth ends the scan.
                        CoeffCom.Dn(i) = Val(Mid(line, i * 3 - 2, 3)) / 0.86
                    Next i
                End If
                If nq = j + 3 Then
                    For i = 1 To 24
                        CoeffCom.Sh(i) = Val(Mid(line, i * 3 - 2, 3)) / 0.86
                    Next i
                    Exit Do
                End If
                nq = nq + 1
            Loop
        End Using
    End Sub
    '
    Sub hasH_DataRead()

        Dim Dfile As String = "../../hasH-Data\" & CoeffCom.Regn & "_Si.hasH"
        Dim i, j, nq As Integer
        Dim dum As Single

        j = (CoeffCom.nisu - 1) * 7 + 2
        '　データの読み込み
        Using reader As New System.IO.StreamReader(Dfile)
            nq = 1
            Do While Not reader.EndOfStream
                Dim line As String = reader.ReadLine()

                'jが外気温時刻別
                If nq = j Then
                    For i = 1 To 24
                        ' For example "0125" gives 12.5.
                        CoeffCom.Temp(0, 1, i) = (Val(Mid(line, i * 4 - 3, 4)) / 10.0)
                    Next i
                    ' Month, day and k1 follow the 96 characters of hourly data.
                    CoeffCom.m1 = Val(Mid(line, 99, 2)) : CoeffCom.n1 = Val(Mid(line, 101, 2))
                    k1 = Val(Mid(line, 103, 1))
                    CoeffCom.Jhc = 3
                    ' Same season rule as has_DataRead: the cooling test comes last and wins.
                    If CoeffCom.nisu <= CoeffCom.NheatEnd Or CoeffCom.nisu > CoeffCom.NheatStart Then
                        CoeffCom.Jhc = 1
                    End If
                    If CoeffCom.nisu >= CoeffCom.NcoolStart And CoeffCom.nisu <= CoeffCom.NcoolEnd Then
                        CoeffCom.Jhc = 2
                    End If
                End If
                If nq = j + 1 Then
                    For i = 1 To 24
                        dum = (Val(Mid(line, i * 4 - 3, 4)) / 10.0)
                        CoeffCom.OHumid(i) = dum
                        CoeffCom.Ft(i) = dum * 760 / (dum + 622)      '絶対湿度から蒸気圧へ変換
                    Next i
                End If
                If nq = j + 2 Then
                    For i = 1 To 24
                        CoeffCom.Dn(i) = Val(Mid(line, i * 4 - 3, 4)) * 2.78
                    Next i
                End If
                If nq = j + 3 Then
                    For i = 1 To 24
                        CoeffCom.Sh(i) = Val(Mid(line, i * 4 - 3, 4)) * 2.78
                    Next i
                    Exit Do
                End If

                nq = nq + 1
            Loop
        End Using
    End Sub


    ''' <summary>
    ''' Picks the day type kz, the schedule column kjz and the ventilation offset kvz for the
    ''' current day. kjz is kz for heating, kz + 3 for cooling and 0 for the intermediate season, so
    ''' heating schedules use columns 1 to 3 and cooling ones 4 to 6. kvz steps by 5 per day type
    ''' because TempCalc reads inter-room flows at kvz + 1 to kvz + 4 and outdoor air at kvz + 5.
    ''' </summary>
    Sub AllSet()
        Dim i, nfile As Integer
        ' Jclas = 0, which Result1 labels day-of-week input, classifies days by k1 and holidays;
        ' other values, labelled season input, classify by Jhc.
        If CoeffCom.Jclas = 0 Then
            Select Case CoeffCom.kzz
                ' A single day type: the schedule column follows only Jhc, and the ventilation
                ' offset stays 0.
                Case 0 '1日平日（外気冷房なし）
                    CoeffCom.kz = 1
                    Select Case CoeffCom.Jhc
                        Case 1
                            CoeffCom.kjz = 1
                        Case 2
                            CoeffCom.kjz = 4
                        Case 3
                            CoeffCom.kjz = 0
                    End Select
                    CoeffCom.kvz = 0
                Case 1 '外気冷房
                    CoeffCom.kz = 1
                    ' k1 of 1 or 7, or a holiday match, gives day type 2, and the holiday search
                    ' stops at the first match. For example k1 = 7 with Jhc = 2 gives kz = 2, kjz
                    ' = 5, kvz = 5.
                    If k1 = 1 Then
                        CoeffCom.kz = 2
                    End If
                    If k1 = 7 Then
                        CoeffCom.kz = 2
                    End If
                    For i = 1 To 25
                        If CoeffCom.nisu = iHoliday(i) Then
                            CoeffCom.kz = 2
                            Exit For
                        End If
                    Next i

                    Select Case CoeffCom.Jhc
                        Case 1
                            CoeffCom.kjz = CoeffCom.kz
                        Case 2
                            CoeffCom.kjz = CoeffCom.kz + 3
                        Case 3
                            CoeffCom.kjz = 0
                    End Select
                    Select Case CoeffCom.kz
                        Case 1
                            CoeffCom.kvz = 0
                        Case 2
                            CoeffCom.kvz = 5
                        Case 3
                            CoeffCom.kvz = 10
                    End Select
                Case 2 '外気冷房と外気導入を分離
                    ' Three day types: k1 = 1 and holidays give 3 and k1 = 7 gives 2, so the two
                    ' k1 values get separate schedules.
                    CoeffCom.kz = 1
                    If k1 = 1 Then
                        CoeffCom.kz = 3
                    End If
                    If k1 = 7 Then
                        CoeffCom.kz = 2
                    End If
                    For i = 1 To 25
                        If CoeffCom.nisu = iHoliday(i) Then
                            CoeffCom.kz = 3
                            Exit For
                        End If
                    Next i
                    Select Case CoeffCom.Jhc
                        Case 1
                            CoeffCom.kjz = CoeffCom.kz
                        Case 2
                            CoeffCom.kjz = CoeffCom.kz + 3
                        Case 3
                            CoeffCom.kjz = 0
                    End Select
                    Select Case CoeffCom.kz
                        Case 1
                            CoeffCom.kvz = 0
                        Case 2
                            CoeffCom.kvz = 5
                        Case 3
                            CoeffCom.kvz = 10
                    End Select
            End Select
        Else
            ' Season input: the day type follows Jhc rather than the calendar, with kz = 2 in
            ' cooling and in the intermediate season.
            Select Case CoeffCom.kzz
                Case 0
                    If CoeffCom.Jhc = 1 Then
                        CoeffCom.kz = 1 : CoeffCom.kjz = 1 : CoeffCom.kvz = 0
                    End If
                    If CoeffCom.Jhc = 2 Then
                        CoeffCom.kz = 2 : CoeffCom.kjz = 4 : CoeffCom.kvz = 5
                    End If
                    If CoeffCom.Jhc = 3 Then
                        CoeffCom.kz = 2 : CoeffCom.kjz = 0 : CoeffCom.kvz = 5
                    End If
                Case 1
                    ' Days with k1 of 1 or 7, or holidays, are found as above and then moved to
                    ' day type 3 with offset 10. Other days use type 1 in heating and type 2
                    ' otherwise.
                    CoeffCom.kz = 1
                    If k1 = 1 Then
                        CoeffCom.kz = 2
                    End If
                    If k1 = 7 Then
                        CoeffCom.kz = 2
                    End If
                    For i = 1 To 25
                        If CoeffCom.nisu = iHoliday(i) Then
                            CoeffCom.kz = 2
                            Exit For
                        End If
                    Next i
                    Select Case CoeffCom.Jhc
                        Case 1
                            If CoeffCom.kz = 2 Then
                                CoeffCom.kz = 3 : CoeffCom.kjz = 2 : CoeffCom.kvz = 10
                            Else
                                CoeffCom.kz = 1 : CoeffCom.kjz = 1 : CoeffCom.kvz = 0
                            End If
                        Case 2
                            If CoeffCom.kz = 2 Then
                                CoeffCom.kz = 3 : CoeffCom.kjz = 5 : CoeffCom.kvz = 10
                            Else
                                CoeffCom.kz = 2 : CoeffCom.kjz = 4 : CoeffCom.kvz = 5
                            End If
                        Case 3
                            If CoeffCom.kz = 2 Then
                                CoeffCom.kz = 3 : CoeffCom.kjz = 0 : CoeffCom.kvz = 10
                            Else
                                CoeffCom.kz = 2 : CoeffCom.kjz = 0 : CoeffCom.kvz = 5
                            End If
                    End Select
            End Select
        End If

        'ファイルのクローズ
        FileClose(nfile)
    End Sub
    '
    Sub GausCalc()

        ' Solves the nx-by-nx system in CoeffCom.BB, with the right-hand side in column nx + 1, by
        ' Gauss-Jordan elimination without row swaps; afterwards column nx + 1 holds the solution.
        ' Each pivot BB(i, i) must be non-zero when reached. Example: rows [2, 0, 4] and [1, 4,
        ' 10] become [1, 0, 2] and [0, 4, 8], then [0, 1, 2], giving 2 and 2.
        Dim i, j, k As Integer
        Dim r As Single

        For i = 1 To CoeffCom.nx
            For j = 1 To CoeffCom.nx + 1
                If i <> j Then
                    CoeffCom.BB(i, j) = CoeffCom.BB(i, j) / CoeffCom.BB(i, i)
                End If
            Next j
            ' The pivot becomes 1 only after the other entries of the row have been divided by its
            ' old value.
            CoeffCom.BB(i, i) = 1
            For k = 1 To CoeffCom.nx
                If k <> i Then
                    ' r is read before the row update, because BB(k, i) itself changes inside the
                    ' loop.
                    r = CoeffCom.BB(k, i)
                    For j = 1 To CoeffCom.nx + 1
                        CoeffCom.BB(k, j) = CoeffCom.BB(k, j) - CoeffCom.BB(i, j) * r
                    Next j
                End If
            Next k
        Next i
    End Sub
    '
    Sub TransAbs()

        ' Turns humidity into vapour density Hv. Outdoors it uses OHumid / 1000, the pressure p =
        ' Hw * 1013.25 / (0.622 + Hw) and 0.2167 * p / (T + 273.15). Rooms with Jch = 0 use the
        ' scheduled RH and the saturation pressure 6.1078 * 10^(7.5T / (T + 237.3)) at CI. For
        ' example CI = 20 and RH 50 give ps of about 23.4 and Hv of about 0.0086.
        Dim ps As Single

        CoeffCom.Hw(0) = CoeffCom.OHumid(CoeffCom.Khour) / 1000
        CoeffCom.Hv(0) = 0.2167 * (CoeffCom.Hw(0) * 1013.25 / (0.622 + CoeffCom.Hw(0)) / (CoeffCom.C(0) + 273.15))
        For i1 = 1 To CoeffCom.Nsitu Step 1
            If CoeffCom.Jch(i1) = 0 Then
                ps = 6.1078 * 10 ^ (7.5 * CoeffCom.CI(i1) / (CoeffCom.CI(i1) + 237.3))
                ' The RHum column comes from kj(i), so the schedule chosen in TempCalc takes
                ' effect here; rooms with Jch = 1 keep Hv from the humidity solve.
                CoeffCom.RH(i1, CoeffCom.Khour) = CoeffCom.RHum(i1, kj(i1), CoeffCom.Khour)
                CoeffCom.Hv(i1) = 0.2167 * ps / (CoeffCom.CI(i1) + 273.15) * CoeffCom.RH(i1, CoeffCom.Khour) / 100
            End If
        Next i1
    End Sub
    '
    Sub HumidCalc()

        ' Builds the moisture balance only for rooms with Jch = 1, numbered 1 to Nrh in room order
        ' through p and q, so a matrix index need not equal the room number. The diagonal collects
        ' flows from outdoors, VoL and every room. The right-hand side collects outdoor moisture,
        ' occupant moisture WL / 670, VoL times the previous Hvp, and moisture from Jch = 0 rooms
        ' whose Hv is known.
        Dim i, j, p, q As Integer
        p = 0
        For i = 1 To CoeffCom.Nsitu Step 1
            ' Outdoor air counts only for rooms labelled outdoor-air cooling or combined, or with
            ' JTs = 2. In heating and cooling it is reduced by Coex(Jex), and Vx(i) is added.
            If sign(i) = "外気冷房" Or sign(i) = "外気合算" Or CoeffCom.JTs(i) = 2 Then
                If CoeffCom.Jex = 0 Then
                    CoeffCom.Vo(i) = 0
                Else
                    CoeffCom.Vo(i) = Val(CoeffCom.DVent(i, CoeffCom.kvz + 5, CoeffCom.Khour))
                End If
                If CoeffCom.JBldg = 0 Then
                    CoeffCom.Vo(i) = CoeffCom.Vo(i) * CoeffCom.Sf(i)
                End If
                If CoeffCom.Jhc <= 2 Then CoeffCom.Vo(i) = CoeffCom.Vo(i) * (1 - CoeffCom.Coex(CoeffCom.Jex)) + CoeffCom.Vx(i)
            Else
                CoeffCom.Vo(i) = 0
            End If
            ' q restarts for each row and advances over Jch = 1 rooms in the same order as p, so
            ' BB(p, q) lands in room j's column.
            q = 0
            If CoeffCom.Jch(i) = 1 Then
                p = p + 1
                CoeffCom.BB(p, p) = CoeffCom.Vz(i, 0) + CoeffCom.VoL(i) + CoeffCom.Vo(i)
                CoeffCom.BB(p, CoeffCom.Nrh + 1) = (CoeffCom.Vz(i, 0) + CoeffCom.Vo(i)) * CoeffCom.Hv(0) + WL(i) / 670 + CoeffCom.VoL(i) * CoeffCom.Hvp(i)
                For j = 1 To CoeffCom.Nsitu Step 1
                    CoeffCom.BB(p, p) = CoeffCom.BB(p, p) + (CoeffCom.Vz(i, j) + CoeffCom.Vo(i))

                    If CoeffCom.Jch(j) = 1 Then
                        q = q + 1
                        If i <> j Then CoeffCom.BB(p, q) = -(CoeffCom.Vz(i, j) + CoeffCom.Vo(i))
                    Else
                        CoeffCom.BB(p, CoeffCom.Nrh + 1) = CoeffCom.BB(p, CoeffCom.Nrh + 1) + (CoeffCom.Vz(i, j) + CoeffCom.Vo(i)) * CoeffCom.Hv(j)
                    End If
                Next j
            End If
        Next i
    End Sub
    '
    Sub TransRH()

        ' Reads the solved Hv from column Nrh + 1 in the same Jch = 1 order HumidCalc used, and
        ' inverts the TransAbs formula into RH; for example Hv 0.0086 at 20 gives about 50. RH is
        ' then held within 8 to 95.
        Dim p As Integer
        p = 0
        For i1 = 1 To CoeffCom.Nsitu Step 1
            If CoeffCom.Jch(i1) = 1 Then
                p = p + 1
                CoeffCom.Hv(i1) = CoeffCom.BB(p, CoeffCom.Nrh + 1)
                CoeffCom.Ps = 6.1078 * 10 ^ (7.5 * CoeffCom.CI(i1) / (CoeffCom.CI(i1) + 237.3))
                CoeffCom.RH(i1, CoeffCom.Khour) = CoeffCom.Hv(i1) * (CoeffCom.CI(i1) + 273.15) / 0.2167 / CoeffCom.Ps * 100
                If CoeffCom.RH(i1, CoeffCom.Khour) > 95 Then
                    CoeffCom.RH(i1, CoeffCom.Khour) = 95
                End If
                If CoeffCom.RH(i1, CoeffCom.Khour) < 8 Then
                    CoeffCom.RH(i1, CoeffCom.Khour) = 8
                End If
            End If
        Next i1
    End Sub
    '
    Sub clearRH()

        ' Keeps each room's Hv as Hvp, the previous value that the next HumidCalc and latent load
        ' use.
        For i1 = 1 To CoeffCom.Nsitu Step 1
            CoeffCom.Hvp(i1) = CoeffCom.Hv(i1)
        Next i1
    End Sub
    '
    '出力関連
    '
    Sub Result1()

        ' Writes the output file header and overwrites any existing file: titles, building data,
        ' preheat entries and mode settings, then two header rows. The column groups in those rows
        ' must match the value order written by result2 and result3.
        Dim fileNo, i, j As Integer
        Dim line1, line2, line3 As String
        fileNo = FreeFile()
        FileOpen(fileNo, CoeffCom.Fy, OpenMode.Output)
        ' line1 is reused: first as the input-type label, then for the preheat list and the season
        ' name.
        If CoeffCom.Jclas = 0 Then line1 = "曜日" Else line1 = "季節"
        Select Case CoeffCom.Jex
            Case 0
                line2 = "取入外気なし"
            Case 1
                line2 = "熱回収なし換気扇"
            Case 2
                line2 = "顕熱回収型換気扇"
            Case 3
                line2 = "全熱回収型換気扇"
            Case 4
                line2 = "静止式熱回収型外調機"
            Case 5
                line2 = "回転式熱回収型外調機"
        End Select

        If CoeffCom.J4 = "忠実" Then
            line3 = "条件に忠実計算"
        Else
            line3 = "負荷調整・再計算"
        End If

        WriteLine(fileNo, CoeffCom.Title)
        WriteLine(fileNo, CoeffCom.Bldg)
        WriteLine(fileNo, "室数=", CoeffCom.Nsitu, "延床面積=", CoeffCom.tSf, "入力区分=", line1, "換気方式=", line2, CoeffCom.Jex)

        WriteLine(fileNo, CoeffCom.Regn, CoeffCom.rLati, CoeffCom.rLong)
        WriteLine(fileNo, "表面数=", CoeffCom.Nsurf)

        ' Preheat entries are schedule values strictly between 0 and 1 at hours 0 to 23. Each one
        ' adds room, hour and value to line1 and raises Npre. In range mode kjz is set to 1 here
        ' and stays so until AllSet assigns it.
        CoeffCom.Npre = 0 : line1 = ""
        For i = 1 To CoeffCom.Nsitu Step 1
            If CoeffCom.Hasps = "期間計算" Then CoeffCom.kjz = 1
            For j = 1 To 24
                If CoeffCom.Temp(i, CoeffCom.kjz, j - 1) > 0 And CoeffCom.Temp(i, CoeffCom.kjz, j - 1) < 1 Then
                    CoeffCom.Npre = CoeffCom.Npre + 1
                    line1 = line1 & ", " & Str(i) & "," & Str(j) & "," & Str(CoeffCom.Temp(i, CoeffCom.kjz, j - 1))
                End If
            Next j
        Next i

        ' PrintLine writes the text without the quotes WriteLine adds, so the list stays plain
        ' comma-separated values.
        line1 = "予熱ﾃﾞｰﾀ, " & Str(CoeffCom.Npre) & line1
        PrintLine(fileNo, line1)
        WriteLine(fileNo, CoeffCom.Hasps)
        If CoeffCom.Hasps = "周期計算" Then
            Select Case CoeffCom.Jhc
                Case 1
                    line1 = "暖房"
                Case 2
                    line1 = "冷房"
                Case 3
                    line1 = "中間期"
            End Select
            WriteLine(fileNo, line1, CoeffCom.Jhc)
            WriteLine(fileNo, "計算月=", CoeffCom.m1, "日=", CoeffCom.n1)
            WriteLine(fileNo, "室内条件=", CoeffCom.ck7)
            WriteLine(fileNo, "計算条件=", CoeffCom.J4)
            WriteLine(fileNo, "接地室数=", CoeffCom.Ngn)
            ' Two ground temperatures per ground-contact room (2 * Ngn values), each rounded in
            ' place to one decimal.
            If CoeffCom.Ngn > 0 Then
                line1 = "地盤温度"
                For j = 1 To 2 * CoeffCom.Ngn Step 1
                    CoeffCom.Etmp(j) = Format(CoeffCom.Etmp(j), "0.0")
                    line1 = line1 & "," & Str(CoeffCom.Etmp(j))
                Next j
                PrintLine(fileNo, line1)
            End If
        Else
            WriteLine(fileNo, "室内条件", CoeffCom.ck7)
            WriteLine(fileNo, "計算条件=", line3)
            WriteLine(fileNo, "計算開始月=", CoeffCom.mm1, "日=", CoeffCom.nn1)
            WriteLine(fileNo, "計算終了月=", CoeffCom.mm2, "日=", CoeffCom.nn2)
            ' In range mode the cooling and heating periods are written as month/day ranges.
            CoeffCom.sig = Str(CoeffCom.MsCooling) & "/" & Str(CoeffCom.NsCooling) & "～" & Str(CoeffCom.MeCooling) & "/" & Str(CoeffCom.NeCooling)
            WriteLine(fileNo, "冷房期間", CoeffCom.sig)
            CoeffCom.sig = Str(CoeffCom.MsHeating) & "/" & Str(CoeffCom.NsHeating) & "～" & Str(CoeffCom.MeHeating) & "/" & Str(CoeffCom.NeHeating)
            WriteLine(fileNo, "暖房期間", CoeffCom.sig)
        End If
        ' First header row: Write without a line end puts each group label followed by Nsitu - 1
        ' blanks, so the label spans that group's room columns. The wall group gets one label and
        ' Nsurf - 1 blanks.
        Write(fileNo, "", "外気温", "日射量", "絶対湿度")
        Write(fileNo, "環境温度")
        For i = 2 To CoeffCom.Nsitu Step 1
            Write(fileNo, "")
        Next i
        Write(fileNo, "空気温度")
        For i = 2 To CoeffCom.Nsitu Step 1
            Write(fileNo, "")
        Next i
        Write(fileNo, "湿度(％）")
        For i = 2 To CoeffCom.Nsitu Step 1
            Write(fileNo, "")
        Next i
        If CoeffCom.Nsurf > 0 Then
            For i = 1 To CoeffCom.Nsurf Step 1
                If i = 1 Then
                    Write(fileNo, "壁温度")
                Else
                    Write(fileNo, "")
                End If
            Next i
        End If
        Write(fileNo, "顕熱発熱(W)")
        For i = 2 To CoeffCom.Nsitu Step 1
            Write(fileNo, "")
        Next i
        Write(fileNo, "潜熱発熱(W)")
        For i = 2 To CoeffCom.Nsitu Step 1
            Write(fileNo, "")
        Next i
        Write(fileNo, "日射量(W/m2)")
        For i = 2 To CoeffCom.Nsitu Step 1
            Write(fileNo, "")
        Next i
        Write(fileNo, "室顕熱負荷(W)")
        For i = 2 To CoeffCom.Nsitu Step 1
            Write(fileNo, "")
        Next i
        Write(fileNo, "室潜熱負荷(W)")
        For i = 2 To CoeffCom.Nsitu Step 1
            Write(fileNo, "")
        Next i
        Write(fileNo, "取入外気(W)")
        Write(fileNo, "　")
        ' WriteLine ends the first header row.
        WriteLine(fileNo, "再放熱(W)")
        ' Second header row: a row label, units for the three outdoor columns, then room names RN
        ' for each per-room group and the names Wn of walls not marked "-".
        If CoeffCom.Hasps = "期間計算" And CoeffCom.J7 = "日々" Then
            Write(fileNo, "月日")
        Else
            Write(fileNo, "時間")
        End If
        Write(fileNo, "℃")
        Write(fileNo, "W/m2")
        Write(fileNo, "g/kg'")
        For i = 1 To CoeffCom.Nsitu Step 1
            Write(fileNo, CoeffCom.RN(i))
        Next i
        For i = 1 To CoeffCom.Nsitu Step 1
            Write(fileNo, CoeffCom.RN(i))
        Next i
        For i = 1 To CoeffCom.Nsitu Step 1
            Write(fileNo, CoeffCom.RN(i))
        Next i
        If CoeffCom.Nsurf > 0 Then
            For i = 1 To CoeffCom.kabe Step 1
                If CoeffCom.Wn(i) <> "-" Then Write(fileNo, CoeffCom.Wn(i))
            Next i
        End If
        For i = 1 To CoeffCom.Nsitu Step 1
            Write(fileNo, CoeffCom.RN(i))
        Next i
        For i = 1 To CoeffCom.Nsitu Step 1
            Write(fileNo, CoeffCom.RN(i))
        Next i
        For i = 1 To CoeffCom.Nsitu Step 1
            Write(fileNo, CoeffCom.RN(i))
        Next i
        For i = 1 To CoeffCom.Nsitu Step 1
            Write(fileNo, CoeffCom.RN(i))
        Next i
        For i = 1 To CoeffCom.Nsitu Step 1
            Write(fileNo, CoeffCom.RN(i))
        Next i
        ' The last four names end the second header row.
        WriteLine(fileNo, "顕熱負荷", "潜熱負荷", "日射", "発生熱")

        FileClose(fileNo)
    End Sub
    '
    Sub result2()
        ' Appends 24 rows for the day, one per hour, in the column order of the Result1 header.
        ' Each value is rounded by Format and written back into its CoeffCom array before it is
        ' added to the line, so those arrays hold rounded numbers afterwards.
        Dim line1 As String
        Dim fileNo, i, j, k As Integer
        fileNo = FreeFile()

        FileOpen(fileNo, CoeffCom.Fy, OpenMode.Append)

        CoeffCom.sig = Str(CoeffCom.m1) & "/" & Str(CoeffCom.n1)
        For k = 1 To 24 Step 1

            ' First row carries the date m1/n1 in range mode or the pass number in periodic mode;
            ' later rows carry the hour.
            If k = 1 And CoeffCom.Hasps = "期間計算" Then
                Write(fileNo, CoeffCom.sig)
            ElseIf k = 1 And CoeffCom.Hasps = "周期計算" Then
                Write(fileNo, Str(CoeffCom.Nichi) & "日目")
            Else
                Write(fileNo, Str(k))
            End If

            CoeffCom.Hsum = 0
            ' Format returns a string that converts back on assignment, and Str puts a leading
            ' space before non-negative numbers.
            CoeffCom.Cm(0, k) = Format(CoeffCom.Cm(0, k), "0.0")
            line1 = Str(CoeffCom.Cm(0, k))
            CoeffCom.Tv(0, k) = Format(CoeffCom.Tv(0, k), "0")
            line1 = line1 & ", " & Str(CoeffCom.Tv(0, k))
            CoeffCom.OHumid(k) = Format(CoeffCom.OHumid(k), "0.0")
            line1 = line1 & ", " & Str(CoeffCom.OHumid(k))
            For i = 1 To CoeffCom.Nsitu Step 1
                CoeffCom.Cm(i, k) = Format(CoeffCom.Cm(i, k), "0.0")
                line1 = line1 & ", " & Str(CoeffCom.Cm(i, k))
            Next i
            For i = 1 To CoeffCom.Nsitu Step 1
                CoeffCom.Cim(i, k) = Format(CoeffCom.Cim(i, k), "0.0")
                line1 = line1 & ", " & Str(CoeffCom.Cim(i, k))
            Next i
            For i = 1 To CoeffCom.Nsitu Step 1
                CoeffCom.RH(i, k) = Format(CoeffCom.RH(i, k), "0")
                line1 = line1 & ", " & Str(CoeffCom.RH(i, k))
            Next i
            If CoeffCom.Nsurf > 0 Then
                For j = 1 To CoeffCom.Nsurf Step 1
                    CoeffCom.Cwt(j, k) = Format(CoeffCom.Cwt(j, k), "0.0")
                    line1 = line1 & ", " & Str(CoeffCom.Cwt(j, k))
                Next j
            End If
            For i = 1 To CoeffCom.Nsitu Step 1
                CoeffCom.RSW(i, k) = Format(CoeffCom.RSW(i, k), "0")
                line1 = line1 & ", " & Str(CoeffCom.RSW(i, k))
            Next i
            For i = 1 To CoeffCom.Nsitu Step 1
                CoeffCom.RLW(i, k) = Format(CoeffCom.RLW(i, k), "0")
                line1 = line1 & ", " & Str(CoeffCom.RLW(i, k))
            Next i
            For i = 1 To CoeffCom.Nsitu Step 1
                CoeffCom.Solr(i, k) = Format(CoeffCom.Solr(i, k), "0")
                line1 = line1 & ", " & Str(CoeffCom.Solr(i, k))
            Next i
            For i = 1 To CoeffCom.Nsitu Step 1
                ' Hsum adds the unrounded absolute room sensible loads and, below, the absolute
                ' outdoor-air load.
                CoeffCom.Hsum = CoeffCom.Hsum + Math.Abs(CoeffCom.RSH(i, k))
                CoeffCom.RSH(i, k) = Format(CoeffCom.RSH(i, k), "0")
                line1 = line1 & ", " & Str(CoeffCom.RSH(i, k))
            Next i
            For i = 1 To CoeffCom.Nsitu Step 1
                CoeffCom.RLH(i, k) = Format(CoeffCom.RLH(i, k), "0")
                line1 = line1 & ", " & Str(CoeffCom.RLH(i, k))
            Next i
            CoeffCom.Hsum = CoeffCom.Hsum + Math.Abs(CoeffCom.OSH(k))
            CoeffCom.OSH(k) = Format(CoeffCom.OSH(k), "0")
            line1 = line1 & ", " & Str(CoeffCom.OSH(k))
            CoeffCom.OLH(k) = Format(CoeffCom.OLH(k), "0")
            line1 = line1 & ", " & Str(CoeffCom.OLH(k))

            CoeffCom.tSl(k) = Format(CoeffCom.tSl(k), "0")
            line1 = line1 & ", " & Str(CoeffCom.tSl(k))

            CoeffCom.tSW(k) = Format(CoeffCom.tSW(k), "0")
            line1 = line1 & ", " & Str(CoeffCom.tSW(k))

            PrintLine(fileNo, line1)

            ' Hmax keeps the largest hourly Hsum; for example rooms at -300 and 200 with outdoor
            ' 150 give 650.
            If CoeffCom.Hsum > CoeffCom.Hmax Then CoeffCom.Hmax = CoeffCom.Hsum
        Next k

        FileClose(fileNo)
    End Sub
    '
    Sub result3()

        ' Appends one daily row from the averages and sums that TempCalc builds and clear3 zeroes.
        ' The first cell is the date in range mode or the pass number otherwise, and values are
        ' rounded in place as in result2. Hmax is not updated here.
        Dim line1 As String
        Dim fileNo, i, j As Integer
        fileNo = FreeFile()

        FileOpen(fileNo, CoeffCom.Fy, OpenMode.Append)

        CoeffCom.sig = Str(CoeffCom.m1) & "/" & Str(CoeffCom.n1)

        If CoeffCom.Hasps = "期間計算" Then
            Write(fileNo, CoeffCom.sig)
        Else
            Write(fileNo, Str(CoeffCom.Nichi) & "日目")
        End If

        CoeffCom.ACm(0) = Format(CoeffCom.ACm(0), "0.0")
        line1 = Str(CoeffCom.ACm(0))
        CoeffCom.ATv = Format(CoeffCom.ATv, "0")
        line1 = line1 & ", " & Str(CoeffCom.ATv)
        CoeffCom.AOHumid = Format(CoeffCom.AOHumid, "0.0")
        line1 = line1 & ", " & Str(CoeffCom.AOHumid)
        For i = 1 To CoeffCom.Nsitu Step 1
            CoeffCom.ACm(i) = Format(CoeffCom.ACm(i), "0.0")
            line1 = line1 & ", " & Str(CoeffCom.ACm(i))
        Next i
        For i = 1 To CoeffCom.Nsitu Step 1
            CoeffCom.ACim(i) = Format(CoeffCom.ACim(i), "0.0")
            line1 = line1 & ", " & Str(CoeffCom.ACim(i))
        Next i
        For i = 1 To CoeffCom.Nsitu Step 1
            CoeffCom.ARH(i) = Format(CoeffCom.ARH(i), "0")
            line1 = line1 & ", " & Str(CoeffCom.ARH(i))
        Next i
        If CoeffCom.Nsurf > 0 Then
            For j = 1 To CoeffCom.Nsurf Step 1
                CoeffCom.ACwt(j) = Format(CoeffCom.ACwt(j), "0.0")
                line1 = line1 & ", " & Str(CoeffCom.ACwt(j))
            Next j
        End If
        For i = 1 To CoeffCom.Nsitu Step 1
            CoeffCom.SRSW(i) = Format(CoeffCom.SRSW(i), "0")
            line1 = line1 & ", " & Str(CoeffCom.SRSW(i))
        Next i
        For i = 1 To CoeffCom.Nsitu Step 1
            CoeffCom.SRLW(i) = Format(CoeffCom.SRLW(i), "0")
            line1 = line1 & ", " & Str(CoeffCom.SRLW(i))
        Next i
        For i = 1 To CoeffCom.Nsitu Step 1
            CoeffCom.SSolr(i) = Format(CoeffCom.SSolr(i), "0")
            line1 = line1 & ", " & Str(CoeffCom.SSolr(i))
        Next i
        For i = 1 To CoeffCom.Nsitu Step 1
            CoeffCom.SRSH(i) = Format(CoeffCom.SRSH(i), "0")
            line1 = line1 & ", " & Str(CoeffCom.SRSH(i))
        Next i
        For i = 1 To CoeffCom.Nsitu Step 1
            CoeffCom.SRLH(i) = Format(CoeffCom.SRLH(i), "0")
            line1 = line1 & ", " & Str(CoeffCom.SRLH(i))
        Next i
        CoeffCom.SOSH = Format(CoeffCom.SOSH, "0")
        line1 = line1 & ", " & Str(CoeffCom.SOSH)
        CoeffCom.SOLH = Format(CoeffCom.SOLH, "0")
        line1 = line1 & ", " & Str(CoeffCom.SOLH)

        PrintLine(fileNo, line1)

        FileClose(fileNo)
    End Sub
    '
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens the menu form and closes this one.
        Dim formx As Form
        formx = New Succsmenu
        formx.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Graphs need hourly rows, so with daily output only a message is shown before closing;
    ''' otherwise SuccsPost1 opens.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If CoeffCom.J7 = "日々" Then
            MsgBox("日平均合計値出力の場合はグラフ表示できません")
            Me.Close()
        Else
            Dim formx As Form
            formx = New SuccsPost1
            formx.Show()
            Me.Close()
        End If
    End Sub
    '
    Sub TempCalc()
        ' Simulates one day as 24 hours of Kaisu substeps. Each hour sets targets from schedules,
        ' window solar and ground values. Each substep solves the coupled room balances, decides
        ' loads and outdoor-air handling, solves humidity, updates walls and moves every node from
        ' CP to C. The solve repeats while a room changes its control state (PTA = 1). Hourly
        ' results go to arrays read by result2, daily ones to arrays read by result3.
        Dim i, j, k, i0 As Integer

        For i = 1 To CoeffCom.Nsitu Step 1
            WSp(i) = 0
        Next i
        ' idr(0) = 0 and JHs(0) = 1 make outdoor node 0 take the known-rate branch whenever it is
        ' the far side of a wall.
        idr(0) = 0
        ' Nodes above Nsitu restart at CP = 0 each day; ground nodes get Etmp and the other nodes
        ' a new target each hour.
        For i = CoeffCom.Nsitu + 1 To CoeffCom.Nko Step 1
            idr(i) = 0 : CoeffCom.CP(i) = 0
        Next i
        CoeffCom.JHs(0) = 1
        For i = CoeffCom.Nko + 1 To CoeffCom.Nko + CoeffCom.Nsitu Step 1
            CoeffCom.CP(i) = 0
        Next i
        CoeffCom.Khour = 1
        ' Since CP grows by A * dt in each substep, Kaisu substeps move a node by its full hourly
        ' change; for example CP 10 toward 14 with dt = 0.25 rises 1 per substep.
        Kaisu = Int(1 / CoeffCom.dt) : CoeffCom.Npre = 0

        Do While CoeffCom.Khour <= 24
            ' Hourly outputs are cleared because substeps add into them.
            CoeffCom.OSH(CoeffCom.Khour) = 0 : CoeffCom.OLH(CoeffCom.Khour) = 0 : CoeffCom.tSW(CoeffCom.Khour) = 0 : CoeffCom.tSl(CoeffCom.Khour) = 0
            For i = 1 To 10 Step 1
                CoeffCom.Cwt(i, CoeffCom.Khour) = 0
            Next i
            For i1 = 1 To CoeffCom.Nsitu Step 1
                CoeffCom.RSH(i1, CoeffCom.Khour) = 0 : CoeffCom.RLH(i1, CoeffCom.Khour) = 0 : CoeffCom.Solr(i1, CoeffCom.Khour) = 0 : CoeffCom.RSW(i1, CoeffCom.Khour) = 0 : CoeffCom.RLW(i1, CoeffCom.Khour) = 0
                iPre(i1) = 0 : jPre(i1) = 0 : CoeffCom.tPre(i1, CoeffCom.Khour) = 0
                ' Schedule rules for controlled rooms: values above 10 are set values, 0 means no
                ' control, and values in (0, 1] mark a partial preheat hour, which Result1 lists
                ' as preheat data.
                If CoeffCom.JTs(i1) = 0 Or CoeffCom.JTs(i1) = 2 Then
                    ' Hours 0 and 25 copy hours 24 and 1, so lookups one hour back or ahead wrap
                    ' around the day.
                    CoeffCom.Temp(i1, CoeffCom.kjz, 25) = CoeffCom.Temp(i1, CoeffCom.kjz, 1) : CoeffCom.Temp(i1, CoeffCom.kjz, 0) = CoeffCom.Temp(i1, CoeffCom.kjz, 24)
                    ' Set value in this and the previous hour: the rate is the gap from the
                    ' present value, in A for JHs = 1 or Ai for JHs = 0, and CI moves to the set
                    ' value.
                    If CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour) > 10 And CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour - 1) > 10 Then
                        tempe(i1) = CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour)
                        If CoeffCom.JHs(i1) = 0 Then
                            Ai(i1) = CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour) - CoeffCom.CIP(i1)
                        Else
                            A(i1) = CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour) - CoeffCom.CP(i1)
                        End If
                        CoeffCom.CI(i1) = CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour)
                    End If
                    If CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour) > 10 Then
                        ' Control starts right after an uncontrolled hour: iPre = 1 and preH = 1
                        ' give a one-hour ramp toward the set value.
                        If CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour - 1) = 0 Then
                            CoeffCom.tPre(i1, CoeffCom.Khour) = 0 : iPre(i1) = 1 : jPre(i1) = 0 : CoeffCom.CI(i1) = CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour) : CoeffCom.preH(i1) = 1
                        End If
                        ' At hour 1, j = 25 makes j - 1 and j - 2 point to hours 24 and 23.
                        If CoeffCom.Khour = 1 Then
                            j = 25
                        Else
                            j = CoeffCom.Khour
                        End If
                        If CoeffCom.Temp(i1, CoeffCom.kjz, j - 1) > 0 And CoeffCom.Temp(i1, CoeffCom.kjz, j - 1) <= 1 And CoeffCom.Temp(i1, CoeffCom.kjz, j - 2) = 0 Then
                            CoeffCom.tPre(i1, CoeffCom.Khour) = 1 - CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour - 1) : iPre(i1) = 1 : jPre(i1) = 0 : idr(i1) = 1 : CoeffCom.preH(i1) = 1 - CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour - 1)
                        End If
                    End If
                    ' Ramp from a partial hour: j counts it plus the hours valued 1 after it, and
                    ' k counts the positive values before it. CI = T - (iPre - jPre - t)^3 /
                    ' preH^3 * (T - start), where T is the set value at hour Khour - 1 + iPre -
                    ' jPre. For example 0, 0.5, 1, 22 with Khour at the 1 gives j = 2, k = 0, preH
                    ' = 1.5; a start of 10 gives CI = 22 - 12 / 3.375, about 18.4.
                    If CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour - 1) > 0 And CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour - 1) <= 1 And CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour) >= 1 Then
                        j = 1
                        Do While CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour - 1 + j) = 1
                            j = j + 1
                        Loop
                        k = 0
                        Do While CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour - 2 - k) > 0
                            k = k + 1
                        Loop
                        jPre(i1) = k : iPre(i1) = j + k : CoeffCom.tPre(i1, CoeffCom.Khour) = 1 - CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour - 1) : CoeffCom.preH(i1) = iPre(i1) - 1 + CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour - 1 - k)
                        ' KD is used here as 1 / dt so that KD * dt = 1, the end of the hour; the
                        ' substep loop sets it again.
                        KD = (1 / CoeffCom.dt)
                        CoeffCom.CI(i1) = CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour - 1 + iPre(i1) - jPre(i1)) - (iPre(i1) - jPre(i1) - (KD * CoeffCom.dt)) ^ 3 / CoeffCom.preH(i1) ^ 3 * (CoeffCom.Temp(i1, CoeffCom.kjz, CoeffCom.Khour - 1 + iPre(i1) - jPre(i1)) - CoeffCom.Cim(i1, CoeffCom.Khour - 1 - jPre(i1)))
                    End If
                End If
            Next i1

            ' Both temperatures of the outdoor node follow the same hourly change.
            A(0) = CoeffCom.Temp(0, 1, CoeffCom.Khour) - CoeffCom.CP(0) : Ai(0) = A(0)

            If CoeffCom.Ngn > 0 Then
                ' Ground nodes, two per ground-contact room after the Ndc nodes, are fixed at Etmp
                ' with zero rate and idr = 1.
                For i1 = CoeffCom.Nsitu + CoeffCom.Ndc + 1 To CoeffCom.Nsitu + CoeffCom.Ndc + CoeffCom.Ngn * 2 Step 1
                    A(i1) = 0 : Ai(i1) = 0 : CoeffCom.CP(i1) = CoeffCom.Etmp(i1 - CoeffCom.Nsitu - CoeffCom.Ndc) : CoeffCom.C(i1) = CoeffCom.Etmp(i1 - CoeffCom.Nsitu - CoeffCom.Ndc) : idr(i1) = 1
                Next i1
            End If
            For i1 = CoeffCom.Nsitu + 1 To CoeffCom.Nko Step 1
                If i1 > CoeffCom.Nsitu + CoeffCom.Ndc And i1 <= CoeffCom.Nsitu + CoeffCom.Ndc + CoeffCom.Ngn * 2 Then
                ElseIf i1 <= CoeffCom.Nsitu + CoeffCom.Ndc Then
                    ' Nodes Nsitu + 1 to Nsitu + Ndc move toward Tv for their offset within the
                    ' hour.
                    A(i1) = CoeffCom.Tv(i1 - CoeffCom.Nsitu, CoeffCom.Khour) - CoeffCom.CP(i1)
                Else
                    ' Remaining nodes up to Nko take a solar target: Dn times the CosIn factor
                    ' times the sunlit fraction sg, plus Sh times cos²(x/2), which equals (1 + cos
                    ' x) / 2 with x the scaled Sita, all times Solg.
                    michi = CoeffCom.NDw(i1)
                    bee = CoeffCom.CosIn(michi, CoeffCom.Khour)
                    sg = 0
                    AF = Math.Abs(CoeffCom.AL(CoeffCom.Khour) - CoeffCom.Av(michi) * 0.0175)
                    ' sg stays 0 when AF reaches 1.56 or HL is not positive, which leaves only the
                    ' Sh part.
                    If AF >= 1.56 Or CoeffCom.HL(CoeffCom.Khour) <= 0 Then
                        sg = 0
                    Else
                        wid = (CoeffCom.Wea(i1) - CoeffCom.Bre(i1)) / 2
                        If wid < 0 Then
                            wid = 0
                        End If
                        ' X values are offsets along the Bre direction, compared with wid, wid +
                        ' Xwi and wid + Bre. Y values are heights, compared with Hea and Hea +
                        ' Hei. Each numbered case turns where they fall into a lit area, and sg is
                        ' that area divided by Hei * Bre.
                        Xsd = CoeffCom.Eav(i1) * Math.Tan(AF)
                        Xsu = CoeffCom.Hea(i1) * Math.Sin(AF) / Math.Tan(CoeffCom.HL(CoeffCom.Khour))
                        Ysd = CoeffCom.Eav(i1) / Math.Cos(AF) * Math.Tan(CoeffCom.HL(CoeffCom.Khour))
                        Ysu = wid * Math.Tan(CoeffCom.HL(CoeffCom.Khour)) / Math.Sin(AF)
                        Xwi = CoeffCom.Win(i1) * Math.Tan(AF)
                        ' Capping Xwi at Bre keeps Bre - Xwi from going negative.
                        If Xwi > CoeffCom.Bre(i1) Then
                            Xwi = CoeffCom.Bre(i1) : sg = 0
                        End If
                        ' Ysd below Hea lights the full height except the Xwi strip; for example
                        ' Bre 2 and Xwi 0.5 give sg = 0.75.
                        If Ysd < CoeffCom.Hea(i1) Then '（図4-1）　ケース1
                            SGX = CoeffCom.Bre(i1) - Xwi : SGY = 1
                            sg = SGX / CoeffCom.Bre(i1)
                        End If
                        ' Ysd within the Hea to Hea + Hei band: the lit height is Hei + Hea - Ysd,
                        ' and a triangle or trapezoid Sxy is added when the offsets cross the
                        ' strip.
                        If Ysd >= CoeffCom.Hea(i1) And Ysd < CoeffCom.Hei(i1) + CoeffCom.Hea(i1) Then
                            If Xsd < wid Then   '（図4-2-1）　ケース2
                                SGY = CoeffCom.Hei(i1) + CoeffCom.Hea(i1) - Ysd : SGX = CoeffCom.Bre(i1) - Xwi
                                sg = SGX * SGY / CoeffCom.Hei(i1) / CoeffCom.Bre(i1)
                            End If
                            If Xsd >= wid And Xsd <= wid + CoeffCom.Bre(i1) Then
                                If Xsd < Xwi + wid Then '（図4-2-3）　ケース4
                                    SGY = CoeffCom.Hei(i1) + CoeffCom.Hea(i1) - Ysd : SGX = CoeffCom.Bre(i1) - Xwi
                                    sg = SGX * SGY / CoeffCom.Hei(i1) / CoeffCom.Bre(i1)
                                ElseIf Xsu < Xwi + wid Then '（図4-2-4）ケース5
                                    Ysu = (wid + Xwi) * Math.Tan(CoeffCom.HL(CoeffCom.Khour)) / Math.Sin(AF)
                                    Sxy = (Xsd - wid - Xwi) * (Ysd - Ysu) / 2
                                    SGY = CoeffCom.Hei(i1) + CoeffCom.Hea(i1) - Ysd : SGX = CoeffCom.Bre(i1) - Xwi
                                    sg = (SGX * SGY + Sxy) / CoeffCom.Hei(i1) / CoeffCom.Bre(i1)
                                Else        'ケース6
                                    Sxy = (Xsd - wid - Xwi + (Xsu - wid - Xwi)) * (Ysd - CoeffCom.Hea(i1)) / 2
                                    SGY = CoeffCom.Hei(i1) + CoeffCom.Hea(i1) - Ysd : SGX = CoeffCom.Bre(i1) - Xwi
                                    sg = (SGX * SGY + Sxy) / CoeffCom.Hei(i1) / CoeffCom.Bre(i1)
                                End If
                            End If
                            If Xsd > wid + CoeffCom.Bre(i1) And Xsu >= wid And Xsu < wid + CoeffCom.Bre(i1) Then
                                If Xsu <= Xwi + wid Then '（図4-2-5）　ケース7
                                    Ysu1 = (wid + Xwi) * Math.Tan(CoeffCom.HL(CoeffCom.Khour)) / Math.Sin(AF)
                                    Ysu2 = (wid + CoeffCom.Bre(i1)) * Math.Tan(CoeffCom.HL(CoeffCom.Khour)) / Math.Sin(AF)
                                    Sxy = (CoeffCom.Bre(i1) - Xwi) * (Ysu1 + Ysu2) / 2
                                    sg = Sxy / CoeffCom.Hei(i1) / CoeffCom.Bre(i1)
                                Else                    'ケース8
                                    Ysu = (wid + CoeffCom.Bre(i1)) * Math.Tan(CoeffCom.HL(CoeffCom.Khour)) / Math.Sin(AF)
                                    Sxy = (CoeffCom.Bre(i1) - Xwi + (Xsu - Xwi - wid)) * (Ysu - CoeffCom.Hea(i1)) / 2
                                    SGY = CoeffCom.Hei(i1) + CoeffCom.Hea(i1) - Ysu : SGX = CoeffCom.Bre(i1) - Xwi
                                    sg = (SGX * SGY + Sxy) / CoeffCom.Hei(i1) / CoeffCom.Bre(i1)
                                End If
                            End If
                            If Xsd > wid + CoeffCom.Bre(i1) And Xsu > wid + CoeffCom.Bre(i1) Then
                                'ケース9
                                sg = (CoeffCom.Bre(i1) - Xwi) / CoeffCom.Bre(i1)
                            End If
                        End If
                        ' Ysd above Hea + Hei recomputes Xsd at that height. The tests are
                        ' separate Ifs, so when several conditions hold, the last one sets sg.
                        If Ysd >= CoeffCom.Hei(i1) + CoeffCom.Hea(i1) Then
                            Xsd = (CoeffCom.Hea(i1) + CoeffCom.Hei(i1)) * Math.Sin(AF) / Math.Tan(CoeffCom.HL(CoeffCom.Khour))
                            If Xsd < wid Then   '（図4-3-1）　ケース10
                                sg = 0
                            End If
                            If Xsd <= wid + CoeffCom.Bre(i1) Then   '（図4-3-2）
                                If Xsd < wid + Xwi Then '　ケース11
                                    sg = 0
                                ElseIf Xsu < wid + Xwi Then '　ケース12
                                    Ysu = (wid + Xwi) * Math.Tan(CoeffCom.HL(CoeffCom.Khour)) / Math.Sin(AF)
                                    Sxy = (Xsu - wid - Xwi) * (CoeffCom.Hei(i1) + CoeffCom.Hea(i1) - Ysu) / 2
                                    sg = Sxy / CoeffCom.Hei(i1) / CoeffCom.Bre(i1)
                                Else        'ケース13
                                    Sxy = CoeffCom.Hei(i1) * (Xsd - wid - Xwi + (Xsu - wid - Xwi)) / 2
                                    sg = Sxy / CoeffCom.Hei(i1) / CoeffCom.Bre(i1)
                                End If
                            End If
                            If Xsd > wid + CoeffCom.Bre(i1) And Xsu < wid + CoeffCom.Bre(i1) Then   '（図4-3-4）
                                If Xsu < wid + Xwi Then '　ケース14
                                    Ysu1 = (wid + Xwi) * Math.Tan(CoeffCom.HL(CoeffCom.Khour)) / Math.Sin(AF)
                                    Ysu2 = (wid + CoeffCom.Bre(i1)) * Math.Tan(CoeffCom.HL(CoeffCom.Khour)) / Math.Sin(AF)
                                    Sxy = (CoeffCom.Bre(i1) - Xwi) * (2 * (CoeffCom.Hei(i1) + CoeffCom.Hea(i1)) - (Ysu1 + Ysu2)) / 2
                                    sg = Sxy / CoeffCom.Hei(i1) / CoeffCom.Bre(i1)
                                End If
                                If Xsu >= wid + Xwi Then    'ケース15
                                    Ysu = (wid + CoeffCom.Bre(i1)) * Math.Tan(CoeffCom.HL(CoeffCom.Khour)) / Math.Sin(AF)
                                    Sxy = (CoeffCom.Bre(i1) - Xwi + (Xsu - Xwi - wid)) * (Ysu - CoeffCom.Hea(i1)) / 2
                                    SGY = CoeffCom.Hei(i1) + CoeffCom.Hea(i1) - Ysu : SGX = CoeffCom.Bre(i1) - Xwi
                                    sg = (SGX * SGY + Sxy) / CoeffCom.Hei(i1) / CoeffCom.Bre(i1)
                                End If
                            End If
                            If Xsu >= wid + CoeffCom.Bre(i1) Then   'ケース16
                                sg = (CoeffCom.Bre(i1) - Xwi) / CoeffCom.Bre(i1)
                            End If
                        End If
                        ' Negative areas from the formulas become 0.
                        If sg < 0 Then
                            sg = 0
                        End If
                    End If
                    ' As for other nodes, A is the gap from CP to this target, spread over the
                    ' hour.
                    A(i1) = (CoeffCom.Dn(CoeffCom.Khour) * bee * sg + CoeffCom.Sh(CoeffCom.Khour) * Math.Cos(CoeffCom.Sita(michi) * 0.0175 / 2) ^ 2) _
                            * CoeffCom.Solg(i1) - CoeffCom.CP(i1)
                End If
            Next i1
            ' At hours mpm + 1 and mam + 1 every wall of room i swaps its active and alternate
            ' coefficient sets, and XX(i) is rebuilt from the new XOJ. Two swaps restore the
            ' original sets; for example mpm = 8 and mam = 18 swap at hours 9 and 19. The scan
            ' stops at the first room with both values 0.
            For i = 1 To CoeffCom.Nsitu Step 1
                If CoeffCom.mpm(i) = 0 And CoeffCom.mam(i) = 0 Then Exit For
                If CoeffCom.Khour = CoeffCom.mpm(i) + 1 Or CoeffCom.Khour = CoeffCom.mam(i) + 1 Then
                    CoeffCom.XX(i) = 0
                    For k = 1 To CoeffCom.kabe Step 1
                        If CoeffCom.No(k) = i Then
                            CoeffCom.q3 = CoeffCom.BOJ(k) : CoeffCom.BOJ(k) = CoeffCom.B1J(k) : CoeffCom.B1J(k) = CoeffCom.q3
                            CoeffCom.q3 = CoeffCom.BOK(k) : CoeffCom.BOK(k) = CoeffCom.B1K(k) : CoeffCom.B1K(k) = CoeffCom.q3
                            CoeffCom.q3 = CoeffCom.XOJ(k) : CoeffCom.XOJ(k) = CoeffCom.X1J(k) : CoeffCom.X1J(k) = CoeffCom.q3
                            CoeffCom.q3 = CoeffCom.XOK(k) : CoeffCom.XOK(k) = CoeffCom.X1K(k) : CoeffCom.X1K(k) = CoeffCom.q3
                            CoeffCom.XX(CoeffCom.No(k)) = CoeffCom.XX(CoeffCom.No(k)) + CoeffCom.XOJ(k)
                        End If
                    Next k
                End If
            Next i
            KD = 1
            Do While KD <= Kaisu
                For i = 1 To CoeffCom.Nsitu Step 1
                    ' Each substep starts every room with idr = 0, zero loads, schedule column kjz
                    ' and the no-outdoor-air-cooling label.
                    idr(i) = 0 : HH(i) = 0 : LH(i) = 0 : kj(i) = CoeffCom.kjz : sign(i) = "外気冷房なし"
                    ' In the intermediate season a positive upper (kz + 3) or lower (kz) schedule
                    ' value enables outdoor-air cooling; JTs = 2 rooms get it in cooling too.
                    If CoeffCom.Jhc = 3 And (CoeffCom.Temp(i, CoeffCom.kz + 3, CoeffCom.Khour) > 0 Or CoeffCom.Temp(i, CoeffCom.kz, CoeffCom.Khour) > 0) Then
                        sign(i) = "外気冷房"
                    End If
                    If CoeffCom.JTs(i) = 2 And CoeffCom.Jhc = 2 And CoeffCom.Temp(i, CoeffCom.kz, CoeffCom.Khour) > 0 Then
                        sign(i) = "外気冷房"
                    End If
                    ' JTs = 1 rooms always float. Rooms with set values in both hours move toward
                    ' them (A from the hour step for JHs = 1, Ai recomputed for JHs = 0). Rooms in
                    ' a preheat ramp follow the cubic curve, and all others float.
                    If CoeffCom.JTs(i) = 1 Then
                        idr(i) = 1
                    ElseIf CoeffCom.Temp(i, CoeffCom.kjz, CoeffCom.Khour) > 10 And CoeffCom.Temp(i, CoeffCom.kjz, CoeffCom.Khour - 1) > 10 Then
                        If CoeffCom.JHs(i) = 1 Then
                            CoeffCom.C(i) = A(i) * CoeffCom.dt + CoeffCom.CP(i)
                        Else
                            Ai(i) = (CoeffCom.Temp(i, CoeffCom.kjz, CoeffCom.Khour) - CoeffCom.CIP(i)) / CoeffCom.dt
                            CoeffCom.CI(i) = Ai(i) * CoeffCom.dt + CoeffCom.CIP(i)
                        End If
                    ElseIf iPre(i) > 0 And (KD * CoeffCom.dt) > CoeffCom.tPre(i, CoeffCom.Khour) Then
                        If CoeffCom.JHs(i) = 1 Then
                            CoeffCom.C(i) = CoeffCom.Temp(i, CoeffCom.kjz, CoeffCom.Khour - 1 + iPre(i) - jPre(i)) - (iPre(i) - jPre(i) - (KD * CoeffCom.dt)) ^ 3 / CoeffCom.preH(i) ^ 3 * (CoeffCom.Temp(i, CoeffCom.kjz, CoeffCom.Khour - 1 + iPre(i) - jPre(i)) - CoeffCom.Cm(i, CoeffCom.Khour - 1 - jPre(i)))
                            A(i) = (CoeffCom.C(i) - CoeffCom.CP(i)) / CoeffCom.dt
                        Else
                            CoeffCom.CI(i) = CoeffCom.Temp(i, CoeffCom.kjz, CoeffCom.Khour - 1 + iPre(i) - jPre(i)) - (iPre(i) - jPre(i) - (KD * CoeffCom.dt)) ^ 3 / CoeffCom.preH(i) ^ 3 * (CoeffCom.Temp(i, CoeffCom.kjz, CoeffCom.Khour - 1 + iPre(i) - jPre(i)) - CoeffCom.Cim(i, CoeffCom.Khour - 1 - jPre(i)))
                            Ai(i) = (CoeffCom.CI(i) - CoeffCom.CIP(i)) / CoeffCom.dt
                        End If
                    Else
                        idr(i) = 1
                    End If
                    ' Jch = 1 puts a room into the humidity solve: JTs > 0, floating rooms, the
                    ' intermediate season, or an RHum schedule of 0. Other rooms get RH from the
                    ' schedule in TransAbs.
                    CoeffCom.Jch(i) = 0 : OLL(i) = 0
                    If CoeffCom.JTs(i) > 0 Then
                        CoeffCom.Jch(i) = 1
                    ElseIf idr(i) = 1 Or CoeffCom.Jhc = 3 Then
                        CoeffCom.Jch(i) = 1
                    End If
                    If CoeffCom.RHum(i, kj(i), CoeffCom.Khour) = 0 Then CoeffCom.Jch(i) = 1

                    'Human(i) = 人数, dHuman = 活動値
                    Call Oqupant(i, CoeffCom.CP(i))

                Next i
                '
                For i1 = CoeffCom.Nko + 1 To CoeffCom.Nko + CoeffCom.Nsitu Step 1
                    ' Nodes Nko + 1 to Nko + Nsitu hold half of each room's internal sensible
                    ' gain; the other half enters the air balance through VCK.
                    DLt1(i1) = CoeffCom.DLt(i1 - CoeffCom.Nko, CoeffCom.kz, CoeffCom.Khour) + CoeffCom.DDt(i1 - CoeffCom.Nko, CoeffCom.kz, CoeffCom.Khour) + WS(i1 - CoeffCom.Nko)
                    CoeffCom.C(i1) = 0.5 * DLt1(i1)
                    A(i1) = (CoeffCom.C(i1) - CoeffCom.CP(i1)) / CoeffCom.dt
                Next i1
                ' The outdoor node advances by its hourly rate before the room solve uses it.
                CoeffCom.C(0) = CoeffCom.CP(0) + A(0) * CoeffCom.dt : CoeffCom.CI(0) = CoeffCom.CP(0) + A(0) * CoeffCom.dt
                ' Ground nodes are set back to Etmp so the wall terms see fixed values.
                If CoeffCom.Ngn > 0 Then
                    For i1 = CoeffCom.Nsitu + CoeffCom.Ndc + 1 To CoeffCom.Nsitu + CoeffCom.Ndc + CoeffCom.Ngn * 2 Step 1
                        CoeffCom.CP(i1) = CoeffCom.Etmp(i1 - CoeffCom.Nsitu - CoeffCom.Ndc)
                    Next i1
                End If
                ' Every other node advances by its rate; ground nodes keep Etmp.
                For i1 = CoeffCom.Nsitu + 1 To CoeffCom.Nko + CoeffCom.Nsitu Step 1
                    If i1 > CoeffCom.Nsitu + CoeffCom.Ndc And i1 <= CoeffCom.Nsitu + CoeffCom.Ndc + CoeffCom.Ngn * 2 Then

                    Else
                        CoeffCom.C(i1) = CoeffCom.CP(i1) + A(i1) * CoeffCom.dt
                    End If
                Next i1
                ' Solve loop: it repeats while a control decision sets PTA = 1, and keeps idr,
                ' Jch, CIP and any rates already changed inside the loop.
                Do
                    PTA = 0
                    For i = 1 To CoeffCom.Nsitu Step 1
                        ' Clears the room's two rows over columns 1 to 2 * Nsitu + 2, which
                        ' includes the right-hand side column 2 * Nsitu + 1.
                        For j = 0 To CoeffCom.Nsitu Step 1
                            CoeffCom.Vz(i, j) = 0
                            CoeffCom.BB(2 * i - 1, 2 * j + 1) = 0
                            CoeffCom.BB(2 * i - 1, 2 * j + 2) = 0
                            CoeffCom.BB(2 * i, 2 * j + 1) = 0
                            CoeffCom.BB(2 * i, 2 * j + 2) = 0
                        Next j
                        VK(i) = 0 : VCK(i) = 0 : HK(i) = 0 : HJ(i) = 0 : HH(i) = 0 : LH(i) = 0 : OLL(i) = 0 : OHH(i) = 0
                    Next i
                    ' Row 2i - 1 takes the wall terms of room i and row 2i the air terms. Column
                    ' 2i - 1 belongs to A(i) and column 2i to Ai(i), unless the load HH takes one
                    ' of them.
                    k = 1
                    Do While k <= CoeffCom.kabe
                        i = CoeffCom.No(k) : CoeffCom.Nkk = CoeffCom.Nk(k)
                        ' For wall k between room No(k) and node Nk(k), known present values go
                        ' into HK and HJ. A far node that is solved for (idr = 1 or JHs = 0) gets
                        ' -XOK in its matrix column; otherwise its known rate times XOK is added
                        ' to HK.
                        HK(i) = HK(i) + CoeffCom.BOK(k) * CoeffCom.CP(CoeffCom.Nkk) : HJ(i) = HJ(i) + CoeffCom.BOJ(k) * CoeffCom.CP(i)
                        If idr(CoeffCom.Nkk) = 1 Or CoeffCom.JHs(CoeffCom.Nkk) = 0 Then
                            CoeffCom.BB(2 * i - 1, 2 * CoeffCom.Nkk - 1) = CoeffCom.BB(2 * i - 1, 2 * CoeffCom.Nkk - 1) - CoeffCom.XOK(k)
                        Else
                            HK(i) = HK(i) + A(CoeffCom.Nkk) * CoeffCom.XOK(k)
                        End If
                        If idr(i) = 1 Or CoeffCom.JHs(i) = 0 Then
                            CoeffCom.BB(2 * i - 1, 2 * i - 1) = CoeffCom.BB(2 * i - 1, 2 * i - 1) + CoeffCom.XOJ(k)
                        Else
                            HJ(i) = HJ(i) + A(i) * CoeffCom.XOJ(k)
                        End If
                        j = 1
                        ' Up to ten response terms add ZK and ZJ times EM while EM is positive.
                        Do While CoeffCom.EM(k, j) > 0 And j <= 10
                            HK(i) = HK(i) + CoeffCom.ZK(k, j) * CoeffCom.EM(k, j)
                            HJ(i) = HJ(i) + CoeffCom.ZJ(k, j) * CoeffCom.EM(k, j)
                            j = j + 1
                        Loop
                        k = k + 1
                    Loop
                    ' Outdoor air comes from column kvz + 5, per unit area times Sf when JBldg =
                    ' 0. With outdoor-air cooling the full flow counts; for Jex up to 3, or Jex 4
                    ' and up when labelled combined, it is reduced by Coex(Jex). VK is the
                    ' air-side coefficient and VCK the known part.
                    For i = 1 To CoeffCom.Nsitu Step 1
                        If CoeffCom.Jex = 0 Then
                            CoeffCom.Vo(i) = 0
                        Else
                            CoeffCom.Vo(i) = Val(CoeffCom.DVent(i, CoeffCom.kvz + 5, CoeffCom.Khour))
                            If CoeffCom.JBldg = 0 Then
                                CoeffCom.Vo(i) = CoeffCom.Vo(i) * CoeffCom.Sf(i)
                            End If
                            If sign(i) = "外気冷房" Then
                                'ケース１，２で外気冷房あり
                                CoeffCom.Vz(i, 0) = CoeffCom.Vo(i)
                                VK(i) = 0.34 * CoeffCom.Vo(i) * CoeffCom.dt
                                VCK(i) = 0.34 * CoeffCom.Vo(i) * (CoeffCom.CIP(i) - CoeffCom.CIP(0))
                            ElseIf CoeffCom.Jex <= 3 Or (CoeffCom.Jex >= 4 And sign(i) = "外気合算") Then
                                '換気装置ありかつ顕熱回収型完全ケース

                                CoeffCom.Vz(i, 0) = CoeffCom.Vo(i) * (1 - CoeffCom.Coex(CoeffCom.Jex))
                                VK(i) = 0.34 * CoeffCom.Vo(i) * CoeffCom.dt * (1 - CoeffCom.Coex(CoeffCom.Jex))
                                VCK(i) = 0.34 * CoeffCom.Vo(i) * (CoeffCom.CIP(i) - CoeffCom.CIP(0)) * (1 - CoeffCom.Coex(CoeffCom.Jex))
                            End If
                        End If
                        ' Up to four inter-room flows: DVent(i, kvz + j, 0) names the source room,
                        ' looked up in RN from index 0, and an empty name ends the list. With
                        ' JBldg = 0 every flow is scaled by VoL; otherwise only the first.
                        For j = 1 To 4 Step 1
                            If CoeffCom.DVent(i, CoeffCom.kvz + j, 0) = "" Then
                                Exit For
                            Else
                                For i0 = 0 To CoeffCom.Nsitu Step 1
                                    If CoeffCom.RN(i0) = CoeffCom.DVent(i, CoeffCom.kvz + j, 0) Then Exit For
                                Next i0
                                CoeffCom.Nkk = i0
                                V = Val(CoeffCom.DVent(i, CoeffCom.kvz + j, CoeffCom.Khour))
                                If CoeffCom.JBldg = 0 Then
                                    CoeffCom.Vo(i) = V * CoeffCom.VoL(i)
                                Else
                                    If j = 1 Then
                                        CoeffCom.Vo(i) = V * CoeffCom.VoL(i)
                                    Else
                                        CoeffCom.Vo(i) = V
                                    End If
                                End If
                                CoeffCom.Vz(i, CoeffCom.Nkk) = CoeffCom.Vz(i, CoeffCom.Nkk) + CoeffCom.Vo(i)
                                VK(i) = VK(i) + 0.34 * CoeffCom.Vo(i) * CoeffCom.dt
                                VCK(i) = VCK(i) + 0.34 * CoeffCom.Vo(i) * (CoeffCom.CIP(i) - CoeffCom.CIP(CoeffCom.Nkk))
                            End If
                        Next j
                        ' The other half of the internal gain comes off VCK.
                        DLt1(i) = CoeffCom.DLt(i, CoeffCom.kz, CoeffCom.Khour) + CoeffCom.DDt(i, CoeffCom.kz, CoeffCom.Khour) + WS(i)
                        VCK(i) = VCK(i) - 0.5 * DLt1(i)
                    Next i
                    i = 1
                    Do While i <= CoeffCom.Nsitu
                        CoeffCom.Vx(i) = 0
                        ' Right-hand side starts with the exchange term between the two room
                        ' values, with opposite signs in the two rows.
                        CoeffCom.BB(2 * i - 1, 2 * CoeffCom.Nsitu + 1) = -CoeffCom.AW(i) * (CoeffCom.CP(i) - CoeffCom.CIP(i))
                        CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) = -CoeffCom.AW(i) * (CoeffCom.CIP(i) - CoeffCom.CP(i))
                        If CoeffCom.Jex = 0 Then
                            CoeffCom.Vo(i) = 0
                        Else
                            CoeffCom.Vo(i) = Val(CoeffCom.DVent(i, CoeffCom.kvz + 5, CoeffCom.Khour))
                            If CoeffCom.JBldg = 0 Then
                                CoeffCom.Vo(i) = CoeffCom.Vo(i) * CoeffCom.Sf(i)
                            End If
                            ' Outdoor air uses Ai(0), which is always known, so it goes only to
                            ' the right-hand side.
                            If sign(i) = "外気冷房" Then
                                'ケース１，２で外気冷房あり
                                CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) = CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) + 0.34 * CoeffCom.Vo(i) * CoeffCom.dt * Ai(0)
                            ElseIf CoeffCom.Jex <= 3 Or (CoeffCom.Jex >= 4 And sign(i) = "外気合算") Then
                                CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) = CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) + 0.34 * CoeffCom.Vo(i) * CoeffCom.dt * Ai(0) * (1 - CoeffCom.Coex(CoeffCom.Jex))
                            End If
                        End If
                        For j = 1 To 4 Step 1
                            If CoeffCom.DVent(i, CoeffCom.kvz + j, 0) = "" Then
                                Exit For
                            Else
                                For i0 = 0 To CoeffCom.Nsitu Step 1
                                    If CoeffCom.RN(i0) = CoeffCom.DVent(i, CoeffCom.kvz + j, 0) Then Exit For
                                Next i0
                                CoeffCom.Nkk = i0
                                CoeffCom.Vo(i) = Val(CoeffCom.DVent(i, CoeffCom.kvz + j, CoeffCom.Khour))
                                If CoeffCom.JBldg = 0 Or j = 1 Then
                                    CoeffCom.Vo(i) = CoeffCom.Vo(i) * CoeffCom.VoL(i)
                                End If
                                ' A source room that is solved for gets a coefficient in its Ai
                                ' column; a known source moves its Ai times the flow to the
                                ' right-hand side.
                                If idr(CoeffCom.Nkk) = 1 Then
                                    CoeffCom.BB(2 * i, 2 * CoeffCom.Nkk) = CoeffCom.BB(2 * i, 2 * CoeffCom.Nkk) - 0.34 * CoeffCom.Vo(i) * CoeffCom.dt
                                Else
                                    CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) = CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) + 0.34 * CoeffCom.Vo(i) * CoeffCom.dt * Ai(CoeffCom.Nkk)
                                End If
                            End If
                        Next j

                        ' Floating room: A and Ai are both unknown and coupled through -AW * dt.
                        If idr(i) = 1 Then
                            CoeffCom.BB(2 * i - 1, 2 * CoeffCom.Nsitu + 1) = CoeffCom.BB(2 * i - 1, 2 * CoeffCom.Nsitu + 1) + HK(i) - HJ(i)
                            CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) = CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) - VCK(i)

                            CoeffCom.BB(2 * i - 1, 2 * i - 1) = CoeffCom.BB(2 * i - 1, 2 * i - 1) + CoeffCom.AW(i) * CoeffCom.dt
                            CoeffCom.BB(2 * i - 1, 2 * i) = -CoeffCom.AW(i) * CoeffCom.dt
                            CoeffCom.BB(2 * i, 2 * i) = CoeffCom.BB(2 * i, 2 * i) + CoeffCom.AW(i) * CoeffCom.dt + VK(i) + CoeffCom.RQQ(i)
                            CoeffCom.BB(2 * i, 2 * i - 1) = -CoeffCom.AW(i) * CoeffCom.dt
                        Else
                            ' JHs = 1 holds A, so column 2i - 1 carries HH with -1 in the wall row
                            ' and 0 in the air row. JHs = 0 holds Ai, so column 2i carries HH with
                            ' -1 in the air row.
                            If CoeffCom.JHs(i) = 1 Then
                                CoeffCom.BB(2 * i - 1, 2 * CoeffCom.Nsitu + 1) = CoeffCom.BB(2 * i - 1, 2 * CoeffCom.Nsitu + 1) + HK(i) - HJ(i) - CoeffCom.AW(i) * CoeffCom.dt * A(i)
                                CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) = CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) - VCK(i) + CoeffCom.AW(i) * CoeffCom.dt * A(i)
                                CoeffCom.BB(2 * i - 1, 2 * i - 1) = -1
                                CoeffCom.BB(2 * i - 1, 2 * i) = -CoeffCom.AW(i) * CoeffCom.dt
                                CoeffCom.BB(2 * i, 2 * i) = CoeffCom.BB(2 * i, 2 * i) + CoeffCom.AW(i) * CoeffCom.dt + VK(i) + CoeffCom.RQQ(i)
                                CoeffCom.BB(2 * i, 2 * i - 1) = 0
                            Else
                                CoeffCom.BB(2 * i - 1, 2 * CoeffCom.Nsitu + 1) = CoeffCom.BB(2 * i - 1, 2 * CoeffCom.Nsitu + 1) + HK(i) - HJ(i) + CoeffCom.AW(i) * CoeffCom.dt * Ai(i)
                                CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) = CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) - VCK(i) - (CoeffCom.AW(i) * CoeffCom.dt + VK(i) + CoeffCom.RQQ(i)) * Ai(i)
                                CoeffCom.BB(2 * i - 1, 2 * i - 1) = CoeffCom.BB(2 * i - 1, 2 * i - 1) + CoeffCom.AW(i) * CoeffCom.dt
                                CoeffCom.BB(2 * i - 1, 2 * i) = 0
                                CoeffCom.BB(2 * i, 2 * i) = -1
                                CoeffCom.BB(2 * i, 2 * i - 1) = -CoeffCom.AW(i) * CoeffCom.dt
                            End If
                        End If
                        i = i + 1
                    Loop
                    ' nx = 2 * Nsitu makes column 2 * Nsitu + 1 the right-hand side for GausCalc.
                    CoeffCom.nx = 2 * CoeffCom.Nsitu
                    GausCalc()
                    i = 1
                    Do While i <= CoeffCom.Nsitu
                        ' Results are read by column role: floating rooms get A and Ai with HH =
                        ' 0, JHs = 1 rooms get HH and Ai, and JHs = 0 rooms get A and HH.
                        If idr(i) = 1 Then
                            A(i) = CoeffCom.BB(2 * i - 1, 2 * CoeffCom.Nsitu + 1) : Ai(i) = CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) : HH(i) = 0 : CoeffCom.C(i) = CoeffCom.CP(i) + A(i) * CoeffCom.dt : CoeffCom.CI(i) = CoeffCom.CIP(i) + Ai(i) * CoeffCom.dt
                        Else
                            If CoeffCom.JHs(i) = 1 Then
                                HH(i) = CoeffCom.BB(2 * i - 1, 2 * CoeffCom.Nsitu + 1) : Ai(i) = CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) : CoeffCom.CI(i) = CoeffCom.CIP(i) + Ai(i) * CoeffCom.dt
                            Else
                                A(i) = CoeffCom.BB(2 * i - 1, 2 * CoeffCom.Nsitu + 1) : HH(i) = CoeffCom.BB(2 * i, 2 * CoeffCom.Nsitu + 1) : CoeffCom.C(i) = CoeffCom.CP(i) + A(i) * CoeffCom.dt
                            End If
                        End If
                        i = i + 1
                    Loop
                    ' Humidity for scheduled rooms is refreshed with the new temperatures before
                    ' latent loads are taken.
                    TransAbs()
                    i = 1
                    Do While i <= CoeffCom.Nsitu
                        ' Latent load of a held room with scheduled humidity: the change in Hv
                        ' times VoL, minus WL, plus moisture carried by outdoor air and inter-room
                        ' flows at the source room's Hv. Outdoor air is reduced by Coex for Jex 3
                        ' and combined Jex 4+, full for Jex 1 or 2, and absent for Jex 0.
                        If CoeffCom.Jch(i) = 0 And idr(i) = 0 Then
                            LH(i) = 700 * CoeffCom.VoL(i) * (CoeffCom.Hv(i) - CoeffCom.Hvp(i)) - WL(i)
                            If CoeffCom.Jex = 0 Then
                                CoeffCom.Vo(i) = 0
                            Else
                                CoeffCom.Vo(i) = Val(CoeffCom.DVent(i, CoeffCom.kvz + 5, CoeffCom.Khour))
                            End If
                            If CoeffCom.JBldg = 0 Then
                                CoeffCom.Vo(i) = CoeffCom.Vo(i) * CoeffCom.Sf(i)
                            End If
                            If CoeffCom.Jex = 3 Or (CoeffCom.Jex >= 4 And sign(i) = "外気合算") Then
                                LH(i) = LH(i) + 700 * (1 - CoeffCom.Coex(CoeffCom.Jex)) * CoeffCom.Vo(i) * (CoeffCom.Hv(i) - CoeffCom.Hv(0))
                            ElseIf CoeffCom.Jex = 1 Or CoeffCom.Jex = 2 Then
                                LH(i) = LH(i) + 700 * CoeffCom.Vo(i) * (CoeffCom.Hv(i) - CoeffCom.Hv(0))
                            End If
                            For j = 1 To 4 Step 1
                                If CoeffCom.DVent(i, CoeffCom.kvz + j, 0) = "" Then
                                    Exit For
                                Else
                                    For i0 = 0 To CoeffCom.Nsitu Step 1
                                        If CoeffCom.RN(i0) = CoeffCom.DVent(i, CoeffCom.kvz + j, 0) Then Exit For
                                    Next i0
                                    CoeffCom.Nkk = i0
                                    CoeffCom.Vo(i) = Val(CoeffCom.DVent(i, CoeffCom.kvz + j, CoeffCom.Khour))
                                    If CoeffCom.JBldg = 0 Or j = 1 Then
                                        CoeffCom.Vo(i) = CoeffCom.Vo(i) * CoeffCom.VoL(i)
                                    End If
                                    LH(i) = LH(i) + 700 * CoeffCom.Vo(i) * (CoeffCom.Hv(i) - CoeffCom.Hv(CoeffCom.Nkk))
                                End If
                            Next j
                        Else
                            LH(i) = 0
                        End If
                        ' With Jex 4 and above, OHH and OLL take the outdoor-air share of sensible
                        ' and latent load for held JTs = 0 rooms, and stay 0 when the room is
                        ' labelled combined.
                        If CoeffCom.JTs(i) = 0 And idr(i) = 0 And CoeffCom.Jex >= 4 Then
                            CoeffCom.Vo(i) = Val(CoeffCom.DVent(i, CoeffCom.kvz + 5, CoeffCom.Khour))
                            If CoeffCom.JBldg = 0 Then
                                CoeffCom.Vo(i) = CoeffCom.Vo(i) * CoeffCom.Sf(i)
                            End If
                            If sign(i) = "外気合算" Then
                                OHH(i) = 0 : OLL(i) = 0
                            Else
                                OHH(i) = 0.34 * (1 - CoeffCom.Coex(CoeffCom.Jex)) * CoeffCom.Vo(i) * (CoeffCom.CI(i) - CoeffCom.CI(0))          '外気によるm

                                If CoeffCom.JTs(i) = 0 Then
                                    OLL(i) = 700 * (1 - CoeffCom.Coex(CoeffCom.Jex)) * CoeffCom.Vo(i) * (CoeffCom.Hv(i) - CoeffCom.Hv(0))            '外気によるｍ
                                End If
                            End If
                        Else
                            OHH(i) = 0 : OLL(i) = 0
                        End If
                        'ケース６　外気冷房の判定
                        Select Case CoeffCom.Jhc
                            ' Heating: a negative HH or LH means the room needs cooling or drying.
                            ' With J4 = "忠実" and outdoor air, only a warning is set. Without an
                            ' outdoor-air unit or flow, negative HH floats the room and reruns,
                            ' while positive HH only drops LH. With a unit, OHH or OLL absorbs the
                            ' load when large enough (HH = -200, OHH = 500 leaves OHH = 300, HH =
                            ' 0); otherwise the room floats, labelled combined.
                            Case 1
                                If HH(i) < 0 Or LH(i) < 0 Then
                                    If CoeffCom.J4 = "忠実" And CoeffCom.Vo(i) > 0 Then
                                        CoeffCom.ck1 = "暖房時に室内冷房負荷が発生"
                                    ElseIf CoeffCom.Jex <= 3 Or CoeffCom.Vo(i) = 0 Then
                                        CoeffCom.ck1 = " 外調機なし！　湿度/室温再計算"
                                        If HH(i) > 0 Then
                                            LH(i) = 0 : CoeffCom.Jch(i) = 1
                                        Else
                                            HH(i) = 0 : LH(i) = 0 : idr(i) = 1 : CoeffCom.Jch(i) = 1 : CoeffCom.CIP(i) = CoeffCom.CI(i) : PTA = 1
                                        End If
                                    Else
                                        If HH(i) <= 0 Then
                                            If OHH(i) >= -HH(i) Then
                                                CoeffCom.ck3 = " 加熱を減らした低温の外気を送る！"
                                                OHH(i) = OHH(i) + HH(i)
                                                HH(i) = 0 : sign(i) = "外気除湿なし"
                                            Else
                                                CoeffCom.ck2 = " 冷房＆除湿！　室温湿度計算"
                                                idr(i) = 1
                                                CoeffCom.Jch(i) = 1
                                                CoeffCom.CIP(i) = CoeffCom.CI(i)
                                                PTA = 1 : sign(i) = "外気合算"
                                            End If
                                            If LH(i) < 0 Then
                                                If OLL(i) >= -LH(i) Then
                                                    CoeffCom.ck5 = " 加湿を減らした乾燥外気を送る！"
                                                    OLL(i) = OLL(i) + LH(i)
                                                    LH(i) = 0
                                                Else
                                                    CoeffCom.ck2 = " 冷房＆除湿！　室温湿度計算"
                                                    idr(i) = 1
                                                    CoeffCom.Jch(i) = 1
                                                    CoeffCom.CIP(i) = CoeffCom.CI(i)
                                                    PTA = 1 : sign(i) = "外気合算"
                                                End If
                                            End If
                                        Else
                                            If OLL(i) >= -LH(i) Then
                                                CoeffCom.ck5 = " 加湿を減らした乾燥外気を送る！"
                                                OLL(i) = OLL(i) + LH(i)
                                                LH(i) = 0
                                            Else
                                                CoeffCom.ck2 = " 冷房＆除湿！　室温湿度計算"
                                                LH(i) = 0
                                                idr(i) = 1
                                                CoeffCom.Jch(i) = 1
                                                CoeffCom.CIP(i) = CoeffCom.CI(i)
                                                PTA = 1 : sign(i) = "外気合算"
                                            End If
                                        End If
                                    End If
                                End If
                                ' A negative HH left over while the unit still cools or dries also
                                ' forces a floating rerun.
                                If HH(i) < 0 And CoeffCom.Jex >= 4 And (OHH(i) < 0 Or OLL(i) < 0) Then
                                    CoeffCom.ck6 = " 冷房時に暖房負荷が発生！　再計算"
                                    idr(i) = 1
                                    CoeffCom.Jch(i) = 1
                                    CoeffCom.CIP(i) = CoeffCom.CI(i)
                                    PTA = 1 : sign(i) = "外気合算"
                                End If
                            ' Cooling mirrors heating with the signs reversed: a positive HH or LH
                            ' is the unwanted load, to be covered by a negative OHH or OLL.
                            Case 2
                                If HH(i) > 0 Or LH(i) > 0 Then
                                    If CoeffCom.J4 = "忠実" And CoeffCom.Vo(i) > 0 Then
                                        CoeffCom.ck1 = " 冷房時に室内暖房負荷が発生"
                                    ElseIf CoeffCom.Jex <= 3 Or CoeffCom.Vo(i) = 0 Then
                                        CoeffCom.ck1 = " 外調機なし！　湿度/室温再計算"
                                        If HH(i) < 0 Then
                                            LH(i) = 0
                                            CoeffCom.Jch(i) = 1
                                        Else
                                            LH(i) = 0 : HH(i) = 0 : idr(i) = 1 : CoeffCom.Jch(i) = 1 : CoeffCom.CIP(i) = CoeffCom.CI(i) : PTA = 1
                                        End If
                                    Else
                                        If HH(i) >= 0 Then
                                            If -1 * OHH(i) >= HH(i) Then
                                                CoeffCom.ck3 = " 冷房を減らした高温の外気を送る！"
                                                OHH(i) = OHH(i) + HH(i)
                                                HH(i) = 0 : sign(i) = "外気除湿なし"
                                            Else
                                                CoeffCom.ck2 = " 暖房＆加湿！　室温湿度計算"
                                                idr(i) = 1
                                                CoeffCom.Jch(i) = 1
                                                CoeffCom.CIP(i) = CoeffCom.CI(i)
                                                PTA = 1 : sign(i) = "外気合算"
                                            End If
                                            If LH(i) > 0 Then
                                                If -1 * OLL(i) >= LH(i) Then
                                                    CoeffCom.ck5 = " 除湿を減らした湿潤外気を送る！"
                                                    OLL(i) = OLL(i) + LH(i)
                                                    LH(i) = 0
                                                Else
                                                    CoeffCom.ck2 = " 冷房＆除湿！　室温湿度計算"
                                                    idr(i) = 1
                                                    CoeffCom.Jch(i) = 1
                                                    CoeffCom.CIP(i) = CoeffCom.CI(i)
                                                    PTA = 1 : sign(i) = "外気合算"
                                                End If
                                            End If
                                        Else
                                            If -1 * OLL(i) >= LH(i) Then
                                                CoeffCom.ck5 = " 除湿を減らした湿潤外気を送る！"
                                                OLL(i) = OLL(i) + LH(i)
                                                LH(i) = 0
                                            Else
                                                CoeffCom.ck2 = " 冷房＆除湿！　室温湿度計算"
                                                idr(i) = 1
                                                CoeffCom.Jch(i) = 1
                                                CoeffCom.CIP(i) = CoeffCom.CI(i)
                                                PTA = 1 : sign(i) = "外気合算"
                                            End If
                                        End If
                                    End If
                                End If
                                If HH(i) > 0 And CoeffCom.Jex >= 4 And (OHH(i) > 0 Or OLL(i) > 0) Then
                                    CoeffCom.ck6 = " 冷房時に暖房負荷が発生！　再計算"
                                    idr(i) = 1
                                    CoeffCom.Jch(i) = 1
                                    CoeffCom.CIP(i) = CoeffCom.CI(i)
                                    PTA = 1 : sign(i) = "外気合算"
                                End If
                        End Select
                        ' In range mode's intermediate season with J4 = "忠実", a room more than 2
                        ' above the upper set value or 2 below the lower one is pulled back to
                        ' that set value and held. kj points TransAbs at that schedule. For
                        ' example upper 26 and Cx 28.5 exceed 28, so the rate aims at 26.
                        If CoeffCom.Hasps = "期間計算" And CoeffCom.Jhc = 3 And (CoeffCom.Temp(i, CoeffCom.kz + 3, CoeffCom.Khour) > 0 Or CoeffCom.Temp(i, CoeffCom.kz, CoeffCom.Khour) > 0) Then
                            If CoeffCom.JHs(i) = 1 Then
                                Cx = CoeffCom.C(i)
                            Else
                                Cx = CoeffCom.CI(i)
                            End If
                            If Cx > CoeffCom.Temp(i, CoeffCom.kz + 3, CoeffCom.Khour) + 2 And CoeffCom.J4 = "忠実" Then
                                If CoeffCom.JHs(i) = 1 Then
                                    A(i) = (CoeffCom.Temp(i, CoeffCom.kz + 3, CoeffCom.Khour) - CoeffCom.CP(i)) / CoeffCom.dt
                                    CoeffCom.C(i) = CoeffCom.CP(i) + A(i) * CoeffCom.dt
                                Else
                                    Ai(i) = (CoeffCom.Temp(i, CoeffCom.kz + 3, CoeffCom.Khour) - CoeffCom.CIP(i)) / CoeffCom.dt
                                    CoeffCom.CI(i) = CoeffCom.CIP(i) + Ai(i) * CoeffCom.dt
                                End If
                                idr(i) = 0 : PTA = 1 : kj(i) = CoeffCom.kz + 3
                            End If
                            If Cx < CoeffCom.Temp(i, CoeffCom.kz, CoeffCom.Khour) - 2 And CoeffCom.J4 = "忠実" Then
                                If CoeffCom.JHs(i) = 1 Then
                                    A(i) = (CoeffCom.Temp(i, CoeffCom.kz, CoeffCom.Khour) - CoeffCom.CP(i)) / CoeffCom.dt
                                    CoeffCom.C(i) = CoeffCom.CP(i) + A(i) * CoeffCom.dt
                                Else
                                    Ai(i) = (CoeffCom.Temp(i, CoeffCom.kz, CoeffCom.Khour) - CoeffCom.CIP(i)) / CoeffCom.dt
                                    CoeffCom.CI(i) = CoeffCom.CIP(i) + Ai(i) * CoeffCom.dt
                                End If
                                idr(i) = 0 : PTA = 1 : kj(i) = CoeffCom.kz
                            End If
                        End If
                        ' The humidity solve runs inside the per-room loop, once for each room
                        ' processed, over all Jch = 1 rooms; floating rooms with outdoor-air
                        ' cooling join it.
                        CoeffCom.Nrh = 0
                        For k = 1 To CoeffCom.Nsitu Step 1
                            If idr(k) = 1 And sign(k) = "外気冷房" Then
                                'ケース１，２で外気冷房あり
                                CoeffCom.Jch(k) = 1
                            End If
                            If CoeffCom.Jch(k) = 1 Then CoeffCom.Nrh = CoeffCom.Nrh + 1
                        Next k
                        If CoeffCom.Nrh > 0 Then
                            TransAbs()
                            HumidCalc()
                            CoeffCom.nx = CoeffCom.Nrh : GausCalc() : TransRH() : clearRH()
                        End If
                        ' The label is cleared only after HumidCalc has read it.
                        sign(i) = ""
                        i = i + 1
                    Loop
                    '
                Loop Until PTA <> 1
                ' Each substep adds value times dt, so when Kaisu * dt = 1 the hourly entry is the
                ' mean; for example 100, 100, 120 and 80 at dt = 0.25 give 100.
                For i = 1 To CoeffCom.Nsitu Step 1
                    CoeffCom.RSH(i, CoeffCom.Khour) = CoeffCom.RSH(i, CoeffCom.Khour) + HH(i) * CoeffCom.dt
                    CoeffCom.RLH(i, CoeffCom.Khour) = CoeffCom.RLH(i, CoeffCom.Khour) + LH(i) * CoeffCom.dt
                    CoeffCom.RLW(i, CoeffCom.Khour) = CoeffCom.RLW(i, CoeffCom.Khour) + WL(i) * CoeffCom.dt : CoeffCom.RSW(i, CoeffCom.Khour) = CoeffCom.RSW(i, CoeffCom.Khour) + (WS(i) + CoeffCom.DLt(i, CoeffCom.kz, CoeffCom.Khour) + CoeffCom.DDt(i, CoeffCom.kz, CoeffCom.Khour)) * CoeffCom.dt
                    ' tSW gets half of the internal gain; the wall loop below subtracts heat
                    ' through walls of Kind 7 and above.
                    CoeffCom.tSW(CoeffCom.Khour) = CoeffCom.tSW(CoeffCom.Khour) + 0.5 * (WS(i) + CoeffCom.DLt(i, CoeffCom.kz, CoeffCom.Khour) + CoeffCom.DDt(i, CoeffCom.kz, CoeffCom.Khour)) * CoeffCom.dt
                Next i
                CoeffCom.Ln = 0
                For k = 1 To CoeffCom.kabe Step 1
                    ' WH is heat through wall k from the room side minus the far side, from
                    ' present values, rates and response terms. The ZJ and ZK updates then roll
                    ' each term forward by EM with the new rates for the next substep.
                    WH(k) = CoeffCom.BOJ(k) * CoeffCom.CP(CoeffCom.No(k)) + A(CoeffCom.No(k)) * CoeffCom.XOJ(k) - CoeffCom.BOK(k) * CoeffCom.CP(CoeffCom.Nk(k)) - A(CoeffCom.Nk(k)) * CoeffCom.XOK(k)
                    j = 1
                    Do While CoeffCom.EM(k, j) > 0 And j <= 10
                        WH(k) = WH(k) + CoeffCom.ZJ(k, j) * CoeffCom.EM(k, j) - CoeffCom.ZK(k, j) * CoeffCom.EM(k, j)
                        CoeffCom.ZJ(k, j) = CoeffCom.ZJ(k, j) * CoeffCom.EM(k, j) + A(CoeffCom.No(k)) * CoeffCom.XJ(k, j)
                        CoeffCom.ZK(k, j) = CoeffCom.ZK(k, j) * CoeffCom.EM(k, j) + A(CoeffCom.Nk(k)) * CoeffCom.XK(k, j)
                        j = j + 1
                    Loop

                    If CoeffCom.Kind(k) >= 7 Then
                        CoeffCom.tSW(CoeffCom.Khour) = CoeffCom.tSW(CoeffCom.Khour) - WH(k) * CoeffCom.dt
                    End If
                    If CoeffCom.Nk(k) >= CoeffCom.Nsitu + CoeffCom.Ngn + CoeffCom.Ndc And CoeffCom.Kind(k) = 4 Then
                        ' Kind 4 walls whose far node is Nsitu + Ngn + Ndc or above add to the
                        ' room's Solr.
                        CoeffCom.Solr(CoeffCom.No(k), CoeffCom.Khour) = CoeffCom.Solr(CoeffCom.No(k), CoeffCom.Khour) + CoeffCom.Sw(k) * 9 * CoeffCom.C(CoeffCom.Nk(k)) * CoeffCom.dt
                    End If
                    If CoeffCom.Kind(k) = 4 Or CoeffCom.Kind(k) = 5 Then
                        CoeffCom.tSl(CoeffCom.Khour) = CoeffCom.tSl(CoeffCom.Khour) - WH(k) * CoeffCom.dt
                    End If
                    ' Walls not named "-" get output column Ln in wall order, the same order
                    ' Result1 uses for wall names. Kind 1 walls subtract the far-side terms of
                    ' Kind 4 walls with the same Node and room, and a Kind 2 wall followed by a
                    ' Kind 6 wall subtracts that neighbour's terms.
                    If CoeffCom.Wn(k) <> "-" Then
                        CoeffCom.Ln = CoeffCom.Ln + 1
                        If CoeffCom.Kind(k) = 1 Then
                            CoeffCom.LL = 1
                            Do While CoeffCom.LL <= CoeffCom.kabe
                                If CoeffCom.Node(k) = CoeffCom.Node(CoeffCom.LL) And CoeffCom.No(k) = CoeffCom.No(CoeffCom.LL) And CoeffCom.Kind(CoeffCom.LL) = 4 Then
                                    WH(k) = WH(k) - CoeffCom.BOK(CoeffCom.LL) * CoeffCom.CP(CoeffCom.Nk(CoeffCom.LL)) - A(CoeffCom.Nk(CoeffCom.LL)) * CoeffCom.XOK(CoeffCom.LL)
                                    j = 1
                                    Do While CoeffCom.ZK(CoeffCom.LL, j) > 0 And j <= 10
                                        WH(k) = WH(k) - CoeffCom.ZK(CoeffCom.LL, j)
                                        j = j + 1
                                    Loop
                                End If
                                CoeffCom.LL = CoeffCom.LL + 1
                            Loop
                        Else
                            If CoeffCom.Kind(k) = 2 And CoeffCom.Kind(k + 1) = 6 Then
                                CoeffCom.LL = k + 1
                                WH(k) = WH(k) - CoeffCom.BOK(CoeffCom.LL) * CoeffCom.CP(CoeffCom.Nk(CoeffCom.LL)) - A(CoeffCom.Nk(CoeffCom.LL)) * CoeffCom.XOK(CoeffCom.LL)
                                j = 1
                                Do While CoeffCom.EM(k, j) > 0 And j <= 10
                                    WH(k) = WH(k) - CoeffCom.ZK(CoeffCom.LL, j)
                                    j = j + 1
                                Loop
                            End If
                        End If
                        ' Wall temperature is the room value after this substep minus WH / Sw / 9.
                        CoeffCom.Cwt(CoeffCom.Ln, CoeffCom.Khour) = (CoeffCom.CP(CoeffCom.No(k)) + A(CoeffCom.No(k)) * CoeffCom.dt) - WH(k) / CoeffCom.Sw(k) / 9
                    End If
                Next k
                ' C = CP + A * dt for every node, then CP and CIP take the new values. Cm and Cim
                ' are written each substep for node 0 and the rooms, so the last substep's value
                ' stands for the hour.
                For i = 0 To CoeffCom.Nko + CoeffCom.Nsitu Step 1
                    CoeffCom.C(i) = CoeffCom.CP(i) + A(i) * CoeffCom.dt : If i <= CoeffCom.Nsitu Then CoeffCom.Cm(i, CoeffCom.Khour) = CoeffCom.C(i) : CoeffCom.Cim(i, CoeffCom.Khour) = CoeffCom.CI(i)
                    CoeffCom.CP(i) = CoeffCom.C(i) : CoeffCom.CIP(i) = CoeffCom.CI(i)
                Next i
                For i1 = 1 To CoeffCom.Nsitu Step 1
                    CoeffCom.Hvp(i1) = CoeffCom.Hv(i1)
                    WSp(i1) = WS(i1)
                Next i1
                ' Extremes are checked per room and per substep, and in range mode they include
                ' the warm-up days.
                For i = 1 To CoeffCom.Nsitu Step 1
                    If CoeffCom.C(i) > Tmax Then Tmax = CoeffCom.C(i) : Rmax = CoeffCom.RN(i)
                    If CoeffCom.C(i) < Tmin Then Tmin = CoeffCom.C(i) : Rmin = CoeffCom.RN(i)
                Next i
                ' Outdoor-air loads are summed only when a ventilation type is set.
                If CoeffCom.Jex > 0 Then
                    For i6 = 1 To CoeffCom.Nsitu Step 1
                        CoeffCom.OSH(CoeffCom.Khour) = CoeffCom.OSH(CoeffCom.Khour) + OHH(i6) * CoeffCom.dt : CoeffCom.OLH(CoeffCom.Khour) = CoeffCom.OLH(CoeffCom.Khour) + OLL(i6) * CoeffCom.dt
                    Next i6
                End If
                KD = KD + 1
            Loop
            '
            For i = 1 To CoeffCom.Nsitu Step 1
                ' At hour end, temperatures and RH are averaged as value / 24 and loads and gains
                ' are summed; clear3 must have zeroed them before the day.
                CoeffCom.ACm(i) = CoeffCom.ACm(i) + CoeffCom.Cm(i, CoeffCom.Khour) / 24
                CoeffCom.ACim(i) = CoeffCom.ACim(i) + CoeffCom.Cim(i, CoeffCom.Khour) / 24
                CoeffCom.ARH(i) = CoeffCom.ARH(i) + CoeffCom.RH(i, CoeffCom.Khour) / 24
                CoeffCom.SRSH(i) = CoeffCom.SRSH(i) + CoeffCom.RSH(i, CoeffCom.Khour)
                CoeffCom.SRLH(i) = CoeffCom.SRLH(i) + CoeffCom.RLH(i, CoeffCom.Khour)
                CoeffCom.SSolr(i) = CoeffCom.SSolr(i) + CoeffCom.Solr(i, CoeffCom.Khour)
                CoeffCom.SRSW(i) = CoeffCom.SRSW(i) + CoeffCom.RSW(i, CoeffCom.Khour)
                CoeffCom.SRLW(i) = CoeffCom.SRLW(i) + CoeffCom.RLW(i, CoeffCom.Khour)
            Next i
            CoeffCom.ACm(0) = CoeffCom.ACm(0) + CoeffCom.Cm(0, CoeffCom.Khour) / 24
            CoeffCom.ATv = CoeffCom.ATv + CoeffCom.Tv(0, CoeffCom.Khour) / 24
            CoeffCom.AOHumid = CoeffCom.AOHumid + CoeffCom.OHumid(CoeffCom.Khour) / 24
            CoeffCom.SOSH = CoeffCom.SOSH + CoeffCom.OSH(CoeffCom.Khour)
            CoeffCom.SOLH = CoeffCom.SOLH + CoeffCom.OLH(CoeffCom.Khour)
            CoeffCom.StSW = CoeffCom.StSW + CoeffCom.tSW(CoeffCom.Khour)
            ' Wall temperatures are averaged over indices 1 to 10, the same range cleared each
            ' hour.
            For i = 1 To 10
                CoeffCom.ACwt(i) = CoeffCom.ACwt(i) + CoeffCom.Cwt(i, CoeffCom.Khour) / 24
            Next i
            CoeffCom.Khour = CoeffCom.Khour + 1
        Loop
    End Sub

    ''' <summary>
    ''' Zeroes the daily averages and sums that TempCalc adds to and result3 writes. Load calls it
    ''' before each recorded day, and the warm-up days skip it.
    ''' </summary>
    Private Sub clear3()
        Dim i As Integer
        For i = 1 To CoeffCom.Nsitu Step 1
            CoeffCom.ACm(i) = 0
            CoeffCom.ACim(i) = 0
            CoeffCom.ARH(i) = 0
            CoeffCom.SRSH(i) = 0
            CoeffCom.SRLH(i) = 0
            CoeffCom.SSolr(i) = 0
            CoeffCom.SRSW(i) = 0
            CoeffCom.SRLW(i) = 0
        Next i
        CoeffCom.ACm(0) = 0 : CoeffCom.ATv = 0 : CoeffCom.AOHumid = 0 : CoeffCom.SOSH = 0 : CoeffCom.SOLH = 0 : CoeffCom.StSW = 0
        For i = 1 To 10 Step 1
            CoeffCom.ACwt(i) = 0
        Next i

    End Sub

    ''' <summary>
    ''' Sets Keizoku = 1, so a later Load of this form skips initial values, the header and the
    ''' warm-up, then opens the input form that matches JTo. A JTo outside 0 to 5 opens nothing.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim formx As Form

        CoeffCom.Keizoku = 1

        Select Case CoeffCom.JTo
            Case 0
                formx = New Calc0
                formx.Show()
            Case 1
                formx = New Calc1
                formx.Show()
            Case 2
                formx = New Calc2
                formx.Show()
            Case 3
                formx = New Calc3
                formx.Show()
            Case 4
                formx = New Calc6
                formx.Show()
            Case 5
                formx = New Calc7
                formx.Show()
        End Select

        Me.Close()
    End Sub
    '
    Sub Oqupant(ByVal Nl As Object, ByVal CC As Object)
        ' Sets occupant gains for room Nl at temperature CC. qa and qb are linear in CC, with
        ' coefficients chosen by Jhc and activity level kq, and each level then bounds them. They
        ' scale by the Dhuman schedule into WL (from qa) and WS (from qb). With JBldg = 0 the
        ' schedule is a percentage times Sf divided by Human(Nl). WS is reset first, but WL is
        ' written only when Human(Nl) > 0.
        WS(Nl) = 0
        If CoeffCom.Human(Nl) > 0 Then
            Dim qa, qb As Single
            Dim kq As Integer
            ' The activity level is Kwork + 1, forced to 1 for hours up to 6 and from 23 on.
            kq = CoeffCom.Kwork(Nl) + 1
            If CoeffCom.Khour <= 6 Or CoeffCom.Khour >= 23 Then
                kq = 1
            End If
            qa = CoeffCom.e1(CoeffCom.Jhc, kq) * CC + CoeffCom.e2(CoeffCom.Jhc, kq)
            qb = CoeffCom.d1(CoeffCom.Jhc, kq) * CC + CoeffCom.d2(CoeffCom.Jhc, kq)
            Select Case kq
                Case 1
                    If qa < 10 Then qa = 10
                    If qb > 80 Then qb = 90
                Case 2
                    If qa < 15 Then qa = 10
                    If qb > 90 Then qb = 100
                Case 3
                    If qa < 20 Then qa = 10
                    If qb > 100 Then qb = 120
                Case 4
                    If qa < 30 Then qa = 10
                    If qb > 110 Then qb = 130
                Case 5
                    If qa < 40 Then qa = 10
                    If qb > 160 Then qb = 190
            End Select
            If CoeffCom.JBldg = 0 Then
                WS(Nl) = qb * CoeffCom.Dhuman(Nl, CoeffCom.kz, CoeffCom.Khour) / 100 * CoeffCom.Sf(Nl) / CoeffCom.Human(Nl)
                WL(Nl) = qa * CoeffCom.Dhuman(Nl, CoeffCom.kz, CoeffCom.Khour) / 100 * CoeffCom.Sf(Nl) / CoeffCom.Human(Nl)
            Else
                WS(Nl) = qb * CoeffCom.Dhuman(Nl, CoeffCom.kz, CoeffCom.Khour)
                WL(Nl) = qa * CoeffCom.Dhuman(Nl, CoeffCom.kz, CoeffCom.Khour)
            End If
        End If
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label5.Click

    End Sub
End Class
