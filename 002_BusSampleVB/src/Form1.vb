''' <summary>
''' Shows a two-digit count on two seven-segment outputs of a bus-connected device, either stepped
''' by a timer or set by hand from the form. Connecting opens the device by number or by address and
''' then runs Initialize, and the handle is kept only if both succeed. The handle and the counting
''' flag are the shared state: every handler checks the handle first, and UpdateControlEnable
''' enables buttons from those two values. Any failed port write goes through Disconnect_Click,
''' which stops the timer before it closes the device.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Zero means no open device; it is zeroed after every close, so a nonzero value means the
    ''' device is opened and initialized.
    ''' </summary>
    Private m_hDev As IntPtr             'デバイスのハンドル
    ''' <summary>
    ''' Reset to 0 on start and wrapped after 99, so the tens index used with m_Pat7Seg stays within
    ''' 0-9.
    ''' </summary>
    Private m_bCnt As Byte               '表示するカウント
    ''' <summary>
    ''' Set only by btnStart_Click and cleared by btnStop_Click; Disconnect_Click reads it to stop
    ''' the timer before closing.
    ''' </summary>
    Private m_flgStart As Boolean        '定期カウント中フラグ
    ''' <summary>
    ''' Eleven entries, 0 to 10: patterns indexed by digit value at 0-9, and entry 10 which the tick
    ''' handler ORs in as the decimal point.
    ''' </summary>
    Private m_Pat7Seg As Byte() = New Byte(10) {} '7セグメントLEDの出力データ

    ''' <summary>
    ''' Last value that parsed in textOutNumber_Leave, kept so invalid input can be reverted to it.
    ''' </summary>
    Private m_dwOutNumber As UInt32      '出力値

    ''' <summary>
    ''' フォームロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '7セグメントLEDのパターン作成
        '0b00111111, 0b00000110, 0b01011011, 0b01001111, 0b01100110, 0b01101101, _
        '0b01111101, 0b00100111, 0b01111111, 0b01101111, 0b10000000
        m_Pat7Seg(0) = &H3F
        m_Pat7Seg(1) = &H6
        m_Pat7Seg(2) = &H5B
        m_Pat7Seg(3) = &H4F
        m_Pat7Seg(4) = &H66
        m_Pat7Seg(5) = &H6D
        m_Pat7Seg(6) = &H7D
        m_Pat7Seg(7) = &H27
        m_Pat7Seg(8) = &H7F
        m_Pat7Seg(9) = &H6F
        m_Pat7Seg(10) = &H80

    End Sub

    ''' <summary>
    ''' 装置への接続（数値指定）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Connect.Click
        'すでに接続済みの場合
        If (m_hDev <> IntPtr.Zero) Then
            Exit Sub
        End If
        '装置番号の入力チェック
        Dim num As Integer
        ' TryParse fails on blank or non-numeric text, so the handler stops here before the range
        ' check.
        If (Int32.TryParse(textNumber.Text, num) = False) Then
            MsgBox("装置番号に数値を入力してください。", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' For example, 70000 is rejected here before TWB_Open is ever called.
        If (num < 0 Or num > 65535) Then
            MsgBox("装置番号は0-65535の範囲で入力してください。", MsgBoxStyle.Critical)
            Exit Sub
        End If
        '装置を開く
        TWB_Open(m_hDev, Nothing, num, &HFF000001)
        ' Success is judged only by the handle being nonzero after the open call.
        If (m_hDev <> IntPtr.Zero) Then
            Dim err As Integer
            '初期化
            err = Initialize()
            ' On initialization failure the handle is closed and zeroed, so the form never keeps a
            ' half-initialized device.
            If (err <> 0) Then
                '完全に閉じる
                TWB_Close(m_hDev)
                m_hDev = IntPtr.Zero
                MsgBox(GetErrMsg(err), MsgBoxStyle.Critical)
            Else
                'コントロールの状態を更新
                Connect.Enabled = False
                AddressConnect.Enabled = False
                Disconnect.Enabled = True
                ' Runs after the handle is set, so the start button and the manual output controls
                ' become enabled.
                UpdateControlEnable()
            End If
        Else
            MsgBox("デバイスに接続できません。", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' 装置への接続(アドレス指定)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub AddressConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddressConnect.Click
        'すでに接続済みの場合
        If (m_hDev <> IntPtr.Zero) Then
            Exit Sub
        End If
        '装置を開く
        TWB_OpenByAddress(m_hDev, textAddress.Text, &HFF000001)
        ' Same success test and cleanup as Connect_Click; only the device selection comes from the
        ' address text.
        If (m_hDev <> IntPtr.Zero) Then
            Dim err As Integer
            '初期化
            err = Initialize()
            If (err <> 0) Then
                '完全に閉じる
                TWB_Close(m_hDev)
                m_hDev = IntPtr.Zero
                MsgBox(GetErrMsg(err), MsgBoxStyle.Critical)
            Else
                'コントロールの状態を更新
                Connect.Enabled = False
                AddressConnect.Enabled = False
                Disconnect.Enabled = True
                UpdateControlEnable()
            End If
        Else
            MsgBox("デバイスに接続できません。", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' 装置との接続を切断する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Disconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Disconnect.Click
        'すでに切断済みの場合
        If (m_hDev = IntPtr.Zero) Then
            Exit Sub
        End If
        '定期カウントを強制停止
        If (m_flgStart) Then
            ' Stops the timer before the handle is closed so no tick writes to a closed device;
            ' btnStop_Click also refreshes the controls.
            btnStop_Click(Nothing, Nothing)
        End If
        '装置を閉じる
        TWB_Close(m_hDev)
        ' Zeroing the handle makes the other handlers return early and UpdateControlEnable disable
        ' everything.
        m_hDev = IntPtr.Zero
        '状態を更新
        Connect.Enabled = True
        AddressConnect.Enabled = True
        Disconnect.Enabled = False
        UpdateControlEnable()
    End Sub


    ''' <summary>
    ''' 終了ボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub


    ''' <summary>
    ''' エラーメッセージの作成
    ''' </summary>
    ''' <param name="err">エラーコード</param>
    ''' <returns>作成したエラーメッセージ</returns>
    ''' <remarks></remarks>
    Private Function GetErrMsg(ByVal err As Integer) As String
        ' Formats the status as eight hex digits; for example, 255 becomes 000000FF.
        Return String.Format("エラーが発生しました。TW_STATUS = {0:X8}", err)
    End Function


    ''' <summary>
    ''' 初期化処理
    ''' </summary>
    ''' <returns>処理結果</returns>
    ''' <remarks></remarks>
    Private Function Initialize() As Integer
        Dim err As Integer

        ' Returns 1 when nothing is open, distinct from 0 for success; otherwise the first nonzero
        ' status is returned and later steps are skipped.
        If (m_hDev = IntPtr.Zero) Then
            Return (1)
        End If

        'Bus制御器の初期化
        err = TWB_Initialize(m_hDev, TWB_INIT_OPT.BUS)
        If (err <> 0) Then
            Return (err)
        End If

        'アドレス幅設定(16bit)
        err = TWB_BusEnableAddress(m_hDev, 16)
        ' Address width is set only after the bus controller initialized without error.
        If (err <> 0) Then
            Return (err)
        End If

        Return (0)
    End Function

    ''' <summary>
    ''' フォームクロージング（アプリケーション終了直前）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>デバイスが接続されていたら切断する</remarks>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'デバイスが接続されていたら切断する
        If (m_hDev <> IntPtr.Zero) Then
            ' Reuses the disconnect path so a running count is stopped and the device closed
            ' before the form goes away.
            Disconnect_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' タイマーイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'デバイスに接続していない場合
        If (m_hDev = IntPtr.Zero) Then
            Exit Sub
        End If

        'もし99を超えていた場合は0に戻す
        If (m_bCnt > 99) Then
            m_bCnt = 0
        End If

        '値の算出
        Dim bData1 As Byte = m_Pat7Seg(m_bCnt Mod 10)  '一の位
        Dim bData2 As Byte = m_Pat7Seg(m_bCnt \ 10)    '10の位

        '小数点の付加（一の位が0-4の時は一の位、5-9の時は10の位）
        If (m_bCnt Mod 10 < 5) Then
            bData1 = bData1 Or m_Pat7Seg(10)
        Else
            bData2 = bData2 Or m_Pat7Seg(10)
        End If

        '出力
        Try
            Dim err As Integer
            '10の位
            err = TWB_PortWrite(m_hDev, TWB_WPORT.FPGA_TWBMES1_OUT, bData2, 255)
            If (err <> 0) Then
                Throw (New ApplicationException(GetErrMsg(err)))
            End If
            '一の位
            err = TWB_PortWrite(m_hDev, TWB_WPORT.FPGA_TWBMES2_OUT, bData1, 255)
            If (err <> 0) Then
                Throw (New ApplicationException(GetErrMsg(err)))
            End If

            '表示するカウントの更新
            textCount.Text = m_bCnt.ToString()
            ' Incremented only after both writes succeed, so a failed tick does not advance the
            ' count.
            m_bCnt += 1

        Catch ex As Exception
            '例外発生時に切断してメッセージを表示
            Disconnect_Click(Nothing, Nothing)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' 定期カウント開始
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' The count restarts from 0 on every start.
        m_bCnt = 0
        m_flgStart = True
        ' Controls are refreshed before the timer starts, so manual output is disabled while
        ' counting.
        UpdateControlEnable()
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' 定期カウント停止
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        m_flgStart = False
        Timer1.Stop()
        UpdateControlEnable()
    End Sub

    ''' <summary>
    ''' 手動出力値の入力完了時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub textOutNumber_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textOutNumber.Leave
        Try
            Dim num As UInt32
            '数値が渡されてているかチェック
            If (UInt32.TryParse(textOutNumber.Text, num) = False) Then
                Throw (New ApplicationException())
            End If
            '出力値に代入
            m_dwOutNumber = num
        Catch ex As Exception
            '数値が正しくない場合は古い値に戻す
            textOutNumber.Text = m_dwOutNumber.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' 手動出力
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOut.Click
        '値の算出
        Dim bData1 As Byte = m_Pat7Seg(m_dwOutNumber Mod 10)  '一の位
        ' Same digit split as the timer but without a decimal point; for example, 58 gives index 8
        ' for ones and 5 for tens.
        Dim bData2 As Byte = m_Pat7Seg(m_dwOutNumber \ 10)    '10の位

        '出力
        Try
            Dim err As Integer
            '10の位
            err = TWB_PortWrite(m_hDev, TWB_WPORT.FPGA_TWBMES1_OUT, bData2, 255)
            If (err <> 0) Then
                Throw (New ApplicationException(GetErrMsg(err)))
            End If
            '一の位
            err = TWB_PortWrite(m_hDev, TWB_WPORT.FPGA_TWBMES2_OUT, bData1, 255)
            If (err <> 0) Then
                Throw (New ApplicationException(GetErrMsg(err)))
            End If


        Catch ex As Exception
            '例外発生時に切断してメッセージを表示
            Disconnect_Click(Nothing, Nothing)
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' コントロールの有効無効状態更新
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateControlEnable()
        'デバイスが接続されていない場合はすべて無効
        If (m_hDev = IntPtr.Zero) Then
            ' While disconnected, everything is disabled whatever m_flgStart holds.
            btnStart.Enabled = False
            btnStop.Enabled = False

            textOutNumber.Enabled = False
            btnOut.Enabled = False
            Return
        End If

        '定期カウント中の場合
        If (m_flgStart) Then
            ' While counting, only Stop is usable; when idle, Start and manual output are enabled.
            btnStart.Enabled = False
            btnStop.Enabled = True

            textOutNumber.Enabled = False
            btnOut.Enabled = False
        Else
            btnStart.Enabled = True
            btnStop.Enabled = False

            textOutNumber.Enabled = True
            btnOut.Enabled = True
        End If
    End Sub

End Class
