''' <summary>
''' Option dialog for mail settings. On load it takes the main form's icon and copies the sender,
''' sender display name, CC, BCC and signature variables into the text boxes. Save writes the boxes
''' back to those variables, calls Put_Sys and closes. Cancel closes without changing them.
''' </summary>
Public Class frmOption

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        strMailFrom = txtMailFrom.Text
        strMailFromDisp = txtMailFromDisp.Text
        strMailCC = txtMailCC.Text
        strMailBCC = txtMailBCC.Text
        strSign = txtSign.Text
        Dim intRtn As Integer = Put_Sys()

        Me.Close()
    End Sub

    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = frmMain.Icon

        Me.txtMailFrom.Text = strMailFrom
        Me.txtMailCC.Text = strMailCC
        Me.txtMailBCC.Text = strMailBCC
        Me.txtMailFromDisp.Text = strMailFromDisp
        Me.txtSign.Text = strSign

    End Sub
End Class
