''' <summary>
''' Main window that loads a CSV file into the grid dgvData and sends one mail for each grid row,
''' with the body built from a chosen template. Load runs the licence dialog first, reads the
''' settings, and fills cmbTemplateName with up to ten template names. Preview and Send follow the
''' same path: Get_TemplateData_From_Name gets the template, Set_Line_Data turns one grid row into
''' text, and Insert_Data merges the two into basMailTemplate.strNowTempData. That shared field is
''' written just before the preview dialog opens, and Send passes it as the body. Send also needs
''' cmbMailCell, which cmdGet fills from the header titles, to find the address column.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form


    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    Private Sub cmdGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGet.Click

        Dim intRet As Integer
        Dim i As Integer

        ' An empty path loads nothing and leaves the grid and the column list as they were.
        If Me.txtFileName.Text.Length = 0 Then
            Exit Sub
        End If

        intRet = basDataGridView2CSVFile.CSV2DGV3(Me.txtFileName.Text, Me.dgvData, Me.chkHeader.Checked)

        'コンボボックスに列タイトルを格納
        cmbMailCell.Items.Clear()
        ' The list is cleared first so that titles from an earlier file do not pile up. The loop
        ' is 1-based: with intHeaderCount = 3 it adds titles 1, 2 and 3, and index 0 is never
        ' read.
        For i = 1 To intHeaderCount
            cmbMailCell.Items.Add(strHeaderTitle(i))
        Next i

    End Sub

    Private Sub cmdGRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGRead.Click
        Dim i As Integer
        i = basDataGridView.SetColInfo(Me.dgvData)
    End Sub

    Private Sub cmdGSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGSave.Click
        Dim i As Integer
        i = basDataGridView.SaveColInfo(Me.dgvData)
    End Sub

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Dim strMailTemplateData As String
        Dim intLine As Integer
        Dim strNowTemplateData As String


        ' With no template chosen, the button does nothing.
        If Me.cmbTemplateName.Text.Length > 0 Then

            strMailTemplateData = basMailTemplate.Get_TemplateData_From_Name(Me.cmbTemplateName.Text)

            ' This is the 0-based row of the focused cell, so a cell in the third row gives 2, the
            ' same index the send loop uses.
            intLine = Me.dgvData.CurrentCellAddress.Y

            strNowTemplateData = basDataGridView.Set_Line_Data(Me.dgvData, intLine)

            ' The merged text goes into the shared module field and is not passed as an argument,
            ' so it must be set before the dialog opens.
            basMailTemplate.strNowTempData = basMailTemplate.Insert_Data(strMailTemplateData, strNowTemplateData)

            Dim objForm As New frmMailTemplatePreview
            objForm.ShowInTaskbar = False
            objForm.ShowDialog(Me)
            ' A form shown with ShowDialog is only hidden when it closes, so it is disposed here;
            ' the other dialogs follow the same pattern.
            objForm.Dispose()

        End If
    End Sub

    Private Sub cmdSansyo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSansyo.Click
        Dim strInitDir As String
        Dim strFilter As String
        Dim strFileName As String

        strInitDir = basNetKyoutuu.Get_AppPath2()
        strFilter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"

        strFileName = basNetKyoutuu.Get_FileName("", strInitDir, strFilter, "読込むCSVファイル")

        ' An empty result leaves the current path unchanged.
        If strFileName.Length > 0 Then
            Me.txtFileName.Text = strFileName
        End If
    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        Dim strCC As String = ""
        Dim strBCC As String = ""
        Dim intMailCellNumber As Integer = 0

        '現在選択されている行情報-------------------
        Dim strLineData As String

        '現在選択されているアドレス帳OBJECTの行情報-
        Dim strFrom As String
        Dim strAtesaki As String
        ' A one-element array whose only slot, index 0, is set to an empty string before each
        ' send.
        Dim strFiles(0) As String
        '------------------------------------
        Dim strMailTemplateData As String
        Dim strMailTemplateSubject As String
        '------------------------------------

        '件数
        Dim intTotalCount As Integer
        ' The loop runs from 0 to Rows.Count - 1, so 3 rows give i = 0, 1, 2.
        Dim i As Integer

        '戻り値
        Dim intRet As Integer
        Dim intRet2 As Integer


        '準備------------------------------------------------

        'データの件数は
        If Me.dgvData.Rows.Count = 0 Then
            ' Each of the three checks returns silently, before the confirmation prompt, when
            ' there are no rows, no address column or no template.
            Exit Sub
        End If

        'メールアドレスの列は
        If Me.cmbMailCell.Text.Length = 0 Then
            Exit Sub
        End If

        '本文用のテンプレート選択
        If Me.cmbTemplateName.Text.Length = 0 Then
            Exit Sub
        End If

        ' Only Yes starts sending; any other answer skips the whole block.
        If MessageBox.Show("メールを送信しますか？", "開始確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then


            'カーソルの変更
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            '本文用のデータ取得
            strMailTemplateData = basMailTemplate.Get_TemplateData_From_Name(Me.cmbTemplateName.Text)

            'メールの件名
            strMailTemplateSubject = basMailTemplate.Get_TemplateSubject_From_Name(Me.cmbTemplateName.Text)

            '件数を算出
            intTotalCount = Me.dgvData.Rows.Count

            'Fromアドレス
            strFrom = basCSV2Mail.strMailFrom

            'CC
            strCC = basCSV2Mail.strMailCC

            'BCC
            If Me.chkBCC.Checked = True Then
                ' CC always comes from the settings, but BCC is added only while chkBCC is
                ' checked.
                strBCC = basCSV2Mail.strMailBCC
            Else
                strBCC = ""
            End If

            'メールアドレスの入っているコラムを取得
            intMailCellNumber = basDataGridView.Get_Columns_Number(Me.dgvData, Me.cmbMailCell.Text)

            '送信ループ
            For i = 0 To intTotalCount - 1

                'その時点の本文を作成
                strLineData = basDataGridView.Set_Line_Data(Me.dgvData, i)
                ' The body is rebuilt for every row from the same template text, while the subject
                ' read above stays the same for all recipients.
                basMailTemplate.strNowTempData = basMailTemplate.Insert_Data(strMailTemplateData, strLineData)

                'こちらのCSVファイルがラインに合わせて
                'メールアドレスの入っているコラムを設定
                'そのコラムから送信
                '送信先
                strAtesaki = CStr(Me.dgvData.Rows(i).Cells(intMailCellNumber).Value)

                '添付ファイル
                strFiles(0) = ""

                '送信の実行
                intRet = basMail.Send_Mail2(strFrom, _
                                            strAtesaki, _
                                            strCC, _
                                            strBCC, _
                                            strMailTemplateSubject, _
                                            basMailTemplate.strNowTempData, _
                                            basCSV2Mail.strMailFromDisp, _
                                            basCSV2Mail.strSign, _
                                            strFiles)

                'メール送信の確認メッセージ表示があるが
                'とりあえず、ログを表示
                If intRet = 0 Then
                    ' A return of 0 from Send_Mail2 leaves the handler at once, so later rows are
                    ' not sent, no log line is written and the completion message is not shown.
                    ' Any other value logs the mail and pauses for intSMTPInterval before the next
                    ' row.
                    Exit Sub
                Else
                    'ログのタイトル
                    'ログの内容
                    intRet = basLogWrite.Write_LogData("メール送信", strAtesaki & " 宛てに、" & _
                                                      "件名：" & strMailTemplateSubject & " 本文：" & _
                                                      basMailTemplate.strNowTempData)

                    '次の変数に遷移で設定された秒数スリープ
                    intRet2 = basNetKyoutuu.Sleep_Time_With_Doevents(basMail.intSMTPInterval)
                End If

            Next i

            'カーソルの変更
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            ' Reached only after every row has been sent.
            MessageBox.Show("メール送信を完了しました。", "完了", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intRet As Integer
        Dim i As Integer
        Dim strCommandLine As String
        Dim objForm As frmKaniPass

        Try

            'カンタンパスの設定--------
            basKaniPass.intFreeDay = 30
            ' These basKaniPass fields are set before frmKaniPass is shown, so the dialog opens
            ' with them in place.
            basKaniPass.strProductID1 = "M5Y"
            basKaniPass.strProductID2 = "QR"
            basKaniPass.intPassHoushiki = 1 'ユーザー独自方式
            basKaniPass.strMemberHP = "http://www.vendor.example/pass/member_csv2mail.htm"

            objForm = New frmKaniPass
            objForm.ShowInTaskbar = False
            objForm.ShowDialog(Me)
            objForm.Dispose()

            ' The command line is read after the licence dialog has closed.
            strCommandLine = Get_CommandLine()
#If DEBUG Then
            'もし、コマンドラインの値がDebug55なら、
            'user_completを1としておいて、カンタンパスをクリアしてしまう
            If strCommandLine.Length > 0 AndAlso strCommandLine.Trim = "Debug55" Then
                intUserComplet = 1
            End If
#End If

            '仮登録中のライセンス有効期間中を過ぎたかチェック---------------------------
            If intUserComplet = -1 Then
                End
            Else
                ' Reached only when intUserComplet is not -1, because -1 ends the whole program
                ' through End above. A value of 0 adds the trial suffix to the caption, and other
                ' values leave the caption unchanged.
                If intUserComplet = 0 Then
                    Me.Text = Me.Text & " - 試用中"
                End If
            End If



            '設定ファイルの読込み
            intRet = Get_Sys()
            ' The settings are read in this order, and each call overwrites intRet, so only the
            ' last return value is kept.
            intRet = Get_Sys_SMTP()
            intRet = Get_Sys_POP()

            'メール本文雛形ファイルの読込み
            intRet = Get_TemplateData()

            ' The manual menu item is enabled only when manual.pdf exists in the application
            ' folder.
            Me.mnuHelpManual.Enabled = System.IO.File.Exists(basNetKyoutuu.Get_AppPath2() & "\manual.pdf")

            '雛形の数まで、選択用コンボボックスに設定
            For i = 1 To 10
                ' Slots 1 to 10 are scanned and blank names are skipped, so filled slots 2 and 5
                ' give two items in slot order.
                If strMailTempName(i).Length > 0 Then
                    Me.cmbTemplateName.Items.Add(strMailTempName(i))
                End If
            Next



        Catch objExcept As Exception

            ' Any exception in the steps above shows its message, and the form still opens with
            ' whatever was set up before the failure.
            MessageBox.Show(objExcept.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

    Private Sub mnuFileEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileEnd.Click
        Me.Close()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim objForm As New frmAbout2
        objForm.ShowInTaskbar = False
        objForm.ShowDialog(Me)
        objForm.Dispose()
    End Sub


    Private Sub mnuHelpManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpManual.Click
        basShellOpen.Open_Document(basNetKyoutuu.Get_AppPath2() & "\manual.pdf")
    End Sub

    Private Sub mnuLogShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogShow.Click

        Dim strLogFile1 As String = ""
        Dim strFilter As String

        strFilter = "ログファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        ' The file dialog opens in the log subfolder of the application folder, and cancelling
        ' opens nothing.
        strLogFile1 = basNetKyoutuu.Get_FileName("", basNetKyoutuu.Get_AppPath2() & "\log", strFilter, "ログファイルの指定")

        If strLogFile1.Length > 0 Then
            basShellOpen.Open_Document(strLogFile1)
        End If

    End Sub

    Private Sub mnuToolMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolMail.Click
        Dim objForm As New frmOptionSMTP
        objForm.ShowInTaskbar = False
        objForm.ShowDialog(Me)
        objForm.Dispose()
    End Sub

    Private Sub mnuToolOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolOption.Click
        Dim objForm As New frmOption
        objForm.ShowInTaskbar = False
        objForm.ShowDialog(Me)
        objForm.Dispose()
    End Sub

    Private Sub mnuToolTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolTemplate.Click
        Dim objForm As New frmMailTemplate
        objForm.ShowInTaskbar = False
        objForm.ShowDialog(Me)
        objForm.Dispose()

        '雛形の数まで、選択用コンボボックスに設定
        Dim i As Integer

        ' The list is rebuilt after the template editor closes so that it matches the names as
        ' they now stand; without the clear, entries would be duplicated.
        cmbTemplateName.Items.Clear()

        For i = 1 To 10
            If basMailTemplate.strMailTempName(i).Length > 0 Then
                Me.cmbTemplateName.Items.Add(basMailTemplate.strMailTempName(i))
            End If
        Next

    End Sub
End Class
