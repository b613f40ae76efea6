' The chart path: a run of the sample building, SuccsPost1's settings, SuccsPost2's chart.
Public Class GraphTests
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
            Assert.True(PaintChart() > 0)
        Next
        Assert.Equal(1, CoeffCom.Mstartday) : Assert.Equal(7, CoeffCom.Mendday)
        Assert.Equal(1, CoeffCom.m3) : Assert.Equal(4, CoeffCom.n3)
        menu.Close()
    End Sub
End Class
