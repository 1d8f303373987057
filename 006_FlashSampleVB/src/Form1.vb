''' <summary>
''' Opens a device through the TWB library, either by a number in 0-65535 or by an address string,
''' always with the lock option. It then shows a hex and ASCII dump of one 4096-byte flash block and
''' lets the user erase that block or write to it. The device handle is the shared state: it is
''' Nothing whenever no device is open, and connecting, disconnecting, erasing and dumping all check
''' it. The radio buttons choose the block index. A successful erase or write re-reads the dump, and
''' any nonzero flash status first closes the device and then reports the error.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Filled in by the open calls; after a call, a handle still equal to Nothing is treated as a
    ''' failed connection.
    ''' </summary>
    Private m_hDev As IntPtr

    ''' <summary>
    ''' 選択されているEB
    ''' </summary>
    Private m_EB As Integer

    ''' <summary>
    ''' 装置番号によるオープン
    ''' </summary>
    Private Sub Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Connect.Click
        ' Returns if a device is already open, so a live handle is never overwritten or leaked.
        If m_hDev <> Nothing Then Exit Sub

        Dim number As Integer
        If Int32.TryParse(textNumber.Text, number) = False Then
            MsgBox("装置番号に数値を入力してください。", MsgBoxStyle.Critical)
            Exit Sub
        Else
            If number < 0 Or number > 65535 Then
                MsgBox("装置番号は0-65535の範囲で入力してください。", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        ' Opens by number with the lock option; success is judged only by whether the handle was
        ' set, not by a returned status.
        TWB.TWB_Open(m_hDev, Nothing, number, TWB.TWB_OPEN_OPT.TWB_OPEN_BY_NUMBER Or TWB.TWB_OPEN_OPT.TWB_OPEN_OPT_LOCK)
        If m_hDev <> Nothing Then
            Connect.Enabled = False
            AddressConnect.Enabled = False
            Disconnect.Enabled = True
            ' Enables the flash buttons and reads the dump for the currently selected block.
            UpdateControls()
        Else
            MsgBox("デバイスに接続できません。", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' アドレスによるオープン
    ''' </summary>
    Private Sub AddressConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddressConnect.Click
        If m_hDev <> Nothing Then Exit Sub

        ' The address text is passed as typed, without the checks the numeric path applies.
        TWB.TWB_OpenByAddress(m_hDev, textAddress.Text, TWB.TWB_OPEN_OPT.TWB_OPEN_BY_ADDRESS Or TWB.TWB_OPEN_OPT.TWB_OPEN_OPT_LOCK)
        If m_hDev <> Nothing Then
            Connect.Enabled = False
            AddressConnect.Enabled = False
            Disconnect.Enabled = True
            UpdateControls()
        Else
            MsgBox("デバイスに接続できません。", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' クローズ
    ''' </summary>
    Private Sub Disconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Disconnect.Click
        ' This guard lets the form-closing and error paths call this handler even when nothing is
        ' open.
        If m_hDev = Nothing Then Exit Sub

        TWB.TWB_Close(m_hDev)
        ' Clears the handle so every later check sees the disconnected state.
        m_hDev = Nothing
        Connect.Enabled = True
        AddressConnect.Enabled = True
        Disconnect.Enabled = False
        UpdateControls()
    End Sub

    ''' <summary>
    ''' 閉じるボタン
    ''' </summary>
    Private Sub CloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' エラーコードに対応するエラーメッセージを返します
    ''' </summary>
    Private Function GetErrMsg(ByVal err As Integer) As String
        ' The status is shown as eight hex digits, for example 255 gives 000000FF and -1 gives
        ' FFFFFFFF.
        Return String.Format("エラーが発生しました。TW_STATUS = {0:X8}", err)
    End Function

    ''' <summary>
    ''' フォームのクローズ
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closes any open device when the form closes; the sender and event arguments are unused
        ' by the handler.
        Disconnect_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' コントロール群の有効、無効、内容の更新等を行う
    ''' </summary>
    Private Sub UpdateControls()
        If m_hDev <> Nothing Then
            UpdateDumpText()
            WriteBtn.Enabled = True
            EraseBtn.Enabled = True
        Else
            WriteBtn.Enabled = False
            EraseBtn.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' デバイスのフラッシュメモリダンプの更新
    ''' </summary>
    Private Sub UpdateDumpText()
        ' One block's worth of bytes, matching the 4096 read below.
        Dim buf(4095) As Byte
        Dim i As Integer
        Dim j As Integer

        If m_hDev = Nothing Then Exit Sub

        Dim ret As Integer
        ' The read address is (m_EB + 1) * 4096, so index 0 reads from 0x1000 and index 2 from
        ' 0x3000.
        ret = TWB.TWB_FlashRead(m_hDev, (m_EB + 1) * 4096, buf, 4096)
        ' Any nonzero status counts as failure through the implicit Integer-to-Boolean conversion.
        If ret Then
            Disconnect_Click(Nothing, Nothing)
            MsgBox(GetErrMsg(ret), MsgBoxStyle.Critical)
            Exit Sub
        End If

        TextDump.Text = ""

        ' i steps 0, 16, ... 4080, giving 256 lines of 16 bytes that end exactly at byte 4095.
        For i = 0 To 4080 Step 16
            Dim line As String
            line = ""

            ' Address column, for example m_EB = 1 and i = 32 gives "2020 : ".
            line = line & String.Format("{0:X4} : ", (m_EB + 1) * 4096 + i)

            For j = 0 To 7
                line = line & String.Format("{0:X2} ", buf(i + j))
            Next
            ' The extra space splits the sixteen hex bytes into two groups of eight.
            line = line + " "
            For j = 8 To 15
                line = line & String.Format("{0:X2} ", buf(i + j))
            Next

            line = line + " : "
            For j = 0 To 15
                ' Bytes 32 through 127 are shown as characters and all others as dots.
                If (buf(i + j) >= 32) And (buf(i + j) <= 127) Then
                    line = line & Chr(buf(i + j))
                Else
                    line = line & "."
                End If
            Next

            line = line & vbCrLf

            TextDump.Text = TextDump.Text & line
        Next
    End Sub

    ''' <summary>
    ''' Eraseボタン
    ''' </summary>
    Private Sub EraseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EraseBtn.Click
        If m_hDev = Nothing Then Exit Sub

        ' DefaultButton2 makes No the default, so pressing Enter does not erase; the block number
        ' shown is the same m_EB + 1 that is passed to the erase.
        If MsgBox(String.Format("EB{0:D}を消去します。よろしいですか?", m_EB + 1), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim ret As Integer
        ret = TWB.TWB_FlashEraseBlk(m_hDev, m_EB + 1)
        If ret Then
            Disconnect_Click(Nothing, Nothing)
            MsgBox(GetErrMsg(ret), MsgBoxStyle.Critical)
        Else
            MsgBox("正常に終了しました。", MsgBoxStyle.Information)
            UpdateDumpText()
        End If
    End Sub

    ''' <summary>
    ''' Writeボタン
    ''' </summary>
    Private Sub WriteBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteBtn.Click
        ' The dialog is seeded with the selected block's start address, and after OK its address,
        ' data and size fields go straight to the write call.
        Dim wf As New WriteForm
        wf.SetAddress((m_EB + 1) * 4096)
        If wf.ShowDialog() = DialogResult.OK Then
            Dim ret As Integer
            ret = TWB.TWB_FlashWrite(m_hDev, wf.m_Address, wf.m_WriteData, wf.m_Size)
            If ret Then
                Disconnect_Click(Nothing, Nothing)
                MsgBox(GetErrMsg(ret), MsgBoxStyle.Critical)
                Exit Sub
            Else
                MsgBox("正常に終了しました。", MsgBoxStyle.Information)
                UpdateDumpText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' ラジオボタンの処理
    ''' </summary>
    Private Sub RadioEB1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioEB1.CheckedChanged
        ' CheckedChanged fires both for the button losing its check and the one gaining it, so
        ' only the checked one acts; when offline, UpdateDumpText returns at once and only the
        ' index is recorded.
        If RadioEB1.Checked = True Then
            m_EB = 0
            UpdateDumpText()
        End If
    End Sub
    ''' <summary>
    ''' Selects index 1, which the dump reads at 0x2000.
    ''' </summary>
    Private Sub RadioEB2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioEB2.CheckedChanged
        If RadioEB2.Checked = True Then
            m_EB = 1
            UpdateDumpText()
        End If
    End Sub
    ''' <summary>
    ''' Selects index 2, which the dump reads at 0x3000.
    ''' </summary>
    Private Sub RadioEB3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioEB3.CheckedChanged
        If RadioEB3.Checked = True Then
            m_EB = 2
            UpdateDumpText()
        End If
    End Sub
End Class
