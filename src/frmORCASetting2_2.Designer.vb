<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmORCASetting2_2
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtIPAddress = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPort = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDBName = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUser = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPassword = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtKanjyaKeta = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtIPAddress)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtPort)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDBName)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtUser)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtKanjyaKeta)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 230)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ORCA接続設定"
        '
        'txtIPAddress
        '
        Me.txtIPAddress.BackColor = System.Drawing.Color.White
        Me.txtIPAddress.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtIPAddress.Location = New System.Drawing.Point(150, 30)
        Me.txtIPAddress.Name = "txtIPAddress"
        Me.txtIPAddress.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtIPAddress.OutBackColor = System.Drawing.Color.White
        Me.txtIPAddress.Size = New System.Drawing.Size(235, 22)
        Me.txtIPAddress.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "サーバーアドレス"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPort
        '
        Me.txtPort.BackColor = System.Drawing.Color.White
        Me.txtPort.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPort.Location = New System.Drawing.Point(150, 62)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPort.OutBackColor = System.Drawing.Color.White
        Me.txtPort.Size = New System.Drawing.Size(235, 22)
        Me.txtPort.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 19)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ポート"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDBName
        '
        Me.txtDBName.BackColor = System.Drawing.Color.White
        Me.txtDBName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDBName.Location = New System.Drawing.Point(150, 94)
        Me.txtDBName.Name = "txtDBName"
        Me.txtDBName.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtDBName.OutBackColor = System.Drawing.Color.White
        Me.txtDBName.Size = New System.Drawing.Size(235, 22)
        Me.txtDBName.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 19)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "データベース"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUser
        '
        Me.txtUser.BackColor = System.Drawing.Color.White
        Me.txtUser.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtUser.Location = New System.Drawing.Point(150, 126)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtUser.OutBackColor = System.Drawing.Color.White
        Me.txtUser.Size = New System.Drawing.Size(235, 22)
        Me.txtUser.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 19)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "ユーザー"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.White
        Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPassword.Location = New System.Drawing.Point(150, 158)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPassword.OutBackColor = System.Drawing.Color.White
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(235, 22)
        Me.txtPassword.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 161)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 19)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "パスワード"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtKanjyaKeta
        '
        Me.txtKanjyaKeta.BackColor = System.Drawing.Color.White
        Me.txtKanjyaKeta.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtKanjyaKeta.Location = New System.Drawing.Point(150, 190)
        Me.txtKanjyaKeta.Name = "txtKanjyaKeta"
        Me.txtKanjyaKeta.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtKanjyaKeta.OutBackColor = System.Drawing.Color.White
        Me.txtKanjyaKeta.Size = New System.Drawing.Size(235, 22)
        Me.txtKanjyaKeta.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(134, 19)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "患者番号の桁数"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(423, 20)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(99, 45)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "保存(&S)"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(423, 102)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(99, 45)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmORCASetting2_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 260)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmORCASetting2_2"
        Me.Text = "ORCA設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIPAddress As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPort As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDBName As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUser As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtKanjyaKeta As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
