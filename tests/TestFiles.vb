' The program keeps its settings, logs and grid layouts beside csv2mail.exe, and the modules hold
' shared state, so the tests run one at a time and start from no files.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestFiles
    Public ReadOnly IniFile As String = Path.Combine(Get_AppPath2(), Get_AppExeName2() & ".ini")

    Public Sub Reset()
        File.Delete(IniFile)
        If Directory.Exists(Path.Combine(Get_AppPath2(), "log")) Then Directory.Delete(Path.Combine(Get_AppPath2(), "log"), True)
    End Sub
End Module
