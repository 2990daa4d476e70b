''' <summary>
''' Round-trips settings through the INI file beside the program. The tests cover mail options with
''' a two-line signature, SMTP and POP settings entered on their screen, and mail templates, plus
''' the daily log file. Each test starts with Reset, which removes the INI and the log folder. After
''' saving, it clears the shared fields, so the asserted values can only have come back from the
''' file.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub Options_come_back_with_a_two_line_signature_and_default_to_empty()
        Reset()
        ' With no INI file present, loading leaves the sender address and the signature empty.
        Get_Sys()
        Assert.Equal("", strMailFrom)
        Assert.Equal("", strSign)

        strMailFrom = "from@example.com"
        strMailFromDisp = "営業部"
        strMailCC = "cc@example.com"
        strMailBCC = "bcc@example.com"
        ' A two-line signature checks that the line break survives storage in the line-based INI
        ' file.
        strSign = "--" & vbCrLf & "山田"
        Put_Sys()
        strMailFrom = "" : strMailFromDisp = "" : strMailCC = "" : strMailBCC = "" : strSign = ""
        Get_Sys()

        Assert.Equal("from@example.com", strMailFrom)
        Assert.Equal("営業部", strMailFromDisp)
        Assert.Equal("cc@example.com", strMailCC)
        Assert.Equal("bcc@example.com", strMailBCC)
        Assert.Equal("--" & vbCrLf & "山田", strSign)
    End Sub

    <Fact>
    Public Sub Mail_settings_saved_on_their_screen_come_back_with_POP_port_and_save_subject()
        Reset()
        Get_Sys_SMTP()
        Get_Sys_POP()
        Using objForm As New frmOptionSMTP
            objForm.Show()
            objForm.txtSMTPServer.Text = "mail.example.com"
            objForm.txtSMTPPort.Text = "2525"
            objForm.txtSMTPUser.Text = "user1"
            objForm.txtSMTPPass.Text = "pass1"
            objForm.txtSMTPInterval.Text = "5"
            objForm.txtPOPPort.Text = ""
            ' The blank POP port makes the save stop at a message box. CloseNextMessageBox
            ' dismisses it, and the next assertion shows that no SMTP setting was taken.
            CloseNextMessageBox()
            objForm.cmdSave.PerformClick()
            Assert.Equal("", strSMTPHost)
            objForm.txtPOPPort.Text = "995"
            objForm.txtSubject.Text = "受信保存"
            objForm.cmdSave.PerformClick()
        End Using
        ' Clearing the fields before reloading means the assertions can pass only through the
        ' file.
        strSMTPHost = "" : intSMTPPort = 0 : strSMTPUser = "" : strSMTPPass = "" : intSMTPInterval = 0
        intPOPPort = 0 : strPopSaveSubject = ""

        Get_Sys_SMTP()
        Get_Sys_POP()

        Assert.Equal("mail.example.com", strSMTPHost)
        Assert.Equal(2525, intSMTPPort)
        Assert.Equal("user1", strSMTPUser)
        Assert.Equal("pass1", strSMTPPass)
        Assert.Equal(5, intSMTPInterval)
        Assert.Equal(995, intPOPPort)
        Assert.Equal("受信保存", strPopSaveSubject)
    End Sub

    <Fact>
    Public Sub Templates_keep_name_subject_and_a_two_line_body()
        Reset()
        strMailTempName(3) = "ご案内"
        strMailTempSubject(3) = "お知らせ"
        ' The CRLF in the body must survive the save and reload.
        strMailTempHonbun(3) = "％２ 様" & vbCrLf & "番号：％１"
        Put_TemplateData(3)
        strMailTempName(3) = "" : strMailTempSubject(3) = "" : strMailTempHonbun(3) = ""

        Get_TemplateData()

        Assert.Equal("ご案内", strMailTempName(3))
        Assert.Equal("お知らせ", strMailTempSubject(3))
        Assert.Equal("％２ 様" & vbCrLf & "番号：％１", strMailTempHonbun(3))
        ' A slot that was never saved reads back empty.
        Assert.Equal("", strMailTempName(4))

        Using objForm As New frmMailTemplate
            objForm.Show()
            objForm.cmbCode.Text = "ご案内"
            objForm.txtSubject.Text = "変更"
            objForm.cmdSave.PerformClick()
            objForm.cmdGet.PerformClick()
            ' Saving under an existing name overwrites that template's subject, and fetching it
            ' shows the new text.
            Assert.Equal("変更", objForm.txtSubject.Text)
            objForm.cmbCode.Text = "パターン03"
            objForm.cmdGet.PerformClick()
            Assert.Equal("お知らせ", objForm.txtSubject.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Log_adds_a_line_and_starts_a_day_file_written_on_an_earlier_date_afresh()
        Reset()
        ' The log is expected in a "log" folder beside the program, named by the two-digit day of
        ' the month with a .csv extension.
        Dim strLog As String = Path.Combine(Get_AppPath2(), "log", Date.Today.Day.ToString("00") & ".csv")

        Write_LogData("メール送信", "a@example.com 宛てに")
        Write_LogData("メール送信", "b@example.com 宛てに")
        Dim strLines() As String = File.ReadAllLines(strLog)
        Assert.Equal(2, strLines.Length)
        ' Each line ends with the quoted title and the quoted message.
        Assert.EndsWith(""",""メール送信"",""b@example.com 宛てに""", strLines(1))

        ' Backdating the file by a month makes the next write start it afresh, so it then holds a
        ' single line.
        File.SetLastWriteTime(strLog, Date.Today.AddMonths(-1))
        Write_LogData("メール送信", "c@example.com 宛てに")
        strLines = File.ReadAllLines(strLog)
        Assert.Single(strLines)
        Assert.Contains("c@example.com", strLines(0))
    End Sub

End Class
