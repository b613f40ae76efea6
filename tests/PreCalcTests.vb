' CoeffCom.PreCalc, which every calculation runs first, on the sample building with one change.
Public Class PreCalcTests
    Private Sub Sample()
        Dim d As String = CalcRunTests.SampleCopy()
        CoeffCom.DfileInput(CoeffCom.Fm)
        CoeffCom.Fw = Path.Combine(d, "sample.wal")
    End Sub

    ' Two windows take nodes 11 and 12 (after 2 rooms, 6 directions and a ground entry); the
    ' rows of the walls after them must not overwrite their direction, 南 (3).
    <Fact>
    Public Sub EachWindowNodeKeepsItsDirection()
        Sample()
        CoeffCom.Nwindow(1) = 2
        For c As Integer = 1 To 17
            CoeffCom.Dwindow(1, c, 2) = CoeffCom.Dwindow(1, c, 1)
        Next
        CoeffCom.PreCalc()
        Assert.Equal({3.0F, 3.0F}, {CoeffCom.NDw(11), CoeffCom.NDw(12)})
    End Sub

    ' A blank pane count is one pane, in the window's row and where the wall subtracts it
    ' (2.7 × 6 − 1.8 × 2.7); a neighbour name that is no room adds no row for a room.
    <Fact>
    Public Sub WindowFieldsAreReadAsInTheWindowsRow()
        Sample()
        CoeffCom.Dwindow(1, 5, 1) = ""
        CoeffCom.Dwindow(1, 7, 1) = "物置"
        CoeffCom.PreCalc()
        Dim rows = Enumerable.Range(1, CoeffCom.kabe)
        Assert.Equal(11.34F, CoeffCom.Sw(rows.First(Function(k) CoeffCom.Kind(k) = 2)), 3)
        Assert.True(rows.All(Function(k) CoeffCom.No(k) <= CoeffCom.Nsitu))
    End Sub
End Class
