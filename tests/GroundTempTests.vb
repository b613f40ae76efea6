' CoeffCom.GroundTemp, which period runs call every day for grounded rooms.
Public Class GroundTempTests
    <Fact>
    Public Sub SecondNodeFollowsItsOwnEntrysShtr()
        CoeffCom.Ngn = 1 : CoeffCom.Ichi(1) = "一階" : CoeffCom.Rmd(1) = 1.5 : CoeffCom.Spe(1) = 2000
        CoeffCom.Nregn = 1 : CoeffCom.TmpA(1) = 30 : CoeffCom.TmpB(1) = 0
        CoeffCom.TmpC(1) = 28 : CoeffCom.TmpD(1) = 2 : CoeffCom.TmpC(2) = 28 : CoeffCom.TmpD(2) = 2
        CoeffCom.Shtr(2) = 0
        CoeffCom.Shtr(1) = 0 : CoeffCom.GroundTemp(8, 1)
        Dim without As Single = CoeffCom.Etmp(2)
        CoeffCom.Shtr(1) = 100 : CoeffCom.GroundTemp(8, 1)
        ' Node 2 of entry 1 adds 0.18·Shtr(1).
        Assert.Equal(18.0, CoeffCom.Etmp(2) - without, 3)
    End Sub
End Class
