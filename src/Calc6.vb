' Gathers the settings for a period calculation and passes them to the rest of the program through
' shared variables. On load it reads the location list from LLfile into spot, LatiB, LongB, Nsnow,
' TmpA and TmpB; when Keizoku is 1 it refills the boxes from the previous run's values. Button1
' loads a data file through DfileInput and, when Ngn is above zero, shows a grid of ground-contact
' rooms with default annual highest and lowest temperatures. Button3 copies the boxes into globals
' and checks that the region's weather file exists. If it does, Button3 fills TmpC and TmpD from
' the grid, runs GroundTemp and PreCalc when Keizoku is 0, and opens SuccsCal3. The list and text
' box handlers keep the result file name Fy and the mode strings J4 and J7 in step with the
' selections.
Imports System.IO

Public Class Calc6
    ''' <summary>
    ''' Base name that FileName derives from the data file path Fm; Fy (.csv), Fw (.wal) and the
    ''' title-based names set in the TextBox3 and CheckedListBox1 handlers are all built by
    ''' appending to it.
    ''' </summary>
    Dim fb As String
    ' JTo and the weather file ({0} = the place) of this form; Calc7 sets its own.
    Protected JT As Integer = 4, Wfile As String = "../../has-Data\{0}.has"
    Dim dummy, dummy1, dummy2, dummy3 As String          'データ取り込み用ダミー変数
    ''' <summary>
    ''' m counts the TmpC/TmpD slots filled from the grid in Button3; Button1 and Calc6_Load declare
    ''' their own i.
    ''' </summary>
    Dim i, m As Integer
    Private Structure test
        <VBFixedString(82)> Public s1 As String
    End Structure

    ''' <summary>
    ''' A cancelled dialog sets ck to 1, which keeps Keizoku, Nichi and the mode list as they were,
    ''' though the grid is still rebuilt from the current Ngn.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ck As Integer
        Dim i As Integer
        fb = ""
        With OpenFileDialog1
            .Filter = "ファイル(*.*)|*.*|データファイル(*.dat)|*.dat"
            .FilterIndex = 2
            .RestoreDirectory = True
            ' The dialog starts at the previous data file Fm.
            .FileName = Fm
        End With
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Fm = OpenFileDialog1.FileName
            TextBox1.Text = Fm
            If Not IsNothing(Fm) Then
                DfileInput(Fm)              'データ入力
                ' For example, with fb "case1", Fy becomes "case1.csv" and Fw "case1.wal".
                FileName(Fm, fb)             'データファイル名
                Fy = fb & ".csv"
                Fw = fb & ".wal"
                TextBox2.Text = Fy           'ファイル名ボックス
            Else
                MsgBox("指定されたデータファイルが開けません！", MsgBoxStyle.OkOnly, "オープンエラー")
                Me.Close()
            End If

        Else
            ck = 1
        End If
        ' The grid is built only when ground-contact rooms exist (Ngn > 0); otherwise it is left
        ' as it was.
        If Ngn > 0 Then
            DataGridView1.Visible = True
            Dim ColumnHeaderRow() As String = {"番号", "接地室名称", "年間最高室温(℃)", "年間最低室温(℃)"}
            Dim ColumnHeaderWidth() As Integer = {30, 80, 70, 70}
            With DataGridView1
                .Columns.Clear()
                .RowsDefaultCellStyle.BackColor = Color.Empty
                .BackgroundColor = Color.LightGray
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                ' The row count is fixed at six; rows past Ngn keep only their number in column 0.
                Me.DataGridView1.RowCount = 6
                Me.DataGridView1.ColumnCount = 4
                For i = 0 To 3
                    .Columns(i).HeaderText = ColumnHeaderRow(i)
                    .Columns(i).Width = ColumnHeaderWidth(i)
                    .Columns(i).HeaderCell.Style.Font = New System.Drawing.Font("MS UI Gothic", 9.5)
                    .Columns(i).HeaderCell.Style.ForeColor = Color.Black
                    .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(i).DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Regular)
                    .Columns(i).DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 9.5)
                    .Columns(i).DefaultCellStyle.ForeColor = Color.Black
                    .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                Next i

            End With
            ' Ground room i+1 is looked up by name among RN(1..Nsitu). A match with JTs 1 gets
            ' defaults of 30 and 5, any other match 30 and 18. A name with no match leaves columns
            ' 2 and 3 blank, and with several matches the last one wins.
            For i = 0 To Ngn - 1
                DataGridView1.Item(1, i).Value = Ground(i + 1)
                For k = 1 To Nsitu
                    If Ground(i + 1) = RN(k) Then
                        If JTs(k) = 1 Then
                            DataGridView1.Item(2, i).Value = 30
                            DataGridView1.Item(3, i).Value = 5
                        Else
                            DataGridView1.Item(2, i).Value = 30
                            DataGridView1.Item(3, i).Value = 18
                        End If
                    End If
                Next k
            Next i

            For i = 0 To 5
                ' Str puts a leading space before positive numbers, so the rows read " 1" to " 6".
                DataGridView1.Item(0, i).Value = Str(i + 1)
            Next i
            DataGridView1.Columns(0).ReadOnly = True        'データグリッドビューの１列目をReadOnlyに設定します
            DataGridView1.Item(1, 0).Selected = True
            ' Puts the current cell on the highest-temperature column of the first row, ready for
            ' editing.
            DataGridView1.CurrentCell = DataGridView1.Item(2, 0)

        End If
        ' A chosen file (not a cancelled dialog) resets Keizoku and Nichi.
        If ck = 0 Then
            Keizoku = 0
            Nichi = 0
            ' With Jclas 1 the third item is a placeholder "ー", so the list keeps the three items
            ' that CheckedListBox2_SelectedIndexChanged addresses by index.
            If Jclas = 1 Then
                CheckedListBox2.Items.Clear()
                CheckedListBox2.Items.Add("全平日")
                CheckedListBox2.Items.Add("平日+休日")
                CheckedListBox2.Items.Add("ー")
            Else
                CheckedListBox2.Items.Clear()
                CheckedListBox2.Items.Add("全平日")
                CheckedListBox2.Items.Add("平日+休日/土曜")
                CheckedListBox2.Items.Add("平日+土曜+日曜")
            End If
            ' Setting index 0 runs CheckedListBox2_SelectedIndexChanged, which checks only the
            ' first item.
            CheckedListBox2.SelectedIndex = 0
        End If
        i = 0
        ck7 = ""
        ' ck7 collects the checked mode names, one per line; for example, with only 全平日 checked, i
        ' ends at 1 and ck7 is "全平日" & vbCrLf. With none checked the form returns to Succsmenu.
        For Each itm As Object In CheckedListBox2.CheckedItems
            i += 1
            ck7 &= itm.ToString() & vbCrLf
        Next itm
        If i = 0 Then
            MsgBox("発生熱・換気モードが選択されていません。")
            Dim frm As New Succsmenu
            frm.Show()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the dialog keeps the current Fy.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        With SaveFileDialog1
            .Filter = "すべてのファイル(*.*)|*.*|計算結果ファイル(*.csv)|*.csv"
            .FilterIndex = 2    'デフォルトでは、2番目の「*.csv」が選択されている
            .FileName = Fy
            .RestoreDirectory = True
            .CreatePrompt = True
            .OverwritePrompt = True
        End With
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Fy = SaveFileDialog1.FileName
            TextBox2.Text = Fy
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click


        ' The text boxes override the names set by the dialogs, so an edited path in TextBox1 or
        ' TextBox2 is the one the calculation uses.
        Fm = TextBox1.Text
        Fy = TextBox2.Text
        Dim ck As Integer
        Dim ans As Integer
        If ck = 0 Then
            JTo = JT
            Title = TextBox3.Text
            nissu = Val(TextBox4.Text)
            With ComboBox1
                If .SelectedIndex <> (-1) Then
                    ' Val reads the leading number of the item text; with no selection DTN keeps
                    ' its last value, also set by ComboBox1_SelectedIndexChanged.
                    DTN = Val(.SelectedItem.ToString())
                End If
            End With
            ' On a continued run (Keizoku > 0), a change of time step goes through dtchange with
            ' dt already holding the new value; on a fresh run dt is simply overwritten.
            If Keizoku > 0 And dt <> DTN Then
                dt = DTN
                dtchange()
            End If
            dt = DTN
            With ListBox1
                If .SelectedIndex <> -1 Then
                    Regn = .SelectedItem.ToString()
                End If
            End With
            rLati = Val(TextBox5.Text)
            rLong = Val(TextBox6.Text)
            ' For example, Regn "X" gives "../../has-Data\X.has".
            Dim Bzfile As String = String.Format(Wfile, Regn)
            If System.IO.File.Exists(Bzfile) Then
                System.Windows.Forms.MessageBox.Show("ファイル[" & Bzfile & "]は存在します。計算はOKです")
            Else
                ' With MsgBoxStyle.OkOnly the result is Ok (1), so ans becomes nonzero and the
                ' block below is skipped, leaving the form open for another region; when the file
                ' exists ans stays 0 and the calculation goes ahead.
                ans = MsgBox("ファイル[" & Bzfile & "]は存在しません。地域を選定し直ししますか？", MsgBoxStyle.OkOnly, "オープンエラー")
            End If
            If ans = 0 Then
                mm1 = Val(TextBox7.Text)
                nn1 = Val(TextBox8.Text)
                m11 = mm1 : n11 = nn1
                mm2 = Val(TextBox9.Text)
                nn2 = Val(TextBox10.Text)
                MsHeating = Val(TextBox11.Text)    '暖房始
                NsHeating = Val(TextBox12.Text)
                MeHeating = Val(TextBox13.Text)    '暖房終
                NeHeating = Val(TextBox14.Text)
                MsCooling = Val(TextBox15.Text)    '冷房始
                NsCooling = Val(TextBox16.Text)
                MeCooling = Val(TextBox17.Text)    '冷房終
                NeCooling = Val(TextBox18.Text)
                ' Each period bound is Ndays of its month box plus its day box, for the cooling
                ' start/end and heating start/end pairs.
                NcoolStart = Ndays(MsCooling) + NsCooling
                NcoolEnd = Ndays(MeCooling) + NeCooling
                NheatStart = Ndays(MsHeating) + NsHeating
                NheatEnd = Ndays(MeHeating) + NeHeating
                kzz = CheckedListBox2.SelectedIndex
                J2 = "放熱"
                Hasps = "期間計算"

                ' Each grid row p is written to two consecutive slots with the same values: row 0
                ' fills TmpC(1) and TmpC(2), row 1 fills TmpC(3) and TmpC(4), and m ends at 2*Ngn.
                ' A continued run keeps the earlier TmpC, TmpD and ground temperatures.
                If Ngn > 0 And Keizoku = 0 Then
                    m = 0
                    For p = 0 To Ngn - 1
                        For s = 0 To 1
                            TmpC(m + 1) = DataGridView1.Item(2, p).Value
                            TmpD(m + 1) = DataGridView1.Item(3, p).Value
                            m += 1
                        Next s
                    Next p
                    ' GroundTemp runs only after TmpC/TmpD are filled, with the start date m11/n11
                    ' copied from TextBox7/8.
                    GroundTemp(m11, n11)
                End If

                If Keizoku = 0 Then
                    ' A continued run skips PreCalc and reuses the state left by the first run.
                    PreCalc()
                End If
                Alb = Albe(ComboBox3.SelectedIndex)   ' Albe is read by PreCalc
                ' The form closes only on this path; a missing weather file leaves it open.
                Dim frm As New SuccsCal3
                frm.Show()
                Me.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Button4 and Button5 both return to Succsmenu without storing any of the form's values.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim frm As New Succsmenu
        frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets Regn and Nregn from the selection and shows that location's latitude and longitude;
    ''' with nothing selected, the boxes are refilled from the previous Nregn.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        With ListBox1
            If .SelectedIndex <> (-1) Then
                Regn = .SelectedItem.ToString()
                Nregn = .SelectedIndex
            End If
        End With
        TextBox5.Text = LatiB(Nregn)
        TextBox6.Text = LongB(Nregn)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The item is assigned to DTN by implicit conversion, whereas Button3 parses it with Val.
        DTN = ComboBox1.SelectedItem

    End Sub

    Private Sub Calc6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fy and Regn are saved first because the selections made below run handlers that
        ' overwrite them: TextBox3 and CheckedListBox1 rebuild Fy, and ListBox1 sets Regn.
        Dim i As Integer, fy0 As String = Fy, regn0 As String = Regn
        Dim k As Integer = FreeFile()   ' Get unused file number.
        CheckedListBox2.Items.Clear()
        CheckedListBox2.Items.Add("全平日ﾓｰﾄﾞ")
        CheckedListBox2.Items.Add("平日+休日/土曜ﾓｰﾄﾞ")
        CheckedListBox2.Items.Add("平日+土曜+日曜ﾓｰﾄﾞ")
        ' Keizoku 1 marks a continued run, which puts the previous data file, result name and
        ' settings back into the boxes.
        If Keizoku = 1 Then
            TextBox1.Text = Fm
            FileName(Fm, fb)              'データファイル名
            ' Fy is built from fb only when a data file is known and no result name was set.
            If Fm <> "" And Fy = "" Then
                Fy = fb & ".csv"
            End If
            TextBox2.Text = Fy
            If Jclas = 1 Then
                CheckedListBox2.Items.Clear()
                CheckedListBox2.Items.Add("全平日ﾓｰﾄﾞ")
                CheckedListBox2.Items.Add("平日+休日ﾓｰﾄﾞ")
                CheckedListBox2.Items.Add("ー")
            End If
            CheckedListBox2.SelectedIndex = 0
        End If

        ' LLfile begins with six header fields that are skipped, followed by records of six
        ' fields: spot, LatiB, LongB, Nsnow, TmpA, TmpB. Record i goes to index i from 0 and its
        ' spot name to ListBox1, so a list index equals the array index later used as Nregn.
        FileOpen(k, LLfile, OpenMode.Input)
        Input(k, dummy1)
        Input(k, dummy2)                  'タイトルデータの読み込み
        Input(k, dummy3)
        Input(k, dummy3)
        Input(k, dummy3)
        Input(k, dummy3)
        i = 0
        Do Until EOF(k)
            Input(k, spot(i))
            Input(k, LatiB(i))
            Input(k, LongB(i))
            Input(k, Nsnow(i))
            Input(k, TmpA(i))          'カンマあり
            Input(k, TmpB(i))          'カンマあり

            ListBox1.Items.Add(spot(i))   'グルーピングした地点のみ
            i += 1
        Loop
        FileClose(k)
        ' These selections run their handlers: ComboBox1 sets DTN, ComboBox3 sets Alb, and
        ' ListBox1 sets Regn, Nregn and the latitude/longitude boxes for the first location.
        ComboBox1.SelectedIndex = 1
        ComboBox3.SelectedIndex = 1
        ListBox1.SetSelected(0, True)
        Regn = ListBox1.SelectedItem
        If Keizoku = 1 Then
            ' Setting TextBox3 runs TextBox3_TextChanged, which rebuilds Fy from the title.
            TextBox3.Text = Title
            TextBox4.Text = nissu
            For Each s As String In ComboBox1.Items   ' the items are text, dt a number
                If CSng(s) = dt Then ComboBox1.SelectedItem = s
            Next
            ListBox1.SelectedItem = regn0   ' the selection above replaced Regn
            TextBox5.Text = rLati
            TextBox6.Text = rLong
            TextBox7.Text = mm1
            TextBox8.Text = nn1
            TextBox9.Text = mm2
            TextBox10.Text = nn2
            TextBox11.Text = MsHeating    '暖房始
            TextBox12.Text = NsHeating
            TextBox13.Text = MeHeating    '暖房終
            TextBox14.Text = NeHeating
            TextBox15.Text = MsCooling    '冷房始
            TextBox16.Text = NsCooling
            TextBox17.Text = MeCooling    '冷房終
            TextBox18.Text = NeCooling
            CheckedListBox1.SelectedIndex = 0
            CheckedListBox2.SelectedIndex = 1
            CheckedListBox3.SelectedIndex = 0
            Fy = fy0 : TextBox2.Text = Fy   ' the selections above rebuilt Fy; keep the first run's file
        End If
        ' Setting the indices below runs the list handlers: the first items of lists 1 and 3 end
        ' up checked, and list 2 checks only its second item, replacing the earlier selection of
        ' index 0.
        J7 = "時間"
        ' チェックボックスをチェック状態にする
        CheckedListBox1.SetItemCheckState(0, CheckState.Checked)
        CheckedListBox3.SetItemCheckState(0, CheckState.Checked)
        CheckedListBox1.SelectedIndex = 0
        CheckedListBox2.SelectedIndex = 1
        CheckedListBox3.SelectedIndex = 0

    End Sub


    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' For example, fb "case1" and title "A" give "case1-A.csv".
        Fy = fb & "-" & TextBox3.Text & ".csv"
        TextBox2.Text = Fy
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim frm As New Succsmenu
        frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Makes the two items act as exclusive options. Index 0 selects hourly output (J7 "時間"); index
    ''' 1 selects daily output (J7 "日々") and adds "-日々" to the result name, as in "case1-A-日々.csv".
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        Select Case CheckedListBox1.SelectedIndex
            Case 0
                CheckedListBox1.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
                J7 = "時間"
                Fy = fb & "-" & TextBox3.Text & ".csv"
                TextBox2.Text = Fy
            Case 1
                CheckedListBox1.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
                J7 = "日々"
                Fy = fb & "-" & TextBox3.Text & "-日々.csv"
                TextBox2.Text = Fy
        End Select
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Albe is indexed by the combo position, so the combo items and the Albe entries must be
        ' in the same order.
        Alb = Albe(ComboBox3.SelectedIndex)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Keeps exactly one of the three items checked, the one at the selected index; Button1 reads
    ''' the checked items, and Button3 stores the selected index in kzz.
    ''' </summary>
    Private Sub CheckedListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox2.SelectedIndexChanged
        Select Case CheckedListBox2.SelectedIndex
            Case 0
                ' チェックボックスをチェック状態にする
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
    End Sub

    ''' <summary>
    ''' Two exclusive options mapped to J4: index 0 gives "調整" and index 1 gives "忠実".
    ''' </summary>
    Private Sub CheckedListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox3.SelectedIndexChanged
        Select Case CheckedListBox3.SelectedIndex
            Case 0
                ' チェックボックスをチェック状態にする
                CheckedListBox3.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox3.SetItemCheckState(1, CheckState.Unchecked)
                J4 = "調整"
            Case 1
                CheckedListBox3.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox3.SetItemCheckState(0, CheckState.Unchecked)
                J4 = "忠実"
        End Select
    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

End Class
