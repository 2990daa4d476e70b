' Writes processing log lines into the log folder under the application path, one CSV file per day
' of the month.
Imports System
Imports System.Data.Odbc


Module basLogWrite

    Public intDBSelect As Integer
    ''・・・・■　処理ログデータ出力関連　■・・・・・・・・・・・・・・・・・・・・
    Public Function Write_LogData(ByVal strWData As String, ByVal strWData2 As String) As Integer
        Dim strPath As String = ""
        Dim strFile As String = ""

        strPath = Get_AppPath2() & "\log"

        ' Day 5 gives "05.csv".
        strFile = Date.Today.Day.ToString("00")
        strFile = strFile & ".csv"

        If strWData.Length > 0 Then Put_LogData_MonthInDay(strPath, strFile, strWData, strWData2)

        Return 0

    End Function
End Module
