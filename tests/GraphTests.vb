' The chart path: a results file taken through SuccsPost1's settings and painted by SuccsPost2.
Public Class GraphTests
    ' Writes a two-room, one-surface results file with SuccsCal3's own writers (Result1, result2).
    Private Sub WriteResults(ByVal hasps As String, ByVal days As Integer)
        CoeffCom.Fy = Path.Combine(Path.GetTempPath(), "i10-graph.csv")
        CoeffCom.Title = "試験" : CoeffCom.Bldg = "二室の家" : CoeffCom.Regn = "東京"
        CoeffCom.Nsitu = 2 : CoeffCom.tSf = 100 : CoeffCom.RN(1) = "居間" : CoeffCom.RN(2) = "寝室"
        CoeffCom.Nsurf = 1 : CoeffCom.kabe = 1 : CoeffCom.Wn(1) = "南壁" : CoeffCom.Jex = 0
        CoeffCom.ck7 = "在室時" : CoeffCom.J4 = "忠実"
        CoeffCom.Hasps = hasps : CoeffCom.Jhc = 2 : CoeffCom.Ngn = 0
        CoeffCom.mm1 = 12 : CoeffCom.nn1 = 30 : CoeffCom.mm2 = 1 : CoeffCom.nn2 = 2
        Dim calc As New SuccsCal3
        calc.Result1()
        For day As Integer = 1 To days
            CoeffCom.Nichi = day
            For k As Integer = 1 To 24
                CoeffCom.Cm(0, k) = 28 + 4 * Math.Sin(k / 4) : CoeffCom.OHumid(k) = 15
                CoeffCom.Cm(1, k) = 27 : CoeffCom.Cim(1, k) = 26 : CoeffCom.RH(1, k) = 55
                CoeffCom.Cm(2, k) = 29 : CoeffCom.Cim(2, k) = 28 : CoeffCom.RH(2, k) = 60
                CoeffCom.Cwt(1, k) = 30 : CoeffCom.RSH(1, k) = -3000 : CoeffCom.RLH(1, k) = -800
                CoeffCom.tSl(k) = 500 : CoeffCom.tSW(k) = 1000
            Next k
            calc.result2()
        Next day
    End Sub

    ' Paints SuccsPost2's chart into a bitmap through its Paint handler and counts the pixels of
    ' room 1's colour.
    Private Function PaintChart() As Integer
        Dim chart = Application.OpenForms.OfType(Of SuccsPost2)().Single()
        Dim paint = GetType(SuccsPost2).GetMethod("PictureBox1_Paint", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim count As Integer = 0
        Using bmp As New Drawing.Bitmap(chart.PictureBox1.Width, chart.PictureBox1.Height), g = Drawing.Graphics.FromImage(bmp)
            g.Clear(Drawing.Color.White)
            paint.Invoke(chart, {chart.PictureBox1, New PaintEventArgs(g, New Drawing.Rectangle(0, 0, bmp.Width, bmp.Height))})
            For x = 0 To bmp.Width - 1
                For y = 0 To bmp.Height - 1
                    If bmp.GetPixel(x, y).ToArgb() = CoeffCom.colorx(1).ToArgb() Then count += 1
                Next y
            Next x
        End Using
        chart.Close()
        Return count
    End Function

    <Fact>
    Public Sub PeriodicAndPeriodFilesAreDrawn()
        InExeDir()
        Dim menu As New Succsmenu
        menu.Show()
        For Each hasps In {"周期計算", "期間計算"}
            WriteResults(hasps, 4)
            CoeffCom.JTo = 2
            Dim settings As New SuccsPost1
            settings.Show()
            Application.DoEvents()
            ' The period file runs from 12/30 over the year end; the whole of a short file is offered.
            If hasps = "期間計算" Then Assert.Equal("1/2", settings.TextBox3.Text & "/" & settings.TextBox4.Text)
            settings.Button1.PerformClick()
            Assert.True(PaintChart() > 0)
        Next
        Assert.Equal(364, CoeffCom.Mstartday) : Assert.Equal(367, CoeffCom.Mendday)
        Assert.Equal(12, CoeffCom.m3) : Assert.Equal(31, CoeffCom.n3)
        menu.Close()
    End Sub
End Class
