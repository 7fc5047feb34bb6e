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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolORCA = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuToolOption = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpManual = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpVerUp = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dgvData2 = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdName = New System.Windows.Forms.Button
        Me.txtSCode = New GarrolioTextBoxEx.GarrolioTextBoxEx
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbSByoto = New GarrolioCombBoxEx.GarrolioComboBoxEx
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.txtSDay1 = New GarrolioDateTimePicker.GarrolioDateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdEnd = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.dgvData = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl
        Me.chkPrevew = New System.Windows.Forms.CheckBox
        Me.cmdPrintALL = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvData2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTool, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(930, 26)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileEnd})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(85, 22)
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuFileEnd
        '
        Me.mnuFileEnd.Name = "mnuFileEnd"
        Me.mnuFileEnd.Size = New System.Drawing.Size(118, 22)
        Me.mnuFileEnd.Text = "終了(&X)"
        '
        'mnuTool
        '
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolORCA, Me.ToolStripMenuItem1, Me.mnuToolOption})
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Size = New System.Drawing.Size(74, 22)
        Me.mnuTool.Text = "ツール(&T)"
        '
        'mnuToolORCA
        '
        Me.mnuToolORCA.Name = "mnuToolORCA"
        Me.mnuToolORCA.Size = New System.Drawing.Size(155, 22)
        Me.mnuToolORCA.Text = "ORCA設定(&S)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(152, 6)
        '
        'mnuToolOption
        '
        Me.mnuToolOption.Name = "mnuToolOption"
        Me.mnuToolOption.Size = New System.Drawing.Size(155, 22)
        Me.mnuToolOption.Text = "オプション(&O)"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpManual, Me.ToolStripMenuItem3, Me.mnuHelpAbout, Me.ToolStripMenuItem2, Me.mnuHelpVerUp})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(75, 22)
        Me.mnuHelp.Text = "ヘルプ(&H)"
        '
        'mnuHelpManual
        '
        Me.mnuHelpManual.Name = "mnuHelpManual"
        Me.mnuHelpManual.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpManual.Text = "オンラインマニュアル(&M)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(213, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpAbout.Text = "バージョン情報(&A)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(213, 6)
        '
        'mnuHelpVerUp
        '
        Me.mnuHelpVerUp.Name = "mnuHelpVerUp"
        Me.mnuHelpVerUp.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpVerUp.Text = "バージョンアップ確認(&U)"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 112.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 228.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(930, 697)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgvData2)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 472)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(812, 222)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "処方データ"
        '
        'dgvData2
        '
        Me.dgvData2.AllowUserToAddRows = False
        Me.dgvData2.AllowUserToDeleteRows = False
        Me.dgvData2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData2.Location = New System.Drawing.Point(3, 18)
        Me.dgvData2.Name = "dgvData2"
        Me.dgvData2.ReadOnly = True
        Me.dgvData2.RowTemplate.Height = 21
        Me.dgvData2.Size = New System.Drawing.Size(806, 201)
        Me.dgvData2.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdName)
        Me.GroupBox1.Controls.Add(Me.txtSCode)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbSByoto)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.txtSDay1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(812, 67)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索条件"
        '
        'cmdName
        '
        Me.cmdName.Location = New System.Drawing.Point(714, 15)
        Me.cmdName.Name = "cmdName"
        Me.cmdName.Size = New System.Drawing.Size(89, 43)
        Me.cmdName.TabIndex = 17
        Me.cmdName.Text = "氏名(&N)"
        Me.cmdName.UseVisualStyleBackColor = True
        '
        'txtSCode
        '
        Me.txtSCode.BackColor = System.Drawing.Color.White
        Me.txtSCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSCode.Location = New System.Drawing.Point(480, 21)
        Me.txtSCode.Name = "txtSCode"
        Me.txtSCode.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSCode.OutBackColor = System.Drawing.Color.White
        Me.txtSCode.Size = New System.Drawing.Size(112, 22)
        Me.txtSCode.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(407, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 15)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "患者番号"
        '
        'cmbSByoto
        '
        Me.cmbSByoto.BackColor = System.Drawing.Color.White
        Me.cmbSByoto.FormattingEnabled = True
        Me.cmbSByoto.Location = New System.Drawing.Point(231, 21)
        Me.cmbSByoto.Name = "cmbSByoto"
        Me.cmbSByoto.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbSByoto.OutBackColor = System.Drawing.Color.White
        Me.cmbSByoto.Size = New System.Drawing.Size(154, 23)
        Me.cmbSByoto.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(188, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 15)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "病棟"
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(619, 15)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(89, 43)
        Me.cmdSearch.TabIndex = 16
        Me.cmdSearch.Text = "検索(&S)"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'txtSDay1
        '
        Me.txtSDay1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtSDay1.Location = New System.Drawing.Point(68, 23)
        Me.txtSDay1.Name = "txtSDay1"
        Me.txtSDay1.Size = New System.Drawing.Size(103, 22)
        Me.txtSDay1.TabIndex = 11
        Me.txtSDay1.Value = New Date(2015, 11, 7, 15, 43, 48, 613)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 15)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "対象日"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdEnd)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(821, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(106, 67)
        Me.Panel1.TabIndex = 1
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(3, 12)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(99, 43)
        Me.cmdEnd.TabIndex = 0
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvData)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 76)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(812, 390)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "検索結果"
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Location = New System.Drawing.Point(3, 18)
        Me.dgvData.MultiSelect = False
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        Me.dgvData.RowTemplate.Height = 21
        Me.dgvData.Size = New System.Drawing.Size(806, 369)
        Me.dgvData.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.XlsReportCtrl1)
        Me.Panel2.Controls.Add(Me.chkPrevew)
        Me.Panel2.Controls.Add(Me.cmdPrintALL)
        Me.Panel2.Controls.Add(Me.cmdPrint)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(821, 76)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(106, 390)
        Me.Panel2.TabIndex = 3
        '
        'XlsReportCtrl1
        '
        Me.XlsReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsReportCtrl1.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.xlNomal
        Me.XlsReportCtrl1.Location = New System.Drawing.Point(18, 173)
        Me.XlsReportCtrl1.Margin = New System.Windows.Forms.Padding(21, 15, 21, 15)
        Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
        Me.XlsReportCtrl1.Size = New System.Drawing.Size(73, 40)
        Me.XlsReportCtrl1.TabIndex = 31
        Me.XlsReportCtrl1.TempPath = ""
        '
        'chkPrevew
        '
        Me.chkPrevew.AutoSize = True
        Me.chkPrevew.Location = New System.Drawing.Point(6, 11)
        Me.chkPrevew.Name = "chkPrevew"
        Me.chkPrevew.Size = New System.Drawing.Size(81, 19)
        Me.chkPrevew.TabIndex = 6
        Me.chkPrevew.Text = "プレビュー"
        Me.chkPrevew.UseVisualStyleBackColor = True
        '
        'cmdPrintALL
        '
        Me.cmdPrintALL.ForeColor = System.Drawing.Color.Red
        Me.cmdPrintALL.Location = New System.Drawing.Point(4, 112)
        Me.cmdPrintALL.Name = "cmdPrintALL"
        Me.cmdPrintALL.Size = New System.Drawing.Size(99, 43)
        Me.cmdPrintALL.TabIndex = 5
        Me.cmdPrintALL.Text = "全発行(&A)"
        Me.cmdPrintALL.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(3, 36)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(99, 43)
        Me.cmdPrint.TabIndex = 4
        Me.cmdPrint.Text = "選択発行(&P)"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(930, 723)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.Text = "ORCA 入院処方箋　一括発行"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgvData2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolORCA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdPrintALL As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpVerUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvData2 As System.Windows.Forms.DataGridView
    Friend WithEvents cmdName As System.Windows.Forms.Button
    Friend WithEvents txtSCode As GarrolioTextBoxEx.GarrolioTextBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbSByoto As GarrolioCombBoxEx.GarrolioComboBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents txtSDay1 As GarrolioDateTimePicker.GarrolioDateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkPrevew As System.Windows.Forms.CheckBox
    Friend WithEvents XlsReportCtrl1 As VBReport.XlsReportCtrl.XlsReportCtrl
End Class
