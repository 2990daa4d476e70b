<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdGRead = New System.Windows.Forms.Button
        Me.cmdGSave = New System.Windows.Forms.Button
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkHeader = New System.Windows.Forms.CheckBox
        Me.cmdGet = New System.Windows.Forms.Button
        Me.cmdSansyo = New System.Windows.Forms.Button
        Me.txtFileName = New GarrolioTextBoxEx.GarrolioTextBoxEx
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgvData = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkBCC = New System.Windows.Forms.CheckBox
        Me.cmdPreview = New System.Windows.Forms.Button
        Me.cmbTemplateName = New GarrolioCombBoxEx.GarrolioComboBoxEx
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdSend = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbMailCell = New GarrolioCombBoxEx.GarrolioComboBoxEx
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.ツールTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolOption = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuToolMail = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuToolTemplate = New System.Windows.Forms.ToolStripMenuItem
        Me.ログLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLogShow = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpManual = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(979, 653)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdGRead)
        Me.Panel1.Controls.Add(Me.cmdGSave)
        Me.Panel1.Controls.Add(Me.cmdEnd)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(973, 88)
        Me.Panel1.TabIndex = 0
        '
        'cmdGRead
        '
        Me.cmdGRead.Location = New System.Drawing.Point(707, 51)
        Me.cmdGRead.Name = "cmdGRead"
        Me.cmdGRead.Size = New System.Drawing.Size(99, 28)
        Me.cmdGRead.TabIndex = 5
        Me.cmdGRead.Text = "グリッド読込み"
        Me.cmdGRead.UseVisualStyleBackColor = True
        '
        'cmdGSave
        '
        Me.cmdGSave.Location = New System.Drawing.Point(707, 17)
        Me.cmdGSave.Name = "cmdGSave"
        Me.cmdGSave.Size = New System.Drawing.Size(99, 28)
        Me.cmdGSave.TabIndex = 4
        Me.cmdGSave.Text = "グリッド保存"
        Me.cmdGSave.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(865, 9)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(99, 43)
        Me.cmdEnd.TabIndex = 2
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkHeader)
        Me.GroupBox1.Controls.Add(Me.cmdGet)
        Me.GroupBox1.Controls.Add(Me.cmdSansyo)
        Me.GroupBox1.Controls.Add(Me.txtFileName)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(671, 72)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "CSVファイル情報"
        '
        'chkHeader
        '
        Me.chkHeader.AutoSize = True
        Me.chkHeader.Location = New System.Drawing.Point(343, 49)
        Me.chkHeader.Name = "chkHeader"
        Me.chkHeader.Size = New System.Drawing.Size(121, 19)
        Me.chkHeader.TabIndex = 4
        Me.chkHeader.Text = "1行目はヘッダー"
        Me.chkHeader.UseVisualStyleBackColor = True
        '
        'cmdGet
        '
        Me.cmdGet.Location = New System.Drawing.Point(553, 10)
        Me.cmdGet.Name = "cmdGet"
        Me.cmdGet.Size = New System.Drawing.Size(99, 43)
        Me.cmdGet.TabIndex = 3
        Me.cmdGet.Text = "データ読込(&G)"
        Me.cmdGet.UseVisualStyleBackColor = True
        '
        'cmdSansyo
        '
        Me.cmdSansyo.Location = New System.Drawing.Point(470, 14)
        Me.cmdSansyo.Name = "cmdSansyo"
        Me.cmdSansyo.Size = New System.Drawing.Size(59, 35)
        Me.cmdSansyo.TabIndex = 1
        Me.cmdSansyo.Text = "参照"
        Me.cmdSansyo.UseVisualStyleBackColor = True
        '
        'txtFileName
        '
        Me.txtFileName.BackColor = System.Drawing.Color.White
        Me.txtFileName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFileName.Location = New System.Drawing.Point(6, 21)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtFileName.OutBackColor = System.Drawing.Color.White
        Me.txtFileName.Size = New System.Drawing.Size(458, 22)
        Me.txtFileName.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvData)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 97)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(973, 463)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "データ"
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Location = New System.Drawing.Point(3, 18)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        Me.dgvData.RowTemplate.Height = 21
        Me.dgvData.Size = New System.Drawing.Size(967, 442)
        Me.dgvData.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 566)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(973, 84)
        Me.Panel2.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkBCC)
        Me.GroupBox3.Controls.Add(Me.cmdPreview)
        Me.GroupBox3.Controls.Add(Me.cmbTemplateName)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.cmdSend)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.cmbMailCell)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(973, 84)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "メール送信"
        '
        'chkBCC
        '
        Me.chkBCC.AutoSize = True
        Me.chkBCC.Location = New System.Drawing.Point(743, 23)
        Me.chkBCC.Name = "chkBCC"
        Me.chkBCC.Size = New System.Drawing.Size(121, 19)
        Me.chkBCC.TabIndex = 5
        Me.chkBCC.Text = "BCCを設定する"
        Me.chkBCC.UseVisualStyleBackColor = True
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(580, 50)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(138, 31)
        Me.cmdPreview.TabIndex = 4
        Me.cmdPreview.Text = "メールのプレビュー"
        Me.cmdPreview.UseVisualStyleBackColor = True
        '
        'cmbTemplateName
        '
        Me.cmbTemplateName.BackColor = System.Drawing.Color.White
        Me.cmbTemplateName.FormattingEnabled = True
        Me.cmbTemplateName.Location = New System.Drawing.Point(473, 21)
        Me.cmbTemplateName.Name = "cmbTemplateName"
        Me.cmbTemplateName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbTemplateName.OutBackColor = System.Drawing.Color.White
        Me.cmbTemplateName.Size = New System.Drawing.Size(245, 23)
        Me.cmbTemplateName.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(342, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "送信するメール雛形"
        '
        'cmdSend
        '
        Me.cmdSend.Location = New System.Drawing.Point(870, 21)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(94, 41)
        Me.cmdSend.TabIndex = 6
        Me.cmdSend.Text = "メール送信"
        Me.cmdSend.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "メールアドレスの列は"
        '
        'cmbMailCell
        '
        Me.cmbMailCell.BackColor = System.Drawing.Color.White
        Me.cmbMailCell.FormattingEnabled = True
        Me.cmbMailCell.Location = New System.Drawing.Point(128, 21)
        Me.cmbMailCell.Name = "cmbMailCell"
        Me.cmbMailCell.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbMailCell.OutBackColor = System.Drawing.Color.White
        Me.cmbMailCell.Size = New System.Drawing.Size(178, 23)
        Me.cmbMailCell.TabIndex = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.ツールTToolStripMenuItem, Me.ログLToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(979, 26)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileEnd})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        'mnuFileEnd
        '
        Me.mnuFileEnd.Name = "mnuFileEnd"
        Me.mnuFileEnd.Size = New System.Drawing.Size(118, 22)
        Me.mnuFileEnd.Text = "終了(&X)"
        '
        'ツールTToolStripMenuItem
        '
        Me.ツールTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolOption, Me.ToolStripMenuItem2, Me.mnuToolMail, Me.ToolStripMenuItem3, Me.mnuToolTemplate})
        Me.ツールTToolStripMenuItem.Name = "ツールTToolStripMenuItem"
        Me.ツールTToolStripMenuItem.Size = New System.Drawing.Size(74, 22)
        Me.ツールTToolStripMenuItem.Text = "ツール(&T)"
        '
        'mnuToolOption
        '
        Me.mnuToolOption.Name = "mnuToolOption"
        Me.mnuToolOption.Size = New System.Drawing.Size(180, 22)
        Me.mnuToolOption.Text = "オプション(&O)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(177, 6)
        '
        'mnuToolMail
        '
        Me.mnuToolMail.Name = "mnuToolMail"
        Me.mnuToolMail.Size = New System.Drawing.Size(180, 22)
        Me.mnuToolMail.Text = "メール送信設定(&M)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(177, 6)
        '
        'mnuToolTemplate
        '
        Me.mnuToolTemplate.Name = "mnuToolTemplate"
        Me.mnuToolTemplate.Size = New System.Drawing.Size(180, 22)
        Me.mnuToolTemplate.Text = "メール雛形作成(&T)"
        '
        'ログLToolStripMenuItem
        '
        Me.ログLToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLogShow})
        Me.ログLToolStripMenuItem.Name = "ログLToolStripMenuItem"
        Me.ログLToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ログLToolStripMenuItem.Text = "ログ表示(&L)"
        '
        'mnuLogShow
        '
        Me.mnuLogShow.Name = "mnuLogShow"
        Me.mnuLogShow.Size = New System.Drawing.Size(141, 22)
        Me.mnuLogShow.Text = "ログ表示(&L)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpManual, Me.ToolStripMenuItem1, Me.mnuHelpAbout})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Size = New System.Drawing.Size(75, 22)
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'mnuHelpManual
        '
        Me.mnuHelpManual.Name = "mnuHelpManual"
        Me.mnuHelpManual.Size = New System.Drawing.Size(178, 22)
        Me.mnuHelpManual.Text = "マニュアル(&M)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(175, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(178, 22)
        Me.mnuHelpAbout.Text = "バージョン情報(&A)"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(979, 679)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.Text = "CSV to メール送信"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSansyo As System.Windows.Forms.Button
    Friend WithEvents txtFileName As GarrolioTextBoxEx.GarrolioTextBoxEx
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ツールTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents cmdGet As System.Windows.Forms.Button
    Friend WithEvents chkHeader As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbMailCell As GarrolioCombBoxEx.GarrolioComboBoxEx
    Friend WithEvents cmbTemplateName As GarrolioCombBoxEx.GarrolioComboBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkBCC As System.Windows.Forms.CheckBox
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolMail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolTemplate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdGRead As System.Windows.Forms.Button
    Friend WithEvents cmdGSave As System.Windows.Forms.Button
    Friend WithEvents ログLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLogShow As System.Windows.Forms.ToolStripMenuItem

End Class
