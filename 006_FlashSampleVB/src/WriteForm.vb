''' <summary>
''' Collects up to 4096 bytes from a chosen file, plus a write address and size picked from lists,
''' and hands them to the caller through the public fields and DialogResult. The caller must call
''' SetAddress before showing the form: it stores the base address and fills the address list, and
''' OK adds the chosen offset to that base.
''' </summary>
Public Class WriteForm

    Public m_Address As Integer
    Public m_Size As Integer
    ''' <summary>
    ''' Unread bytes stay &amp;HFF, so a file shorter than 4096 bytes is padded with &amp;HFF.
    ''' </summary>
    Public m_WriteData(4095) As Byte

    Public Sub New()
        InitializeComponent()

        '  書込みサイズコンボ用意
        For sz As Integer = 128 To 4096 Step 128
            ' This gives 32 sizes, and an item's index maps to its size.
            ComboSize.Items.Add(String.Format("{0:d}", sz))
        Next
        ComboSize.SelectedIndex = 0
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        If String.IsNullOrEmpty(FileName.Text) Then
            MsgBox("ファイルを指定してください。", MsgBoxStyle.Exclamation)
            Return
        End If
        ' A typed address or size counts when it is one on the list.
        If ComboAddr.FindStringExact(ComboAddr.Text) < 0 Or ComboSize.FindStringExact(ComboSize.Text) < 0 Then
            MsgBox("書込みアドレスとサイズは一覧にある値を指定してください。", MsgBoxStyle.Exclamation)
            Return
        End If
        If MsgBox("この内容で書込みを行いますか?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Return
        End If
        '  データセット
        m_Address += ComboAddr.FindStringExact(ComboAddr.Text) * 128
        ' Index 0 gives 128 and index 31 gives 4096.
        m_Size = (ComboSize.FindStringExact(ComboSize.Text) + 1) * 128

        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub RefBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RefBtn.Click
        Dim dlg As New OpenFileDialog()
        If dlg.ShowDialog() <> DialogResult.OK Then
            Return
        End If

        '  ファイル開く
        Dim fs As System.IO.FileStream
        Try
            fs = New System.IO.FileStream(dlg.FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Catch ex As Exception
            MsgBox("ファイルを開けませんでした。", MsgBoxStyle.Critical)
            Return
        End Try
        '  内容を表示
        For i As Integer = 0 To 4095
            ' Clears the buffer first so bytes past the end of a short file read as &HFF.
            m_WriteData(i) = &HFF
        Next
        '  4K読み込み
        Dim readlen As Integer = fs.Read(m_WriteData, 0, 4096)
        fs.Close()

        '  データダンプ
        TextDump.Text = ""
        For ofs As Integer = 0 To 4095 Step 16
            Dim t As Integer
            Dim line As String = ""

            '  アドレス
            line &= String.Format("{0:X4} : ", ofs)
            For t = 0 To 7
                line &= String.Format("{0:X2} ", m_WriteData(ofs + t))
            Next
            line &= " "
            For t = 8 To 15
                line &= String.Format("{0:X2} ", m_WriteData(ofs + t))
            Next

            '  ASCII表示
            line &= " : "
            For t = 0 To 15
                ' Bytes from &H20 to &H7F are shown as characters; all others are shown as a dot.
                If m_WriteData(ofs + t) >= &H20 And m_WriteData(ofs + t) <= &H7F Then
                    line &= Chr(m_WriteData(ofs + t))
                Else
                    line &= "."
                End If
            Next

            '  改行
            line &= vbCrLf

            '  表示
            TextDump.Text &= line
        Next

        ' The file name is set only after a successful read, so a filled name passes OK's check
        ' only when data has been loaded.
        FileName.Text = dlg.FileName
    End Sub

    Public Sub SetAddress(ByVal Address As Integer)
        m_Address = Address
        ComboAddr.Items.Clear()
        ' Adds 32 hex addresses, each 128 bytes apart, starting at the base.
        For i As Integer = 0 To &H1000 - 1 Step 128
            ComboAddr.Items.Add(String.Format("{0:X4}", i + m_Address))
        Next
        ComboAddr.SelectedIndex = 0
    End Sub

End Class
