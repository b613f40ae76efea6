Imports System.IO

Public Class SuccsFileSave
    Dim fb As String
    Private Sub SuccsFileSave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With SaveFileDialog1
            '[ファイルの種類]に表示される選択肢を指定する
            '指定しないとすべてのファイルが表示される

            .Filter = "すべてのファイル(*.*)|*.*|データファイル(*.dat)|*.dat"
            '[ファイルの種類]ではじめに選択されるものを指定する

            .FilterIndex = 2
            .FileName = Fm
            .RestoreDirectory = True

            'ダイアログボックスを閉じる前に現在のディレクトリを復元し
            'ファイルが既に存在しているときは上書き確認のメッセージを表示する
            .CreatePrompt = True
            .OverwritePrompt = True

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Fm = SaveFileDialog1.FileName
                If IsNothing(Fm) = False Then
                    '拡張子とファイル名を分離
                    CoeffCom.FileName(Fm, fb)
                    Fw = fb & ".wal"

                    ' Any old .wal file at that path is removed before DfileOut runs.
                    If System.IO.File.Exists(Fw) Then
                        Dim objFile As New System.IO.FileInfo(Fw)
                        objFile.Delete()
                    End If
                    DfileOut(Fm, Fw)
                End If
            End If
        End With
        ' Fy is cleared whether the dialog was confirmed or cancelled, just before the form
        ' closes.
        Fy = ""
        Me.Close()
    End Sub
End Class
