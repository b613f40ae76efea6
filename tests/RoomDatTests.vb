''' <summary>
''' Drives the room and wall entry forms by pressing their buttons, then checks what they write into
''' CoeffCom's room arrays and which form opens next. TwoRooms gives the forms an outdoor name, two
''' rooms and three directions to match against. Rows types strings into a grid. The forms share
''' CoeffCom.Nrm as the current room, which showing RoomDat and pressing 戻る change.
''' </summary>
Public Class RoomDatTests
    Private Sub TwoRooms(ByVal loaded As String)
        InExeDir()
        CoeffCom.dummy7 = loaded
        CoeffCom.Nsitu = 2
        CoeffCom.RN(0) = "外気" : CoeffCom.RN(1) = "居間" : CoeffCom.RN(2) = "寝室"
        CoeffCom.Ndc = 3
        CoeffCom.Direct(1) = "日陰" : CoeffCom.Direct(2) = "南" : CoeffCom.Direct(3) = "北"
    End Sub

    ''' <summary>
    ''' Row k of r goes to grid row k and value j to column j + 1, so column 0 keeps what the form
    ''' put there; a short row fills only its first cells.
    ''' </summary>
    Private Sub Rows(ByVal dg As DataGridView, ByVal ParamArray r()() As String)
        Dim k, j As Integer
        For k = 0 To r.Length - 1
            For j = 0 To r(k).Length - 1
                dg(j + 1, k).Value = r(k)(j)
            Next
        Next
    End Sub

    ' One room entered through RoomDat and WallDat; 設定 on each stores what PreCalc reads.
    <Fact>
    Public Sub SetStoresTheRoomThatPreCalcReads()
        TwoRooms("")
        ' Starting from 0, showing RoomDat advances Nrm to room 1.
        CoeffCom.Nrm = 0
        Dim r As New RoomDat
        r.Show()
        Assert.Equal(1, CoeffCom.Nrm)
        r.TextBox1.Text = "20" : r.TextBox2.Text = "2.4" : r.TextBox3.Text = "3.5"
        r.TextBox4.Text = "18" : r.TextBox5.Text = "6"
        ' The blank row 2 ends the window list, so row 3 is not counted.
        Rows(r.DataGridView1, _
            New String() {"南", "1", "1.5", "2", "1", "12", "", "0.5", "3", "0.3", "0", "1", "", "4.65", "0.79", "0.3", "2.0"}, _
            New String() {""}, _
            New String() {"北", "1", "1", "1", "1", "12"})
        ' 設定 stores the room and opens WallDat, looked up by name in OpenForms; Nrm stays at 1
        ' because the walls belong to the same room.
        r.Button1.PerformClick()
        Dim w As WallDat = Application.OpenForms("WallDat")
        Assert.Equal(1, CoeffCom.Nrm)
        Rows(w.DataGridView1, New String() {"南", "3", "2.4", "5", "1", "南壁"}, New String() {"床", "8", "4", "5", "+", ""})
        Rows(w.DataGridView2, New String() {"寝室", "5", "2.4", "4", ""}, New String() {"居間", "7", "1", "20", "家具"})
        w.Button1.PerformClick()
        Dim o As Form = Application.OpenForms("OperationDat")
        Assert.NotNull(o)
        o.Close()

        ' A blank neighbour (column 7) is stored as RN(0), the outdoor name, while the other blank
        ' fields of windows, walls and partitions are stored as "-".
        Assert.Equal(1, CoeffCom.Nrm)
        Assert.Equal(New Single() {20, 2.4, 3.5}, New Single() {CoeffCom.Sf(1), CoeffCom.Hc(1), CoeffCom.QQ(1)})
        Assert.Equal(18, CoeffCom.mpm(1))
        Assert.Equal(6, CoeffCom.mam(1))
        Assert.Equal(1, CoeffCom.Nwindow(1))
        Assert.Equal("南", CoeffCom.Dwindow(1, 1, 1))
        Assert.Equal("12", CoeffCom.Dwindow(1, 6, 1))
        Assert.Equal("外気", CoeffCom.Dwindow(1, 7, 1))
        Assert.Equal("-", CoeffCom.Dwindow(1, 13, 1))
        Assert.Equal("2.0", CoeffCom.Dwindow(1, 17, 1))
        Assert.Equal(2, CoeffCom.Nwall(1))
        Assert.Equal("1", CoeffCom.Dwall(1, 5, 1))
        Assert.Equal("南壁", CoeffCom.Dwall(1, 6, 1))
        Assert.Equal("床", CoeffCom.Dwall(1, 1, 2))
        Assert.Equal("-", CoeffCom.Dwall(1, 6, 2))
        Assert.Equal(2, CoeffCom.Npart(1))
        Assert.Equal("寝室", CoeffCom.Dpart(1, 1, 1))
        Assert.Equal("-", CoeffCom.Dpart(1, 5, 1))
        Assert.Equal("20", CoeffCom.Dpart(1, 4, 2))
    End Sub

    ' 戻る: WallDat goes back to RoomDat for the same room (shown from the store with dummy7 set),
    ' and RoomDat of room 2 goes back to room 1's VentilationDat.
    <Fact>
    Public Sub BackKeepsTheRoomThenStepsToThePreviousRoom()
        ' Room 2 is current with a stored area and one north window, so the refilled RoomDat can
        ' be checked against these values.
        TwoRooms("loaded")
        CoeffCom.Nrm = 2
        CoeffCom.Sf(2) = 30
        CoeffCom.Nwindow(2) = 1
        CoeffCom.Dwindow(2, 1, 1) = "北"
        Dim w As New WallDat
        w.Show()
        w.Button2.PerformClick()
        Dim r As RoomDat = Application.OpenForms("RoomDat")
        Assert.Equal(2, CoeffCom.Nrm)
        Assert.Equal("30", r.TextBox1.Text)
        Assert.Equal("北", r.DataGridView1(1, 0).Value)
        r.Button2.PerformClick()
        Dim v As Form = Application.OpenForms("VentilationDat")
        Assert.NotNull(v)
        Assert.Equal(1, CoeffCom.Nrm)
        v.Close()
    End Sub
End Class
