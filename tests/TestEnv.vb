' Shared helpers: run in the program's folder (src/bin/Debug) so "../../Calcdat\…" resolves,
' and answer the modal message boxes and dialogs that a form opens.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestEnv
    Public ReadOnly ExeDir As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(New Uri(GetType(TestEnv).Assembly.CodeBase).LocalPath), "../../../../src/bin/Debug"))

    Public Sub InExeDir()
        Environment.CurrentDirectory = ExeDir
    End Sub

    ' Runs action and answers every modal window it opens, as a user pressing Enter (the default
    ' button: OK, Yes, a file dialog's Open/Save) or, with cancel, Escape. The newest window is
    ' answered first and the click is posted, so a prompt the click opens (e.g. a save dialog's
    ' "create it?") is answered on a later tick.
    Public Sub Answering(ByVal action As Action, Optional ByVal cancel As Boolean = False)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For i = Application.OpenForms.Count - 1 To 0 Step -1
                                   Dim f As Form = Application.OpenForms(i)
                                   If Not f.Modal Then Continue For
                                   If cancel OrElse f.AcceptButton Is Nothing Then f.DialogResult = DialogResult.Cancel Else f.BeginInvoke(New Action(AddressOf f.AcceptButton.PerformClick))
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
