' The chart path: a run of the sample building, SuccsPost1's settings, SuccsPost2's chart.
Public Class GraphTests
    ' Paints SuccsPost2's chart into a bitmap through its Paint handler and returns the pixels of
    ' colorx(c), room c's colour.
    Private Function PaintChart(Optional ByVal c As Integer = 1) As HashSet(Of Drawing.Point)
        Dim chart = Application.OpenForms.OfType(Of SuccsPost2)().Single()
        Dim paint = GetType(SuccsPost2).GetMethod("PictureBox1_Paint", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim points As New HashSet(Of Drawing.Point)
        Using bmp As New Drawing.Bitmap(chart.PictureBox1.Width, chart.PictureBox1.Height), g = Drawing.Graphics.FromImage(bmp)
            g.Clear(Drawing.Color.White)
            paint.Invoke(chart, {chart.PictureBox1, New PaintEventArgs(g, New Drawing.Rectangle(0, 0, bmp.Width, bmp.Height))})
            For x = 0 To bmp.Width - 1
                For y = 0 To bmp.Height - 1
                    If bmp.GetPixel(x, y).ToArgb() = CoeffCom.colorx(c).ToArgb() Then points.Add(New Drawing.Point(x, y))
                Next y
            Next x
        End Using
        chart.Close()
        Return points
    End Function

    ' Draws 事務室 (and, with surface, its 南壁) alone with temperature j1 on scale j6 and returns
    ' the pixels of colorx(c).
    Private Function OfficeChart(ByVal j1 As String, ByVal j6 As String, ByVal c As Integer, Optional ByVal surface As Boolean = False) As HashSet(Of Drawing.Point)
        Dim settings As New SuccsPost1
        settings.Show()
        settings.CheckedListBox1.SetItemChecked(0, False) : settings.CheckedListBox1.SetItemChecked(2, False)
        settings.CheckedListBox2.SetItemChecked(0, surface)
        settings.ListBox1.SelectedItem = j1 : settings.ListBox4.SelectedItem = j6
        settings.Button1.PerformClick()
        Return PaintChart(c)
    End Function

    ' 空気+環境 draws the environment temperature dotted; its dots lie on the line 環境 draws.
    <Theory>
    <InlineData("季節")>
    <InlineData("中温")>
    Public Sub DottedEnvironmentLineFollowsTheEnvironmentLine(ByVal scale As String)
        Dim f As New Calc2
        CalcRunTests.Run(f, f.Button3, f.Button1, 5, Sub()
                                                     End Sub)
        Dim solid = OfficeChart("環境", scale, 1)
        Dim dotted = OfficeChart("空気+環境", scale, 1 + CoeffCom.Nsitu)
        Assert.NotEmpty(dotted) : Assert.Subset(solid, dotted)
    End Sub

    ' 季節 draws heating at y = 160 - 4t, 中温 at y = 280 - 8t: a wall's highest point on the chart
    ' moves from y to 2y - 40.
    <Fact>
    Public Sub SurfaceLineTakesTheChosenScale()
        Dim f As New Calc2
        CalcRunTests.Run(f, f.Button3, f.Button1, 5, Sub()
                                                     End Sub)
        Dim top = Function(scale As String) OfficeChart("環境", scale, 1 + CoeffCom.Nsitu, True).Where(Function(p) p.X >= 150).Min(Function(p) p.Y)
        Assert.InRange(top("中温") - (2 * top("季節") - 40), -3, 3)
    End Sub

    <Fact>
    Public Sub PeriodicAndPeriodFilesAreDrawn()
        ' The menu's Load sets the calendar Ndays.
        Dim menu As New Succsmenu
        menu.Show()
        For Each periodRun In {False, True}
            If periodRun Then
                Dim f As New Calc6
                CalcRunTests.Run(f, f.Button1, f.Button3, 7, Sub()
                                                                 f.TextBox7.Text = "1" : f.TextBox8.Text = "1"
                                                                 f.TextBox9.Text = "1" : f.TextBox10.Text = "7"
                                                                 ' Without outdoor air the rows still end in OSH, OLH, tSl, tSW.
                                                                 CoeffCom.Jex = 0
                                                             End Sub)
            Else
                Dim f As New Calc2
                CalcRunTests.Run(f, f.Button3, f.Button1, 5, Sub()
                                                             End Sub)
            End If
            ' As SuccsCal3's グラフ描画 does; a short file is offered whole.
            Dim settings As New SuccsPost1
            settings.Show()
            If periodRun Then
                Assert.Equal("1/1-1/7", settings.TextBox1.Text & "/" & settings.TextBox2.Text & "-" & settings.TextBox3.Text & "/" & settings.TextBox4.Text)
            Else
                Assert.Equal("1-5", settings.TextBox2.Text & "-" & settings.TextBox4.Text)
            End If
            settings.Button1.PerformClick()
            Assert.NotEmpty(PaintChart())
        Next
        Assert.Equal(1, CoeffCom.Mstartday) : Assert.Equal(7, CoeffCom.Mendday)
        Assert.Equal(1, CoeffCom.m3) : Assert.Equal(4, CoeffCom.n3)
        menu.Close()
    End Sub
End Class
