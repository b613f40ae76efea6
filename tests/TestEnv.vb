' Shared helpers: run in the program's folder (src/bin/Debug) so "../../Calcdat\…" resolves,
' and answer the modal message boxes and dialogs that a form opens.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestEnv
    Public ReadOnly ExeDir As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(New Uri(GetType(TestEnv).Assembly.CodeBase).LocalPath), "../../../../src/bin/Debug"))

    Public Sub InExeDir()
        Environment.CurrentDirectory = ExeDir
    End Sub

    ' Runs action and answers every modal window it opens, as a user pressing Enter (the default
    ' button: OK, Yes, a file dialog's Open/Save) or, with cancel, Escape.
    Public Sub Answering(ByVal action As Action, Optional ByVal cancel As Boolean = False)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If Not f.Modal Then Continue For
                                   If cancel OrElse f.AcceptButton Is Nothing Then f.DialogResult = DialogResult.Cancel Else f.AcceptButton.PerformClick()
                                   Exit For
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
    End Sub
End Module
