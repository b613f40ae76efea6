''' <summary>
''' Lets the user view and edit hourly temperature and humidity settings for the entry selected by
''' Nrm in two grids of 24 hourly rows, and writes them back into the shared Temp, RHum, JTs and JHs
''' arrays. Load builds the grid columns first and then calls OperationDatdisp, which copies the
''' arrays into the grids and sets both list selections. Those selections fire the list handlers,
''' which make each list act like radio buttons and lock or unlock grid columns. OperationDatset
''' reads everything back and runs before the buttons that carry the data forward. The mouse
''' handlers and Button5 form a fill tool that copies one cell's value over a rectangle of cells.
''' </summary>
Public Class OperationDat
    ''' <summary>
    ''' tag1 and tag2 hold the column and row of the cell last pressed (the fill anchor), jx and jy
    ''' the cell last clicked (the fill end), and jgrid is 1 or 2 for the grid of that click; both
    ''' grids share all five.
    ''' </summary>
    Dim jgrid, jx, jy, tag1, tag2 As Integer
    ''' <summary>
    ''' Value of the anchor cell as parsed by Val when it was pressed; Button5 writes it into every
    ''' cell of the fill rectangle.
    ''' </summary>
    Dim Bb As Single
    ''' <summary>
    ''' Copies Temp and RHum for Nrm into the grids and selects the stored list items, so it is the
    ''' reverse of OperationDatset and uses the same column and slot mapping.
    ''' </summary>
    Private Sub OperationDatdisp()
        Dim i, J As Integer
        ' Setting SelectedIndex raises CheckedListBox1_SelectedIndexChanged, which checks the
        ' matching item and sets column read-only flags, so the grid columns must already exist
        ' when this runs.
        CheckedListBox1.SelectedIndex = JTs(Nrm)
        ' 冷房・暖房
        CheckedListBox2.SelectedIndex = JHs(Nrm)
        ' 対流暖房・ダクト空調
        DataGridView1.RowCount = 25

        ' Slot J goes to columns J*2-1 (temperature) and J*2 (humidity), so J = 2 fills columns 3
        ' and 4; grid row i holds hour i+1.
        For J = 1 To 3
            For i = 0 To 23
                ' Str puts a leading space before positive numbers, so i = 4 shows " 5:00".
                DataGridView1(0, i).Value = Str(i + 1) + ":00"
                ' A stored 0 is shown as a blank cell, and Val of a blank cell gives 0 on save, so
                ' blank and 0 are the same value in both directions.
                If Temp(Nrm, J, i + 1) = 0 Then
                    DataGridView1(J * 2 - 1, i).Value = ""
                Else
                    DataGridView1(J * 2 - 1, i).Value = Str(Temp(Nrm, J, i + 1))
                End If
                If RHum(Nrm, J, i + 1) = 0 Then
                    DataGridView1(J * 2, i).Value = ""
                Else
                    DataGridView1(J * 2, i).Value = Str(RHum(Nrm, J, i + 1))
                End If
            Next
        Next

        ' Clearing the current cell first drops the selection made in Load before one cell is
        ' selected again.
        DataGridView1.CurrentCell = Nothing
        DataGridView1(1, 1).Selected = True
        DataGridView1.AllowUserToAddRows = False

        DataGridView2.RowCount = 25
        For J = 1 To 3
            For i = 0 To 23
                DataGridView2(0, i).Value = Str(i + 1) + ":00"
                ' The second grid holds slots 4 to 6 (J+3), so its column 1 maps to slot 4 and its
                ' column 5 to slot 6.
                If Temp(Nrm, J + 3, i + 1) = 0 Then
                    DataGridView2(J * 2 - 1, i).Value = ""
                Else
                    DataGridView2(J * 2 - 1, i).Value = Str(Temp(Nrm, J + 3, i + 1))
                End If
                If RHum(Nrm, J + 3, i + 1) = 0 Then
                    DataGridView2(J * 2, i).Value = ""
                Else
                    DataGridView2(J * 2, i).Value = Str(RHum(Nrm, J + 3, i + 1))
                End If
            Next
        Next
        DataGridView2.CurrentCell = Nothing
        DataGridView2(1, 1).Selected = True
        DataGridView2.AllowUserToAddRows = False
    End Sub


    '設定用サブ関数
    Private Sub OperationDatset()
        ' Reads the list check states and every grid cell back into JTs, JHs, Temp and RHum for
        ' Nrm. It runs before each move to another form, because the grids are lost once the form
        ' closes.
        Dim i, J As Integer
        ''''''''''''''''''''''''''''''''''''''''''''''
        If CheckedListBox1.GetItemChecked(0) Then
            ' ++++++++++++++++++++++++++++++++++++++++
            JTs(Nrm) = 0
        Else
            ' Item 0 wins over item 1, and if neither is checked the mode falls through to 2, even
            ' when item 2 is unchecked too.
            If CheckedListBox1.GetItemChecked(1) Then
                ' +++++++++++++++++++++++++++++++++++++++
                JTs(Nrm) = 1
            Else
                JTs(Nrm) = 2
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''
        If CheckedListBox2.GetItemChecked(0) Then
            ' ++++++++++++++++++++++++++++++++++++++++++++
            JHs(Nrm) = 0
        Else
            ' Anything other than item 0 checked, including nothing checked, is stored as 1.
            JHs(Nrm) = 1
        End If

        '''''' ''''''''''''' DataGridView1 ''''''''''''''''
        For J = 1 To 3
            For i = 0 To 23
                ' Val reads the leading number of the cell text, so "24.5" gives 24.5 and text
                ' that does not start with a number gives 0.
                Temp(Nrm, J, i + 1) = Val(DataGridView1(J * 2 - 1, i).Value)
                RHum(Nrm, J, i + 1) = Val(DataGridView1(J * 2, i).Value)
            Next
        Next

        '''''' ''''''''''''' DataGridView2 ''''''''''''''''
        For J = 1 To 3
            For i = 0 To 23
                ' Same mapping as the first grid, shifted to slots 4 to 6.
                Temp(Nrm, J + 3, i + 1) = Val(DataGridView2(J * 2 - 1, i).Value)
                RHum(Nrm, J + 3, i + 1) = Val(DataGridView2(J * 2, i).Value)
            Next
        Next

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The arrays are written before the next form opens, so that form sees the edited values.
        OperationDatset()
        Dim frm As New HeatgainDat()
        frm.Show()
        Me.Close()
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        OperationDatset()
        ' Same save-then-navigate order as Button1, leading to the WallDat form instead.
        Dim frm As New WallDat()
        frm.Show()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds seven fixed columns in both grids, then shows the data. OperationDatdisp comes last
    ''' because its list selection changes the read-only flags of columns built here.
    ''' </summary>
    Private Sub OperationDat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'タイトル 

        Label1.Text = RN(Nrm) + " 室の設定温湿度データの入力"

        ' Column 0 is the time, followed by temperature/humidity pairs for weekday,
        ' holiday/Saturday and Sunday; the mode set leaves its last pair with empty headers.
        Dim Headers() As String = _
            {"時刻", " 平　日 （第一）　℃", "平 日 湿度　％", _
            "休日/土 (第二)　℃", "休 日 湿度　％", " 日　曜 （第三)　 ℃", "日 曜 湿度　％"}
        Dim Widths() As Integer = {60, 60, 50, 60, 50, 60, 50}
        Dim Headersmode() As String = { _
            "時刻", " 平　日　モード　℃", "平 日 湿度　％", _
            " 休　日　モード  ℃", "休 日 湿度　％", " ", ""}
        Dim Widthsmode() As Integer = {60, 60, 50, 60, 50, 60, 50}
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        'DataGridView1      ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With Me.DataGridView1
            .Columns.Clear()
            .RowsDefaultCellStyle.BackColor = Color.Empty
            .BackgroundColor = Color.LightGray
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .RowCount = 24

            ' ColumnCount is set to 7 on the first pass, before Columns(i) is indexed; later
            ' passes leave it unchanged.
            For i As Integer = 0 To 6 ' 列数
                .ColumnCount = 7
                ' Jclas = 0 selects the three-day-type headers, and any other value selects the
                ' two-mode headers.
                If Jclas = 0 Then
                    '  ''''''''''''''''''''''''''''''''''''''''''''
                    '項目名称の設定 ''''''''''''''''''''''''''' + + + +
                    .Columns(i).HeaderText = Headers(i)
                    '  ''''''''''''''''''''''''''''''''''''''''''''
                    .Columns(i).Width = Widths(i)
                    ' 幅
                Else
                    .Columns(i).HeaderText = Headersmode(i)
                    .Columns(i).Width = Widths(i)
                End If
                .Columns(i).HeaderCell.Style.Font _
                    = New Font("MS UI Gothic", 9.5F)
                .Columns(i).HeaderCell.Style.ForeColor = Color.Black '文字色
                .Columns(i).HeaderCell.Style.Alignment _
                    = DataGridViewContentAlignment.MiddleCenter  ' 文字位置
                '''''''''''''とじ
                .Columns(i).DefaultCellStyle.Alignment _
                    = DataGridViewContentAlignment.MiddleCenter
                .Columns(i).DefaultCellStyle.Font _
                    = New Font(Control.DefaultFont, FontStyle.Regular)
                .Columns(i).DefaultCellStyle.Font = New Font("MS UI Gothic", 9.5F)
                .Columns(i).DefaultCellStyle.ForeColor = Color.Black
                ' Sorting is blocked because OperationDatset reads row i as hour i+1, and a sorted
                ' grid would save values to the wrong hours.
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' 標準仕様
        DataGridView1.EnableHeadersVisualStyles = False
        '''''''''''''''''''''
        DataGridView1.Columns(2).HeaderCell.Style.BackColor = Color.LightGray
        ' These header back colours only take effect because EnableHeadersVisualStyles was turned
        ' off just above; the humidity columns 2, 4 and 6 start light gray.
        DataGridView1.Columns(4).HeaderCell.Style.BackColor = Color.LightGray
        DataGridView1.Columns(6).HeaderCell.Style.BackColor = Color.LightGray
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        'DataGridView2有効      ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        With Me.DataGridView2
            .Columns.Clear()
            .RowsDefaultCellStyle.BackColor = Color.Empty
            .BackgroundColor = Color.LightGray
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .RowCount = 24

            For i As Integer = 0 To 6 ' 列数
                .ColumnCount = 7
                If Jclas = 0 Then
                    '  ''''''''''''''''''''''''''''''''''''''''''''
                    '項目名称の設定 ''''''''''''''''''''''''''' + + + +
                    .Columns(i).HeaderText = Headers(i)
                    '  ''''''''''''''''''''''''''''''''''''''''''''
                    .Columns(i).Width = Widths(i)
                    ' 幅
                Else
                    .Columns(i).HeaderText = Headersmode(i)
                    .Columns(i).Width = Widthsmode(i)
                End If
                .Columns(i).HeaderCell.Style.Font _
                    = New Font("MS UI Gothic", 9.5F)
                .Columns(i).HeaderCell.Style.ForeColor = Color.Black '文字色
                .Columns(i).HeaderCell.Style.Alignment _
                    = DataGridViewContentAlignment.MiddleCenter  ' 文字位置
                '''''''''''''とじ
                .Columns(i).DefaultCellStyle.Alignment _
                    = DataGridViewContentAlignment.MiddleCenter
                .Columns(i).DefaultCellStyle.Font _
                    = New Font(Control.DefaultFont, FontStyle.Regular)
                .Columns(i).DefaultCellStyle.Font = New Font("MS UI Gothic", 9.5F)
                .Columns(i).DefaultCellStyle.ForeColor = Color.Black
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' 標準仕様
        DataGridView2.EnableHeadersVisualStyles = False
        ''''''''''''''''''
        DataGridView2.Columns(2).HeaderCell.Style.BackColor = Color.LightGray
        DataGridView2.Columns(4).HeaderCell.Style.BackColor = Color.LightGray
        DataGridView2.Columns(6).HeaderCell.Style.BackColor = Color.LightGray
        '''''''''''''''''''''''''''''''''''''''''''''''
        DataGridView1.Columns(0).ReadOnly = True
        DataGridView2.Columns(0).ReadOnly = True

        DataGridView1(1, 0).Selected = True
        DataGridView2(1, 0).Selected = True
        ''''''''
        DataGridView1.CurrentCell = DataGridView1(1, 0)
        DataGridView2.CurrentCell = DataGridView2(1, 0)

        ' Must run after both grids have their columns, for the reason given on Load.
        OperationDatdisp()
        '''''''''''''''''''''''''''''''''''''''''''''''')
        '''''''''''''''''''''''''''''''''''''''''''  

    End Sub


    ''' <summary>
    ''' Makes the three items mutually exclusive and sets what can be edited: case 0 unlocks columns
    ''' 1 to 6, case 1 locks all seven, case 2 unlocks only the temperature columns.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        'CheckedListBox1    
        Dim i As Integer
        Select Case CheckedListBox1.SelectedIndex
            Case 0
                CheckedListBox1.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, CheckState.Unchecked)

                '        DataGridView1       ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                For i = 1 To 6 ' 列数
                    ' Temperature and humidity controlled: every column but the time becomes editable.
                    DataGridView1.Columns(i).ReadOnly = False
                    ' The time column (index 0) is skipped, so it stays read-only from Load.
                    DataGridView2.Columns(i).ReadOnly = False
                Next

                '        DataGridView1     ''''''''''''''''''''''''''''''''''''
                ' 標準仕様
                DataGridView1.EnableHeadersVisualStyles = False
                DataGridView1.Columns(2).HeaderCell.Style.BackColor = Color.LightGray
                DataGridView1.Columns(4).HeaderCell.Style.BackColor = Color.LightGray
                DataGridView1.Columns(6).HeaderCell.Style.BackColor = Color.LightGray

                ' DataGridView 2     '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' 標準仕様
                DataGridView2.EnableHeadersVisualStyles = False

                DataGridView2.Columns(2).HeaderCell.Style.BackColor = Color.LightGray
                DataGridView2.Columns(4).HeaderCell.Style.BackColor = Color.LightGray
                DataGridView2.Columns(6).HeaderCell.Style.BackColor = Color.LightGray

                '''''''''''''''''''''''''''''''''''''''''''''''
            Case 1
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox1.SetItemCheckState(2, CheckState.Unchecked)

                ' Everything becomes read-only, and the header colours are left as the previous
                ' case set them.
                For i = 0 To 6 ' 列数                   
                    DataGridView1.Columns(i).ReadOnly = True
                    DataGridView2.Columns(i).ReadOnly = True
                Next

            Case 2
                CheckedListBox1.SetItemCheckState(0, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(1, CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, CheckState.Checked)

                ' Temperature-only room: the time and humidity columns (0, 2, 4 and 6) become
                ' read-only and the temperature columns editable. The humidity headers are shaded
                ' darker to mark them.
                For i = 0 To 6 ' 列数     
                    ' Even indexes (time and humidity) are locked, so i = 3 is editable and i = 4
                    ' is not.
                    DataGridView1.Columns(i).ReadOnly = (i Mod 2 = 0)
                    DataGridView2.Columns(i).ReadOnly = (i Mod 2 = 0)
                Next

                DataGridView1.EnableHeadersVisualStyles = False
                '''''''''''''''''''''
                DataGridView1.Columns(2).HeaderCell.Style.BackColor = Color.Gray
                DataGridView1.Columns(4).HeaderCell.Style.BackColor = Color.Gray
                DataGridView1.Columns(6).HeaderCell.Style.BackColor = Color.Gray

                DataGridView2.EnableHeadersVisualStyles = False

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                DataGridView2.Columns(2).HeaderCell.Style.BackColor = Color.Gray
                DataGridView2.Columns(4).HeaderCell.Style.BackColor = Color.Gray
                DataGridView2.Columns(6).HeaderCell.Style.BackColor = Color.Gray
        End Select
    End Sub

    ''' <summary>
    ''' Keeps exactly one of the two items checked, matching the clicked index; OperationDatset
    ''' later reads which one is checked.
    ''' </summary>
    Private Sub CheckedListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox2.SelectedIndexChanged

        Select Case CheckedListBox2.SelectedIndex
            Case 0
                CheckedListBox2.SetItemCheckState(0, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(1, CheckState.Unchecked)
            Case 1
                CheckedListBox2.SetItemCheckState(1, CheckState.Checked)
                CheckedListBox2.SetItemCheckState(0, CheckState.Unchecked)

        End Select

    End Sub

    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        Dim result As DataGridView.HitTestInfo = Me.DataGridView1.HitTest(e.X, e.Y)
        ' Presses on headers or empty space are ignored, so the earlier anchor and Bb are kept.
        If result.Type = DataGridViewHitTestType.Cell Then
            tag1 = result.ColumnIndex
            tag2 = result.RowIndex
            ' The anchor value is taken at press time, so edits to that cell made after the press
            ' are not copied.
            Bb = Val(DataGridView1(result.ColumnIndex, result.RowIndex).Value)
        End If
    End Sub
    Private Sub DataGridView2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView2.MouseDown
        Dim result As DataGridView.HitTestInfo = Me.DataGridView2.HitTest(e.X, e.Y)
        If result.Type = DataGridViewHitTestType.Cell Then
            tag1 = result.ColumnIndex
            tag2 = result.RowIndex
            Bb = Val(DataGridView2(result.ColumnIndex, result.RowIndex).Value)
        End If
    End Sub

    Private Sub DataGridView1_Mouseclick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseClick
        Dim result As DataGridView.HitTestInfo = Me.DataGridView1.HitTest(e.X, e.Y)
        If result.Type = DataGridViewHitTestType.Cell Then
            ' Records the end of the fill rectangle, and jgrid records which grid Button5 will
            ' write to.
            jx = result.ColumnIndex
            jy = result.RowIndex
            jgrid = 1
        End If
    End Sub
    Private Sub DataGridView2_Mouseclick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView2.MouseClick
        Dim result As DataGridView.HitTestInfo = Me.DataGridView2.HitTest(e.X, e.Y)
        If result.Type = DataGridViewHitTestType.Cell Then
            ' jgrid is set to 2 here, so the last grid clicked decides the target, even if the
            ' anchor came from the other grid.
            jx = result.ColumnIndex
            jy = result.RowIndex
            jgrid = 2
        End If
    End Sub
    ''' <summary>
    ''' Fills the rectangle from the anchor to the clicked cell with Bb. For example, anchor (1,2)
    ''' holding 22 and end (1,5) set rows 2 to 5 of column 1 to 22.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        '''''''''''''''''''''''''''''''''''''''''''''''
        '       上から
        If tag2 <= jy And tag1 <= jx Then
            For i As Integer = tag1 To jx
                For J As Integer = tag2 To jy
                    If jgrid = 1 Then
                        ' Bb is a Single, so the cell gets a number rather than text; Val still
                        ' reads it when OperationDatset saves.
                        DataGridView1(i, J).Value = Bb
                    Else
                        DataGridView2(i, J).Value = Bb
                    End If
                Next J
            Next i
        End If
        ''''''''  
    End Sub


    ''' <summary>
    ''' Returns to the menu without calling OperationDatset, so edits not saved by another button
    ''' are dropped.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'メニュー　 
        Dim frm As New Succsmenu()
        frm.Show()
        Me.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim FTx As Integer
        ' The arrays are updated before the question, so they keep the edits even if the user
        ' answers No, and in that case the form stays open.
        OperationDatset()
        FTx = MsgBox("ファイルへ保存しますか？", MsgBoxStyle.YesNo, "ファイル保存")
        If FTx = vbYes Then
            ' ファイル処理化
            Dim frm As New SuccsFileSave()
            frm.Show()
            Me.Close()
        End If

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
