''' <summary>
''' Graph settings for one results file. Load reads the file with CfileInput and offers its rooms,
''' surfaces and days; 表示 stores the choices in CoeffCom for SuccsPost2 and opens it.
''' </summary>
Public Class SuccsPost1

    Private Sub SuccsPost1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, m, n As Integer

        ' From the menu (JTo = 7) the results file is chosen first. After a run Fy is its file.
        If JTo = 7 Then
            OpenFileDialog1.FileName = Fy
            If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Me.Close()
                Exit Sub
            End If
            Fy = OpenFileDialog1.FileName
        End If
        ' Hmax is taken from this file alone, and zeta 0 lets SuccsPost2 choose the load scale
        ' from it.
        Hmax = 0 : zeta = 0
        CfileInput()

        Label1.Text = Bldg & "　" & Title & "（" & Regn & "）"
        CheckedListBox1.Items.Clear()
        CheckedListBox1.Items.Add("外気", True)
        For i = 1 To Nsitu
            CheckedListBox1.Items.Add(RN(i), True)
        Next i
        CheckedListBox2.Items.Clear()
        For i = 1 To Nsurf
            CheckedListBox2.Items.Add(Wname(i), False)
        Next i
        ListBox1.SelectedIndex = Math.Max(0, ListBox1.Items.IndexOf(J1 & ""))
        ListBox2.SelectedIndex = Math.Max(0, ListBox2.Items.IndexOf(J2 & ""))
        ListBox3.SelectedIndex = Math.Max(0, ListBox3.Items.IndexOf(J3 & ""))
        ListBox4.SelectedIndex = Math.Max(0, ListBox4.Items.IndexOf(J6 & ""))
        CheckBox1.Checked = Humidshow > 0
        CheckBox2.Checked = Heatshow = 1

        ' The whole file is offered when it holds at most 7 days; otherwise the last 7 days of a
        ' periodic run (the settled ones) or the first 7 of a period run.
        If Hasps = "周期計算" Then
            Label2.Text = "周期計算　" & Nichi & "日分"
            TextBox1.Visible = False : Label10.Visible = False
            TextBox3.Visible = False : Label13.Visible = False
            Label11.Text = "日目" : Label14.Text = "日目"
            TextBox2.Text = Math.Max(1, Nichi - 6)
            TextBox4.Text = Nichi
        Else
            Kstartday = Ndays(mm1) + nn1
            MonthDay(Kstartday + Nichi - 1, m, n)
            Label2.Text = "期間計算　" & mm1 & "/" & nn1 & "～" & m & "/" & n & "（" & Nichi & "日分）"
            TextBox1.Text = mm1 : TextBox2.Text = nn1
            MonthDay(Kstartday + Math.Min(Nichi, 7) - 1, m, n)
            TextBox3.Text = m : TextBox4.Text = n
        End If
    End Sub

    ''' <summary>
    ''' Month and day of day-of-year d, where d may run past 365 into the next year.
    ''' </summary>
    Private Sub MonthDay(ByVal d As Integer, ByRef m As Integer, ByRef n As Integer)
        If d > 365 Then d = d - 365
        m = 12
        Do While Ndays(m) >= d
            m = m - 1
        Loop
        n = d - Ndays(m)
    End Sub

    ''' <summary>
    ''' Days from the file's first day (Kstartday) to month m, day n, or −1 for no such date.
    ''' </summary>
    Private Function DayOffset(ByVal m As Integer, ByVal n As Integer) As Integer
        If m < 1 Or m > 12 Then Return -1
        If n < 1 Or n > Ndays(m + 1) - Ndays(m) Then Return -1
        Return (Ndays(m) + n - Kstartday + 365) Mod 365
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i, s, t As Integer

        If Hasps = "周期計算" Then
            s = Val(TextBox2.Text) : t = Val(TextBox4.Text)
            If s < 1 Or t < s Or t > Nichi Then
                MsgBox("表示日は1～" & Nichi & "日目の範囲で指定してください。", MsgBoxStyle.OkOnly, "入力エラー")
                Exit Sub
            End If
            Mstartday = s : Mendday = t
        Else
            s = DayOffset(Val(TextBox1.Text), Val(TextBox2.Text))
            t = DayOffset(Val(TextBox3.Text), Val(TextBox4.Text))
            If s < 0 Or t < s Or t > Nichi - 1 Then
                MsgBox("表示期間は計算期間（" & Label2.Text & "）の中で指定してください。", MsgBoxStyle.OkOnly, "入力エラー")
                Exit Sub
            End If
            startM = Val(TextBox1.Text) : startD = Val(TextBox2.Text)
            endM = Val(TextBox3.Text) : endD = Val(TextBox4.Text)
            ' Counted on from Kstartday, so a range past the year end keeps increasing.
            Mstartday = Kstartday + s : Mendday = Kstartday + t
            MonthDay(Mstartday + Fix((t - s) / 2), m3, n3)
        End If

        For i = 0 To Nsitu
            If CheckedListBox1.GetItemChecked(i) Then Nrmshow(i) = i Else Nrmshow(i) = -1
        Next i
        For i = 1 To Nsurf
            If CheckedListBox2.GetItemChecked(i - 1) Then Surfshow(i) = 1 Else Surfshow(i) = 0
        Next i
        J1 = ListBox1.Text : J2 = ListBox2.Text : J3 = ListBox3.Text
        ' "季節" is the scale chosen by the season, which SuccsPost2 knows as "".
        If ListBox4.SelectedIndex = 0 Then J6 = "" Else J6 = ListBox4.Text
        If CheckBox1.Checked Then Humidshow = 1 Else Humidshow = 0
        If CheckBox2.Checked Then Heatshow = 1 Else Heatshow = 0

        Dim formx As Form
        formx = New SuccsPost2
        formx.Show()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens the menu as a new form and closes this one, as SuccsCal3 does.
        Dim formx As Form
        formx = New Succsmenu
        formx.Show()
        Me.Close()
    End Sub
End Class
