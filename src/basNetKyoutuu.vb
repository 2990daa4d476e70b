Imports System.IO
Imports System.Text

Module basNetKyoutuu

    ''' <summary>
    ''' About ボックスに表示するアイコンのパス。Nothing のときは実行ファイルのアイコンを使う
    ''' </summary>
    Public strAppIcon As String

    ''' <summary>
    ''' 実行ファイルのあるフォルダ（末尾の区切り文字なし）
    ''' </summary>
    Public Function Get_AppPath2() As String
        ' GetDirectoryName gives no trailing separator, so callers join paths with "\" themselves.
        Return Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    ''' <summary>
    ''' 拡張子を除いた実行ファイル名
    ''' </summary>
    Public Function Get_AppExeName2() As String
        Return Path.GetFileNameWithoutExtension(Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    Public Function Get_CommandLine() As String
        Return Interaction.Command()
    End Function

    ''' <summary>
    ''' INI ファイルの読込み。ファイル、セクション、キーがなければ既定値を返す。
    ''' 値は intSize - 1 文字までで切り、sbReturn に入れ直す。戻り値は入れた文字数
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String, _
                                            ByVal sbReturn As StringBuilder, ByVal intSize As Integer, ByVal strFileName As String) As Integer
        Dim strValue As String = strDefault
        Dim blnInSection As Boolean = False

        If File.Exists(strFileName) Then
            ' A section header line switches blnInSection on or off. A key therefore matches only
            ' under a header with the wanted name, and the first match wins.
            For Each strLine As String In File.ReadAllLines(strFileName, Encoding.Default)
                Dim strTrim As String = strLine.Trim
                If strTrim.StartsWith("[") AndAlso strTrim.EndsWith("]") Then
                    blnInSection = String.Equals(strTrim.Substring(1, strTrim.Length - 2).Trim, strSection, StringComparison.OrdinalIgnoreCase)
                ElseIf blnInSection AndAlso strTrim.IndexOf("="c) > 0 AndAlso _
                       String.Equals(strTrim.Substring(0, strTrim.IndexOf("="c)).Trim, strKey, StringComparison.OrdinalIgnoreCase) Then
                    ' The value is everything after the first "=", trimmed, so "a = b=c" gives
                    ' "b=c". A line starting with "=" never matches, because IndexOf must be above
                    ' 0.
                    strValue = strTrim.Substring(strTrim.IndexOf("="c) + 1).Trim
                    Exit For
                End If
            Next
        End If

        ' Keeps at most intSize - 1 characters: intSize 256 gives up to 255. An intSize of 0 or
        ' less makes Substring throw.
        If strValue.Length > intSize - 1 Then strValue = strValue.Substring(0, intSize - 1)
        ' Clearing first makes the result replace the builder's old text instead of appending to
        ' it.
        sbReturn.Length = 0
        sbReturn.Append(strValue)
        Return strValue.Length
    End Function

    ''' <summary>
    ''' INI ファイルへの書込み。ファイル、セクション、キーがなければ作り、あれば値を置き換える
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal strSection As String, ByVal strKey As String, ByVal strValue As String, ByVal strFileName As String) As Integer
        Dim lstLines As New List(Of String)
        ' Index of the matched section header, or -1 while none has been found.
        Dim intSection As Integer = -1
        ' Position where a new key line goes. It moves down as the section's lines are scanned.
        Dim intInsert As Integer = -1

        If File.Exists(strFileName) Then lstLines.AddRange(File.ReadAllLines(strFileName, Encoding.Default))

        For intI As Integer = 0 To lstLines.Count - 1
            Dim strTrim As String = lstLines(intI).Trim
            If strTrim.StartsWith("[") AndAlso strTrim.EndsWith("]") Then
                ' Meeting the next header after the target section ends the scan, so only the
                ' first section with that name is searched or extended.
                If intSection >= 0 Then Exit For
                If String.Equals(strTrim.Substring(1, strTrim.Length - 2).Trim, strSection, StringComparison.OrdinalIgnoreCase) Then
                    intSection = intI
                    intInsert = intI + 1
                End If
            ElseIf intSection >= 0 AndAlso strTrim.Length > 0 Then
                If strTrim.IndexOf("="c) > 0 AndAlso _
                   String.Equals(strTrim.Substring(0, strTrim.IndexOf("="c)).Trim, strKey, StringComparison.OrdinalIgnoreCase) Then
                    ' The line is rewritten as key=value using the caller's spelling of the key.
                    ' Any spacing or letter case the file had on that line is dropped.
                    lstLines(intI) = strKey & "=" & strValue
                    File.WriteAllLines(strFileName, lstLines, Encoding.Default)
                    Return 1
                End If
                ' Each non-blank line of the section moves the insert point past it. A new key
                ' therefore follows the section's last entry and goes before any trailing blank
                ' lines.
                intInsert = intI + 1
            End If
        Next

        ' With no matching section, a header is appended at the end and the key is inserted
        ' directly after it.
        If intSection < 0 Then
            lstLines.Add("[" & strSection & "]")
            intInsert = lstLines.Count
        End If
        lstLines.Insert(intInsert, strKey & "=" & strValue)
        ' Written with Encoding.Default, the same encoding the readers use. Both paths return 1,
        ' and I/O errors are passed to the caller.
        File.WriteAllLines(strFileName, lstLines, Encoding.Default)
        Return 1
    End Function

    ''' <summary>
    ''' ファイル選択ダイアログ。キャンセルのときは "" を返す
    ''' </summary>
    Public Function Get_FileName(ByVal strFileName As String, ByVal strInitDir As String, ByVal strFilter As String, ByVal strTitle As String) As String
        Using objDlg As New OpenFileDialog
            objDlg.FileName = strFileName
            objDlg.InitialDirectory = strInitDir
            objDlg.Filter = strFilter
            objDlg.Title = strTitle
            ' Using disposes the dialog even on this early return.
            If objDlg.ShowDialog() = DialogResult.OK Then Return objDlg.FileName
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' 指定秒数待つ。その間も画面は応答する
    ''' </summary>
    Public Function Sleep_Time_With_Doevents(ByVal intSecond As Integer) As Integer
        ' The end time is fixed once, and the loop polls every 50 ms with DoEvents. An intSecond
        ' of 0 or less returns almost at once.
        Dim dtEnd As Date = Now.AddSeconds(intSecond)
        Do While Now < dtEnd
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return 0
    End Function

    ''' <summary>
    ''' Integer.Parse が受け付ける文字列のときだけ True
    ''' </summary>
    Public Function Is_Numeric(ByVal strData As String) As Boolean
        Dim intDummy As Integer
        ' Only whole numbers in Integer range pass; "1.5" or "3000000000" give False.
        Return Integer.TryParse(strData, intDummy)
    End Function

    ''' <summary>
    ''' ログを1行追加する（日時,タイトル,内容）。前の日付に書かれたファイルは作り直す
    ''' </summary>
    Public Sub Put_LogData_MonthInDay(ByVal strPath As String, ByVal strFile As String, ByVal strTitle As String, ByVal strData As String)
        Dim strFullName As String = Path.Combine(strPath, strFile)

        Directory.CreateDirectory(strPath)
        ' A file last written on an earlier date is deleted, so the first line written today
        ' starts it afresh instead of extending it.
        If File.Exists(strFullName) AndAlso File.GetLastWriteTime(strFullName).Date < Date.Today Then File.Delete(strFullName)

        ' Each field is quoted and inner quotes are doubled, so the line stays a three-field CSV
        ' record even when the title or data contains quotes.
        File.AppendAllText(strFullName, """" & Now.ToString("yyyy/MM/dd HH:mm:ss") & """,""" & _
                           strTitle.Replace("""", """""") & """,""" & strData.Replace("""", """""") & """" & vbCrLf, Encoding.Default)
    End Sub

    ''' <summary>
    ''' SQL Server で SQL を実行する。接続文字列は INI の [DB] ConnectString。
    ''' 戻り値は処理した行数、エラーのときはログに書いて -1
    ''' </summary>
    Public Function Execute_Query(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        Dim sbConnect As New StringBuilder(256)
        ' The connection string comes from the program's INI beside the executable. With the 256
        ' buffer, values longer than 255 characters are cut.
        GetPrivateProfileString("DB", "ConnectString", "", sbConnect, sbConnect.Capacity, Get_AppPath2() & "\" & Get_AppExeName2() & ".ini")
        Try
            ' The connection and command are disposed on both exit paths, including the Return
            ' inside Using.
            Using objCn As New SqlClient.SqlConnection(sbConnect.ToString), objCmd As New SqlClient.SqlCommand(strSQL, objCn)
                objCn.Open()
                Return objCmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' Any failure, including an empty connection string that makes Open throw, is logged
            ' and turned into -1.
            Write_LogData("Execute_Query", ex.Message)
            Return -1
        End Try
    End Function

End Module
