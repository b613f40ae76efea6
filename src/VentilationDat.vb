''' <summary>
''' Lets the user view and edit the current room Nrm's hourly ventilation settings, which are held
''' in the shared array DVent, across three grids that stand for the three day or season categories
''' labelled on load. Load builds the grids and then calls VentilationDatdisp to copy DVent into
''' them. Button1, Button2 and Button6 call VentilationDatset first to copy the grids back, then may
''' open another form and close this one. Grid g maps columns 1–4 to DVent slots (g-1)*5+1 to
''' (g-1)*5+4 and column 6 to slot (g-1)*5+5, over rows 0–24. A drag across cells followed by
''' Button5 fills the dragged rectangle with one value.
''' </summary>
Public Class VentilationDat

    ''' <summary>
    ''' Copies DVent into the three grids. It must run after the load code has set the row and
    ''' column counts and placed the combo cells in row 0, since it writes into those cells.
    ''' </summary>
    Private Sub VentilationDatdisp()
        Dim j As Integer

        For i = 0 To 24
            If i > 0 Then
                ' Str puts a leading space before a non-negative number, so row 3 reads " 2～ 3".
                ' Row i covers the hour from i-1 to i, so rows 1–24 span the day.
                DataGridView1(0, i).Value = Str(i - 1) & "～" & Str(i)
            End If
            For j = 1 To 4
                ' The j loop also runs for row 0, so it writes DVent slots 1–4 of row 0 into the
                ' header row: the neighbour-room pickers in columns 2–4 and the outside-air
                ' heading cell in column 1.
                DataGridView1(j, i).Value = DVent(Nrm, j, i)
            Next j
            ' Column 5 is a spacer and is skipped. The fifth slot of each grid goes to column 6,
            ' the intake column.
            DataGridView1(6, i).Value = DVent(Nrm, 5, i)
        Next i
        ' Row 0, column 1 was overwritten from DVent in the loop above, so the headings are put
        ' back afterwards.
        DataGridView1(0, 0).Value = "時間"
        DataGridView1(1, 0).Value = "外気"

        ' Clearing CurrentCell first lets the selection move cleanly to the first data cell.
        DataGridView1.CurrentCell = Nothing
        DataGridView1(1, 1).Selected = True
        With DataGridView1
            .AllowUserToAddRows = False
        End With

        ' Same mapping as grid 1, shifted by 5 slots: columns 1–4 take slots 6–9 and column 6
        ' takes slot 10.
        For i = 0 To 24
            If i > 0 Then
                DataGridView2(0, i).Value = Str(i - 1) & "～" & Str(i)
            End If
            For j = 1 To 4
                DataGridView2(j, i).Value = DVent(Nrm, j + 5, i)
            Next j
            DataGridView2(6, i).Value = DVent(Nrm, 10, i)
        Next i
        DataGridView2(0, 0).Value = "時間"
        DataGridView2(1, 0).Value = "外気"

        DataGridView2.CurrentCell = Nothing
        DataGridView2(1, 1).Selected = True
        With DataGridView2
            .AllowUserToAddRows = False
        End With

        ' Grid 3 uses slots 11–14 and slot 15.
        For i = 0 To 24
            If i > 0 Then
                DataGridView3(0, i).Value = Str(i - 1) & "～" & Str(i)
            End If
            For j = 1 To 4
                DataGridView3(j, i).Value = DVent(Nrm, j + 10, i)
            Next j
            DataGridView3(6, i).Value = DVent(Nrm, 15, i)
        Next i
        DataGridView3(0, 0).Value = "時間"
        DataGridView3(1, 0).Value = "外気"

        DataGridView3.CurrentCell = Nothing
        DataGridView3(1, 1).Selected = True
        With DataGridView3
            .AllowUserToAddRows = False
        End With
    End Sub

    ''' <summary>
    ''' Reverse of VentilationDatdisp, with the same slot mapping. Cell values go into DVent as they
    ''' stand, with no conversion, and that includes row 0, so the chosen neighbour rooms are saved
    ''' too.
    ''' </summary>
    Private Sub VentilationDatset()
        Dim j As Integer


        For i = 0 To 24
            For j = 1 To 4
                DVent(Nrm, j, i) = DataGridView1(j, i).Value
            Next j
            ' With no outside-air intake (Jex = 0), the intake slot is blanked no matter what the
            ' grid holds. A reload then shows it empty.
            If Jex > 0 Then
                DVent(Nrm, 5, i) = DataGridView1(6, i).Value
            Else
                DVent(Nrm, 5, i) = ""
            End If
        Next i

        For i = 0 To 24
            For j = 1 To 4
                DVent(Nrm, j + 5, i) = DataGridView2(j, i).Value
            Next j
            If Jex > 0 Then
                DVent(Nrm, 10, i) = DataGridView2(6, i).Value
            Else
                DVent(Nrm, 10, i) = ""
            End If
        Next i

        For i = 0 To 24
            For j = 1 To 4
                DVent(Nrm, j + 10, i) = DataGridView3(j, i).Value
            Next j
            If Jex > 0 Then
                DVent(Nrm, 15, i) = DataGridView3(6, i).Value
            Else
                DVent(Nrm, 15, i) = ""
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Ends input for this room. For the last room (Nrm = Nsitu) it offers to save the file.
    ''' Otherwise it opens RoomDat and closes this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim FTx As Integer
        Dim f1 As Form
        Dim f2 As Form

        ' DVent is updated before the question, so the edits stay in memory even if the user
        ' answers No, which keeps this form open.
        VentilationDatset()

        If Nrm = Nsitu Then
            FTx = MsgBox("ﾃﾞｰﾀ入力が終了しました。ﾃﾞｰﾀﾌｧｲﾙを保存しますか！", vbYesNo, "ファイル保存")
            If FTx = vbYes Then
                f1 = New SuccsFileSave
                f1.Show()
                Me.Close()
            End If
        Else

            f2 = New RoomDat
            f2.Show()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Saves the grids into DVent, then moves to HeatgainDat.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim f1 As Form

        VentilationDatset()

        f1 = New HeatgainDat
        f1.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the three grids with the same layout. Headings depend on Jclas (day kinds or
    ''' seasons), JBldg (air-change rate or volume per room) and Jex (whether there is an intake
    ''' column).
    ''' </summary>
    Private Sub VentilationDat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim room1 As String
        Dim hdr() As String


        Label1.Text = RN(Nrm) & " 室の換気設定データの入力"
        If Jclas = 0 Then
            Label3.Text = "平　日(第一)"
            Label4.Text = "休日/土曜(第二)"
            Label6.Text = "日　曜(第三)"
        Else
            Label3.Text = "冬　期"
            Label4.Text = "夏　期"
            Label6.Text = "休　日"
        End If
        If JBldg = 0 Then
            Label2.Text = "隣室流入換気；換気回数(回/h)"
            room1 = "取入外気m3/m2/h"
        Else
            Label2.Text = "隣室流入換気；換気量(m3/h/室)"
            room1 = "取入外気m3/h/室"
        End If
        If Jex = 0 Then
            room1 = "取入外気 なし"
        End If

        ' Volume is floor area times height, rounded by CInt to the nearest whole number with ties
        ' going to even: Sf 50 and Hc 2.7 give 135.
        Label7.Text = RN(Nrm) & "室の容積=" & Str(CInt(Sf(Nrm) * Hc(Nrm))) & " m3"

        ' Column 0 holds the time, 1 infiltration, 2–4 the neighbour rooms, 5 a narrow spacer, and
        ' 6 the intake. colWidth lines up with hdr by index.
        hdr = {"", "隙間換気 回/h", "隣室1", "隣室2", "隣室3", " ", room1}
        Dim colWidth() As Integer = {58, 58, 50, 50, 50, 5, 85}

        ' Each grid needs its own combo cell instances, because a cell can belong to only one
        ' grid. Each one lists every room name RN(1..Nsitu).
        Dim c1a As New DataGridViewComboBoxCell
        Dim c1b As New DataGridViewComboBoxCell
        Dim c1c As New DataGridViewComboBoxCell
        For i = 1 To Nsitu
            c1a.Items.Add(RN(i))
            c1b.Items.Add(RN(i))
            c1c.Items.Add(RN(i))
        Next i
        With DataGridView1
            .Columns.Clear()
            .RowsDefaultCellStyle.BackColor = Color.Empty
            .BackgroundColor = Color.LightGray
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .RowCount = 26
            .ColumnCount = 7
            For i1 = 0 To 6
                .Columns(i1).HeaderText = hdr(i1)
                .Columns(i1).Width = colWidth(i1)
                .Columns(i1).HeaderCell.Style.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i1).HeaderCell.Style.ForeColor = Color.Black
                .Columns(i1).HeaderCell.Style.Alignment = _
                        DataGridViewContentAlignment.MiddleLeft
                .Columns(i1).DefaultCellStyle.Alignment = _
                        DataGridViewContentAlignment.MiddleCenter
                .Columns(i1).DefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Regular)
                .Columns(i1).DefaultCellStyle.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i1).DefaultCellStyle.ForeColor = Color.Black
                .Columns(i1).SortMode = DataGridViewColumnSortMode.NotSortable
            Next i1
        End With
        ' Header cell back colours only show when visual styles are turned off for headers.
        DataGridView1.EnableHeadersVisualStyles = False
        DataGridView1.Columns(2).HeaderCell.Style.BackColor = Color.LightGray

        DataGridView1(0, 0).Value = "時間"
        DataGridView1(1, 0).Value = "外気"
        DataGridView1(5, 0).Value = "-"
        ' Swaps the plain cells in row 0, columns 2–4, for the room pickers. Row 0 of these
        ' columns therefore holds a room choice, not a number.
        DataGridView1(2, 0) = c1a
        DataGridView1(3, 0) = c1b
        DataGridView1(4, 0) = c1c
        ' Row 0 of the intake column shows "-" when there is no intake, which matches
        ' VentilationDatset blanking that slot.
        If Jex = 0 Then
            DataGridView1(6, 0).Value = "-"
        Else
            DataGridView1(6, 0).Value = "取入"
        End If

        Dim c2a As New DataGridViewComboBoxCell
        Dim c2b As New DataGridViewComboBoxCell
        Dim c2c As New DataGridViewComboBoxCell
        For i = 1 To Nsitu
            c2a.Items.Add(RN(i))
            c2b.Items.Add(RN(i))
            c2c.Items.Add(RN(i))
        Next i
        With DataGridView2
            .Columns.Clear()
            .RowsDefaultCellStyle.BackColor = Color.Empty
            .BackgroundColor = Color.LightGray
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .RowCount = 26
            .ColumnCount = 7
            For i1 = 0 To 6
                .Columns(i1).HeaderText = hdr(i1)
                .Columns(i1).Width = colWidth(i1)
                .Columns(i1).HeaderCell.Style.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i1).HeaderCell.Style.ForeColor = Color.Black
                .Columns(i1).HeaderCell.Style.Alignment = _
                        DataGridViewContentAlignment.MiddleLeft
                .Columns(i1).DefaultCellStyle.Alignment = _
                        DataGridViewContentAlignment.MiddleCenter
                .Columns(i1).DefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Regular)
                .Columns(i1).DefaultCellStyle.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i1).DefaultCellStyle.ForeColor = Color.Black
                .Columns(i1).SortMode = DataGridViewColumnSortMode.NotSortable
            Next i1
        End With
        DataGridView2.EnableHeadersVisualStyles = False
        DataGridView2.Columns(2).HeaderCell.Style.BackColor = Color.LightGray

        DataGridView2(0, 0).Value = "時間"
        DataGridView2(1, 0).Value = "外気"
        DataGridView2(5, 0).Value = "-"
        DataGridView2(2, 0) = c2a
        DataGridView2(3, 0) = c2b
        DataGridView2(4, 0) = c2c
        If Jex = 0 Then
            DataGridView2(6, 0).Value = "-"
        Else
            DataGridView2(6, 0).Value = "取入"
        End If


        Dim c3a As New DataGridViewComboBoxCell
        Dim c3b As New DataGridViewComboBoxCell
        Dim c3c As New DataGridViewComboBoxCell
        For i = 1 To Nsitu
            c3a.Items.Add(RN(i))
            c3b.Items.Add(RN(i))
            c3c.Items.Add(RN(i))
        Next i
        With DataGridView3
            .Columns.Clear()
            .RowsDefaultCellStyle.BackColor = Color.Empty
            .BackgroundColor = Color.LightGray
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .RowCount = 26
            .ColumnCount = 7
            For i1 = 0 To 6
                .Columns(i1).HeaderText = hdr(i1)
                .Columns(i1).Width = colWidth(i1)
                .Columns(i1).HeaderCell.Style.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i1).HeaderCell.Style.ForeColor = Color.Black
                .Columns(i1).HeaderCell.Style.Alignment = _
                        DataGridViewContentAlignment.MiddleLeft
                .Columns(i1).DefaultCellStyle.Alignment = _
                        DataGridViewContentAlignment.MiddleCenter
                .Columns(i1).DefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Regular)
                .Columns(i1).DefaultCellStyle.Font = New Font("MS UI Gothic", 9.5)
                .Columns(i1).DefaultCellStyle.ForeColor = Color.Black
                .Columns(i1).SortMode = DataGridViewColumnSortMode.NotSortable
            Next i1
        End With
        DataGridView3.EnableHeadersVisualStyles = False
        DataGridView3.Columns(2).HeaderCell.Style.BackColor = Color.LightGray

        DataGridView3(0, 0).Value = "時間"
        DataGridView3(1, 0).Value = "外気"
        DataGridView3(5, 0).Value = "-"
        DataGridView3(2, 0) = c3a
        DataGridView3(3, 0) = c3b
        DataGridView3(4, 0) = c3c
        If Jex = 0 Then
            DataGridView3(6, 0).Value = "-"
        Else
            DataGridView3(6, 0).Value = "取入"
        End If


        ' The time labels and the outside-air heading cannot be edited by hand.
        DataGridView1.Columns(0).ReadOnly = True

        DataGridView2.Columns(0).ReadOnly = True

        DataGridView3.Columns(0).ReadOnly = True

        DataGridView1(1, 0).ReadOnly = True
        DataGridView2(1, 0).ReadOnly = True
        DataGridView3(1, 0).ReadOnly = True

        DataGridView1(1, 1).Selected = True

        DataGridView2(1, 1).Selected = True

        DataGridView3(1, 1).Selected = True

        ' Sets the starting cell for each grid. VentilationDatdisp then resets it again after it
        ' fills the values.
        DataGridView1.CurrentCell = DataGridView1(1, 1)
        DataGridView2.CurrentCell = DataGridView2(1, 1)
        DataGridView3.CurrentCell = DataGridView3(1, 1)

        ' Must come last, because it writes into the cells and combo cells created above.
        VentilationDatdisp()
    End Sub

    ''' <summary>
    ''' jgrid is the grid (1–3) where the last click landed, and jx, jy are that cell's column and
    ''' row. They mark the far corner for the Button5 fill.
    ''' </summary>
    Dim jgrid, jx, jy As Integer
    ''' <summary>
    ''' Column and row of the cell last pressed, in whichever grid. The three grids share these.
    ''' </summary>
    Dim tag1, tag2 As Integer
    ''' <summary>
    ''' Numeric value of the pressed cell. Val turns text with no leading number, such as a room
    ''' name, into 0.
    ''' </summary>
    Dim Bb As Single

    ''' <summary>
    ''' A press records the source cell for Button5. Because MouseDown comes before MouseClick, a
    ''' plain click makes the source and the corner the same cell. Pressing on one cell and
    ''' releasing on another sets them apart.
    ''' </summary>
    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        Dim c As System.Windows.Forms.DataGridView.HitTestInfo

        c = Me.DataGridView1.HitTest(e.X, e.Y)
        If c.Type = DataGridViewHitTestType.Cell Then
            tag1 = c.ColumnIndex
            tag2 = c.RowIndex
            Bb = Val(DataGridView1(c.ColumnIndex, c.RowIndex).Value)
        End If
    End Sub

    Private Sub DataGridView2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView2.MouseDown
        Dim c As System.Windows.Forms.DataGridView.HitTestInfo

        c = Me.DataGridView2.HitTest(e.X, e.Y)
        If c.Type = DataGridViewHitTestType.Cell Then
            tag1 = c.ColumnIndex
            tag2 = c.RowIndex
            Bb = Val(DataGridView2(c.ColumnIndex, c.RowIndex).Value)
        End If
    End Sub

    Private Sub DataGridView3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView3.MouseDown
        Dim c As System.Windows.Forms.DataGridView.HitTestInfo

        c = Me.DataGridView3.HitTest(e.X, e.Y)
        If c.Type = DataGridViewHitTestType.Cell Then
            tag1 = c.ColumnIndex
            tag2 = c.RowIndex
            Bb = Val(DataGridView3(c.ColumnIndex, c.RowIndex).Value)
        End If
    End Sub

    ''' <summary>
    ''' Fires on release. HitTest uses the release position, so the corner is the cell under the
    ''' pointer when the button goes up.
    ''' </summary>
    Private Sub DataGridView1_Mouseclick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseClick
        Dim c As System.Windows.Forms.DataGridView.HitTestInfo

        c = Me.DataGridView1.HitTest(e.X, e.Y)
        If c.Type = DataGridViewHitTestType.Cell Then
            jx = c.ColumnIndex
            jy = c.RowIndex
            jgrid = 1
        End If
    End Sub

    Private Sub DataGridView2_Mouseclick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView2.MouseClick
        Dim c As System.Windows.Forms.DataGridView.HitTestInfo

        c = Me.DataGridView2.HitTest(e.X, e.Y)
        If c.Type = DataGridViewHitTestType.Cell Then
            jx = c.ColumnIndex
            jy = c.RowIndex
            jgrid = 2
        End If
    End Sub

    Private Sub DataGridView3_Mouseclick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView3.MouseClick
        Dim c As System.Windows.Forms.DataGridView.HitTestInfo

        c = Me.DataGridView3.HitTest(e.X, e.Y)
        If c.Type = DataGridViewHitTestType.Cell Then
            jx = c.ColumnIndex
            jy = c.RowIndex
            jgrid = 3
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim i, j As Integer

        ' The copy runs only when the corner is at or right of and below the source. Otherwise
        ' nothing happens. Row 0 (headings and neighbour-room pickers) is never written.
        If tag2 <= jy And tag1 <= jx Then

            For i = tag1 To jx
                ' Starting from row 1 at the lowest keeps the fill out of the header row even when
                ' the source was in row 0.
                For j = Math.Max(tag2, 1) To jy
                    ' The fill goes into the grid of the last click. The source tags do not record
                    ' which grid they came from.
                    Select Case jgrid
                        Case 1
                            DataGridView1(i, j).Value = Bb
                        Case 2
                            DataGridView2(i, j).Value = Bb
                        Case 3
                            DataGridView3(i, j).Value = Bb
                    End Select
                Next j
            Next i

        End If

    End Sub

    ''' <summary>
    ''' Goes back to the menu without calling VentilationDatset, so grid edits made since load are
    ''' not written to DVent.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim f1 As Form

        f1 = New Succsmenu
        f1.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the grids into DVent, then offers to save the file. Answering No keeps the form open
    ''' with DVent already updated.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim f1 As Form
        Dim FTx As Integer

        VentilationDatset()

        FTx = MsgBox("ファイルへ保存しますか？", vbYesNo, "ファイル保存")
        If FTx = vbYes Then
            f1 = New SuccsFileSave
            f1.Show()
            Me.Close()
        End If
    End Sub
End Class
