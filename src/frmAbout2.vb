' About box that fills its labels from the application's assembly info. After a delay from Timer1,
' Timer2 runs an animation that cycles through three images while moving them across the form. The
' two fields keep the frame and position between ticks.
Imports System
Imports System.Reflection

Partial Public Class frmAbout2
    Dim intWX As Integer = 12
    Dim intWCount As Integer = 0
    Private Sub frmAbout2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Pict0.Image = My.Resources.kumamon0
        Pict1.Image = My.Resources.kumamon1
        Pict2.Image = My.Resources.kumamon2
        Pict3.Image = My.Resources.kumamon3

        ' Set the title of the form.
        Dim strTitle As String
        If My.Application.Info.Title <> "" Then
            strTitle = My.Application.Info.Title
        Else
            strTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0} のバージョン情報", strTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = strTitle
        Me.LabelVersion.Text = String.Format("バージョン {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
        ' A set strAppIcon path is loaded as the logo. Otherwise the executable's associated icon
        ' is converted to a bitmap, which stays usable after the icon is disposed.
        If strAppIcon IsNot Nothing Then
            Me.LogoPictureBox.Image = System.Drawing.Image.FromFile(strAppIcon)
        Else
            Dim ic As System.Drawing.Icon
            ic = System.Drawing.Icon.ExtractAssociatedIcon(Application.ExecutablePath)
            Me.LogoPictureBox.Image = ic.ToBitmap
            ic.Dispose()
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Timer1 fires only once: it delays the start of the animation and then hands over to Timer2.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Pict0.Visible = False
        ' The frame counter runs 1, 2, 0, 1 and so on, so the first tick shows Pict2.
        intWCount += 1
        If intWCount > 2 Then
            intWCount = 0
        End If
        ' From 12 the position reaches 512; the next step gives 532, which resets to 10, and later
        ' passes run 10, 30, up to 510.
        intWX = intWX + 20
        If intWX > 520 Then
            intWX = 10
        End If
        ' Only one of Pict1 to Pict3 is visible at a time, placed at intWX; lbkuma is shown on
        ' frame 0 and is not hidden again here.
        If intWCount = 0 Then
            Pict1.Visible = True
            Pict1.Left = intWX
            Pict2.Visible = False
            Pict3.Visible = False
            lbkuma.Visible = True
        ElseIf intWCount = 1 Then
            Pict2.Visible = True
            Pict2.Left = intWX
            Pict1.Visible = False
            Pict3.Visible = False
        ElseIf intWCount = 2 Then
            Pict3.Visible = True
            Pict3.Left = intWX
            Pict1.Visible = False
            Pict2.Visible = False
        End If
    End Sub
End Class
