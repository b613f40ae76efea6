Public Class IndicialCalcTests
    ' A single 150 mm concrete layer (1.6 W/mK, 556 Wh/m³K) between the films 9 and 23.
    <Fact>
    Public Sub SingleLayerMatchesClosedForm()
        Dim u As Double
        Dim md(,) As Double = Nothing
        IndicialCalc.Modes({0.15}, {1.6}, {556.0}, 23, 1000, u, md)
        Assert.Equal(1 / (1 / 9 + 0.15 / 1.6 + 1 / 23), u, 9)
        Dim sab, sat As Double
        For n = 1 To 1000
            sab += md(n, 3)
            sat += md(n, 2)
        Next
        ' φJ(0) is the J film, φT(0) is 0.
        Assert.InRange(u + sab, 8.98, 9.0)
        Assert.InRange(u + sat, -0.01, 0.01)
    End Sub

    ' With film 9 on both faces, the K face of a wall is the J face of the same wall reversed.
    <Fact>
    Public Sub AxIsTheOtherFace()
        Dim u As Double
        Dim md(,) As Double = Nothing, mr(,) As Double = Nothing
        IndicialCalc.Modes({0.15, 0.05}, {1.6, 0.045}, {556.0, 3.6}, 9, 9, u, md)
        IndicialCalc.Modes({0.05, 0.15}, {0.045, 1.6}, {3.6, 556.0}, 9, 9, u, mr)
        For n = 1 To 9
            Assert.Equal(mr(n, 1), md(n, 1), 6)
            Assert.Equal(mr(n, 3), md(n, 0), 6)
            Assert.NotEqual(md(n, 3), md(n, 0), 3)
        Next
        IndicialCalc.Modes({0.012, 0.05, 0.012}, {0.22, 0.045, 0.22}, {231.0, 3.6, 231.0}, 9, 9, u, md)
        For n = 1 To 9
            Assert.Equal(md(n, 3), md(n, 0), 6)
        Next
    End Sub

    ' 計算 then 登録 on the screen stores a two-layer wall that Component1 reads back.
    <Fact>
    Public Sub ComputesAndStoresATwoLayerWall()
        InExeDir()
        Dim keep As String = Wnfile
        Wnfile = Path.GetTempFileName()
        File.Delete(Wnfile)
        Try
            Dim f As New IndicialCalc
            f.Show()
            Application.DoEvents()
            Assert.Equal("普通コンクリート", PName(1))
            f.TextBox1.Text = "150"
            f.DataGridView1(1, 0).Value = "普通コンクリート"
            f.DataGridView1(2, 0).Value = "120"
            f.DataGridView1(1, 1).Value = "押出法ポリスチレンフォーム"
            f.DataGridView1(2, 1).Value = "25"
            Answering(Sub()
                          f.Button1.PerformClick()
                          f.Button2.PerformClick()
                      End Sub)
            f.Close()
            Fw = Wnfile
            Component1(150, 0)
            Assert.Equal(CSng(1 / (1 / 9 + 0.12 / 1.6 + 0.025 / 0.037 + 1 / 23)), EE(0), 4)
            Assert.True(EE(1) > 0 And EE(9) > EE(8) And AB(1) > 0 And AT(1) < 0 And AB(10) > 0)
            Assert.Contains("""押出法ポリスチレンフォーム"",25", File.ReadAllText(Wnfile))
            Dim ab1 As Single = AB(1)
            Component1(150, 1)
            Assert.NotEqual(ab1, AB(1))
        Finally
            File.Delete(Wnfile)
            Wnfile = keep
        End Try
    End Sub
End Class
