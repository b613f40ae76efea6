''' <summary>
''' Calc1's periodic calculation (JTo = 0) with the design day's weather entered by hand in the
''' panel on the right. Calc1's Button1 takes the weather from StorePanel when the form is a Calc0;
''' Calc1's TextBox7 holds Peam. 読込 and 保存 go through TempFileOpen and TempFileSave.
''' </summary>
Public Class Calc0
    Private Sub Calc0_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I As Integer
        Dim ColumnHeaderRow() As String = New String() {"時刻", "外気温(℃)", "絶対湿度(g/kg)", "直達日射(W/㎡)", "天空日射(W/㎡)"}
        With DataGridView2
            .ColumnCount = 5
            .RowCount = 24
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            .DefaultCellStyle.Format = "0.#"
            For I = 0 To 4
                .Columns(I).HeaderText = ColumnHeaderRow(I)
                .Columns(I).Width = 90
                .Columns(I).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            .Columns(0).Width = 40
            .Columns(0).ReadOnly = True
            For I = 1 To 24
                DataGridView2(0, I - 1).Value = I
            Next
        End With
        CheckBox1_CheckedChanged(sender, e)
        ' A continued run shows the weather it ran with; a fresh one makes the hours from the
        ' defaults in the boxes.
        If (Keizoku = 1) Then
            ShowPanel()
        Else
            StorePanel()
        End If
    End Sub

    ''' <summary>
    ''' Copies the panel into CoeffCom. With Jot = 1 the temperature follows a daily cosine, e.g.
    ''' Cave 2, Camp 4, Tlag 14 give 6 at 14 h and -2 at 2 h; with Jhu = 1 every hour has Hav. The
    ''' grid then shows the values stored.
    ''' </summary>
    Sub StorePanel()
        Dim h As Integer
        m11 = Val(TextBox8.Text)
        n11 = Val(TextBox9.Text)
        Jot = If(CheckBox1.Checked, 1, 0)
        Cave = Val(TextBox10.Text)
        Camp = Val(TextBox11.Text)
        Tlag = Val(TextBox12.Text)
        Jhu = If(CheckBox2.Checked, 1, 0)
        Hav = Val(TextBox13.Text)
        Jsl = If(CheckBox3.Checked, 1, 0)
        Peam = Val(TextBox7.Text)
        For h = 1 To 24
            Temp(0, 1, h) = Val("" & DataGridView2(1, h - 1).Value)
            If (Jot = 1) Then Temp(0, 1, h) = Math.Round(Cave + Camp * Math.Cos(Math.PI * (h - Tlag) / 12), 1)
            OHumid(h) = Val("" & DataGridView2(2, h - 1).Value)
            If (Jhu = 1) Then OHumid(h) = Hav
            Dn(h) = Val("" & DataGridView2(3, h - 1).Value)
            Sh(h) = Val("" & DataGridView2(4, h - 1).Value)
        Next
        ShowPanel()
    End Sub

    Sub ShowPanel()
        Dim h As Integer
        TextBox8.Text = m11
        TextBox9.Text = n11
        CheckBox1.Checked = (Jot = 1)
        TextBox10.Text = Cave
        TextBox11.Text = Camp
        TextBox12.Text = Tlag
        CheckBox2.Checked = (Jhu = 1)
        TextBox13.Text = Hav
        CheckBox3.Checked = (Jsl = 1)
        TextBox7.Text = Peam
        For h = 1 To 24
            DataGridView2(1, h - 1).Value = Temp(0, 1, h)
            DataGridView2(2, h - 1).Value = OHumid(h)
            DataGridView2(3, h - 1).Value = Dn(h)
            DataGridView2(4, h - 1).Value = Sh(h)
        Next
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged
        ' Columns made from the boxes above are not typed in. The designer's Checked fires this
        ' before Load has made the columns.
        If (DataGridView2.ColumnCount < 5) Then Exit Sub
        DataGridView2.Columns(1).ReadOnly = CheckBox1.Checked
        DataGridView2.Columns(2).ReadOnly = CheckBox2.Checked
        DataGridView2.Columns(3).ReadOnly = CheckBox3.Checked
        DataGridView2.Columns(4).ReadOnly = CheckBox3.Checked
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim frm As System.Windows.Forms.Form
        frm = New TempFileOpen
        frm.Show()
        ShowPanel()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        StorePanel()
        Dim frm As System.Windows.Forms.Form
        frm = New TempFileSave
        frm.Show()
    End Sub
End Class
