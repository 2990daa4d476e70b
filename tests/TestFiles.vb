' The program keeps its settings, logs and grid layouts beside csv2mail.exe, and the modules hold
' shared state, so the tests run one at a time and start from no files.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestFiles
    Public ReadOnly IniFile As String = Path.Combine(Get_AppPath2(), Get_AppExeName2() & ".ini")

    ''' <summary>
    ''' Closes the next message box that this thread shows, as the user's OK would.
    ''' </summary>
    Public Sub CloseNextMessageBox()
        Dim objTimer As New Timer With {.Interval = 200}
        AddHandler objTimer.Tick, Sub()
                                      For Each objForm As Form In Application.OpenForms
                                          If objForm.GetType.Name = "MessageBoxForm" Then
                                              objTimer.Dispose()
                                              objForm.Close()
                                              Exit For
                                          End If
                                      Next
                                  End Sub
        objTimer.Start()
    End Sub

    Public Sub Reset()
        File.Delete(IniFile)
        If Directory.Exists(Path.Combine(Get_AppPath2(), "log")) Then Directory.Delete(Path.Combine(Get_AppPath2(), "log"), True)
    End Sub
End Module
