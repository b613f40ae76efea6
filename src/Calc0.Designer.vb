<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Calc0
    Inherits Calc1

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 10.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(815, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(440, 23)
        Me.Label16.Text = "任意入力気象データ"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(815, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "計算日"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(880, 61)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(40, 24)
        Me.TextBox8.Text = "1"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(922, 64)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "月"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(945, 61)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(40, 24)
        Me.TextBox9.Text = "30"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(987, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "日"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.Location = New System.Drawing.Point(815, 95)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "外気温を平均・振幅・最高時刻から作成"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(835, 124)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "平均(℃)"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(905, 121)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(45, 24)
        Me.TextBox10.Text = "2"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(960, 124)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "振幅(℃)"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(1030, 121)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(45, 24)
        Me.TextBox11.Text = "4"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(1085, 124)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "最高時刻"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(1160, 121)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(45, 24)
        Me.TextBox12.Text = "14"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.Location = New System.Drawing.Point(815, 155)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Text = "絶対湿度を一定値(g/kg)とする"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(1160, 152)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(45, 24)
        Me.TextBox13.Text = "3"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.Location = New System.Drawing.Point(815, 186)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Text = "日射量を大気透過率から計算"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Button6.Location = New System.Drawing.Point(815, 215)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 35)
        Me.Button6.Text = "読込"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Button7.Location = New System.Drawing.Point(905, 215)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(80, 35)
        Me.Button7.Text = "保存"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(815, 260)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowTemplate.Height = 21
        Me.DataGridView2.Size = New System.Drawing.Size(440, 425)
        '
        'Calc0
        '
        Me.ClientSize = New System.Drawing.Size(1275, 700)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.DataGridView2)
        Me.Name = "Calc0"
        Me.Text = "任意入力気象データによる周期的計算"
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView

End Class
