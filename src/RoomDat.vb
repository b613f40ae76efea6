''' <summary>
''' Room Nrm's size, heat capacity and windows (Dwindow). Load advances Nrm by one, because both
''' callers (BuildingDat with Nrm = 0, VentilationDat's 次の室へ) open it for the next room. The
''' shared Subs at the end build and read the grids of this form and of WallDat.
''' </summary>
Public Class RoomDat

    Private Sub RoomDatdisp()
        ' Stored values are shown only for a loaded data file (dummy7 set); otherwise the
        ' screen starts empty.
        If dummy7 <> "" Then
            TextBox1.Text = LTrim(Str(Sf(Nrm)))
            TextBox2.Text = LTrim(Str(Hc(Nrm)))
            TextBox3.Text = LTrim(Str(QQ(Nrm)))
            TextBox4.Text = LTrim(Str(mpm(Nrm)))
            TextBox5.Text = LTrim(Str(mam(Nrm)))
            TableDisp(DataGridView1, Dwindow, Nwindow(Nrm))
        Else
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
        End If
    End Sub

    '設定用サブ関数
    Private Sub RoomDatset()
        Dim k As Integer
        Sf(Nrm) = Val(TextBox1.Text)
        Hc(Nrm) = Val(TextBox2.Text)
        QQ(Nrm) = Val(TextBox3.Text)
        mpm(Nrm) = Val(TextBox4.Text)
        mam(Nrm) = Val(TextBox5.Text)
        ' Column 13 is the output surface name, stored as "-" when blank.
        Nwindow(Nrm) = TableSet(DataGridView1, Dwindow, 13)
        ' PreCalc takes any name other than RN(0) (外気) in column 7 as a neighbouring room.
        For k = 1 To Nwindow(Nrm)
            If Dwindow(Nrm, 7, k) = "" Then Dwindow(Nrm, 7, k) = RN(0)
        Next
    End Sub

    Private Sub RoomDat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim hdr() As String = {"番号", "方位", "窓|コード", "高さ|(m)", "巾|(m)", "枚数", _
            "日射受熱|面コード", "隣室名", "庇出|(m)", "庇巾|(m)", "窓上端|～庇(m)", "袖壁出|(m)", _
            "切替|コード", "出力|面名", "U値|(W/㎡K)", "日射|侵入率", "日射吸収|割合", "切替時|U値"}
        Dim wd() As Integer = {40, 60, 45, 45, 45, 40, 70, 70, 45, 45, 60, 50, 45, 60, 60, 50, 60, 50}
        Dim lists(17) As List(Of String)

        Nrm = Nrm + 1
        'タイトル
        Label1.Text = RN(Nrm) & " 室の室概要・窓データの入力"

        lists(1) = New List(Of String)
        For i = 1 To Ndc
            lists(1).Add(Direct(i))
        Next
        ' RN(0) is 外気.
        lists(7) = New List(Of String)
        For i = 0 To Nsitu
            lists(7).Add(RN(i))
        Next
        GridDef(DataGridView1, hdr, wd, 8, lists)

        RoomDatdisp()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RoomDatset()
        Dim frm As New WallDat()
        frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores, then goes back: to BuildingDat from the first room, else to the previous room's
    ''' VentilationDat.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim frm As Form
        RoomDatset()
        Nrm = Nrm - 1
        If Nrm = 0 Then
            frm = New BuildingDat()
        Else
            frm = New VentilationDat()
        End If
        frm.Show()
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'メニュー
        Dim frm As New Succsmenu()
        frm.Show()
        Me.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        RoomDatset()
        FileSaveAsk(Me)
    End Sub

    ''' <summary>
    ''' Builds a grid as the other data screens do, with nrow fixed rows. Column 0 numbers the
    ''' rows and is locked; a column j with lists(j) set is a dropdown of those names. A "|" in a
    ''' header breaks it into two lines.
    ''' </summary>
    Friend Shared Sub GridDef(ByVal dg As DataGridView, ByVal hdr() As String, ByVal wd() As Integer, ByVal nrow As Integer, ByVal lists() As List(Of String))
        Dim j As Integer
        Dim cb As DataGridViewComboBoxColumn
        With dg
            .Columns.Clear()
            .RowsDefaultCellStyle.BackColor = Color.Empty
            .BackgroundColor = Color.LightGray
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .ColumnHeadersHeight = 40
            For j = 0 To hdr.Length - 1
                If lists(j) IsNot Nothing Then
                    ' 空白の項目を追加しておく
                    cb = New DataGridViewComboBoxColumn()
                    cb.Items.Add("")
                    For Each s As String In lists(j)
                        cb.Items.Add(s)
                    Next
                    .Columns.Add(cb)
                Else
                    .Columns.Add("col" & j.ToString, "")
                End If
                .Columns(j).HeaderText = Replace(hdr(j), "|", vbCrLf)
                .Columns(j).Width = wd(j)
                .Columns(j).HeaderCell.Style.Font = New Font("MS UI Gothic", 9.5)
                .Columns(j).HeaderCell.Style.ForeColor = Color.Black
                .Columns(j).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(j).DefaultCellStyle.Font = New Font("MS UI Gothic", 9.5)
                .Columns(j).DefaultCellStyle.ForeColor = Color.Black
                .Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Without the add-row line turned off first, RowCount would count it as one of the
            ' nrow rows.
            .AllowUserToAddRows = False
            .RowCount = nrow
            For j = 0 To nrow - 1
                .Item(0, j).Value = Str(j + 1)
            Next
            .Columns(0).ReadOnly = True
            .CurrentCell = .Item(1, 0)
        End With
    End Sub

    ''' <summary>
    ''' Shows rows 1..n of D(Nrm, column, row); grid column c is D column c.
    ''' </summary>
    Friend Shared Sub TableDisp(ByVal dg As DataGridView, ByVal D(,,) As String, ByVal n As Integer)
        Dim c, k As Integer
        For k = 1 To n
            For c = 1 To dg.ColumnCount - 1
                dg.Item(c, k - 1).Value = D(Nrm, c, k)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Stores the leading rows whose column 1 is filled, counted as BuildingDat's DirectionDatSet
    ''' counts, and returns their number. A blank column nm (the output surface name) is stored as
    ''' "-", which PreCalc reads as "no output".
    ''' </summary>
    Friend Shared Function TableSet(ByVal dg As DataGridView, ByVal D(,,) As String, ByVal nm As Integer) As Integer
        Dim c, k As Integer
        k = 0
        While k < dg.RowCount AndAlso dg.Item(1, k).Value <> ""
            For c = 1 To dg.ColumnCount - 1
                D(Nrm, c, k + 1) = Trim(dg.Item(c, k).Value & "")
            Next
            If D(Nrm, nm, k + 1) = "" Then D(Nrm, nm, k + 1) = "-"
            k = k + 1
        End While
        TableSet = k
    End Function

    ''' <summary>
    ''' 総て確定 after the caller has stored its values: on Yes the save screen replaces form f.
    ''' </summary>
    Friend Shared Sub FileSaveAsk(ByVal f As Form)
        Dim FTx As Integer
        FTx = MsgBox("ファイルへ保存しますか？", MsgBoxStyle.YesNo, "ファイル保存")
        If FTx = vbYes Then
            Dim frm As New SuccsFileSave()
            frm.Show()
            f.Close()
        End If
    End Sub
End Class
