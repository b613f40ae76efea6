' The data screens driven as a user drives them: OperationDat's room type, HeatgainDat's block
' copy and the last room's VentilationDat.
Public Class DataScreenTests
    Private Sub OneRoom()
        InExeDir()
        CoeffCom.Nsitu = 1 : CoeffCom.Nrm = 1
        CoeffCom.RN(0) = "外気" : CoeffCom.RN(1) = "居間"
    End Sub

    ' 非調整室 locks both grids; 温度のみ調整室 after it opens the temperature columns again.
    <Fact>
    Public Sub TemperatureOnlyAfterUncontrolledTakesTemperatures()
        OneRoom()
        CoeffCom.JTs(1) = 0
        Dim o As New OperationDat
        o.Show()
        o.CheckedListBox1.SelectedIndex = 1
        o.CheckedListBox1.SelectedIndex = 2
        For Each g As DataGridView In {o.DataGridView1, o.DataGridView2}
            Assert.False(g.Columns(1).ReadOnly Or g.Columns(3).ReadOnly Or g.Columns(5).ReadOnly)
            Assert.True(g.Columns(2).ReadOnly)
        Next
        o.Close()
    End Sub

    ' In a blank column 1 but 90 on row 8, press on row 8 and release on row 12 at y within that
    ' row's cell, then 下方向のコピー: rows 8 to 12 get 90, row 13 keeps its blank.
    Private Sub CopyDown(ByVal g As Integer, ByVal y As Func(Of Drawing.Rectangle, Integer))
        OneRoom()
        Dim h As New HeatgainDat
        h.Show()
        Dim grid As DataGridView = If(g = 2, h.DataGridView2, h.DataGridView3)
        For i As Integer = 0 To 23
            grid(1, i).Value = If(i = 8, "90", "")
        Next
        Dim r As Drawing.Rectangle = grid.GetCellDisplayRectangle(1, 8, False)
        Mouse(h, g, "MouseDown", r.X + 5, r.Y + 10)
        r = grid.GetCellDisplayRectangle(1, 12, False)
        Mouse(h, g, "Mouseclick", r.X + 5, y(r))
        h.Button4.PerformClick()
        For i As Integer = 8 To 12
            Assert.Equal(90.0F, grid(1, i).Value)
        Next
        Assert.Equal("", grid(1, 13).Value)
        h.Close()
    End Sub

    Private Sub Mouse(ByVal h As HeatgainDat, ByVal g As Integer, ByVal handler As String, ByVal x As Integer, ByVal y As Integer)
        Dim m As Reflection.MethodInfo = GetType(HeatgainDat).GetMethod("DataGridView" & g & "_" & handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        m.Invoke(h, New Object() {Nothing, New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ' Grid 2's header is taller than grid 1's: release at the foot of the cell.
    <Fact>
    Public Sub CopyDownEndsOnTheReleasedRowOfGrid2()
        CopyDown(2, Function(r) r.Bottom - 2)
    End Sub

    ' Grid 3's header is lower than grid 1's: release at the top of the cell.
    <Fact>
    Public Sub CopyDownEndsOnTheReleasedRowOfGrid3()
        CopyDown(3, Function(r) r.Y + 1)
    End Sub

    ' On the last room, 次の室へ asks to save; No keeps the screen open.
    <Fact>
    Public Sub LastRoomNoToSaveKeepsTheScreen()
        OneRoom()
        Dim v As New VentilationDat
        v.Show()
        Answering(Sub() v.Button1.PerformClick(), cancel:=True)
        Assert.False(v.IsDisposed)
        v.Close()
    End Sub
End Class
