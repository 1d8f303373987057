''' <summary>
''' Runs a window that listens for device connections on a local address and port, lists each
''' accepted client, and mirrors the digital, analog and D/A I/O of whichever client is selected.
''' Form1_Load reads the saved address and port and opens the listener. Each timer tick accepts
''' every pending client and then calls UpdateControls(True), which pushes the output controls to
''' the selected device and reads its inputs back. Selecting a row calls UpdateControls(False),
''' which loads that device's current state into the controls first. Shared state is the listen
''' socket, with -1 meaning not listening, the selected handle, with IntPtr.Zero meaning none, and
''' each client's handle kept as text in the list's third column. Any failed device call closes that
''' device and removes its row.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Local address for the listener, persisted under the Option registry key; it is empty when no
    ''' key exists.
    ''' </summary>
    Dim m_strLocalIP As String
    ''' <summary>
    ''' Listening port, persisted alongside the address; it is 50176 when the key is missing.
    ''' </summary>
    Dim m_LocalPort As Integer
    ''' <summary>
    ''' Listener handle; CType(-1, IntPtr) marks that no listener is open, and AcceptClient checks
    ''' for that before accepting.
    ''' </summary>
    Dim m_ListenSocket As IntPtr
    ''' <summary>
    ''' Handle of the selected client; IntPtr.Zero means none, and UpdateControls then only
    ''' refreshes the D/A labels.
    ''' </summary>
    Dim m_hDev As IntPtr

    ''' <summary>
    ''' Options must load first so that TWB_Listen gets the saved address and port; both handles are
    ''' reset to their "none" values before listening.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'オプション読み込み
        LoadOption()

        '接続待受開始
        m_ListenSocket = CType(-1, IntPtr)
        m_hDev = IntPtr.Zero
        ' The socket goes in pre-set to -1, and a value still equal to -1 afterwards is taken as
        ' failure. In that case the form keeps running with no listener, so every tick skips
        ' accepting.
        TWB_Listen(m_ListenSocket, m_strLocalIP, m_LocalPort)
        If m_ListenSocket = CType(-1, IntPtr) Then
            'ポートを開けませんでした
            MessageText.AppendText("ポートのオープンに失敗しました。" & vbCrLf & vbCrLf)
            Return
        End If
        MessageText.AppendText(m_LocalPort & "ポートをオープンしました。" & vbCrLf & vbCrLf)
    End Sub

    ''' <summary>
    ''' Settings are saved first. Every client handle is then closed by DeleteAllItem before the
    ''' listen socket itself is closed.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'オプション書き込み
        SaveOption()

        '接続待受終了
        DeleteAllItem()
        TWB_CloseListenSocket(m_ListenSocket)
    End Sub

    ''' <summary>
    ''' Accepting comes before the update, so clients that arrive in a tick appear in the list at
    ''' once. Passing True makes the checkboxes, radio buttons and trackbars act as live outputs on
    ''' every tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '新規クライアントの受付
        AcceptClient()

        'コントロールの更新
        UpdateControls(True)
    End Sub

    ''' <summary>
    ''' When the key is absent, both defaults are set and nothing is read. Otherwise each value
    ''' falls back to the same default on its own, and the key is opened read-only.
    ''' </summary>
    Private Sub LoadOption()
        Dim regkey As Microsoft.Win32.RegistryKey

        regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Meldeno\ClientModeSample\Option", False)
        If regkey Is Nothing Then
            m_strLocalIP = ""
            m_LocalPort = 50176
            Return
        End If

        m_strLocalIP = DirectCast(regkey.GetValue("LocalAddress", ""), String)
        ' GetValue returns Object, so the port is converted implicitly. SaveOption stores it as an
        ' Integer, so it reads back as a number.
        m_LocalPort = regkey.GetValue("Port", 50176)
        regkey.Close()
    End Sub

    ''' <summary>
    ''' Writes the in-memory values, including any accepted from the option dialog. This happens
    ''' even when the new port failed to open.
    ''' </summary>
    Private Sub SaveOption()
        Dim regkey As Microsoft.Win32.RegistryKey

        ' The key is created here when it is absent, so the settings are always saved.
        regkey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Meldeno\ClientModeSample\Option")
        If regkey Is Nothing Then
            Return
        End If

        regkey.SetValue("LocalAddress", m_strLocalIP)
        regkey.SetValue("Port", m_LocalPort)
        regkey.Close()
    End Sub

    ''' <summary>
    ''' The dialog is prefilled with the current values. On Cancel, or if the user declines the
    ''' warning, the listener and every client stay untouched.
    ''' </summary>
    Private Sub OptionBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionBtn.Click
        '旧オプション表示
        OptionDlg.LocalAddressText.Text = m_strLocalIP
        OptionDlg.LocalPortText.Text = CStr(m_LocalPort)

        'オプションダイアログの表示
        OptionDlg.ShowDialog()

        'オプション変更があった場合
        If OptionDlg.DialogResult = System.Windows.Forms.DialogResult.Cancel Then
            Return
        End If
        ' Restarting the listener drops all clients, so the user confirms before anything is
        ' closed.
        If MsgBox("現在の接続は全て切断されますがよろしいですか?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Return
        End If

        '再度待受開始
        DeleteAllItem()
        ' The new values are stored in the fields before reopening, so they are saved on close
        ' even if the listen below fails.
        m_strLocalIP = OptionDlg.LocalAddressText.Text
        m_LocalPort = CInt(OptionDlg.LocalPortText.Text)
        ' The old listener is closed and the sentinel reset before listening again. A failed
        ' TWB_Listen therefore leaves -1, and AcceptClient stops accepting.
        TWB_CloseListenSocket(m_ListenSocket)
        m_ListenSocket = CType(-1, IntPtr)
        TWB_Listen(m_ListenSocket, m_strLocalIP, m_LocalPort)
        If m_ListenSocket = CType(-1, IntPtr) Then
            MessageText.AppendText("ポートのオープンに失敗しました。" & vbCrLf & vbCrLf)
            Return
        End If
        MessageText.AppendText(m_LocalPort & "ポートをオープンしました。" & vbCrLf & vbCrLf)
    End Sub

    ''' <summary>
    ''' Each row's handle is parsed from column index 2, where AcceptClient stored it as decimal
    ''' text, and closed. The list is then emptied, and m_hDev is cleared so UpdateControls no
    ''' longer uses a closed handle.
    ''' </summary>
    Private Sub DeleteAllItem()
        Dim Item As ListViewItem

        For Each Item In ClientList.Items
            TWB_Close(CType(CLng(Item.SubItems(2).Text), IntPtr))
        Next
        ClientList.Items.Clear()
        m_hDev = IntPtr.Zero
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, so the options are saved and all connections are released.
    ''' </summary>
    Private Sub ExitBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitBtn.Click
        Close()
    End Sub

    ''' <summary>
    ''' Column widths are fixed: every resize attempt is cancelled, and the width stays at the
    ''' current value.
    ''' </summary>
    Private Sub ClientList_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ClientList.ColumnWidthChanging
        e.NewWidth = ClientList.Columns(e.ColumnIndex).Width
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Returns at once when no listener is open. Otherwise it loops until TWB_Accept stops
    ''' returning TW_CMMD_NORMAL, so all pending clients are accepted in a single tick.
    ''' </summary>
    Private Sub AcceptClient()
        Dim handle As IntPtr
        Dim Item As ListViewItem
        Dim productInfo As New TWB_PRODUCT_INFO

        If (m_ListenSocket = CType(-1, IntPtr)) Then
            Return
        End If

        While TWB_Accept(m_ListenSocket, handle, TWB_ACCEPT_OPT.TWB_ACCEPT_NOOPT) = TW_CMMD.TW_CMMD_NORMAL
            Dim devnum As String

            ' The device number comes from the product info. A failed read, or a number of "0", is
            ' shown as "undefined", so several rows can share that label.
            If (TWB_ReadPI(handle, productInfo) = TW_CMMD.TW_CMMD_NORMAL) Then
                devnum = productInfo.Number
                If (devnum = "0") Then
                    devnum = "undefined"
                End If
            Else
                devnum = "undefined"
            End If

            ' Column order is 0 device number, 1 accept time, 2 handle. DeleteAllItem,
            ' ClientList_ItemSelectionChanged and CloseDevice all read index 2, so reordering the
            ' columns breaks them.
            Item = New ListViewItem(devnum, 0)
            Item.SubItems.Add(CStr(Now))
            ' The handle is written in the same CStr(CInt(...)) form that CloseDevice compares
            ' against.
            Item.SubItems.Add(CStr(CInt(handle)))
            ClientList.Items.Add(Item)

            MessageText.AppendText("新しいクライアント 装置番号" & devnum & " と接続しました。" & vbCrLf & vbCrLf)
        End While
    End Sub

    ''' <summary>
    ''' This event also fires on deselection. With no selection it returns, and m_hDev keeps the
    ''' previous device. Otherwise the handle is taken from column 2, and the device's state is read
    ''' into the controls with False. This way the next tick writes back that device's own outputs,
    ''' not those of the previously selected one.
    ''' </summary>
    Private Sub ClientList_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles ClientList.ItemSelectionChanged
        If ClientList.SelectedItems.Count = 0 Then
            Return
        End If

        m_hDev = CType(CLng(ClientList.SelectedItems(0).SubItems(2).Text), IntPtr)
        DeviceNumberText.Text = ClientList.SelectedItems(0).SubItems(0).Text

        UpdateControls(False)
    End Sub

    ''' <summary>
    ''' With flgWrite True (timer), output controls are written to the device. With False
    ''' (selection), they are filled from the device. Ports 1, 2 and 5 and the four AD channels are
    ''' read in both modes. Any status other than TW_CMMD_NORMAL becomes an ApplicationException,
    ''' which is handled at the end.
    ''' </summary>
    Private Sub UpdateControls(ByVal flgWrite As Boolean)
        Dim status As Int32
        Dim tempbyte As Byte
        Dim tempint As Int32

        If flgWrite Then
            ' Labels show trackbar value × 5 / 256, for example 128 gives 2.50 and 255 gives 4.98.
            ' They update only in write mode, so after a selection they lag until the next tick.
            textDA0.Text = (trackDA0.Value * 5 / 256).ToString("0.00")             'DA0の入力値を表示
            textDA1.Text = (trackDA1.Value * 5 / 256).ToString("0.00")             'DA1の入力値を表示
        End If

        ' With no client selected, nothing below runs and no device call is made.
        If m_hDev = IntPtr.Zero Then
            Return
        End If

        Try
            'Port1 read
            status = TWB_PortRead(m_hDev, TWB_RPORT.P1, tempbyte)                    'ポート1の状態を読む
            ' Bit n of the port 1 byte sets checkbox P1n; for example 0x05 checks P10 and P12 and
            ' clears the rest.
            If status <> TW_CMMD.TW_CMMD_NORMAL Then
                Throw New ApplicationException(GetErrMsg(status))
            End If

            If (tempbyte And 1) <> 0 Then                                    'ポート1.0の状態表示
                P10.Checked = True
            Else
                P10.Checked = False
            End If

            If (tempbyte And 2) <> 0 Then                                    'ポート1.1の状態表示
                P11.Checked = True
            Else
                P11.Checked = False
            End If

            If (tempbyte And 4) <> 0 Then                                    'ポート1.2の状態表示
                P12.Checked = True
            Else
                P12.Checked = False
            End If

            If (tempbyte And 8) <> 0 Then                                    'ポート1.3の状態表示
                P13.Checked = True
            Else
                P13.Checked = False
            End If

            If (tempbyte And 16) <> 0 Then                                    'ポート1.4の状態表示
                P14.Checked = True
            Else
                P14.Checked = False
            End If

            If (tempbyte And 32) <> 0 Then                                    'ポート1.5の状態表示
                P15.Checked = True
            Else
                P15.Checked = False
            End If

            If (tempbyte And 64) <> 0 Then                                    'ポート1.6の状態表示
                P16.Checked = True
            Else
                P16.Checked = False
            End If

            If (tempbyte And 128) <> 0 Then                                    'ポート1.7の状態表示
                P17.Checked = True
            Else
                P17.Checked = False
            End If


            'Port2 read
            status = TWB_PortRead(m_hDev, TWB_RPORT.P2, tempbyte)                    'ポート2の状態を読む
            ' Port 2 uses the same bit-to-checkbox mapping, bit n to P2n.
            If status <> TW_CMMD.TW_CMMD_NORMAL Then
                Throw New ApplicationException(GetErrMsg(status))
            End If

            If (tempbyte And 1) <> 0 Then                                    'ポート2.0の状態表示
                P20.Checked = True
            Else
                P20.Checked = False
            End If

            If (tempbyte And 2) <> 0 Then                                    'ポート2.1の状態表示
                P21.Checked = True
            Else
                P21.Checked = False
            End If

            If (tempbyte And 4) <> 0 Then                                    'ポート2.2の状態表示
                P22.Checked = True
            Else
                P22.Checked = False
            End If

            If (tempbyte And 8) <> 0 Then                                    'ポート2.3の状態表示
                P23.Checked = True
            Else
                P23.Checked = False
            End If

            If (tempbyte And 16) <> 0 Then                                    'ポート2.4の状態表示
                P24.Checked = True
            Else
                P24.Checked = False
            End If

            If (tempbyte And 32) <> 0 Then                                    'ポート2.5の状態表示
                P25.Checked = True
            Else
                P25.Checked = False
            End If

            If (tempbyte And 64) <> 0 Then                                    'ポート2.6の状態表示
                P26.Checked = True
            Else
                P26.Checked = False
            End If

            If (tempbyte And 128) <> 0 Then                                    'ポート2.7の状態表示
                P27.Checked = True
            Else
                P27.Checked = False
            End If


            'Port5 read
            status = TWB_PortRead(m_hDev, TWB_RPORT.P5, tempbyte)                    'ポート5の状態を読む
            ' Only the low four bits of port 5 are shown, in P50 to P53; bits 4 to 7 are ignored.
            If status <> TW_CMMD.TW_CMMD_NORMAL Then
                Throw New ApplicationException(GetErrMsg(status))
            End If

            If (tempbyte And 1) <> 0 Then                                    'ポート5.0の状態表示
                P50.Checked = True
            Else
                P50.Checked = False
            End If

            If (tempbyte And 2) <> 0 Then                                    'ポート5.1の状態表示
                P51.Checked = True
            Else
                P51.Checked = False
            End If

            If (tempbyte And 4) <> 0 Then                                    'ポート5.2の状態表示
                P52.Checked = True
            Else
                P52.Checked = False
            End If

            If (tempbyte And 8) <> 0 Then                                    'ポート5.3の状態表示
                P53.Checked = True
            Else
                P53.Checked = False
            End If


            'AD read
            status = TWB_ADRead(m_hDev, 0, tempint)                                'AD0
            If status <> TW_CMMD.TW_CMMD_NORMAL Then
                Throw New ApplicationException(GetErrMsg(status))
            End If
            ' The voltage text uses the full 16-bit reading before it is shifted.
            textAD0.Text = TWB_An16ToVolt(tempint, 0).ToString("0.00")             '16bit全てに入った値を換算して表示
            ' Shifting right by 6 keeps the top 10 bits, giving 0 to 1023 for a 16-bit reading;
            ' for example 32768 becomes 512. The progress bar must accept that range, or setting
            ' Value throws.
            tempint >>= 6                                                       '上位10bit
            prgrAD0.Value = tempint

            status = TWB_ADRead(m_hDev, 1, tempint)                                'AD1
            If status <> TW_CMMD.TW_CMMD_NORMAL Then
                Throw New ApplicationException(GetErrMsg(status))
            End If
            ' AD1 to AD3 repeat the AD0 steps on their own channel numbers.
            textAD1.Text = TWB_An16ToVolt(tempint, 0).ToString("0.00")
            tempint >>= 6
            prgrAD1.Value = tempint

            status = TWB_ADRead(m_hDev, 2, tempint)                                'AD2
            If status <> TW_CMMD.TW_CMMD_NORMAL Then
                Throw New ApplicationException(GetErrMsg(status))
            End If
            textAD2.Text = TWB_An16ToVolt(tempint, 0).ToString("0.00")
            tempint >>= 6
            prgrAD2.Value = tempint

            status = TWB_ADRead(m_hDev, 3, tempint)                                'AD3
            If status <> TW_CMMD.TW_CMMD_NORMAL Then
                Throw New ApplicationException(GetErrMsg(status))
            End If
            textAD3.Text = TWB_An16ToVolt(tempint, 0).ToString("0.00")
            tempint >>= 6
            prgrAD3.Value = tempint

            ' In write mode, each radio pair sets a whole port's direction, &HFF for output or 0
            ' for input. The choice is also recorded in a USER_STATUS byte, bit 0 for P4 output
            ' and bit 1 for PA output, so P4 output with PA input writes 1. The read branch uses
            ' this byte to restore the radio buttons when the device is selected again.
            If flgWrite Then
                'Port4/A/POUT setdir & write
                tempbyte = 0                                                    'ラジオボタンの状態をtempbyteに格納
                If P4O.Checked Then
                    status = TWB_PortSetDir(m_hDev, TWB_RWPORT.P4, &HFF)                 '入力/出力 設定(0/1)
                    If status <> TW_CMMD.TW_CMMD_NORMAL Then
                        Throw New ApplicationException(GetErrMsg(status))
                    End If
                    tempbyte = tempbyte Or 1
                Else
                    status = TWB_PortSetDir(m_hDev, TWB_RWPORT.P4, 0)
                    If status <> TW_CMMD.TW_CMMD_NORMAL Then
                        Throw New ApplicationException(GetErrMsg(status))
                    End If
                End If

                If PAO.Checked Then
                    status = TWB_PortSetDir(m_hDev, TWB_RWPORT.PA, &HFF)
                    If status <> TW_CMMD.TW_CMMD_NORMAL Then
                        Throw New ApplicationException(GetErrMsg(status))
                    End If
                    tempbyte = tempbyte Or 2
                Else
                    status = TWB_PortSetDir(m_hDev, TWB_RWPORT.PA, 0)
                    If status <> TW_CMMD.TW_CMMD_NORMAL Then
                        Throw New ApplicationException(GetErrMsg(status))
                    End If
                End If

                status = TWB_PortWrite(m_hDev, TWB_WPORT.USER_STATUS, tempbyte, &HFF)
                If status <> TW_CMMD.TW_CMMD_NORMAL Then
                    Throw New ApplicationException(GetErrMsg(status))
                End If
            Else
                'Port4/A/POUT read
                status = TWB_PortRead(m_hDev, TWB_RPORT.USER_STATUS, tempbyte)       '入力/出力 読み込み
                If status <> TW_CMMD.TW_CMMD_NORMAL Then
                    Throw New ApplicationException(GetErrMsg(status))
                End If
                ' In read mode the radio buttons are restored from the stored USER_STATUS bits.
                ' This runs before the port 4 and A branches below, which depend on P4I and PAI.
                If (tempbyte And 1) <> 0 Then                                       'Port4のステータス表示
                    P4O.Checked = True
                Else
                    P4I.Checked = True
                End If
                If (tempbyte And 2) <> 0 Then                                       'PAのステータス表示
                    PAO.Checked = True
                Else
                    PAI.Checked = True
                End If
            End If


            'Port4/A の読み込み・書き込み
            If P4I.Checked Or Not flgWrite Then
                'Port4 read
                status = TWB_PortRead(m_hDev, TWB_RPORT.P4, tempbyte)                'ポート4の状態を読む
                If status <> TW_CMMD.TW_CMMD_NORMAL Then
                    Throw New ApplicationException(GetErrMsg(status))
                End If

                ' Reached when port 4 is an input, or on selection load whatever the direction, so
                ' the checkboxes show the pins. Bit n maps to P4n.
                If (tempbyte And 1) <> 0 Then                                       'ポート4.0の状態表示
                    P40.Checked = True
                Else
                    P40.Checked = False
                End If

                If (tempbyte And 2) <> 0 Then                                       'ポート4.1の状態表示
                    P41.Checked = True
                Else
                    P41.Checked = False
                End If

                If (tempbyte And 4) <> 0 Then                                       'ポート4.2の状態表示
                    P42.Checked = True
                Else
                    P42.Checked = False
                End If

                If (tempbyte And 8) <> 0 Then                                       'ポート4.3の状態表示
                    P43.Checked = True
                Else
                    P43.Checked = False
                End If

                If (tempbyte And 16) <> 0 Then                                       'ポート4.4の状態表示
                    P44.Checked = True
                Else
                    P44.Checked = False
                End If

                If (tempbyte And 32) <> 0 Then                                       'ポート4.5の状態表示
                    P45.Checked = True
                Else
                    P45.Checked = False
                End If

                If (tempbyte And 64) <> 0 Then                                       'ポート4.6の状態表示
                    P46.Checked = True
                Else
                    P46.Checked = False
                End If

                If (tempbyte And 128) <> 0 Then                                       'ポート4.7の状態表示
                    P47.Checked = True
                Else
                    P47.Checked = False
                End If
            Else
                'Port4 write
                tempbyte = 0
                ' Output mode packs the checkboxes, P4n giving bit n; for example P40 and P43
                ' checked gives &H09.
                If P40.Checked Then
                    tempbyte = tempbyte Or &H1
                End If

                If P41.Checked Then
                    tempbyte = tempbyte Or &H2
                End If

                If P42.Checked Then
                    tempbyte = tempbyte Or &H4
                End If

                If P43.Checked Then
                    tempbyte = tempbyte Or &H8
                End If

                If P44.Checked Then
                    tempbyte = tempbyte Or &H10
                End If

                If P45.Checked Then
                    tempbyte = tempbyte Or &H20
                End If

                If P46.Checked Then
                    tempbyte = tempbyte Or &H40
                End If

                If P47.Checked Then
                    tempbyte = tempbyte Or &H80
                End If

                status = TWB_PortWrite(m_hDev, TWB_WPORT.P4, tempbyte, &HFF)                                '入力値をポートに出力
                If status <> TW_CMMD.TW_CMMD_NORMAL Then
                    Throw New ApplicationException(GetErrMsg(status))
                End If
            End If

            ' Port A follows the same rule as port 4: read when it is an input or on selection,
            ' otherwise written from the checkboxes.
            If PAI.Checked Or Not flgWrite Then
                'Port A read
                status = TWB_PortRead(m_hDev, TWB_RPORT.PA, tempbyte)                'ポートAの状態を読む
                If status <> TW_CMMD.TW_CMMD_NORMAL Then
                    Throw New ApplicationException(GetErrMsg(status))
                End If

                If (tempbyte And 1) <> 0 Then                                       'ポートA.0の状態表示
                    PA0.Checked = True
                Else
                    PA0.Checked = False
                End If

                If (tempbyte And 2) <> 0 Then                                       'ポートA.1の状態表示
                    PA1.Checked = True
                Else
                    PA1.Checked = False
                End If

                If (tempbyte And 4) <> 0 Then                                       'ポートA.2の状態表示
                    PA2.Checked = True
                Else
                    PA2.Checked = False
                End If

                If (tempbyte And 8) <> 0 Then                                       'ポートA.3の状態表示
                    PA3.Checked = True
                Else
                    PA3.Checked = False
                End If

                If (tempbyte And 16) <> 0 Then                                       'ポートA.4の状態表示
                    PA4.Checked = True
                Else
                    PA4.Checked = False
                End If

                If (tempbyte And 32) <> 0 Then                                       'ポートA.5の状態表示
                    PA5.Checked = True
                Else
                    PA5.Checked = False
                End If

                If (tempbyte And 64) <> 0 Then                                       'ポートA.6の状態表示
                    PA6.Checked = True
                Else
                    PA6.Checked = False
                End If

                If (tempbyte And 128) <> 0 Then                                       'ポートA.7の状態表示
                    PA7.Checked = True
                Else
                    PA7.Checked = False
                End If
            Else
                'Port A write
                tempbyte = 0
                ' PAn sets bit n, for example PA1 and PA7 checked gives 130.
                If PA0.Checked Then
                    tempbyte = tempbyte Or 1
                End If
                If PA1.Checked Then
                    tempbyte = tempbyte Or 2
                End If
                If PA2.Checked Then
                    tempbyte = tempbyte Or 4
                End If
                If PA3.Checked Then
                    tempbyte = tempbyte Or 8
                End If
                If PA4.Checked Then
                    tempbyte = tempbyte Or 16
                End If
                If PA5.Checked Then
                    tempbyte = tempbyte Or 32
                End If
                If PA6.Checked Then
                    tempbyte = tempbyte Or 64
                End If
                If PA7.Checked Then
                    tempbyte = tempbyte Or 128
                End If

                status = TWB_PortWrite(m_hDev, TWB_WPORT.PA, tempbyte, &HFF)
                If status <> TW_CMMD.TW_CMMD_NORMAL Then
                    Throw New ApplicationException(GetErrMsg(status))
                End If
            End If

            ' POUT has no direction setting. It is written from its checkboxes on every tick and
            ' read back only on selection, so the next tick keeps the device's existing outputs.
            If flgWrite Then
                'Port POUT write
                tempbyte = 0
                If POUT0.Checked Then
                    tempbyte = tempbyte Or &H1
                End If

                If POUT1.Checked Then
                    tempbyte = tempbyte Or &H2
                End If

                If POUT2.Checked Then
                    tempbyte = tempbyte Or &H4
                End If

                If POUT3.Checked Then
                    tempbyte = tempbyte Or &H8
                End If

                If POUT4.Checked Then
                    tempbyte = tempbyte Or &H10
                End If

                If POUT5.Checked Then
                    tempbyte = tempbyte Or &H20
                End If

                If POUT6.Checked Then
                    tempbyte = tempbyte Or &H40
                End If

                If POUT7.Checked Then
                    tempbyte = tempbyte Or &H80
                End If

                status = TWB_PortWrite(m_hDev, TWB_WPORT.POUT, tempbyte, &HFF)
                If status <> TW_CMMD.TW_CMMD_NORMAL Then
                    Throw New ApplicationException(GetErrMsg(status))
                End If
            Else
                'Port POUT read
                status = TWB_PortRead(m_hDev, TWB_RPORT.POUT, tempbyte)                'ポートPOUTの状態を読む
                If status <> TW_CMMD.TW_CMMD_NORMAL Then
                    Throw New ApplicationException(GetErrMsg(status))
                End If

                ' Bit n of the POUT byte sets checkbox POUTn.
                If (tempbyte And 1) <> 0 Then                                       'ポートPOUT.0の状態表示
                    POUT0.Checked = True
                Else
                    POUT0.Checked = False
                End If

                If (tempbyte And 2) <> 0 Then                                       'ポートPOUT.1の状態表示
                    POUT1.Checked = True
                Else
                    POUT1.Checked = False
                End If

                If (tempbyte And 4) <> 0 Then                                       'ポートPOUT.2の状態表示
                    POUT2.Checked = True
                Else
                    POUT2.Checked = False
                End If

                If (tempbyte And 8) <> 0 Then                                       'ポートPOUT.3の状態表示
                    POUT3.Checked = True
                Else
                    POUT3.Checked = False
                End If

                If (tempbyte And 16) <> 0 Then                                       'ポートPOUT.4の状態表示
                    POUT4.Checked = True
                Else
                    POUT4.Checked = False
                End If

                If (tempbyte And 32) <> 0 Then                                       'ポートPOUT.5の状態表示
                    POUT5.Checked = True
                Else
                    POUT5.Checked = False
                End If

                If (tempbyte And 64) <> 0 Then                                       'ポートPOUT.6の状態表示
                    POUT6.Checked = True
                Else
                    POUT6.Checked = False
                End If

                If (tempbyte And 128) <> 0 Then                                       'ポートPOUT.7の状態表示
                    POUT7.Checked = True
                Else
                    POUT7.Checked = False
                End If
            End If

            ' Trackbar values go straight to the D/A ports as the byte to output on each tick.
            If flgWrite Then
                'DA0 write
                status = TWB_PortWrite(m_hDev, TWB_WPORT.DA0, trackDA0.Value, &HFF)                                '入力値をポートに出力
                If status <> TW_CMMD.TW_CMMD_NORMAL Then
                    Throw New ApplicationException(GetErrMsg(status))
                End If

                'DA1 write
                status = TWB_PortWrite(m_hDev, TWB_WPORT.DA1, trackDA1.Value, &HFF)                                '入力値をポートに出力
                If status <> TW_CMMD.TW_CMMD_NORMAL Then
                    Throw New ApplicationException(GetErrMsg(status))
                End If
            Else
                'DA0 read
                status = TWB_PortRead(m_hDev, TWB_RPORT.DA0, tempbyte)
                If status <> TW_CMMD.TW_CMMD_NORMAL Then
                    Throw New ApplicationException(GetErrMsg(status))
                End If
                ' On selection the trackbar takes the current D/A byte, 0 to 255, so the next tick
                ' writes the same value back. The trackbar must allow that range.
                trackDA0.Value = tempbyte

                'DA1 read
                status = TWB_PortRead(m_hDev, TWB_RPORT.DA1, tempbyte)
                If status <> TW_CMMD.TW_CMMD_NORMAL Then
                    Throw New ApplicationException(GetErrMsg(status))
                End If
                trackDA1.Value = tempbyte
            End If

        Catch ex As ApplicationException
            ' Any failing step closes the device and removes its row. Controls already updated
            ' before the failure keep their new values. Only ApplicationException is caught here.
            CloseDevice(m_hDev)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Formats the status as eight hex digits; for example 5 gives "00000005", and a negative
    ''' status such as -1 shows as FFFFFFFF.
    ''' </summary>
    Private Function GetErrMsg(ByVal err As Int32) As String
        GetErrMsg = String.Format("エラーが発生しました。TW_STATUS = {0:X8}(HEX)", err)
    End Function

    ''' <summary>
    ''' Finds the row whose handle text matches, logs the disconnect, removes the row and closes the
    ''' handle. m_hDev is cleared only when it is the handle being closed, so a different selection
    ''' stays active.
    ''' </summary>
    Private Sub CloseDevice(ByVal hDev As IntPtr)
        Dim Item As ListViewItem

        For Each Item In ClientList.Items
            ' Compares text in the same CStr(CInt(...)) form that AcceptClient used when it stored
            ' the handle.
            If Item.SubItems(2).Text = CStr(CInt(hDev)) Then
                MessageText.AppendText("装置番号" & Item.Text & "との接続が切れました。" & vbCrLf & vbCrLf)
                Item.Remove()
            End If
        Next
        TWB_Close(hDev)
        If (m_hDev = hDev) Then
            m_hDev = IntPtr.Zero
        End If
    End Sub

End Class
