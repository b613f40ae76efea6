Public Class TempFileOpen
    Private Sub TempFileOpen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Load shows the dialog at once, seeded with CoeffCom.Fv, the path shared with the save
        ' form.
        With OpenFileDialog1
            .Filter = "ファイル(*.*)|*.*|データファイル(*.txt)|*.txt"
            ' FilterIndex is 1-based, so 2 preselects the *.txt filter.
            .FilterIndex = 2
            .RestoreDirectory = True
            .FileName = CoeffCom.Fv
        End With

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen path is kept in CoeffCom.Fv so both dialogs reopen on it.
            CoeffCom.Fv = OpenFileDialog1.FileName
            If Not IsNothing(CoeffCom.Fv) Then
                Call CoeffCom.Tfileinput(CoeffCom.Fv)
            Else
                MsgBox("指定されたデータファイルが開けません！", , "オープンエラー")
            End If
        Else
            ' Cancelling closes the form without reading anything.
            Me.Close()
        End If
        Me.Close()
    End Sub
End Class

Public Class TempFileSave
    Private Sub TempFileSave_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        With SaveFileDialog1
            .Filter = "すべてのファイル(*.*)|*.*|データファイル(*.txt)|*.txt"
            .FilterIndex = 2
            .FileName = CoeffCom.Fv 'ファイル名を指定する
            .RestoreDirectory = True
            ' The user is asked before a new file is created and before an existing one is
            ' overwritten.
            .CreatePrompt = True
            .OverwritePrompt = True
        End With

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CoeffCom.Fv = SaveFileDialog1.FileName
            If Not IsNothing(CoeffCom.Fv) Then
                Call CoeffCom.Tfileoutput(CoeffCom.Fv)
            End If
        End If
        ' The form closes whether or not a file was written.
        Me.Close()
    End Sub
End Class
