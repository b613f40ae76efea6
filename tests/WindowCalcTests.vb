''' <summary>
''' Opens the window calculator on a temporary copy of the window code file, edits the glass share
''' of the first type, saves, and reopens it to check that the edit and its U-value are read back.
''' </summary>
Public Class WindowCalcTests
    <Fact>
    Public Sub ComputesRecomputesAndKeepsAnEditedType()
        ' windowCalc works on a copy of the shipped 窓コード.txt, so 保存 leaves that file alone.
        InExeDir()
        Dim shipped As String = CoeffCom.Gnfile
        CoeffCom.Gnfile = Path.GetTempFileName()
        File.Copy(shipped, CoeffCom.Gnfile, True)
        Dim f As New windowCalc
        f.Show()
        Application.DoEvents()
        ' 単板ガラス: glass 6.0 W/m2K and 0.88, aluminium frame 6.5 W/m2K, glass share 0.8.
        Assert.Equal("単板ガラス", CoeffCom.Window(1))
        Assert.Equal(6.1, CoeffCom.WUval(1), 3)
        Assert.Equal("6.10", f.DataGridView1(8, 0).Value)
        Assert.Equal("0.70", f.DataGridView1(9, 0).Value)
        ' Column 7 is the glass share: U = 0.7 × 6.0 + 0.3 × 6.5 = 6.15 and column 9 = 0.88 × 0.7
        ' = 0.62, against 6.10 and 0.70 at 0.8.
        f.DataGridView1(7, 0).Value = "0.7"
        Assert.Equal(6.15, CoeffCom.WUval(1), 3)
        Assert.Equal("0.62", f.DataGridView1(9, 0).Value)
        Answering(Sub() f.Button1.PerformClick())
        f.Close()
        f = New windowCalc
        f.Show()
        Application.DoEvents()
        Assert.Equal(0.7, CoeffCom.GRval(1), 3)
        Assert.Equal("6.15", f.DataGridView1(8, 0).Value)
        Assert.Equal("単板ガラス", f.DataGridView1(1, 0).Value)
        Assert.Equal(4, f.DataGridView1.RowCount)
        f.Close()
        File.Delete(CoeffCom.Gnfile)
        CoeffCom.Gnfile = shipped
    End Sub
End Class
