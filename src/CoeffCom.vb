''' <summary>
''' Holds the shared state of a room-by-room thermal calculation of a building, together with the
''' routines that fill it, all talking through module-level arrays rather than return values.
''' DfileInput and DfileOut move the building description between those arrays and a text file,
''' Tfileinput and Tfileoutput do the same for one day of outside weather, and CfileInput reads back
''' a file of hourly results. PreCalc turns each room's windows, walls and partitions into numbered
''' rows (Lw up to kabe), loading each row's coefficients from the wall file Fw with Component1 and
''' converting them with Unitfunction into per-row sums for the time step dt. Solar and GroundTemp
''' fill hourly sun values and ground temperatures for a date, dtchange redoes the row sums when dt
''' changes, and clear4 resets ZJ and ZK. The building must be loaded before PreCalc, and PreCalc
''' must run before dtchange or clear4 have rows to work on.
''' </summary>
Module CoeffCom
    Public DirOpen, Title As String
    Public Timst As Date
    ''' <summary>
    ''' pai is a single-precision pi; rd is the factor Solar applies to degree values such as
    ''' latitude, declination, tilt and direction before they reach Sin and Cos.
    ''' </summary>
    Public Const pai As Single = 3.14159
    Public Const rd As Single = 0.0175
    ''' <summary>
    ''' Fw is the wall-coefficient file that Component1 scans for each row, and Fy is the hourly
    ''' results file that CfileInput reads.
    ''' </summary>
    Public Fm, Fw, Fy, Fz, Fv, pathname, Picture1 As String
    Public kato As Integer
    Public emis, Rcap, alfe As Single
    Public Bldg As String
    Public Nsitu As Integer
    Public tSf As Single
    Public Jclas, JBldg, Jex, Ndc, Ngn, Ngw, xi, yi As Integer
    Public IGcode, Jn, Kcode, IWcode, Kf, JTo, JHASP As Integer
    Public Regn As String
    Public Nregn As Integer
    Public Place As String
    Public rLati, rLong, DTN, dt, Peam As Single
    Public m1, n1, nissu, m11, n11, kz, kjz, kvz, Jhc, Jot, Jsl As Integer
    Public Cave, Camp, Tlag As Single
    Public Jhu As Integer
    Public Hav, Alb As Single
    Public nisu, Kstartday, Kendday, mm1, nn1, mm2, nn2, hikazu As Integer
    Public NcoolStart, NcoolEnd, NheatStart, NheatEnd, MsCooling, NsCooling As Integer
    Public MeCooling, NeCooling, MsHeating, NsHeating, MeHeating, NeHeating As Integer
    Public kzz, startM, startD, endM, endD, Mstartday, Mendday As Integer
    Public m3, n3, Nrm, N, Nkk As Integer
    Public Hsum, Hmax, zeta As Single
    Public Lw, kabe, Nko, Ncode As Integer
    Public meisho As String
    Public Thick, UKA, QKA As Single
    Public Nsurf, Ln As Integer
    Public sig, sig1, sig2, sig3, Hasps As String
    Public Khour, Nrh, nx As Integer
    Public J1, J2, J3, J4, J6, J7, J8, J9 As String
    Public ck0, ck1, ck2, ck3, ck4, ck5, ck6, ck7, d As String
    Public tASH, tALH As Single
    Public LL As Integer
    Public CN, CNp, uWat, uWatp, uRSH, uRLH, uSol, uSolp As Single
    Public tSWp, tSlp, ATv As Single
    Public AOHumid, StRSH, StRLH, StSol, StRSW, StRLW As Single
    Public SOSH, SOLH, SASH, SALH, StWat, StSW As Single
    Public fs, Ps As Single
    Public Keizoku, Nichi As Integer
    Public cq, q3 As Single
    Public J5 As Integer
    Public Jcalc As String
    Public Humidshow, Heatshow As Integer
    Public RT As Single
    Public ic As Integer
    Public dummy7 As String
    Public Npre, Mnichi As Integer
    Private dummy As String
    Private Mtt As String
    ''' <summary>
    ''' Ratefile is read by PreCalc, Walltest is rewritten by each PreCalc run as a row-by-row
    ''' trace, and Wnfile is the wall library DfileOut copies from; the other paths here are not
    ''' opened in this module.
    ''' </summary>
    Public Wzfile As String = "../../Calcdat\新熱常数.txt"
    Public Wnfile As String = "../../Calcdat\壁コード.txt"
    Public Ratefile As String = "../../Calcdat\比率係数.txt"
    Public LLfile As String = "../../Calcdat\緯度経度.txt"
    Public HLfile As String = "../../Calcdat\has緯度経度.txt"
    Public Wkfile As String = "../../Calcdat\EA気象番号.txt"
    Public THfile As String = "../../Calcdat\時刻温湿度.txt"
    Public MMfile As String = "../../Calcdat\最低最高.txt"
    Public Gnfile As String = "../../Calcdat\窓コード.txt"
    Public Walltest As String = "../../Calcdat\Walltest.txt"
    ''' <summary>
    ''' Rmd and Spe hold one value per ground entry 1..Ngn and GroundTemp takes their ratio; PreCalc
    ''' reads Coex(1..5) from Ratefile.
    ''' </summary>
    Public Coex(10), Rmd(10), Spe(10) As Single
    Public Direct(15) As String
    Public Av(15), Sita(15) As Single
    Public Ground(10), Soil(10), soily(10) As String
    Public Depth(10), Shtr(10), TmpC(10), TmpD(10) As Single
    Public TmpA(100), TmpB(100), Etmp(10), Ftmp(10) As Single
    Public RN(30) As String
    Public Sf(20), Hc(20), QQ(20), RQQ(20), CP(1100), VoL(20) As Single
    Public JTs(20), JHs(300) As Integer
    ''' <summary>
    ''' Temp and RHum are indexed (room, column 1..6, hour); row 0, column 1 of Temp holds the
    ''' outside temperature for hours 1..24 that Tfileinput reads.
    ''' </summary>
    Public Temp(20, 6, 25), RHum(20, 6, 24) As Single
    Public Dlight(20, 3, 24), Dhuman(20, 3, 24), Dapara(20, 3, 24) As Single
    Public Light(20), Ratio(20) As Single
    Public Klight(20) As Integer
    Public Human(20) As Single
    Public Kwork(20) As Integer
    Public Wsensi(20) As Single
    ''' <summary>
    ''' PreCalc zeroes these (room, 1..3, hour) tables and then fills DLt and DDt from Dlight and
    ''' Dapara.
    ''' </summary>
    Public DLt(20, 3, 24), DDt(20, 3, 24), Dl(20, 3, 24) As Single
    ''' <summary>
    ''' Room input tables as DfileInput reads them: Dwindow(room, field 1..17, window), Dwall(room,
    ''' 1..6, wall) and Dpart(room, 1..5, partition), with the counts in Nwindow, Nwall and Npart;
    ''' fields stay strings until PreCalc converts them with Val.
    ''' </summary>
    Public Dwindow(20, 17, 8), Dwall(20, 6, 8), Dpart(20, 5, 12) As String
    Public Nwindow(20), Nwall(20), Npart(20), mpm(20), mam(20) As Integer
    ''' <summary>
    ''' DVent(room, field 1..15, hour) has 25 rows per room, hour 0 included.
    ''' </summary>
    Public DVent(20, 20, 25) As String
    Public Vo(20), Vx(20), Vz(20, 20) As Single
    Public Window(100) As String
    Public GDname(100, 7) As String
    Public IGnum(100, 7) As Integer
    Public GUval(100), GSval(100), WUval(100) As Single
    Public Ifram(100) As Integer
    Public Wfram(100) As String
    Public FUval(100), GRval(100) As Single
    ''' <summary>
    ''' Wall library arrays indexed by code 0..200: WDname and IDname(code, 0/1, row) are the 11
    ''' name rows of a record and WDkato(code, 0..3, row) its 11 coefficient rows, written by
    ''' InputWallData in the order that Component1 reads back as AX, EE, AT and AB.
    ''' </summary>
    Public Wtitle(210), WDname(200, 11) As String
    Public IDname(200, 2, 11) As Integer
    Public WDkato(200, 3, 11) As Single
    Public PName(110), PCond(110), PSpec(110) As String
    Public Nsnow(100) As Integer
    Public OHumid(25) As Single
    Public RO(12), Albe(5) As Single
    Public spot(100) As String
    Public LatiB(100), LongB(100) As Single
    Public Ndays(13) As Integer
    ''' <summary>
    ''' Per-row tables indexed by the row number Lw up to kabe: No is the room that owns the row, Nk
    ''' the index of its other side (0, a room, an outside slot, a ground slot, a window slot or a
    ''' Kind 7 slot), Kind the row type, Node the code that Component1 looks up, and Sw the row
    ''' weight.
    ''' </summary>
    Public No(1100), Nk(1100), Kind(1100), Node(1100) As Integer
    Public Sw(1100) As Single
    Public Wn(1100) As String
    ''' <summary>
    ''' Slot tables indexed like Nk: PreCalc fills Hei through Solg and NDw at a window's slot Nko,
    ''' and fills NDw at outside slots Nsitu + direction and at each room's Kind 7 slot.
    ''' </summary>
    Public Hei(200), Bre(200), Eav(200), Wea(200), Hea(200), Win(200), NDw(200), Solg(200) As Single
    ''' <summary>
    ''' AX, EE, AT and AB (0..10) hold the record Component1 last loaded, or values PreCalc sets by
    ''' hand for a room row; Unitfunction consumes them for the current row Lw.
    ''' </summary>
    Public AX(15), EE(15), AT(15), AB(15), AK(15), AA(15) As Single
    ''' <summary>
    ''' Per-row terms k = 1..10: BEM holds the rates, EM = Exp(-rate × dt), BJ and BK are the
    ''' coefficients times Sw, XJ and XK their integrals over dt, and BOJ/BOK/XOJ/XOK with their
    ''' B1/X1 twins are the row totals.
    ''' </summary>
    Public EM(1100, 11), BEM(1100, 10), BOJ(1100), BJ(1100, 10) As Single
    Public BOK(1100), BK(1100, 10), XOJ(1100), XJ(1100, 10) As Single
    Public XK(1100, 10), XOK(1100), XX(20), XY(20) As Single
    Public B1J(1100), B1K(1100), X1J(1100), X1K(1100), ZJ(1100, 10) As Single
    ''' <summary>
    ''' AW(room) sums alfe × area over the room's windows, walls and partitions; XY(room) sums the
    ''' XJ integrals of the room's rows.
    ''' </summary>
    Public ZK(1100, 10), AW(20), qqk(1100), qqa(1100), qqka(1100) As Single
    Public Wname(10) As String
    Public Cwt(10, 24), CWp(10) As Single
    Public kstd(30) As Integer
    Public BB(50, 500) As Single
    Public colorx(20) As Color
    Public Cm(20, 24), Cim(20, 24), RH(20, 24) As Single
    Public RSH(20, 24), RLH(20, 24), tRSH(24), tRLH(24) As Single
    Public Solr(20, 24), RSW(20, 24), RLW(20, 24), tSol(24), tSl(24) As Single
    Public tRSW(24), tRLW(24) As Single
    Public OSH(24), OLH(24), ASH(24), ALH(24), tWat(25), tSW(25) As Single
    Public ACm(20), ACim(20), ACwt(10) As Single
    Public ARH(20), SRSH(20), SRLH(20), SSolr(20), SRSW(20), SRLW(20) As Single
    Public Dn(24), Sh(24), Tv(12, 24) As Single
    Public HT(25) As Integer
    Public AL(25), HL(25), CosIn(12, 24), Ft(24), YR(24), Winv(24) As Single
    Public Ev(12, 24) As Single
    Public Nrmshow(20), Surfshow(10) As Integer
    Public Hv(20), Hvp(20), Hw(20) As Single
    Public C(300), CI(300), CIP(300) As Single
    Public Jch(20) As Integer
    Public tPre(20, 25), sPre(25), preH(25) As Single
    Public d1(3, 10), d2(3, 10), e1(3, 10), e2(3, 10) As Single
    Public Ichi(10) As String


    ''' <summary>
    ''' Returns in fxb the part of fxx before its first dot, so "plan.v2.dat" gives "plan"; a name
    ''' without a dot is copied whole.
    ''' </summary>
    Public Sub FileName(ByRef fxx As String, ByRef fxb As String)

        Dim fx As Integer
        fx = InStr(fxx, ".")
        If fx > 0 Then
            fxb = Left(fxx, fx - 1)
        Else
            fxb = fxx
        End If
    End Sub

    ''' <summary>
    ''' Overwrites fzz with exactly one record for code kcode: the code line, 11 lines of ID, name
    ''' and ID, then 11 lines holding the four WDkato columns, the layout Component1 reads.
    ''' </summary>
    Public Sub inputWallData2(ByVal kcode As Integer, ByVal fzz As String)

        Dim m, k As Integer
        Dim Fxa As Integer
        Fxa = FreeFile()
        FileOpen(Fxa, fzz, OpenMode.Output)
        WriteLine(Fxa, kcode)
        For m = 0 To 10
            WriteLine(Fxa, IDname(kcode, 0, m), WDname(kcode, m), IDname(kcode, 1, m))
        Next m
        For k = 0 To 10
            WriteLine(Fxa, WDkato(kcode, 0, k), WDkato(kcode, 1, k), WDkato(kcode, 2, k), WDkato(kcode, 3, k))
        Next k
        FileClose(Fxa)
    End Sub

    ''' <summary>
    ''' Adds the record of Kcode to fzz only when no record with that code is there yet, creating
    ''' the file if it is missing; the scan reads each record in full, so the file must hold whole
    ''' records.
    ''' </summary>
    Public Sub InputWallData(ByVal Kcode As Integer, ByVal fzz As String)

        Dim Ncd, u As Integer
        Dim xv As Single
        Dim m As Integer
        Dim Fxa As Integer = FreeFile()
        Dim Nfound As Integer

        ' Dir finds nothing for a missing file, which sends control to the Else branch that
        ' creates it.
        If Dir(fzz) <> "" Then
            FileOpen(Fxa, fzz, OpenMode.Input)
            Nfound = 0
            Do While Not EOF(Fxa)
                ' Each pass consumes one whole record of 1 + 33 + 44 fields; only the code is
                ' kept, though meisho and Thick are module fields and are left holding the last
                ' values read.
                Input(Fxa, Ncd)
                For m = 0 To 10
                    Input(Fxa, u)
                    Input(Fxa, meisho)
                    Input(Fxa, Thick)
                Next m
                For m = 0 To 10
                    Input(Fxa, xv)
                    Input(Fxa, xv)
                    Input(Fxa, xv)
                    Input(Fxa, xv)
                Next m
                ' Counting instead of stopping at the first match keeps the read position aligned
                ' up to EOF; any count above zero skips the append.
                If Ncd = Kcode Then Nfound = Nfound + 1
            Loop
            FileClose(Fxa)
            If Nfound = 0 Then
                ' Append adds the record after the existing ones, in the same layout as the Else
                ' branch below.
                FileOpen(Fxa, fzz, OpenMode.Append)
                WriteLine(Fxa, Kcode)
                For m = 0 To 10
                    WriteLine(Fxa, IDname(Kcode, 0, m), WDname(Kcode, m), IDname(Kcode, 1, m))
                Next m
                For m = 0 To 10
                    WriteLine(Fxa, WDkato(Kcode, 0, m), WDkato(Kcode, 1, m), WDkato(Kcode, 2, m), WDkato(Kcode, 3, m))
                Next m
                FileClose(Fxa)
            End If
        Else
            FileOpen(Fxa, fzz, OpenMode.Output)
            WriteLine(Fxa, Kcode)
            For m = 0 To 10
                WriteLine(Fxa, IDname(Kcode, 0, m), WDname(Kcode, m), IDname(Kcode, 1, m))
            Next m
            For m = 0 To 10
                WriteLine(Fxa, WDkato(Kcode, 0, m), WDkato(Kcode, 1, m), WDkato(Kcode, 2, m), WDkato(Kcode, 3, m))
            Next m
            FileClose(Fxa)
        End If
    End Sub

    ''' <summary>
    ''' Reads the hourly results file Fy: a header of building data, presets and run settings, label
    ''' blocks that are skipped, then any number of days of 24 hour rows. Only the last day stays in
    ''' the hourly arrays, while Nichi counts the days and Hmax tracks the peak over all of them.
    ''' </summary>
    Sub CfileInput()

        Dim m, k As Integer
        Dim Jpre As Integer
        Dim nh As Integer

        Dim Fxa As Integer
        Fxa = FreeFile()
        FileOpen(Fxa, Fy, OpenMode.Input)
        Input(Fxa, Title)
        Input(Fxa, Bldg)
        Input(Fxa, dummy)
        Input(Fxa, Nsitu)
        Input(Fxa, dummy)
        Input(Fxa, tSf)
        Input(Fxa, dummy)
        Input(Fxa, Mtt)
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        Input(Fxa, Jex)
        Input(Fxa, Regn)
        Input(Fxa, rLati)
        Input(Fxa, rLong)
        Input(Fxa, dummy)
        Input(Fxa, Nsurf)
        Input(Fxa, dummy)
        ' Npre preset entries follow, each giving a room, an hour and the value stored at
        ' tPre(room, hour); cells not listed keep their earlier contents.
        Input(Fxa, Npre)
        For nh = 1 To Npre
            Input(Fxa, Jpre)
            Input(Fxa, Khour)
            Input(Fxa, tPre(Jpre, Khour))
        Next nh
        Input(Fxa, Hasps)

        ' The literal compared here selects the layout carrying Jhc, the date m1/n1 and Ngn + Ngn
        ' Etmp values; the other layout carries two date pairs, mm1/nn1 and mm2/nn2. The two
        ' branches skip different numbers of labels, so the header must match the mode named in
        ' Hasps.
        If Hasps = "周期計算" Then

            Input(Fxa, dummy)
            Input(Fxa, Jhc)
            Input(Fxa, dummy)
            Input(Fxa, m1)
            Input(Fxa, dummy)
            Input(Fxa, n1)
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, Ngn)
            If Ngn > 0 Then
                Input(Fxa, dummy)
                ' The values fill Etmp(1..2·Ngn), two per ground entry, the same layout GroundTemp
                ' produces.
                For m = 1 To Ngn + Ngn
                    Input(Fxa, Etmp(m))
                Next m
            End If
        Else
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, mm1)
            Input(Fxa, dummy)
            Input(Fxa, nn1)
            Input(Fxa, dummy)
            Input(Fxa, mm2)
            Input(Fxa, dummy)
            Input(Fxa, nn2)
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, dummy)
        End If
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        ' These skips take 3 rows of Nsitu names, Nsurf names and 5 more rows of Nsitu names, the
        ' same shape as the block read again below into RN and Wname.
        For m = 1 To 3
            For k = 1 To Nsitu
                Input(Fxa, dummy)
            Next k
        Next m
        If Nsurf > 0 Then
            For k = 1 To Nsurf
                Input(Fxa, dummy)
            Next k
        End If
        For m = 1 To 5
            For k = 1 To Nsitu
                Input(Fxa, dummy)
            Next k
        Next m
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        ' Each of the 3 and then 5 rows overwrites RN(1..Nsitu), so RN ends up holding the last
        ' row read.
        For m = 1 To 3
            For k = 1 To Nsitu
                Input(Fxa, RN(k))
            Next k
        Next m
        If Nsurf > 0 Then
            For k = 1 To Nsurf
                Input(Fxa, Wname(k))
            Next k
        End If
        For m = 1 To 5
            For k = 1 To Nsitu
                Input(Fxa, RN(k))
            Next k
        Next m
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        ' EOF is tested only at the start of a day, once per 24 rows, so the file must end on a
        ' complete day.
        Nichi = 0
        Do Until EOF(Fxa)
            Nichi = Nichi + 1
            For nh = 1 To 24
                Hsum = 0.0
                ' sig1 keeps the first hour's label of each day; after the loop it holds the last
                ' day's.
                Input(Fxa, sig)
                If nh = 1 Then sig1 = sig
                Input(Fxa, Cm(0, nh))
                ' Column 0 of Cm and Cim both take the single outside value given on the row.
                Cim(0, nh) = Cm(0, nh)
                Input(Fxa, Tv(0, nh))
                Input(Fxa, OHumid(nh))
                For m = 1 To Nsitu
                    Input(Fxa, Cm(m, nh))
                Next m
                For m = 1 To Nsitu
                    Input(Fxa, Cim(m, nh))
                Next m
                For m = 1 To Nsitu
                    Input(Fxa, RH(m, nh))
                Next m
                If Nsurf > 0 Then
                    For m = 1 To Nsurf
                        Input(Fxa, Cwt(m, nh))
                    Next m
                End If
                ' tWat, tSol, tRSH and tRLH are building totals per hour, summed over rooms
                ' 1..Nsitu as each room's value is read.
                tWat(nh) = 0.0
                For m = 1 To Nsitu
                    Input(Fxa, RSW(m, nh))
                    tWat(nh) = tWat(nh) + RSW(m, nh)
                Next m
                For m = 1 To Nsitu
                    Input(Fxa, RLW(m, nh))
                Next m
                tSol(nh) = 0.0
                For m = 1 To Nsitu
                    Input(Fxa, Solr(m, nh))
                    tSol(nh) = tSol(nh) + Solr(m, nh)
                Next m
                tRSH(nh) = 0.0
                For m = 1 To Nsitu
                    Input(Fxa, RSH(m, nh))
                    tRSH(nh) = tRSH(nh) + RSH(m, nh)
                Next m
                tRLH(nh) = 0.0
                For m = 1 To Nsitu
                    Input(Fxa, RLH(m, nh))
                    tRLH(nh) = tRLH(nh) + RLH(m, nh)
                Next m
                Input(Fxa, OSH(nh))
                Input(Fxa, OLH(nh))
                Input(Fxa, tSl(nh))
                Input(Fxa, tSW(nh))
                ' Hmax keeps the largest |tRSH| + |OSH| seen over every hour of every day in the
                ' file.
                Hsum = Math.Abs(tRSH(nh)) + Math.Abs(OSH(nh))
                If Hmax < Hsum Then Hmax = Hsum
            Next nh
        Loop
        ' The peak is then divided by tSf and truncated: 12345 with tSf = 100 gives 123.
        Hmax = Int(Hmax / tSf)

        FileClose(Fxa)

    End Sub


    ''' <summary>
    ''' Builds the row table: for each room, one room row and then rows for each window, wall and
    ''' partition, numbered by the module counter Lw, ending with kabe = Lw. Each row's code loads a
    ''' record through Component1, Unitfunction turns it into the row's B, X and EM values, and each
    ''' row is printed to Walltest.
    ''' </summary>
    Sub PreCalc()

        Dim Fxa, m, k As Integer
        Dim z1 As String
        Dim ccp(2), Solx, Wht, Wbr As Single
        Dim Kzn As Integer
        Dim mm, i As Integer
        Dim messagestr As String
        Dim x1, km, Nmai, Kcodi As Integer
        ' A fresh run starts with no warning; SuccsCal3 keeps ck3 to ck5 over the days of the run.
        ck3 = "-" : ck4 = "-" : ck5 = "-"
        Fxa = FreeFile()
        FileOpen(Fxa, Ratefile, OpenMode.Input)

        ' Ratefile is a fixed sequence of labels and values, and each dummy read skips a label, so
        ' the file and this list must change together.
        Input(Fxa, dummy)
        Input(Fxa, Coex(1))
        Input(Fxa, Coex(2))
        Input(Fxa, Coex(3))
        Input(Fxa, Coex(4))
        Input(Fxa, Coex(5))
        Input(Fxa, dummy)
        Input(Fxa, emis)
        Input(Fxa, dummy)
        Input(Fxa, Rcap)
        Input(Fxa, dummy)
        Input(Fxa, alfe)
        Input(Fxa, dummy)
        Input(Fxa, ccp(0))
        Input(Fxa, dummy)
        Input(Fxa, ccp(1))
        Input(Fxa, dummy)
        Input(Fxa, ccp(2))
        ' For Kzn = 1..3, five groups each skip a label and then read d1, d2, e1 and e2.
        For Kzn = 1 To 3
            Input(Fxa, dummy)
            Input(Fxa, d1(Kzn, 1))
            Input(Fxa, d2(Kzn, 1))
            Input(Fxa, e1(Kzn, 1))
            Input(Fxa, e2(Kzn, 1))
            Input(Fxa, dummy)
            Input(Fxa, d1(Kzn, 2))
            Input(Fxa, d2(Kzn, 2))
            Input(Fxa, e1(Kzn, 2))
            Input(Fxa, e2(Kzn, 2))
            Input(Fxa, dummy)
            Input(Fxa, d1(Kzn, 3))
            Input(Fxa, d2(Kzn, 3))
            Input(Fxa, e1(Kzn, 3))
            Input(Fxa, e2(Kzn, 3))
            Input(Fxa, dummy)
            Input(Fxa, d1(Kzn, 4))
            Input(Fxa, d2(Kzn, 4))
            Input(Fxa, e1(Kzn, 4))
            Input(Fxa, e2(Kzn, 4))
            Input(Fxa, dummy)
            Input(Fxa, d1(Kzn, 5))
            Input(Fxa, d2(Kzn, 5))
            Input(Fxa, e1(Kzn, 5))
            Input(Fxa, e2(Kzn, 5))
        Next Kzn
        Input(Fxa, dummy)
        Input(Fxa, Albe(0))
        Input(Fxa, dummy)
        Input(Fxa, Albe(1))
        Input(Fxa, dummy)
        Input(Fxa, Albe(2))
        Input(Fxa, dummy)
        Input(Fxa, Albe(3))

        FileClose(Fxa)

        ' kabe still holds the previous build's row count here, so these are the old rows being
        ' cleared, the same job clear4 does.
        For m = 1 To kabe
            For k = 1 To 10
                ZJ(m, k) = 0.0
                ZK(m, k) = 0.0
            Next k
        Next m

        FileOpen(Fxa, Walltest, OpenMode.Output)

        '窓、扉とドア枠は壁リストの前に入れる
        Nko = Nsitu + Ndc + Ngn + Ngn
        ' Lw numbers rows from 1, and Nsurf is recounted from 0 over the surfaces whose Wn label
        ' is not "-".
        Lw = 0

        Nsurf = 0

        Dim mmo As Integer = 0
        ' Slot layout for Nk: 1..Nsitu are rooms, Nsitu+1..Ngw outside directions, the next 2·Ngn
        ' ground slots, then one window slot per window counted up from Nko, then Kind 7 slots
        ' past all windows at Nsitu + Ndc + 2·Ngn + mmo + room.
        Ngw = Nsitu + Ndc
        ' This first pass totals the window count of every room in mmo before any row is built,
        ' because the Kind 7 slots lie after all window slots and need that total.
        For mm = 1 To Nsitu


            AW(mm) = 0.0
            XY(mm) = 0.0
            mmo = mmo + Nwindow(mm)

            For i = 1 To 3
                For k = 1 To 24
                    DLt(mm, i, k) = 0.0
                    DDt(mm, i, k) = 0.0
                    Dl(mm, i, k) = 0.0
                Next k
            Next i

        Next mm

        For mm = 1 To Nsitu

            PrintLine(Fxa, "No0", "kabe", "室No", "Nk", "Node", "Kind", "Sw", "BOJ", "BOK", "XOJ", "XOK")

            ' VoL is Sf × Hc, and CIP starts from CP for each room.
            VoL(mm) = Sf(mm) * Hc(mm)
            CIP(mm) = CP(mm)

            '内、土間床スラブ等での暖房による上下方向の対流を表現するため
            '2005.1.23---------------------------------------------------------------------ここから
            For i = 1 To 3
                For k = 1 To 24
                    ' With JBldg = 0, Dlight and Dapara count as percentages scaled by floor area:
                    ' Light 20, ccp 1, Ratio 1, Dlight 50 and Sf 100 give 20 × 50 / 100 × 100 =
                    ' 1000. Otherwise the hourly table is used as it stands, without Light, the
                    ' /100 or Sf.
                    If JBldg = 0 Then
                        DLt(mm, i, k) = Light(mm) * ccp(Klight(mm)) * Ratio(mm) * Dlight(mm, i, k) / 100 * Sf(mm)
                        DDt(mm, i, k) = Wsensi(mm) * Dapara(mm, i, k) / 100 * Sf(mm)
                    Else
                        DLt(mm, i, k) = ccp(Klight(mm)) * Ratio(mm) * Dlight(mm, i, k)
                        DDt(mm, i, k) = Wsensi(mm) * Dapara(mm, i, k)
                    End If
                Next k
            Next i
            '2005.1.23----------------------------------------------------------------------ここまで
            Lw = Lw + 1
            No(Lw) = mm
            Nk(Lw) = mm
            Nkk = mm
            Wn(Lw) = "-"
            Sw(Lw) = VoL(mm) * QQ(mm) * Rcap / 3.1
            Node(Lw) = 0
            Kind(Lw) = 1
            i = 1
            Kcodi = 0
            ' These hand-set values replace a Component1 record for the room row. With Nrm = Nkk,
            ' Unitfunction turns AB(1) into 3.605 − (−3.605) = 7.21 with AT(1) 0, and term 10
            ' gives 0.087 − 0.087 = 0, leaving one decaying J term of rate 2.422.
            EE(10) = 2.661
            AT(10) = 0.087
            AB(10) = 0.087
            EE(1) = 2.422
            AT(1) = -3.605
            AB(1) = +3.605
            For m = 2 To 9
                EE(m) = 0.0
                AT(m) = 0.0
                AB(m) = 0.0
            Next m
            Unitfunction(mm, Nkk, Kcodi)
            ' With VoL × QQ = 1000 and Rcap 0.5, Sw is 161.29 and RQQ is 1000 − 483.87 = 516.13.
            RQQ(mm) = (VoL(mm) * QQ(mm)) - (3.0 * Sw(Lw))
            PrintLine(Fxa, "No0", Lw, No(Lw), Nk(Lw), Node(Lw), Kind(Lw), Sw(Lw), BOJ(Lw), BOK(Lw), XOJ(Lw), XOK(Lw))


            ' Each window adds a Kind 3 row on the room side and a Kind 4 row for its slot Nko, a
            ' Kind 5 row when column 7 names an adjoining room, and, for the first window only,
            ' the room's Kind 7 row.
            If Nwindow(mm) > 0 Then
                For k = 1 To Nwindow(mm)
                    Wht = Val(Dwindow(mm, 3, k))
                    Wbr = Val(Dwindow(mm, 4, k))
                    Nmai = Val(Dwindow(mm, 5, k))
                    Solx = Val(Dwindow(mm, 16, k))
                    Kcodi = Val(Dwindow(mm, 12, k))
                    Lw = Lw + 1
                    Kind(Lw) = 3
                    Nko = Nko + 1
                    No(Lw) = mm
                    Nk(Lw) = 0
                    Nkk = 0
                    Node(Lw) = Val(Dwindow(mm, 2, k))
                    ' A blank or zero pane count counts as one, so 2 panes of 1.5 × 2 give Sw = 6
                    ' and 0 panes give 3.
                    If Nmai = 0 Then Nmai = 1
                    Sw(Lw) = Nmai * Wht * Wbr
                    AW(No(Lw)) = AW(No(Lw)) + alfe * Sw(Lw)
                    Wn(Lw) = Dwindow(mm, 13, k)
                    ' A column 13 label other than "-" marks a separate surface; Nsurf counts it
                    ' and CWp records the owning room's CP.
                    If Wn(Lw) <> "-" Then
                        Nsurf = Nsurf + 1
                        CWp(Nsurf) = CP(mm)
                    End If
                    ' UKA comes from column 17 only for a non-zero code in column 12; Unitfunction
                    ' then uses it for the second set of this Kind 3 row.
                    UKA = 0.0
                    If Kcodi > 0 Then UKA = Val(Dwindow(mm, 17, k))
                    ' The window row uses no record: all terms are cleared and only EE(0) from
                    ' column 14 remains, so BOJ and BOK both come out as EE(0) × Sw.
                    For i = 0 To 10
                        EE(i) = 0.0
                        AT(i) = 0.0
                        AB(i) = 0.0
                    Next i
                    EE(0) = Val(Dwindow(mm, 14, k))
                    Unitfunction(mm, Nkk, Kcodi)
                    PrintLine(Fxa, "No1", Lw, No(Lw), Nk(Lw), Node(Lw), Kind(Lw), Sw(Lw), BOJ(Lw), BOK(Lw), XOJ(Lw), XOK(Lw))
                    ' When no direction matches, the For loop leaves m at Ndc + 1, and that value
                    ' is what NDw records.
                    For m = 1 To Ndc
                        If Direct(m) = Dwindow(mm, 1, k) Then Exit For
                    Next m
                    NDw(Nko) = m
                    ' Columns 3, 4, 8 to 11 and 15 are stored at the window's slot Nko.
                    Hei(Nko) = Val(Dwindow(mm, 3, k))
                    Bre(Nko) = Val(Dwindow(mm, 4, k))
                    Eav(Nko) = Val(Dwindow(mm, 8, k))
                    Wea(Nko) = Val(Dwindow(mm, 9, k))
                    Hea(Nko) = Val(Dwindow(mm, 10, k))
                    Win(Nko) = Val(Dwindow(mm, 11, k))
                    Solg(Nko) = Val(Dwindow(mm, 15, k))
                    Lw = Lw + 1
                    Kind(Lw) = 4
                    No(Lw) = mm
                    Nk(Lw) = Nko
                    Nkk = Nko
                    ' A node field such as "12-1" gives code 12, since Val stops at the dash, and
                    ' Kf from the last character, here 1; a non-zero Kf makes Component1 copy AX
                    ' into AB.
                    z1 = Dwindow(mm, 6, k)
                    i = InStr(z1, "-")
                    If i = 0 Then
                        Node(Lw) = Val(Dwindow(mm, 6, k))
                        Kf = 0
                    Else
                        Node(Lw) = Val(Left(z1, i))
                        Kf = Right(z1, 1)
                    End If
                    ' Component1 replaces the column 14 EE(0) with the record's values.
                    ' Unitfunction gives Kind 4 a steady part of 9 − EE(0), so BOK = (9 − EE(0)) ×
                    ' Sw, with Sw the window area × Solx / 9 (area 6 and Solx 4.5 give 3).
                    Component1(Node(Lw), Kf)
                    Sw(Lw) = Nmai * Wht * Wbr * Solx / 9
                    Wn(Lw) = "-"
                    Unitfunction(mm, Nkk, Kcodi)
                    PrintLine(Fxa, "No2", Lw, No(Lw), Nk(Lw), Node(Lw), Kind(Lw), Sw(Lw), BOJ(Lw), BOK(Lw), XOJ(Lw), XOK(Lw))
                    ' A match at m = 0, or no match, adds no kind-5 row. A match with a room
                    ' adds a row owned by that room (No = m).
                    For m = 0 To Nsitu
                        If RN(m) = Dwindow(mm, 7, k) Then Exit For
                    Next m
                    If m > 0 And m <= Nsitu Then
                        ' The Kind 5 row reuses the record loaded for the Kind 4 row, since
                        ' Component1 is not called again, and carries the same weight.
                        Lw = Lw + 1
                        Kind(Lw) = 5
                        No(Lw) = m
                        Nk(Lw) = Nko
                        Nkk = Nko
                        z1 = Dwindow(mm, 6, k)
                        i = InStr(z1, "-")
                        If i = 0 Then
                            Node(Lw) = Val(Dwindow(mm, 6, k))
                            Kf = 0
                        Else
                            Node(Lw) = Val(Left(z1, i))
                            Kf = Right(z1, 1)
                        End If
                        Sw(Lw) = Nmai * Wht * Wbr * Solx / 9
                        Wn(Lw) = "-"
                        Unitfunction(mm, Nkk, Kcodi)
                        PrintLine(Fxa, "No3", Lw, No(Lw), Nk(Lw), Node(Lw), Kind(Lw), Sw(Lw), BOJ(Lw), BOK(Lw), XOJ(Lw), XOK(Lw))
                    End If
                    ' Only the first window brings the Kind 7 row. Its slot counts past every
                    ' window in the building: Nsitu 3, Ndc 5, Ngn 1 and 4 windows in all put room
                    ' 2's slot at 3 + 5 + 2 + 4 + 2 = 16.
                    If k = 1 Then
                        Lw = Lw + 1
                        Kind(Lw) = 7
                        No(Lw) = mm
                        Nk(Lw) = Nsitu + Ndc + Ngn + Ngn + mmo + mm
                        Nkk = Nsitu + Ndc + Ngn + Ngn + mmo + mm
                        z1 = Dwindow(mm, 6, k)
                        i = InStr(z1, "-")
                        If i = 0 Then
                            Node(Lw) = Val(Dwindow(mm, 6, k))
                            Kf = 0
                        Else
                            Node(Lw) = Val(Left(z1, i))
                            Kf = Right(z1, 1)
                        End If
                        Component1(Node(Lw), Kf)
                        ' Unitfunction gives Kind 7 a steady part of 9, so this weight makes BOK 9
                        ' × 0.11111111 = 0.99999999.
                        Sw(Lw) = 0.11111111
                        Wn(Lw) = "-"
                        Unitfunction(mm, Nkk, Kcodi)
                        PrintLine(Fxa, "No4", Lw, No(Lw), Nk(Lw), Node(Lw), Kind(Lw), Sw(Lw), BOJ(Lw), BOK(Lw), XOJ(Lw), XOK(Lw))
                    End If
                Next k
            End If

            ' Each wall gives a Kind 2 row on the room side; a wall not tied to the ground also
            ' gets a Kind 6 row for its outside face, and may bring the room's Kind 7 row.
            If Nwall(mm) > 0 Then
                For k = 1 To Nwall(mm)
                    km = 0
                    Wht = Val(Dwall(mm, 3, k))
                    Wbr = Val(Dwall(mm, 4, k))
                    Kcodi = 0
                    Lw = Lw + 1
                    Kind(Lw) = 2
                    No(Lw) = mm
                    ' A wall whose column 1 names a direction has Nk 0, like the room-side row of
                    ' a window.
                    For m = 1 To Ndc
                        If Dwall(mm, 1, k) = Direct(m) Then
                            Nk(Lw) = 0
                            Nkk = 0
                            km = 0
                            Exit For
                        End If
                    Next m
                    ' Ground labels map to the two slots of the matching ground entry: with Nsitu
                    ' 3 and Ndc 5 and the room matching Ground(2), "床中央" and "床" use slot 11 and
                    ' "床端部" and "壁" slot 12. For "床", km is 1 even when no ground entry matches.
                    If Ngn > 0 Then
                        If Dwall(mm, 1, k) = "床中央" Then
                            For x1 = 0 To Ngn - 1
                                If RN(mm) = Ground(x1 + 1) Then
                                    Nk(Lw) = Nsitu + Ndc + (2 * x1) + 1
                                    Nkk = Nk(Lw)
                                    km = 1
                                    Exit For
                                End If
                            Next x1
                        End If
                        If Dwall(mm, 1, k) = "床端部" Then
                            For x1 = 0 To Ngn - 1
                                If RN(mm) = Ground(x1 + 1) Then
                                    Nk(Lw) = Nsitu + Ndc + (2 * x1) + 2
                                    Nkk = Nk(Lw)
                                    km = 1
                                    Exit For
                                End If
                            Next x1
                        End If
                        If Dwall(mm, 1, k) = "床" Then
                            For x1 = 0 To Ngn - 1
                                If RN(mm) = Ground(x1 + 1) Then
                                    Nk(Lw) = Nsitu + Ndc + (2 * x1) + 1
                                    Nkk = Nk(Lw)
                                    Exit For
                                End If
                            Next x1
                            km = 1
                        End If
                        If Dwall(mm, 1, k) = "壁" Then
                            For x1 = 0 To Ngn - 1
                                If RN(mm) = Ground(x1 + 1) Then
                                    Nk(Lw) = Nsitu + Ndc + (2 * x1) + 2
                                    Nkk = Nk(Lw)
                                    km = 1
                                    Exit For
                                End If
                            Next x1
                        End If
                    End If
                    ' The area starts as height × width, before the windows listed in column 5 are
                    ' taken off.
                    Sw(Lw) = Wht * Wbr
                    z1 = Dwall(mm, 5, k)
                    If Len(z1) > 0 And z1 <> "+" Then
                        ' The window list holds single-digit window numbers at odd positions,
                        ' so "1,3" subtracts windows 1 and 3, and "+" subtracts nothing. A 3 ×
                        ' 5 wall with window 1 of 1.5 × 2 × 1 leaves 12. A blank pane count is
                        ' one, as in the window's row.
                        For m = 1 To Len(z1) Step 2
                            i = Val(Mid(z1, m, 1))
                            Sw(Lw) = Sw(Lw) - Val(Dwindow(mm, 3, i)) * Val(Dwindow(mm, 4, i)) * Math.Max(Val(Dwindow(mm, 5, i)), 1)
                        Next m
                    End If
                    ' A negative area only raises an OK/Cancel box whose answer goes to ic; the
                    ' row is still built with that area.
                    If Sw(Lw) < 0.0 Then
                        messagestr = "高さ" + Str(Wht) + "巾" + Str(Wbr) + "の壁面積がマイナスです！"
                        ic = MsgBox(messagestr, MsgBoxStyle.OkCancel, "壁入力エラー")
                    End If
                    AW(No(Lw)) = AW(No(Lw)) + alfe * Sw(Lw)
                    Wn(Lw) = Dwall(mm, 6, k)
                    If Wn(Lw) <> "-" Then
                        Nsurf = Nsurf + 1
                        CWp(Nsurf) = CP(mm)
                    End If
                    z1 = Dwall(mm, 2, k)
                    i = InStr(z1, "-")
                    If i = 0 Then
                        Node(Lw) = Val(Dwall(mm, 2, k))
                        Kf = 0
                    Else
                        Node(Lw) = Val(Left(z1, i))
                        Kf = Right(z1, 1)
                    End If
                    Component1(Node(Lw), Kf)
                    Unitfunction(mm, Nkk, Kcodi)
                    PrintLine(Fxa, "No5", Lw, No(Lw), Nk(Lw), Node(Lw), Kind(Lw), Sw(Lw), BOJ(Lw), BOK(Lw), XOJ(Lw), XOK(Lw))
                    ' ---Modify(7.5.2) ▼ ---
                    ' --- 2次元化による修正計算（この部分は、Walltest2003.txt と違う）
                    If km >= 1 Then
                        ' Ground rows stop here: the jump to label 131 skips the outside-face Kind
                        ' 6 row and the Kind 7 row for this wall.
                        GoTo 131
                    End If
                    ' --- Modify(7.5.2) ▲ ---
                    Lw = Lw + 1
                    ' The Kind 6 row reuses the wall's code for its outside face at slot Nsitu +
                    ' direction: with Nsitu 3 and a wall facing Direct(2), Nk is 5. An unmatched
                    ' direction leaves m at Ndc + 1, one slot past the outside range.
                    Kind(Lw) = 6
                    z1 = Dwall(mm, 2, k)
                    i = InStr(z1, "-")
                    If i = 0 Then
                        Node(Lw) = Val(Dwall(mm, 2, k))
                        Kf = 0
                    Else
                        Node(Lw) = Val(Left(z1, i))
                        Kf = Right(z1, 1)
                    End If
                    No(Lw) = mm
                    For m = 1 To Ndc
                        If Direct(m) = Dwall(mm, 1, k) Then
                            Exit For
                        End If
                    Next m
                    NDw(Nsitu + m) = m
                    Nk(Lw) = Nsitu + m
                    Nkk = Nk(Lw)
                    ' Lw − 1 is the Kind 2 row just built, so an area of 12 with emis 0.9 gives 12
                    ' × 0.9 / 23 = 0.4696.
                    Sw(Lw) = Sw(Lw - 1) * emis / 23
                    Wn(Lw) = "-"
                    Component1(Node(Lw), Kf)
                    Unitfunction(mm, Nkk, Kcodi)
                    PrintLine(Fxa, "No6", Lw, No(Lw), Nk(Lw), Node(Lw), Kind(Lw), Sw(Lw), BOJ(Lw), BOK(Lw), XOJ(Lw), XOK(Lw))
                    ' The first wall brings the Kind 7 row only when the room has neither windows
                    ' nor partitions, so a room gets that row from one place at most; NDw at its
                    ' slot copies the direction of the Kind 6 row just above.
                    If Nwindow(mm) = 0 And Npart(mm) = 0 And k = 1 Then
                        Lw = Lw + 1
                        Kind(Lw) = 7
                        NDw(Nsitu + Ndc + Ngn + Ngn + mmo + mm) = NDw(Nk(Lw - 1))
                        No(Lw) = mm
                        Nk(Lw) = Nsitu + Ndc + Ngn + Ngn + mmo + mm
                        Nkk = Nsitu + Ndc + Ngn + Ngn + mmo + mm
                        z1 = Dwall(mm, 2, k)
                        i = InStr(z1, "-")
                        If i = 0 Then
                            Node(Lw) = Val(Dwall(mm, 2, k))
                            Kf = 0
                        Else
                            Node(Lw) = Val(Left(z1, i))
                            Kf = Right(z1, 1)
                        End If
                        Component1(Node(Lw), Kf)
                        Sw(Lw) = 0.11111111
                        Wn(Lw) = "-"
                        Unitfunction(mm, Nkk, Kcodi)
                        PrintLine(Fxa, "No7", Lw, No(Lw), Nk(Lw), Node(Lw), Kind(Lw), Sw(Lw), BOJ(Lw), BOK(Lw), XOJ(Lw), XOK(Lw))
                    End If
131:
                Next k
            End If

            ' A partition becomes a Kind 1 row joining room mm to the room named in column 1,
            ' which becomes its Nk.
            If Npart(mm) > 0 Then
                For k = 1 To Npart(mm)
                    Lw = Lw + 1
                    z1 = Dpart(mm, 2, k)
                    i = InStr(z1, "-")
                    If i = 0 Then
                        Node(Lw) = Val(Dpart(mm, 2, k))
                        Kf = 0
                    Else
                        Node(Lw) = Val(Left(z1, i))
                        Kf = Right(z1, 1)
                    End If
                    Wht = Val(Dpart(mm, 3, k))
                    Wbr = Val(Dpart(mm, 4, k))
                    Kcodi = 0
                    Wn(Lw) = Dpart(mm, 5, k)
                    If Wn(Lw) <> "-" Then
                        Nsurf = Nsurf + 1
                        CWp(Nsurf) = CP(mm)
                    End If
                    No(Lw) = mm
                    For m = 1 To Nsitu
                        If RN(m) = Dpart(mm, 1, k) Then
                            Kind(Lw) = 1
                            Nk(Lw) = m
                            Nkk = Nk(Lw)
                            Exit For
                        End If
                    Next m
                    Sw(Lw) = Wht * Wbr
                    AW(No(Lw)) = AW(No(Lw)) + alfe * Sw(Lw)
                    Component1(Node(Lw), Kf)
                    Unitfunction(Nkk, mm, Kcodi)
                    PrintLine(Fxa, "No8", Lw, No(Lw), Nk(Lw), Node(Lw), Kind(Lw), Sw(Lw), BOJ(Lw), BOK(Lw), XOJ(Lw), XOK(Lw))
                    ' With no windows, the first partition brings the room's Kind 7 row.
                    If Nwindow(mm) = 0 And k = 1 Then
                        Lw = Lw + 1
                        Kind(Lw) = 7
                        No(Lw) = mm
                        Nk(Lw) = Nsitu + Ndc + Ngn + Ngn + mmo + mm
                        Nkk = Nsitu + Ndc + Ngn + Ngn + mmo + mm
                        z1 = Dpart(mm, 2, k)
                        i = InStr(z1, "-")
                        If i = 0 Then
                            Node(Lw) = Val(Dpart(mm, 2, k))
                            Kf = 0
                        Else
                            Node(Lw) = Val(Left(z1, i))
                            Kf = Right(z1, 1)
                        End If
                        Component1(Node(Lw), Kf)
                        Sw(Lw) = 0.11111111
                        Wn(Lw) = "-"
                        Unitfunction(mm, Nkk, Kcodi)
                        PrintLine(Fxa, "No7", Lw, No(Lw), Nk(Lw), Node(Lw), Kind(Lw), Sw(Lw), BOJ(Lw), BOK(Lw), XOJ(Lw), XOK(Lw))
                    End If
                Next k
            End If

        Next mm

        ' kabe fixes the row count that the swap and check below, dtchange and clear4 all loop
        ' over.
        kabe = Lw

        '-------  この後の各部位の最高時刻　mph、最低時刻　mam　等がここで設定される
        For mm = 1 To Nsitu
            ' A switch time of 24 counts as 0. When mpm is later than mam, each of the room's rows
            ' swaps BOJ, BOK, XOJ, XOK and qqk with their second-set twins, so mpm 18 with mam 8
            ' swaps, while mpm 24 becomes 0 and does not.
            If mpm(mm) = 24 Then mpm(mm) = 0
            If mpm(mm) > mam(mm) Then
                For k = 1 To kabe
                    If No(k) = mm Then
                        q3 = BOJ(k)
                        BOJ(k) = B1J(k)
                        B1J(k) = q3
                        q3 = BOK(k)
                        BOK(k) = B1K(k)
                        B1K(k) = q3
                        q3 = XOJ(k)
                        XOJ(k) = X1J(k)
                        X1J(k) = q3
                        q3 = XOK(k)
                        XOK(k) = X1K(k)
                        X1K(k) = q3
                        q3 = qqk(k)
                        qqk(k) = qqka(k)
                        qqka(k) = q3
                        ' XX(room) adds the XOJ of each swapped row.
                        XX(No(k)) = XX(No(k)) + XOJ(k)
                    End If
                Next k
            End If

        Next mm

        ' Rows joining two different rooms are checked in pairs: a later row running the other way
        ' with the same area must have an XOK within 0.01, so a partition of area 10 showing 3.20
        ' from one side and 3.25 from the other raises the box.
        For k = 1 To kabe
            If Nk(k) > 0 And Nk(k) <= Nsitu And No(k) <> Nk(k) Then
                For i = kabe To k + 1 Step -1
                    messagestr = (RN(No(k)) + "室 － " + RN(Nk(k))) + "室 間の境界壁"
                    If (No(k) = Nk(i)) And (Nk(k) = No(i)) And (Sw(k) = Sw(i)) Then
                        If Math.Abs(XOK(k) - XOK(i)) > 0.01 Then
                            messagestr = (messagestr + "xok(i)=") + CStr(XOK(k)) + "    xok(j)=" + CStr(XOK(i))
                            ic = MsgBox(messagestr + "の「壁構成」が一致していない")
                        End If
                    End If
                Next i
            End If
        Next k

        FileClose(Fxa)

    End Sub


    '昼間の直達日射量および昼間直達面・天空放射量の計算を行うサブルーチン
    Sub Solar(ByVal m1 As Integer, ByVal n1 As Integer)
        'This subroutine calculates solar position, direct solar radiation,
        'diffusive solar radiation and CosIn(incident angle on tilt
        '                      and vertical surfaces to direct sunlight)

        Dim Sinh, Cosa, OB, Cosh As Single
        Dim AOOB As Single
        Dim Dec, r1, W, T, p As Single
        Dim mm, i, j As Integer


        ' RO(month) scales OB for the ground-reflected share in the loop below: Alb by default,
        ' Albe(1) from December to March when Alb equals Albe(2), and Albe(3) by Nsnow(Nregn),
        ' where 1 or more covers January, 2 February, 3 March, 4 December and 5 November. With
        ' Nsnow 3 and Alb = Albe(2), January to March take Albe(3) and December Albe(1).
        For mm = 1 To 12
            RO(mm) = Alb
            If Alb = Albe(2) Then
                If (mm >= 1 And mm <= 3) Or mm = 12 Then
                    RO(mm) = Albe(1)
                End If
            End If
            If mm = 1 And Nsnow(Nregn) >= 1 Then
                RO(mm) = Albe(3)
            End If
            If mm = 2 And Nsnow(Nregn) >= 2 Then
                RO(mm) = Albe(3)
            End If
            If mm = 3 And Nsnow(Nregn) >= 3 Then
                RO(mm) = Albe(3)
            End If
            If mm = 11 And Nsnow(Nregn) = 5 Then
                RO(mm) = Albe(3)
            End If
            If mm = 12 And Nsnow(Nregn) >= 4 Then
                RO(mm) = Albe(3)
            End If
        Next mm

        'j = 空調室所在地の標準時間による累積日数の計算
        '---つまり元旦から何日目か？
        '
        j = 30 * (m1 - 1) + Int((m1 + Int(m1 / 8)) / 2) - Int((m1 + 7) / 10) + n1


        ' p = theta0, PAI = PI
        p = 2 * pai / 366 * j
        'sinD
        Dec = 0.362 - 23.25 * Math.Cos(p + 0.153) - 0.337 * Math.Cos(2 * p + 0.207) - 0.185 * Math.Cos(3 * p + 0.62)
        ' Dec is worked out in degrees and converted here. The day count j above runs on a 366-day
        ' year: 1 February gives 32, 1 March gives 60 + 1 − 1 + 1 = 61 and 31 December gives 330 +
        ' 6 − 1 + 31 = 366, matching the 366 in p.
        Dec = Dec * rd
        ' Dn and Sh both divide 1366 by the square of r1.
        r1 = 1.0001 - 0.016753 * Math.Cos(p - 0.055963) - 0.000115 * Math.Cos(2 * p - 0.16368) + 0.000006 * Math.Cos(3 * p - 0.199371)
        W = -0.00418 + 1.8416 * Math.Cos(p + 1.49831) - 2.48195 * Math.Cos(2 * p - 1.2615) - 0.0803101 * Math.Cos(3 * p - 1.1571)
        W = -0.0002786 + 0.12277 * Math.Cos(p + 1.4983) - 0.16546 * Math.Cos(2 * p - 1.26155) - 0.005354 * Math.Cos(3 * p - 1.1571)
        ' Scaling by 15 puts W on the same 15-per-hour degree scale as 15 × mm in the hour angle
        ' below.
        W = 15 * W
        For mm = 1 To 24

            ' ET = Equation of Time, Ts = True solar time
            T = (15 * mm + rLong - 315 + W) * rd

            ' T = ET+Ts - 12[o]/15[o/h];  t = 時角、つまり正午から来た角度（午前は負、午後は正）
            Sinh = Math.Sin(rLati * rd) * Math.Sin(Dec) + Math.Cos(rLati * rd) * Math.Cos(Dec) * Math.Cos(T)

            ' With rLong 135 and W 0, hour 12 gives T = 0, and each hour moves T by 15 degrees,
            ' negative before noon. HL is arcsin(Sinh) written with Atan; the 1.00001 keeps the
            ' root above zero when Sinh is 1.
            HL(mm) = Math.Atan(Sinh / Math.Sqrt(-Sinh * Sinh + 1.00001))

            ' Below the horizon every hourly sun value is zeroed; only at or above it are AL and,
            ' when computed, Dn and Sh found.
            If HL(mm) >= 0 Then
                Cosh = Math.Sqrt(1.0 - Math.Pow(Sinh, 2))
                ' Cosa is the cosine of AL here; the Atan form on the next line is arccos, and AL
                ' is made negative for morning hours where T < 0.
                Cosa = (Sinh * Math.Sin(rLati * rd) - Math.Sin(Dec)) / Cosh / Math.Cos(rLati * rd)
                AL(mm) = -Math.Atan(Cosa / Math.Sqrt(-Cosa * Cosa + 1)) + pai / 2
                If T < 0 Then AL(mm) = -AL(mm)

                ' -------------------Dn,Shの求め方----------------------------------2006.4.22修正
                If JTo = 1 Or (JTo = 0 And Jsl = 1) Then

                    'テーブル補正
                    AOOB = Peam

                    ' Dn and Sh are computed here from Peam for JTo = 1, and for JTo = 0 when Jsl
                    ' = 1. Otherwise the hourly values of the weather file or of Calc0's panel are
                    ' kept, except below the horizon, where they are zeroed.
                    If AOOB > 0 Then
                        Sh(mm) = 1366 / Math.Pow(r1, 2) * (0.66 - 0.32 * Sinh) * (0.5 + (0.4 - 0.3 * AOOB) * Sinh) * Sinh * (1.0 - Math.Pow(AOOB, (1 / Sinh)))
                    Else
                        Sh(mm) = 0.0
                    End If
                    ' Peam raised to 1 / Sinh shrinks Dn as the sun drops: Peam 0.7 and Sinh 0.5
                    ' give 0.49, so Dn is about 1366 × 0.49 = 669 with r1 near 1.
                    Dn(mm) = 1366.0 / (r1 ^ 2) * Math.Pow(AOOB, (1 / Sinh))
                End If

            Else
                Sh(mm) = 0.0
                Dn(mm) = 0.0
                HL(mm) = 0.0
                AL(mm) = 0.0
            End If
            '----------------------------------------------------------------------------------------------
            OB = Sh(mm) + Dn(mm) * Sinh
            ' Tv(0, hour) keeps OB, Sh plus the horizontal share of Dn; below the horizon both are
            ' 0, so OB is 0.
            Tv(0, mm) = OB

            ' Direction 1 gets only Sh × cos²(Sita/2); directions 2..Ndc add RO(m1) × OB × (1 −
            ' cos²(Sita/2)) and Dn × Cosa when Cosa is not negative, else CosIn is 0. A face with
            ' Sita 90 takes half of Sh, since cos² of 45 degrees is 0.5.
            For i = 1 To Ndc
                Cosa = Math.Cos(Sita(i) * rd) * Sinh + Math.Sin(Sita(i) * rd) * Cosh * Math.Cos(AL(mm) - (Av(i) * rd))
                ' Horizontal Surface
                Tv(i, mm) = Sh(mm) * Math.Pow(Math.Cos(Sita(i) * rd / 2), 2)
                If i > 1 Then
                    ' Vertival Surface
                    Tv(i, mm) = Tv(i, mm) + RO(m1) * OB * (1.0 - Math.Pow(Math.Cos(Sita(i) * rd / 2), 2))
                    If Cosa < 0.0 Then
                        CosIn(i, mm) = 0.0
                    Else
                        Tv(i, mm) = Tv(i, mm) + Dn(mm) * Cosa
                        CosIn(i, mm) = Cosa
                    End If
                End If
            Next i
        Next mm

    End Sub

    ''' <summary>
    ''' Scans Fw from its start for the record whose code equals Kcode, reading each record fully so
    ''' the next starts aligned; the loop has no EOF test, so Kcode must be in the file. The match
    ''' leaves its 11 coefficient rows in AX, EE, AT and AB, and a non-zero kf replaces each AB with
    ''' AX.
    ''' </summary>
    Sub Component1(ByVal Kcode As Integer, ByVal kf As Integer)

        Dim m As Integer


        Dim Fxa As Integer
        Fxa = FreeFile()
        FileOpen(Fxa, Fw, OpenMode.Input)

        Dim u As Integer

        Do
            Input(Fxa, Ncode)
            For m = 0 To 10
                Input(Fxa, u)
                Input(Fxa, meisho)
                Input(Fxa, Thick)
            Next m
            For m = 0 To 10
                Input(Fxa, AX(m))
                Input(Fxa, EE(m))
                Input(Fxa, AT(m))
                Input(Fxa, AB(m))
                If kf <> 0 Then
                    AB(m) = AX(m)
                End If
            Next m
        Loop Until Kcode = Ncode
        FileClose(Fxa)
    End Sub

    ''' <summary>
    ''' Decay factor over one step: rate 0.5 and dt 1 give Exp(−0.5) = 0.6065.
    ''' </summary>
    Function fne(ByVal bemf As Single, ByVal dt As Single) As Single
        fne = Math.Exp(-(bemf * dt))
    End Function

    ''' <summary>
    ''' Integral of bm × Exp(−rate × t) from 0 to dt: bm 2, rate 0.5 and dt 1 give 4 × (1 − 0.6065)
    ''' = 1.574. It divides by the rate, so callers skip rate 0.
    ''' </summary>
    Function fnx(ByVal bm As Single, ByVal bemf As Single, ByVal dt As Single) As Single
        fnx = (bm / bemf) * (1 - Math.Exp(-(bemf * dt)))
    End Function
    ''' <summary>
    ''' Turns EE, AT and AB into the values of row Lw, reading Kind(Lw) and Sw(Lw), which must be
    ''' set first. Index 0 gives a part that enters multiplied by dt, index 10 a lump added without
    ''' dt, and 1..9 decaying parts with rates EE(k); Nrm = Nkk folds the AT side into AB and drops
    ''' the index 0 part.
    ''' </summary>
    Public Sub Unitfunction(ByVal Nrm As Integer, ByVal Nkk As Integer, ByVal codi As Integer)

        Dim k As Integer
        Dim bemf As Single
        Dim tat(10), tab(10), tae, tan, tao, taq As Single

        ' BEM keeps all ten rates for dtchange, but only terms 1..9 are summed below; term 10 of
        ' AT and AB moves into tao and tan.
        For k = 1 To 10
            BEM(Lw, k) = EE(k)
            tat(k) = AT(k)
            tab(k) = AB(k)
        Next k
        taq = EE(0)
        tae = EE(0)
        tao = tat(10)
        tan = tab(10)
        tat(10) = 0.0
        tab(10) = 0.0
        If Nrm = Nkk Then
            tae = 0.0
            taq = 0.0
            For k = 1 To 9
                tab(k) = tab(k) - tat(k)
                tat(k) = 0.0
            Next k
            tan = tan - tao
            tao = 0.0
        End If
        ' For Kind 4 the K side becomes the negated AB values and the index 0 part 9 − EE(0), so
        ' the record's AB shape is mirrored onto K.
        If Kind(Lw) = 4 Then
            taq = 9.0 - tae
            ' tab(k) = Absorption, tat(k) = vacancy
            For k = 1 To 9
                tat(k) = -tab(k)
            Next k
            tao = -tan
        End If
        ' Kind 7 adds the same mirror to the AT values already there; since tae and taq are equal
        ' on entry, taq is 9 in every case.
        If Kind(Lw) = 7 Then
            taq = 9.0 - tae + taq
            For k = 1 To 9
                tat(k) = -tab(k) + tat(k)
            Next k
            tao = -tan + tao
        End If
        ' Kinds 4 to 7 keep nothing on the J side: BOJ, BJ and the tan lump all end at zero.
        If Kind(Lw) > 3 Then
            tae = 0.0
            ' tab(k) = Absorption(initial = 0 AB(k)), tat(k) = vacancy(initial = 0 AT(k))
            For k = 1 To 10
                tab(k) = 0.0
            Next k
            tan = 0.0
        End If
        ' Both sets start equal; only a Kind 3 row with a non-zero code gets a different second
        ' set, from UKA and QKA.
        BOJ(Lw) = tae * Sw(Lw)
        B1J(Lw) = tae * Sw(Lw)
        BOK(Lw) = taq * Sw(Lw)
        B1K(Lw) = taq * Sw(Lw)
        If codi <> 0 And Kind(Lw) = 3 Then
            B1J(Lw) = UKA * Sw(Lw)
            B1K(Lw) = UKA * Sw(Lw)
        End If
        qqk(Lw) = tao
        qqka(Lw) = tao
        qqa(Lw) = tan
        ' Each total starts from the dt-scaled index 0 part plus the term 10 lump, then the loop
        ' adds each term's integral: taq 2, Sw 3, dt 1 and tao 0.5 start XOK at 6 + 1.5 = 7.5.
        XOK(Lw) = BOK(Lw) * dt + tao * Sw(Lw)
        X1K(Lw) = B1K(Lw) * dt + tao * Sw(Lw)
        XOJ(Lw) = BOJ(Lw) * dt + tan * Sw(Lw)
        X1J(Lw) = B1J(Lw) * dt + tan * Sw(Lw)
        If codi <> 0 And Kind(Lw) = 3 Then
            qqka(Lw) = QKA
            X1J(Lw) = B1J(Lw) * dt + tan * Sw(Lw)
            X1K(Lw) = B1K(Lw) * dt + QKA * Sw(Lw)
        End If
        For k = 1 To 9
            bemf = BEM(Lw, k)
            EM(Lw, k) = fne(bemf, dt)
            BJ(Lw, k) = tab(k) * Sw(Lw)
            BK(Lw, k) = tat(k) * Sw(Lw)
            ' A zero rate adds nothing, which keeps fnx from dividing by zero.
            If BEM(Lw, k) = 0.0 Then
                EM(Lw, k) = 0.0
                XK(Lw, k) = 0.0
                XJ(Lw, k) = 0.0
            Else
                XK(Lw, k) = fnx(BK(Lw, k), bemf, dt)
                XJ(Lw, k) = fnx(BJ(Lw, k), bemf, dt)
                XY(No(Lw)) = XY(No(Lw)) + XJ(Lw, k)
                XOJ(Lw) = XOJ(Lw) + XJ(Lw, k)
                X1J(Lw) = X1J(Lw) + XJ(Lw, k)
                XOK(Lw) = XOK(Lw) + XK(Lw, k)
                X1K(Lw) = X1K(Lw) + XK(Lw, k)
            End If
        Next k
    End Sub

    ''' <summary>
    ''' Recomputes each row's X totals and EM factors for the current dt from the stored B values,
    ''' qq lumps, BEM, BJ and BK, without reading wall records again; XY is rebuilt from zero. Lw is
    ''' the module row counter, so it is left at kabe + 1 afterwards.
    ''' </summary>
    Sub dtchange()
        Dim k As Integer
        Dim bemf As Single
        For k = 1 To Nsitu
            XY(k) = 0.0
        Next k
        For Lw = 1 To kabe
            XOK(Lw) = BOK(Lw) * dt + qqk(Lw) * Sw(Lw)
            X1K(Lw) = B1K(Lw) * dt + qqka(Lw) * Sw(Lw)
            XOJ(Lw) = BOJ(Lw) * dt + qqa(Lw) * Sw(Lw)
            X1J(Lw) = B1J(Lw) * dt + qqa(Lw) * Sw(Lw)
            For k = 1 To 10
                bemf = BEM(Lw, k)
                EM(Lw, k) = fne(bemf, dt)
                If (BEM(Lw, k) = 0.0) Then
                    EM(Lw, k) = 0.0
                    XK(Lw, k) = 0.0
                    XJ(Lw, k) = 0.0
                Else
                    XK(Lw, k) = fnx(BK(Lw, k), bemf, dt)
                    XJ(Lw, k) = fnx(BJ(Lw, k), bemf, dt)
                    XY(No(Lw)) = XY(No(Lw)) + XJ(Lw, k)
                    XOJ(Lw) = XOJ(Lw) + XJ(Lw, k)
                    X1J(Lw) = X1J(Lw) + XJ(Lw, k)
                    XOK(Lw) = XOK(Lw) + XK(Lw, k)
                    X1K(Lw) = X1K(Lw) + XK(Lw, k)
                End If
            Next k
        Next Lw
    End Sub

    ''' <summary>
    ''' Reads a one-day weather file in the order Tfileoutput writes it: the date m11/n11, then Jot,
    ''' Cave, Camp, Tlag, Jhu, Hav, Jsl and Peam between skipped labels, then 24 rows of hour,
    ''' outside temperature into Temp(0, 1, h), OHumid, Dn and Sh, which Solar then uses.
    ''' </summary>
    Sub Tfileinput(ByVal fv As String)
        Dim Natsu, m As Integer

        Dim Fxa As Integer

        Fxa = FreeFile()
        FileOpen(Fxa, fv, OpenMode.Input)

        Input(Fxa, m11)
        Input(Fxa, n11)
        Input(Fxa, dummy)
        Input(Fxa, Jot)
        Input(Fxa, Cave)
        Input(Fxa, Camp)
        Input(Fxa, Tlag)
        Input(Fxa, dummy)
        Input(Fxa, Jhu)
        Input(Fxa, Hav)
        Input(Fxa, dummy)

        Input(Fxa, Jsl)
        Input(Fxa, Peam)
        ' These three skips take the three column labels of the header line.
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        Input(Fxa, dummy)
        For m = 1 To 24
            ' Natsu takes the hour number and is dropped; rows are placed by their order.
            Input(Fxa, Natsu)
            Input(Fxa, Temp(0, 1, m))
            Input(Fxa, OHumid(m))
            Input(Fxa, Dn(m))
            Input(Fxa, Sh(m))
        Next m
        FileClose(Fxa)

    End Sub

    ''' <summary>
    ''' Each label written here is one dummy read in Tfileinput, so adding a field means changing
    ''' both routines.
    ''' </summary>
    Sub Tfileoutput(ByVal fv As String)


        Dim m As Integer

        Dim Fxa As Integer

        Fxa = FreeFile()
        FileOpen(Fxa, fv, OpenMode.Output)

        ' m11 and n11 share one line; Input reads them back as two fields either way.
        WriteLine(Fxa, m11, n11)
        WriteLine(Fxa, "平均気温")

        WriteLine(Fxa, Jot)
        WriteLine(Fxa, Cave)
        WriteLine(Fxa, Camp)
        WriteLine(Fxa, Tlag)

        WriteLine(Fxa, "平均湿度")
        WriteLine(Fxa, Jhu)
        WriteLine(Fxa, Hav)

        WriteLine(Fxa, "大気透過率")
        WriteLine(Fxa, Jsl)
        WriteLine(Fxa, Peam)

        WriteLine(Fxa, "時刻", "外気温", "絶対湿度")

        For m = 1 To 24
            WriteLine(Fxa, m, Temp(0, 1, m), OHumid(m), Dn(m), Sh(m))
        Next m
        FileClose(Fxa)

    End Sub
    ''' <summary>
    ''' Fills Etmp(1..2·Ngn) for the date m1/n1, two values per ground entry k at m = 2k − 1 and 2k,
    ''' j = 1 using aam 9 and j = 2 aam 23. Each starts from a yearly cosine damped by Exp(−Zn ×
    ''' bmm) around the mean of TmpC/TmpD (by slot m) or TmpA/TmpB (by region Nregn), then combines
    ''' them by a formula chosen by Ichi(k) and Shtr(k).
    ''' </summary>
    Public Sub GroundTemp(ByVal m1 As Integer, ByVal n1 As Integer)

        Dim aam, bam, amm, bmm, b3m, c_c, tba, ap As Single
        Dim r, phx, tzg, Zn, tmmc, tmmd, ram, rho As Single
        Dim tSoil As String
        Dim k, j, m, nday As Integer

        m = 1

        For k = 1 To Ngn
            tmmc = (TmpC(m) + TmpD(m)) / 2
            tmmd = (TmpA(Nregn) + TmpB(Nregn)) / 2
            tSoil = Soil(k)
            ram = Rmd(k)
            rho = Spe(k)
            For j = 1 To 2
                If Ichi(k) = "一階" Then
                    Zn = 0.5
                Else
                    Zn = 0.5
                End If
                If j = 1 Then
                    aam = 9.0
                Else
                    aam = 23.0
                End If
                ' bam is Rmd / Spe, and bmm = Sqrt(r / (2 × bam)) sets both the damping with depth
                ' and, through b3m, the phase shift amm.
                bam = ram / rho
                r = 0.0007172603
                phx = r / (2 * bam)
                bmm = Math.Sqrt(phx)
                tba = ram / aam
                ap = 1 + 2 * tba * Math.Sqrt(phx + 2 * ((tba * bmm) ^ 2))
                c_c = 1 / Math.Sqrt(ap)
                b3m = aam / ram
                amm = 1 / (1 + b3m / bmm)
                amm = Math.Atan(amm)

                ' nday counts days as Solar does, and tzg is the hours from day 214: 1 August
                ' gives 0 and 1 September gives 24 × (245 − 214) = 744.
                nday = 30 * (m1 - 1) + Int((m1 + Int(m1 / 8)) / 2) - Int((m1 + 7) / 10) + n1
                tzg = 24 * (nday - 214)

                ' For an entry marked "一階", j = 1 and j = 2 weight Shtr and the two waves
                ' differently.
                If Ichi(k) = "一階" Then
                    Etmp(m) = (TmpC(m) - TmpD(m)) / 2 * c_c * Math.Exp(-Zn * bmm) * Math.Cos(r * tzg - (amm + Zn * bmm)) + tmmc
                    Ftmp(m) = (TmpA(Nregn) - TmpB(Nregn)) / 2 * c_c * Math.Exp(-Zn * bmm) * Math.Cos(r * tzg - (amm + Zn * bmm)) + tmmd
                    If j = 1 Then
                        Etmp(m) = 6.15 + 0.018 * Shtr(k) + 0.59 * Etmp(m) + 0.15 * Ftmp(m)
                    Else
                        Etmp(m) = 4.42 + 0.18 * Shtr(k) + 0.43 * Etmp(m) + 0.36 * Ftmp(m)
                    End If
                Else
                    Etmp(m) = (TmpC(m) - TmpD(m)) / 2 * c_c * Math.Exp(-Zn * bmm) * Math.Cos(r * tzg - (amm + Zn * bmm)) + tmmc
                    Ftmp(m) = (TmpA(Nregn) - TmpB(Nregn)) / 2 * c_c * Math.Exp(-Zn * bmm) * Math.Cos(r * tzg - (amm + Zn * bmm)) + tmmd
                    If j = 1 Then
                        ' In the other branch, j = 1 is a fixed mix, and j = 2 takes Etmp at depth
                        ' 0.5 and Ftmp at depth 2 before the formula below.
                        Etmp(m) = 0.6 * Etmp(m) + 0.086 * Ftmp(m) + 7.55
                    Else
                        Etmp(m) = (TmpC(m) - TmpD(m)) / 2 * c_c * Math.Exp(-Zn * bmm) * Math.Cos(r * tzg - (amm + Zn * bmm)) + tmmc
                        Zn = 2
                        Ftmp(m) = (TmpA(Nregn) - TmpB(Nregn)) / 2 * c_c * Math.Exp(-Zn * bmm) * Math.Cos(r * tzg - (amm + Zn * bmm)) + tmmd
                        Zn = Depth(k) - 1.0   ''「一階床での設定を除く、地下は一階床より０.５ｍ下となるので」
                        ' Shtr(k) = 0 takes the formula without a division by Shtr squared. Both
                        ' formulas divide by Zn = Depth(k) − 1, so Depth must not be 1, and Log
                        ' needs Etmp above 0.
                        If Shtr(k) = 0 Then
                            Etmp(m) = 20.5 + 13.7 * Math.Log(Etmp(m)) + 0.319 * Ftmp(m) / Zn - (316 / Zn / Etmp(m)) + 0.01 * (Etmp(m) ^ 2) / Zn
                        Else
                            Etmp(m) = 20.9 + 0.078 * Etmp(m) * Ftmp(m) - (492 / Zn / Etmp(m)) + 1.58 * Ftmp(m) / (Zn ^ 2) + 0.0356 * Etmp(m) / (Shtr(k) ^ 2)
                        End If
                    End If
                End If
                m = m + 1
            Next j
        Next k
    End Sub


    ''' <summary>
    ''' PreCalc clears the same arrays over its old rows before it rebuilds them.
    ''' </summary>
    Public Sub clear4()

        Dim i, j As Integer

        For i = 1 To kabe
            For j = 1 To 10
                ZJ(i, j) = 0.0
                ZK(i, j) = 0.0
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Reads the layout DfileOut writes, field for field; each dummy read skips a label or an
    ''' hour number. dummy7 is set so the data screens show the loaded values.
    ''' </summary>
    Sub DfileInput(ByVal fm As String)

        Dim m, k, r, h As Integer
        Dim Fxa As Integer
        Fxa = FreeFile()
        FileOpen(Fxa, fm, OpenMode.Input)
        Input(Fxa, dummy)
        Input(Fxa, Bldg)
        Input(Fxa, dummy)
        Input(Fxa, Nsitu)
        Input(Fxa, dummy)
        Input(Fxa, tSf)
        Input(Fxa, dummy)
        Input(Fxa, Jclas)
        Input(Fxa, JBldg)
        Input(Fxa, Jex)
        Input(Fxa, dummy)
        Input(Fxa, Ndc)
        ' Each direction row gives a name, Av and Sita, which the direction loops in PreCalc and
        ' Solar use.
        For m = 1 To Ndc
            Input(Fxa, Direct(m))
            Input(Fxa, Av(m))
            Input(Fxa, Sita(m))
        Next m
        Input(Fxa, dummy)
        ' Nsitu + 1 names, RN(0) included, sit on the line after the label.
        For m = 0 To Nsitu
            Input(Fxa, RN(m))
        Next m
        Input(Fxa, dummy)
        Input(Fxa, Ngn)
        For m = 1 To Ngn
            Input(Fxa, Ground(m))
            Input(Fxa, Ichi(m))
            Input(Fxa, Soil(m))
            Input(Fxa, Depth(m))
            Input(Fxa, Shtr(m))
            Input(Fxa, Rmd(m))
            Input(Fxa, Spe(m))
        Next m
        ' Four skips take the room label, room number, room name and the next label, so rooms are
        ' numbered by their order in the file.
        For r = 1 To Nsitu
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, dummy)
            Input(Fxa, Sf(r))
            Input(Fxa, Hc(r))
            Input(Fxa, QQ(r))
            Input(Fxa, mpm(r))
            Input(Fxa, mam(r))
            Input(Fxa, dummy)
            Input(Fxa, Nwindow(r))
            For k = 1 To Nwindow(r)
                For m = 1 To 17
                    Input(Fxa, Dwindow(r, m, k))
                Next m
            Next k
            Input(Fxa, dummy)
            Input(Fxa, Nwall(r))
            For k = 1 To Nwall(r)
                For m = 1 To 6
                    Input(Fxa, Dwall(r, m, k))
                Next m
            Next k
            Input(Fxa, dummy)
            Input(Fxa, Npart(r))
            For k = 1 To Npart(r)
                For m = 1 To 5
                    Input(Fxa, Dpart(r, m, k))
                Next m
            Next k
            ' JTs and JHs follow their label; the hour numbers in the tables below are skipped, so
            ' rows are placed by position.
            Input(Fxa, dummy)
            Input(Fxa, JTs(r))
            Input(Fxa, JHs(r))
            Input(Fxa, dummy)
            For h = 1 To 24
                Input(Fxa, dummy)
                For m = 1 To 6
                    Input(Fxa, Temp(r, m, h))
                Next m
            Next h
            Input(Fxa, dummy)
            For h = 1 To 24
                Input(Fxa, dummy)
                For m = 1 To 6
                    Input(Fxa, RHum(r, m, h))
                Next m
            Next h
            Input(Fxa, dummy)
            Input(Fxa, Light(r))
            Input(Fxa, Ratio(r))
            Input(Fxa, Klight(r))
            Input(Fxa, Human(r))
            Input(Fxa, Kwork(r))
            Input(Fxa, Wsensi(r))
            Input(Fxa, dummy)
            For h = 1 To 24
                Input(Fxa, dummy)
                For m = 1 To 3
                    Input(Fxa, Dlight(r, m, h))
                Next m
                For m = 1 To 3
                    Input(Fxa, Dhuman(r, m, h))
                Next m
                For m = 1 To 3
                    Input(Fxa, Dapara(r, m, h))
                Next m
            Next h
            Input(Fxa, dummy)
            ' Hour 0 is the first of the 25 ventilation rows.
            For h = 0 To 24
                Input(Fxa, dummy)
                For m = 1 To 15
                    Input(Fxa, DVent(r, m, h))
                Next m
            Next h
        Next r
        FileClose(Fxa)
        dummy7 = fm
    End Sub

    ''' <summary>
    ''' Writes the building to fm (a label before each group, one table row a line) and to fw
    ''' the wall records its rooms use, taken from the library Wnfile. Strings go out with
    ''' &amp; "" because an empty grid cell leaves Nothing, which Mono's Write puts out as
    ''' "#ERROR 448#".
    ''' </summary>
    Sub DfileOut(ByVal fm As String, ByVal fw As String)

        Dim m, k, r, h, Ncd As Integer
        ' Nlib(code) flags codes 0..200 found in Wnfile, the same range the library arrays can
        ' hold.
        Dim Nlib(200) As Integer
        Dim Fxa As Integer
        Dim msg As String = ""
        Fxa = FreeFile()
        FileOpen(Fxa, fm, OpenMode.Output)
        WriteLine(Fxa, "建物名称", Bldg & "")
        WriteLine(Fxa, "室数", Nsitu)
        WriteLine(Fxa, "延べ床面積", tSf)
        WriteLine(Fxa, "入力種別", Jclas, JBldg, Jex)
        WriteLine(Fxa, "方位数", Ndc)
        For m = 1 To Ndc
            WriteLine(Fxa, Direct(m) & "", Av(m), Sita(m))
        Next m
        ' Write keeps RN(0..Nsitu − 1) on the label's line and WriteLine ends it with RN(Nsitu),
        ' giving the one-line list DfileInput reads.
        Write(Fxa, "室名称")
        For m = 0 To Nsitu - 1
            Write(Fxa, RN(m) & "")
        Next m
        WriteLine(Fxa, RN(Nsitu) & "")
        WriteLine(Fxa, "接地数", Ngn)
        For m = 1 To Ngn
            WriteLine(Fxa, Ground(m) & "", Ichi(m) & "", Soil(m) & "", Depth(m), Shtr(m), Rmd(m), Spe(m))
        Next m
        For r = 1 To Nsitu
            WriteLine(Fxa, "室番号", r, RN(r) & "")
            WriteLine(Fxa, "床面積・天井高・熱容量・切替時刻", Sf(r), Hc(r), QQ(r), mpm(r), mam(r))
            WriteLine(Fxa, "窓数", Nwindow(r))
            For k = 1 To Nwindow(r)
                ' Sixteen Writes and one WriteLine put each window's 17 fields on one line; walls
                ' and partitions follow the same pattern with 6 and 5 fields.
                For m = 1 To 16
                    Write(Fxa, Dwindow(r, m, k) & "")
                Next m
                WriteLine(Fxa, Dwindow(r, 17, k) & "")
            Next k
            WriteLine(Fxa, "壁数", Nwall(r))
            For k = 1 To Nwall(r)
                For m = 1 To 5
                    Write(Fxa, Dwall(r, m, k) & "")
                Next m
                WriteLine(Fxa, Dwall(r, 6, k) & "")
            Next k
            WriteLine(Fxa, "間仕切数", Npart(r))
            For k = 1 To Npart(r)
                For m = 1 To 4
                    Write(Fxa, Dpart(r, m, k) & "")
                Next m
                WriteLine(Fxa, Dpart(r, 5, k) & "")
            Next k
            WriteLine(Fxa, "空調種別", JTs(r), JHs(r))
            WriteLine(Fxa, "設定温度(時刻,第一～第六)")
            For h = 1 To 24
                WriteLine(Fxa, h, Temp(r, 1, h), Temp(r, 2, h), Temp(r, 3, h), Temp(r, 4, h), Temp(r, 5, h), Temp(r, 6, h))
            Next h
            WriteLine(Fxa, "設定湿度(時刻,第一～第六)")
            For h = 1 To 24
                WriteLine(Fxa, h, RHum(r, 1, h), RHum(r, 2, h), RHum(r, 3, h), RHum(r, 4, h), RHum(r, 5, h), RHum(r, 6, h))
            Next h
            WriteLine(Fxa, "照明・人体・機器", Light(r), Ratio(r), Klight(r), Human(r), Kwork(r), Wsensi(r))
            WriteLine(Fxa, "発熱(時刻,照明1～3,人体1～3,機器1～3)")
            For h = 1 To 24
                WriteLine(Fxa, h, Dlight(r, 1, h), Dlight(r, 2, h), Dlight(r, 3, h), Dhuman(r, 1, h), Dhuman(r, 2, h), Dhuman(r, 3, h), Dapara(r, 1, h), Dapara(r, 2, h), Dapara(r, 3, h))
            Next h
            WriteLine(Fxa, "換気(時刻,1～15)")
            For h = 0 To 24
                Write(Fxa, h)
                For m = 1 To 14
                    Write(Fxa, DVent(r, m, h) & "")
                Next m
                WriteLine(Fxa, DVent(r, 15, h) & "")
            Next h
        Next r
        FileClose(Fxa)

        ' Nlib marks the codes the library holds.
        If Dir(Wnfile) <> "" Then
            FileOpen(Fxa, Wnfile, OpenMode.Input)
            Do While Not EOF(Fxa)
                ' Reading the library also loads each record into IDname, WDname and WDkato, which
                ' InputWallData later writes out; a code that appears twice keeps its last record.
                Input(Fxa, Ncd)
                For m = 0 To 10
                    Input(Fxa, IDname(Ncd, 0, m))
                    Input(Fxa, WDname(Ncd, m))
                    Input(Fxa, IDname(Ncd, 1, m))
                Next m
                For m = 0 To 10
                    Input(Fxa, WDkato(Ncd, 0, m))
                    Input(Fxa, WDkato(Ncd, 1, m))
                    Input(Fxa, WDkato(Ncd, 2, m))
                    Input(Fxa, WDkato(Ncd, 3, m))
                Next m
                Nlib(Ncd) = 1
            Loop
            FileClose(Fxa)
        End If
        ' Deleting fw first makes InputWallData create it for the first code and append each later
        ' code once, so fw ends with one record per distinct library code in use.
        If Dir(fw) <> "" Then Kill(fw)
        ' Val stops at a "-n" suffix, so "12-1" gives code 12.
        For r = 1 To Nsitu
            For k = 1 To Nwindow(r)
                ' The code sits in column 6 for windows and column 2 for walls and partitions.
                WallCopy(Val(Dwindow(r, 6, k)), Nlib, fw, msg)
            Next k
            For k = 1 To Nwall(r)
                WallCopy(Val(Dwall(r, 2, k)), Nlib, fw, msg)
            Next k
            For k = 1 To Npart(r)
                WallCopy(Val(Dpart(r, 2, k)), Nlib, fw, msg)
            Next k
        Next r
        ' msg lists each missing code once, in the order first met.
        If msg <> "" Then
            MsgBox("壁コード" & msg & " が壁コード.txtにありません！", MsgBoxStyle.OkOnly, "壁データエラー")
        End If
    End Sub

    ''' <summary>
    ''' Appends the library record of code Ncd to fw (once), or adds a code the library lacks
    ''' to the list msg.
    ''' </summary>
    Private Sub WallCopy(ByVal Ncd As Integer, ByVal Nlib() As Integer, ByVal fw As String, ByRef msg As String)
        ' Padding with spaces matches whole codes only: with msg " 5 12", code 12 is found and
        ' skipped, while code 1 is added even though "12" contains a 1.
        If Nlib(Ncd) = 1 Then
            InputWallData(Ncd, fw)
        ElseIf InStr(msg & " ", " " & Ncd & " ") = 0 Then
            msg = msg & " " & Ncd
        End If
    End Sub

End Module
