''' <summary>
''' Windows Forms screen for editing the internal heat gain data of room Nrm: lighting power, a
''' ratio clamped to 0.7–1, occupancy, heat generation, two option lists, and three 24-hour schedule
''' grids with three day-type columns each. Load builds the grids and then calls HeatgainDatdisp,
''' which copies the shared module-level arrays into the controls. HeatgainDatset does the reverse,
''' and runs before the form hands over to the ventilation, operation or file-save screens.
''' MouseDown and MouseClick on any grid write start and end cells into shared fields, and Button4
''' fills that rectangle with the start cell's value.
''' </summary>
Public Class HeatgainDat
    ''' <summary>
    ''' jx and jy hold the column and row of the last clicked cell, and jgrid holds which grid it
    ''' was in (1, 2 or 3); all three are set only by the MouseClick handlers.
    ''' </summary>
    Dim jgrid, jx, jy, jx1, jy1 As Integer
    ''' <summary>
    ''' tag1 and tag2 hold the column and row of the last cell pressed in any of the three grids;
    ''' they are set by the MouseDown handlers and used as the top-left corner of the Button4 fill.
    ''' </summary>
    Dim tag1, tag2 As Integer
    ''' <summary>
    ''' Bb holds the numeric value of the cell last pressed, read with Val, so a blank or
    ''' non-numeric cell gives 0.
    ''' </summary>
    Dim Bb, Bb1 As Single
    '******************************************************************************
    '*  室内取得熱条件データ表示
    '******************************************************************************
    Private Sub HeatgainDatdisp()

        ' With JBldg = 0, values are per floor area. Otherwise they are per room: the area-based
        ' captions and boxes are hidden and the boxes are set to 1, which matches HeatgainDatset
        ' storing 1 for these three values whenever JBldg is not 0.
        If JBldg = 0 Then
            Label4.Text = "照明用電力（W/㎡)"
            Label7.Text = "占有面積（㎡/人）"
            Label9.Text = "発熱量（W/㎡）"
        Else
            Label10.Text = "照明用電力(W/室)"
            Label11.Text = "在室人数（人/室）"
            Label12.Text = "発熱量（W/室）"
            Label4.Visible = 0
            Label7.Visible = 0
            Label9.Visible = 0
            TextBox1.Visible = 0
            TextBox3.Visible = 0
            TextBox4.Visible = 0
            TextBox1.Text = 1
            TextBox3.Text = 1
            TextBox4.Text = 1
        End If


        ' When dummy7 is non-empty, the stored values are shown. LTrim removes the leading space
        ' that Str puts before a non-negative number, so Str(0.8) = " .8" becomes ".8". Otherwise
        ' the boxes start blank and the ratio starts at 1.0.
        If dummy7 <> "" Then
            TextBox1.Text = LTrim(Str(Light(Nrm)))
            TextBox2.Text = LTrim(Str(Ratio(Nrm)))
            TextBox3.Text = LTrim(Str(Human(Nrm)))
            TextBox4.Text = LTrim(Str(Wsensi(Nrm)))
        Else
            TextBox1.Text = ""
            TextBox2.Text = "1.0"
            TextBox3.Text = ""
            TextBox4.Text = ""
        End If
        ' Setting SelectedIndex raises the SelectedIndexChanged handlers below, which check that
        ' item and uncheck the others. This replaces the check states that Load set from JTs and
        ' JHs.
        CheckedListBox1.SelectedIndex = Klight(Nrm)
        CheckedListBox2.SelectedIndex = Kwork(Nrm)
        '*******************
        'データグリッドの定義
        '
        DataGridView1.RowCount = 25
        ' Only rows 0–23 are filled below. Row i shows the hour span "i～i+1" and reads array slot
        ' i+1, so the schedule arrays are indexed (room, day column 1–3, hour 1–24).
        DataGridView2.RowCount = 25
        DataGridView3.RowCount = 25

        ' Fills grid column 1 of all three grids from day slot 1. A stored 0 is shown as a blank
        ' cell, and Val("") reads a blank back as 0, so blank and zero mean the same thing.
        For i = 0 To 23
            DataGridView1(0, i).Value = Str(i) & "～" & Str(i + 1)
            If Dlight(Nrm, 1, i + 1) = 0 Then
                DataGridView1(1, i).Value = ""
            Else
                DataGridView1(1, i).Value = Str(Dlight(Nrm, 1, i + 1))
            End If
            DataGridView2(0, i).Value = Str(i) & "～" & Str(i + 1)
            If Dhuman(Nrm, 1, i + 1) = 0 Then
                DataGridView2(1, i).Value = ""
            Else
                DataGridView2(1, i).Value = Str(Dhuman(Nrm, 1, i + 1))
            End If
            DataGridView3(0, i).Value = Str(i) & "～" & Str(i + 1)
            If Dapara(Nrm, 1, i + 1) = 0 Then
                DataGridView3(1, i).Value = ""
            Else
                DataGridView3(1, i).Value = Str(Dapara(Nrm, 1, i + 1))
            End If

        Next
        ' Clearing CurrentCell before selecting cell (1,1) leaves only that one cell highlighted
        ' in this grid.
        DataGridView1.CurrentCell = Nothing
        DataGridView1(1, 1).Selected = True
        DataGridView1.AllowUserToAddRows() = False
        ' The same transfer for grid column 2, from day slot 2 of each array.
        For i = 0 To 23
            If Dlight(Nrm, 2, i + 1) = 0 Then
                DataGridView1(2, i).Value = ""
            Else
                DataGridView1(2, i).Value = Str(Dlight(Nrm, 2, i + 1))
            End If
            If Dhuman(Nrm, 2, i + 1) = 0 Then
                DataGridView2(2, i).Value = ""
            Else
                DataGridView2(2, i).Value = Str(Dhuman(Nrm, 2, i + 1))
            End If
            If Dapara(Nrm, 2, i + 1) = 0 Then
                DataGridView3(2, i).Value = ""
            Else
                DataGridView3(2, i).Value = Str(Dapara(Nrm, 2, i + 1))
            End If
        Next
        DataGridView2.CurrentCell = Nothing
        DataGridView2(1, 1).Selected = True
        DataGridView2.AllowUserToAddRows() = False
        ' The same transfer for grid column 3, from day slot 3 of each array.
        For i = 0 To 23
            If Dlight(Nrm, 3, i + 1) = 0 Then
                DataGridView1(3, i).Value = ""
            Else
                DataGridView1(3, i).Value = Str(Dlight(Nrm, 3, i + 1))
            End If
            If Dhuman(Nrm, 3, i + 1) = 0 Then
                DataGridView2(3, i).Value = ""
            Else
                DataGridView2(3, i).Value = Str(Dhuman(Nrm, 3, i + 1))
            End If
            If Dapara(Nrm, 3, i + 1) = 0 Then
                DataGridView3(3, i).Value = ""
            Else
                DataGridView3(3, i).Value = Str(Dapara(Nrm, 3, i + 1))
            End If
        Next
        DataGridView3.CurrentCell = Nothing
        DataGridView3(1, 1).Selected = True
        DataGridView3.AllowUserToAddRows() = False
    End Sub
    '******************************************************************************
    '*  室内取得熱条件データの取り込み
    '******************************************************************************
    Private Sub HeatgainDatset()
        '
        If JBldg = 0 Then
            ' Val reads the leading numeric part of the text and gives 0 when there is none, so
            ' "12abc" stores 12 and a blank box stores 0.
            Light(Nrm) = Val(TextBox1.Text)
        Else
            Light(Nrm) = 1
        End If
        Ratio(Nrm) = Val(TextBox2.Text)
        ' Clamps the ratio to the range 0.7–1. For example, 1.5 becomes 1, 0.5 becomes 0.7, and a
        ' blank box (Val gives 0) becomes 0.7.
        If Ratio(Nrm) > 1 Then Ratio(Nrm) = 1
        If Ratio(Nrm) < 0.7 Then Ratio(Nrm) = 0.7

        ' The first checked item wins. When nothing is checked, Klight falls through to 2.
        If CheckedListBox1.GetItemChecked(0) = True Then
            Klight(Nrm) = 0
        ElseIf CheckedListBox1.GetItemChecked(1) = True Then
            Klight(Nrm) = 1
        Else
            Klight(Nrm) = 2
        End If
        If JBldg = 0 Then
            Human(Nrm) = Val(TextBox3.Text)
        Else
            Human(Nrm) = 1
        End If
        ' Scans all five items and keeps the last checked index. If none is checked, Kwork keeps
        ' its previous value.
        For i = 0 To 4
            If CheckedListBox2.GetItemChecked(i) = True Then
                Kwork(Nrm) = i
            End If
        Next
        '
        If JBldg = 0 Then
            Wsensi(Nrm) = Val(TextBox4.Text)
        Else
            Wsensi(Nrm) = 1
        End If

        ' Copies every grid cell back into the arrays, with the same column-to-slot mapping as
        ' HeatgainDatdisp. Blank cells become 0.
        For i = 0 To 23
            Dlight(Nrm, 1, i + 1) = Val(DataGridView1(1, i).Value)
            Dhuman(Nrm, 1, i + 1) = Val(DataGridView2(1, i).Value)
            Dapara(Nrm, 1, i + 1) = Val(DataGridView3(1, i).Value)
        Next
        For i = 0 To 23
            Dlight(Nrm, 2, i + 1) = Val(DataGridView1(2, i).Value)
            Dhuman(Nrm, 2, i + 1) = Val(DataGridView2(2, i).Value)
            Dapara(Nrm, 2, i + 1) = Val(DataGridView3(2, i).Value)
        Next
        For i = 0 To 23
            Dlight(Nrm, 3, i + 1) = Val(DataGridView1(3, i).Value)
            Dhuman(Nrm, 3, i + 1) = Val(DataGridView2(3, i).Value)
            Dapara(Nrm, 3, i + 1) = Val(DataGridView3(3, i).Value)
        Next

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The data is stored before the next form opens and this one closes, because closing the
        ' form discards its control contents.
        Call HeatgainDatset()
        Dim frm As New VentilationDat
        frm.Show()
        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Stores the edits in the same way before moving to the operation screen.
        Call HeatgainDatset()
        Dim frm As New OperationDat
        frm.Show()
        Me.Close()
    End Sub

    Private Sub HeatGainDat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The heading shows RN(Nrm), the entry for the room whose data is being edited.
        Label1.Text = RN(Nrm) & " 室の室内発生熱データの入力"
        Label2.Visible = 1
        Dim dwd() As Integer

        ' These captions are set again by HeatgainDatdisp: it overwrites them for JBldg = 0 and
        ' hides them otherwise.
        If JBldg = 0 Then
            Label4.Text = "照明電力(W/㎡)"
            Label7.Text = "占有面積(㎡/人)"
            Label9.Text = "発熱量(W/㎡)"
        Else
            Label4.Text = "照明電力(W/室)"
            Label7.Text = "在室人数(人)"
            Label9.Text = "発熱量(W/室)"
        End If

        ' JTs sets the starting check states of CheckedListBox1. JHs then re-checks item 0 or 1
        ' only, so item 2 keeps whatever JTs gave it. A value outside the listed cases leaves the
        ' states unchanged.
        Select Case JTs(Nrm)
            Case 0
                CheckedListBox1.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, CheckState.Unchecked)
            Case 1
                CheckedListBox1.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, CheckState.Unchecked)
            Case 2
                CheckedListBox1.SetItemCheckState(2, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
        End Select
        Select Case JHs(Nrm)
            Case 0
                CheckedListBox1.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)

            Case 1

                CheckedListBox1.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)

        End Select

        ' The n headings (time, weekday, holiday/Saturday, Sunday) are used when Jclas = 0. The m
        ' headings (time, winter mode, summer mode, holiday mode) are used otherwise.
        Dim n(), m() As String
        n = {"時間", " 平　日  (第一)", "休日/土 (第二)", " 日　曜  (第三)"}
        m = {"時間", "冬期 ﾓｰﾄﾞ", "夏期 ﾓｰﾄﾞ", " 休日 ﾓｰﾄﾞ"}
        dwd = {60, 60, 60, 60}
        '**********

        With DataGridView1
            ' Clearing the columns and then setting ColumnCount rebuilds the grid with four plain
            ' text columns. HeatgainDatdisp writes columns 0–3, so it must run after this setup.
            .Columns.Clear()
            .RowsDefaultCellStyle.BackColor = Color.Empty
            .BackgroundColor = Color.LightGray
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .RowCount = 24
            .ColumnCount = 4


            For i = 0 To 3
                If Jclas = 0 Then
                    .Columns(i).HeaderText = n(i)
                Else
                    .Columns(i).HeaderText = m(i)
                End If
                .Columns(i).Width = dwd(i)
                .Columns(i).HeaderCell.Style.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i).HeaderCell.Style.ForeColor = Color.Black
                .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(i).DefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Regular)
                .Columns(i).DefaultCellStyle.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i).DefaultCellStyle.ForeColor = Color.Black
                .Columns(i).SortMode() = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        ' Header visual styles must be turned off before the column 2 header back color can show.
        DataGridView1.EnableHeadersVisualStyles = 0
        DataGridView1.Columns(2).HeaderCell.Style.BackColor = Color.LightGray

        ' The same layout as DataGridView1, except the header height is 30.
        With DataGridView2
            .Columns.Clear()
            .RowsDefaultCellStyle.BackColor = Color.Empty
            .BackgroundColor = Color.LightGray
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersHeight = 30
            .RowCount = 24
            .ColumnCount = 4

            For i = 0 To 3
                If Jclas = 0 Then
                    .Columns(i).HeaderText = n(i)
                Else
                    .Columns(i).HeaderText = m(i)
                End If
                .Columns(i).Width = dwd(i)
                .Columns(i).HeaderCell.Style.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i).HeaderCell.Style.ForeColor = Color.Black
                .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(i).DefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Regular)
                .Columns(i).DefaultCellStyle.Font = New Font("MS UI Gothic", 9.5)

                .Columns(i).DefaultCellStyle.ForeColor = Color.Black
                .Columns(i).SortMode() = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        DataGridView2.EnableHeadersVisualStyles = 0
        DataGridView2.Columns(2).HeaderCell.Style.BackColor = Color.LightGray

        ' The same layout again, with a header height of 20.
        With DataGridView3
            .Columns.Clear()
            .ColumnHeadersHeight = 20
            .RowsDefaultCellStyle.BackColor = Color.Empty

            .BackgroundColor = Color.LightGray
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .RowCount = 24
            .ColumnCount = 4

            For i = 0 To 3
                If Jclas = 0 Then
                    .Columns(i).HeaderText = n(i)
                Else
                    .Columns(i).HeaderText = m(i)
                End If
                .Columns(i).Width = dwd(i)
                .Columns(i).HeaderCell.Style.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i).HeaderCell.Style.ForeColor = Color.Black
                .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(i).DefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Regular)
                .Columns(i).DefaultCellStyle.Font = New Font("MS UI Gothic", 9.5)

                .Columns(i).DefaultCellStyle.ForeColor = Color.Black
                .Columns(i).SortMode() = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        DataGridView3.EnableHeadersVisualStyles = 0
        DataGridView3.Columns(2).HeaderCell.Style.BackColor = Color.LightGray

        ' Column 0 holds the hour labels, so it is made read-only for the user.
        DataGridView1.Columns(0).ReadOnly = 1
        DataGridView2.Columns(0).ReadOnly = 1
        DataGridView3.Columns(0).ReadOnly = 1
        DataGridView1(1, 0).Selected = True
        DataGridView2(1, 0).Selected = True
        DataGridView3(1, 0).Selected = True
        DataGridView1.CurrentCell = DataGridView1(1, 0)
        DataGridView2.CurrentCell = DataGridView2(1, 0)
        DataGridView3.CurrentCell = DataGridView3(1, 0)
        ' Runs last, once all three grids have their rows and columns, because it indexes columns
        ' 0–3 and rows 0–23 directly.
        Call HeatgainDatdisp()

    End Sub


    ''' <summary>
    ''' Makes the three-item list act as a single choice: selecting an item checks it and clears the
    ''' other two. HeatgainDatset reads the check states, not the selection.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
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
                CheckedListBox1.SetItemCheckState(2, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
        End Select
    End Sub
    ''' <summary>
    ''' The same single-choice behaviour for the five-item list that HeatgainDatset scans into
    ''' Kwork.
    ''' </summary>
    Private Sub CheckedListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox2.SelectedIndexChanged

        Select Case CheckedListBox2.SelectedIndex
            Case 0
                CheckedListBox2.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(3, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(4, CheckState.Unchecked)
            Case 1
                CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(3, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(4, CheckState.Unchecked)
            Case 2
                CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(3, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(4, CheckState.Unchecked)
            Case 3
                CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(3, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(4, CheckState.Unchecked)
            Case 4
                CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(2, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(3, CheckState.Unchecked)
                CheckedListBox2.SetItemCheckState(4, CheckState.Checked)
        End Select

    End Sub
    ''' <summary>
    ''' Only a hit on a cell (not on a header or empty area) sets the start corner and Bb. The
    ''' fields are shared, so the last press in any grid replaces them.
    ''' </summary>
    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        ' マウスがあった位置にある DataGridView のセルの情報を取得する
        Dim hti As DataGridView.HitTestInfo = Me.DataGridView1.HitTest(e.X, e.Y)

        Select Case hti.Type
            Case DataGridViewHitTestType.Cell
                tag1 = hti.ColumnIndex
                tag2 = hti.RowIndex
                Bb = Val(DataGridView1(hti.ColumnIndex, hti.RowIndex).Value)
        End Select
    End Sub

    ''' <summary>
    ''' Same as the DataGridView1 handler; it writes the same shared start fields.
    ''' </summary>
    Private Sub DataGridView2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView2.MouseDown
        ' マウスがあった位置にある DataGridView のセルの情報を取得する
        Dim hti As DataGridView.HitTestInfo = Me.DataGridView2.HitTest(e.X, e.Y)

        Select Case hti.Type
            Case DataGridViewHitTestType.Cell
                tag1 = hti.ColumnIndex
                tag2 = hti.RowIndex
                Bb = Val(DataGridView2(hti.ColumnIndex, hti.RowIndex).Value)
        End Select
    End Sub
    ''' <summary>
    ''' Same again for the third grid.
    ''' </summary>
    Private Sub DataGridView3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView3.MouseDown
        ' マウスがあった位置にある DataGridView のセルの情報を取得する
        Dim hti As DataGridView.HitTestInfo = Me.DataGridView3.HitTest(e.X, e.Y)

        Select Case hti.Type
            Case DataGridViewHitTestType.Cell
                tag1 = hti.ColumnIndex
                tag2 = hti.RowIndex
                Bb = Val(DataGridView3(hti.ColumnIndex, hti.RowIndex).Value)
        End Select
    End Sub
    ''' <summary>
    ''' Records the end corner and the grid number. jgrid decides which grid Button4 writes to, even
    ''' if the start corner came from a different grid.
    ''' </summary>
    Private Sub DataGridView1_Mouseclick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseClick
        ' マウスがあった位置にある DataGridView のセルの情報を取得する
        Dim hti As DataGridView.HitTestInfo = Me.DataGridView1.HitTest(e.X, e.Y)

        Select Case hti.Type
            Case DataGridViewHitTestType.Cell
                jx = hti.ColumnIndex
                jy = hti.RowIndex
                jgrid = 1
        End Select
    End Sub
    ''' <summary>
    ''' Records the end corner and selects grid 2 as the Button4 target.
    ''' </summary>
    Private Sub DataGridView2_Mouseclick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView2.MouseClick
        ' マウスがあった位置にある DataGridView のセルの情報を取得する
        Dim hti As DataGridView.HitTestInfo = Me.DataGridView2.HitTest(e.X, e.Y)

        Select Case hti.Type
            Case DataGridViewHitTestType.Cell
                jx = hti.ColumnIndex
                jy = hti.RowIndex
                jgrid = 2
        End Select
    End Sub

    ''' <summary>
    ''' Records the end corner and selects grid 3 as the Button4 target.
    ''' </summary>
    Private Sub DataGridView3_Mouseclick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView3.MouseClick
        ' マウスがあった位置にある DataGridView のセルの情報を取得する
        Dim hti As DataGridView.HitTestInfo = Me.DataGridView3.HitTest(e.X, e.Y)

        Select Case hti.Type
            Case DataGridViewHitTestType.Cell
                jx = hti.ColumnIndex
                jy = hti.RowIndex
                jgrid = 3
        End Select
    End Sub

    ''' <summary>
    ''' Fills the rectangle from the start corner (tag1, tag2) to the end corner (jx, jy) with Bb,
    ''' and does nothing unless the start is at or above and left of the end. Example: tag1=1,
    ''' tag2=8, Bb=0.5, jx=3, jy=17, jgrid=2 sets DataGridView2 columns 1–3, rows 8–17 (30 cells) to
    ''' 0.5.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        If tag2 <= jy And tag1 <= jx Then
            For j = tag1 To jx
                For i = tag2 To jy

                    Select Case jgrid
                        Case 1
                            DataGridView1(j, i).Value = (Bb)
                        Case 2
                            DataGridView2(j, i).Value = (Bb)
                        Case 3
                            DataGridView3(j, i).Value = (Bb)
                    End Select
                Next
            Next
        Else
        End If
    End Sub

    ''' <summary>
    ''' Returns to the menu without calling HeatgainDatset, so edits made on this form are not
    ''' stored in the arrays.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim frm As New Succsmenu
        frm.Show()
        Me.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The edits are stored in the arrays before the question is asked, so they are kept
        ' whichever answer is given.
        Call HeatgainDatset()

        Dim iRes As Integer

        iRes = MsgBox("ファイルへ保存しますか？", MsgBoxStyle.YesNo, "ファイル保存")


        ' Only Yes opens the save form and closes this one. No leaves this form open with the
        ' arrays already updated.
        If iRes = vbYes Then
            Dim frm As New SuccsFileSave
            frm.Show()
            Me.Close()
        Else
        End If

    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub
End Class
