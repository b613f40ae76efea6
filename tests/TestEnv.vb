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
                               ' The last modal one is on top (a file dialog's create/overwrite prompt). The
                               ' press is posted: Mono's timer does not tick again inside its own Tick.
                               Dim f As Form = Nothing
                               For Each o As Form In Application.OpenForms
                                   If o.Modal Then f = o
                               Next
                               If f Is Nothing Then Return
                               If cancel OrElse f.AcceptButton Is Nothing Then f.DialogResult = DialogResult.Cancel Else f.BeginInvoke(New Action(AddressOf f.AcceptButton.PerformClick))
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
    End Sub
End Module
