<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CloseBtn As System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.textNumber = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Connect = New System.Windows.Forms.Button
        Me.Disconnect = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.textAddress = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.AddressConnect = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.PC_Cnt3 = New System.Windows.Forms.TextBox
        Me.PC_Cnt2 = New System.Windows.Forms.TextBox
        Me.PC_Cnt1 = New System.Windows.Forms.TextBox
        Me.PC_Cnt0 = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ADSetBtn = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkAD3 = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.radLE3 = New System.Windows.Forms.RadioButton
        Me.AD_GE3 = New System.Windows.Forms.RadioButton
        Me.textAD3 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.chkAD2 = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.radLE2 = New System.Windows.Forms.RadioButton
        Me.AD_GE2 = New System.Windows.Forms.RadioButton
        Me.textAD2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.chkAD1 = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.radLE1 = New System.Windows.Forms.RadioButton
        Me.AD_GE1 = New System.Windows.Forms.RadioButton
        Me.textAD1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.chkAD0 = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.radLE0 = New System.Windows.Forms.RadioButton
        Me.AD_GE0 = New System.Windows.Forms.RadioButton
        Me.textAD0 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ADMessageText = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.textDA0 = New System.Windows.Forms.TextBox
        Me.trackDA0 = New System.Windows.Forms.TrackBar
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CloseBtn = New System.Windows.Forms.Button
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.trackDA0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CloseBtn
        '
        CloseBtn.Location = New System.Drawing.Point(422, 12)
        CloseBtn.Name = "CloseBtn"
        CloseBtn.Size = New System.Drawing.Size(75, 23)
        CloseBtn.TabIndex = 257
        CloseBtn.Text = "終了"
        CloseBtn.UseVisualStyleBackColor = True
        AddHandler CloseBtn.Click, AddressOf Me.CloseBtn_Click
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Controls.Add(Me.Disconnect)
        Me.GroupBox3.Controls.Add(Me.GroupBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(393, 131)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "装置への接続と切断"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.textNumber)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Connect)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 50)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "装置番号(Number)を指定して接続"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "装置番号"
        '
        'textNumber
        '
        Me.textNumber.Location = New System.Drawing.Point(74, 22)
        Me.textNumber.MaxLength = 5
        Me.textNumber.Name = "textNumber"
        Me.textNumber.Size = New System.Drawing.Size(37, 19)
        Me.textNumber.TabIndex = 0
        Me.textNumber.Text = "0"
        Me.textNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(117, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "(指定が無い場合0とします)"
        '
        'Connect
        '
        Me.Connect.Location = New System.Drawing.Point(256, 20)
        Me.Connect.Name = "Connect"
        Me.Connect.Size = New System.Drawing.Size(54, 23)
        Me.Connect.TabIndex = 2
        Me.Connect.Text = "接続"
        Me.Connect.UseVisualStyleBackColor = True
        '
        'Disconnect
        '
        Me.Disconnect.Enabled = False
        Me.Disconnect.Location = New System.Drawing.Point(332, 90)
        Me.Disconnect.Name = "Disconnect"
        Me.Disconnect.Size = New System.Drawing.Size(54, 23)
        Me.Disconnect.TabIndex = 2
        Me.Disconnect.Text = "切断"
        Me.Disconnect.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.textAddress)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.AddressConnect)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 74)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(320, 50)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "アドレスまたはUSBシリアルを指定して接続"
        '
        'textAddress
        '
        Me.textAddress.Location = New System.Drawing.Point(74, 18)
        Me.textAddress.MaxLength = 255
        Me.textAddress.Name = "textAddress"
        Me.textAddress.Size = New System.Drawing.Size(176, 19)
        Me.textAddress.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "アドレス/SN"
        '
        'AddressConnect
        '
        Me.AddressConnect.Location = New System.Drawing.Point(256, 16)
        Me.AddressConnect.Name = "AddressConnect"
        Me.AddressConnect.Size = New System.Drawing.Size(54, 23)
        Me.AddressConnect.TabIndex = 2
        Me.AddressConnect.Text = "接続"
        Me.AddressConnect.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.PC_Cnt3)
        Me.GroupBox6.Controls.Add(Me.PC_Cnt2)
        Me.GroupBox6.Controls.Add(Me.PC_Cnt1)
        Me.GroupBox6.Controls.Add(Me.PC_Cnt0)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 158)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(485, 56)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "パルスカウンタ - カウンタに入力があるとイベントが発生し、各カウント値が更新されます"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(362, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 12)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "PC3"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(248, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 12)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "PC2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(131, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 12)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "PC1"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 12)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "PC0"
        '
        'PC_Cnt3
        '
        Me.PC_Cnt3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.PC_Cnt3.Location = New System.Drawing.Point(394, 25)
        Me.PC_Cnt3.Name = "PC_Cnt3"
        Me.PC_Cnt3.ReadOnly = True
        Me.PC_Cnt3.Size = New System.Drawing.Size(68, 19)
        Me.PC_Cnt3.TabIndex = 5
        Me.PC_Cnt3.TabStop = False
        Me.PC_Cnt3.Text = "0"
        Me.PC_Cnt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PC_Cnt2
        '
        Me.PC_Cnt2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.PC_Cnt2.Location = New System.Drawing.Point(280, 25)
        Me.PC_Cnt2.Name = "PC_Cnt2"
        Me.PC_Cnt2.ReadOnly = True
        Me.PC_Cnt2.Size = New System.Drawing.Size(68, 19)
        Me.PC_Cnt2.TabIndex = 5
        Me.PC_Cnt2.TabStop = False
        Me.PC_Cnt2.Text = "0"
        Me.PC_Cnt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PC_Cnt1
        '
        Me.PC_Cnt1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.PC_Cnt1.Location = New System.Drawing.Point(163, 25)
        Me.PC_Cnt1.Name = "PC_Cnt1"
        Me.PC_Cnt1.ReadOnly = True
        Me.PC_Cnt1.Size = New System.Drawing.Size(68, 19)
        Me.PC_Cnt1.TabIndex = 5
        Me.PC_Cnt1.TabStop = False
        Me.PC_Cnt1.Text = "0"
        Me.PC_Cnt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PC_Cnt0
        '
        Me.PC_Cnt0.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.PC_Cnt0.Location = New System.Drawing.Point(51, 25)
        Me.PC_Cnt0.Name = "PC_Cnt0"
        Me.PC_Cnt0.ReadOnly = True
        Me.PC_Cnt0.Size = New System.Drawing.Size(68, 19)
        Me.PC_Cnt0.TabIndex = 5
        Me.PC_Cnt0.TabStop = False
        Me.PC_Cnt0.Text = "0"
        Me.PC_Cnt0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.ADSetBtn)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Controls.Add(Me.GroupBox8)
        Me.GroupBox4.Controls.Add(Me.GroupBox9)
        Me.GroupBox4.Controls.Add(Me.ADMessageText)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 231)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(485, 201)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "アナログ入力 - 入力値が設定条件になるとイベントが発生しメッセージが表示されます"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 12)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "メッセージ"
        '
        'ADSetBtn
        '
        Me.ADSetBtn.Enabled = False
        Me.ADSetBtn.Location = New System.Drawing.Point(406, 28)
        Me.ADSetBtn.Name = "ADSetBtn"
        Me.ADSetBtn.Size = New System.Drawing.Size(69, 23)
        Me.ADSetBtn.TabIndex = 5
        Me.ADSetBtn.Text = "条件更新"
        Me.ADSetBtn.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkAD3)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.radLE3)
        Me.GroupBox5.Controls.Add(Me.AD_GE3)
        Me.GroupBox5.Controls.Add(Me.textAD3)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Location = New System.Drawing.Point(245, 126)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(231, 63)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "AD3"
        '
        'chkAD3
        '
        Me.chkAD3.AutoSize = True
        Me.chkAD3.Location = New System.Drawing.Point(11, 16)
        Me.chkAD3.Name = "chkAD3"
        Me.chkAD3.Size = New System.Drawing.Size(67, 16)
        Me.chkAD3.TabIndex = 0
        Me.chkAD3.Text = "監視する"
        Me.chkAD3.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(155, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 12)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "V (0.5-4.5)"
        '
        'radLE3
        '
        Me.radLE3.AutoSize = True
        Me.radLE3.Location = New System.Drawing.Point(117, 38)
        Me.radLE3.Name = "radLE3"
        Me.radLE3.Size = New System.Drawing.Size(105, 16)
        Me.radLE3.TabIndex = 12
        Me.radLE3.Text = "閾値以下で表示"
        Me.radLE3.UseVisualStyleBackColor = True
        '
        'AD_GE3
        '
        Me.AD_GE3.AutoSize = True
        Me.AD_GE3.Checked = True
        Me.AD_GE3.Location = New System.Drawing.Point(6, 38)
        Me.AD_GE3.Name = "AD_GE3"
        Me.AD_GE3.Size = New System.Drawing.Size(105, 16)
        Me.AD_GE3.TabIndex = 11
        Me.AD_GE3.TabStop = True
        Me.AD_GE3.Text = "閾値以上で表示"
        Me.AD_GE3.UseVisualStyleBackColor = True
        '
        'textAD3
        '
        Me.textAD3.Location = New System.Drawing.Point(119, 15)
        Me.textAD3.MaxLength = 4
        Me.textAD3.Name = "textAD3"
        Me.textAD3.Size = New System.Drawing.Size(30, 19)
        Me.textAD3.TabIndex = 10
        Me.textAD3.Text = "2.50"
        Me.textAD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(84, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "閾値"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkAD2)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Controls.Add(Me.radLE2)
        Me.GroupBox7.Controls.Add(Me.AD_GE2)
        Me.GroupBox7.Controls.Add(Me.textAD2)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 126)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(231, 63)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "AD2"
        '
        'chkAD2
        '
        Me.chkAD2.AutoSize = True
        Me.chkAD2.Location = New System.Drawing.Point(11, 18)
        Me.chkAD2.Name = "chkAD2"
        Me.chkAD2.Size = New System.Drawing.Size(67, 16)
        Me.chkAD2.TabIndex = 0
        Me.chkAD2.Text = "監視する"
        Me.chkAD2.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(158, 18)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "V (0.5-4.5)"
        '
        'radLE2
        '
        Me.radLE2.AutoSize = True
        Me.radLE2.Location = New System.Drawing.Point(116, 38)
        Me.radLE2.Name = "radLE2"
        Me.radLE2.Size = New System.Drawing.Size(105, 16)
        Me.radLE2.TabIndex = 9
        Me.radLE2.Text = "閾値以下で表示"
        Me.radLE2.UseVisualStyleBackColor = True
        '
        'AD_GE2
        '
        Me.AD_GE2.AutoSize = True
        Me.AD_GE2.Checked = True
        Me.AD_GE2.Location = New System.Drawing.Point(6, 38)
        Me.AD_GE2.Name = "AD_GE2"
        Me.AD_GE2.Size = New System.Drawing.Size(105, 16)
        Me.AD_GE2.TabIndex = 8
        Me.AD_GE2.TabStop = True
        Me.AD_GE2.Text = "閾値以上で表示"
        Me.AD_GE2.UseVisualStyleBackColor = True
        '
        'textAD2
        '
        Me.textAD2.Location = New System.Drawing.Point(122, 15)
        Me.textAD2.MaxLength = 4
        Me.textAD2.Name = "textAD2"
        Me.textAD2.Size = New System.Drawing.Size(30, 19)
        Me.textAD2.TabIndex = 7
        Me.textAD2.Text = "2.50"
        Me.textAD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(87, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "閾値"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkAD1)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.Controls.Add(Me.radLE1)
        Me.GroupBox8.Controls.Add(Me.AD_GE1)
        Me.GroupBox8.Controls.Add(Me.textAD1)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Location = New System.Drawing.Point(245, 57)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(231, 63)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "AD1"
        '
        'chkAD1
        '
        Me.chkAD1.AutoSize = True
        Me.chkAD1.Location = New System.Drawing.Point(11, 15)
        Me.chkAD1.Name = "chkAD1"
        Me.chkAD1.Size = New System.Drawing.Size(67, 16)
        Me.chkAD1.TabIndex = 0
        Me.chkAD1.Text = "監視する"
        Me.chkAD1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(155, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "V (0.5-4.5)"
        '
        'radLE1
        '
        Me.radLE1.AutoSize = True
        Me.radLE1.Location = New System.Drawing.Point(117, 40)
        Me.radLE1.Name = "radLE1"
        Me.radLE1.Size = New System.Drawing.Size(105, 16)
        Me.radLE1.TabIndex = 6
        Me.radLE1.Text = "閾値以下で表示"
        Me.radLE1.UseVisualStyleBackColor = True
        '
        'AD_GE1
        '
        Me.AD_GE1.AutoSize = True
        Me.AD_GE1.Checked = True
        Me.AD_GE1.Location = New System.Drawing.Point(6, 40)
        Me.AD_GE1.Name = "AD_GE1"
        Me.AD_GE1.Size = New System.Drawing.Size(105, 16)
        Me.AD_GE1.TabIndex = 5
        Me.AD_GE1.TabStop = True
        Me.AD_GE1.Text = "閾値以上で表示"
        Me.AD_GE1.UseVisualStyleBackColor = True
        '
        'textAD1
        '
        Me.textAD1.Location = New System.Drawing.Point(119, 14)
        Me.textAD1.MaxLength = 4
        Me.textAD1.Name = "textAD1"
        Me.textAD1.Size = New System.Drawing.Size(30, 19)
        Me.textAD1.TabIndex = 4
        Me.textAD1.Text = "2.50"
        Me.textAD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(84, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "閾値"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.chkAD0)
        Me.GroupBox9.Controls.Add(Me.Label13)
        Me.GroupBox9.Controls.Add(Me.radLE0)
        Me.GroupBox9.Controls.Add(Me.AD_GE0)
        Me.GroupBox9.Controls.Add(Me.textAD0)
        Me.GroupBox9.Controls.Add(Me.Label12)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 57)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(231, 63)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "AD0"
        '
        'chkAD0
        '
        Me.chkAD0.AutoSize = True
        Me.chkAD0.Location = New System.Drawing.Point(11, 17)
        Me.chkAD0.Name = "chkAD0"
        Me.chkAD0.Size = New System.Drawing.Size(67, 16)
        Me.chkAD0.TabIndex = 0
        Me.chkAD0.Text = "監視する"
        Me.chkAD0.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(158, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "V (0.5-4.5)"
        '
        'radLE0
        '
        Me.radLE0.AutoSize = True
        Me.radLE0.Location = New System.Drawing.Point(116, 40)
        Me.radLE0.Name = "radLE0"
        Me.radLE0.Size = New System.Drawing.Size(105, 16)
        Me.radLE0.TabIndex = 3
        Me.radLE0.Text = "閾値以下で表示"
        Me.radLE0.UseVisualStyleBackColor = True
        '
        'AD_GE0
        '
        Me.AD_GE0.AutoSize = True
        Me.AD_GE0.Checked = True
        Me.AD_GE0.Location = New System.Drawing.Point(6, 40)
        Me.AD_GE0.Name = "AD_GE0"
        Me.AD_GE0.Size = New System.Drawing.Size(105, 16)
        Me.AD_GE0.TabIndex = 2
        Me.AD_GE0.TabStop = True
        Me.AD_GE0.Text = "閾値以上で表示"
        Me.AD_GE0.UseVisualStyleBackColor = True
        '
        'textAD0
        '
        Me.textAD0.Location = New System.Drawing.Point(122, 16)
        Me.textAD0.MaxLength = 4
        Me.textAD0.Name = "textAD0"
        Me.textAD0.Size = New System.Drawing.Size(30, 19)
        Me.textAD0.TabIndex = 1
        Me.textAD0.Text = "2.50"
        Me.textAD0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(87, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 12)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "閾値"
        '
        'ADMessageText
        '
        Me.ADMessageText.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ADMessageText.Location = New System.Drawing.Point(68, 23)
        Me.ADMessageText.Name = "ADMessageText"
        Me.ADMessageText.ReadOnly = True
        Me.ADMessageText.Size = New System.Drawing.Size(311, 19)
        Me.ADMessageText.TabIndex = 1
        Me.ADMessageText.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.textDA0)
        Me.GroupBox10.Controls.Add(Me.trackDA0)
        Me.GroupBox10.Controls.Add(Me.Label19)
        Me.GroupBox10.Controls.Add(Me.Label20)
        Me.GroupBox10.Location = New System.Drawing.Point(12, 443)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(485, 48)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "アナログ出力 - アナログ入力に接続することでテストに利用できます"
        '
        'textDA0
        '
        Me.textDA0.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.textDA0.Location = New System.Drawing.Point(411, 18)
        Me.textDA0.Name = "textDA0"
        Me.textDA0.ReadOnly = True
        Me.textDA0.Size = New System.Drawing.Size(32, 19)
        Me.textDA0.TabIndex = 15
        Me.textDA0.TabStop = False
        Me.textDA0.Text = "0.00"
        Me.textDA0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'trackDA0
        '
        Me.trackDA0.AutoSize = False
        Me.trackDA0.Location = New System.Drawing.Point(45, 21)
        Me.trackDA0.Maximum = 255
        Me.trackDA0.Name = "trackDA0"
        Me.trackDA0.Size = New System.Drawing.Size(360, 19)
        Me.trackDA0.TabIndex = 12
        Me.trackDA0.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(449, 21)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(13, 12)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "V"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 21)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 12)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "DA0"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 503)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(CloseBtn)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "EventSample"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.trackDA0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents textNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Connect As System.Windows.Forms.Button
    Friend WithEvents Disconnect As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents textAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AddressConnect As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PC_Cnt3 As System.Windows.Forms.TextBox
    Friend WithEvents PC_Cnt2 As System.Windows.Forms.TextBox
    Friend WithEvents PC_Cnt1 As System.Windows.Forms.TextBox
    Friend WithEvents PC_Cnt0 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ADSetBtn As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents radLE3 As System.Windows.Forms.RadioButton
    Friend WithEvents AD_GE3 As System.Windows.Forms.RadioButton
    Friend WithEvents textAD3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents radLE2 As System.Windows.Forms.RadioButton
    Friend WithEvents AD_GE2 As System.Windows.Forms.RadioButton
    Friend WithEvents textAD2 As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents radLE1 As System.Windows.Forms.RadioButton
    Friend WithEvents AD_GE1 As System.Windows.Forms.RadioButton
    Friend WithEvents textAD1 As System.Windows.Forms.TextBox
    Private WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents radLE0 As System.Windows.Forms.RadioButton
    Friend WithEvents AD_GE0 As System.Windows.Forms.RadioButton
    Friend WithEvents textAD0 As System.Windows.Forms.TextBox
    Private WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ADMessageText As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents textDA0 As System.Windows.Forms.TextBox
    Friend WithEvents trackDA0 As System.Windows.Forms.TrackBar
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents chkAD0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAD1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAD3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAD2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label

End Class
