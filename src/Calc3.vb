' Collects calculation settings from the form into the shared CoeffCom module, loads one day of
' hourly weather data from a fixed-width record file, runs the preparatory calculations and then
' opens the next form. On load, a region table is read from CoeffCom.Wkfile into parallel arrays
' indexed by list position, and ListBox1 is filled from it. Choosing a region sets CoeffCom.Nregn,
' which Button1 later uses to build the weather file path, so Load must run before Button1.
' Button3 loads the building data file and, when ground-contact rooms exist, fills a grid whose
' temperatures Button1 copies into CoeffCom. The check-list handlers keep a single item checked
' and store the chosen mode flags and unit factor in CoeffCom for Button1 to read.
Imports System.IO

Public Class Calc3
    Dim i, iii, k1 As Integer

    Dim Xt, CL As Single

    Dim nno As Integer
    Dim Bzfile As String

    ''' <summary>
    ''' Holds one record of the weather file. Len(siken2) is passed to FileOpen as the record
    ''' length, so each FileGet record number reads one line of 24 four-character hourly fields (96
    ''' characters) plus padding.
    ''' </summary>
    Private Structure test2
        <VBFixedString(102)> Public s2 As String
    End Structure

    Dim siken2 As New test2

    Dim fb, Fx, dummy, dummy1, dummy2, dummy3 As String
    Dim m, np As Integer
    Dim tac, a As String
    ''' <summary>
    ''' Nspt and Rspt receive the fourth and fifth fields of each region row in Wkfile, at indices 0
    ''' to 100, in the same order as ListBox1. Button1 joins them into the weather folder and file
    ''' names.
    ''' </summary>
    Dim Nspt(100) As String
    Dim Rspt(100) As String
    Dim b As String
    Dim ic As Integer
    Dim regn1 As String
    ''' <summary>
    ''' Runs the calculation setup in a fixed order: copies the form inputs, picks the day and
    ''' weather file, reads records 2 to 5, computes ground temperatures if needed, sets the mode
    ''' indices, calls PreCalc and Solar, writes Succs.tmp and opens the next form. Nothing runs
    ''' past the file check when the weather file is missing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim fileNo As Integer
        ' One file number serves both the weather file and Succs.tmp. This works because the
        ' weather file is closed before Succs.tmp is opened.
        fileNo = FreeFile()

        CoeffCom.Fm = TextBox1.Text                                   '指定したデータファイルの設定
        CoeffCom.Fy = TextBox2.Text
        ' With JTo at 3, the JTo <= 5 test further down passes, so Solar runs unless PreCalc
        ' changes JTo.
        CoeffCom.JTo = 3
        CoeffCom.Title = TextBox3.Text
        ' Val gives 0 for empty or non-numeric text, so a blank day count becomes nissu = 0
        ' without an error.
        CoeffCom.nissu = Val(TextBox4.Text)                           '計算日数の設定

        With ComboBox1
            If .SelectedIndex <> -1 Then
                CoeffCom.DTN = Val(.SelectedItem.ToString())
            End If
        End With

        ' In a continued run (Keizoku > 0) with a changed time step, dt must hold the new value
        ' before dtchange is called. For example, with dt 0.25 and DTN 0.5, dt becomes 0.5 and
        ' then dtchange runs. In a new run, dt is simply overwritten.
        If CoeffCom.Keizoku > 0 And CoeffCom.dt <> CoeffCom.DTN Then
            CoeffCom.dt = CoeffCom.DTN
            CoeffCom.dtchange()
        End If
        CoeffCom.dt = CoeffCom.DTN

        '地方名の設定
        With ListBox1
            If .SelectedIndex <> -1 Then
                CoeffCom.Regn = .SelectedItem.ToString()
            End If
        End With

        CoeffCom.rLati = Val(TextBox5.Text)                                      '緯　度の設定
        CoeffCom.rLong = Val(TextBox6.Text)                                      '経　度の設定
        '計算方式の設定
        With CheckedListBox1
            ' Items 3 and 4 are the heating days. They give Jhc 1 with the pair m11 = 1, n11 = 30,
            ' and every other choice gives Jhc 2 with 8 and 1. The pair is later passed to
            ' GroundTemp and Solar.
            If CheckedListBox1.GetItemChecked(3) Or CheckedListBox1.GetItemChecked(4) Then
                CoeffCom.Jhc = 1
                CoeffCom.m11 = 1
                CoeffCom.n11 = 30
            Else
                CoeffCom.Jhc = 2
                CoeffCom.m11 = 8
                CoeffCom.n11 = 1
            End If
        End With

        ' 地盤データと気象データの切り替え 地盤計算と気象データのいずれかを選択するボタンを追加　2009.10.9
        'CheckedListBox4 に アイテムが二つ、EA気象データとOrangeが存在する。アイテム配列の先頭インデックスは０
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Select Case CheckedListBox4.SelectedIndex

            ' Builds the path from the region's Nspt and Rspt plus the day code. For example, Nspt
            ' "X", Rspt "Y" and day "C 12_Si" give "X_Y/XC 12_Si.hasH". If no day is checked, tac
            ' keeps whatever value it last had, possibly one set by
            ' CheckedListBox1_SelectedIndexChanged.
            Case 0          'EA気象データ　地盤計算をしません。　周囲環境を裸地に固定

                If CheckedListBox1.GetItemChecked(0) Then tac = "C 12_Si"  '冷房　蒸暑日
                If CheckedListBox1.GetItemChecked(1) Then tac = "C 20_Si"  '冷房　炎暑日
                ' The autumn day replaces the Jhc, m11 and n11 values chosen above with 2, 9 and
                ' 15.
                If CheckedListBox1.GetItemChecked(2) Then                  '冷房　秋口炎暑日
                    CoeffCom.Jhc = 2
                    CoeffCom.m11 = 9
                    CoeffCom.n11 = 15
                    tac = "C 30_Si"
                End If

                If CheckedListBox1.GetItemChecked(3) Then tac = "H 12_Si" '暖房　厳寒乾燥日
                If CheckedListBox1.GetItemChecked(4) Then tac = "H 22_Si" '暖房　厳寒曇天日
                a = Nspt(CoeffCom.Nregn) & "_" & Rspt(CoeffCom.Nregn) & "/" & Nspt(CoeffCom.Nregn)
                a = a & tac & ".hasH"

            ' This branch puts the file under "Orange/" and uses the region's display name from
            ' spot, not Nspt, as the file stem. If CheckedListBox4 has neither index 0 nor 1
            ' selected, a is not rebuilt and the previous path is used.
            Case 1          '地盤計算をします。　周囲環境を指定します。気象データOrange固定

                If CheckedListBox1.GetItemChecked(0) Then tac = "C 1"           '冷房　蒸暑日
                If CheckedListBox1.GetItemChecked(1) Then tac = "C 2"           '冷房　炎暑日
                If CheckedListBox1.GetItemChecked(2) Then        '冷房　秋口炎暑日
                    CoeffCom.Jhc = 2
                    CoeffCom.m11 = 9
                    CoeffCom.n11 = 15
                    tac = "C 3"
                End If
                If CheckedListBox1.GetItemChecked(3) Then tac = "H 1" '暖房　厳寒乾燥日
                If CheckedListBox1.GetItemChecked(4) Then tac = "H 2"  　　　　　　　　　  '暖房　厳寒曇天日
                a = "Orange/" & Nspt(CoeffCom.Nregn) & "_" & Rspt(CoeffCom.Nregn) & "/" & CoeffCom.spot(CoeffCom.Nregn) & tac & ".hasH"

        End Select
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Bzfile = "../../hasH-Data/" & a

        ' ic stays 0 only when a usable file is found. MsgBox with OkOnly returns OK (value 1), so
        ' after any missing-file message the whole read block is skipped and the form stays open.
        ic = 0
        If (File.Exists(Bzfile) = True) Then

        Else
            ' Only the autumn day has a fallback. A missing C 30_Si file is replaced by C 31_Si,
            ' and the read below goes ahead with the new path if that file exists.
            If tac = "C 30_Si" Then
                tac = "C 31_Si"　                      '季節指定をしたが、ファイルが存在しない場合

                a = Nspt(CoeffCom.Nregn) & "_" & Rspt(CoeffCom.Nregn) & "/" & Nspt(CoeffCom.Nregn)
                a = a & tac & ".hasH"

                Bzfile = "../../hasH-Data/" & a
                If (File.Exists(Bzfile) = False) Then ic = MsgBox("ファイル" & "[" & Bzfile & "]は存在しません。該当する気象データファイルをダウンロードしましたか？", MsgBoxStyle.OkOnly, "オープンエラー")
            Else
          
                ic = MsgBox("ファイル" & "[" & Bzfile & "]は存在しません。該当する気象データファイルをダウンロードしましたか？", MsgBoxStyle.OkOnly, "オープンエラー")
            End If
        End If

        If ic = 0 Then

            ' Record 1 is read but immediately replaced by record 2, so only records 2 to 5 supply
            ' data.
            FileOpen(fileNo, Bzfile, OpenMode.Random, OpenAccess.Read, , Len(siken2))

            FileGet(fileNo, siken2, 1)
            b = siken2.s2

            FileGet(fileNo, siken2, 2)
            b = siken2.s2

            For i As Integer = 1 To 24
                ' Hour i occupies characters 4i-3 to 4i, so hour 1 is characters 1 to 4 and hour
                ' 24 is characters 93 to 96. Values are stored in tenths: "0253" becomes 25.3.
                ' Blank fields give 0.
                CoeffCom.Temp(0, 1, i) = Val(Mid(b, (i * 4 - 3), 4)) / 10
            Next

            FileGet(fileNo, siken2, 3)
            b = siken2.s2
            For i As Integer = 1 To 24
                Xt = Val(Mid(b, (i * 4 - 3), 4)) / 10

                CoeffCom.OHumid(i) = Xt
                ' This is the psychrometric relation p = P·x/(x + 622) with total pressure P = 760
                ' mmHg and x in g/kg. For example, Xt = 10 gives 7600/632 ≈ 12.03.
                CoeffCom.Ft(i) = Xt * 760 / (Xt + 622)
            Next
            nno = nno + 1

            FileGet(fileNo, siken2, 4)
            b = siken2.s2
            For i As Integer = 1 To 24
                ' The integer field is scaled by cq, which is 1.16 or 2.76 depending on the
                ' CheckedListBox5 choice. For example, "0150" with cq 2.76 gives 414.
                CoeffCom.Dn(i) = Val(Mid(b, (i * 4 - 3), 4)) * CoeffCom.cq

            Next

            FileGet(fileNo, siken2, 5)
            b = siken2.s2
            For i As Integer = 1 To 24
                CoeffCom.Sh(i) = Val(Mid(b, (i * 4 - 3), 4)) * CoeffCom.cq
            Next

            FileClose(fileNo)

            ' Only a new run with ground-contact rooms does this. Each grid row is copied twice,
            ' so row i fills positions 2i+1 and 2i+2 of TmpC and TmpD. With Ngn = 2, row 0 fills
            ' positions 1 and 2 and row 1 fills positions 3 and 4, before GroundTemp runs for the
            ' chosen m11/n11 pair.
            If CoeffCom.Ngn > 0 And CoeffCom.Keizoku = 0 Then             '地中温度の計算
                m = 0
                For i As Integer = 0 To CoeffCom.Ngn - 1
                    For k1 As Integer = 0 To 1
                        CoeffCom.TmpC(m + 1) = DataGridView1(2, i).Value
                        CoeffCom.TmpD(m + 1) = DataGridView1(3, i).Value
                        m = m + 1
                    Next
                Next
                CoeffCom.GroundTemp(CoeffCom.m11, CoeffCom.n11)
            End If

            ' ck7 collects the text of every checked mode, each followed by CRLF, and j counts
            ' them. With none checked, the form returns to Succsmenu without writing Succs.tmp.
            Dim j As Integer
            j = 0
            CoeffCom.ck7 = ""
            For Each itm In CheckedListBox2.CheckedItems
                j = j + 1
                CoeffCom.ck7 = CoeffCom.ck7 & itm.ToString() & vbCrLf
            Next

            If j = 0 Then
                MsgBox("発生熱・換気モードが選択されていません。")
                Dim f3 As System.Windows.Forms.Form = New Succsmenu()    '90.80.70
                f3.Show()
                Me.Close()
                Exit Sub
            End If

            ' kz is taken from the selected index, not the check state. The single-check handler
            ' keeps the two aligned. No selection gives kz = 0, which matches no case below.
            CoeffCom.kz = CheckedListBox2.SelectedIndex + 1

            ' For Jclas 0, kjz is kz for Jhc 1 and kz + 3 for Jhc 2 or 3, and kvz is 0, 5 or 10
            ' for kz 1, 2 or 3. For example, Jhc 2 with kz 2 gives kjz 5 and kvz 5.
            If CoeffCom.Jclas = 0 Then
                Select Case CoeffCom.Jhc
                    Case 1
                        CoeffCom.kjz = CoeffCom.kz
                    Case 2
                        CoeffCom.kjz = CoeffCom.kz + 3
                    Case 3
                        CoeffCom.kjz = CoeffCom.kz + 3

                End Select

                Select Case CoeffCom.kz
                    Case 1
                        CoeffCom.kvz = 0
                    Case 2
                        CoeffCom.kvz = 5
                    Case 3
                        CoeffCom.kvz = 10

                End Select
            Else
                ' For other Jclas values, the indices are fixed by Jhc alone, except that kzz = 2
                ' (the third mode item) switches to kz 3 and kvz 10, with kjz 2 or 5. Cases 2 and
                ' 3 set identical values.
                Select Case CoeffCom.Jhc
                    Case 1       '冷　房
                        CoeffCom.kjz = 1
                        CoeffCom.kz = 1
                        CoeffCom.kvz = 0
                        If CoeffCom.kzz = 2 Then
                            CoeffCom.kjz = 2
                            CoeffCom.kz = 3
                            CoeffCom.kvz = 10
                        End If
                    Case 2       '暖　房
                        CoeffCom.kjz = 4
                        CoeffCom.kz = 2
                        CoeffCom.kvz = 5
                        If CoeffCom.kzz = 2 Then
                            CoeffCom.kjz = 5
                            CoeffCom.kz = 3
                            CoeffCom.kvz = 10
                        End If
                    Case 3       '換　気
                        CoeffCom.kjz = 4
                        CoeffCom.kz = 2
                        CoeffCom.kvz = 5
                        If CoeffCom.kzz = 2 Then
                            CoeffCom.kjz = 5
                            CoeffCom.kz = 3
                            CoeffCom.kvz = 10
                        End If
                End Select

            End If
            ' When this changes the index, CheckedListBox2_SelectedIndexChanged runs, checks item
            ' 0 and resets kzz to 0. kz has already been taken by this point.
            CheckedListBox2.SelectedIndex = 0


            ' J2 is set before PreCalc so that the calculation sees it.
            CoeffCom.J2 = "放熱"
            If CoeffCom.Keizoku = 0 Then CoeffCom.PreCalc()
            ' PreCalc reads Albe, so the chosen albedo and Solar come after it.
            CoeffCom.Alb = CoeffCom.Albe(ComboBox3.SelectedIndex)
            If CoeffCom.JTo <= 5 Then
                CoeffCom.Solar(CoeffCom.m11, CoeffCom.n11)
            End If

            ' Succs.tmp is relative to the current directory. Output mode truncates it, and
            ' WriteLine writes the four values comma-separated with strings quoted.
            Fx = "Succs.tmp"


            FileOpen(fileNo, Fx, OpenMode.Output)

            WriteLine(fileNo, CoeffCom.nissu, CoeffCom.J1, CoeffCom.J3, CoeffCom.J4)

            FileClose(fileNo)

            If ic > 0 Then
                Dim f3 As System.Windows.Forms.Form = New Succsmenu()    '90.80.70
                f3.Show()
            Else
                Dim f3 As System.Windows.Forms.Form = New SuccsCal3  '09.07.05 SuccsCal3 にフォームを変更した。
                f3.Show()                                               '発生熱・換気モード選択のタブを設置
            End If

            ' The next form is shown before this one closes, so the application keeps an open
            ' form.
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Returns to Succsmenu without changing any CoeffCom settings.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim f3 As System.Windows.Forms.Form = New Succsmenu()    '90.80.70
        f3.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same as Button2: shows Succsmenu and closes this form.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim f3 As System.Windows.Forms.Form = New Succsmenu()    '90.80.70
        f3.Show()
        Me.Close()

    End Sub


    ''' <summary>
    ''' Sets up the mode list, restores file names in a continued run, loads the region table and
    ''' then picks default selections. Each selection fires its handler, which stores the matching
    ''' CoeffCom values.
    ''' </summary>
    Private Sub Calc3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim fileNo As Integer
        fileNo = FreeFile()

        CheckedListBox2.Items.Clear()      　'発生熱・換気モォードの表示
        CheckedListBox2.Items.Add("平日モード")
        CheckedListBox2.Items.Add("休日/土曜モード")
        CheckedListBox2.Items.Add("日曜モード")

        If CoeffCom.Keizoku = 1 Then
            TextBox1.Text = CoeffCom.Fm
            ' When only the input file is known, the output name is derived through FileName,
            ' which also fills fb for later use by TextBox3_TextChanged.
            If CoeffCom.Fm <> "" And CoeffCom.Fy = "" Then
                CoeffCom.FileName(CoeffCom.Fm, fb)
                CoeffCom.Fy = fb & ".csv"
            End If
            TextBox2.Text = CoeffCom.Fy
        End If

        FileOpen(fileNo, CoeffCom.Wkfile, OpenMode.Input)
        ' The first eight fields of Wkfile, one row's width, are read and discarded before the
        ' region rows.
        Input(fileNo, dummy1)
        Input(fileNo, dummy2)
        Input(fileNo, dummy3)
        Input(fileNo, dummy3)
        Input(fileNo, dummy3)
        Input(fileNo, dummy3)
        Input(fileNo, dummy3)
        Input(fileNo, dummy3)

        Dim i As Integer = 0
        ' Each region row has eight fields: name, latitude, longitude, Nspt, Rspt, Nsnow, TmpA and
        ' TmpB. Index i becomes both the array slot and the ListBox1 position, which is how Nregn
        ' maps a selection back to these arrays.
        Do While Not EOF(fileNo)

            Input(fileNo, CoeffCom.spot(i))
            Input(fileNo, CoeffCom.LatiB(i))
            Input(fileNo, CoeffCom.LongB(i))
            Input(fileNo, Nspt(i))
            Input(fileNo, Rspt(i))
            Input(fileNo, CoeffCom.Nsnow(i))
            Input(fileNo, CoeffCom.TmpA(i))
            Input(fileNo, CoeffCom.TmpB(i))

            ListBox1.Items.Add(CoeffCom.spot(i))
            i = i + 1
        Loop
        FileClose(fileNo)

        ' Jclas 1 replaces the weekday list with season-only modes. The index meanings used for
        ' kzz therefore follow these labels.
        If CoeffCom.Jclas = 1 Then
            CheckedListBox2.Items.Clear()      　'発生熱・換気モードの　季節のみの表示
            CheckedListBox2.Items.Add("冬期モード")
            CheckedListBox2.Items.Add("夏期モード")
            CheckedListBox2.Items.Add("休日モード")

        End If

        ' Setting these indices raises the combo handlers, which store DTN and Alb.
        ComboBox1.SelectedIndex = 1                            '演算時間間隔　0.25を設定
        ComboBox3.SelectedIndex = 1

        ' The ListBox1 handler runs here, setting Nregn to 0 and filling the latitude and
        ' longitude boxes.
        ListBox1.SetSelected(0, True)                          '地方：釧路を設定

        ' Check states are set first; the SelectedIndex lines below then fire the handlers that
        ' set J4 to "調整", J8 to "Orange" and cq to 2.76. The weather source index 1 makes Button1
        ' use the Orange path with the ground calculation.
        CheckedListBox3.SetItemCheckState(0, CheckState.Checked)
        CheckedListBox4.SetItemCheckState(1, CheckState.Checked)
        CheckedListBox5.SetItemCheckState(1, CheckState.Checked)
        CoeffCom.Regn = ListBox1.SelectedItem
        CheckedListBox3.SelectedIndex = 0
        CheckedListBox4.SelectedIndex = 1
        CheckedListBox5.SelectedIndex = 1
        CoeffCom.J7 = "時間"

    End Sub

    ''' <summary>
    ''' Nregn links the selection to the arrays filled in Load. If nothing is selected, the text
    ''' boxes are refilled from the previous Nregn.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        With ListBox1
            If .SelectedIndex <> -1 Then
                CoeffCom.Regn = .SelectedItem.ToString()
                CoeffCom.Nregn = .SelectedIndex
            End If
        End With

        TextBox5.Text = CoeffCom.LatiB(CoeffCom.Nregn)
        TextBox6.Text = CoeffCom.LongB(CoeffCom.Nregn)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' SelectedItem is assigned through implicit conversion here, whereas Button1 converts the
        ' same item with Val.
        CoeffCom.DTN = ComboBox1.SelectedItem
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' The output name is rebuilt as fb-title.csv on every keystroke, replacing any name chosen
        ' in Button4. For example, fb "house" and title "A" give "house-A.csv". With fb still
        ' empty, the name starts with "-".
        CoeffCom.Fy = fb & "-" & TextBox3.Text & ".csv"
        TextBox2.Text = CoeffCom.Fy
    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        ' Keeps exactly one design day checked. The tac set here is overwritten in Button1, which
        ' derives tac again from the check state.
        Select Case Me.CheckedListBox1.SelectedIndex
            Case 0
                CheckedListBox1.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(3, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(4, CheckState.Unchecked)
                tac = "C 10_Si"
                CoeffCom.JHASP = 1
            Case 1
                CheckedListBox1.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(3, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(4, CheckState.Unchecked)
                tac = "C 20_Si"
                CoeffCom.JHASP = 1
            Case 2
                CheckedListBox1.SetItemCheckState(2, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(3, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(4, CheckState.Unchecked)
                tac = "C 31_Si"
                CoeffCom.JHASP = 1
            Case 3
                CheckedListBox1.SetItemCheckState(3, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(4, CheckState.Unchecked)
                tac = "H 12_Si"
                CoeffCom.JHASP = 1
            Case 4
                CheckedListBox1.SetItemCheckState(4, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(3, CheckState.Unchecked)
                tac = "H 22_Si"
                CoeffCom.JHASP = 1
        End Select

        ' For Jclas 1, the mode item that does not apply to the season is replaced by "ー". Cooling
        ' days (0 to 2) hide the winter item and heating days hide the summer item. Clearing the
        ' list also drops any checked mode.
        If CoeffCom.Jclas = 1 Then      　'発生熱・換気モードの　季節のみの表示
            If Me.CheckedListBox1.SelectedIndex <= 2 Then
                CheckedListBox2.Items.Clear()
                CheckedListBox2.Items.Add("ー")
                CheckedListBox2.Items.Add("夏期モード")
                CheckedListBox2.Items.Add("休日モード")
            Else
                CheckedListBox2.Items.Clear()
                CheckedListBox2.Items.Add("冬期モード")
                CheckedListBox2.Items.Add("ー")
                CheckedListBox2.Items.Add("休日モード")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the building data file, derives the output names and, if there are ground-contact
    ''' rooms, builds the temperature grid Button1 reads. d stays 0 when a file is chosen and
    ''' becomes 1 on cancel. fb is cleared first, so a cancel leaves it empty.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim d As Integer
        Dim OpenFileDialog1 As New OpenFileDialog()
        fb = ""
        With OpenFileDialog1
            ' 「ファイルの種類」として表示される選択肢を指定する。
            ' OpenFileDialog クラスの Filter プロパティに設定する文字列は
            ' 「表示名|拡張子（複数の場合、セミコロンで区切る）|表示名|拡張子・・」という形式
            .Filter = "ファイル(*.*)|*.*|データファイル(*.dat)|*.dat"
            ' 「ファイルの種類」の初期表示インデックス
            .FilterIndex = 2
            ' ダイアログボックスを閉じる前に現在のディレクトリを復元するようにする。
            .RestoreDirectory = True
            ' デフォルトのファイル名
            .FileName = CoeffCom.Fm
        End With

        ' 「開く」ダイアログボックスを表示する
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' 選択したファイルのパス
            CoeffCom.Fm = OpenFileDialog1.FileName

            TextBox1.Text = CoeffCom.Fm

            If IsNothing(CoeffCom.Fm) = False Then
                ' DfileInput runs before the grid is built, and the grid code reads Ngn, Ground,
                ' RN, JTs and Nsitu from CoeffCom.
                CoeffCom.DfileInput(CoeffCom.Fm)
                CoeffCom.FileName(CoeffCom.Fm, fb)
                CoeffCom.Fy = fb & ".csv"
                CoeffCom.Fw = fb & ".wal"
                TextBox2.Text = CoeffCom.Fy
            Else
                MsgBox("指定されたデータファイルが開けません！", MsgBoxStyle.OkOnly, "オープンエラー")

                Me.Close()
            End If
        Else
            d = 1
        End If
        OpenFileDialog1 = Nothing

        If CoeffCom.Ngn > 0 Then '地中温度の座標の設定
            DataGridView1.Visible = True

            Dim ss() As String = {"番号", "接地室名", "年間最高室温(℃)", "年間最低室温(℃)"}  'データグリッドの表示
            Dim w() As Integer = {30, 70, 70, 70}

            With DataGridView1
                .Columns.Clear()                                '← .net 2003にないことと、親ウインドウから
                .RowsDefaultCellStyle.BackColor = Color.Empty
                .BackgroundColor = Color.LightGray
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray   ' く設定できるため

                '行数と列数を指定する
                DataGridView1.RowCount = 6
                DataGridView1.ColumnCount = 4
                'セルにデータを設定する
                For i As Integer = 0 To 3
                    .Columns.Item(i).HeaderText = ss(i)
                    .Columns.Item(i).Width = w(i)

                    .Columns(i).HeaderCell.Style.Font = New Font("MS UI Gothic", 8.5!)      'ヘッダーのフォント
                    .Columns(i).HeaderCell.Style.ForeColor = Color.Black                    'ヘッダーのテキストの色
                    .Columns(i).HeaderCell.Style.Alignment _
                       = DataGridViewContentAlignment.MiddleCenter            'ヘッダーのテキスト配置

                    .Columns(i).DefaultCellStyle.Alignment _
                       = DataGridViewContentAlignment.MiddleCenter            '行列セルのテキスト配置
                    .Columns(i).DefaultCellStyle.Font _
                        = New Font(Control.DefaultFont, FontStyle.Regular)    '行列セルのフォント
                    .Columns(i).DefaultCellStyle.Font = New Font("MS UI Gothic", 8.5!)
                    .Columns(i).DefaultCellStyle.ForeColor = Color.Black        '行列セルのテキストの色

                    .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                Next

            End With

            ' Row i shows ground room i + 1. Its defaults come from the matching room in RN: 30
            ' and 5 when that room's JTs is 1, otherwise 30 and 18. These are the values Button1
            ' copies into TmpC and TmpD unless the user edits them.
            For i As Integer = 0 To CoeffCom.Ngn - 1

                DataGridView1(1, i).Value = CoeffCom.Ground(i + 1)     '接地室名の設定

                For iii As Integer = 1 To CoeffCom.Nsitu
                    If CoeffCom.Ground(i + 1) = CoeffCom.RN(iii) Then  'データグリッドの初期値（屋根　外壁）の設定
                        If CoeffCom.JTs(iii) = 1 Then
                            DataGridView1(2, i).Value = 30
                            DataGridView1(3, i).Value = 5
                        Else
                            DataGridView1(2, i).Value = 30
                            DataGridView1(3, i).Value = 18

                        End If
                    End If
                Next
            Next

            ' Numbers all six rows, including rows not used by any room.
            For i As Integer = 0 To 5                                      '行のナンバリング
                DataGridView1(0, i).Value = Str(i + 1)
            Next

            ' Column 0 is read-only, and the current cell is moved to the first editable
            ' temperature.
            DataGridView1.Columns.Item(0).ReadOnly = True
            DataGridView1.Item(1, 0).Selected = True                        ' 選択状態
            DataGridView1.CurrentCell = DataGridView1.Item(2, 0)            ' カレントセル

        End If

        If d = 0 Then

            ' Choosing an input file (not a cancelled dialog) starts a new run. With Keizoku and
            ' Nichi at 0, Button1 runs the ground temperature step and PreCalc.
            CoeffCom.Keizoku = 0
            CoeffCom.Nichi = 0

            ' Rebuilding the list removes any checked mode, so a mode must be checked again before
            ' Button1, or Button1 returns to Succsmenu.
            If CoeffCom.Jclas = 1 Then      　'発生熱・換気モードの　季節のみの表示
                CheckedListBox2.Items.Clear()
                CheckedListBox2.Items.Add("冬期モード")
                CheckedListBox2.Items.Add("夏期モード")
                CheckedListBox2.Items.Add("休日モード")
            Else
                CheckedListBox2.Items.Clear()      　'発生熱・換気モードの表示
                CheckedListBox2.Items.Add("平日モード")
                CheckedListBox2.Items.Add("休日/土曜モード")
                CheckedListBox2.Items.Add("日曜モード")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick the output CSV name. Cancelling keeps the current Fy.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim SaveFileDialog1 As New SaveFileDialog()
        With SaveFileDialog1
            .Filter = "すべてのファイル(*.*)|*.*|計算結果ファイル(*.csv)|*.csv"
            'ファイル選択時の初期選択インデックス
            .FilterIndex = 2
            'デフォルトのファイル名
            .FileName = CoeffCom.Fy
            'ダイアログボックスを閉じる前に現在のディレクトリを復元するようにする
            .RestoreDirectory = True
            '存在しないファイル名を指定したとき作成するか確認する
            .CreatePrompt = True
            '既に存在するファイル名を指定したとき警告する
            '既定値はTrueなので指定する必要はない
            .OverwritePrompt = True

            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                CoeffCom.Fy = SaveFileDialog1.FileName
                TextBox2.Text = CoeffCom.Fy
            End If
        End With
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Button1 assigns Alb again after PreCalc, so this value is replaced there.
        CoeffCom.Alb = CoeffCom.Albe(ComboBox3.SelectedIndex)
    End Sub

    Private Sub CheckedListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox2.SelectedIndexChanged
        ' Keeps exactly one mode checked. kzz receives the index 0 to 2, and the value 2 switches
        ' Button1's fixed settings to the third mode.
        Select Case Me.CheckedListBox2.SelectedIndex
            Case 0
                CheckedListBox2.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)

            Case 1
                CheckedListBox2.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)

            Case 2
                CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Checked)

        End Select
        CoeffCom.kzz = CheckedListBox2.SelectedIndex

    End Sub

    Private Sub CheckedListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox3.SelectedIndexChanged
        ' Keeps one of the two items checked. The J4 value is written to Succs.tmp by Button1.
        Select Case Me.CheckedListBox3.SelectedIndex
            Case 0
                CheckedListBox3.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox3.SetItemCheckState(1, CheckState.Unchecked)
                CoeffCom.J4 = "調整"
            Case 1
                CheckedListBox3.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox3.SetItemCheckState(0, CheckState.Unchecked)
                CoeffCom.J4 = "忠実"
        End Select


    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    Private Sub CheckedListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox4.SelectedIndexChanged
        ' The selected index decides which weather path Button1 builds. Only index 1 sets J8, and
        ' selecting index 0 leaves J8 unchanged.
        Select Case Me.CheckedListBox4.SelectedIndex
            Case 0
                CheckedListBox4.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox4.SetItemCheckState(1, CheckState.Unchecked)

            Case 1
                CheckedListBox4.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox4.SetItemCheckState(1, CheckState.Checked)
                CoeffCom.J8 = "Orange"

            Case 2
        End Select

    End Sub

    Private Sub CheckedListBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox5.SelectedIndexChanged
        ' cq scales the two radiation rows read in Button1, so this choice must be made before
        ' Button1 runs. Load selects index 1, giving 2.76 by default.
        Select Case Me.CheckedListBox5.SelectedIndex
            Case 0
                CheckedListBox5.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox5.SetItemCheckState(1, CheckState.Unchecked)
                CoeffCom.cq = 1.16      'Kcal/m2h                
            Case 1
                CheckedListBox5.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox5.SetItemCheckState(0, CheckState.Unchecked)
                CoeffCom.cq = 2.76      '10KJ/m2

        End Select

    End Sub

End Class
