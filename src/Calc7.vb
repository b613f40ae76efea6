' 標準気象データ期間計算 > hasH気象データ: Calc6 with JTo 5 and the hasH weather file.
Public Class Calc7
    Inherits Calc6

    Public Sub New()
        JT = 5 : Wfile = "../../hasH-Data\{0}_Si.hasH"
        Text = "hasH気象データによる期間計算"
    End Sub
End Class
