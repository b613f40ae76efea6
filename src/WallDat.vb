''' <summary>
''' Room Nrm's walls (Dwall) and partitions (Dpart). Nrm is kept as RoomDat left it. The grids
''' are built and read with RoomDat's shared Subs.
''' </summary>
Public Class WallDat

    Private Sub WallDatdisp()
        ' As RoomDat: stored rows are shown only for a loaded data file (dummy7 set).
        If dummy7 <> "" Then
            RoomDat.TableDisp(DataGridView1, Dwall, Nwall(Nrm))
            RoomDat.TableDisp(DataGridView2, Dpart, Npart(Nrm))
        End If
    End Sub

    '設定用サブ関数
    Private Sub WallDatset()
        ' Column 6 of a wall and column 5 of a partition are the output surface names.
        Nwall(Nrm) = RoomDat.TableSet(DataGridView1, Dwall, 6)
        Npart(Nrm) = RoomDat.TableSet(DataGridView2, Dpart, 5)
    End Sub

    Private Sub WallDat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim hdr1() As String = {"番号", "方位・|接地部位", "構造コード", "高さ(m)", "巾(m)", "窓番号", "出力面名"}
        Dim wd1() As Integer = {40, 90, 70, 55, 55, 65, 80}
        Dim hdr2() As String = {"番号", "隣室名", "構造コード", "高さ(m)", "巾(m)", "出力面名"}
        Dim wd2() As Integer = {40, 90, 70, 55, 55, 80}
        Dim lists1(6), lists2(5) As List(Of String)

        'タイトル
        Label1.Text = RN(Nrm) & " 室の壁・間仕切りデータの入力"

        ' A wall faces a direction, or is a part of this room's ground entry (BuildingDat).
        lists1(1) = New List(Of String)
        For i = 1 To Ndc
            lists1(1).Add(Direct(i))
        Next
        lists1(1).AddRange(New String() {"床中央", "床端部", "床", "壁"})
        ' The room's own name makes the partition its internal mass.
        lists2(1) = New List(Of String)
        For i = 1 To Nsitu
            lists2(1).Add(RN(i))
        Next
        RoomDat.GridDef(DataGridView1, hdr1, wd1, 8, lists1)
        RoomDat.GridDef(DataGridView2, hdr2, wd2, 12, lists2)

        WallDatdisp()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        WallDatset()
        Dim frm As New OperationDat()
        frm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stores, then goes back to RoomDat for the same room: Nrm steps back one, since RoomDat's
    ''' Load advances it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        WallDatset()
        Nrm = Nrm - 1
        Dim frm As New RoomDat()
        frm.Show()
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'メニュー
        Dim frm As New Succsmenu()
        frm.Show()
        Me.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        WallDatset()
        RoomDat.FileSaveAsk(Me)
    End Sub
End Class
