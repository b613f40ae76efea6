Partial Class Succsmenu
   Inherits System.Windows.Forms.Form

   'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
   <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing AndAlso components IsNot Nothing Then
         components.Dispose()
      End If
      MyBase.Dispose(disposing)
   End Sub

   'Windows フォーム デザイナーで必要です。
   Private components As System.ComponentModel.IContainer

   Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
   Friend WithEvents MenuData As System.Windows.Forms.MenuItem
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
   Friend WithEvents MenuFile0 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuFile1 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuFile2 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuCalc As System.Windows.Forms.MenuItem
   Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
   Friend WithEvents MenuFile4 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuGraph As System.Windows.Forms.MenuItem
   Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
   Friend WithEvents Graphshow As System.Windows.Forms.MenuItem
   Friend WithEvents MenuCalc1 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuCalc2 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuCalc3 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuFile5 As System.Windows.Forms.MenuItem
   Friend WithEvents Label3 As System.Windows.Forms.Label
   Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
   Friend WithEvents Label4 As System.Windows.Forms.Label
   Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
   Friend WithEvents MenuEnd As System.Windows.Forms.MenuItem

   'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
   'Windows フォーム デザイナーを使用して変更できます。  
   'コード エディターを使って変更しないでください。
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Succsmenu))
      Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
      Me.MenuData = New System.Windows.Forms.MenuItem()
      Me.MenuFile0 = New System.Windows.Forms.MenuItem()
      Me.MenuFile1 = New System.Windows.Forms.MenuItem()
      Me.MenuFile2 = New System.Windows.Forms.MenuItem()
      Me.MenuFile4 = New System.Windows.Forms.MenuItem()
      Me.MenuFile5 = New System.Windows.Forms.MenuItem()
      Me.MenuItem2 = New System.Windows.Forms.MenuItem()
      Me.MenuItem3 = New System.Windows.Forms.MenuItem()
      Me.MenuCalc = New System.Windows.Forms.MenuItem()
      Me.MenuCalc1 = New System.Windows.Forms.MenuItem()
      Me.MenuCalc2 = New System.Windows.Forms.MenuItem()
      Me.MenuCalc3 = New System.Windows.Forms.MenuItem()
      Me.MenuItem5 = New System.Windows.Forms.MenuItem()
      Me.MenuItem6 = New System.Windows.Forms.MenuItem()
      Me.MenuItem1 = New System.Windows.Forms.MenuItem()
      Me.MenuItem7 = New System.Windows.Forms.MenuItem()
      Me.MenuItem8 = New System.Windows.Forms.MenuItem()
      Me.MenuGraph = New System.Windows.Forms.MenuItem()
      Me.MenuEnd = New System.Windows.Forms.MenuItem()
      Me.MenuItem4 = New System.Windows.Forms.MenuItem()
      Me.Label1 = New System.Windows.Forms.Label()
      Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
      Me.Label2 = New System.Windows.Forms.Label()
      Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
      Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
      Me.Graphshow = New System.Windows.Forms.MenuItem()
      Me.Label3 = New System.Windows.Forms.Label()
      Me.Label4 = New System.Windows.Forms.Label()
      Me.SuspendLayout()
      '
      'MainMenu1
      '
      Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuData, Me.MenuCalc, Me.MenuGraph, Me.MenuEnd, Me.MenuItem4})
      '
      'MenuData
      '
      Me.MenuData.Index = 0
      Me.MenuData.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFile0, Me.MenuFile1, Me.MenuFile2, Me.MenuFile4, Me.MenuFile5, Me.MenuItem2})
      Me.MenuData.Text = "解析データ"
      '
      'MenuFile0
      '
      Me.MenuFile0.Index = 0
      Me.MenuFile0.Text = "ファイル読み込み"
      '
      'MenuFile1
      '
      Me.MenuFile1.Index = 1
      Me.MenuFile1.Text = "データ新規入力・修正"
      '
      'MenuFile2
      '
      Me.MenuFile2.Index = 2
      Me.MenuFile2.Text = "ファイルへ保存"
      '
      'MenuFile4
      '
      Me.MenuFile4.Index = 3
      Me.MenuFile4.Text = "単位応答計算"
      '
      'MenuFile5
      '
      Me.MenuFile5.Index = 4
      Me.MenuFile5.Text = "窓特性値計算"
      '
      'MenuItem2
      '
      Me.MenuItem2.Index = 5
      Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3})
      Me.MenuItem2.Text = "オプション"
      '
      'MenuItem3
      '
      Me.MenuItem3.Index = 0
      Me.MenuItem3.Text = "バックアップファイル作成"
      '
      'MenuCalc
      '
      Me.MenuCalc.Index = 1
      Me.MenuCalc.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuCalc1, Me.MenuCalc2, Me.MenuCalc3, Me.MenuItem1})
      Me.MenuCalc.Text = "計算実行"
      '
      'MenuCalc1
      '
      Me.MenuCalc1.Index = 0
      Me.MenuCalc1.Text = "任意入力気象データ周期計算"
      '
      'MenuCalc2
      '
      Me.MenuCalc2.Index = 1
      Me.MenuCalc2.Text = "空衛学会便覧気象データ周期計算"
      '
      'MenuCalc3
      '
      Me.MenuCalc3.Index = 2
      Me.MenuCalc3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem6})
      Me.MenuCalc3.Text = "標準気象データ周期計算"
      '
      'MenuItem5
      '
      Me.MenuItem5.Index = 0
      Me.MenuItem5.Text = "has気象データ"
      '
      'MenuItem6
      '
      Me.MenuItem6.Index = 1
      Me.MenuItem6.Text = "hasH気象データ"
      '
      'MenuItem1
      '
      Me.MenuItem1.Index = 3
      Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem7, Me.MenuItem8})
      Me.MenuItem1.Text = "標準気象データ期間計算"
      '
      'MenuItem7
      '
      Me.MenuItem7.Index = 0
      Me.MenuItem7.Text = "has気象データ"
      '
      'MenuItem8
      '
      Me.MenuItem8.Index = 1
      Me.MenuItem8.Text = "hasH気象データ"
      '
      'MenuGraph
      '
      Me.MenuGraph.Index = 2
      Me.MenuGraph.Text = "グラフ表示"
      '
      'MenuEnd
      '
      Me.MenuEnd.Index = 3
      Me.MenuEnd.Text = "終了"
      '
      'MenuItem4
      '
      Me.MenuItem4.Index = 4
      Me.MenuItem4.Text = ""
      '
      'Label1
      '
      Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
      Me.Label1.Location = New System.Drawing.Point(133, 84)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(336, 230)
      Me.Label1.TabIndex = 0
      Me.Label1.Text = "Label1"
      Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'Label2
      '
      Me.Label2.AutoSize = True
      Me.Label2.BackColor = System.Drawing.Color.GreenYellow
      Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
      Me.Label2.ForeColor = System.Drawing.Color.Black
      Me.Label2.Location = New System.Drawing.Point(74, 24)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(460, 24)
      Me.Label2.TabIndex = 1
      Me.Label2.Text = "逐次積分法による室温及び負荷変動解析"
      '
      'PrintDialog1
      '
      Me.PrintDialog1.UseEXDialog = True
      '
      'MenuStrip1
      '
      Me.MenuStrip1.Font = New System.Drawing.Font("Yu Gothic UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
      Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
      Me.MenuStrip1.Name = "MenuStrip1"
      Me.MenuStrip1.Size = New System.Drawing.Size(624, 24)
      Me.MenuStrip1.TabIndex = 2
      Me.MenuStrip1.Text = "MenuStrip1"
      '
      'Graphshow
      '
      Me.Graphshow.Index = -1
      Me.Graphshow.Text = "グラフ表示"
      '
      'Label3
      '
      Me.Label3.AutoSize = True
      Me.Label3.Location = New System.Drawing.Point(355, 348)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(188, 17)
      Me.Label3.TabIndex = 3
      Me.Label3.Text = "Copyright YAMADA Taro"
      '
      'Label4
      '
      Me.Label4.AutoSize = True
      Me.Label4.Location = New System.Drawing.Point(469, 48)
      Me.Label4.Name = "Label4"
      Me.Label4.Size = New System.Drawing.Size(65, 17)
      Me.Label4.TabIndex = 4
      Me.Label4.Text = "2023.12"
      '
      'Succsmenu
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
      Me.ClientSize = New System.Drawing.Size(624, 412)
      Me.Controls.Add(Me.Label4)
      Me.Controls.Add(Me.Label3)
      Me.Controls.Add(Me.Label2)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.MenuStrip1)
      Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.Menu = Me.MainMenu1
      Me.Name = "Succsmenu"
      Me.Text = "SuccsMenu"
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
End Class
