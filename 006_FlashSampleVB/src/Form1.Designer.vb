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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textNumber = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Connect = New System.Windows.Forms.Button()
        Me.Disconnect = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.textAddress = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AddressConnect = New System.Windows.Forms.Button()
        Me.WriteBtn = New System.Windows.Forms.Button()
        Me.EraseBtn = New System.Windows.Forms.Button()
        Me.GroupSelEB = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RadioEB3 = New System.Windows.Forms.RadioButton()
        Me.RadioEB2 = New System.Windows.Forms.RadioButton()
        Me.RadioEB1 = New System.Windows.Forms.RadioButton()
        Me.TextDump = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Dim CloseBtn As System.Windows.Forms.Button
        CloseBtn = New System.Windows.Forms.Button()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupSelEB.SuspendLayout()
        Me.SuspendLayout()
        '
        'CloseBtn
        '
        CloseBtn.Location = New System.Drawing.Point(422, 12)
        CloseBtn.Name = "CloseBtn"
        CloseBtn.Size = New System.Drawing.Size(75, 23)
        CloseBtn.TabIndex = 261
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
        Me.GroupBox3.Size = New System.Drawing.Size(393, 139)
        Me.GroupBox3.TabIndex = 260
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
        Me.GroupBox2.Controls.Add(Me.label6)
        Me.GroupBox2.Controls.Add(Me.textAddress)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.AddressConnect)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 74)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(320, 59)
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
        'WriteBtn
        '
        Me.WriteBtn.Enabled = False
        Me.WriteBtn.Location = New System.Drawing.Point(274, 201)
        Me.WriteBtn.Name = "WriteBtn"
        Me.WriteBtn.Size = New System.Drawing.Size(142, 23)
        Me.WriteBtn.TabIndex = 262
        Me.WriteBtn.Text = "ファイルを選択して書込み"
        Me.WriteBtn.UseVisualStyleBackColor = True
        '
        'EraseBtn
        '
        Me.EraseBtn.Enabled = False
        Me.EraseBtn.Location = New System.Drawing.Point(422, 201)
        Me.EraseBtn.Name = "EraseBtn"
        Me.EraseBtn.Size = New System.Drawing.Size(75, 23)
        Me.EraseBtn.TabIndex = 263
        Me.EraseBtn.Text = "消去"
        Me.EraseBtn.UseVisualStyleBackColor = True
        '
        'GroupSelEB
        '
        Me.GroupSelEB.Controls.Add(Me.Label5)
        Me.GroupSelEB.Controls.Add(Me.RadioEB3)
        Me.GroupSelEB.Controls.Add(Me.RadioEB2)
        Me.GroupSelEB.Controls.Add(Me.RadioEB1)
        Me.GroupSelEB.Location = New System.Drawing.Point(12, 157)
        Me.GroupSelEB.Name = "GroupSelEB"
        Me.GroupSelEB.Size = New System.Drawing.Size(237, 67)
        Me.GroupSelEB.TabIndex = 265
        Me.GroupSelEB.TabStop = False
        Me.GroupSelEB.Text = "編集ブロック"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(225, 12)
        Me.Label5.TabIndex = 268
        Me.Label5.Text = "編集するフラッシュメモリのブロックを選択します。"
        '
        'RadioEB3
        '
        Me.RadioEB3.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioEB3.AutoSize = True
        Me.RadioEB3.Location = New System.Drawing.Point(90, 39)
        Me.RadioEB3.Name = "RadioEB3"
        Me.RadioEB3.Size = New System.Drawing.Size(36, 22)
        Me.RadioEB3.TabIndex = 267
        Me.RadioEB3.Text = "EB3"
        Me.RadioEB3.UseVisualStyleBackColor = True
        '
        'RadioEB2
        '
        Me.RadioEB2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioEB2.AutoSize = True
        Me.RadioEB2.Location = New System.Drawing.Point(48, 39)
        Me.RadioEB2.Name = "RadioEB2"
        Me.RadioEB2.Size = New System.Drawing.Size(36, 22)
        Me.RadioEB2.TabIndex = 266
        Me.RadioEB2.Text = "EB2"
        Me.RadioEB2.UseVisualStyleBackColor = True
        '
        'RadioEB1
        '
        Me.RadioEB1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioEB1.AutoSize = True
        Me.RadioEB1.Checked = True
        Me.RadioEB1.Location = New System.Drawing.Point(6, 39)
        Me.RadioEB1.Name = "RadioEB1"
        Me.RadioEB1.Size = New System.Drawing.Size(36, 22)
        Me.RadioEB1.TabIndex = 265
        Me.RadioEB1.TabStop = True
        Me.RadioEB1.Text = "EB1"
        Me.RadioEB1.UseVisualStyleBackColor = True
        '
        'TextDump
        '
        Me.TextDump.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.TextDump.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextDump.Location = New System.Drawing.Point(11, 259)
        Me.TextDump.Multiline = True
        Me.TextDump.Name = "TextDump"
        Me.TextDump.ReadOnly = True
        Me.TextDump.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextDump.Size = New System.Drawing.Size(481, 277)
        Me.TextDump.TabIndex = 266
        Me.TextDump.TabStop = False
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(12, 235)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(480, 21)
        Me.Label4.TabIndex = 267
        Me.Label4.Text = "選択ブロックの内容"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(6, 42)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(261, 12)
        Me.label6.TabIndex = 4
        Me.label6.Text = "LANデバイスでは指定アドレスをデバイスに割り当てます"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 552)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextDump)
        Me.Controls.Add(Me.GroupSelEB)
        Me.Controls.Add(Me.EraseBtn)
        Me.Controls.Add(Me.WriteBtn)
        Me.Controls.Add(CloseBtn)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "FlashSampleVB"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupSelEB.ResumeLayout(False)
        Me.GroupSelEB.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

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
    Friend WithEvents WriteBtn As System.Windows.Forms.Button
    Friend WithEvents EraseBtn As System.Windows.Forms.Button
    Friend WithEvents GroupSelEB As System.Windows.Forms.GroupBox
    Friend WithEvents RadioEB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioEB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioEB1 As System.Windows.Forms.RadioButton
    Friend WithEvents TextDump As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label

End Class
