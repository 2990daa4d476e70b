Imports System.Net
Imports System.Net.Sockets

Module basMail

#Region " SMTPデータ定義 "

    ''' <summary>
    ''' SMTP settings shared by Send_Mail2, Get_Sys_SMTP and Put_Sys_SMTP. The defaults (port 587,
    ''' interval 60) hold until Get_Sys_SMTP overwrites them from the INI file.
    ''' </summary>
    Public strSMTPHost As String = ""
    Public intSMTPPort As Integer = 587
    Public strSMTPUser As String = ""
    Public strSMTPPass As String = ""
    Public intSMTPInterval As Integer = 60

#End Region

#Region " POPアカウント情報 "

    'サーバー名、ユーザー名、パスワード
    Public strPOPHost As String = ""
    ''' <summary>
    ''' POP account used by Get_Mail. Get_Sys_POP fills it from the INI file and Put_Sys_POP writes
    ''' it back.
    ''' </summary>
    Public strPOPUser As String = ""
    Public strPOPPass As String = ""
    Public intPOPPort As Integer = 110

#End Region

#Region " POPデータ読込 "

    ''' <summary>
    ''' Encoding name that StreamWriteAndRead uses both to encode each outgoing POP command and to
    ''' decode each server reply.
    ''' </summary>
    Public cset As String = "ISO-2022-JP"
    ''' <summary>
    ''' Set True at the start of Get_Mail and back to False after the connection is closed. The
    ''' reset sits outside the Try, so it also runs after a failure.
    ''' </summary>
    Public blnPopRead As Boolean = False

    ''' <summary>
    ''' Message count taken from the last LIST reply. Get_Mail retrieves messages 1 to this value
    ''' and returns it.
    ''' </summary>
    Public intPopDataCount As Integer = 0

    ''' <summary>
    ''' Parallel per-message arrays indexed from 1 to intPopDataCount, with slot 0 left unused.
    ''' Get_Mail collects at most 500 message numbers, so slots above 500 are not reached through
    ''' it.
    ''' </summary>
    Public strPopData(1000) As String
    Public strPopHeadData(1000) As String
    Public strPopSubjectData(1000) As String
    Public strPopSendDate(1000) As String
    Public strPopToData(1000) As String
    Public strPopFromData(1000) As String
    Public strPopBodyData(1000) As String

#End Region

#Region " データ読込（教示付き） "

    ''' <summary>
    ''' Subject filter for Get_Mail. When it is empty, every decoded message is stored; otherwise
    ''' only subjects that contain it and do not contain "RE" are stored, and the rest are deleted
    ''' unsaved.
    ''' </summary>
    Public strPopSaveSubject As String = ""

#End Region

    '変換先エンコーディング名
    Public Function ConvertBase64Subject(ByVal subjectEncoding As Text.Encoding, ByVal sourceText As String) As String

        ' Builds an RFC 2047 encoded-word from the whole text in one piece, with no folding. For
        ' example, with an encoding whose HeaderName is "iso-2022-jp", the text's bytes in that
        ' encoding become Base64 and the result is "=?iso-2022-jp?B?<base64>?=".
        ' Base64FormattingOptions.None keeps the Base64 on one line.
        Dim encodedWordFormat = "=?{0}?B?{1}?="
        Return String.Format(encodedWordFormat, subjectEncoding.HeaderName, Convert.ToBase64String(subjectEncoding.GetBytes(sourceText), Base64FormattingOptions.None))

    End Function

    'RFC2047にある「encoded-word」の構造は次のとおりです。
    '    =?char-set?encoding?encoded-text?= 
    'char-set には用いられている文字集合、
    'encoding にはエンコードスキーム、
    'encoded-text にはエンコードされたテキストが入ります。
    'エンコードスキームには「Base64」の場合「B」、
    '「Quoted-Printable(本文中の8ビットデータは「=XX」形式(XXは16進数))」の場合「Q」が入ります。
    '    Subject: =?iso-2022-jp?B?GyRCRnxLXDhsGyhC?= 
    'を VB.NET コードで記述すると
    '    """Subject: =?ISO-2022-JP?B?"" & _ 
    '                 ""GyRCRnxLXDhsGyhC?="" 
    'となります。

    '
    '---------------------------------------
    ' POPデータ読込
    '---------------------------------------
    Public Function Decode_MailData(ByVal strWData As String, ByVal intWWCount As Integer) As Integer

        ' Splits one raw RETR reply into header fields and body and stores them in slot intWWCount
        ' of the arrays. Returns 0 on success, or -1 after logging when any step throws, for
        ' example bad Base64, an unknown charset or an unparsable Date.
        Dim strWResultHead As String = ""
        Dim strWDecodeHead As String = ""
        Dim strWResultBody As String = ""

        Decode_MailData = 0

        Try

            ' The four header fields are cleared first, so headers missing from this message leave
            ' empty strings rather than values from a previous fill of the same slot.
            strPopSendDate(intWWCount) = ""
            strPopFromData(intWWCount) = ""
            strPopToData(intWWCount) = ""
            strPopSubjectData(intWWCount) = ""

            '---------------------------
            ' 複数の終了デリミタ対策
            ' レコード内に、ピリオドしかない行は正しい終了デリミタではなく、
            ' 本文中のドットがピリオドと重なり正しいデータ終端を認識できない場合の
            ' ヘッダー項目中にドットがある場合無視
            '---------------------------
            strWResultHead = Text.RegularExpressions.Regex.Replace(strWData, "\r\n\.\.", vbCrLf & ".")

            '---------------------------
            ' ヘッダーと本文を分離
            '---------------------------
            Dim oRegex As New Text.RegularExpressions.Regex("^(?<header>.*?)\r\n\r\n(?<body>.*)$", Text.RegularExpressions.RegexOptions.Singleline)
            Dim oMatch As Text.RegularExpressions.Match

            ' Matches on the text after POP3 dot-unstuffing, where "\r\n.." becomes "\r\n.". The
            ' header is everything before the first blank line and the body is everything after
            ' it. Singleline lets "." span line breaks. If there is no blank line, the match fails
            ' and both groups are empty strings. The header also begins with the server's status
            ' line, because the whole reply is passed in.
            oMatch = oRegex.Match(strWResultHead)
            strWDecodeHead = oMatch.Groups("header").Value  'ヘッダー
            ' Unfolds continuation lines before the split into lines. For example, "Subject: a\r\n
            ' b" becomes "Subject: a b", so a folded header is parsed as one line.
            strWDecodeHead = Text.RegularExpressions.Regex.Replace(strWDecodeHead, "\r\n\s+", " ")
            strWResultBody = oMatch.Groups("body").Value  '本文

            '---------------------------
            ' 文字コードへの変換
            '---------------------------
            Dim strWLine As String
            Dim intWPos As Integer
            Dim strWResult As String
            Dim strWTemp As String
            Dim strWCharset As String
            Dim strWEncoding As String
            Dim strWEncodedText As String
            Dim oWordMatch As Text.RegularExpressions.Match
            Dim bytWBin() As Byte
            Dim chrWBin() As Char

            strWCharset = ""
            intWPos = 0

            ' Each line is split at its first colon into a name and a value, and the value keeps
            ' its leading space. Lines without a colon are skipped. Names are compared
            ' case-sensitively in the Select Case below.
            For Each strWLine1 In strWDecodeHead.Replace(vbCrLf, vbLf).Split(vbLf)
                intWPos = strWLine1.IndexOf(":")
                If intWPos >= 0 Then

                    strWTemp = strWLine1.Substring(0, intWPos)
                    strWResult = strWLine1.Substring(intWPos + 1)
                    strWLine = ""
                    strWEncoding = strWResult

                    ' Consumes the value from left to right. Each pass appends the plain text
                    ' before an encoded word, then the decoded word, and continues with the text
                    ' after it. The loop ends when no complete encoded word remains.
                    While strWEncoding <> ""
                        ' Pattern of a lazy prefix, one or more "=?charset?encoding?text?=" words,
                        ' and the remaining text up to the end of the string.
                        oRegex = New System.Text.RegularExpressions.Regex( _
                            "^(?<preascii>.*?)" & _
                            "(?:=\?(?<charset>.+?)\?(?<encoding>.+?)\?(?<encodedtext>.+?)\?=)+" & _
                            "(?<postascii>.*?)$")
                        oWordMatch = oRegex.Match(strWEncoding)

                        ' No complete encoded word was found, so the rest of the value is appended
                        ' unchanged. For example, " hello" is appended as " hello" and the loop
                        ' ends.
                        If oWordMatch.Groups("charset").Value = "" OrElse oWordMatch.Groups("encoding").Value = "" OrElse oWordMatch.Groups("encodedtext").Value = "" Then
                            strWLine &= strWEncoding
                            strWEncoding = ""
                        Else

                            strWLine &= oWordMatch.Groups("preascii").Value

                            ' Only an uppercase "B" word is decoded. Any other scheme, such as "Q"
                            ' or a lowercase "b", is rebuilt unchanged into the line.
                            If oWordMatch.Groups("encoding").Value = "B" Then
                                strWCharset = oWordMatch.Groups("charset").Value
                                chrWBin = oWordMatch.Groups("encodedtext").Value.ToCharArray
                                ' Invalid Base64 throws a FormatException, and an unknown charset
                                ' name throws from GetEncoding. Either error lands in the Catch,
                                ' so the function returns -1.
                                bytWBin = Convert.FromBase64CharArray(chrWBin, 0, chrWBin.Length)
                                strWEncodedText = Text.Encoding.GetEncoding(oWordMatch.Groups("charset").Value).GetString(bytWBin)

                                strWLine &= strWEncodedText
                            Else
                                strWLine &= "=?" & oWordMatch.Groups("charset").Value & "?" & _
                                            oWordMatch.Groups("encoding").Value & "?" & _
                                            oWordMatch.Groups("encodedtext").Value & "?="
                            End If
                            ' The text after the matched word becomes the input of the next pass.
                            strWEncoding = oWordMatch.Groups("postascii").Value

                        End If

                    End While
                    Select Case strWTemp
                        Case "Date"
                            ' Date uses the raw value, not the decoded line, and keeps text up to
                            ' two characters past the last colon (the seconds), which drops any
                            ' zone suffix. For example, " ... 10:20:30 +0900" becomes "...
                            ' 10:20:30". The result is reformatted by DateTime.Parse and ToString
                            ' in the current culture.
                            strWLine = strWResult.Substring(0, strWResult.LastIndexOf(":") + 3).Trim
                            strPopSendDate(intWWCount) = DateTime.Parse(strWLine).ToString
                        Case "From"
                            strPopFromData(intWWCount) = strWLine
                        Case "To"
                            strPopToData(intWWCount) = strWLine
                        Case "Subject"
                            strPopSubjectData(intWWCount) = strWLine
                    End Select

                End If

            Next

            ' The header and body are stored only when every header line parsed without an
            ' exception. The stored header is the unfolded form.
            strPopHeadData(intWWCount) = strWDecodeHead
            strPopBodyData(intWWCount) = strWResultBody

            Decode_MailData = 0

        Catch ex As Exception

            Write_LogData("Decode_MailData", ex.Message)
            Decode_MailData = -1

        End Try

    End Function

    '
    'メールサーバーからデータ取得
    '
    Public Function Get_Mail() As Integer

        ' Runs one POP3 session: greeting, USER, PASS, LIST, then RETR, decode and store or delete
        ' for each message, then QUIT. Each reply must start with "+", or an exception is thrown,
        ' logged in the Catch, and the function returns 0. On success it returns intPopDataCount.
        Dim intwRet As Integer

        Dim tcp As TcpClient
        Dim stm As NetworkStream
        Dim r As IO.StringReader

        Dim intWMailKazu As Integer = 0
        Dim intWWCount As Integer = 0
        ' Message numbers from LIST are kept in slots 1 to 500. The bound check stops collecting
        ' after 500.
        Dim strMailNumber(500) As String

        Dim intWWPos As Integer

        Try

            ' The wait cursor is restored at the end of the function, after the Try, on both
            ' outcomes.
            Cursor.Current = Cursors.WaitCursor

            blnPopRead = True

            'POP3 サーバに接続する
            tcp = New TcpClient()
            tcp.Connect(strPOPHost, intPOPPort)
            stm = tcp.GetStream()

            'POP3 サーバからの応答メッセージを処理する
            '最初に "+OK" を受信する
            Dim res As String = StreamWriteAndRead(stm, "", cset)
            ' The greeting is read with an empty request, so StreamWriteAndRead only reads.
            If Not res.StartsWith("+") Then
                Throw New Exception("接続エラー:" & res)
            End If

            'USER コマンドを送信する
            res = StreamWriteAndRead(stm, "USER " & strPOPUser & vbCrLf, cset)
            If Not res.StartsWith("+") Then
                Throw New Exception("USERエラー:" & res)
            End If

            'PASS コマンドを送信する
            res = StreamWriteAndRead(stm, "PASS " & strPOPPass & vbCrLf, cset)
            If Not res.StartsWith("+") Then
                Throw New Exception("PASSエラー:" & res)
            End If

            'LIST コマンドを送信する（全件）
            res = StreamWriteAndRead(stm, "LIST " & vbCrLf, cset)
            ' LIST is multi-line, so StreamWriteAndRead keeps reading until the "\r\n.\r\n"
            ' terminator arrives.
            If Not res.StartsWith("+") Then
                Throw New Exception("LISTエラー:" & res)
            End If

            If Not res = "." Then
                'レコード数取得（1行目は状態行）
                r = New IO.StringReader(res)
                ' Skips the status line. Each following line is "number size" until the line ".".
                r.ReadLine()

                While True

                    Dim s As String = r.ReadLine()
                    If s = "." Then Exit While
                    ' intWWPos > 0 requires a space that is not the first character. Lines without
                    ' one are skipped and are not counted.
                    intWWPos = s.IndexOf(" "c)
                    If intWWPos > 0 AndAlso intWMailKazu < strMailNumber.GetUpperBound(0) Then
                        intWMailKazu += 1
                        strMailNumber(intWMailKazu) = s.Substring(0, intWWPos)
                    End If

                End While

                intPopDataCount = intWMailKazu

            End If

            'RETR コマンドを送信する
            For intWWCount = 1 To intPopDataCount

                ' Messages are requested by position from 1 to the count taken from LIST.
                res = StreamWriteAndRead(stm, "RETR " & intWWCount.ToString & vbCrLf, cset)
                If Not res.StartsWith("+") Then
                    Throw New Exception("RETR " & intWWCount.ToString & " エラー:" & res)
                End If

                strPopData(intWWCount) = res

                intwRet = Decode_MailData(res, intWWCount)
                ' When decoding fails, the message is neither stored nor deleted, so it stays on
                ' the server for the next run.
                If intwRet = -1 Then

                ElseIf (strPopSaveSubject.Length > 0 AndAlso (strPopSubjectData(intWWCount).IndexOf(strPopSaveSubject) < 0 OrElse strPopSubjectData(intWWCount).IndexOf("RE") >= 0)) = False Then

                    Dim strwSave As String
                    Dim strwValue As String

                    strwSave = "INSERT INTO 受信データ (日付,本文,差出人,宛先,件名,ヘッダー)"

                    ' Values are embedded as SQL string literals, with each single quote doubled
                    ' so that the literal stays closed.
                    strwValue = " values ('" & Replace(strPopSendDate(intWWCount), "'", "''") & "','" & _
                                            Replace(strPopBodyData(intWWCount), "'", "''") & "','" & _
                                            Replace(strPopFromData(intWWCount), "'", "''") & "','" & _
                                            Replace(strPopToData(intWWCount), "'", "''") & "','" & _
                                            Replace(strPopSubjectData(intWWCount), "'", "''") & "','" & _
                                            Replace(strPopHeadData(intWWCount), "'", "''") & "') "

                    ' intDBSelect = 1 selects Execute_Query; any other value selects
                    ' Execute_Query_Compact. A return of -1 is treated as failure.
                    If intDBSelect = 1 Then
                        intwRet = Execute_Query(strwSave & strwValue, 0)
                    Else
                        intwRet = Execute_Query_Compact(strwSave & strwValue, 0)
                    End If
                    ' DELE is sent only after a successful insert, so a message whose insert
                    ' failed remains on the server.
                    If intwRet = -1 Then
                    Else

                        'DELE コマンドでメッセージの削除要求を送信する
                        res = StreamWriteAndRead(stm, "DELE " & intWWCount.ToString & vbCrLf, cset)
                        If Not res.StartsWith("+") Then
                            Throw New Exception("DELE " & intWWCount.ToString & " エラー:" & res)
                        End If

                    End If
                Else
                    'DELE コマンドでメッセージの削除要求を送信する
                    res = StreamWriteAndRead(stm, "DELE " & intWWCount.ToString & vbCrLf, cset)
                    ' Messages rejected by the subject filter are deleted without being stored.
                    If Not res.StartsWith("+") Then
                        Throw New Exception("DELE " & intWWCount.ToString & " エラー:" & res)
                    End If

                End If

                ' Lets the UI process its messages between downloads.
                Application.DoEvents()

            Next

            'QUIT コマンドを送信する
            res = StreamWriteAndRead(stm, "QUIT" & vbCrLf, cset)
            ' Under POP3, DELE marks take effect only once QUIT is accepted. If an exception
            ' occurs before QUIT, the messages marked in this session stay on the server.
            If Not res.StartsWith("+") Then
                Throw New Exception("QUITエラー:" & res)
            End If

            Get_Mail = intPopDataCount

        Catch ex As Exception

            intwRet = Write_LogData("Get_Mail", ex.Message)

            Get_Mail = 0
        End Try

        ' tcp is Nothing if the failure happened before it was created. Closing here, outside the
        ' Try, runs after both success and failure.
        If tcp IsNot Nothing Then tcp.Close()

        blnPopRead = False

        Cursor.Current = Cursors.Default

    End Function

    '
    'SysINIファイルからPOPサーバー情報の読込
    '
    Public Function Get_Sys_POP() As Integer

        ' Reads the POP section of "<exe name>.ini" in the application folder into the module
        ' fields. Each key is read into the 256-character buffer. The function always returns 0,
        ' and a non-numeric PortNumber makes Int32.Parse throw to the caller.
        Dim intWret As Integer
        Dim strwReadBuffer As New System.Text.StringBuilder
        Dim strwFileName As String
        Dim strwPathName As String

        Get_Sys_POP = 0

        strwReadBuffer.Capacity = 256

        'INIファイル名生成
        strwPathName = Get_AppPath2()
        ' Adds a trailing backslash so that the file name is joined to the folder correctly.
        If strwPathName.EndsWith("\") = False Then
            strwPathName = strwPathName & "\"
        End If
        strwFileName = strwPathName & Get_AppExeName2() & ".ini"

        'ホスト名取得
        intWret = GetPrivateProfileString("POP", "ServerName", "", strwReadBuffer, strwReadBuffer.Capacity, strwFileName)
        strPOPHost = strwReadBuffer.ToString

        'ポート番号取得
        intWret = GetPrivateProfileString("POP", "PortNumber", "110", strwReadBuffer, strwReadBuffer.Capacity, strwFileName)
        ' The default "110" applies when the key is absent.
        intPOPPort = Int32.Parse(strwReadBuffer.ToString)

        '保存件名取得
        intWret = GetPrivateProfileString("POP", "SaveSubject", "", strwReadBuffer, strwReadBuffer.Capacity, strwFileName)
        ' SaveSubject is read from the POP section here, but it is written by Put_Sys_SMTP, not by
        ' Put_Sys_POP.
        strPopSaveSubject = strwReadBuffer.ToString

        'ユーザ名取得
        intWret = GetPrivateProfileString("POP", "UserName", "", strwReadBuffer, strwReadBuffer.Capacity, strwFileName)
        strPOPUser = strwReadBuffer.ToString

        'パスワード取得
        intWret = GetPrivateProfileString("POP", "UserPass", "", strwReadBuffer, strwReadBuffer.Capacity, strwFileName)
        strPOPPass = strwReadBuffer.ToString

    End Function

    '
    'SysINIファイルからSMTPサーバー情報の読込
    '
    Public Function Get_Sys_SMTP() As Integer

        ' Reads the SMTP section of the same INI file. PortNumber defaults to "587" and Interval
        ' to "60", and both throw from Int32.Parse if they are not numeric.
        Dim intWret As Integer
        Dim strwReadBuffer As New System.Text.StringBuilder
        Dim strwFileName As String
        Dim strwPathName As String

        Get_Sys_SMTP = 0

        strwReadBuffer.Capacity = 256

        'INIファイル名生成
        strwPathName = Get_AppPath2()
        If strwPathName.EndsWith("\") = False Then
            strwPathName = strwPathName & "\"
        End If
        strwFileName = strwPathName & Get_AppExeName2() & ".ini"

        'ホスト名取得
        intWret = GetPrivateProfileString("SMTP", "ServerName", "", strwReadBuffer, strwReadBuffer.Capacity, strwFileName)
        strSMTPHost = strwReadBuffer.ToString

        'ポート番号取得
        intWret = GetPrivateProfileString("SMTP", "PortNumber", "587", strwReadBuffer, strwReadBuffer.Capacity, strwFileName)
        intSMTPPort = Int32.Parse(strwReadBuffer.ToString)

        'ユーザ名取得
        intWret = GetPrivateProfileString("SMTP", "UserName", "", strwReadBuffer, strwReadBuffer.Capacity, strwFileName)
        strSMTPUser = strwReadBuffer.ToString

        'パスワード取得
        intWret = GetPrivateProfileString("SMTP", "UserPass", "", strwReadBuffer, strwReadBuffer.Capacity, strwFileName)
        strSMTPPass = strwReadBuffer.ToString

        'Interval取得
        intWret = GetPrivateProfileString("SMTP", "Interval", "60", strwReadBuffer, strwReadBuffer.Capacity, strwFileName)
        intSMTPInterval = Int32.Parse(strwReadBuffer.ToString)

    End Function


    '
    'SysINIファイルへPOPサーバー情報の書込み
    '
    Public Function Put_Sys_POP() As Integer

        ' Writes host, port, user and password back to the POP section of the INI file. The port
        ' is written as its decimal text.
        Dim intWret As Integer
        Dim strwReadBuffer As New System.Text.StringBuilder
        Dim strwFileName As String
        Dim strwPathName As String

        Put_Sys_POP = 0

        strwReadBuffer.Capacity = 256

        'INIファイル名生成
        strwPathName = Get_AppPath2()
        If strwPathName.EndsWith("\") = False Then
            strwPathName = strwPathName & "\"
        End If
        strwFileName = strwPathName & Get_AppExeName2() & ".ini"

        'ホスト名書込み
        intWret = WritePrivateProfileString("POP", "ServerName", strPOPHost, strwFileName)

        'ポート番号書込み
        intWret = WritePrivateProfileString("POP", "PortNumber", intPOPPort.ToString.Trim, strwFileName)

        'ユーザ名書込み
        intWret = WritePrivateProfileString("POP", "UserName", strPOPUser, strwFileName)

        'パスワード書込み
        intWret = WritePrivateProfileString("POP", "UserPass", strPOPPass, strwFileName)

    End Function

    '
    'SysINIファイルへSMTPサーバー情報の書込み
    '
    Public Function Put_Sys_SMTP() As Integer

        ' Writes the SMTP settings, and also SaveSubject into the POP section, which is the only
        ' place in the module that stores that key.
        Dim intWret As Integer
        Dim strwReadBuffer As New System.Text.StringBuilder
        Dim strwFileName As String
        Dim strwPathName As String

        Put_Sys_SMTP = 0

        strwReadBuffer.Capacity = 256

        'INIファイル名生成
        strwPathName = Get_AppPath2()
        If strwPathName.EndsWith("\") = False Then
            strwPathName = strwPathName & "\"
        End If
        strwFileName = strwPathName & Get_AppExeName2() & ".ini"

        'ホスト名書込み
        intWret = WritePrivateProfileString("SMTP", "ServerName", strSMTPHost, strwFileName)

        'ポート番号書込み
        intWret = WritePrivateProfileString("SMTP", "PortNumber", intSMTPPort.ToString.Trim, strwFileName)

        'ユーザ名書込み
        intWret = WritePrivateProfileString("SMTP", "UserName", strSMTPUser, strwFileName)

        'パスワード書込み
        intWret = WritePrivateProfileString("SMTP", "UserPass", strSMTPPass, strwFileName)

        'Interval書込み
        intWret = WritePrivateProfileString("SMTP", "Interval", intSMTPInterval.ToString.Trim, strwFileName)

        'SaveSubject書込み
        intWret = WritePrivateProfileString("POP", "SaveSubject", strPopSaveSubject, strwFileName)

    End Function

    '
    'メール送信処理
    '
    Public Function Send_Mail(ByVal strwSMTP As String, _
                            ByVal intwPort As Integer, _
                            ByVal strwID As String, _
                            ByVal strwPass As String, _
                            ByVal strwFrom As String, _
                            ByVal strwTo As String, _
                            ByVal strwSubject As String, _
                            ByVal strwBody As String) As Integer

        ' Sends one plain message to one recipient through the given server with SSL and explicit
        ' credentials. Returns 1 on success, or 0 after a message box and a log entry. A malformed
        ' From or To address throws before the Try, to the caller.
        Dim sc As Net.Mail.SmtpClient
        Dim intwRet As Integer
        Dim WResult As Integer = 0

        Dim oMS As New Net.Mail.MailMessage

        oMS.From = New Net.Mail.MailAddress(strwFrom)
        oMS.To.Add(New Net.Mail.MailAddress(strwTo))

        '件名
        oMS.Subject = strwSubject

        '本文
        oMS.Body = strwBody


        'SmtpClientオブジェクトの作成
        sc = New Net.Mail.SmtpClient()
        'メールを送信するSMTPサーバーを指定する
        sc.Host = strwSMTP
        sc.Port = intwPort
        sc.Credentials = New Net.NetworkCredential(strwID, strwPass)

        'SMTPサーバーに接続し、メールを送信する
        sc.EnableSsl = True
        ' Timeout is in milliseconds, so 100000 means 100 seconds.
        sc.Timeout = 100000

        Try

            sc.Send(oMS)
            WResult = 1

        Catch ex As Exception

            MessageBox.Show("エラー：" & ex.Message, "メール送信エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            intwRet = basLogWrite.Write_LogData("送信エラー:" & ex.Message, strwTo & " 宛てに、件名：" & strwSubject)

            WResult = 0

        End Try

        'リソースを解放する
        oMS.Dispose()
        ' Disposal follows the Try, so it runs whether sending succeeded or failed.
        sc.Dispose()

        Send_Mail = WResult

    End Function

    ''' <summary>
    ''' Sends a message using the module SMTP settings rather than parameters. Cc and Bcc each take
    ''' a single address, the subject is pre-encoded, and attachments are taken from index 1 onward.
    ''' Returns 1 on success or 0 on a send failure, and errors while building the message are
    ''' rethrown.
    ''' </summary>
    Public Function Send_Mail2(ByVal strSMTPFrom As String, _
                              ByVal strSMTPTo As String, _
                              ByVal strSMTPCc As String, _
                              ByVal strSMTPBcc As String, _
                              ByVal strMailTitle As String, _
                              ByVal strMailText As String, _
                              ByVal strSMTPFromDisp As String, _
                              ByVal strMailSig As String, _
                              ByVal strMailAttach() As String) As Integer

        Dim WResult As Integer = 0
        Dim intWWCount As Integer
        Dim intWRet As Integer

        Try

            Cursor.Current = Cursors.WaitCursor

            Dim SMTP As New Net.Mail.SmtpClient
            SMTP.Host = strSMTPHost
            SMTP.Port = intSMTPPort
            SMTP.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.Network
            SMTP.Credentials = New NetworkCredential(strSMTPUser, strSMTPPass)
            SMTP.EnableSsl = True
            SMTP.Timeout = 100000

            Using Msg As New Net.Mail.MailMessage

                ' The display name is optional. When it is empty, only the address is used.
                If strSMTPFromDisp.Length = 0 Then
                    Msg.From = New Net.Mail.MailAddress(strSMTPFrom)
                Else
                    Msg.From = New Net.Mail.MailAddress(strSMTPFrom, strSMTPFromDisp)
                End If

                Msg.To.Add(New Net.Mail.MailAddress(strSMTPTo))

                ' Cc and Bcc must be empty strings, not Nothing, when unused; Equals on Nothing
                ' would throw.
                If strSMTPCc.Equals(String.Empty) = False Then
                    Msg.CC.Add(New Net.Mail.MailAddress(strSMTPCc))
                End If

                If strSMTPBcc.Equals(String.Empty) = False Then
                    Msg.Bcc.Add(New Net.Mail.MailAddress(strSMTPBcc))
                End If

                ' The subject is turned into a Base64 encoded-word with ConvertBase64Subject, and
                ' the body uses the same ISO-2022-JP encoding.
                Msg.Subject = ConvertBase64Subject(System.Text.Encoding.GetEncoding("csISO2022JP"), strMailTitle)
                Msg.BodyEncoding = System.Text.Encoding.GetEncoding("csISO2022JP")
                ' The signature is appended after a line break.
                Msg.Body = strMailText & vbCrLf & strMailSig

                ' Index 0 of the attachment array is ignored. For example, {"", "a.pdf", "b.txt"}
                ' attaches two files, and an array of length 0 or 1 attaches none. A missing file
                ' makes the Attachment constructor throw to the outer Catch.
                If strMailAttach.Length > 1 Then

                    Dim objAttachment As Net.Mail.Attachment

                    For intWWCount = 1 To strMailAttach.Length - 1
                        objAttachment = New Net.Mail.Attachment(strMailAttach(intWWCount))
                        Msg.Attachments.Add(objAttachment)
                    Next

                End If

                ' Send failures are handled here and return 0. Failures while building the message
                ' reach the outer Catch, which rethrows them.
                Try

                    Cursor.Current = Cursors.WaitCursor

                    SMTP.Send(Msg)
                    WResult = 1

                Catch ex As Exception

                    ' The cursor is reset before the message box appears.
                    Cursor.Current = Cursors.Default
                    MessageBox.Show("エラー：" & ex.Message, "メール送信エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    intWRet = basLogWrite.Write_LogData("送信エラー:" & ex.Message, strSMTPTo & " 宛てに、件名：" & strMailTitle)
                    WResult = 0

                End Try

            End Using

            SMTP.Dispose()

        Catch ex As Exception

            WResult = 0
            Throw ex

        End Try

        Cursor.Current = Cursors.Default

        Send_Mail2 = WResult

    End Function

    '
    'データの書込みと読込み
    '
    Public Function StreamWriteAndRead(ByVal stm As Object, ByVal req As String, ByVal cst As String) As String
        ' stm is late-bound, and its Write, Flush and Read are resolved at run time. The function
        ' sends req when it is non-empty, reads one chunk, and for a "+" reply to RETR or LIST
        ' keeps reading until the POP3 terminator. It returns the whole reply, including the
        ' status line and terminator.
        Dim amount As Integer
        Dim buf As Byte()
        Dim res As String
        Dim buf2 As Byte()

        If Not req = "" Then
            buf2 = System.Text.Encoding.GetEncoding(cst).GetBytes(req)
            stm.Write(buf2, 0, buf2.Length)
            stm.Flush()
        End If

        '---------------------------
        ' 1 回受信
        '---------------------------
        res = ""
        ' Upper bound 1024*1024-1 gives a 1,048,576-byte buffer for each read.
        buf = New Byte(1024 * 1024 - 1) {}
        ' A read of 0 bytes means the peer closed the connection, which is raised as "Read
        ' Error.".
        amount = stm.Read(buf, 0, buf.Length)
        If 0 < amount Then
            ' The buffer is trimmed to the bytes actually read, so the unused zero bytes are not
            ' decoded. For example, a 35-byte read keeps buf(0) to buf(34).
            ReDim Preserve buf(amount - 1)
            res = System.Text.Encoding.GetEncoding(cst).GetString(buf)
        Else
            Throw New Exception("Read Error.")
        End If

        '---------------------------
        ' データが複数ある場合対応
        ' 複数行の場合、終端は
        ' [CR][LF].[CR][LF]
        ' このため、終端までループ
        '---------------------------
        If res.StartsWith("+") And (req.ToUpper.StartsWith("RETR") Or req.ToUpper.StartsWith("LIST")) Then
            '終端を検出できていない場合、継続して受信する
            Do While Not res.EndsWith(vbCrLf & "." & vbCrLf)
                ' Only RETR and LIST replies (matched case-insensitively through ToUpper) are read
                ' to the terminator; single-line replies return after one read. For example, "+OK
                ' 2\r\n1 120\r\n2 300\r\n.\r\n" already ends with the terminator, so no further
                ' read happens.
                buf = New Byte(1024 * 1024 - 1) {}
                amount = stm.Read(buf, 0, buf.Length)
                If 0 < amount Then
                    ReDim Preserve buf(amount - 1)
                    res = res & System.Text.Encoding.GetEncoding(cst).GetString(buf)
                Else
                    Throw New Exception("Read Error.")
                End If
            Loop
        End If

        Return res
    End Function

End Module
