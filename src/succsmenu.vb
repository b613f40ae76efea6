' Main menu window of a program that computes room temperature and heating and cooling loads. On
' load it records the startup folder, shows the title text and fills the shared month table in
' CoeffCom; after that, each menu item opens its own modeless form. Calculation and graph items
' first write a number into the shared CoeffCom.JTo and only then build their form, so that value
' is already set while the new form is constructed and loaded. The remaining items work on the
' data file named in CoeffCom.Fm.
Option Strict On
Public Class Succsmenu
   Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナーによって生成されたコード "

   Public Sub New()
      MyBase.New()

      InitializeComponent()

      ' InitializeComponent() 呼び出しの後で初期化を追加します。
   End Sub

#End Region
   Private Sub DataPrint()
      ' Filter holds two entries and FilterIndex is 1-based, so 2 preselects the .dat entry;
      ' FileName pre-fills the dialog with the current data file path.
      OpenFileDialog1.Filter = _
"すべてのファイル(*.*)|*.*|データファイル(*.dat)|*.dat"
      OpenFileDialog1.FilterIndex = 2
      OpenFileDialog1.FileName = CoeffCom.Fm
      OpenFileDialog1.ShowDialog()
   End Sub

   Private Sub SuccsMenu_Load(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles MyBase.Load
      ' StartupPath is the folder holding the running executable, so CoeffCom.DirOpen starts out
      ' pointing there.
      CoeffCom.DirOpen = Application.StartupPath()
      Dim Title0 = "＊＊ 室温及び負荷変動解析プログラム Ver.3.1＊＊"
      Dim Title1 = "建物の室温及び冷暖房負荷の"
      Dim Title2 = "日周期・年間変動を逐次積分法により解析"
      Dim Title3 = "計算結果を1時間毎に"
      Dim Title4 = "CSVファイルに出力"
      Dim Enter As String = ControlChars.CrLf
      ' Each doubled CrLf leaves a blank line, separating the title from the two description
      ' blocks.
      Label1.Text = Enter & Title0 & Enter & Enter & Title1 & Enter & Title2 & Enter & Enter & Title3 & Enter & Title4
      ' Ndays(m) is the number of days before month m in a 365-day year, and Ndays(13) closes the
      ' year. Month m spans days Ndays(m)+1 to Ndays(m+1); for example, March 1 is day Ndays(3)+1
      ' = 60.
      CoeffCom.Ndays(1) = 0 : CoeffCom.Ndays(2) = 31 : CoeffCom.Ndays(3) = 59
      CoeffCom.Ndays(4) = 90 : CoeffCom.Ndays(5) = 120 : CoeffCom.Ndays(6) = 151
      CoeffCom.Ndays(7) = 181 : CoeffCom.Ndays(8) = 212 : CoeffCom.Ndays(9) = 243
      CoeffCom.Ndays(10) = 273 : CoeffCom.Ndays(11) = 304 : CoeffCom.Ndays(12) = 334
      CoeffCom.Ndays(13) = 365
      CoeffCom.clear4()
   End Sub

   ''' <summary>
   ''' End stops the whole process at once, so any other open forms go away without their closing
   ''' events running.
   ''' </summary>
   Private Sub MenuEnd_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                             Handles MenuEnd.Click
      End
   End Sub

   Private Sub MenuFile0_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuFile0.Click
      ' Each click creates a new instance and shows it modelessly, so several copies of the same
      ' window can be open together.
      Dim SFO As System.Windows.Forms.Form = New SuccsFileOpen
      SFO.Show()
   End Sub

   Private Sub MenuFile1_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuFile1.Click
      Dim BD As System.Windows.Forms.Form = New BuildingDat
      BD.Show()
   End Sub

   Private Sub MenuFile2_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuFile2.Click
      Dim SFS As System.Windows.Forms.Form = New SuccsFileSave
      SFS.Show()
   End Sub

   Private Sub MenuFile3_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs)
      ' MsgBox returns a MsgBoxResult, which is stored as its integer value and compared with Yes;
      ' any other answer skips DataPrint.
      Dim FTx As Integer = MsgBox("入力データファイルの印刷を実行しますか？", MsgBoxStyle.YesNo, "印刷確認")
      If FTx = MsgBoxResult.Yes Then DataPrint()
      Exit Sub
   End Sub

   Private Sub MenuFile4_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuFile4.Click
      Dim IndiCal As System.Windows.Forms.Form = New IndicialCalc
      IndiCal.Show()
   End Sub

   Private Sub Graphshow_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuGraph.Click, Graphshow.Click
      ' Both the graph menu item and the Graphshow control use JTo 7. The calculation items use 0
      ' to 5: Calc0 gets 0, Calc1 gets 1, Calc2 gets 2, Calc3 gets 3, Calc6 gets 4 and Calc7 gets
      ' 5.
      CoeffCom.JTo = 7
      Dim SPO As System.Windows.Forms.Form = New SuccsPost1
      SPO.Show()
   End Sub

   Private Sub MenuCalc2_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuCalc2.Click
      CoeffCom.JTo = 1
      Dim calc1 As System.Windows.Forms.Form = New Calc1
      calc1.Show()
   End Sub

   Private Sub MenuCalc1_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuCalc1.Click
      CoeffCom.JTo = 0
      Dim Calc0 As System.Windows.Forms.Form = New Calc0
      Calc0.Show()
   End Sub

   Private Sub MenuFile5_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuFile5.Click
      ' Unlike the calculation items, this one leaves CoeffCom.JTo unchanged.
      Dim WinCal As System.Windows.Forms.Form = New windowCalc
      WinCal.Show()
   End Sub

   Private Sub MenuItem5_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuItem5.Click
      CoeffCom.JTo = 2
      Dim Calc2 As System.Windows.Forms.Form = New Calc2
      Calc2.Show()
   End Sub

   Private Sub MenuItem6_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuItem6.Click
      CoeffCom.JTo = 3
      Dim Calc3 As System.Windows.Forms.Form = New Calc3
      Calc3.Show()
   End Sub

   Private Sub MenuItem7_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuItem7.Click
      CoeffCom.JTo = 4
      Dim Calc6 As System.Windows.Forms.Form = New Calc6
      Calc6.Show()
   End Sub

   Private Sub MenuItem8_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuItem8.Click
      CoeffCom.JTo = 5
      Dim Calc7 As System.Windows.Forms.Form = New Calc7
      Calc7.Show()
   End Sub

   ''' <summary>
   ''' Copies the current data file Fm beside it as Fm + ".bak", whose base name still leads to
   ''' the same .wal.
   ''' </summary>
   Private Sub MenuItem3_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) _
                               Handles MenuItem3.Click
      ' OrElse short-circuits, so Dir is only asked about a non-empty path. Dir returns "" when
      ' nothing matches, so a missing file gets the same message as no file loaded.
      If CoeffCom.Fm = "" OrElse Dir(CoeffCom.Fm) = "" Then
         MsgBox("データファイルが読み込まれていません！", MsgBoxStyle.OkOnly, "バックアップエラー")
         Exit Sub
      End If
      ' For example, C:\work\room.dat gives C:\work\room.dat.bak in the same folder.
      Dim Fb As String = CoeffCom.Fm & ".bak"
      FileCopy(CoeffCom.Fm, Fb)
      MsgBox(Fb & " にバックアップファイルを作成しました。", MsgBoxStyle.OkOnly, "バックアップファイル作成")
   End Sub

End Class
