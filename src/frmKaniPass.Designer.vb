<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKaniPass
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
        Me.lnkMember = New System.Windows.Forms.LinkLabel()
        Me.txtProductID = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDays = New System.Windows.Forms.Label()
        Me.cmdEntry = New System.Windows.Forms.Button()
        Me.cmdTrial = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lnkMember)
        Me.GroupBox1.Controls.Add(Me.txtProductID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblDays)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(420, 150)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ライセンス"
        '
        'lnkMember
        '
        Me.lnkMember.AutoSize = True
        Me.lnkMember.Location = New System.Drawing.Point(10, 115)
        Me.lnkMember.Name = "lnkMember"
        Me.lnkMember.Size = New System.Drawing.Size(250, 15)
        Me.lnkMember.TabIndex = 3
        Me.lnkMember.TabStop = True
        Me.lnkMember.Text = "プロダクトIDの購入・会員ページ"
        '
        'txtProductID
        '
        Me.txtProductID.BackColor = System.Drawing.Color.White
        Me.txtProductID.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtProductID.Location = New System.Drawing.Point(115, 72)
        Me.txtProductID.Name = "txtProductID"
        Me.txtProductID.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtProductID.OutBackColor = System.Drawing.Color.White
        Me.txtProductID.Size = New System.Drawing.Size(290, 22)
        Me.txtProductID.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "プロダクトID"
        '
        'lblDays
        '
        Me.lblDays.Location = New System.Drawing.Point(10, 30)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(400, 30)
        Me.lblDays.TabIndex = 0
        '
        'cmdEntry
        '
        Me.cmdEntry.Location = New System.Drawing.Point(443, 20)
        Me.cmdEntry.Name = "cmdEntry"
        Me.cmdEntry.Size = New System.Drawing.Size(99, 45)
        Me.cmdEntry.TabIndex = 1
        Me.cmdEntry.Text = "登録(&E)"
        Me.cmdEntry.UseVisualStyleBackColor = True
        '
        'cmdTrial
        '
        Me.cmdTrial.Location = New System.Drawing.Point(443, 71)
        Me.cmdTrial.Name = "cmdTrial"
        Me.cmdTrial.Size = New System.Drawing.Size(99, 45)
        Me.cmdTrial.TabIndex = 2
        Me.cmdTrial.Text = "試用(&T)"
        Me.cmdTrial.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(443, 122)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(99, 45)
        Me.cmdEnd.TabIndex = 3
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'frmKaniPass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(554, 180)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.cmdTrial)
        Me.Controls.Add(Me.cmdEntry)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKaniPass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ライセンス登録"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtProductID As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents lnkMember As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdEntry As System.Windows.Forms.Button
    Friend WithEvents cmdTrial As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
End Class
