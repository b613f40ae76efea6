' Collects the settings for one calculation run and loads the matching weather record file before
' handing control to the next form. On load, the region list is filled from HLfile and default
' choices are set. The selection handlers check the selected item, uncheck the others, and copy
' the choice into shared variables such as Jhc, tac, cq, J9, J4 and kzz. Button3 reads a data file
' through DfileInput and lists its ground-contact rooms in the grid. Button1 builds the weather
' file path, parses four records of 24 values, derives kz, kjz and kvz, runs PreCalc and Solar,
' writes Succs.tmp and opens SuccsCal3.
Imports System.text
Imports System.IO

Public Class Calc2
    Inherits System.Windows.Forms.Form
    Dim i, iii, k1 As Integer
    Dim Xt, CL As Single
    Dim nno As Integer
    Dim Bzfile As String
    ''' <summary>
    ''' Buffer for one random-access record; FileGet fills it and its s1 string is parsed in
    ''' 3-character fields.
    ''' </summary>
    Dim siken As test
    Dim fb, Fx, dummy As String
    Dim dummy1, dummy2, dummy3 As String
    Dim m, np As Integer
    ''' <summary>
    ''' tac is the "_05"/"_10"/"_20" suffix used only in MicroPeak file names; Nspt holds per-region
    ''' codes read by Calc2_Load, indexed like spot and ListBox1.
    ''' </summary>
    Dim tac, Nspt(100) As String
    Dim b As String
    Dim ic As Integer
    Dim a As String
    Dim regn1 As String


    ''' <summary>
    ''' Reads the form into shared variables, loads the weather file and prepares the calculation;
    ''' it leaves this form only when the file exists.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim fn1 As Integer
        Dim i As Integer


        fn1 = FreeFile()

        Fm = TextBox1.Text
        Fy = TextBox2.Text
        JTo = 2
        Title = TextBox3.Text
        nissu = Val(TextBox4.Text)

        With ComboBox1
            If (.SelectedIndex <> -1) Then
                DTN = Val(.SelectedItem.ToString)
            End If
        End With

        ' When continuing (Keizoku > 0) and the time step changed, dt is updated before dtchange
        ' runs, so dtchange sees the new value.
        If Keizoku > 0 And dt <> DTN Then
            dt = DTN
            dtchange()
        End If

        dt = DTN
        With ListBox1
            If (.SelectedIndex <> -1) Then
                Regn = .SelectedItem.ToString
            End If
        End With

        rLati = Val(TextBox5.Text)
        rLong = Val(TextBox6.Text)

        With CheckedListBox2

            ' Item 0 of CheckedListBox2 selects Jhc = 1 with m11 = 1, n11 = 30; anything else
            ' gives Jhc = 2 with m11 = 8, n11 = 1. Both pairs later go to GroundTemp and Solar.
            If CheckedListBox2.GetItemChecked(0) = True Then
                Jhc = 1
                m11 = 1
                n11 = 30
            Else

                Jhc = 2
                m11 = 8
                n11 = 1
            End If

        End With

        If J9 = "Micro" Then
            ' If nothing is selected, tac keeps the value last set by Calc2_Load or the
            ' CheckedListBox3 handler.
            Select Case CheckedListBox3.SelectedIndex
                Case 0
                    tac = "_05"
                Case 1
                    tac = "_10"
                Case 2
                    tac = "_20"
            End Select

            ' Example: Nspt(Nregn) = "X", Jhc = 1, tac = "_10" gives "MicroPeak\X_W_10.has"; the
            ' Apple branch uses spot(Nregn) and no tac, e.g. "Apple\X_S.has".
            a = "MicroPeak\" & Nspt(Nregn) & "_"

            If Jhc = 1 Then
                a = a & "W" & tac & ".has"
            Else
                a = a & "S" & tac & ".has"
            End If
        Else
            a = "Apple\" & spot(Nregn) & "_"

            If Jhc = 1 Then
                a = a & "W.has"
            Else
                a = a & "S.has"
            End If

        End If

        ' Relative path, resolved against the process working directory.
        Bzfile = "../../has-Data/" & a

        ic = 0
        ' MsgBox with default buttons returns MsgBoxResult.Ok (1), so a missing file sets ic to 1
        ' and the whole load block is skipped, leaving this form open.
        If System.IO.File.Exists(Bzfile) = False Then
            ic = MsgBox("ファイル[" & Bzfile & "]は存在しません。該当する気象データファイルをダウンロードし、地域コードを直しましたか？", , "オープンエラー")
        End If


        If ic = 0 Then

            ' Record length comes from the test structure (82 characters); FileGet record numbers
            ' start at 1.
            FileOpen(fn1, Bzfile, OpenMode.Random, OpenAccess.Read, , Len(siken))

            FileGet(fn1, siken, 1)

            b = siken.s1
            ' Field i covers characters i*3-2 to i*3, so the 24 values use characters 1 to 72.
            ' Example: "253" gives 25.3 - 50 = -24.7.
            For i = 1 To 24
                Temp(0, 1, i) = Val(Mid(b, i * 3 - 2, 3)) / 10 - 50
            Next i

            FileGet(fn1, siken, 2)
            b = siken.s1

            For i = 1 To 24
                ' Record 2 holds values in tenths. Example: "100" gives Xt = 10, so Ft =
                ' 10*760/632, about 12.03.
                Xt = (Val(Mid(b, i * 3 - 2, 3)) / 10)
                OHumid(i) = Xt
                Ft(i) = Xt * 760 / (Xt + 622)
            Next i

            nno = nno + 1


            FileGet(fn1, siken, 3)
            b = siken.s1
        

            For i = 1 To 24
                ' Records 3 and 4 are scaled by cq, which CheckedListBox5 sets to 1.16 or 2.76.
                ' Example: "050" with cq = 1.16 gives 58.
                Dn(i) = Val(Mid(b, i * 3 - 2, 3)) * cq
            Next i

            FileGet(fn1, siken, 4)
            b = siken.s1

            For i = 1 To 24
                Sh(i) = Val(Mid(b, i * 3 - 2, 3)) * cq
            Next i

            FileClose(fn1)



            ' Each grid row is copied twice, so row i fills indices 2i+1 and 2i+2. Example: Ngn =
            ' 2 gives m = 4, with TmpC(1..2) from row 0 and TmpC(3..4) from row 1. Columns 2 and 3
            ' are the ones Button3 filled with default values.
            If Ngn > 0 And Keizoku = 0 Then
                m = 0
                For i = 0 To Ngn - 1
                    For k1 As Integer = 0 To 1
                        TmpC(m + 1) = DataGridView1.Item(2, i).Value
                        TmpD(m + 1) = DataGridView1.Item(3, i).Value
                        m = m + 1
                    Next
                Next

                Call GroundTemp(m11, n11)
            End If

            If Ngn > 0 And Keizoku = 0 Then

                m = 0
                For i = 0 To Ngn - 1
                    For k1 As Integer = 0 To 1
                        TmpC(m + 1) = DataGridView1.Item(2, i).Value
                        TmpD(m + 1) = DataGridView1.Item(3, i).Value
                        m = m + 1
                    Next
                Next

                Call GroundTemp(m11, n11)

            End If

            ' kz is the selected mode (1 to 3). With Jclas = 0, for example Jhc = 2 and the second
            ' mode give kz = 2, kjz = 5 and kvz = 5.
            kz = CheckedListBox1.SelectedIndex + 1
            If Jclas = 0 Then
                Select Case Jhc

                    Case 1
                        kjz = kz
                    Case 2
                        kjz = kz + 3
                    Case 3
                        kjz = kz + 3
                End Select

                Select Case kz

                    Case 1
                        kvz = 0
                    Case 2
                        kvz = 5
                    Case 3
                        kvz = 10
                End Select
            Else
                ' With Jclas not 0, only kzz = 2 (third mode item) moves kz to 3 and kvz to 10.
                ' Otherwise Jhc alone fixes the values.
                Select Case Jhc
                    Case 1
                        kjz = 1
                        kz = 1
                        kvz = 0
                        If kzz = 2 Then
                            kjz = 2
                            kz = 3
                            kvz = 10
                        End If
                    Case 2
                        kjz = 4
                        kz = 2
                        kvz = 5
                        If kzz = 2 Then
                            kjz = 5
                            kz = 3
                            kvz = 10
                        End If
                    Case 3
                        kjz = 4
                        kz = 2
                        kvz = 5
                        If kzz = 2 Then
                            kjz = 5
                            kz = 3
                            kvz = 10
                        End If
                End Select

            End If

            ' i is reused to count the checked modes, while ck7 collects their texts one per line.
            i = 0

            ck7 = ""
            For Each Item In CheckedListBox1.CheckedItems
                i = i + 1
                ck7 = ck7 & Item.ToString & vbCrLf
            Next

            ' With no mode checked, the user is returned to Succsmenu and nothing is calculated.
            If i = 0 Then
                MsgBox("発生熱・換気モードが選択されていません。")
                Dim frm As Form = New Succsmenu
                frm.Show()
                Me.Close()
                Exit Sub
            End If

            J2 = "放熱"
            If Keizoku = 0 Then Call PreCalc()
            ' PreCalc reads Albe, so the chosen albedo and Solar come after it.
            Alb = Albe(ComboBox3.SelectedIndex)
            ' JTo was set to 2 at the start of this method, so Solar always runs on this path.
            If JTo <= 5 Then Call Solar(m11, n11)

            Fx = "Succs.tmp"
            ' fn1 is free again after the FileClose above. WriteLine stores the four values
            ' comma-separated in Succs.tmp in the working directory.
            FileOpen(fn1, Fx, OpenMode.Output)
            WriteLine(fn1, nissu, J1, J3, J4)
            FileClose(fn1)

            If ic > 0 Then
                Dim frm As Form = New Succsmenu
                frm.Show()
            Else
                Dim frm As Form = New SuccsCal3
                frm.Show()
            End If
            Me.Close()

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim frm As Form = New Succsmenu
        frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens a data file, derives the output names from it and fills the ground-room grid used by
    ''' Button1.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim i, pp As Integer

        fb = ""
        With OpenFileDialog1
            .Filter = "ファイル(*.*)|*.*|データファイル(*.dat)|*.dat"
            .FilterIndex = 2

            .RestoreDirectory = True
            .FileName = Fm

        End With

        ' Cancelling sets pp = 1, which later skips the reset of Keizoku, Nichi and the mode list.
        ' The grid is still rebuilt if Ngn > 0.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Fm = OpenFileDialog1.FileName
            TextBox1.Text = Fm
            If IsNothing(Fm) = False Then
                Call DfileInput(Fm)

                ' FileName derives the base name fb from Fm; the result file (.csv) and the .wal
                ' file both use it.
                Call FileName(Fm, fb)
                Fy = fb & ".csv"
                Fw = fb & ".wal"

                TextBox2.Text = Fy
            Else
                MsgBox("指定されたデータファイルが開けません！", , "オープンエラー")
                Me.Close()
            End If

        Else
            pp = 1
        End If
      
        ' The grid always has 6 rows. Columns 2 and 3 hold the two room temperatures that Button1
        ' copies into TmpC and TmpD.
        If Ngn > 0 Then

            DataGridView1.Visible = True
            Dim ColumnHeaderRow() As String = {"番号", "接地室名", "年間最高室温(℃)", "年間最低室温(℃)"}
            Dim ColumnHeaderWidth() As Integer = {30, 70, 70, 70}
            Dim k As Integer

            With DataGridView1
                .Columns.Clear()
                .RowsDefaultCellStyle.BackColor = Color.Empty
                .BackgroundColor = Color.LightGray
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                DataGridView1.RowCount = 6
                DataGridView1.ColumnCount = 4

                For i = 0 To 3
                    .Columns(i).HeaderText = ColumnHeaderRow(i)
                    .Columns(i).Width = ColumnHeaderWidth(i)

                    .Columns(i).HeaderCell.Style.Font = New Font("MS UI Gothic", 8.5)
                    .Columns(i).HeaderCell.Style.ForeColor = Color.Black

                    .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                    .Columns(i).DefaultCellStyle.Alignment =
                        DataGridViewContentAlignment.MiddleCenter

                    .Columns(i).DefaultCellStyle.Font =
                        New Font(DefaultFont, FontStyle.Regular)
                    .Columns(i).DefaultCellStyle.Font = New Font("MS UI Gothic", 8.5)
                    .Columns(i).DefaultCellStyle.ForeColor = Color.Black
                    .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                Next
            End With
            ' Each ground room is matched by name against RN(1..Nsitu). A match gets 30 in column
            ' 2, and 5 in column 3 when JTs is 1 or 18 otherwise.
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
                Next
            Next
            For i = 0 To 5
                DataGridView1.Item(0, i).Value = Str(i + 1)
            Next
            DataGridView1.Columns(0).ReadOnly = True

            DataGridView1.Item(1, 0).Selected = True
            DataGridView1.CurrentCell = DataGridView1.Item(2, 0)

        End If
        ' A chosen file (not a cancelled dialog) resets Keizoku and Nichi and rebuilds the mode
        ' list.
        If pp = 0 Then
            Keizoku = 0
            Nichi = 0

            If Jclas = 1 Then
                CheckedListBox1.Items.Clear()
                CheckedListBox1.Items.Add("冬期モード")
                CheckedListBox1.Items.Add("夏期モード")
                CheckedListBox1.Items.Add("休日モード")


            Else

                CheckedListBox1.Items.Clear()
                CheckedListBox1.Items.Add("平日モード")
                CheckedListBox1.Items.Add("休日/土曜モード")
                CheckedListBox1.Items.Add("日曜モード")

            End If
            CheckedListBox1.SelectedIndex = 0
           


        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose the result file name. Only Fy and TextBox2 change, and only on OK.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        With SaveFileDialog1
            .Filter = "すべてのファイル(*.*)|*.*|計算結果ファイル(*.csv)|*.csv"
            .FilterIndex = 2

            .FileName = Fy

            .RestoreDirectory = True

            ' CreatePrompt asks before a new file name is accepted; OverwritePrompt asks before an
            ' existing one is reused.
            .CreatePrompt = True

            .OverwritePrompt = True

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Fy = SaveFileDialog1.FileName
                TextBox2.Text = Fy

            End If

        End With

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim frm As Form = New Succsmenu
        frm.Show()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Fills the mode and region lists and sets the default choice in every list. The index changes
    ''' below fire the selection handlers, which set the shared variables.
    ''' </summary>
    Private Sub Calc2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer
        Dim fn1 As Integer

        fn1 = FreeFile()

        CheckedListBox1.Items.Clear()
        CheckedListBox1.Items.Add("平日モード")
        CheckedListBox1.Items.Add("休日/土曜モード")
        CheckedListBox1.Items.Add("日曜モード")
        CheckedListBox1.SelectedIndex = 0

        ' When continuing, the previous data file name is shown, and Fy is derived from it if
        ' still empty.
        If Keizoku = 1 Then
            TextBox1.Text = Fm
            If Fm <> "" And Fy = "" Then
                Call FileName(Fm, fb)
                Fy = fb & ".csv"
            End If
            TextBox2.Text = Fy

            If Jclas = 1 Then
                CheckedListBox1.Items.Clear()
                CheckedListBox1.Items.Add("冬期モード")
                CheckedListBox1.Items.Add("夏期モード")
                CheckedListBox1.Items.Add("休日モード")

            End If

        End If

        
        ' HLfile starts with two values and then five more that are skipped. Each following record
        ' has seven fields, filled into index i of spot, Nspt, LatiB, LongB, Nsnow, TmpA and TmpB,
        ' starting at 0.
        FileOpen(fn1, HLfile, OpenMode.Input)

        Input(fn1, dummy1)
        Input(fn1, dummy2)

        For i = 1 To 5
            Input(fn1, dummy3)
        Next

        i = 0
        While Not EOF(fn1)
            Input(fn1, spot(i))
            Input(fn1, Nspt(i))
            Input(fn1, LatiB(i))
            Input(fn1, LongB(i))
            Input(fn1, Nsnow(i))
            Input(fn1, TmpA(i))
            Input(fn1, TmpB(i))
            ' ListBox1 positions match the array indices, which lets ListBox1's handler use
            ' SelectedIndex as Nregn.
            ListBox1.Items.Add(spot(i))
            i = i + 1
        End While

        FileClose(fn1)

        ComboBox1.SelectedIndex = 1
        ComboBox3.SelectedIndex = 1

        ' Selecting row 0 fires ListBox1_SelectedIndexChanged, which sets Nregn and fills the
        ' latitude and longitude boxes.
        ListBox1.SetSelected(0, True)
        Regn = ListBox1.SelectedItem

        CheckedListBox2.SetItemCheckState(0, CheckState.Checked)
        Jhc = 1
        CheckedListBox3.SetItemCheckState(0, System.Windows.Forms.CheckState.Checked)
        tac = "_05"
        CheckedListBox4.SetItemCheckState(0, System.Windows.Forms.CheckState.Checked)
        CheckedListBox5.SetItemCheckState(0, System.Windows.Forms.CheckState.Checked)
        cq = 1.16
        CheckedListBox6.SetItemCheckState(0, System.Windows.Forms.CheckState.Checked)
        CheckedListBox6.SetItemCheckState(1, System.Windows.Forms.CheckState.Unchecked)
        J9 = "Micro"

        CheckedListBox1.SelectedIndex = 0
        ' A change of CheckedListBox2's index runs its handler, which rebuilds CheckedListBox1 by
        ' Jclas. This can replace the list set above for Keizoku = 1.
        CheckedListBox2.SelectedIndex = 0
        CheckedListBox3.SelectedIndex = 0
        CheckedListBox4.SelectedIndex = 0
        CheckedListBox5.SelectedIndex = 0
        CheckedListBox6.SelectedIndex = 0
        J7 = "時間"
    End Sub

    ''' <summary>
    ''' Regn and Nregn follow the selection. Nregn indexes spot, Nspt, LatiB and LongB, and Button1
    ''' uses it for the file path.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        With ListBox1

            If (.SelectedIndex <> -1) Then

                Regn = .SelectedItem.ToString
                Nregn = .SelectedIndex

            End If

        End With

        TextBox5.Text = LatiB(Nregn)
        TextBox6.Text = LongB(Nregn)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        DTN = ComboBox1.SelectedItem

    End Sub

    ''' <summary>
    ''' Keeps one season checked and sets Jhc. With Jclas = 1, it rebuilds the mode list with a "ー"
    ''' placeholder for the other season and selects the season item. That selection in turn sets
    ''' kzz.
    ''' </summary>
    Private Sub CheckedListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox2.SelectedIndexChanged
        Dim k As Integer

        k = CheckedListBox2.SelectedIndex
        Select Case k
            Case 0
                CheckedListBox2.SetItemCheckState(0, System.Windows.Forms.CheckState.Checked)
                CheckedListBox2.SetItemCheckState(1, System.Windows.Forms.CheckState.Unchecked)
                Jhc = 1
            Case 1
                CheckedListBox2.SetItemCheckState(1, System.Windows.Forms.CheckState.Checked)
                CheckedListBox2.SetItemCheckState(0, System.Windows.Forms.CheckState.Unchecked)
                Jhc = 2
        End Select

        If Jclas = 1 Then
            Select Case k
                Case 0
                    CheckedListBox1.Items.Clear()
                    CheckedListBox1.Items.Add("冬期モード")
                    CheckedListBox1.Items.Add("ー")
                    CheckedListBox1.Items.Add("休日モード")
                    CheckedListBox1.SelectedIndex = 0
                Case 1
                    CheckedListBox1.Items.Clear()
                    CheckedListBox1.Items.Add("ー")
                    CheckedListBox1.Items.Add("夏期モード")
                    CheckedListBox1.Items.Add("休日モード")
                    CheckedListBox1.SelectedIndex = 1

            End Select
        Else

            CheckedListBox1.Items.Clear()
            CheckedListBox1.Items.Add("平日モード")
            CheckedListBox1.Items.Add("休日/土曜モード")
            CheckedListBox1.Items.Add("日曜モード")
            CheckedListBox1.SelectedIndex = 0

        End If

    End Sub

    Private Sub CheckedListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox3.SelectedIndexChanged

        Select Case CheckedListBox3.SelectedIndex
            Case 0
                CheckedListBox3.SetItemCheckState(0, System.Windows.Forms.CheckState.Checked)
                CheckedListBox3.SetItemCheckState(1, System.Windows.Forms.CheckState.Unchecked)
                CheckedListBox3.SetItemCheckState(2, System.Windows.Forms.CheckState.Unchecked)
                tac = "_05"
            Case 1
                CheckedListBox3.SetItemCheckState(1, System.Windows.Forms.CheckState.Checked)
                CheckedListBox3.SetItemCheckState(0, System.Windows.Forms.CheckState.Unchecked)
                CheckedListBox3.SetItemCheckState(2, System.Windows.Forms.CheckState.Unchecked)
                tac = "_10"
            Case 2
                CheckedListBox3.SetItemCheckState(2, System.Windows.Forms.CheckState.Checked)
                CheckedListBox3.SetItemCheckState(0, System.Windows.Forms.CheckState.Unchecked)
                CheckedListBox3.SetItemCheckState(1, System.Windows.Forms.CheckState.Unchecked)
                tac = "_20"

        End Select


    End Sub

    ''' <summary>
    ''' Example: fb = "plan" and the title "A" give Fy = "plan-A.csv"; this overrides any name
    ''' chosen with Button4.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Fy = fb & "-" & TextBox3.Text & ".csv"

        TextBox2.Text = Fy

    End Sub


    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Alb = Albe(ComboBox3.SelectedIndex)

    End Sub

    ''' <summary>
    ''' J4 gets one of two fixed texts and is later written to Succs.tmp by Button1.
    ''' </summary>
    Private Sub CheckedListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox4.SelectedIndexChanged

        Select Case CheckedListBox4.SelectedIndex
            Case 0
                CheckedListBox4.SetItemCheckState(0, System.Windows.Forms.CheckState.Checked)
                CheckedListBox4.SetItemCheckState(1, System.Windows.Forms.CheckState.Unchecked)
                J4 = "調整"
            Case 1
                CheckedListBox4.SetItemCheckState(1, System.Windows.Forms.CheckState.Checked)
                CheckedListBox4.SetItemCheckState(0, System.Windows.Forms.CheckState.Unchecked)
                J4 = "忠実"
        End Select

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged

        Select Case CheckedListBox1.SelectedIndex
            Case 0
                CheckedListBox1.SetItemCheckState(0, System.Windows.Forms.CheckState.Checked)
                CheckedListBox1.SetItemCheckState(1, System.Windows.Forms.CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, System.Windows.Forms.CheckState.Unchecked)
            Case 1
                CheckedListBox1.SetItemCheckState(1, System.Windows.Forms.CheckState.Checked)
                CheckedListBox1.SetItemCheckState(0, System.Windows.Forms.CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, System.Windows.Forms.CheckState.Unchecked)
            Case 2
                CheckedListBox1.SetItemCheckState(0, System.Windows.Forms.CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(1, System.Windows.Forms.CheckState.Unchecked)
                CheckedListBox1.SetItemCheckState(2, System.Windows.Forms.CheckState.Checked)

        End Select
        ' kzz is 0 to 2 and is read by Button1 when Jclas is not 0; a value of 2 selects the third
        ' mode.
        kzz = CheckedListBox1.SelectedIndex

    End Sub

    Private Sub CheckedListBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox5.SelectedIndexChanged
        Select Case CheckedListBox5.SelectedIndex
            Case 0
                CheckedListBox5.SetItemCheckState(0, System.Windows.Forms.CheckState.Checked)
                CheckedListBox5.SetItemCheckState(1, System.Windows.Forms.CheckState.Unchecked)
                cq = 1.16
            Case 1
                CheckedListBox5.SetItemCheckState(1, System.Windows.Forms.CheckState.Checked)
                CheckedListBox5.SetItemCheckState(0, System.Windows.Forms.CheckState.Unchecked)
                cq = 2.76

        End Select
    End Sub
   
    ''' <summary>
    ''' Chooses the file family for Button1. CheckedListBox3 and its label are hidden for Apple
    ''' because tac is used only in MicroPeak names.
    ''' </summary>
    Private Sub CheckedListBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox6.SelectedIndexChanged

        Select Case CheckedListBox6.SelectedIndex
            Case 0
                CheckedListBox6.SetItemCheckState(0, System.Windows.Forms.CheckState.Checked)
                CheckedListBox6.SetItemCheckState(1, System.Windows.Forms.CheckState.Unchecked)
                CheckedListBox3.Visible = True
                Label10.Visible = True
                J9 = "Micro"
            Case 1
                CheckedListBox6.SetItemCheckState(1, System.Windows.Forms.CheckState.Checked)
                CheckedListBox6.SetItemCheckState(0, System.Windows.Forms.CheckState.Unchecked)
                CheckedListBox3.Visible = False
                Label10.Visible = False
                J9 = "Apple"
        End Select
    End Sub

    ''' <summary>
    ''' One record of the random-access weather file. Only the first 72 of its 82 characters are
    ''' parsed, as 24 fields of 3 characters.
    ''' </summary>
    Private Structure test
        <VBFixedString(82)> Public s1 As String
    End Structure

End Class
