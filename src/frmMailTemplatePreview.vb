''' <summary>
''' Displays strNowTempData in a label, read once when the form loads, so later changes to it do not
''' appear on an open preview.
''' </summary>
Public Class frmMailTemplatePreview

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmMailTemplatePreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = frmMain.Icon
        lbData.Text = strNowTempData '----  雛形を粛々と表示していく
    End Sub
End Class
