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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTaniSaki10 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtTaniMoto10 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTaniSaki09 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtTaniMoto09 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTaniSaki08 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtTaniMoto08 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTaniSaki07 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtTaniMoto07 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTaniSaki06 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtTaniMoto06 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTaniSaki05 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtTaniMoto05 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTaniSaki04 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtTaniMoto04 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTaniSaki03 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtTaniMoto03 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTaniSaki02 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtTaniMoto02 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.txtTaniSaki01 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtTaniMoto01 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtCell14 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCell13 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCell12 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSyohoLine = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCell11 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCell10 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCell09 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCell08 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCell07 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCell06 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCell05 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCell04 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCell03 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCell02 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCell01 = New WakoTextBoxEx.WakoTextBoxEx()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbPrinter = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTaniSaki10)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtTaniMoto10)
        Me.GroupBox1.Controls.Add(Me.txtTaniSaki09)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.txtTaniMoto09)
        Me.GroupBox1.Controls.Add(Me.txtTaniSaki08)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.txtTaniMoto08)
        Me.GroupBox1.Controls.Add(Me.txtTaniSaki07)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.txtTaniMoto07)
        Me.GroupBox1.Controls.Add(Me.txtTaniSaki06)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txtTaniMoto06)
        Me.GroupBox1.Controls.Add(Me.txtTaniSaki05)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txtTaniMoto05)
        Me.GroupBox1.Controls.Add(Me.txtTaniSaki04)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtTaniMoto04)
        Me.GroupBox1.Controls.Add(Me.txtTaniSaki03)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.txtTaniMoto03)
        Me.GroupBox1.Controls.Add(Me.txtTaniSaki02)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtTaniMoto02)
        Me.GroupBox1.Controls.Add(Me.txtTaniSaki01)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtTaniMoto01)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtCell14)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtCell13)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.txtCell12)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtSyohoLine)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtCell11)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtCell10)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtCell09)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtCell08)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtCell07)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtCell06)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtCell05)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtCell04)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtCell03)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtCell02)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtCell01)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbPrinter)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 15)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(505, 527)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "仕様設定"
        '
        'txtTaniSaki10
        '
        Me.txtTaniSaki10.BackColor = System.Drawing.Color.White
        Me.txtTaniSaki10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniSaki10.Location = New System.Drawing.Point(348, 495)
        Me.txtTaniSaki10.Name = "txtTaniSaki10"
        Me.txtTaniSaki10.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniSaki10.OutBackColor = System.Drawing.Color.White
        Me.txtTaniSaki10.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniSaki10.TabIndex = 63
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(305, 498)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(37, 15)
        Me.Label27.TabIndex = 62
        Me.Label27.Text = "⇒⇒"
        '
        'txtTaniMoto10
        '
        Me.txtTaniMoto10.BackColor = System.Drawing.Color.White
        Me.txtTaniMoto10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniMoto10.Location = New System.Drawing.Point(240, 495)
        Me.txtTaniMoto10.Name = "txtTaniMoto10"
        Me.txtTaniMoto10.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniMoto10.OutBackColor = System.Drawing.Color.White
        Me.txtTaniMoto10.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniMoto10.TabIndex = 61
        '
        'txtTaniSaki09
        '
        Me.txtTaniSaki09.BackColor = System.Drawing.Color.White
        Me.txtTaniSaki09.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniSaki09.Location = New System.Drawing.Point(143, 495)
        Me.txtTaniSaki09.Name = "txtTaniSaki09"
        Me.txtTaniSaki09.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniSaki09.OutBackColor = System.Drawing.Color.White
        Me.txtTaniSaki09.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniSaki09.TabIndex = 60
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(100, 498)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(37, 15)
        Me.Label28.TabIndex = 59
        Me.Label28.Text = "⇒⇒"
        '
        'txtTaniMoto09
        '
        Me.txtTaniMoto09.BackColor = System.Drawing.Color.White
        Me.txtTaniMoto09.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniMoto09.Location = New System.Drawing.Point(35, 495)
        Me.txtTaniMoto09.Name = "txtTaniMoto09"
        Me.txtTaniMoto09.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniMoto09.OutBackColor = System.Drawing.Color.White
        Me.txtTaniMoto09.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniMoto09.TabIndex = 58
        '
        'txtTaniSaki08
        '
        Me.txtTaniSaki08.BackColor = System.Drawing.Color.White
        Me.txtTaniSaki08.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniSaki08.Location = New System.Drawing.Point(348, 467)
        Me.txtTaniSaki08.Name = "txtTaniSaki08"
        Me.txtTaniSaki08.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniSaki08.OutBackColor = System.Drawing.Color.White
        Me.txtTaniSaki08.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniSaki08.TabIndex = 57
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(305, 470)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(37, 15)
        Me.Label25.TabIndex = 56
        Me.Label25.Text = "⇒⇒"
        '
        'txtTaniMoto08
        '
        Me.txtTaniMoto08.BackColor = System.Drawing.Color.White
        Me.txtTaniMoto08.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniMoto08.Location = New System.Drawing.Point(240, 467)
        Me.txtTaniMoto08.Name = "txtTaniMoto08"
        Me.txtTaniMoto08.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniMoto08.OutBackColor = System.Drawing.Color.White
        Me.txtTaniMoto08.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniMoto08.TabIndex = 55
        '
        'txtTaniSaki07
        '
        Me.txtTaniSaki07.BackColor = System.Drawing.Color.White
        Me.txtTaniSaki07.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniSaki07.Location = New System.Drawing.Point(143, 467)
        Me.txtTaniSaki07.Name = "txtTaniSaki07"
        Me.txtTaniSaki07.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniSaki07.OutBackColor = System.Drawing.Color.White
        Me.txtTaniSaki07.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniSaki07.TabIndex = 54
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(100, 470)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(37, 15)
        Me.Label26.TabIndex = 53
        Me.Label26.Text = "⇒⇒"
        '
        'txtTaniMoto07
        '
        Me.txtTaniMoto07.BackColor = System.Drawing.Color.White
        Me.txtTaniMoto07.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniMoto07.Location = New System.Drawing.Point(35, 467)
        Me.txtTaniMoto07.Name = "txtTaniMoto07"
        Me.txtTaniMoto07.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniMoto07.OutBackColor = System.Drawing.Color.White
        Me.txtTaniMoto07.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniMoto07.TabIndex = 52
        '
        'txtTaniSaki06
        '
        Me.txtTaniSaki06.BackColor = System.Drawing.Color.White
        Me.txtTaniSaki06.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniSaki06.Location = New System.Drawing.Point(348, 439)
        Me.txtTaniSaki06.Name = "txtTaniSaki06"
        Me.txtTaniSaki06.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniSaki06.OutBackColor = System.Drawing.Color.White
        Me.txtTaniSaki06.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniSaki06.TabIndex = 51
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(305, 442)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(37, 15)
        Me.Label23.TabIndex = 50
        Me.Label23.Text = "⇒⇒"
        '
        'txtTaniMoto06
        '
        Me.txtTaniMoto06.BackColor = System.Drawing.Color.White
        Me.txtTaniMoto06.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniMoto06.Location = New System.Drawing.Point(240, 439)
        Me.txtTaniMoto06.Name = "txtTaniMoto06"
        Me.txtTaniMoto06.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniMoto06.OutBackColor = System.Drawing.Color.White
        Me.txtTaniMoto06.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniMoto06.TabIndex = 49
        '
        'txtTaniSaki05
        '
        Me.txtTaniSaki05.BackColor = System.Drawing.Color.White
        Me.txtTaniSaki05.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniSaki05.Location = New System.Drawing.Point(143, 439)
        Me.txtTaniSaki05.Name = "txtTaniSaki05"
        Me.txtTaniSaki05.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniSaki05.OutBackColor = System.Drawing.Color.White
        Me.txtTaniSaki05.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniSaki05.TabIndex = 48
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(100, 442)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 15)
        Me.Label24.TabIndex = 47
        Me.Label24.Text = "⇒⇒"
        '
        'txtTaniMoto05
        '
        Me.txtTaniMoto05.BackColor = System.Drawing.Color.White
        Me.txtTaniMoto05.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniMoto05.Location = New System.Drawing.Point(35, 439)
        Me.txtTaniMoto05.Name = "txtTaniMoto05"
        Me.txtTaniMoto05.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniMoto05.OutBackColor = System.Drawing.Color.White
        Me.txtTaniMoto05.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniMoto05.TabIndex = 46
        '
        'txtTaniSaki04
        '
        Me.txtTaniSaki04.BackColor = System.Drawing.Color.White
        Me.txtTaniSaki04.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniSaki04.Location = New System.Drawing.Point(348, 411)
        Me.txtTaniSaki04.Name = "txtTaniSaki04"
        Me.txtTaniSaki04.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniSaki04.OutBackColor = System.Drawing.Color.White
        Me.txtTaniSaki04.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniSaki04.TabIndex = 45
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(305, 414)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 15)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "⇒⇒"
        '
        'txtTaniMoto04
        '
        Me.txtTaniMoto04.BackColor = System.Drawing.Color.White
        Me.txtTaniMoto04.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniMoto04.Location = New System.Drawing.Point(240, 411)
        Me.txtTaniMoto04.Name = "txtTaniMoto04"
        Me.txtTaniMoto04.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniMoto04.OutBackColor = System.Drawing.Color.White
        Me.txtTaniMoto04.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniMoto04.TabIndex = 43
        '
        'txtTaniSaki03
        '
        Me.txtTaniSaki03.BackColor = System.Drawing.Color.White
        Me.txtTaniSaki03.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniSaki03.Location = New System.Drawing.Point(143, 411)
        Me.txtTaniSaki03.Name = "txtTaniSaki03"
        Me.txtTaniSaki03.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniSaki03.OutBackColor = System.Drawing.Color.White
        Me.txtTaniSaki03.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniSaki03.TabIndex = 42
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(100, 414)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 15)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "⇒⇒"
        '
        'txtTaniMoto03
        '
        Me.txtTaniMoto03.BackColor = System.Drawing.Color.White
        Me.txtTaniMoto03.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniMoto03.Location = New System.Drawing.Point(35, 411)
        Me.txtTaniMoto03.Name = "txtTaniMoto03"
        Me.txtTaniMoto03.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniMoto03.OutBackColor = System.Drawing.Color.White
        Me.txtTaniMoto03.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniMoto03.TabIndex = 40
        '
        'txtTaniSaki02
        '
        Me.txtTaniSaki02.BackColor = System.Drawing.Color.White
        Me.txtTaniSaki02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniSaki02.Location = New System.Drawing.Point(348, 383)
        Me.txtTaniSaki02.Name = "txtTaniSaki02"
        Me.txtTaniSaki02.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniSaki02.OutBackColor = System.Drawing.Color.White
        Me.txtTaniSaki02.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniSaki02.TabIndex = 39
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(305, 386)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 15)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "⇒⇒"
        '
        'txtTaniMoto02
        '
        Me.txtTaniMoto02.BackColor = System.Drawing.Color.White
        Me.txtTaniMoto02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniMoto02.Location = New System.Drawing.Point(240, 383)
        Me.txtTaniMoto02.Name = "txtTaniMoto02"
        Me.txtTaniMoto02.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniMoto02.OutBackColor = System.Drawing.Color.White
        Me.txtTaniMoto02.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniMoto02.TabIndex = 37
        '
        'txtTaniSaki01
        '
        Me.txtTaniSaki01.BackColor = System.Drawing.Color.White
        Me.txtTaniSaki01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniSaki01.Location = New System.Drawing.Point(143, 383)
        Me.txtTaniSaki01.Name = "txtTaniSaki01"
        Me.txtTaniSaki01.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniSaki01.OutBackColor = System.Drawing.Color.White
        Me.txtTaniSaki01.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniSaki01.TabIndex = 36
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(100, 386)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 15)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "⇒⇒"
        '
        'txtTaniMoto01
        '
        Me.txtTaniMoto01.BackColor = System.Drawing.Color.White
        Me.txtTaniMoto01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTaniMoto01.Location = New System.Drawing.Point(35, 383)
        Me.txtTaniMoto01.Name = "txtTaniMoto01"
        Me.txtTaniMoto01.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtTaniMoto01.OutBackColor = System.Drawing.Color.White
        Me.txtTaniMoto01.Size = New System.Drawing.Size(59, 22)
        Me.txtTaniMoto01.TabIndex = 34
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 355)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(117, 15)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "＜　単位変換　＞"
        '
        'txtCell14
        '
        Me.txtCell14.BackColor = System.Drawing.Color.White
        Me.txtCell14.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell14.Location = New System.Drawing.Point(413, 282)
        Me.txtCell14.Name = "txtCell14"
        Me.txtCell14.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell14.OutBackColor = System.Drawing.Color.White
        Me.txtCell14.Size = New System.Drawing.Size(70, 22)
        Me.txtCell14.TabIndex = 30
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(307, 285)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 19)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "処方データ欄4"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell13
        '
        Me.txtCell13.BackColor = System.Drawing.Color.White
        Me.txtCell13.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell13.Location = New System.Drawing.Point(116, 282)
        Me.txtCell13.Name = "txtCell13"
        Me.txtCell13.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell13.OutBackColor = System.Drawing.Color.White
        Me.txtCell13.Size = New System.Drawing.Size(70, 22)
        Me.txtCell13.TabIndex = 27
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 285)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 19)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "処方データ欄3"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell12
        '
        Me.txtCell12.BackColor = System.Drawing.Color.White
        Me.txtCell12.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell12.Location = New System.Drawing.Point(413, 254)
        Me.txtCell12.Name = "txtCell12"
        Me.txtCell12.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell12.OutBackColor = System.Drawing.Color.White
        Me.txtCell12.Size = New System.Drawing.Size(70, 22)
        Me.txtCell12.TabIndex = 25
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(307, 257)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 19)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "処方データ欄2"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSyohoLine
        '
        Me.txtSyohoLine.BackColor = System.Drawing.Color.White
        Me.txtSyohoLine.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSyohoLine.Location = New System.Drawing.Point(115, 310)
        Me.txtSyohoLine.Name = "txtSyohoLine"
        Me.txtSyohoLine.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtSyohoLine.OutBackColor = System.Drawing.Color.White
        Me.txtSyohoLine.Size = New System.Drawing.Size(70, 22)
        Me.txtSyohoLine.TabIndex = 32
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(9, 313)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 19)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "処方データ行数"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell11
        '
        Me.txtCell11.BackColor = System.Drawing.Color.White
        Me.txtCell11.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell11.Location = New System.Drawing.Point(116, 254)
        Me.txtCell11.Name = "txtCell11"
        Me.txtCell11.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell11.OutBackColor = System.Drawing.Color.White
        Me.txtCell11.Size = New System.Drawing.Size(70, 22)
        Me.txtCell11.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(10, 257)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 19)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "処方データ欄1"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell10
        '
        Me.txtCell10.BackColor = System.Drawing.Color.White
        Me.txtCell10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell10.Location = New System.Drawing.Point(413, 211)
        Me.txtCell10.Name = "txtCell10"
        Me.txtCell10.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell10.OutBackColor = System.Drawing.Color.White
        Me.txtCell10.Size = New System.Drawing.Size(70, 22)
        Me.txtCell10.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(307, 214)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 19)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "処方医名"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell09
        '
        Me.txtCell09.BackColor = System.Drawing.Color.White
        Me.txtCell09.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell09.Location = New System.Drawing.Point(116, 211)
        Me.txtCell09.Name = "txtCell09"
        Me.txtCell09.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell09.OutBackColor = System.Drawing.Color.White
        Me.txtCell09.Size = New System.Drawing.Size(70, 22)
        Me.txtCell09.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 214)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 19)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "処方日"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell08
        '
        Me.txtCell08.BackColor = System.Drawing.Color.White
        Me.txtCell08.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell08.Location = New System.Drawing.Point(413, 183)
        Me.txtCell08.Name = "txtCell08"
        Me.txtCell08.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell08.OutBackColor = System.Drawing.Color.White
        Me.txtCell08.Size = New System.Drawing.Size(70, 22)
        Me.txtCell08.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(307, 186)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 19)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "部屋番号"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell07
        '
        Me.txtCell07.BackColor = System.Drawing.Color.White
        Me.txtCell07.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell07.Location = New System.Drawing.Point(116, 183)
        Me.txtCell07.Name = "txtCell07"
        Me.txtCell07.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell07.OutBackColor = System.Drawing.Color.White
        Me.txtCell07.Size = New System.Drawing.Size(70, 22)
        Me.txtCell07.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(10, 186)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 19)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "病棟名"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell06
        '
        Me.txtCell06.BackColor = System.Drawing.Color.White
        Me.txtCell06.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell06.Location = New System.Drawing.Point(413, 155)
        Me.txtCell06.Name = "txtCell06"
        Me.txtCell06.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell06.OutBackColor = System.Drawing.Color.White
        Me.txtCell06.Size = New System.Drawing.Size(70, 22)
        Me.txtCell06.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(307, 158)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 19)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "年齢"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell05
        '
        Me.txtCell05.BackColor = System.Drawing.Color.White
        Me.txtCell05.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell05.Location = New System.Drawing.Point(116, 155)
        Me.txtCell05.Name = "txtCell05"
        Me.txtCell05.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell05.OutBackColor = System.Drawing.Color.White
        Me.txtCell05.Size = New System.Drawing.Size(70, 22)
        Me.txtCell05.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 158)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 19)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "生年月日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell04
        '
        Me.txtCell04.BackColor = System.Drawing.Color.White
        Me.txtCell04.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell04.Location = New System.Drawing.Point(413, 127)
        Me.txtCell04.Name = "txtCell04"
        Me.txtCell04.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell04.OutBackColor = System.Drawing.Color.White
        Me.txtCell04.Size = New System.Drawing.Size(70, 22)
        Me.txtCell04.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(307, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 19)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "性別"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell03
        '
        Me.txtCell03.BackColor = System.Drawing.Color.White
        Me.txtCell03.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell03.Location = New System.Drawing.Point(116, 127)
        Me.txtCell03.Name = "txtCell03"
        Me.txtCell03.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell03.OutBackColor = System.Drawing.Color.White
        Me.txtCell03.Size = New System.Drawing.Size(70, 22)
        Me.txtCell03.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 19)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "患者氏名"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell02
        '
        Me.txtCell02.BackColor = System.Drawing.Color.White
        Me.txtCell02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell02.Location = New System.Drawing.Point(413, 99)
        Me.txtCell02.Name = "txtCell02"
        Me.txtCell02.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell02.OutBackColor = System.Drawing.Color.White
        Me.txtCell02.Size = New System.Drawing.Size(70, 22)
        Me.txtCell02.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(307, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 19)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "患者カナ"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCell01
        '
        Me.txtCell01.BackColor = System.Drawing.Color.White
        Me.txtCell01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCell01.Location = New System.Drawing.Point(116, 99)
        Me.txtCell01.Name = "txtCell01"
        Me.txtCell01.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtCell01.OutBackColor = System.Drawing.Color.White
        Me.txtCell01.Size = New System.Drawing.Size(70, 22)
        Me.txtCell01.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 19)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "患者番号"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "＜　印字設定　＞"
        '
        'cmbPrinter
        '
        Me.cmbPrinter.BackColor = System.Drawing.Color.White
        Me.cmbPrinter.FormattingEnabled = True
        Me.cmbPrinter.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.cmbPrinter.Location = New System.Drawing.Point(115, 27)
        Me.cmbPrinter.Name = "cmbPrinter"
        Me.cmbPrinter.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbPrinter.OutBackColor = System.Drawing.Color.White
        Me.cmbPrinter.Size = New System.Drawing.Size(383, 23)
        Me.cmbPrinter.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "発行するプリンタ"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(528, 20)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(99, 45)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "保存(&S)"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(528, 102)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(99, 45)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(639, 548)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOption"
        Me.Text = "オプション"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbPrinter As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtSyohoLine As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCell11 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCell10 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCell09 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCell08 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCell07 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCell06 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCell05 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCell04 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCell03 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCell02 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCell01 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCell14 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCell13 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCell12 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTaniSaki06 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtTaniMoto06 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtTaniSaki05 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtTaniMoto05 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtTaniSaki04 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtTaniMoto04 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtTaniSaki03 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtTaniMoto03 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtTaniSaki02 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTaniMoto02 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtTaniSaki01 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtTaniMoto01 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTaniSaki10 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtTaniMoto10 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtTaniSaki09 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtTaniMoto09 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtTaniSaki08 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtTaniMoto08 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents txtTaniSaki07 As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtTaniMoto07 As WakoTextBoxEx.WakoTextBoxEx
End Class
