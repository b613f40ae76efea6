''' <summary>
''' Loading Succsmenu fills CoeffCom.Ndays; index 3 must hold 59 and index 13 hold 365.
''' </summary>
Public Class SuccsmenuTests
    <Fact>
    Public Sub LoadSetsTheCalendar()
        InExeDir()
        Dim f As New Succsmenu
        f.Show()
        Application.DoEvents()
        Assert.Equal(59, CoeffCom.Ndays(3))
        Assert.Equal(365, CoeffCom.Ndays(13))
        f.Close()
    End Sub
End Class
