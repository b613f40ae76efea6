''' <summary>
''' Edits the building-level inputs: the name, room count, total floor area, three single-choice
''' lists, a wall-direction table, the room-name list and a ground-contact table. All of these are
''' held in shared variables declared outside this form. On load the form shows the stored values,
''' or default directions, builds three grids and reads soil property records from Wzfile. Each grid
''' has a Disp routine that copies shared values into it and a Set routine that copies them back.
''' Button1 and Button3 call all four Set routines, so the shared values change even when the form
''' stays open, while Button2 leaves without storing anything.
''' </summary>
Public Class BuildingDat

    ''' <summary>
    ''' Copies the shared building values into the text boxes, or blanks them when dummy7 is empty.
    ''' Setting each SelectedIndex raises that list's SelectedIndexChanged handler when the index
    ''' changes, and that handler puts the check mark on the stored choice.
    ''' </summary>
    Private Sub BuildingDatDisp()
        If dummy7 = "" Then
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""

        Else
            TextBox1.Text = Bldg
            ' Str puts a leading space before non-negative numbers, so LTrim removes it. Writing
            ' TextBox2 also raises TextBox2_TextChanged, which resizes the room-name grid.
            TextBox2.Text = LTrim(Str(Nsitu))
            TextBox3.Text = LTrim(Str(tSf))

        End If
        CheckedListBox3.SelectedIndex = Jclas
        CheckedListBox1.SelectedIndex = JBldg
        CheckedListBox2.SelectedIndex = Jex
    End Sub
    ''' <summary>
    ''' Reads the inputs back into the shared variables. Val turns blank or non-numeric text into 0,
    ''' which Button1 then reports as missing.
    ''' </summary>
    Private Sub BuildingDatSpecSet()
        Bldg = TextBox1.Text
        Nsitu = Val(TextBox2.Text)
        tSf = Val(TextBox3.Text)
        ' Only item 0 is tested, so any other state, including nothing checked, stores 1.
        If CheckedListBox3.GetItemChecked(0) Then Jclas = 0 Else Jclas = 1
        If CheckedListBox1.GetItemChecked(0) Then JBldg = 0 Else JBldg = 1
        ' The first checked item wins, and with none checked Jex becomes 5. The CheckedListBox2
        ' handler normally leaves just one item checked.
        If CheckedListBox2.GetItemChecked(0) Then
            Jex = 0
        ElseIf CheckedListBox2.GetItemChecked(1) Then
            Jex = 1
        ElseIf CheckedListBox2.GetItemChecked(2) Then
            Jex = 2
        ElseIf CheckedListBox2.GetItemChecked(3) Then
            Jex = 3
        ElseIf CheckedListBox2.GetItemChecked(4) Then
            Jex = 4
        Else
            Jex = 5
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim msg2 As String
        ' ic is reset here and is set only by the warning boxes below and in NameDatSet. MsgBox
        ' returns a nonzero result for both OK and Cancel, so any warning shown blocks the move to
        ' RoomDat whichever button is pressed.
        ic = 0
        ' The text boxes must be read first, because the checks below test the shared values, not
        ' the controls.
        BuildingDatSpecSet()
        If Bldg = "" Then
            msg2 = "建物名称が入力されていません？"
            ic = MsgBox(msg2, MsgBoxStyle.OkCancel, "入力エラー")
        End If
        If Nsitu = 0 Then
            msg2 = "室数が入力されていません？"
            ic = MsgBox(msg2, MsgBoxStyle.OkCancel, "入力エラー")
        End If
        If tSf = 0 Then
            msg2 = "延べ床面積が入力されていません？"
            ic = MsgBox(msg2, MsgBoxStyle.OkCancel, "入力エラー")
        End If
        ' The grids are stored before ic is tested, so their contents reach the shared arrays even
        ' when the form stays open. NameDatSet can itself show a warning and set ic.
        DirectionDatSet()
        NameDatSet()
        earthdatset()

        If (ic = 0) Then
            Dim frmB As New RoomDat()   '子フォームを定義 
            Nrm = 0
            frmB.Show()    '子フォームを表示 
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Leaves for Succsmenu without calling any Set routine, so edits made on this form are not
    ''' stored.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim frmU As New Succsmenu()   '子フォームを定義 
        frmU.Show()    ' 子フォームを表示 
        Me.Close()
    End Sub

    ''' <summary>
    ''' This stores everything, ground data included, then asks whether to save. Name warnings from
    ''' NameDatSet do not stop the save.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim FTx As Integer
        BuildingDatSpecSet()
        DirectionDatSet()
        NameDatSet()
        earthdatset()
        FTx = MsgBox("ファイルへ保存しますか？", MsgBoxStyle.YesNo, "ファイル保存")
        ' The shared values above have already been stored, even when the answer is No.
        If FTx = vbYes Then
            Dim frmU As New SuccsFileSave()   '子フォームを定義 
            frmU.Show()    ' 子フォームを表示 
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Builds the grids in an order the code depends on. The room-name grid is filled before its
    ''' names feed the room dropdown. The soil file is read here so that later earthdatset calls can
    ''' look up soil properties.
    ''' </summary>
    Private Sub BuildingDat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, j As Integer
        Dim HAd() As String = {"方位番号", "方位名称", "方位角度（°）", "傾斜角度（°）"}
        Dim WAd() As Integer = {50, 50, 80, 80}
        Dim HAd2() As String = {"室番号", "室名称"}
        Dim WAd2() As Integer = {50, 100}
        Dim WAd3() As Integer = {50, 80, 80, 80, 90, 90}
        Dim HAd3() As String = {"番号", "接地室名", "室種別", "土壌種類", "床面と地盤面との差(m)", "基礎断熱熱抵抗(m2K/W)"}
        Dim cb As DataGridViewComboBoxColumn
        Dim cb2 As DataGridViewComboBoxColumn
        Dim cb3 As DataGridViewComboBoxColumn
        Dim fg As String
        Dim nf As Integer
        ' The text boxes are filled only when a building name is stored; otherwise they are left
        ' unchanged.
        If Bldg <> "" Then BuildingDatDisp()
        Label7.Text = "壁面方位、角度"
        With DataGridView1
            .Columns.Clear()
            ' 空線の背景を削除
            .RowsDefaultCellStyle.BackColor = Color.Empty
            ' 明示的に背景色を設定
            .BackgroundColor = Color.LightGray
            ' 白黒（オルタネーティング）に設定する
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            ' There are thirteen fixed rows, and grid row r holds entry r + 1 of Direct, Av and
            ' Sita.
            .RowCount = 13
            .ColumnCount = 4
            ' 列ヘッダーの設定

            For i = 0 To 3
                .Columns(i).HeaderText = HAd(i)
                .Columns(i).Width = WAd(i)

                ' ヘッダー文字設定
                .Columns(i).HeaderCell.Style.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i).HeaderCell.Style.ForeColor = Color.Black

                ' ヘッダーテキスト表示位置
                .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter    'デフォルト：MiddleLeft
                ' データ数値の表示位置
                ' 項目を中央揃え
                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  'デフォルト：MiddleLeft
                ' データ文字設定
                .Columns(i).DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Regular)
                .Columns(i).DefaultCellStyle.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i).DefaultCellStyle.ForeColor = Color.Black

                ' ソートの禁止
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With

        ' 方位角度
        For i = 0 To 12
            DataGridView1.Item(0, i).Value = Str(i + 1)
        Next

        ' Row 0 is fully read-only, so the first entry keeps its stored name and angles.
        DataGridView1.Item(1, 0).ReadOnly = True
        DataGridView1.Item(2, 0).ReadOnly = True
        DataGridView1.Item(3, 0).ReadOnly = True


        ' An empty first name means no direction data has been stored yet, so five defaults are
        ' loaded. With these values east is -90, south 0, west 90 and north 180, so azimuth counts
        ' from south with east negative, and every default tilt is 90.
        If Direct(1) = "" Then
            Direct(1) = "日陰"
            Av(1) = 0
            Sita(1) = 90
            Direct(2) = "東"
            Av(2) = -90
            Sita(2) = 90
            Direct(3) = "南"
            Av(3) = 0
            Sita(3) = 90
            Direct(4) = "西"
            Av(4) = 90
            Sita(4) = 90
            Direct(5) = "北"
            Av(5) = 180
            Sita(5) = 90
            For i = 6 To 12

            Next
            Ndc = 5
        End If
        ' 編集不可
        For i = 0 To 4
            ' The names in the first five rows, which hold the default entries, cannot be edited.
            ' Their angles can be edited, except in row 0.
            DataGridView1.Item(1, i).ReadOnly = True
        Next

        ' '日陰 - 水平 編集不可
        DataGridView1.Columns(0).ReadOnly = True
        DataGridView1.Item(1, 0).Selected = True
        DataGridView1.CurrentCell = DataGridView1(2, 0)
        DirectionDatDisp()

        Label8.Text = "室名称"
        Label2.Visible = True

        With DataGridView2
            .Columns.Clear()
            ' 空線の背景を削除
            .RowsDefaultCellStyle.BackColor = Color.Empty
            ' 明示的に背景色を設定
            .BackgroundColor = Color.LightGray
            ' 白黒（オルタネーティング）に設定する
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            ' With nothing entered yet the grid gets two rows: the outside-air row and one room.
            ' Otherwise it gets one row per room plus row 0, e.g. Nsitu = 4 gives 5 rows.
            If dummy7 = "" And Nsitu = 0 Then
                .RowCount = 2
            Else
                .RowCount = Nsitu + 1
            End If

            .ColumnCount = 2
            ' 列ヘッダーの設定

            For i = 0 To 1
                .Columns(i).HeaderText = HAd2(i)
                .Columns(i).Width = WAd2(i)

                ' ヘッダー文字設定
                .Columns(i).HeaderCell.Style.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i).HeaderCell.Style.ForeColor = Color.Black

                ' ヘッダーテキスト表示位置
                .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter    'デフォルト：MiddleLeft
                ' データ数値の表示位置
                ' 項目を中央揃え
                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  'デフォルト：MiddleLeft
                ' データ文字設定
                .Columns(i).DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Regular)
                .Columns(i).DefaultCellStyle.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i).DefaultCellStyle.ForeColor = Color.Black

                ' ソートの禁止
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        ' Row 0 always holds the outside-air entry RN(0) and is read-only, so room numbers 1 to
        ' Nsitu line up with grid rows.
        RN(0) = "外気"
        DataGridView2.Item(0, 0).Value = 0
        DataGridView2.Item(1, 0).Value = RN(0)

        ' '外気 編集不可
        DataGridView2.Item(1, 0).ReadOnly = True
        DataGridView2.Columns(0).ReadOnly = True
        DataGridView2.CurrentCell = DataGridView2(1, 0)

        NameDatDisp()

        ' ''地盤、土間

        'ドロップダウンリストセルを定義（接地室名）
        cb3 = New DataGridViewComboBoxColumn()
        '空白の項目を追加しておく
        cb3.Items.Add("")
        'リストの内容を設定
        For j = 1 To Nsitu
            ' The dropdown is filled from RN as it stands after NameDatDisp, blanks already shown
            ' as "-". The list does not follow names edited later in the room grid.
            cb3.Items.Add(RN(j))
        Next

        Dim mluse(10) As String
        mluse(1) = "一階"
        mluse(2) = "地下"

        'ドロップダウンリストセルを定義（室種別）
        cb = New DataGridViewComboBoxColumn()
        '空白の項目を追加しておく
        cb.Items.Add("")
        'リストの内容を設定
        For j = 1 To 2
            cb.Items.Add(mluse(j))
        Next


        ' Wzfile is read field by field with Input. Three leading fields are skipped, then 13
        ' records of three fields each go into PName, PCond and PSpec 1 to 13.
        nf = FreeFile()
        FileOpen(nf, Wzfile, OpenMode.Input)
        Input(nf, fg)    ' ファイルからデータを読み込み
        Input(nf, fg)    ' ファイルからデータを読み込み
        Input(nf, fg)    ' ファイルからデータを読み込み
        For j = 1 To 13
            Input(nf, PName(j))    ' ファイルからデータを読み込み
            Input(nf, PCond(j))    ' ファイルからデータを読み込み
            Input(nf, PSpec(j))    ' ファイルからデータを読み込み

        Next
        FileClose(nf)

        ' The order of soily fixes the mapping to file records: soily(k) uses PCond(k + 9) and
        ' PSpec(k + 9), so entries 9 to 13 must follow this order.
        soily(0) = "粘土質"
        soily(1) = "砂質"
        soily(2) = "ローム"
        soily(3) = "火山灰"
        soily(4) = "砂利"

        'ドロップダウンリストセルを定義（土壌種類）
        cb2 = New DataGridViewComboBoxColumn()
        '空白の項目を追加しておく
        cb2.Items.Add("")
        'リストの内容を設定
        For j = 0 To 4

            cb2.Items.Add(soily(j))


        Next


        With DataGridView3

            .Columns.Clear()

            ' 空線の背景を削除
            .RowsDefaultCellStyle.BackColor = Color.Empty
            ' 明示的に背景色を設定
            .BackgroundColor = Color.LightGray
            ' 白黒（オルタネーティング）に設定する
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray


            ' 列ヘッダーの設定
            For j = 0 To 5

                ' Columns 1 to 3 are the prepared dropdown columns and columns 0, 4 and 5 are
                ' plain text columns. They are added in index order, so Columns(j) below is the
                ' one just added.
                If j = 1 Then
                    ' 2列目（ドロップダウンリストセル）を作成
                    With cb3
                        .HeaderText = HAd3(j)
                    End With

                    .Columns.Add(cb3)

                ElseIf j = 2 Then
                    ' 3列目（ドロップダウンリストセル）を作成
                    With cb
                        .HeaderText = HAd3(j)
                    End With

                    .Columns.Add(cb)

                ElseIf j = 3 Then

                    ' 4列目（ドロップダウンリストセル）を作成
                    With cb2
                        .HeaderText = HAd3(j)
                    End With

                    .Columns.Add(cb2)

                Else
                    .Columns.Add("col" & j.ToString, HAd3(j))
                End If

                .Columns(j).Width = WAd3(j)

                ' ヘッダー文字設定
                .Columns(j).HeaderCell.Style.Font = New Font("MS UI Gothic", 9.5)
                .Columns(j).HeaderCell.Style.ForeColor = Color.Black

                ' ヘッダーテキスト表示位置
                .Columns(j).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter    'デフォルト：MiddleLeft
                ' データ数値の表示位置
                ' 項目を中央揃え
                .Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  'デフォルト：MiddleLeft
                ' データ文字設定
                .Columns(j).DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Regular)
                .Columns(j).DefaultCellStyle.Font = New Font("MS UI Gothic", 9.5)
                .Columns(j).DefaultCellStyle.ForeColor = Color.Black

                ' ソートの禁止
                .Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable

            Next
        End With

        ' データグリッドビューのサイズ指定
        DataGridView3.RowCount = 6
        ' ColumnCount is already 6 at this point, so the six columns built above are kept; the
        ' grid has six fixed ground rows.
        DataGridView3.ColumnCount = 6

        For i = 0 To 5
            DataGridView3.Item(0, i).Value = Str(i + 1)
        Next
        ' The row-number column is read-only.
        DataGridView3.Columns(0).ReadOnly = True
        DataGridView3.Item(1, 0).Selected = True
        DataGridView3.CurrentCell = DataGridView3(2, 0)
        earthDatDisp()

    End Sub

    ''' <summary>
    ''' Makes the two-item list act like a pair of option buttons: selecting an item checks it and
    ''' unchecks the other. A SelectedIndex of -1 matches no case and leaves the checks unchanged.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        Select Case CheckedListBox1.SelectedIndex
            Case 0
                CheckedListBox1.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
            Case 1
                CheckedListBox1.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
        End Select

    End Sub
    ''' <summary>
    ''' Gives CheckedListBox2 the same one-of-six behaviour and also stores the choice in Jex at
    ''' once. BuildingDatSpecSet later derives Jex again from the checks.
    ''' </summary>
    Private Sub CheckedListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox2.SelectedIndexChanged
        Select Case CheckedListBox2.SelectedIndex
            Case 0
                CheckedListBox2.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(3, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(4, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(5, CheckState.Unchecked)
                Jex = 0
            Case 1
                CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(3, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(4, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(5, CheckState.Unchecked)
                Jex = 1
            Case 2
                CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(3, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(4, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(5, CheckState.Unchecked)
                Jex = 2
            Case 3
                CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(3, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(4, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(5, CheckState.Unchecked)
                Jex = 3
            Case 4
                CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(3, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(4, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(5, CheckState.Unchecked)
                Jex = 4
            Case 5
                CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(3, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(4, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(5, CheckState.Checked)
                Jex = 5
        End Select

    End Sub

    ''' <summary>
    ''' Gives CheckedListBox3 the same two-item behaviour as CheckedListBox1.
    ''' </summary>
    Private Sub CheckedListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox3.SelectedIndexChanged
        Select Case CheckedListBox3.SelectedIndex
            Case 0
                CheckedListBox3.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox3.SetItemCheckState(1, CheckState.Unchecked)
            Case 1
                CheckedListBox3.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox3.SetItemCheckState(0, CheckState.Unchecked)
        End Select
    End Sub
    ''' <summary>
    ''' Shows entries 1 to Ndc in rows 0 to Ndc - 1. With Ndc = 5, rows 5 to 12 stay empty and the
    ''' selection lands on row 5, the first free row.
    ''' </summary>
    Private Sub DirectionDatDisp()
        Dim i As Integer
        For i = 0 To Ndc - 1
            DataGridView1.Item(1, i).Value = Direct(i + 1)
            DataGridView1.Item(2, i).Value = Str(Av(i + 1))
            DataGridView1.Item(3, i).Value = Str(Sita(i + 1))
        Next
        DataGridView1.CurrentCell = Nothing
        DataGridView1.Item(1, 5).Selected = True
        ' Turning off the new-row line keeps the grid at its 13 fixed rows.
        DataGridView1.AllowUserToAddRows = False
    End Sub
    ''' <summary>
    ''' Reads rows from the top until the first blank name, and Ndc becomes the number read. For
    ''' example, names in rows 0 to 6 with row 7 blank give Ndc = 7. Filled rows after a blank are
    ''' ignored, and array entries beyond the new Ndc keep their old values.
    ''' </summary>
    Private Sub DirectionDatSet()
        Dim i As Integer
        i = 0
        ' AndAlso stops the loop before it reads past the last row when all 13 names are filled.
        While i < DataGridView1.RowCount AndAlso DataGridView1.Item(1, i).Value <> ""
            Direct(i + 1) = DataGridView1.Item(1, i).Value
            Av(i + 1) = Val(DataGridView1.Item(2, i).Value)
            Sita(i + 1) = Val(DataGridView1.Item(3, i).Value)
            i = i + 1
        End While
        Ndc = i

    End Sub
    ''' <summary>
    ''' Replaces empty names of rooms 1 to Nsitu with "-" before showing them, so NameDatSet does
    ''' not warn about rooms that were never named.
    ''' </summary>
    Private Sub NameDatDisp()
        Dim i As Integer
        RN(0) = "外気"
        For i = 1 To Nsitu
            If RN(i) = "" Then RN(i) = "-"
        Next
        For i = 0 To Nsitu
            DataGridView2.Item(0, i).Value = Str(i)
            DataGridView2.Item(1, i).Value = RN(i)
        Next
        DataGridView2.CurrentCell = Nothing
        DataGridView2.Item(1, 1).Selected = True
        DataGridView2.AllowUserToAddRows = False
    End Sub
    ''' <summary>
    ''' Copies rows 0 to Nsitu back into RN, including the read-only outside-air row. Each blank
    ''' name shows its own warning and sets ic, which only Button1 checks.
    ''' </summary>
    Private Sub NameDatSet()
        Dim i As Integer
        Dim msg2 As String
        For i = 0 To Nsitu
            RN(i) = DataGridView2.Item(1, i).Value
            If RN(i) = "" Then
                msg2 = "室名が入力されていません？"
                ic = MsgBox(msg2, MsgBoxStyle.OkCancel, "入力エラー")
            End If
        Next

    End Sub
    ''' <summary>
    ''' Fills rows 0 to Ngn - 1 from entries 1 to Ngn, and the dropdown columns show these values as
    ''' the chosen items.
    ''' </summary>
    Private Sub earthDatDisp()

        Dim i As Integer
        For i = 0 To Ngn - 1

            DataGridView3.Item(0, i).Value = Str(i + 1)
            DataGridView3.Item(1, i).Value = Ground(i + 1)
            DataGridView3.Item(2, i).Value = Ichi(i + 1)
            DataGridView3.Item(3, i).Value = Soil(i + 1)
            DataGridView3.Item(4, i).Value = Str(Depth(i + 1))

            DataGridView3.Item(5, i).Value = Str(Shtr(i + 1))
        Next
        DataGridView3.CurrentCell = Nothing
        DataGridView3.Item(1, 0).Selected = True
        DataGridView3.AllowUserToAddRows = False

    End Sub
    ''' <summary>
    ''' Like DirectionDatSet, reads rows until the first one with no room chosen and sets Ngn to the
    ''' count. For each row, the soil name is looked up in soily, and the matching PCond and PSpec
    ''' entries read from the file are stored in Rmd and Spe.
    ''' </summary>
    Private Sub earthdatset()
        Dim i, kn1 As Integer
        i = 0
        While i < DataGridView3.RowCount AndAlso DataGridView3.Item(1, i).Value <> ""


            Ground(i + 1) = DataGridView3.Item(1, i).Value
            Ichi(i + 1) = DataGridView3.Item(2, i).Value
            Soil(i + 1) = DataGridView3.Item(3, i).Value


            Depth(i + 1) = Val(DataGridView3.Item(4, i).Value)
            Shtr(i + 1) = Val(DataGridView3.Item(5, i).Value)
            ' For example, choosing soily(1) gives kn1 = 1, so Rmd and Spe take PCond(10) and
            ' PSpec(10).
            kn1 = Array.IndexOf(soily, Soil(i + 1))

            Rmd(i + 1) = PCond(kn1 + 9)
            Spe(i + 1) = PSpec(kn1 + 9)
            i = i + 1
        End While

        Ngn = i
    End Sub

    ''' <summary>
    ''' Keeps the room-name grid in step with the room count as it is typed. A positive count sets
    ''' Nsitu and gives Nsitu + 1 rows, e.g. 3 gives rows 0 to 3. Zero or non-numeric text drops
    ''' back to two rows and leaves Nsitu as it was.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        Dim i As Integer

        If Val(TextBox2.Text) > 0 Then
            ' データグリッドビューのサイズ指定
            Nsitu = Val(TextBox2.Text)
            DataGridView2.RowCount = Nsitu + 1

            For i = 0 To Nsitu

                ' Only the number column is rewritten, so names already typed in the remaining
                ' rows are kept. Numbers are stored here as integers, while NameDatDisp stores
                ' them as Str text.
                DataGridView2.Item(0, i).Value = i
            Next
            DataGridView2.AllowUserToAddRows = False

        Else

            DataGridView2.RowCount = 2
            DataGridView2.ColumnCount = 2
        End If
    End Sub

    Private Sub DataGridView3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellContentClick

    End Sub
End Class
