<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOption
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtSign = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMailBCC = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtMailCC = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtMailFrom = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.txtMailFromDisp = New WakoTextBoxEx.WakoTextBoxEx
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtMailFromDisp)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtSign)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtMailBCC)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtMailCC)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtMailFrom)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(621, 301)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "差出人情報"
        '
        'txtSign
        '
        Me.txtSign.BackColor = System.Drawing.Color.White
        Me.txtSign.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSign.Location = New System.Drawing.Point(112, 135)
        Me.txtSign.Multiline = True
        Me.txtSign.Name = "txtSign"
        Me.txtSign.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSign.OutBackColor = System.Drawing.Color.White
        Me.txtSign.Size = New System.Drawing.Size(503, 157)
        Me.txtSign.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "署名"
        '
        'txtMailBCC
        '
        Me.txtMailBCC.BackColor = System.Drawing.Color.White
        Me.txtMailBCC.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMailBCC.Location = New System.Drawing.Point(112, 107)
        Me.txtMailBCC.Name = "txtMailBCC"
        Me.txtMailBCC.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtMailBCC.OutBackColor = System.Drawing.Color.White
        Me.txtMailBCC.Size = New System.Drawing.Size(503, 22)
        Me.txtMailBCC.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 110)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 15)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "BCCアドレス"
        '
        'txtMailCC
        '
        Me.txtMailCC.BackColor = System.Drawing.Color.White
        Me.txtMailCC.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMailCC.Location = New System.Drawing.Point(112, 79)
        Me.txtMailCC.Name = "txtMailCC"
        Me.txtMailCC.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtMailCC.OutBackColor = System.Drawing.Color.White
        Me.txtMailCC.Size = New System.Drawing.Size(503, 22)
        Me.txtMailCC.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "CCアドレス"
        '
        'txtMailFrom
        '
        Me.txtMailFrom.BackColor = System.Drawing.Color.White
        Me.txtMailFrom.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMailFrom.Location = New System.Drawing.Point(112, 21)
        Me.txtMailFrom.Name = "txtMailFrom"
        Me.txtMailFrom.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtMailFrom.OutBackColor = System.Drawing.Color.White
        Me.txtMailFrom.Size = New System.Drawing.Size(503, 22)
        Me.txtMailFrom.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 15)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "送信元アドレス"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(638, 20)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(113, 41)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "保存(&S)"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(639, 70)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(113, 41)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'txtMailFromDisp
        '
        Me.txtMailFromDisp.BackColor = System.Drawing.Color.White
        Me.txtMailFromDisp.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMailFromDisp.Location = New System.Drawing.Point(112, 49)
        Me.txtMailFromDisp.Name = "txtMailFromDisp"
        Me.txtMailFromDisp.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtMailFromDisp.OutBackColor = System.Drawing.Color.White
        Me.txtMailFromDisp.Size = New System.Drawing.Size(503, 22)
        Me.txtMailFromDisp.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "送信元表示名"
        '
        'frmOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 318)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOption"
        Me.Text = "オプションの設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSign As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMailBCC As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtMailCC As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMailFrom As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtMailFromDisp As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
