Public Class IndicialCalc
    ''' <summary>
    ''' The room (J) side film in W/m²K, the 9 that SuccsCal3 and Unitfunction assume. Layer 1 of
    ''' the grid is the J face.
    ''' </summary>
    Public Const AlphaJ As Double = 9.0
    ''' <summary>
    ''' Modes found per calculation; those beyond the ninth are folded into index 10.
    ''' </summary>
    Public Const Nmode As Integer = 200
    Dim Kcalc As Integer

    Private Sub IndicialCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim nf, j As Integer
        Dim fg As String
        ' Same layout BuildingDat reads: three header fields, then 13 triples.
        nf = FreeFile()
        FileOpen(nf, Wzfile, OpenMode.Input)
        Input(nf, fg)
        Input(nf, fg)
        Input(nf, fg)
        For j = 1 To 13
            Input(nf, PName(j))
            Input(nf, PCond(j))
            Input(nf, PSpec(j))
        Next
        FileClose(nf)
        Column2.Items.Add("")
        For j = 1 To 13
            Column2.Items.Add(PName(j))
        Next
        DataGridView1.AllowUserToAddRows = False
        DataGridView2.AllowUserToAddRows = False
        DataGridView1.RowCount = 11
        DataGridView2.RowCount = 11
        For j = 0 To 10
            DataGridView1(0, j).Value = Str(j + 1)
            DataGridView2(0, j).Value = Str(j)
        Next
        Kcalc = 0
    End Sub

    ''' <summary>
    ''' Step responses of the layers d (m), lam (W/mK), cap (Wh/m³K), J face first, between the
    ''' film AlphaJ on the J face and ak on the K face (ak = 0: no film, the K face touches the
    ''' ground node). Returns U and, for the first nm roots β of the transfer element B of the
    ''' four-pole matrix, md(n, 0..3) = AX, EE (= β, 1/h), AT, AB: the residues of
    ''' φX = A/(sB), φT = 1/(sB) and φJ = D/(sB) at s = −β.
    ''' </summary>
    Public Shared Sub Modes(ByVal d() As Double, ByVal lam() As Double, ByVal cap() As Double, ByVal ak As Double, ByVal nm As Integer, ByRef u As Double, ByRef md(,) As Double)
        Dim i, n As Integer
        Dim t, h, x0, x1, xm, r, a, b, dd, db, b0, b1 As Double
        ReDim md(nm, 3)
        r = 1 / AlphaJ
        t = 0
        For i = 0 To d.Length - 1
            r = r + d(i) / lam(i)
            t = t + d(i) * Math.Sqrt(cap(i) / lam(i))
        Next
        If ak > 0 Then r = r + 1 / ak
        u = 1 / r
        ' The roots lie about π/t apart in √β; the scan steps a hundredth of that.
        h = Math.PI / t / 100
        x0 = h
        Pole(x0 * x0, d, lam, cap, ak, a, b0, dd, db)
        n = 0
        Do While n < nm
            x1 = x0 + h
            Pole(x1 * x1, d, lam, cap, ak, a, b1, dd, db)
            If Math.Sign(b1) <> Math.Sign(b0) Then
                Dim xa As Double = x0, xb As Double = x1, ba As Double = b0
                For i = 1 To 60
                    xm = (xa + xb) / 2
                    Pole(xm * xm, d, lam, cap, ak, a, b, dd, db)
                    If Math.Sign(b) = Math.Sign(ba) Then
                        xa = xm
                        ba = b
                    Else
                        xb = xm
                    End If
                Next
                xm = (xa + xb) / 2
                Pole(xm * xm, d, lam, cap, ak, a, b, dd, db)
                n = n + 1
                md(n, 1) = xm * xm
                md(n, 0) = a / (md(n, 1) * db)
                md(n, 2) = 1 / (md(n, 1) * db)
                md(n, 3) = dd / (md(n, 1) * db)
            End If
            x0 = x1
            b0 = b1
        Loop
    End Sub

    ''' <summary>
    ''' The four-pole matrix [[a, b], [c, dd]] of film J, the layers and film K at s = −beta,
    ''' where a layer is [[cos ωd, sin ωd/(λω)], [−λω sin ωd, cos ωd]], ω = √(beta·cap/λ).
    ''' db is dB/dβ.
    ''' </summary>
    Private Shared Sub Pole(ByVal beta As Double, ByVal d() As Double, ByVal lam() As Double, ByVal cap() As Double, ByVal ak As Double, ByRef a As Double, ByRef b As Double, ByRef dd As Double, ByRef db As Double)
        Dim i As Integer
        Dim m11, m12, m21, m22, p11, p12, p21, p22 As Double
        Dim w, wp, cs, sn, l11, l12, l21, q11, q12, q21, n11, n12, n21, n22 As Double
        m11 = 1 : m12 = 1 / AlphaJ : m21 = 0 : m22 = 1
        p11 = 0 : p12 = 0 : p21 = 0 : p22 = 0
        For i = 0 To d.Length - 1
            w = Math.Sqrt(beta * cap(i) / lam(i))
            wp = w / (2 * beta)
            cs = Math.Cos(w * d(i))
            sn = Math.Sin(w * d(i))
            l11 = cs
            l12 = sn / (lam(i) * w)
            l21 = -lam(i) * w * sn
            q11 = -d(i) * sn * wp
            q12 = (d(i) * cs * w - sn) / (lam(i) * w * w) * wp
            q21 = -lam(i) * (sn + w * d(i) * cs) * wp
            ' (M·L)' = M'·L + M·L'
            n11 = p11 * l11 + p12 * l21 + m11 * q11 + m12 * q21
            n12 = p11 * l12 + p12 * l11 + m11 * q12 + m12 * q11
            n21 = p21 * l11 + p22 * l21 + m21 * q11 + m22 * q21
            n22 = p21 * l12 + p22 * l11 + m21 * q12 + m22 * q11
            p11 = n11 : p12 = n12 : p21 = n21 : p22 = n22
            n11 = m11 * l11 + m12 * l21
            n12 = m11 * l12 + m12 * l11
            n21 = m21 * l11 + m22 * l21
            n22 = m21 * l12 + m22 * l11
            m11 = n11 : m12 = n12 : m21 = n21 : m22 = n22
        Next
        If ak > 0 Then
            m12 = m12 + m11 / ak
            m22 = m22 + m21 / ak
            p12 = p12 + p11 / ak
        End If
        a = m11
        b = m12
        dd = m22
        db = p12
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i, j, m, nl As Integer
        Dim u As Double
        Dim md(,) As Double = Nothing
        Dim d(10), lam(10), cap(10) As Double
        Kcalc = 0
        Kcode = Val(TextBox1.Text)
        If Kcode < 1 Or Kcode > 200 Then
            MsgBox("構造コードは 1～200 で入力してください")
            Exit Sub
        End If
        nl = 0
        For m = 0 To 10
            IDname(Kcode, 0, m) = 0
            WDname(Kcode, m) = ""
            IDname(Kcode, 1, m) = 0
            j = Column2.Items.IndexOf(DataGridView1(1, m).Value)
            If j > 0 And Val(DataGridView1(2, m).Value) > 0 Then
                IDname(Kcode, 0, nl) = j
                WDname(Kcode, nl) = PName(j)
                IDname(Kcode, 1, nl) = Val(DataGridView1(2, m).Value)
                d(nl) = IDname(Kcode, 1, nl) / 1000
                lam(nl) = Val(PCond(j))
                cap(nl) = Val(PSpec(j))
                nl = nl + 1
            End If
        Next
        If nl = 0 Then
            MsgBox("材料と厚さを入力してください")
            Exit Sub
        End If
        ReDim Preserve d(nl - 1), lam(nl - 1), cap(nl - 1)
        Modes(d, lam, cap, Val(TextBox2.Text), Nmode, u, md)
        For i = 0 To 3
            WDkato(Kcode, i, 0) = u
            WDkato(Kcode, i, 10) = 0
        Next
        For m = 1 To Nmode
            For i = 0 To 3
                If m <= 9 Then
                    WDkato(Kcode, i, m) = md(m, i)
                ElseIf i <> 1 Then
                    WDkato(Kcode, i, 10) = WDkato(Kcode, i, 10) + md(m, i) / md(m, 1)
                End If
            Next
        Next
        For m = 0 To 10
            For i = 0 To 3
                DataGridView2(i + 1, m).Value = Format(WDkato(Kcode, i, m), "0.00000")
            Next
        Next
        Kcalc = Kcode
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim n0 As Long
        If Kcalc = 0 Or Kcalc <> Val(TextBox1.Text) Then
            MsgBox("先に計算してください")
            Exit Sub
        End If
        n0 = 0
        If Dir(Wnfile) <> "" Then n0 = FileLen(Wnfile)
        InputWallData(Kcalc, Wnfile)
        If FileLen(Wnfile) = n0 Then
            MsgBox("構造コード" + Str(Kcalc) + " は既に登録されています")
        Else
            MsgBox("構造コード" + Str(Kcalc) + " を登録しました")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
