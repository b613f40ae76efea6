Public Class Calc7Tests
    ' 標準気象データ期間計算 > hasH気象データ: Calc7's 設定 over 2–4 January of the sample hasH file
    ' writes one block of 24 hourly rows per day, each headed by that day's date in the file.
    <Fact>
    Public Sub PeriodRunWritesADayBlockPerDateOfTheFile()
        Dim f As New Calc7
        CalcRunTests.Run(f, f.Button1, f.Button3, 3, Sub()
                                                         f.TextBox7.Text = "1" : f.TextBox8.Text = "2"
                                                         f.TextBox9.Text = "1" : f.TextBox10.Text = "4"
                                                     End Sub)
        Assert.Equal(5, JTo)
        Dim heads = File.ReadAllLines(Fy).Where(Function(l) l.StartsWith(""" 1/")).ToArray()
        Assert.Equal({""" 1/ 2""", """ 1/ 3""", """ 1/ 4"""}, heads.Select(Function(l) l.Split(","c)(0)))
    End Sub
End Class
