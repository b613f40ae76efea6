' CoeffCom.GroundTemp and the latent loads of SuccsCal3's runs on the sample building.
Public Class SuccsCal3Tests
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

    ' With flows as given (JBldg 1) the first ventilation link is in air changes, as the sensible
    ' balance takes it: 0.3 of 事務室's 81 m³ held at 40 % against the outdoor air adds about
    ' 700 × 24.3 × 0.0053 = 90 W of latent load at noon. The room's gains are set to 0, so that
    ' it is heated.
    <Fact>
    Public Sub FirstVentilationLinkIsInAirChangesForTheLatentLoad()
        Dim noon(1) As Single
        For Each v As Integer In {0, 1}
            Dim f As New Calc2
            CalcRunTests.Run(f, f.Button3, f.Button1, 5, Sub()
                                                              CoeffCom.JBldg = 1
                                                              For h = 1 To 24
                                                                  CoeffCom.DVent(1, 1, h) = If(v = 0, "0", "0.3")
                                                                  CoeffCom.Dlight(1, 1, h) = 0 : CoeffCom.Dhuman(1, 1, h) = 0 : CoeffCom.Dapara(1, 1, h) = 0
                                                              Next h
                                                          End Sub)
            noon(v) = CoeffCom.RLH(1, 12)
        Next
        Assert.InRange(noon(1) - noon(0), 80.0F, 100.0F)
    End Sub
End Class
