Public Class windowCalc
    ''' <summary>
    ''' Nwin is the number of window types; type i is grid row i - 1. Kdisp is set while
    ''' WindowCalcdisp fills the grid, so the cells it writes are not read back half filled.
    ''' </summary>
    Dim Nwin As Integer
    Dim Kdisp As Boolean

    ''' <summary>
    ''' Gnfile has eight header fields, then per type: number, name, glass U value, glass solar
    ''' gain coefficient, frame number, frame name, frame U value, share of glass in the window
    ''' area. Types are read by their number up to end of file.
    ''' </summary>
    Private Sub WindowFileInput()
        Dim i, k, nf As Integer
        Dim dummy As String = ""
        nf = FreeFile()
        FileOpen(nf, Gnfile, OpenMode.Input)
        For k = 1 To 8
            Input(nf, dummy)
        Next
        Nwin = 0
        Do While Not EOF(nf)
            Input(nf, i)
            Input(nf, Window(i))
            Input(nf, GUval(i))
            Input(nf, GSval(i))
            Input(nf, Ifram(i))
            Input(nf, Wfram(i))
            Input(nf, FUval(i))
            Input(nf, GRval(i))
            Nwin = i
        Loop
        FileClose(nf)
    End Sub

    ''' <summary>
    ''' Writes the types back to Gnfile in the layout WindowFileInput reads.
    ''' </summary>
    Private Sub WindowFileOut()
        Dim i, nf As Integer
        nf = FreeFile()
        FileOpen(nf, Gnfile, OpenMode.Output)
        WriteLine(nf, "番号", "窓種類", "ガラス熱貫流率 W/(m2K)", "ガラス日射熱取得率 -", _
                  "枠番号", "枠種類", "枠熱貫流率 W/(m2K)", "ガラス面積率 -")
        For i = 1 To Nwin
            WriteLine(nf, i, Window(i), GUval(i), GSval(i), Ifram(i), Wfram(i), FUval(i), GRval(i))
        Next
        FileClose(nf)
    End Sub

    Private Sub WindowCalcdisp()
        Dim i As Integer
        Kdisp = True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.RowCount = Nwin
        For i = 1 To Nwin
            DataGridView1(0, i - 1).Value = i
            DataGridView1(1, i - 1).Value = Window(i)
            DataGridView1(2, i - 1).Value = GUval(i)
            DataGridView1(3, i - 1).Value = GSval(i)
            DataGridView1(4, i - 1).Value = Ifram(i)
            DataGridView1(5, i - 1).Value = Wfram(i)
            DataGridView1(6, i - 1).Value = FUval(i)
            DataGridView1(7, i - 1).Value = GRval(i)
            WindowCalcResult(i)
        Next
        Kdisp = False
    End Sub

    ''' <summary>
    ''' Stores grid row i - 1 as type i and shows its results.
    ''' </summary>
    Private Sub WindowCalcset(ByVal i As Integer)
        Window(i) = DataGridView1(1, i - 1).Value & ""
        GUval(i) = Val(DataGridView1(2, i - 1).Value)
        GSval(i) = Val(DataGridView1(3, i - 1).Value)
        Ifram(i) = Val(DataGridView1(4, i - 1).Value)
        Wfram(i) = DataGridView1(5, i - 1).Value & ""
        FUval(i) = Val(DataGridView1(6, i - 1).Value)
        GRval(i) = Val(DataGridView1(7, i - 1).Value)
        WindowCalcResult(i)
    End Sub

    ''' <summary>
    ''' Shows type i's window U value and solar gain coefficient in grid row i - 1: the glass and
    ''' frame values weighted by the share of glass.
    ''' </summary>
    Private Sub WindowCalcResult(ByVal i As Integer)
        WUval(i) = GRval(i) * GUval(i) + (1 - GRval(i)) * FUval(i)
        DataGridView1(8, i - 1).Value = Format(WUval(i), "0.00")
        DataGridView1(9, i - 1).Value = Format(GRval(i) * GSval(i), "0.00")
    End Sub

    Private Sub windowCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Enter As String = ControlChars.CrLf
        Dim Headers() As String = {"番号", "窓種類", "ガラス熱貫流率" & Enter & "W/m2K", _
            "ガラス日射" & Enter & "熱取得率", "枠番号", "枠種類", "枠熱貫流率" & Enter & "W/m2K", _
            "ガラス" & Enter & "面積率", "窓熱貫流率" & Enter & "W/m2K", "窓日射" & Enter & "熱取得率"}
        Dim Widths() As Integer = {45, 200, 100, 80, 55, 70, 85, 65, 85, 80}
        With Me.DataGridView1
            .Columns.Clear()
            .RowsDefaultCellStyle.BackColor = Color.Empty
            .BackgroundColor = Color.LightGray
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .ColumnCount = 10
            For i As Integer = 0 To 9
                .Columns(i).HeaderText = Headers(i)
                .Columns(i).Width = Widths(i)
                .Columns(i).HeaderCell.Style.Font = New Font("MS UI Gothic", 9.5F)
                .Columns(i).HeaderCell.Style.ForeColor = Color.Black
                .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' The cells keep the default font: under Mono, MS UI Gothic cells show no Japanese.
                .Columns(i).DefaultCellStyle.Font = New Font(Control.DefaultFont, FontStyle.Regular)
                .Columns(i).DefaultCellStyle.ForeColor = Color.Black
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' The number and the two computed columns are not entered; their headers are shaded.
            .EnableHeadersVisualStyles = False
            .Columns(0).ReadOnly = True
            .Columns(8).ReadOnly = True
            .Columns(9).ReadOnly = True
            .Columns(8).HeaderCell.Style.BackColor = Color.LightGray
            .Columns(9).HeaderCell.Style.BackColor = Color.LightGray
        End With
        WindowFileInput()
        WindowCalcdisp()
    End Sub

    ''' <summary>
    ''' An entered input recomputes its row.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        If Kdisp Or e.RowIndex < 0 Or e.ColumnIndex < 1 Or e.ColumnIndex > 7 Then Exit Sub
        WindowCalcset(e.RowIndex + 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim FTx As Integer
        FTx = MsgBox("ファイルへ保存しますか？", MsgBoxStyle.YesNo, "ファイル保存")
        If FTx = vbYes Then WindowFileOut()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'メニュー
        Dim frm As New Succsmenu()
        frm.Show()
        Me.Close()
    End Sub
End Class
