' The building data file (.dat) and its wall file (.wal): CoeffCom.DfileOut and DfileInput.
Public Class DfileTests
    ''' <summary>
    ''' The GUID's "N" form is 32 hex digits with no hyphens. xUnit builds a new instance for each
    ''' test, so each test gets its own folder.
    ''' </summary>
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "dfiletest" & Guid.NewGuid().ToString("N"))

    ' Two rooms with windows, walls (one on the ground entry, one code written "2-1"),
    ' partitions and ventilation; a library of codes 1, 2, 3 and 7 written by InputWallData.
    Private Sub Building(ByVal partCode As String)
        Directory.CreateDirectory(Dir)
        CoeffCom.Wnfile = Path.Combine(Dir, "lib.txt")
        ' Code 7 goes into the library but no part of the building uses it, so its absence from
        ' the .wal shows that only the codes in use are copied.
        For Each c As Integer In {1, 2, 3, 7}
            For m As Integer = 0 To 10
                CoeffCom.IDname(c, 0, m) = m : CoeffCom.WDname(c, m) = "材料" & m : CoeffCom.IDname(c, 1, m) = 10 * m
                For j As Integer = 0 To 3
                    ' Layer m of code c gets c·10 + j + m/4 in column j. For example, code 3,
                    ' layer 2 gives 30.5 in column 0 and 33.5 in column 3, which are the AX and AB
                    ' values checked after Component1.
                    CoeffCom.WDkato(c, j, m) = c * 10 + j + m / 4
                Next
            Next
            CoeffCom.InputWallData(c, CoeffCom.Wnfile)
        Next
        CoeffCom.Bldg = "試験棟" : CoeffCom.Nsitu = 2 : CoeffCom.tSf = 60.5
        CoeffCom.Jclas = 1 : CoeffCom.JBldg = 0 : CoeffCom.Jex = 2
        CoeffCom.Ndc = 5
        For m As Integer = 1 To 5
            ' The azimuths run −90, 0, 90, 180, 270.
            CoeffCom.Direct(m) = "方位" & m : CoeffCom.Av(m) = 90 * m - 180 : CoeffCom.Sita(m) = 90
        Next
        CoeffCom.RN(0) = "外気" : CoeffCom.RN(1) = "居間" : CoeffCom.RN(2) = "寝室"
        CoeffCom.Ngn = 1
        CoeffCom.Ground(1) = "居間" : CoeffCom.Ichi(1) = "一階" : CoeffCom.Soil(1) = "ローム"
        CoeffCom.Depth(1) = 0.5 : CoeffCom.Shtr(1) = 1.25 : CoeffCom.Rmd(1) = 1.5 : CoeffCom.Spe(1) = 2500
        For r As Integer = 1 To 2
            CoeffCom.Sf(r) = 20 + r : CoeffCom.Hc(r) = 2.5 : CoeffCom.QQ(r) = 3.5 : CoeffCom.mpm(r) = 7 : CoeffCom.mam(r) = 19
            CoeffCom.Nwindow(r) = 1 : CoeffCom.Nwall(r) = 2 : CoeffCom.Npart(r) = 1
            For c As Integer = 1 To 17
                ' Each window column c of room r holds r·100 + c (room 2, column 5 is "205"). This
                ' is overwritten just below where a code or a blank is needed.
                CoeffCom.Dwindow(r, c, 1) = CStr(r * 100 + c)
            Next
            ' Column 6 is the library code 1. Column 13 is left Nothing and is expected to come
            ' back as "".
            CoeffCom.Dwindow(r, 6, 1) = "1" : CoeffCom.Dwindow(r, 13, 1) = Nothing
            For c As Integer = 1 To 6
                CoeffCom.Dwall(r, c, 1) = "壁" & c : CoeffCom.Dwall(r, c, 2) = "-"
            Next
            ' Wall 2 gets library code 2, and its second row holds "2-1", which must survive the
            ' load unchanged.
            CoeffCom.Dwall(r, 2, 1) = "2" : CoeffCom.Dwall(r, 1, 2) = "床" : CoeffCom.Dwall(r, 2, 2) = "2-1"
            For c As Integer = 1 To 5
                CoeffCom.Dpart(r, c, 1) = "仕切" & c
            Next
            ' Room 2's second partition takes partCode: "3" is in the library, "5" is not.
            CoeffCom.Dpart(r, 2, 1) = If(r = 2, partCode, "3")
            CoeffCom.JTs(r) = r : CoeffCom.JHs(r) = 1
            CoeffCom.Light(r) = 15 : CoeffCom.Ratio(r) = 0.8 : CoeffCom.Klight(r) = 2
            CoeffCom.Human(r) = 0.2 : CoeffCom.Kwork(r) = 3 : CoeffCom.Wsensi(r) = 10
            For h As Integer = 1 To 24
                For j As Integer = 1 To 6
                    ' Temp(r, j, h) = 20 + j + h/8. Room 2, column 3, hour 24 gives 20 + 3 + 3 =
                    ' 26, as asserted after loading.
                    CoeffCom.Temp(r, j, h) = 20 + j + h / 8 : CoeffCom.RHum(r, j, h) = 40 + j
                Next
                For j As Integer = 1 To 3
                    CoeffCom.Dlight(r, j, h) = h : CoeffCom.Dhuman(r, j, h) = j * 10 : CoeffCom.Dapara(r, j, h) = r + j
                Next
            Next
            For h As Integer = 0 To 24
                For j As Integer = 1 To 15
                    ' DVent runs from hour 0 and holds j + h, with column 4 left Nothing. Room 2,
                    ' column 15, hour 24 gives "39".
                    CoeffCom.DVent(r, j, h) = If(j = 4, Nothing, CStr(j + h))
                Next
            Next
        Next
    End Sub

    Private Sub Clear()
        CoeffCom.Bldg = "" : CoeffCom.Nsitu = 0 : CoeffCom.tSf = 0 : CoeffCom.Jclas = 0 : CoeffCom.JBldg = 0
        ' dummy7 is emptied so that the NotEqual check after loading shows that the load assigned
        ' it.
        CoeffCom.Jex = 0 : CoeffCom.Ndc = 0 : CoeffCom.Ngn = 0 : CoeffCom.dummy7 = ""
        For Each a As Array In New Array() {CoeffCom.Direct, CoeffCom.Av, CoeffCom.Sita, CoeffCom.RN, CoeffCom.Ground,
            CoeffCom.Ichi, CoeffCom.Soil, CoeffCom.Depth, CoeffCom.Shtr, CoeffCom.Rmd, CoeffCom.Spe, CoeffCom.Sf,
            CoeffCom.Hc, CoeffCom.QQ, CoeffCom.mpm, CoeffCom.mam, CoeffCom.Nwindow, CoeffCom.Dwindow, CoeffCom.Nwall,
            CoeffCom.Dwall, CoeffCom.Npart, CoeffCom.Dpart, CoeffCom.JTs, CoeffCom.JHs, CoeffCom.Temp, CoeffCom.RHum,
            CoeffCom.Light, CoeffCom.Ratio, CoeffCom.Klight, CoeffCom.Human, CoeffCom.Kwork, CoeffCom.Wsensi,
            CoeffCom.Dlight, CoeffCom.Dhuman, CoeffCom.Dapara, CoeffCom.DVent}
            ' Array.Clear handles any rank: it zeroes the numeric arrays and sets the string
            ' arrays to Nothing.
            Array.Clear(a, 0, a.Length)
        Next
    End Sub

    ' Codes heading the .wal records (each record is the code line and 22 rows).
    Private Function WalCodes() As String
        Dim lines = File.ReadAllLines(CoeffCom.Fw)
        Return String.Join(" ", Enumerable.Range(0, lines.Length \ 23).Select(Function(i) lines(23 * i)))
    End Function

    ' Saved through ファイルへ保存 and loaded through ファイル読み込み after clearing, the
    ' building writes back the same file; the .wal holds codes 1, 2, 3 once each, as in the library.
    <Fact>
    Public Sub SaveAndLoadRestoreTheBuilding()
        InExeDir()
        ' Building points the shared Wnfile at the temporary library, so the Finally block puts
        ' the old path back for the other tests.
        Dim keep = CoeffCom.Wnfile
        Try
            Building("3")
            CoeffCom.Fm = Path.Combine(Dir, "b.dat")
            Answering(Sub() Call New SuccsFileSave().Show())
            ' The save derives the .wal path from Fm by swapping the extension.
            Assert.Equal(Path.Combine(Dir, "b.wal"), CoeffCom.Fw)
            Clear()
            Answering(Sub() Call New SuccsFileOpen().Show())
            Assert.NotEqual("", CoeffCom.dummy7)
            Assert.Equal("寝室", CoeffCom.RN(2))
            Assert.Equal("", CoeffCom.Dwindow(1, 13, 1))
            Assert.Equal("2-1", CoeffCom.Dwall(2, 2, 2))
            Assert.Equal(2500.0F, CoeffCom.Spe(1))
            Assert.Equal(26.0F, CoeffCom.Temp(2, 3, 24))
            Assert.Equal("39", CoeffCom.DVent(2, 15, 24))
            CoeffCom.DfileOut(Path.Combine(Dir, "c.dat"), Path.Combine(Dir, "c.wal"))
            ' Identical text from a second DfileOut shows that the save and load lost nothing the
            ' .dat holds.
            Assert.Equal(File.ReadAllText(CoeffCom.Fm), File.ReadAllText(Path.Combine(Dir, "c.dat")))

            Assert.Equal("1 2 3", WalCodes())
            For Each c As Integer In {1, 2, 3}
                ' Fw still names b.wal from the save, so Component1 reads code c from the
                ' building's own wall file.
                CoeffCom.Component1(c, 0)
                For m As Integer = 0 To 10
                    Assert.Equal(c * 10 + m / 4.0F, CoeffCom.AX(m))
                    Assert.Equal(c * 10 + 3 + m / 4.0F, CoeffCom.AB(m))
                Next
            Next
        Finally
            CoeffCom.Wnfile = keep
            Directory.Delete(Dir, True)
        End Try
    End Sub

    ' A code the library lacks is reported with a MsgBox and not written to the .wal.
    <Fact>
    Public Sub MissingCodeIsReported()
        InExeDir()
        Dim keep = CoeffCom.Wnfile
        Dim seen As String = ""
        ' The MsgBox blocks during DfileOut, so a 50 ms timer records the title of whatever modal
        ' form is open.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal Then seen = f.Text
                               Next
                           End Sub
        Try
            Building("5")
            ' DfileOut is called directly here, so Fw is set by hand rather than by a save screen.
            CoeffCom.Fw = Path.Combine(Dir, "b.wal")
            t.Start()
            Answering(Sub() CoeffCom.DfileOut(Path.Combine(Dir, "b.dat"), CoeffCom.Fw))
            t.Stop()
            Assert.Equal("壁データエラー", seen)
            ' The missing code 5 is skipped, while codes 1, 2 and 3 are still written.
            Assert.Equal("1 2 3", WalCodes())
        Finally
            CoeffCom.Wnfile = keep
            Directory.Delete(Dir, True)
        End Try
    End Sub

    ' 解析データ > オプション > バックアップファイル作成 copies the data file beside it.
    <Fact>
    Public Sub BackupCopiesTheDataFile()
        InExeDir()
        Directory.CreateDirectory(Dir)
        Dim f As New Succsmenu
        Try
            CoeffCom.Fm = Path.Combine(Dir, "b.dat")
            File.WriteAllText(CoeffCom.Fm, """建物名称"",""試験棟""")
            f.Show()
            Answering(Sub() f.MenuItem3.PerformClick())
            ' The backup is Fm with ".bak" appended (b.dat.bak) and must match the data file's
            ' text.
            Assert.Equal(File.ReadAllText(CoeffCom.Fm), File.ReadAllText(CoeffCom.Fm & ".bak"))
        Finally
            ' The form is closed before its folder is deleted.
            f.Close()
            Directory.Delete(Dir, True)
        End Try
    End Sub
End Class
