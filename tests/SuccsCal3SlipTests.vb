' Jobs that rest on the lines mended in issue 12.
Public Class SuccsCal3SlipTests
    ' CoeffCom.GroundTemp, which period runs call every day for grounded rooms.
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

    ' The sample building with its second room held at the first room's temperature and
    ' humidity: the room gets a latent load in the working hours.
    <Fact>
    Public Sub SecondRoomGetsALatentLoad()
        Dim f As New Calc2
        CalcRunTests.Run(f, f.Button3, f.Button1, 5, Sub()
                                                          CoeffCom.JTs(2) = 0
                                                          For m = 1 To 6
                                                              For h = 0 To 24
                                                                  CoeffCom.Temp(2, m, h) = CoeffCom.Temp(1, m, h)
                                                                  CoeffCom.RHum(2, m, h) = CoeffCom.RHum(1, m, h)
                                                              Next h
                                                          Next m
                                                      End Sub)
        Assert.NotEqual(0.0F, CoeffCom.RLH(2, 12))
    End Sub
End Class
