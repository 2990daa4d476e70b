Public Class frmMailTemplate

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim i As Integer
        Dim j As Integer
        ' Only a listed pattern is saved; other typed text leaves the fields as they are.
        If cmbCode.Text.Length() = 0 OrElse Not cmbCode.Items.Contains(cmbCode.Text) Then
            Exit Sub
        End If
        ' Skipping the four characters of "パターン" leaves the slot digits, so "パターン07" gives 7.
        j = Integer.Parse(cmbCode.Text.Substring(4, 2))
        strMailTempName(j) = txtPattern.Text()
        strMailTempSubject(j) = txtSubject.Text()
        strMailTempHonbun(j) = txtHonbun.Text()
        i = basMailTemplate.Put_TemplateData(j)
        ' All fields are cleared after saving, so a slot must be picked and loaded again before
        ' further edits.
        cmbCode.Text = ""
        txtHonbun.Text = ""
        txtPattern.Text = ""
        txtSubject.Text = ""
        '最後にフォーカスをCMBへ
        cmbCode.Focus()
    End Sub
    Private Sub cmdGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGet.Click
        Dim i As Integer
        ' An empty selection or text that is not a listed pattern leaves the fields unchanged.
        If cmbCode.Text.Length() = 0 OrElse Not cmbCode.Items.Contains(cmbCode.Text) Then
            Exit Sub
        End If
        '呼出し
        i = Integer.Parse(cmbCode.Text.Substring(4, 2))
        txtHonbun.Text = strMailTempHonbun(i)
        txtPattern.Text = strMailTempName(i)
        txtSubject.Text = strMailTempSubject(i)
    End Sub

    Private Sub frmMailTemplate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = frmMain.Icon
    End Sub
End Class
