Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text.RegularExpressions

Public Class MailTests

    ''' <summary>
    ''' A one-mail SMTP listener on 127.0.0.1 that offers STARTTLS and AUTH PLAIN and keeps the
    ''' credentials (prefixed "TLS:" when they came after STARTTLS), the recipients and the message.
    ''' </summary>
    Private Class SmtpListener
        ''' <summary>
        ''' Port 0 lets the system choose a free port; the test reads it back from LocalEndpoint.
        ''' </summary>
        Public ReadOnly Listener As New TcpListener(IPAddress.Loopback, 0)
        ''' <summary>
        ''' Loaded from localhost.pfx beside the test binaries, with an empty password. The test's
        ''' validation callback accepts only this certificate's hash.
        ''' </summary>
        Public ReadOnly Certificate As New X509Certificate2(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "localhost.pfx"), "")
        Public ReadOnly Rcpt As New List(Of String)
        Public Message As String = ""
        Public Auth As String = ""
        ''' <summary>
        ''' Set once STARTTLS succeeds. After that, EHLO stops offering STARTTLS and captured
        ''' credentials get the "TLS:" prefix.
        ''' </summary>
        Private blnSecure As Boolean
        Private objThread As Threading.Thread

        Public Sub Start()
            Listener.Start()
            objThread = New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
            objThread.Start()
        End Sub

        Public Sub Wait()
            ' Waits at most 10 seconds, so a client that never sends QUIT cannot hang the test.
            ' The listener is stopped afterwards.
            objThread.Join(10000)
            Listener.Stop()
        End Sub

        Private Sub Serve()
            ' Serves exactly one connection, then the thread ends.
            Using objClient As TcpClient = Listener.AcceptTcpClient(), objStream As NetworkStream = objClient.GetStream()
                Dim objReader As New StreamReader(objStream, Encoding.ASCII)
                Dim objWriter As New StreamWriter(objStream, Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
                objWriter.WriteLine("220 test")
                Do
                    Dim strLine As String = objReader.ReadLine()
                    If strLine Is Nothing Then Exit Do
                    ' Recorded before dispatch, so RCPT still gets the generic "250 ok". The text
                    ' after "RCPT TO:" is trimmed of spaces and angle brackets, leaving the bare
                    ' address.
                    If strLine.ToUpperInvariant.StartsWith("RCPT TO:") Then Rcpt.Add(strLine.Substring(8).Trim(" "c, "<"c, ">"c))
                    ' A multi-line reply: "250-" lines continue it and the "250 " line ends it.
                    ' The client learns which extensions exist from these lines.
                    If strLine.ToUpperInvariant.StartsWith("EHLO") Then
                        objWriter.WriteLine("250-test")
                        If Not blnSecure Then objWriter.WriteLine("250-STARTTLS")
                        objWriter.WriteLine("250 AUTH PLAIN")
                    ElseIf strLine.ToUpperInvariant = "STARTTLS" Then
                        objWriter.WriteLine("220 go")
                        ' After "220 go" the TLS handshake runs on the same network stream. Reader
                        ' and writer are replaced so that every later command passes through
                        ' encryption.
                        Dim objSsl As New SslStream(objStream)
                        ' No client certificate is asked for and revocation is not checked.
                        objSsl.AuthenticateAsServer(Certificate, False, System.Security.Authentication.SslProtocols.Tls Or System.Security.Authentication.SslProtocols.Tls12, False)
                        objReader = New StreamReader(objSsl, Encoding.ASCII)
                        objWriter = New StreamWriter(objSsl, Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
                        blnSecure = True
                    ElseIf strLine.StartsWith("AUTH PLAIN ") Then
                        ' The AUTH PLAIN payload is base64 of NUL, user, NUL, password. Here that
                        ' yields the "TLS:", NUL, user1, NUL, pass1 value the test asserts. This
                        ' match is case-sensitive, unlike the other commands.
                        Auth = If(blnSecure, "TLS:", "") & Encoding.ASCII.GetString(Convert.FromBase64String(strLine.Substring(11)))
                        objWriter.WriteLine("235 ok")
                    ElseIf strLine.ToUpperInvariant = "DATA" Then
                        objWriter.WriteLine("354 go")
                        Dim sb As New StringBuilder
                        strLine = objReader.ReadLine()
                        ' Message lines are collected until a lone "." and rejoined with CRLF,
                        ' without undoing dot-stuffing.
                        Do Until strLine = "."
                            sb.Append(strLine).Append(vbCrLf)
                            strLine = objReader.ReadLine()
                        Loop
                        Message = sb.ToString
                        objWriter.WriteLine("250 ok")
                    ElseIf strLine.ToUpperInvariant = "QUIT" Then
                        objWriter.WriteLine("221 bye")
                        Exit Do
                    Else
                        ' Every other command, such as MAIL FROM or RCPT, gets "250 ok".
                        objWriter.WriteLine("250 ok")
                    End If
                Loop
            End Using
        End Sub
    End Class

    <Fact>
    Public Sub A_merged_mail_reaches_to_cc_and_bcc_with_display_name_japanese_subject_and_signature()
        Reset()
        Dim objSmtp As New SmtpListener
        objSmtp.Start()
        strSMTPHost = "127.0.0.1"
        intSMTPPort = CType(objSmtp.Listener.LocalEndpoint, IPEndPoint).Port
        strSMTPUser = "user1"
        strSMTPPass = "pass1"
        ' Saving and then loading sends the SMTP settings through the INI file before the mail
        ' goes out.
        Put_Sys_SMTP()
        Get_Sys_SMTP()
        ' Only the listener's own certificate is accepted, compared by hash. The callback is reset
        ' to Nothing after the send, so later code gets default validation.
        ServicePointManager.ServerCertificateValidationCallback = Function(s, c, ch, e) c.GetCertHashString() = objSmtp.Certificate.GetCertHashString()

        Dim intRet As Integer = basMail.Send_Mail2("from@example.com", "taro@example.com", "cc@example.com", "bcc@example.com",
                                                   "ご案内", "山田 様" & vbCrLf & "お知らせです。", "営業部", "--" & vbCrLf & "鈴木", {""})
        objSmtp.Wait()
        ServicePointManager.ServerCertificateValidationCallback = Nothing

        Assert.Equal(1, intRet)
        ' The "TLS:" prefix proves the credentials were sent only after STARTTLS.
        Assert.Equal("TLS:" & vbNullChar & "user1" & vbNullChar & "pass1", objSmtp.Auth)
        ' All three recipients arrive as RCPT commands in this order, while the next assertions
        ' show the Bcc address is kept out of the headers.
        Assert.Equal({"taro@example.com", "cc@example.com", "bcc@example.com"}, objSmtp.Rcpt.ToArray)
        ' The headers end at the first blank line; the body starts after the four-character
        ' CRLFCRLF.
        Dim strHead As String = objSmtp.Message.Substring(0, objSmtp.Message.IndexOf(vbCrLf & vbCrLf))
        Dim strBody As String = objSmtp.Message.Substring(strHead.Length + 4)
        Assert.Contains("To: taro@example.com", strHead)
        Assert.Contains("Cc: cc@example.com", strHead)
        Assert.DoesNotContain("bcc@example.com", strHead)
        Assert.Contains("<from@example.com>", strHead)
        ' The display name may be quoted and encoded as words, so it is decoded before comparing.
        Assert.Equal("営業部", DecodeWords(Regex.Match(strHead, "From: ""?([^""<]*)""? <").Groups(1).Value))
        Assert.Equal("ご案内", DecodeWords(Regex.Match(strHead, "Subject: (.*)").Groups(1).Value.Trim))
        Dim objJis As Encoding = Encoding.GetEncoding("iso-2022-jp")
        ' Body bytes are taken as ASCII and decoded as ISO-2022-JP. The signature follows the body
        ' after a CRLF, and TrimEnd drops trailing line breaks.
        Assert.Equal("山田 様" & vbCrLf & "お知らせです。" & vbCrLf & "--" & vbCrLf & "鈴木", objJis.GetString(Encoding.ASCII.GetBytes(strBody)).TrimEnd())
    End Sub

    <Fact>
    Public Sub Pop_fetch_reads_replies_in_any_pieces_dates_in_any_zone_and_mails_without_a_subject()
        Reset()
        Dim objListener As New TcpListener(IPAddress.Loopback, 0)
        Dim lstDele As New List(Of String)
        objListener.Start()
        Dim objThread As New Threading.Thread(
            Sub()
                Using objClient As TcpClient = objListener.AcceptTcpClient(), objStream As NetworkStream = objClient.GetStream()
                    Dim objReader As New StreamReader(objStream, Encoding.ASCII)
                    ' Writes the text plus CRLF. The byte count uses the string length, which
                    ' matches the bytes only for ASCII text.
                    Dim Send As Action(Of String) = Sub(strText) objStream.Write(Encoding.ASCII.GetBytes(strText & vbCrLf), 0, strText.Length + 2)
                    ' A 5-second read timeout. The IOException it raises is caught below, so the
                    ' thread ends quietly.
                    objStream.ReadTimeout = 5000
                    Send("+OK ready")
                    Try
                        Do
                            Dim strLine As String = objReader.ReadLine()
                            If strLine Is Nothing Then Exit Do
                            If strLine.StartsWith("LIST") Then
                                ' The whole LIST reply goes out in one write: two messages and the
                                ' closing ".".
                                Send("+OK 2 messages" & vbCrLf & "1 120" & vbCrLf & "2 60" & vbCrLf & ".")
                            ElseIf strLine = "RETR 1" Then
                                Send("+OK" & vbCrLf & "Date: Mon, 1 Jan 2024 10:00:00 -0500" & vbCrLf & "Subject: daily report" & vbCrLf & vbCrLf & "Sent as planned.")
                                ' RETR 1 is split into two writes 500 ms apart, so the client must
                                ' keep reading until the terminating "." line.
                                Threading.Thread.Sleep(500)
                                Send("Details follow." & vbCrLf & ".")
                            ElseIf strLine = "RETR 2" Then
                                ' Message 2 has no Subject header.
                                Send("+OK" & vbCrLf & "From: b@example.com" & vbCrLf & vbCrLf & "No subject." & vbCrLf & ".")
                            Else
                                ' Only the message numbers sent with DELE are recorded.
                                If strLine.StartsWith("DELE ") Then lstDele.Add(strLine.Substring(5))
                                Send("+OK")
                                If strLine = "QUIT" Then Exit Do
                            End If
                        Loop
                    Catch ex As IOException
                    End Try
                End Using
            End Sub) With {.IsBackground = True}
        objThread.Start()
        strPOPHost = "127.0.0.1"
        intPOPPort = CType(objListener.LocalEndpoint, IPEndPoint).Port
        ' With this subject filter, the test expects only message 2 to be deleted, which leaves
        ' message 1, whose subject contains "report", on the server.
        strPopSaveSubject = "report"

        Dim intCount As Integer = Get_Mail()
        objThread.Join(10000)
        objListener.Stop()

        Assert.Equal(2, intCount)
        ' The expected date is 10:00 as written in the header, unchanged by the -0500 offset and
        ' formatted in the current culture.
        Assert.Equal(New Date(2024, 1, 1, 10, 0, 0).ToString, strPopSendDate(1))
        ' The body holds both pieces and the "." line, each ended by CRLF.
        Assert.EndsWith("Sent as planned." & vbCrLf & "Details follow." & vbCrLf & "." & vbCrLf, strPopBodyData(1))
        ' A mail without a Subject header gives an empty subject.
        Assert.Equal("", strPopSubjectData(2))
        Assert.Equal({"2"}, lstDele.ToArray)
    End Sub

    ''' <summary>
    ''' Decodes RFC 2047 encoded words ("B" and "Q"); plain text stays as it is.
    ''' </summary>
    Private Shared Function DecodeWords(ByVal strText As String) As String
        ' Matches =?charset?B or Q?text?= regardless of letter case; text outside encoded words is
        ' kept as is.
        Return Regex.Replace(strText, "=\?([^?]+)\?([BQ])\?([^?]+)\?=",
            Function(m)
                Dim bytData() As Byte
                If m.Groups(2).Value.ToUpperInvariant = "B" Then
                    bytData = Convert.FromBase64String(m.Groups(3).Value)
                Else
                    ' For Q, underscores become spaces and =XX becomes the character with that hex
                    ' code. Code page 28591 (Latin-1) then maps each character to the single byte
                    ' of the same value.
                    bytData = Encoding.GetEncoding(28591).GetBytes(Regex.Replace(m.Groups(3).Value.Replace("_", " "), "=([0-9A-F]{2})", Function(h) ChrW(Convert.ToInt32(h.Groups(1).Value, 16)).ToString))
                End If
                ' The charset named in the word picks the decoder, for example iso-2022-jp for the
                ' subject.
                Return Encoding.GetEncoding(m.Groups(1).Value).GetString(bytData)
            End Function, RegexOptions.IgnoreCase)
    End Function

End Class
