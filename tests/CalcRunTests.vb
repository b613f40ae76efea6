' Runs of the calculation forms on the sample building in examples/ with the shipped tables and
' sample weather, as a user runs them: 入力ファイル指定, a few choices, 設定.
Public Class CalcRunTests
    ' Copies the sample building to a temporary folder, so the results file lands there, opens
    ' it with the form's own file button and, after setup, presses 設定. SuccsCal3 must finish,
    ' and CfileInput must read back one block of 24 hourly rows per day.
    Friend Shared Sub Run(ByVal f As Form, ByVal openButton As Button, ByVal goButton As Button, ByVal days As Integer, ByVal setup As Action)
        Dim d As String = SampleCopy()
        f.Show()
        Answering(Sub() openButton.PerformClick())
        setup()
        Answering(Sub() goButton.PerformClick())
        Dim cal As SuccsCal3 = Application.OpenForms.OfType(Of SuccsCal3)().Single()
        Assert.Equal("計算が終了しました。！", cal.Label2.Text)
        ' A periodic run that raised no warning shows no "注意!" label.
        If JTo <= 3 Then Assert.False(cal.Label7.Visible Or cal.Label8.Visible Or cal.Label9.Visible)
        cal.Close()
        Assert.Equal(Path.Combine(d, "sample.csv"), Fy)
        CfileInput()
        Assert.Equal(days, Nichi)
        Assert.Equal("事務室", RN(1))
    End Sub

    ' The sample's copy in a temporary folder becomes Fm, the file a form's 入力ファイル指定 offers.
    Friend Shared Function SampleCopy() As String
        InExeDir()
        Dim d As String = Path.Combine(Path.GetTempPath(), "calcrun")
        Directory.CreateDirectory(d)
        For Each ext As String In {".dat", ".wal"}
            File.Copy(Path.Combine(ExeDir, "../../../examples/sample" & ext), Path.Combine(d, "sample" & ext), True)
        Next
        Fm = Path.Combine(d, "sample.dat")
        Return d
    End Function

    <Fact>
    Public Sub Calc1Runs()
        Dim f As New Calc1
        Run(f, f.Button3, f.Button1, 5, Sub()
                                         End Sub)
        Assert.Equal(-10.5, CoeffCom.Temp(0, 1, 5), 1)
    End Sub

    ' Sites from entry 9 on take their hours from 最低最高.txt: 旭川 heating is −19 to −8 °C on
    ' profile 2, lowest at 5 h and highest at 13 h.
    <Fact>
    Public Sub Calc1BuildsHoursFromDailyLowAndHigh()
        Dim f As New Calc1
        Run(f, f.Button3, f.Button1, 5, Sub()
                                             f.ListBox1.SelectedIndex = 9
                                             f.CheckedListBox2.SelectedIndex = 0
                                         End Sub)
        Assert.Equal("旭川", Regn)
        Assert.Equal(-19.0, CoeffCom.Temp(0, 1, 5), 1)
        Assert.Equal(-8.0, CoeffCom.Temp(0, 1, 13), 1)
    End Sub

    <Fact>
    Public Sub Calc2Runs()
        Dim f As New Calc2
        Run(f, f.Button3, f.Button1, 5, Sub()
                                         End Sub)
    End Sub

    <Fact>
    Public Sub Calc3Runs()
        Dim f As New Calc3
        Run(f, f.Button3, f.Button1, 5, Sub()
                                             f.CheckedListBox1.SelectedIndex = 3
                                             f.CheckedListBox2.SelectedIndex = 0
                                         End Sub)
    End Sub

    <Fact>
    Public Sub Calc6Runs()
        Dim f As New Calc6
        Run(f, f.Button1, f.Button3, 7, Sub()
                                             f.TextBox7.Text = "1" : f.TextBox8.Text = "1"
                                             f.TextBox9.Text = "1" : f.TextBox10.Text = "7"
                                         End Sub)
        Assert.Contains("""暖房期間""", File.ReadAllText(Fy))
        ' The ground under 事務室 is taken at each day's date, the last one 1/7.
        Dim ground As Single = Etmp(1)
        GroundTemp(1, 7)
        Assert.Equal(ground, Etmp(1))
    End Sub
End Class
