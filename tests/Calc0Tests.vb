''' <summary>
''' Drives the Calc0 form as a user does: it types into the panel's boxes and its 24-row grid,
''' presses buttons, and checks both what the form shows and the shared CoeffCom values the form
''' fills. The form and the shared state are linked in both directions: StorePanel copies the panel
''' into CoeffCom, and ShowPanel redraws the panel from it. Because every test works on the same
''' shared fields, each one sets Keizoku before it builds a form. RunWritesTheEnteredTemperatures
''' then sets Keizoku = 1 to reopen a run as a continuation.
''' </summary>
Public Class Calc0Tests
    ' 保存 writes the panel through TempFileSave; 読込 reads it back through TempFileOpen and
    ' shows it.
    <Fact>
    Public Sub SavedWeatherLoadsBack()
        InExeDir()
        ' Keizoku = 0 makes the new form start a fresh run. With 1 it reopens the previous run's
        ' panel, as the last test relies on.
        CoeffCom.Keizoku = 0
        Dim f As New Calc0
        f.Show()
        f.TextBox8.Text = "8" : f.TextBox9.Text = "5"
        f.CheckBox1.Checked = False
        ' CheckBox2 with 17.5 is expected to fill column 2 with 17.5 on every row once the file is
        ' read back.
        f.CheckBox2.Checked = True : f.TextBox13.Text = "17.5"
        f.CheckBox3.Checked = False : f.TextBox7.Text = "0.7"
        For h = 1 To 24
            ' Column 1 gets 20 + h/4 (20.25 at hour 1, 26 at hour 24) and column 3 gets 10·h, so
            ' each row holds a distinct value that is checked after loading.
            f.DataGridView2(1, h - 1).Value = (20 + h / 4).ToString
            f.DataGridView2(3, h - 1).Value = (10 * h).ToString
        Next
        CoeffCom.Fv = Path.Combine(Path.GetTempPath(), "calc0-weather.txt")
        ' The old file is deleted first, so File.Exists afterwards proves that 保存 wrote it.
        File.Delete(CoeffCom.Fv)
        Answering(Sub() f.Button7.PerformClick())
        Assert.True(File.Exists(CoeffCom.Fv))

        ' These shared values are zeroed so that anything the panel shows after 読込 must have come
        ' from the file.
        CoeffCom.m11 = 0 : CoeffCom.Jot = 1 : CoeffCom.Hav = 0 : CoeffCom.Peam = 0
        For h = 1 To 24
            CoeffCom.Temp(0, 1, h) = 0 : CoeffCom.OHumid(h) = 0 : CoeffCom.Dn(h) = 0
        Next
        ' ShowPanel redraws the panel from the zeroed state, which removes the typed values before
        ' the load.
        f.ShowPanel()
        Answering(Sub() f.Button6.PerformClick())
        Assert.Equal("8", f.TextBox8.Text)
        Assert.Equal("5", f.TextBox9.Text)
        Assert.False(f.CheckBox1.Checked)
        Assert.True(f.CheckBox2.Checked)
        Assert.Equal("17.5", f.TextBox13.Text)
        Assert.False(f.CheckBox3.Checked)
        Assert.Equal("0.7", f.TextBox7.Text)
        For h = 1 To 24
            Assert.Equal(20 + h / 4, CDbl(f.DataGridView2(1, h - 1).Value), 3)
            Assert.Equal(17.5, CDbl(f.DataGridView2(2, h - 1).Value), 3)
            Assert.Equal(10.0 * h, CDbl(f.DataGridView2(3, h - 1).Value), 3)
        Next
        f.Close()
    End Sub

    ' With Jot = 1 the hours follow the daily cosine from Cave, Camp and Tlag.
    <Fact>
    Public Sub SineMakesTheHours()
        InExeDir()
        CoeffCom.Keizoku = 0
        Dim f As New Calc0
        f.Show()
        f.TextBox10.Text = "26" : f.TextBox11.Text = "5" : f.TextBox12.Text = "15"
        f.StorePanel()
        ' With mean 26, amplitude 5 and lag 15, hour 15 is the peak (26 + 5 = 31), hour 3 is 12
        ' hours off (26 − 5 = 21), and hour 9 is a quarter period off, where the cosine is 0 and
        ' gives 26.
        Assert.Equal(31.0F, CoeffCom.Temp(0, 1, 15))
        Assert.Equal(21.0F, CoeffCom.Temp(0, 1, 3))
        Assert.Equal(26.0F, CoeffCom.Temp(0, 1, 9), 3)
        ' Row 14 of the grid is hour 15.
        Assert.Equal("31", f.DataGridView2(1, 14).Value.ToString)
        f.Close()
    End Sub

    ' With Jsl = 0 Solar keeps the direct radiation typed in, zeroed only below the horizon.
    <Fact>
    Public Sub SolarKeepsTypedRadiationWhenJslIsZero()
        InExeDir()
        CoeffCom.Keizoku = 0
        Dim f As New Calc0
        f.Show()
        f.CheckBox3.Checked = False
        For h = 1 To 24
            f.DataGridView2(3, h - 1).Value = "100"
        Next
        ' StorePanel copies the typed 100s into the direct radiation Dn before Solar runs.
        f.StorePanel()
        JTo = 0
        Solar(m11, n11)
        ' Hour 12 is above the horizon and keeps 100; hour 1 is below it and is zeroed.
        Assert.Equal(100.0F, Dn(12))
        Assert.Equal(0.0F, Dn(1))
        f.Close()
    End Sub

    ' A one-day run on the sample building writes the hours typed into the grid as the outdoor
    ' temperature (the column after the hour); 計算継続 (Keizoku = 1) reopens the panel with them
    ' and appends a second day.
    <Fact>
    Public Sub RunWritesTheEnteredTemperatures()
        Dim f As New Calc0
        ' Button3 opens the sample, Button1 runs it for one day after the setup has typed hour h
        ' as h − 12 (hour 1 is −11).
        CalcRunTests.Run(f, f.Button3, f.Button1, 1, Sub()
                                                         f.TextBox4.Text = "1"
                                                         f.CheckBox1.Checked = False
                                                         For h = 1 To 24
                                                             f.DataGridView2(1, h - 1).Value = (h - 12).ToString
                                                         Next
                                                     End Sub)
        Dim rows() As String = File.ReadAllLines(Fy)
        For h = 1 To 24
            ' The last 24 lines of the file are hours 1 to 24: for h = 1 the index is Length − 24,
            ' for h = 24 it is the last line. Field 1 is the outdoor temperature.
            Assert.Equal(h - 12.0, Val(rows(rows.Length - 25 + h).Split(","c)(1)))
        Next
        ' Keizoku = 1 is what 計算継続 sets, so g reopens with the first day's hours.
        Keizoku = 1
        Dim g As New Calc0
        g.Show()
        g.TextBox4.Text = "1"
        Answering(Sub() g.Button1.PerformClick())
        ' Single also asserts that exactly one result window was opened.
        Application.OpenForms.OfType(Of SuccsCal3)().Single().Close()
        rows = File.ReadAllLines(Fy)
        For h = 1 To 24
            Assert.Equal(h - 12.0, Val(rows(rows.Length - 25 + h).Split(","c)(1)))
        Next
        CfileInput()
        ' A second day appended to the same file makes Nichi 2.
        Assert.Equal(2, Nichi)
    End Sub
End Class
