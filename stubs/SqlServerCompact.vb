' Stand-in for SQL Server Compact, which can't be had here: Execute_Query_Compact only logs that
' no Compact database is available and returns -1, as on any database error.

Module basSqlServerCompact

    Public Function Execute_Query_Compact(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        Write_LogData("Execute_Query_Compact", "SQL Server Compact はありません: " & strSQL)
        Return -1
    End Function

End Module
