''' <summary>
''' Shows an open-file dialog as soon as the form loads, preset to the .dat filter and to the
''' current path in Fm; on OK the chosen path replaces Fm and is passed to DfileInput.
''' </summary>
Public Class SuccsFileOpen

    Private Sub SuccsFileOpen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With OpenFileDialog1
            .Filter = "ファイル(*.*)|*.*|データファイル(*.dat)|*.dat"
            .FilterIndex = 2
            '「ファイルの種類」で最初に選択されるものの設定
            '初期表示するファイル名

            .RestoreDirectory = True
            .FileName = Fm
            ' 「ファイルの種類」に表示される順番で、indexは1から始まります。

            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Fm = OpenFileDialog1.FileName
                If IsNothing(Fm) = False Then
                    DfileInput(Fm)
                Else
                    MsgBox("指定されたデータファイルが開けません！", MsgBoxStyle.OkOnly, "オープンエラー")
                End If
            Else
                Me.Close()
            End If
        End With
        ' The form closes after a load as well, not only on cancel.
        Me.Close()

    End Sub


End Class
