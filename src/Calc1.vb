''' <summary>
''' A settings form that gathers calculation inputs (data file, output file, title, day count, time
''' step, site, season, heat and ventilation mode, ground-room temperatures, albedo) into shared
''' globals, then prepares a run when Button1 is pressed. Calc1_Load fills the site list from
''' LLfile, and Button3 loads the chosen data file through DfileInput and fills the grid for Ngn
''' ground rooms. Button1 loads 24 hourly outdoor temperatures and humidities for the chosen site
''' and season. It then calls GroundTemp, PreCalc and Solar, writes Succs.tmp and opens the next
''' form. The list handlers keep each checked list to one checked item and keep Regn, Nregn, Jhc,
''' kzz, J4, DTN and Alb in step with the controls.
''' </summary>
Public Class Calc1
    ''' <summary>
    ''' fb receives the input path's base from FileName and is the stem for the derived Fy and Fw
    ''' names. Fx names the small file written at the end of Button1.
    ''' </summary>
    Dim fb, Fx As String
    ''' <summary>
    ''' These receive header and label fields that are read only to move past them.
    ''' </summary>
    Dim dummy, dummy1, dummy2, dummy3 As String
    ''' <summary>
    ''' Counts the TmpC/TmpD slots filled from the grid, ending at 2 * Ngn.
    ''' </summary>
    Dim m As Integer
    ''' <summary>
    ''' Row of Hendoritu used for the hourly profile: Npatern(1) for heating, 4 + Npatern(2) for
    ''' cooling.
    ''' </summary>
    Dim np As Integer
    Dim DTN As Single 'データ計算時間間隔
    ''' <summary>
    ''' Profile rows 1 to 8 by hours 1 to 24, read from MMfile. Column 0 and row 0 are never filled.
    ''' </summary>
    Dim Hendoritu(10, 25) As Single
    ''' <summary>
    ''' Index 1 holds the heating season (Jhc = 1) and index 2 the cooling season (Jhc = 2). Index 0
    ''' is not used.
    ''' </summary>
    Dim TempL(2), TempH(2) As Single
    Dim Npatern(2) As Integer
    Dim Humid(2) As Single
    ''' <summary>
    ''' Name field read from THfile. After the loop it holds the name on the last record read, which
    ''' is checked against Regn.
    ''' </summary>
    Dim regn1 As String
    ''' <summary>
    ''' Does nothing but close the form unless ic = 0. In that case it copies every control into
    ''' globals, loads the outdoor hourly data, runs the preparation routines and hands over to the
    ''' next form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim flnum As Integer
        ' One file number serves THfile or MMfile and later Succs.tmp. Each file is closed before
        ' the next FileOpen reuses it.
        flnum = FreeFile()
        Fm = TextBox1.Text
        Fy = TextBox2.Text
        If (ic = 0) Then
            JTo = 1
            Title = TextBox3.Text
            nissu = Val(TextBox4.Text)
            If Not (ComboBox1.SelectedIndex() = -1) Then
                DTN = Val(ComboBox1.SelectedItem.ToString)
            End If
            ' On a continued run (Keizoku > 0), dt is set to the new step before dtchange is
            ' called, so dtchange sees the changed value.
            If ((Keizoku > 0) And (dt <> DTN)) Then
                dt = DTN
                dtchange()
            End If
            dt = DTN
            If Not (ListBox1.SelectedIndex() = -1) Then
                Regn = ListBox1.SelectedItem.ToString
            End If
            rLati = Val(TextBox5.Text)
            rLong = Val(TextBox6.Text)

            ' The first checked season wins. The m11/n11 pair goes to GroundTemp and Solar:
            ' heating gives 1, 30; the second item gives 8, 1; anything else gives 10, 1.
            If (CheckedListBox2.GetItemChecked(0) = True) Then
                Jhc = 1
                m11 = 1
                n11 = 30
            ElseIf (CheckedListBox2.GetItemChecked(1) = True) Then
                Jhc = 2
                m11 = 8
                n11 = 1
            Else
                Jhc = 3
                m11 = 10
                n11 = 1
            End If

            ' Sites 0 to 7 read hourly tables from THfile. Later sites build their hours from a
            ' daily low, a daily high and a profile in MMfile. Calc0 takes its date and weather
            ' from its panel.
            If TypeOf Me Is Calc0 Then
                JTo = 0
                CType(Me, Calc0).StorePanel()
            ElseIf (Nregn <= 7) Then
                Dim K, j As Integer
                FileOpen(flnum, THfile, OpenMode.Input)
                ' Skips the 25 header fields.
                For j = 1 To 25
                    Input(flnum, dummy)
                Next
                ' Each site holds three record pairs, one per season, and every pass overwrites
                ' Temp(0, 1, ·) and OHumid. Only the last record read survives: for Nregn = 2 and
                ' Jhc = 2 the loop reads 8 records and keeps the eighth.
                For j = 1 To 3 * Nregn + Jhc
                    Input(flnum, regn1)
                    For K = 1 To 24
                        Input(flnum, Temp(0, 1, K))
                    Next
                    Input(flnum, regn1)
                    For K = 1 To 24
                        Input(flnum, OHumid(K))
                    Next
                Next
                ' A mismatch only shows a warning. The data just read is still used.
                If Not Regn = regn1 Then
                    MsgBox(Regn & "と" & regn1 & "地区が一致しません", MsgBoxStyle.OkOnly)
                End If
                FileClose(flnum)
            Else
                Dim j, K As Integer
                ' Index 8 is the list's separator, and these sites have no third season.
                If (Nregn = 8 Or Jhc = 3) Then
                    MsgBox(IIf(Nregn = 8, "地点を選択してください。", "指定した地点には中間期データはありません。"), MsgBoxStyle.OkOnly, "オープンエラー")
                    Exit Sub
                End If
                FileOpen(flnum, MMfile, OpenMode.Input)
                ' Skips the 25 header fields.
                For j = 1 To 25
                    Input(flnum, dummy)
                Next
                ' Each profile row has 25 fields. The first is a label that is skipped.
                For K = 1 To 8
                    For J = 0 To 24
                        If (J = 0) Then
                            Input(flnum, dummy)
                        Else
                            Input(flnum, Hendoritu(K, J))
                        End If
                    Next J
                Next K
                ' Skips 9 fields between the profile table and the site records.
                For K = 0 To 8
                    Input(flnum, dummy)
                Next K
                ' Site records start at index 9, and each pass overwrites the same season arrays.
                ' After the loop they hold site Nregn's values, and spot(j) is replaced with the
                ' file's name for each site read.
                For j = 9 To Nregn
                    Input(flnum, spot(j))
                    Input(flnum, TempL(1))
                    Input(flnum, TempH(1))
                    Input(flnum, Npatern(1))
                    Input(flnum, Humid(1))
                    Input(flnum, TempL(2))
                    Input(flnum, TempH(2))
                    Input(flnum, Npatern(2))
                    Input(flnum, Humid(2))
                Next
                ' Jhc = 3 has already left through Exit Sub, so np is always set here.
                If (Jhc = 1) Then
                    np = Npatern(Jhc)
                ElseIf (Jhc = 2) Then
                    np = 4 + Npatern(Jhc)
                End If
                For K = 1 To 24
                    ' Scales the profile between the daily low and high. With TempL = 20 and TempH
                    ' = 30, a factor of 0.5 gives 25, 0 gives the low and 1 gives the high.
                    Temp(0, 1, K) = TempL(Jhc) + Hendoritu(np, K) * (TempH(Jhc) - TempL(Jhc))
                    ' Humidity is one value repeated for all 24 hours.
                    OHumid(K) = Humid(Jhc)
                Next K
                FileClose(flnum)
            End If
            Peam = Val(TextBox7.Text)
            ' Ground rooms are read only on a fresh run. Each grid row fills two consecutive
            ' slots: for Ngn = 2, TmpC(1) and TmpC(2) come from row 0, and TmpC(3) and TmpC(4)
            ' from row 1.
            If ((Ngn > 0) And Keizoku = 0) Then
                Dim J, k As Integer
                m = 0
                For j = 0 To Ngn - 1
                    For k = 0 To 1
                        TmpC(m + 1) = DataGridView1(2, j).Value
                        TmpD(m + 1) = DataGridView1(3, j).Value
                        m = m + 1
                    Next
                Next
                GroundTemp(m11, n11) '地盤計算サブルーチン
            End If
            ' kz comes from the highlighted item, while the check below looks at checked items.
            ' The two are kept together by CheckedListBox1_SelectedIndexChanged.
            kz = CheckedListBox1.SelectedIndex + 1
            Dim J112 As Integer = 0
            ck7 = ""
            ' ck7 collects the checked labels, one per line. J112 records that at least one item
            ' was checked.
            For Each itm In CheckedListBox1.CheckedItems
                J112 = 1
                ck7 = ck7 + itm.ToString + vbNewLine
            Next itm
            If J112 = 0 Then
                MsgBox("発生熱・換気モードが選択されていません。")
                Dim frm As System.Windows.Forms.Form
                frm = New Succsmenu
                frm.Show()
                Me.Close()
                Exit Sub
            End If
            ' With Jclas = 0, kjz is kz for heating and kz + 3 otherwise, and kvz is 0, 5 or 10 by
            ' kz. For example, cooling with kz = 2 gives kjz = 5 and kvz = 5. Any other Jclas
            ' fixes the values by season, and kzz = 2 (third item) switches to kjz = 2 or 5, kz =
            ' 3 and kvz = 10.
            If (Jclas = 0) Then
                Select Case Jhc
                    Case 1 : kjz = kz
                    Case 2 : kjz = kz + 3
                    Case 3 : kjz = kz + 3
                End Select
                Select Case kz
                    Case 1 : kvz = 0
                    Case 2 : kvz = 5
                    Case 3 : kvz = 10
                End Select
            Else
                Select Case Jhc
                    Case 1
                        kjz = 1
                        kz = 1
                        kvz = 0
                        If (kzz = 2) Then
                            kjz = 2
                            kz = 3
                            kvz = 10
                        End If
                    Case 2
                        kjz = 4
                        kz = 2
                        kvz = 5
                        If (kzz = 2) Then
                            kjz = 5
                            kz = 3
                            kvz = 10
                        End If
                    Case 3
                        kjz = 4
                        kz = 2
                        kvz = 5
                        If (kzz = 2) Then
                            kjz = 5
                            kz = 3
                            kvz = 10
                        End If
                End Select
            End If
            ' An index of -1 (no selection) also falls into the first choice.
            If (CheckedListBox3.SelectedIndex() <= 0) Then
                J4 = "調整"
            Else
                J4 = "忠実"
            End If

            ' PreCalc runs only on a fresh run. A continued run keeps the state it already built.
            If Keizoku = 0 Then
                PreCalc()
            End If
            ' PreCalc reads Albe, so the chosen albedo and Solar come after it. JTo is set to 1
            ' at the top of this block, so Solar always runs here.
            Alb = Albe(ComboBox3.SelectedIndex)
            If (JTo <= 5) Then Solar(m11, n11) '日射計算サブルーチン
            Fx = "Succs.tmp"
            ' Writes nissu, J1, J3 and J4 on one line for the next form to read.
            FileOpen(flnum, Fx, OpenMode.Output)
            WriteLine(flnum, nissu, J1, J3, J4)
            FileClose(flnum)
            ' The next form depends on ic: the menu when it is positive, SuccsCal3 otherwise.
            If (ic > 0) Then
                Dim frm As System.Windows.Forms.Form
                frm = New Succsmenu
                frm.Show()
            Else
                Dim frm As System.Windows.Forms.Form
                frm = New SuccsCal3
                frm.Show()
            End If
            Me.Close()

        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Returns to the menu and closes this form without storing anything.
        Dim frm As System.Windows.Forms.Form
        frm = New Succsmenu
        frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick the input data file. On OK it loads the file and derives the output
    ''' names, then fills the ground-room grid and resets the run state.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim J112 As Integer
        fb = ""
        With OpenFileDialog1
            .Filter = _
                "ファイル(*.*)|*.*|" & _
                "データファイル(*.dat)|*.dat"
            .FilterIndex = 2
            .RestoreDirectory = True
            ' Opens with the current input path as the suggested name.
            .FileName = Fm
        End With
        If (OpenFileDialog1.ShowDialog() = DialogResult.OK) Then
            Fm = OpenFileDialog1.FileName
            TextBox1.Text = Fm
            If Not IsNothing(Fm) Then
                ' DfileInput loads the file before the names are derived. FileName then splits off
                ' the base so that X.dat gives X.csv and X.wal.
                DfileInput(Fm)
                FileName(Fm, fb)
                Fy = fb + ".csv"
                Fw = fb + ".wal"
                TextBox2.Text = Fy
            Else
                MsgBox("指定されたデータファイルが開けません！", MsgBoxStyle.OkOnly, "オープンエラー")
                Me.Close()
            End If
        Else
            ' A cancelled dialog marks J112, so the reset at the end is skipped.
            J112 = 1
        End If
        ' The grid is rebuilt whenever Ngn > 0, even after a cancelled dialog. Column 1 shows the
        ' room name, and columns 2 and 3 are later read by Button1 into TmpC and TmpD.
        If (Ngn > 0) Then
            Dim I As Integer, J As Integer
            DataGridView1.Visible = True
            Dim ColumnHeaderRow(3) As String
            Dim ColumnHeaderWidth() As Integer = New Integer() {30, 80, 70, 70}
            ColumnHeaderRow(0) = "番号"
            ColumnHeaderRow(1) = "接地室名称"
            ColumnHeaderRow(2) = "年間最高室温(℃)"
            ColumnHeaderRow(3) = "年間最低室温(℃)"
            With DataGridView1
                .Columns.Clear()
                .RowsDefaultCellStyle.BackColor = Color.Empty '1行ごとに色つけ　解除
                .BackgroundColor = Color.LightGray '未使用セル部分背景
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray '２行ごとの背景
                ' The grid always has six rows, whatever Ngn is.
                DataGridView1.RowCount = 6       '行数の指示
                DataGridView1.ColumnCount = 4      '列数の指示
                For I = 0 To 3

                    .Columns(I).HeaderText = ColumnHeaderRow(I)
                    .Columns(I).Width = ColumnHeaderWidth(I)
                    .Columns(I).HeaderCell.Style.Font = New System.Drawing.Font("MS UI Gothic", 9.5)
                    .Columns(I).HeaderCell.Style.ForeColor = Color.Black
                    .Columns(I).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(I).DefaultCellStyle.Font = New System.Drawing.Font(DefaultFont, FontStyle.Regular)
                    .Columns(I).DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.5)
                    .Columns(I).DefaultCellStyle.ForeColor = Color.Black
                    .Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable '列ヘッダーの動的なソートオフ
                Next
            End With
            ' Defaults per ground room come from the matching room in RN: 30 and 5 when its JTs is
            ' 1, otherwise 30 and 18.
            For J = 0 To Ngn - 1
                DataGridView1(1, J).Value = Ground(J + 1)
                For I = 1 To Nsitu
                    If Ground(J + 1) = RN(I) Then
                        If JTs(I) = 1 Then
                            DataGridView1(2, J).Value = 30
                            DataGridView1(3, J).Value = 5
                        Else
                            DataGridView1(2, J).Value = 30
                            DataGridView1(3, J).Value = 18
                        End If
                    End If
                Next
            Next

            ' Numbers all six rows 1 to 6 in the read-only first column.
            For J = 0 To 5
                DataGridView1(0, J).Value = Str(J + 1)
            Next
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1(1, 0).Selected = True
            ' Editing starts in the maximum-temperature column of the first row.
            DataGridView1.CurrentCell = DataGridView1(2, 0)
        End If

        ' Choosing an input file starts over (a cancelled dialog keeps the run). Keizoku and
        ' Nichi go to 0 and the mode list is rebuilt for Jclas.
        If (J112 = 0) Then
            ' Clearing Keizoku and Nichi makes the next Button1 a fresh run, so GroundTemp and
            ' PreCalc run again.
            Keizoku = 0
            Nichi = 0
            If (Jclas = 1) Then
                CheckedListBox1.Items.Clear()
                CheckedListBox1.Items.Add(("冬期ﾓｰﾄﾞ"))
                CheckedListBox1.Items.Add(("夏期ﾓｰﾄﾞ"))
                CheckedListBox1.Items.Add(("休日ﾓｰﾄﾞ"))
            Else
                CheckedListBox1.Items.Clear()
                CheckedListBox1.Items.Add(("平日ﾓｰﾄﾞ"))
                CheckedListBox1.Items.Add(("休日/土曜ﾓｰﾄﾞ"))
                CheckedListBox1.Items.Add(("日曜ﾓｰﾄﾞ"))
            End If
            CheckedListBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Chooses the output file. Fy and TextBox2 change only when the dialog returns OK.
        With SaveFileDialog1
            .Filter = _
                "すべてのファイル(*.*)|*.*|" & _
                "計算結果ファイル(*.csv)|*.csv"
            .FilterIndex = 2
            .FileName = Fy
            .RestoreDirectory = True
            .CreatePrompt = True
            .OverwritePrompt = True
            If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
                Fy = SaveFileDialog1.FileName
                TextBox2.Text = Fy
            End If
        End With
    End Sub
    ''' <summary>
    ''' Sets up the form. It restores the paths on a continued run (Keizoku = 1), fills the site
    ''' list from LLfile and selects the defaults.
    ''' </summary>
    Private Sub Calc1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim flnum, k As Integer
        flnum = FreeFile()
        CheckedListBox1.Items.Clear()
        CheckedListBox1.Items.Add(("平日ﾓｰﾄﾞ"))
        CheckedListBox1.Items.Add(("休日/土曜ﾓｰﾄﾞ"))
        CheckedListBox1.Items.Add(("日曜ﾓｰﾄﾞ"))
        If (Keizoku = 1) Then
            TextBox1.Text = Fm
            ' If an input path exists but no output path does, the output name is derived as base
            ' + .csv.
            If ((Fm <> "") And (Fy = "")) Then
                FileName(Fm, fb) '入力パスより出力パスに展開
                Fy = fb + ".csv"
            End If
            TextBox2.Text = Fy
            If (Jclas = 1) Then
                CheckedListBox1.Items.Clear()
                CheckedListBox1.Items.Add(("冬期ﾓｰﾄﾞ"))
                CheckedListBox1.Items.Add(("夏期ﾓｰﾄﾞ"))
                CheckedListBox1.Items.Add(("休日ﾓｰﾄﾞ"))
            End If
            CheckedListBox1.SelectedIndex = 0
        End If
        ' LLfile has six header fields, then records of six fields until end of file. Array index
        ' k matches the list index, so Nregn can index LatiB and LongB directly.
        FileOpen(flnum, LLfile, OpenMode.Input)
        Input(flnum, dummy1)
        Input(flnum, dummy2)
        Input(flnum, dummy3)
        Input(flnum, dummy3)

        Input(flnum, dummy3) '図表3.10.3より追加
        Input(flnum, dummy3) '図表3.10.3より追加
        k = 0
        Do While Not (EOF(flnum))
            Input(flnum, spot(k)) '便覧図表3.10.3より追加
            Input(flnum, LatiB(k)) 'リアル緯度used
            Input(flnum, LongB(k)) 'リアル経度used
            Input(flnum, Nsnow(k)) '積雪の効果used
            Input(flnum, TmpA(k)) 'リアル定数Aused
            Input(flnum, TmpB(k)) 'リアル定数Bused
            ListBox1.Items.Add(spot(k))
            k = k + 1
        Loop
        FileClose(flnum)
        ComboBox1.SelectedIndex = 1
        ComboBox3.SelectedIndex = 1
        ' Selecting the first site raises ListBox1_SelectedIndexChanged, which sets Nregn and the
        ' latitude and longitude boxes.
        ListBox1.SetSelected(0, True)
        Regn = ListBox1.SelectedItem
        J4 = "調整"
        CheckedListBox2.SetItemCheckState(0, CheckState.Checked)
        CheckedListBox3.SetItemCheckState(0, CheckState.Checked)
        J7 = "時間"
        CheckedListBox1.SelectedIndex = 0
        CheckedListBox2.SelectedIndex = 0
        CheckedListBox3.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Keeps Regn and Nregn in step with the site list and rebuilds the season list. Sites after
    ''' index 8 get a third entry that has no data behind it.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If Not (ListBox1.SelectedIndex() = -1) Then '選択してなければ代入しない
            Regn = ListBox1.SelectedItem.ToString
            Nregn = ListBox1.SelectedIndex
        End If
        If (ListBox1.SelectedIndex > 8) Then
            CheckedListBox2.Items.Clear()
            CheckedListBox2.Items.Add(("暖　房"))
            CheckedListBox2.Items.Add(("冷　房"))
            CheckedListBox2.Items.Add(("ー"))
        Else
            CheckedListBox2.Items.Clear()
            CheckedListBox2.Items.Add(("暖　房"))
            CheckedListBox2.Items.Add(("冷房;盛夏"))
            CheckedListBox2.Items.Add(("冷房;秋口"))
        End If

        ' If nothing is selected, Nregn keeps its previous value, so the boxes show that site's
        ' coordinates.
        TextBox5.Text = LatiB(Nregn)
        TextBox6.Text = LongB(Nregn)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Stores the chosen step directly. Button1 converts it again with Val before using it.
        DTN = ComboBox1.SelectedItem
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Output name becomes base + "-" + title + ".csv". Before a data file is chosen, fb is
        ' empty and the name starts with "-".
        Fy = fb + "-" + TextBox3.Text + ".csv"
        TextBox2.Text = Fy
    End Sub
    ''' <summary>
    ''' Keeps one season checked to match the highlighted item. With Jclas = 1 it also sets Jhc and
    ''' rebuilds the mode list with a placeholder in the slot that season does not use.
    ''' </summary>
    Private Sub CheckedListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox2.SelectedIndexChanged
        Dim messa As Integer = 0
        Dim k As Integer = CheckedListBox2.SelectedIndex
        ' For sites above 7, choosing the third season only shows the message and leaves the check
        ' marks as they were.
        If (k = 2 And Nregn > 7) Then
            messa = MsgBox("指定した地点には中間期データはありません。", MsgBoxStyle.OkOnly, "オープンエラー")

        ElseIf (messa = 0) Then
            Select Case k
                Case 0
                    CheckedListBox2.SetItemCheckState(0, CheckState.Checked)
                    CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                    CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)
                Case 1
                    CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                    CheckedListBox2.SetItemCheckState(1, CheckState.Checked)
                    CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)
                Case 2
                    CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                    CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                    CheckedListBox2.SetItemCheckState(2, CheckState.Checked)
            End Select
        End If
        '*************************常暖房・冷房の処理******************************
        If (Jclas = 1) Then
            Select Case k
                Case 0
                    ' Jhc set here is recomputed from the check marks in Button1, so the check
                    ' state is what counts.
                    Jhc = 1
                    CheckedListBox1.Items.Clear()
                    CheckedListBox1.Items.Add(("冬期ﾓｰﾄﾞ"))
                    CheckedListBox1.Items.Add(("ー"))
                    CheckedListBox1.Items.Add(("休日ﾓｰﾄﾞ"))
                Case 1
                    Jhc = 2
                    CheckedListBox1.Items.Clear()
                    CheckedListBox1.Items.Add(("ー"))
                    CheckedListBox1.Items.Add(("夏期ﾓｰﾄﾞ"))
                    CheckedListBox1.Items.Add(("休日ﾓｰﾄﾞ"))
                Case 2
                    Jhc = 3
                    CheckedListBox1.Items.Clear()
                    CheckedListBox1.Items.Add(("ー"))
                    CheckedListBox1.Items.Add(("夏期ﾓｰﾄﾞ"))
                    CheckedListBox1.Items.Add(("休日ﾓｰﾄﾞ"))
            End Select
            CheckedListBox1.SelectedIndex = 0
        Else
            CheckedListBox1.Items.Clear()
            CheckedListBox1.Items.Add(("平日ﾓｰﾄﾞ"))
            CheckedListBox1.Items.Add(("休日/土曜ﾓｰﾄﾞ"))
            CheckedListBox1.Items.Add(("日曜ﾓｰﾄﾞ"))
            CheckedListBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim frm As System.Windows.Forms.Form
        frm = New Succsmenu
        frm.Show()
        Me.Close()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Button1 assigns Alb again after PreCalc, so this value is the one shown until then.
        Alb = Albe(ComboBox3.SelectedIndex)
    End Sub

    Private Sub CheckedListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox3.SelectedIndexChanged
        ' Keeps exactly one of the two items checked and sets J4, which Button1 writes to
        ' Succs.tmp.
        Select Case CheckedListBox3.SelectedIndex
            Case 0
                CheckedListBox3.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox3.SetItemCheckState(1, CheckState.Unchecked)
                J4 = "調整"
            Case 1
                CheckedListBox3.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox3.SetItemCheckState(0, CheckState.Unchecked)
                J4 = "忠実"
        End Select
    End Sub
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        ' Keeps the checked mode equal to the highlighted one, which Button1 uses for kz.
        Select Case CheckedListBox1.SelectedIndex
            Case 0
                CheckedListBox1.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, CheckState.Unchecked)
            Case 1
                CheckedListBox1.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, CheckState.Unchecked)
            Case 2
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, CheckState.Checked)
        End Select
        ' kzz is the highlighted mode index, and 2 picks the third mode in Button1's Jclas branch.
        kzz = CheckedListBox1.SelectedIndex
    End Sub

    ''' <summary>
    ''' Nothing happens on edit, because TextBox7 is read into Peam only when Button1 runs.
    ''' </summary>
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged

    End Sub
End Class
