<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptionSMTP
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSMTPPass = New GarrolioTextBoxEx.GarrolioTextBoxEx
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSMTPUser = New GarrolioTextBoxEx.GarrolioTextBoxEx
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSMTPPort = New GarrolioTextBoxEx.GarrolioTextBoxEx
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSMTPServer = New GarrolioTextBoxEx.GarrolioTextBoxEx
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPOPPort = New GarrolioTextBoxEx.GarrolioTextBoxEx
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtSubject = New GarrolioTextBoxEx.GarrolioTextBoxEx
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSMTPInterval = New GarrolioTextBoxEx.GarrolioTextBoxEx
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSMTPInterval)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtSMTPPass)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtSMTPUser)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtSMTPPort)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtSMTPServer)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(426, 200)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SMTP設定"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "パスワード："
        '
        'txtSMTPPass
        '
        Me.txtSMTPPass.BackColor = System.Drawing.Color.White
        Me.txtSMTPPass.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSMTPPass.Location = New System.Drawing.Point(92, 130)
        Me.txtSMTPPass.Name = "txtSMTPPass"
        Me.txtSMTPPass.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSMTPPass.OutBackColor = System.Drawing.Color.White
        Me.txtSMTPPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSMTPPass.Size = New System.Drawing.Size(273, 22)
        Me.txtSMTPPass.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "ユーザー名："
        '
        'txtSMTPUser
        '
        Me.txtSMTPUser.BackColor = System.Drawing.Color.White
        Me.txtSMTPUser.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSMTPUser.Location = New System.Drawing.Point(92, 102)
        Me.txtSMTPUser.Name = "txtSMTPUser"
        Me.txtSMTPUser.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSMTPUser.OutBackColor = System.Drawing.Color.White
        Me.txtSMTPUser.Size = New System.Drawing.Size(273, 22)
        Me.txtSMTPUser.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ポート番号："
        '
        'txtSMTPPort
        '
        Me.txtSMTPPort.BackColor = System.Drawing.Color.White
        Me.txtSMTPPort.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSMTPPort.Location = New System.Drawing.Point(92, 64)
        Me.txtSMTPPort.Name = "txtSMTPPort"
        Me.txtSMTPPort.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSMTPPort.OutBackColor = System.Drawing.Color.White
        Me.txtSMTPPort.Size = New System.Drawing.Size(99, 22)
        Me.txtSMTPPort.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "サーバー名："
        '
        'txtSMTPServer
        '
        Me.txtSMTPServer.BackColor = System.Drawing.Color.White
        Me.txtSMTPServer.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSMTPServer.Location = New System.Drawing.Point(92, 36)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSMTPServer.OutBackColor = System.Drawing.Color.White
        Me.txtSMTPServer.Size = New System.Drawing.Size(273, 22)
        Me.txtSMTPServer.TabIndex = 1
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(449, 25)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(110, 44)
        Me.cmdSave.TabIndex = 3
        Me.cmdSave.Text = "保存(&S)"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(449, 91)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(110, 44)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 223)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "POPポート番号："
        '
        'txtPOPPort
        '
        Me.txtPOPPort.BackColor = System.Drawing.Color.White
        Me.txtPOPPort.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPOPPort.Location = New System.Drawing.Point(125, 220)
        Me.txtPOPPort.Name = "txtPOPPort"
        Me.txtPOPPort.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPOPPort.OutBackColor = System.Drawing.Color.White
        Me.txtPOPPort.Size = New System.Drawing.Size(99, 22)
        Me.txtPOPPort.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(44, 251)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "保存件名："
        '
        'txtSubject
        '
        Me.txtSubject.BackColor = System.Drawing.Color.White
        Me.txtSubject.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtSubject.Location = New System.Drawing.Point(125, 248)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSubject.OutBackColor = System.Drawing.Color.White
        Me.txtSubject.Size = New System.Drawing.Size(304, 22)
        Me.txtSubject.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 174)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 15)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "送信のインターバル"
        '
        'txtSMTPInterval
        '
        Me.txtSMTPInterval.BackColor = System.Drawing.Color.White
        Me.txtSMTPInterval.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSMTPInterval.Location = New System.Drawing.Point(131, 171)
        Me.txtSMTPInterval.Name = "txtSMTPInterval"
        Me.txtSMTPInterval.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSMTPInterval.OutBackColor = System.Drawing.Color.White
        Me.txtSMTPInterval.Size = New System.Drawing.Size(60, 22)
        Me.txtSMTPInterval.TabIndex = 9
        '
        'frmOptionSMTP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 273)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPOPPort)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptionSMTP"
        Me.Text = "メール送受信の設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSMTPServer As GarrolioTextBoxEx.GarrolioTextBoxEx
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPort As GarrolioTextBoxEx.GarrolioTextBoxEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPass As GarrolioTextBoxEx.GarrolioTextBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPUser As GarrolioTextBoxEx.GarrolioTextBoxEx
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPOPPort As GarrolioTextBoxEx.GarrolioTextBoxEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As GarrolioTextBoxEx.GarrolioTextBoxEx
    Friend WithEvents txtSMTPInterval As GarrolioTextBoxEx.GarrolioTextBoxEx
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
