' The calculation forms' 設定 and 計算継続: a session's first run, continued runs, and runs that cannot start.
Public Class CalcFormTests
    ' The first run of a session: Albe is empty when the form loads and is read by PreCalc, and
    ' Solar must use the chosen surroundings' albedo (道路, index 1) for the months without snow.
    <Fact>
    Public Sub FirstRunOfASessionUsesTheChosenAlbedo()
        Array.Clear(Albe, 0, Albe.Length)
        Dim f As New Calc3
        CalcRunTests.Run(f, f.Button3, f.Button1, 5, Sub()
                                                         f.CheckedListBox1.SelectedIndex = 3
                                                         f.CheckedListBox2.SelectedIndex = 0
                                                     End Sub)
        Assert.True(Albe(1) > 0)
        Assert.Equal(Albe(1), RO(7))
    End Sub

    ' 計算継続 after a Calc6 period run: 設定 again (no ground grid on a continued run) takes the
    ' ground temperatures at the new period's start and appends its days to the first run's file.
    <Fact>
    Public Sub Calc6ContinuedRunAppendsToTheFirstRunsFile()
        Dim f As New Calc6
        CalcRunTests.Run(f, f.Button1, f.Button3, 3, Sub()
                                                         f.TextBox7.Text = "1" : f.TextBox8.Text = "1"
                                                         f.TextBox9.Text = "1" : f.TextBox10.Text = "3"
                                                     End Sub)
        Dim first As String = Fy
        Keizoku = 1                                   ' what SuccsCal3's 計算継続 does
        Dim g As New Calc6
        g.Show()
        g.TextBox8.Text = "8" : g.TextBox10.Text = "9"
        Answering(Sub() g.Button3.PerformClick())
        Application.OpenForms.OfType(Of SuccsCal3)().Single().Close()
        Assert.Equal(first, Fy)
        Assert.Equal({1, 8}, {m11, n11})
        CfileInput()
        Assert.Equal(5, Nichi)
        Assert.Equal(" 1/ 9", sig1)
    End Sub

    ' 設定 that cannot run shows its message and keeps the form: Calc1 on the list's separator
    ' (index 8), on a daily-profile site with no season ticked (a site change clears the ticks),
    ' and Calc3 on an autumn day of the EA data whose file and fallback file are both missing.
    <Fact>
    Public Sub SettingsWithoutWeatherDataDoNotRun()
        CalcRunTests.SampleCopy()
        Keizoku = 0
        Dim f As New Calc1
        f.Show()
        Answering(Sub() f.Button3.PerformClick())
        For Each site As Integer In {8, 9}
            f.ListBox1.SelectedIndex = site
            If site = 8 Then f.CheckedListBox2.SelectedIndex = 0
            Answering(Sub() f.Button1.PerformClick())
            Assert.False(f.IsDisposed)
        Next
        f.Close()
        Dim g As New Calc3
        g.Show()
        g.ListBox1.SelectedIndex = 1
        g.CheckedListBox4.SelectedIndex = 0
        g.CheckedListBox1.SelectedIndex = 2
        Answering(Sub() g.Button1.PerformClick())
        Assert.False(g.IsDisposed)
        g.Close()
        Assert.Empty(Application.OpenForms.OfType(Of SuccsCal3)())
    End Sub

    ' Calc6 opened for 計算継続 shows the first run's site; a cancelled 入力ファイル指定 on a
    ' calculation form keeps the run to be continued.
    <Fact>
    Public Sub ContinuedRunKeepsItsSiteAndState()
        InExeDir()
        Keizoku = 1 : Nichi = 3 : Regn = "東京"
        Dim f As New Calc6
        f.Show()
        Assert.Equal("東京", f.ListBox1.SelectedItem)
        Assert.Equal("東京", Regn)
        f.Close()
        Dim g As New Calc3
        g.Show()
        Answering(Sub() g.Button3.PerformClick(), cancel:=True)
        Assert.Equal({1, 3}, {Keizoku, Nichi})
        g.Close()
        Keizoku = 0
    End Sub
End Class
