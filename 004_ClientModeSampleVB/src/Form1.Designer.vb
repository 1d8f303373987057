<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Me.ClientList = New System.Windows.Forms.ListView()
        Me.ColumnHeader_Number = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader_Time = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader_Handle = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OptionBtn = New System.Windows.Forms.Button()
        Me.ExitBtn = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MessageText = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PAO = New System.Windows.Forms.RadioButton()
        Me.PAI = New System.Windows.Forms.RadioButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.PA7 = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.PA6 = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.PA5 = New System.Windows.Forms.CheckBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.PA0 = New System.Windows.Forms.CheckBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.PA1 = New System.Windows.Forms.CheckBox()
        Me.PA3 = New System.Windows.Forms.CheckBox()
        Me.PA4 = New System.Windows.Forms.CheckBox()
        Me.PA2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.P4O = New System.Windows.Forms.RadioButton()
        Me.P4I = New System.Windows.Forms.RadioButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.P47 = New System.Windows.Forms.CheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.P46 = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.P45 = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.P40 = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.P41 = New System.Windows.Forms.CheckBox()
        Me.P43 = New System.Windows.Forms.CheckBox()
        Me.P44 = New System.Windows.Forms.CheckBox()
        Me.P42 = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.P17 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.P16 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.P15 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.P10 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.P11 = New System.Windows.Forms.CheckBox()
        Me.P13 = New System.Windows.Forms.CheckBox()
        Me.P14 = New System.Windows.Forms.CheckBox()
        Me.P12 = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.P51 = New System.Windows.Forms.CheckBox()
        Me.P53 = New System.Windows.Forms.CheckBox()
        Me.P52 = New System.Windows.Forms.CheckBox()
        Me.P50 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.P27 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.P26 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.P25 = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.P22 = New System.Windows.Forms.CheckBox()
        Me.P20 = New System.Windows.Forms.CheckBox()
        Me.P24 = New System.Windows.Forms.CheckBox()
        Me.P23 = New System.Windows.Forms.CheckBox()
        Me.P21 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.prgrAD3 = New System.Windows.Forms.ProgressBar()
        Me.prgrAD2 = New System.Windows.Forms.ProgressBar()
        Me.prgrAD1 = New System.Windows.Forms.ProgressBar()
        Me.prgrAD0 = New System.Windows.Forms.ProgressBar()
        Me.textAD3 = New System.Windows.Forms.TextBox()
        Me.textAD1 = New System.Windows.Forms.TextBox()
        Me.textAD2 = New System.Windows.Forms.TextBox()
        Me.textAD0 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.textDA1 = New System.Windows.Forms.TextBox()
        Me.textDA0 = New System.Windows.Forms.TextBox()
        Me.trackDA0 = New System.Windows.Forms.TrackBar()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.trackDA1 = New System.Windows.Forms.TrackBar()
        Me.DeviceNumberText = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.POUT7 = New System.Windows.Forms.CheckBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.POUT6 = New System.Windows.Forms.CheckBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.POUT5 = New System.Windows.Forms.CheckBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.POUT0 = New System.Windows.Forms.CheckBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.POUT1 = New System.Windows.Forms.CheckBox()
        Me.POUT3 = New System.Windows.Forms.CheckBox()
        Me.POUT4 = New System.Windows.Forms.CheckBox()
        Me.POUT2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.trackDA0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trackDA1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.SuspendLayout()
        '
        'ClientList
        '
        Me.ClientList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader_Number, Me.ColumnHeader_Time, Me.ColumnHeader_Handle})
        Me.ClientList.GridLines = True
        Me.ClientList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ClientList.Location = New System.Drawing.Point(12, 81)
        Me.ClientList.MultiSelect = False
        Me.ClientList.Name = "ClientList"
        Me.ClientList.Size = New System.Drawing.Size(239, 392)
        Me.ClientList.TabIndex = 0
        Me.ClientList.UseCompatibleStateImageBehavior = False
        Me.ClientList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader_Number
        '
        Me.ColumnHeader_Number.Text = "装置番号"
        Me.ColumnHeader_Number.Width = 80
        '
        'ColumnHeader_Time
        '
        Me.ColumnHeader_Time.Text = "接続開始時刻"
        Me.ColumnHeader_Time.Width = 130
        '
        'ColumnHeader_Handle
        '
        Me.ColumnHeader_Handle.Text = "Handle"
        Me.ColumnHeader_Handle.Width = 0
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'OptionBtn
        '
        Me.OptionBtn.Location = New System.Drawing.Point(12, 12)
        Me.OptionBtn.Name = "OptionBtn"
        Me.OptionBtn.Size = New System.Drawing.Size(60, 28)
        Me.OptionBtn.TabIndex = 1
        Me.OptionBtn.Text = "設定"
        Me.OptionBtn.UseVisualStyleBackColor = True
        '
        'ExitBtn
        '
        Me.ExitBtn.Location = New System.Drawing.Point(78, 12)
        Me.ExitBtn.Name = "ExitBtn"
        Me.ExitBtn.Size = New System.Drawing.Size(60, 28)
        Me.ExitBtn.TabIndex = 1
        Me.ExitBtn.Text = "終了"
        Me.ExitBtn.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(12, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(239, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "接続中のクライアント"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MessageText
        '
        Me.MessageText.Location = New System.Drawing.Point(257, 362)
        Me.MessageText.Multiline = True
        Me.MessageText.Name = "MessageText"
        Me.MessageText.ReadOnly = True
        Me.MessageText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MessageText.Size = New System.Drawing.Size(537, 111)
        Me.MessageText.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(257, 340)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(537, 19)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "メッセージ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GroupBox2)
        Me.GroupBox9.Controls.Add(Me.GroupBox10)
        Me.GroupBox9.Location = New System.Drawing.Point(438, 12)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(175, 188)
        Me.GroupBox9.TabIndex = 11
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "入出力ポート"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PAO)
        Me.GroupBox2.Controls.Add(Me.PAI)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.PA7)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.PA6)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.PA5)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.PA0)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.PA1)
        Me.GroupBox2.Controls.Add(Me.PA3)
        Me.GroupBox2.Controls.Add(Me.PA4)
        Me.GroupBox2.Controls.Add(Me.PA2)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 103)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(161, 76)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "PA"
        '
        'PAO
        '
        Me.PAO.AutoSize = True
        Me.PAO.Location = New System.Drawing.Point(64, 18)
        Me.PAO.Name = "PAO"
        Me.PAO.Size = New System.Drawing.Size(47, 16)
        Me.PAO.TabIndex = 1
        Me.PAO.Text = "出力"
        Me.PAO.UseVisualStyleBackColor = True
        '
        'PAI
        '
        Me.PAI.AutoSize = True
        Me.PAI.Checked = True
        Me.PAI.Location = New System.Drawing.Point(11, 18)
        Me.PAI.Name = "PAI"
        Me.PAI.Size = New System.Drawing.Size(47, 16)
        Me.PAI.TabIndex = 0
        Me.PAI.TabStop = True
        Me.PAI.Text = "入力"
        Me.PAI.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(121, 39)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(11, 12)
        Me.Label25.TabIndex = 9
        Me.Label25.Text = "1"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(103, 39)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(11, 12)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "2"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(139, 39)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(11, 12)
        Me.Label37.TabIndex = 9
        Me.Label37.Text = "0"
        '
        'PA7
        '
        Me.PA7.AutoSize = True
        Me.PA7.Location = New System.Drawing.Point(11, 54)
        Me.PA7.Name = "PA7"
        Me.PA7.Size = New System.Drawing.Size(15, 14)
        Me.PA7.TabIndex = 0
        Me.PA7.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(85, 39)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(11, 12)
        Me.Label41.TabIndex = 9
        Me.Label41.Text = "3"
        '
        'PA6
        '
        Me.PA6.AutoSize = True
        Me.PA6.Location = New System.Drawing.Point(29, 54)
        Me.PA6.Name = "PA6"
        Me.PA6.Size = New System.Drawing.Size(15, 14)
        Me.PA6.TabIndex = 1
        Me.PA6.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(13, 39)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(11, 12)
        Me.Label42.TabIndex = 9
        Me.Label42.Text = "7"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(67, 39)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(11, 12)
        Me.Label44.TabIndex = 9
        Me.Label44.Text = "4"
        '
        'PA5
        '
        Me.PA5.AutoSize = True
        Me.PA5.Location = New System.Drawing.Point(47, 54)
        Me.PA5.Name = "PA5"
        Me.PA5.Size = New System.Drawing.Size(15, 14)
        Me.PA5.TabIndex = 2
        Me.PA5.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(31, 39)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(11, 12)
        Me.Label45.TabIndex = 9
        Me.Label45.Text = "6"
        '
        'PA0
        '
        Me.PA0.AutoSize = True
        Me.PA0.Location = New System.Drawing.Point(137, 54)
        Me.PA0.Name = "PA0"
        Me.PA0.Size = New System.Drawing.Size(15, 14)
        Me.PA0.TabIndex = 7
        Me.PA0.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(49, 39)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(11, 12)
        Me.Label46.TabIndex = 9
        Me.Label46.Text = "5"
        '
        'PA1
        '
        Me.PA1.AutoSize = True
        Me.PA1.Location = New System.Drawing.Point(119, 54)
        Me.PA1.Name = "PA1"
        Me.PA1.Size = New System.Drawing.Size(15, 14)
        Me.PA1.TabIndex = 6
        Me.PA1.UseVisualStyleBackColor = True
        '
        'PA3
        '
        Me.PA3.AutoSize = True
        Me.PA3.Location = New System.Drawing.Point(83, 54)
        Me.PA3.Name = "PA3"
        Me.PA3.Size = New System.Drawing.Size(15, 14)
        Me.PA3.TabIndex = 4
        Me.PA3.UseVisualStyleBackColor = True
        '
        'PA4
        '
        Me.PA4.AutoSize = True
        Me.PA4.Location = New System.Drawing.Point(65, 54)
        Me.PA4.Name = "PA4"
        Me.PA4.Size = New System.Drawing.Size(15, 14)
        Me.PA4.TabIndex = 3
        Me.PA4.UseVisualStyleBackColor = True
        '
        'PA2
        '
        Me.PA2.AutoSize = True
        Me.PA2.Location = New System.Drawing.Point(101, 54)
        Me.PA2.Name = "PA2"
        Me.PA2.Size = New System.Drawing.Size(15, 14)
        Me.PA2.TabIndex = 5
        Me.PA2.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.P4O)
        Me.GroupBox10.Controls.Add(Me.P4I)
        Me.GroupBox10.Controls.Add(Me.Label28)
        Me.GroupBox10.Controls.Add(Me.Label29)
        Me.GroupBox10.Controls.Add(Me.Label30)
        Me.GroupBox10.Controls.Add(Me.P47)
        Me.GroupBox10.Controls.Add(Me.Label31)
        Me.GroupBox10.Controls.Add(Me.P46)
        Me.GroupBox10.Controls.Add(Me.Label32)
        Me.GroupBox10.Controls.Add(Me.Label33)
        Me.GroupBox10.Controls.Add(Me.P45)
        Me.GroupBox10.Controls.Add(Me.Label34)
        Me.GroupBox10.Controls.Add(Me.P40)
        Me.GroupBox10.Controls.Add(Me.Label35)
        Me.GroupBox10.Controls.Add(Me.P41)
        Me.GroupBox10.Controls.Add(Me.P43)
        Me.GroupBox10.Controls.Add(Me.P44)
        Me.GroupBox10.Controls.Add(Me.P42)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 17)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(161, 76)
        Me.GroupBox10.TabIndex = 8
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "P4"
        '
        'P4O
        '
        Me.P4O.AutoSize = True
        Me.P4O.Location = New System.Drawing.Point(64, 18)
        Me.P4O.Name = "P4O"
        Me.P4O.Size = New System.Drawing.Size(47, 16)
        Me.P4O.TabIndex = 1
        Me.P4O.Text = "出力"
        Me.P4O.UseVisualStyleBackColor = True
        '
        'P4I
        '
        Me.P4I.AutoSize = True
        Me.P4I.Checked = True
        Me.P4I.Location = New System.Drawing.Point(11, 18)
        Me.P4I.Name = "P4I"
        Me.P4I.Size = New System.Drawing.Size(47, 16)
        Me.P4I.TabIndex = 0
        Me.P4I.TabStop = True
        Me.P4I.Text = "入力"
        Me.P4I.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(121, 39)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(11, 12)
        Me.Label28.TabIndex = 9
        Me.Label28.Text = "1"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(103, 39)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(11, 12)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "2"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(139, 39)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(11, 12)
        Me.Label30.TabIndex = 9
        Me.Label30.Text = "0"
        '
        'P47
        '
        Me.P47.AutoSize = True
        Me.P47.Location = New System.Drawing.Point(11, 54)
        Me.P47.Name = "P47"
        Me.P47.Size = New System.Drawing.Size(15, 14)
        Me.P47.TabIndex = 0
        Me.P47.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(85, 39)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(11, 12)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "3"
        '
        'P46
        '
        Me.P46.AutoSize = True
        Me.P46.Location = New System.Drawing.Point(29, 54)
        Me.P46.Name = "P46"
        Me.P46.Size = New System.Drawing.Size(15, 14)
        Me.P46.TabIndex = 1
        Me.P46.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(13, 39)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(11, 12)
        Me.Label32.TabIndex = 9
        Me.Label32.Text = "7"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(67, 39)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(11, 12)
        Me.Label33.TabIndex = 9
        Me.Label33.Text = "4"
        '
        'P45
        '
        Me.P45.AutoSize = True
        Me.P45.Location = New System.Drawing.Point(47, 54)
        Me.P45.Name = "P45"
        Me.P45.Size = New System.Drawing.Size(15, 14)
        Me.P45.TabIndex = 2
        Me.P45.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(31, 39)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(11, 12)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "6"
        '
        'P40
        '
        Me.P40.AutoSize = True
        Me.P40.Location = New System.Drawing.Point(137, 54)
        Me.P40.Name = "P40"
        Me.P40.Size = New System.Drawing.Size(15, 14)
        Me.P40.TabIndex = 7
        Me.P40.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(49, 39)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(11, 12)
        Me.Label35.TabIndex = 9
        Me.Label35.Text = "5"
        '
        'P41
        '
        Me.P41.AutoSize = True
        Me.P41.Location = New System.Drawing.Point(119, 54)
        Me.P41.Name = "P41"
        Me.P41.Size = New System.Drawing.Size(15, 14)
        Me.P41.TabIndex = 6
        Me.P41.UseVisualStyleBackColor = True
        '
        'P43
        '
        Me.P43.AutoSize = True
        Me.P43.Location = New System.Drawing.Point(83, 54)
        Me.P43.Name = "P43"
        Me.P43.Size = New System.Drawing.Size(15, 14)
        Me.P43.TabIndex = 4
        Me.P43.UseVisualStyleBackColor = True
        '
        'P44
        '
        Me.P44.AutoSize = True
        Me.P44.Location = New System.Drawing.Point(65, 54)
        Me.P44.Name = "P44"
        Me.P44.Size = New System.Drawing.Size(15, 14)
        Me.P44.TabIndex = 3
        Me.P44.UseVisualStyleBackColor = True
        '
        'P42
        '
        Me.P42.AutoSize = True
        Me.P42.Location = New System.Drawing.Point(101, 54)
        Me.P42.Name = "P42"
        Me.P42.Size = New System.Drawing.Size(15, 14)
        Me.P42.TabIndex = 5
        Me.P42.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.GroupBox5)
        Me.GroupBox8.Controls.Add(Me.GroupBox7)
        Me.GroupBox8.Controls.Add(Me.GroupBox6)
        Me.GroupBox8.Location = New System.Drawing.Point(257, 12)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(175, 188)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "入力ポート"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.P17)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.P16)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.P15)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.P10)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.P11)
        Me.GroupBox5.Controls.Add(Me.P13)
        Me.GroupBox5.Controls.Add(Me.P14)
        Me.GroupBox5.Controls.Add(Me.P12)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 17)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(161, 50)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "P1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(121, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 12)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(103, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(11, 12)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(139, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "0"
        '
        'P17
        '
        Me.P17.AutoSize = True
        Me.P17.Location = New System.Drawing.Point(11, 30)
        Me.P17.Name = "P17"
        Me.P17.Size = New System.Drawing.Size(15, 14)
        Me.P17.TabIndex = 7
        Me.P17.TabStop = False
        Me.P17.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(85, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 12)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "3"
        '
        'P16
        '
        Me.P16.AutoSize = True
        Me.P16.Location = New System.Drawing.Point(29, 30)
        Me.P16.Name = "P16"
        Me.P16.Size = New System.Drawing.Size(15, 14)
        Me.P16.TabIndex = 7
        Me.P16.TabStop = False
        Me.P16.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "7"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(67, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "4"
        '
        'P15
        '
        Me.P15.AutoSize = True
        Me.P15.Location = New System.Drawing.Point(47, 30)
        Me.P15.Name = "P15"
        Me.P15.Size = New System.Drawing.Size(15, 14)
        Me.P15.TabIndex = 7
        Me.P15.TabStop = False
        Me.P15.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(31, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "6"
        '
        'P10
        '
        Me.P10.AutoSize = True
        Me.P10.Location = New System.Drawing.Point(137, 30)
        Me.P10.Name = "P10"
        Me.P10.Size = New System.Drawing.Size(15, 14)
        Me.P10.TabIndex = 7
        Me.P10.TabStop = False
        Me.P10.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(49, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "5"
        '
        'P11
        '
        Me.P11.AutoSize = True
        Me.P11.Location = New System.Drawing.Point(119, 30)
        Me.P11.Name = "P11"
        Me.P11.Size = New System.Drawing.Size(15, 14)
        Me.P11.TabIndex = 7
        Me.P11.TabStop = False
        Me.P11.UseVisualStyleBackColor = True
        '
        'P13
        '
        Me.P13.AutoSize = True
        Me.P13.Location = New System.Drawing.Point(83, 30)
        Me.P13.Name = "P13"
        Me.P13.Size = New System.Drawing.Size(15, 14)
        Me.P13.TabIndex = 7
        Me.P13.TabStop = False
        Me.P13.UseVisualStyleBackColor = True
        '
        'P14
        '
        Me.P14.AutoSize = True
        Me.P14.Location = New System.Drawing.Point(65, 30)
        Me.P14.Name = "P14"
        Me.P14.Size = New System.Drawing.Size(15, 14)
        Me.P14.TabIndex = 7
        Me.P14.TabStop = False
        Me.P14.UseVisualStyleBackColor = True
        '
        'P12
        '
        Me.P12.AutoSize = True
        Me.P12.Location = New System.Drawing.Point(101, 30)
        Me.P12.Name = "P12"
        Me.P12.Size = New System.Drawing.Size(15, 14)
        Me.P12.TabIndex = 7
        Me.P12.TabStop = False
        Me.P12.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.P51)
        Me.GroupBox7.Controls.Add(Me.P53)
        Me.GroupBox7.Controls.Add(Me.P52)
        Me.GroupBox7.Controls.Add(Me.P50)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 129)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(161, 50)
        Me.GroupBox7.TabIndex = 8
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "P5"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(121, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(11, 12)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "1"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(103, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(11, 12)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "2"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(139, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(11, 12)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(85, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(11, 12)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "3"
        '
        'P51
        '
        Me.P51.AutoSize = True
        Me.P51.Location = New System.Drawing.Point(119, 30)
        Me.P51.Name = "P51"
        Me.P51.Size = New System.Drawing.Size(15, 14)
        Me.P51.TabIndex = 7
        Me.P51.TabStop = False
        Me.P51.UseVisualStyleBackColor = True
        '
        'P53
        '
        Me.P53.AutoSize = True
        Me.P53.Location = New System.Drawing.Point(83, 30)
        Me.P53.Name = "P53"
        Me.P53.Size = New System.Drawing.Size(15, 14)
        Me.P53.TabIndex = 7
        Me.P53.TabStop = False
        Me.P53.UseVisualStyleBackColor = True
        '
        'P52
        '
        Me.P52.AutoSize = True
        Me.P52.Location = New System.Drawing.Point(101, 30)
        Me.P52.Name = "P52"
        Me.P52.Size = New System.Drawing.Size(15, 14)
        Me.P52.TabIndex = 7
        Me.P52.TabStop = False
        Me.P52.UseVisualStyleBackColor = True
        '
        'P50
        '
        Me.P50.AutoSize = True
        Me.P50.Location = New System.Drawing.Point(137, 30)
        Me.P50.Name = "P50"
        Me.P50.Size = New System.Drawing.Size(15, 14)
        Me.P50.TabIndex = 7
        Me.P50.TabStop = False
        Me.P50.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.P27)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.P26)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.P25)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.P22)
        Me.GroupBox6.Controls.Add(Me.P20)
        Me.GroupBox6.Controls.Add(Me.P24)
        Me.GroupBox6.Controls.Add(Me.P23)
        Me.GroupBox6.Controls.Add(Me.P21)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 73)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(161, 50)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "P2"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(121, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(11, 12)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "1"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(103, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 12)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "2"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(139, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(11, 12)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "0"
        '
        'P27
        '
        Me.P27.AutoSize = True
        Me.P27.Location = New System.Drawing.Point(11, 30)
        Me.P27.Name = "P27"
        Me.P27.Size = New System.Drawing.Size(15, 14)
        Me.P27.TabIndex = 7
        Me.P27.TabStop = False
        Me.P27.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(85, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 12)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "3"
        '
        'P26
        '
        Me.P26.AutoSize = True
        Me.P26.Location = New System.Drawing.Point(29, 30)
        Me.P26.Name = "P26"
        Me.P26.Size = New System.Drawing.Size(15, 14)
        Me.P26.TabIndex = 7
        Me.P26.TabStop = False
        Me.P26.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(11, 12)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "7"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(67, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(11, 12)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "4"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(31, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(11, 12)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "6"
        '
        'P25
        '
        Me.P25.AutoSize = True
        Me.P25.Location = New System.Drawing.Point(47, 30)
        Me.P25.Name = "P25"
        Me.P25.Size = New System.Drawing.Size(15, 14)
        Me.P25.TabIndex = 7
        Me.P25.TabStop = False
        Me.P25.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(49, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(11, 12)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "5"
        '
        'P22
        '
        Me.P22.AutoSize = True
        Me.P22.Location = New System.Drawing.Point(101, 30)
        Me.P22.Name = "P22"
        Me.P22.Size = New System.Drawing.Size(15, 14)
        Me.P22.TabIndex = 7
        Me.P22.TabStop = False
        Me.P22.UseVisualStyleBackColor = True
        '
        'P20
        '
        Me.P20.AutoSize = True
        Me.P20.Location = New System.Drawing.Point(137, 30)
        Me.P20.Name = "P20"
        Me.P20.Size = New System.Drawing.Size(15, 14)
        Me.P20.TabIndex = 7
        Me.P20.TabStop = False
        Me.P20.UseVisualStyleBackColor = True
        '
        'P24
        '
        Me.P24.AutoSize = True
        Me.P24.Location = New System.Drawing.Point(65, 30)
        Me.P24.Name = "P24"
        Me.P24.Size = New System.Drawing.Size(15, 14)
        Me.P24.TabIndex = 7
        Me.P24.TabStop = False
        Me.P24.UseVisualStyleBackColor = True
        '
        'P23
        '
        Me.P23.AutoSize = True
        Me.P23.Location = New System.Drawing.Point(83, 30)
        Me.P23.Name = "P23"
        Me.P23.Size = New System.Drawing.Size(15, 14)
        Me.P23.TabIndex = 7
        Me.P23.TabStop = False
        Me.P23.UseVisualStyleBackColor = True
        '
        'P21
        '
        Me.P21.AutoSize = True
        Me.P21.Location = New System.Drawing.Point(119, 30)
        Me.P21.Name = "P21"
        Me.P21.Size = New System.Drawing.Size(15, 14)
        Me.P21.TabIndex = 7
        Me.P21.TabStop = False
        Me.P21.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.prgrAD3)
        Me.GroupBox1.Controls.Add(Me.prgrAD2)
        Me.GroupBox1.Controls.Add(Me.prgrAD1)
        Me.GroupBox1.Controls.Add(Me.prgrAD0)
        Me.GroupBox1.Controls.Add(Me.textAD3)
        Me.GroupBox1.Controls.Add(Me.textAD1)
        Me.GroupBox1.Controls.Add(Me.textAD2)
        Me.GroupBox1.Controls.Add(Me.textAD0)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Location = New System.Drawing.Point(257, 260)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(537, 77)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "アナログ入力"
        '
        'prgrAD3
        '
        Me.prgrAD3.Location = New System.Drawing.Point(301, 47)
        Me.prgrAD3.Maximum = 1023
        Me.prgrAD3.Name = "prgrAD3"
        Me.prgrAD3.Size = New System.Drawing.Size(156, 19)
        Me.prgrAD3.Step = 1
        Me.prgrAD3.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgrAD3.TabIndex = 16
        '
        'prgrAD2
        '
        Me.prgrAD2.Location = New System.Drawing.Point(41, 47)
        Me.prgrAD2.Maximum = 1023
        Me.prgrAD2.Name = "prgrAD2"
        Me.prgrAD2.Size = New System.Drawing.Size(156, 19)
        Me.prgrAD2.Step = 1
        Me.prgrAD2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgrAD2.TabIndex = 16
        '
        'prgrAD1
        '
        Me.prgrAD1.Location = New System.Drawing.Point(301, 22)
        Me.prgrAD1.Maximum = 1023
        Me.prgrAD1.Name = "prgrAD1"
        Me.prgrAD1.Size = New System.Drawing.Size(156, 19)
        Me.prgrAD1.Step = 1
        Me.prgrAD1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgrAD1.TabIndex = 16
        '
        'prgrAD0
        '
        Me.prgrAD0.Location = New System.Drawing.Point(41, 22)
        Me.prgrAD0.Maximum = 1023
        Me.prgrAD0.Name = "prgrAD0"
        Me.prgrAD0.Size = New System.Drawing.Size(156, 19)
        Me.prgrAD0.Step = 1
        Me.prgrAD0.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgrAD0.TabIndex = 16
        '
        'textAD3
        '
        Me.textAD3.BackColor = System.Drawing.SystemColors.Window
        Me.textAD3.Location = New System.Drawing.Point(463, 47)
        Me.textAD3.Name = "textAD3"
        Me.textAD3.ReadOnly = True
        Me.textAD3.Size = New System.Drawing.Size(32, 19)
        Me.textAD3.TabIndex = 15
        Me.textAD3.TabStop = False
        Me.textAD3.Text = "0.00"
        Me.textAD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textAD1
        '
        Me.textAD1.BackColor = System.Drawing.SystemColors.Window
        Me.textAD1.Location = New System.Drawing.Point(463, 22)
        Me.textAD1.Name = "textAD1"
        Me.textAD1.ReadOnly = True
        Me.textAD1.Size = New System.Drawing.Size(32, 19)
        Me.textAD1.TabIndex = 15
        Me.textAD1.TabStop = False
        Me.textAD1.Text = "0.00"
        Me.textAD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textAD2
        '
        Me.textAD2.BackColor = System.Drawing.SystemColors.Window
        Me.textAD2.Location = New System.Drawing.Point(203, 47)
        Me.textAD2.Name = "textAD2"
        Me.textAD2.ReadOnly = True
        Me.textAD2.Size = New System.Drawing.Size(32, 19)
        Me.textAD2.TabIndex = 15
        Me.textAD2.TabStop = False
        Me.textAD2.Text = "0.00"
        Me.textAD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textAD0
        '
        Me.textAD0.BackColor = System.Drawing.SystemColors.Window
        Me.textAD0.Location = New System.Drawing.Point(203, 22)
        Me.textAD0.Name = "textAD0"
        Me.textAD0.ReadOnly = True
        Me.textAD0.Size = New System.Drawing.Size(32, 19)
        Me.textAD0.TabIndex = 15
        Me.textAD0.TabStop = False
        Me.textAD0.Text = "0.00"
        Me.textAD0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(501, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 12)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "V"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(268, 50)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(27, 12)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "AD3"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 50)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 12)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "AD2"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(268, 25)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(27, 12)
        Me.Label36.TabIndex = 13
        Me.Label36.Text = "AD1"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(8, 25)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(27, 12)
        Me.Label38.TabIndex = 13
        Me.Label38.Text = "AD0"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(241, 50)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(13, 12)
        Me.Label39.TabIndex = 13
        Me.Label39.Text = "V"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(501, 25)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(13, 12)
        Me.Label40.TabIndex = 13
        Me.Label40.Text = "V"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(241, 25)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(13, 12)
        Me.Label43.TabIndex = 13
        Me.Label43.Text = "V"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.textDA1)
        Me.GroupBox4.Controls.Add(Me.textDA0)
        Me.GroupBox4.Controls.Add(Me.trackDA0)
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.Controls.Add(Me.Label55)
        Me.GroupBox4.Controls.Add(Me.trackDA1)
        Me.GroupBox4.Location = New System.Drawing.Point(257, 206)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(537, 48)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "アナログ出力"
        '
        'textDA1
        '
        Me.textDA1.BackColor = System.Drawing.SystemColors.Window
        Me.textDA1.Location = New System.Drawing.Point(463, 18)
        Me.textDA1.Name = "textDA1"
        Me.textDA1.ReadOnly = True
        Me.textDA1.Size = New System.Drawing.Size(32, 19)
        Me.textDA1.TabIndex = 15
        Me.textDA1.TabStop = False
        Me.textDA1.Text = "0.00"
        Me.textDA1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'textDA0
        '
        Me.textDA0.BackColor = System.Drawing.SystemColors.Window
        Me.textDA0.Location = New System.Drawing.Point(203, 18)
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
        Me.trackDA0.Location = New System.Drawing.Point(41, 21)
        Me.trackDA0.Maximum = 255
        Me.trackDA0.Name = "trackDA0"
        Me.trackDA0.Size = New System.Drawing.Size(156, 19)
        Me.trackDA0.TabIndex = 12
        Me.trackDA0.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(268, 21)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(27, 12)
        Me.Label52.TabIndex = 13
        Me.Label52.Text = "DA1"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(503, 21)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(13, 12)
        Me.Label53.TabIndex = 13
        Me.Label53.Text = "V"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(241, 21)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(13, 12)
        Me.Label54.TabIndex = 13
        Me.Label54.Text = "V"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(8, 21)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(27, 12)
        Me.Label55.TabIndex = 13
        Me.Label55.Text = "DA0"
        '
        'trackDA1
        '
        Me.trackDA1.AutoSize = False
        Me.trackDA1.Location = New System.Drawing.Point(301, 21)
        Me.trackDA1.Maximum = 255
        Me.trackDA1.Name = "trackDA1"
        Me.trackDA1.Size = New System.Drawing.Size(156, 19)
        Me.trackDA1.TabIndex = 12
        Me.trackDA1.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'DeviceNumberText
        '
        Me.DeviceNumberText.Location = New System.Drawing.Point(154, 35)
        Me.DeviceNumberText.Name = "DeviceNumberText"
        Me.DeviceNumberText.ReadOnly = True
        Me.DeviceNumberText.Size = New System.Drawing.Size(96, 19)
        Me.DeviceNumberText.TabIndex = 17
        Me.DeviceNumberText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label56
        '
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label56.Location = New System.Drawing.Point(154, 12)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(96, 20)
        Me.Label56.TabIndex = 2
        Me.Label56.Text = "選択中のデバイス"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox11)
        Me.GroupBox3.Location = New System.Drawing.Point(619, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(175, 76)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "出力ポート"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label47)
        Me.GroupBox11.Controls.Add(Me.Label48)
        Me.GroupBox11.Controls.Add(Me.Label49)
        Me.GroupBox11.Controls.Add(Me.POUT7)
        Me.GroupBox11.Controls.Add(Me.Label50)
        Me.GroupBox11.Controls.Add(Me.POUT6)
        Me.GroupBox11.Controls.Add(Me.Label51)
        Me.GroupBox11.Controls.Add(Me.Label57)
        Me.GroupBox11.Controls.Add(Me.POUT5)
        Me.GroupBox11.Controls.Add(Me.Label58)
        Me.GroupBox11.Controls.Add(Me.POUT0)
        Me.GroupBox11.Controls.Add(Me.Label59)
        Me.GroupBox11.Controls.Add(Me.POUT1)
        Me.GroupBox11.Controls.Add(Me.POUT3)
        Me.GroupBox11.Controls.Add(Me.POUT4)
        Me.GroupBox11.Controls.Add(Me.POUT2)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 17)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(161, 50)
        Me.GroupBox11.TabIndex = 8
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "POUT"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(121, 15)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(11, 12)
        Me.Label47.TabIndex = 9
        Me.Label47.Text = "1"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(103, 15)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(11, 12)
        Me.Label48.TabIndex = 9
        Me.Label48.Text = "2"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(139, 15)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(11, 12)
        Me.Label49.TabIndex = 9
        Me.Label49.Text = "0"
        '
        'POUT7
        '
        Me.POUT7.AutoSize = True
        Me.POUT7.Location = New System.Drawing.Point(11, 30)
        Me.POUT7.Name = "POUT7"
        Me.POUT7.Size = New System.Drawing.Size(15, 14)
        Me.POUT7.TabIndex = 7
        Me.POUT7.TabStop = False
        Me.POUT7.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(85, 15)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(11, 12)
        Me.Label50.TabIndex = 9
        Me.Label50.Text = "3"
        '
        'POUT6
        '
        Me.POUT6.AutoSize = True
        Me.POUT6.Location = New System.Drawing.Point(29, 30)
        Me.POUT6.Name = "POUT6"
        Me.POUT6.Size = New System.Drawing.Size(15, 14)
        Me.POUT6.TabIndex = 7
        Me.POUT6.TabStop = False
        Me.POUT6.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(13, 15)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(11, 12)
        Me.Label51.TabIndex = 9
        Me.Label51.Text = "7"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(67, 15)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(11, 12)
        Me.Label57.TabIndex = 9
        Me.Label57.Text = "4"
        '
        'POUT5
        '
        Me.POUT5.AutoSize = True
        Me.POUT5.Location = New System.Drawing.Point(47, 30)
        Me.POUT5.Name = "POUT5"
        Me.POUT5.Size = New System.Drawing.Size(15, 14)
        Me.POUT5.TabIndex = 7
        Me.POUT5.TabStop = False
        Me.POUT5.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(31, 15)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(11, 12)
        Me.Label58.TabIndex = 9
        Me.Label58.Text = "6"
        '
        'POUT0
        '
        Me.POUT0.AutoSize = True
        Me.POUT0.Location = New System.Drawing.Point(137, 30)
        Me.POUT0.Name = "POUT0"
        Me.POUT0.Size = New System.Drawing.Size(15, 14)
        Me.POUT0.TabIndex = 7
        Me.POUT0.TabStop = False
        Me.POUT0.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(49, 15)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(11, 12)
        Me.Label59.TabIndex = 9
        Me.Label59.Text = "5"
        '
        'POUT1
        '
        Me.POUT1.AutoSize = True
        Me.POUT1.Location = New System.Drawing.Point(119, 30)
        Me.POUT1.Name = "POUT1"
        Me.POUT1.Size = New System.Drawing.Size(15, 14)
        Me.POUT1.TabIndex = 7
        Me.POUT1.TabStop = False
        Me.POUT1.UseVisualStyleBackColor = True
        '
        'POUT3
        '
        Me.POUT3.AutoSize = True
        Me.POUT3.Location = New System.Drawing.Point(83, 30)
        Me.POUT3.Name = "POUT3"
        Me.POUT3.Size = New System.Drawing.Size(15, 14)
        Me.POUT3.TabIndex = 7
        Me.POUT3.TabStop = False
        Me.POUT3.UseVisualStyleBackColor = True
        '
        'POUT4
        '
        Me.POUT4.AutoSize = True
        Me.POUT4.Location = New System.Drawing.Point(65, 30)
        Me.POUT4.Name = "POUT4"
        Me.POUT4.Size = New System.Drawing.Size(15, 14)
        Me.POUT4.TabIndex = 7
        Me.POUT4.TabStop = False
        Me.POUT4.UseVisualStyleBackColor = True
        '
        'POUT2
        '
        Me.POUT2.AutoSize = True
        Me.POUT2.Location = New System.Drawing.Point(101, 30)
        Me.POUT2.Name = "POUT2"
        Me.POUT2.Size = New System.Drawing.Size(15, 14)
        Me.POUT2.TabIndex = 7
        Me.POUT2.TabStop = False
        Me.POUT2.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 485)
        Me.Controls.Add(Me.DeviceNumberText)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.MessageText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ExitBtn)
        Me.Controls.Add(Me.OptionBtn)
        Me.Controls.Add(Me.ClientList)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "ClientModeSample"
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.trackDA0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trackDA1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ClientList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader_Number As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Time As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Handle As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OptionBtn As System.Windows.Forms.Button
    Friend WithEvents ExitBtn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MessageText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents P47 As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents P46 As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents P45 As System.Windows.Forms.CheckBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents P40 As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents P41 As System.Windows.Forms.CheckBox
    Friend WithEvents P43 As System.Windows.Forms.CheckBox
    Friend WithEvents P44 As System.Windows.Forms.CheckBox
    Friend WithEvents P42 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents P17 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents P16 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents P15 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents P10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents P11 As System.Windows.Forms.CheckBox
    Friend WithEvents P13 As System.Windows.Forms.CheckBox
    Friend WithEvents P14 As System.Windows.Forms.CheckBox
    Friend WithEvents P12 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents P51 As System.Windows.Forms.CheckBox
    Friend WithEvents P53 As System.Windows.Forms.CheckBox
    Friend WithEvents P52 As System.Windows.Forms.CheckBox
    Friend WithEvents P50 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents P27 As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents P26 As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents P25 As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents P22 As System.Windows.Forms.CheckBox
    Friend WithEvents P20 As System.Windows.Forms.CheckBox
    Friend WithEvents P24 As System.Windows.Forms.CheckBox
    Friend WithEvents P23 As System.Windows.Forms.CheckBox
    Friend WithEvents P21 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents prgrAD3 As System.Windows.Forms.ProgressBar
    Friend WithEvents prgrAD2 As System.Windows.Forms.ProgressBar
    Friend WithEvents prgrAD1 As System.Windows.Forms.ProgressBar
    Friend WithEvents prgrAD0 As System.Windows.Forms.ProgressBar
    Friend WithEvents textAD3 As System.Windows.Forms.TextBox
    Friend WithEvents textAD1 As System.Windows.Forms.TextBox
    Friend WithEvents textAD2 As System.Windows.Forms.TextBox
    Friend WithEvents textAD0 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents textDA1 As System.Windows.Forms.TextBox
    Friend WithEvents textDA0 As System.Windows.Forms.TextBox
    Friend WithEvents trackDA0 As System.Windows.Forms.TrackBar
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents trackDA1 As System.Windows.Forms.TrackBar
    Friend WithEvents DeviceNumberText As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents P4I As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PAI As System.Windows.Forms.RadioButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents PA7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents PA6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents PA5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents PA0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents PA1 As System.Windows.Forms.CheckBox
    Friend WithEvents PA3 As System.Windows.Forms.CheckBox
    Friend WithEvents PA4 As System.Windows.Forms.CheckBox
    Friend WithEvents PA2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents POUT7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents POUT6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents POUT5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents POUT0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents POUT1 As System.Windows.Forms.CheckBox
    Friend WithEvents POUT3 As System.Windows.Forms.CheckBox
    Friend WithEvents POUT4 As System.Windows.Forms.CheckBox
    Friend WithEvents POUT2 As System.Windows.Forms.CheckBox
    Friend WithEvents PAO As System.Windows.Forms.RadioButton
    Friend WithEvents P4O As System.Windows.Forms.RadioButton

End Class
