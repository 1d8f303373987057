''' <summary>
''' A Windows Forms window that opens a TWB device, by number or by address, and reports hardware
''' events that the library posts back to this window as WM_APP+1 messages. After opening,
''' Initialize puts all pulse counters in single-count mode, starts them, then calls
''' UpdateHwEventParam to check the four AD thresholds and register the event settings. If a library
''' call returns a nonzero status, the handle is closed and the status is shown. WndProc routes each
''' event by WParam to a counter label or to the AD message text. A timer keeps writing the DA0
''' track bar value to the device, and the handle m_hDev is the state every handler checks first.
''' </summary>
Public Class Form1
    Public Const WM_APP As Integer = &H8000  '0x8000 = WM_APP
    ''' <summary>
    ''' Device handle, where Nothing (IntPtr.Zero) means not connected; Disconnect_Click resets it
    ''' to that value after closing.
    ''' </summary>
    Dim m_hDev As IntPtr

    ''' <summary>
    ''' Index 0-3 matches AD channels 0-3; filled in Form1_Load so UpdateHwEventParam can loop over
    ''' the designer controls.
    ''' </summary>
    Private m_textAD(3) As TextBox
    Private m_radLess(3) As RadioButton
    ''' <summary>
    ''' Number of AD events shown since the last event registration; UpdateHwEventParam resets it to
    ''' 0.
    ''' </summary>
    Private m_AdMsgCnt As Integer

    Private Sub Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Connect.Click
        ' Opening again while connected would overwrite the live handle, so clicks are ignored
        ' until Disconnect.
        If Not m_hDev = Nothing Then Exit Sub

        Dim nDevNum As Integer
        If Not Integer.TryParse(Me.textNumber.Text, nDevNum) Then
            MsgBox("装置番号に数値を入力してください。", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If (nDevNum < 0 Or nDevNum > 65535) Then
            MsgBox("装置番号は0-65535の範囲で入力してください。", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim retStatus As Integer
        ' Success is judged only by whether the call left a non-Nothing handle in m_hDev.
        TWB.TWB_Open(m_hDev, Nothing, nDevNum, CType(&HFF000001, TWB.TWB_OPEN_OPT))
        If Not m_hDev = Nothing Then
            retStatus = Initialize()
            ' A failed counter setup or event registration closes the freshly opened handle, so
            ' the form returns to the disconnected state.
            If Not retStatus = 0 Then
                TWB.TWB_Close(m_hDev)
                m_hDev = IntPtr.Zero
                MsgBox(GetErrMsg(retStatus), MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Only one connection at a time: both connect buttons are disabled until Disconnect
            ' runs.
            Me.Connect.Enabled = False
            Me.AddressConnect.Enabled = False
            Me.Disconnect.Enabled = True
            Me.ADSetBtn.Enabled = True
        Else
            MsgBox("デバイスに接続できません。", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub AddressConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddressConnect.Click
        If Not m_hDev = Nothing Then Exit Sub
        Dim retStatus As Integer
        ' Same flow as Connect_Click, but the address text goes straight to the library and
        ' success is again read from the handle.
        TWB.TWB_OpenByAddress(m_hDev, Me.textAddress.Text, CType(&HFF000001, TWB.TWB_OPEN_OPT))
        If Not m_hDev = Nothing Then
            retStatus = Initialize()
            If Not retStatus = 0 Then
                TWB.TWB_Close(m_hDev)
                m_hDev = IntPtr.Zero
                MsgBox(GetErrMsg(retStatus), MsgBoxStyle.Critical)
                Exit Sub
            End If
            Me.Connect.Enabled = False
            Me.AddressConnect.Enabled = False
            Me.Disconnect.Enabled = True
            Me.ADSetBtn.Enabled = True
        Else
            MsgBox("デバイスに接続できません。", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub Disconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Disconnect.Click
        ' Returning early on an empty handle lets FormClosing and the error paths call this
        ' whatever the state.
        If m_hDev = Nothing Then Exit Sub
        TWB.TWB_Close(m_hDev)
        m_hDev = IntPtr.Zero
        Me.Connect.Enabled = True
        Me.AddressConnect.Enabled = True
        Me.Disconnect.Enabled = False
        Me.ADSetBtn.Enabled = False
    End Sub

    Private Sub CloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Function GetErrMsg(ByVal err As Integer) As String
        ' Status is shown as 8 hex digits, e.g. 255 becomes "000000FF".
        Return String.Format("エラーが発生しました。TW_STATUS = {0:X8}", err)
    End Function

    Private Function Initialize() As Integer
        If m_hDev = IntPtr.Zero Then
            Initialize = 1
        End If

        ' Each step runs only if the one before returned 0, so the result is the first nonzero
        ' status or 0.
        Initialize = TWB.TWB_PCSetMode(m_hDev, TWB.TWB_PC_BITS.PC_ALL, TWB.TWB_PC_MODE.COUNT_SINGLE)
        If Initialize = 0 Then
            Initialize = TWB.TWB_PCStart(m_hDev, TWB.TWB_PC_BITS.PC_ALL)
            If Initialize = 0 Then
                Initialize = UpdateHwEventParam()
            End If
        End If
    End Function

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the device handle before the window goes away.
        Disconnect_Click(Nothing, Nothing)
    End Sub


    Private Function UpdateHwEventParam() As Integer
        Dim HwEvent As New TWB.TWB_HW_EVENT
        UpdateHwEventParam = 0

        HwEvent.Initialize()
        If m_hDev = Nothing Then
            UpdateHwEventParam = 1
        Else
            Dim val As Double
            For idx As Integer = 0 To 3
                If Not Double.TryParse(m_textAD(idx).Text, val) Then
                    MsgBox("閾値に数値を入力してください。", MsgBoxStyle.Critical)
                    Exit Function
                End If
                ' Thresholds outside 0.5-4.5 V are rejected before anything is sent to the device.
                If (val < 0.5 Or val > 4.5) Then
                    MsgBox("閾値は0.5-4.5Vの範囲としてください。", MsgBoxStyle.Critical)
                    Exit Function
                End If
                'iVal = iVal * 0x10000(65536) / Vref(5.0V)
                HwEvent.ADVal(idx) = CInt(val * 1024 / 5) << 6
                ' The voltage is turned into a 10-bit step shifted left 6 into a 16-bit scale,
                ' then converted back, so the box shows the value actually used: 1.23 V gives
                ' CInt(251.904)=252, 252<<6=16128, 5*16128/65536=1.2305, shown "1.23".
                val = 5 * HwEvent.ADVal(idx) / 65536
                m_textAD(idx).Text = val.ToString("0.00")

                HwEvent.ADCmp(idx) = 3264
                ' With the "less" radio button checked the comparison value is negated, so its
                ' sign is what sets the direction sent to the device.
                If m_radLess(idx).Checked Then HwEvent.ADCmp(idx) = HwEvent.ADCmp(idx) * -1
                ' Pulse counter and compare values are zeroed for all four channels.
                HwEvent.PCCnt(idx) = 0
                HwEvent.PCCmp(idx) = 0

            Next idx

            'event bit
            '装置イベント (TWB_HwEvent_Bits)
            '  TWB_HW_EVENT_BITS.PCCmp0 = &H00000001           'パルスカウンタコンパレータ0一致
            '  TWB_HW_EVENT_BITS.PCCmp1 = &H00000002           'パルスカウンタコンパレータ1一致
            '  TWB_HW_EVENT_BITS.PCCmp2 = &H00000004           'パルスカウンタコンパレータ2一致
            '  TWB_HW_EVENT_BITS.PCCmp3 = &H00000008           'パルスカウンタコンパレータ3一致
            '  TWB_HW_EVENT_BITS.ADCmp0 = &H00000010           'ADコンパレータ0極性一致
            '  TWB_HW_EVENT_BITS.ADCmp1 = &H00000020           'ADコンパレータ1極性一致
            '  TWB_HW_EVENT_BITS.ADCmp2 = &H00000040           'ADコンパレータ2極性一致
            '  TWB_HW_EVENT_BITS.ADCmp3 = &H00000080           'ADコンパレータ3極性一致
            HwEvent.EventBits = TWB.TWB_HW_EVENT_BITS.PCCmp0 Or TWB.TWB_HW_EVENT_BITS.PCCmp1 Or _
                TWB.TWB_HW_EVENT_BITS.PCCmp2 Or TWB.TWB_HW_EVENT_BITS.PCCmp3

            ' Pulse counter event bits are always set; each AD bit is added only when its check
            ' box is checked.
            If chkAD0.Checked Then HwEvent.EventBits = HwEvent.EventBits Or TWB.TWB_HW_EVENT_BITS.ADCmp0
            If chkAD1.Checked Then HwEvent.EventBits = HwEvent.EventBits Or TWB.TWB_HW_EVENT_BITS.ADCmp1
            If chkAD2.Checked Then HwEvent.EventBits = HwEvent.EventBits Or TWB.TWB_HW_EVENT_BITS.ADCmp2
            If chkAD3.Checked Then HwEvent.EventBits = HwEvent.EventBits Or TWB.TWB_HW_EVENT_BITS.ADCmp3

            'MESSAGE：送信するメッセージ。
            HwEvent.hRecvWindow = Me.Handle
            ' WndProc compares against this same message number, so the two must stay in step.
            HwEvent.Message = WM_APP + 1

            ' The library status becomes the function's result, and the caller treats nonzero as
            ' failure.
            UpdateHwEventParam = TWB.TWB_SetHwEvent(m_hDev, HwEvent)

            m_AdMsgCnt = 0
        End If


    End Function

    Private Sub ADSetBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ADSetBtn.Click
        Dim retStatus As Integer
        retStatus = UpdateHwEventParam()
        ' A failed registration drops the connection before reporting it.
        If (Not 0 = retStatus) Then
            Disconnect_Click(Nothing, Nothing)
            MsgBox(GetErrMsg(retStatus), MsgBoxStyle.Critical)
            m_AdMsgCnt = 0
        End If
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_textAD(0) = textAD0
        m_textAD(1) = textAD1
        m_textAD(2) = textAD2
        m_textAD(3) = textAD3

        m_radLess(0) = radLE0
        m_radLess(1) = radLE1
        m_radLess(2) = radLE2
        m_radLess(3) = radLE3
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base handler processes every message first, then the event message is checked.
        MyBase.WndProc(m)

        If (m.Msg = WM_APP + 1) Then
            'パルスカウンタ
            '  PC0
            '  PC1
            '  PC2
            '  PC3
            'アナログ入力
            '  AD0
            '  AD1
            '  AD2
            '  AD3
            Select Case m.WParam
                ' WParam carries a single event bit and LParam the counter value; a WParam holding
                ' several bits together matches no case and is ignored.
                Case TWB.TWB_HW_EVENT_BITS.PCCmp0
                    PC_Cnt0.Text = Str(m.LParam.ToInt32)
                Case TWB.TWB_HW_EVENT_BITS.PCCmp1
                    PC_Cnt1.Text = Str(m.LParam.ToInt32)
                Case TWB.TWB_HW_EVENT_BITS.PCCmp2
                    PC_Cnt2.Text = Str(m.LParam.ToInt32)
                Case TWB.TWB_HW_EVENT_BITS.PCCmp3
                    PC_Cnt3.Text = Str(m.LParam.ToInt32)
                Case TWB.TWB_HW_EVENT_BITS.ADCmp0
                    ' AD events carry no value to show, so a running count tells repeated events
                    ' apart.
                    m_AdMsgCnt = m_AdMsgCnt + 1
                    ADMessageText.Text = Str(m_AdMsgCnt) + ": AD0が指定の値になりました。"
                Case TWB.TWB_HW_EVENT_BITS.ADCmp1
                    m_AdMsgCnt = m_AdMsgCnt + 1
                    ADMessageText.Text = Str(m_AdMsgCnt) + ": AD1が指定の値になりました。"
                Case TWB.TWB_HW_EVENT_BITS.ADCmp2
                    m_AdMsgCnt = m_AdMsgCnt + 1
                    ADMessageText.Text = Str(m_AdMsgCnt) + ": AD2が指定の値になりました。"
                Case TWB.TWB_HW_EVENT_BITS.ADCmp3
                    m_AdMsgCnt = m_AdMsgCnt + 1
                    ADMessageText.Text = Str(m_AdMsgCnt) + ": AD3が指定の値になりました。"
            End Select
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The label updates even while disconnected; e.g. a track value of 128 shows 128*5/256 =
        ' "2.50".
        textDA0.Text = ((trackDA0.Value * 5) / &H100).ToString("0.00")
        If m_hDev = Nothing Then
            Exit Sub
        End If

        Dim retStatus As Integer
        ' CByte throws OverflowException if the track bar range goes above 255.
        retStatus = TWB.TWB_PortWrite(m_hDev, TWB.TWB_WPORT.DA0, CByte(trackDA0.Value), 255)
        ' After a failed write the handle is cleared, so later ticks only update the label.
        If (Not 0 = retStatus) Then
            Disconnect_Click(Nothing, Nothing)
            MsgBox(GetErrMsg(retStatus), MsgBoxStyle.Critical)
        End If
    End Sub
End Class
