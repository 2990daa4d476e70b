''' <summary>
''' Edits the SMTP and POP settings held in shared variables. Load copies them into the text boxes,
''' Save checks the fields, writes them back and calls Put_Sys_SMTP then Put_Sys_POP, and Cancel
''' closes without touching them.
''' </summary>
Public Class frmOptionSMTP

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        '■入力チェック　全部のテキストが入っていること
        If txtSMTPServer.Text.Length = 0 OrElse txtSMTPUser.Text.Length = 0 OrElse txtSMTPPass.Text.Length = 0 OrElse Not Is_Numeric(txtSMTPPort.Text) OrElse Not Is_Numeric(txtSMTPInterval.Text) OrElse Not Is_Numeric(txtPOPPort.Text) Then
            MessageBox.Show("全項目の指定が必要です。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            '■問題なければ登録
            strSMTPHost = txtSMTPServer.Text
            intSMTPPort = Integer.Parse(txtSMTPPort.Text)
            strSMTPUser = txtSMTPUser.Text
            strSMTPPass = txtSMTPPass.Text
            intPOPPort = Integer.Parse(txtPOPPort.Text)
            intSMTPInterval = Integer.Parse(txtSMTPInterval.Text)
            strPopSaveSubject = txtSubject.Text

            Dim ret As Integer
            '■保存
            ret = Put_Sys_SMTP()
            ret = Put_Sys_POP()

            Me.Close()
        End If
    End Sub

    Private Sub frmOptionSMTP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = frmMain.Icon

        ' Because the current values are shown, Save writes any untouched field back with its old
        ' value.
        txtSMTPServer.Text = strSMTPHost
        txtSMTPPort.Text = intSMTPPort.ToString
        txtSMTPUser.Text = strSMTPUser
        txtSMTPPass.Text = strSMTPPass
        txtSMTPInterval.Text = intSMTPInterval.ToString
        txtPOPPort.Text = intPOPPort.ToString
        txtSubject.Text = strPopSaveSubject
    End Sub
End Class
