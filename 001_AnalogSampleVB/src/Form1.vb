Imports System.Threading
''' <summary>
''' Main form
''' </summary>
Public Class Form1

	Private m_timer As New System.Timers.Timer()

#Region " Form control "
	''' <summary>
	''' Initializes the form, doesn't show the parameters tab of the profile control
	''' </summary>
	Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		'hides the parameters tab of the profile control
		Me.m_AnalogIOControl.HideParamTabs()
		' 200 to 100000 ms is allowed; a change while running applies from the next cycle on.
		Me.m_timer.Interval = Me.m_CycleDelayMs.Value
		Me.m_timer.AutoReset = True
		AddHandler Me.m_timer.Elapsed, AddressOf Me.DoSamplings

		Me.m_AnalogIOControl.TraceLog.Add("Analog in/out sample started.")

		'creates the controller object, takes its device and starts sampling
		g_objPmacCtrl = New PmacControls.PComPmac_Ctrl()
		g_objPmac = g_objPmacCtrl.PmacDevice
		StartSampling()
	End Sub

	''' <summary>
	''' Stops the sampling timer when the form closes
	''' </summary>
	Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
		Me.m_timer.Stop()
	End Sub

	''' <summary>
	''' Applies a new sample period to the timer
	''' </summary>
	Private Sub m_CycleDelayMs_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_CycleDelayMs.ValueChanged
		Me.m_timer.Interval = Me.m_CycleDelayMs.Value
	End Sub
#End Region

#Region " Sampling control "
    ''' <summary>
    ''' Cyclic callback that starts a new thread for sampling analog inputs
    ''' </summary>
    Private Sub DoSamplings(ByVal sender As [Object], ByVal e As Timers.ElapsedEventArgs)
		Dim th0 As New Thread(AddressOf Me.SampleAnalogs)
        ' bool g_SamplingTHActive will prevent threads stacking up
        'when the cycle delay is shorter than the sampling time.
        If g_SamplingTHActive = False Then
            'starts the analog sampling in a separate thread
            th0.Start()
        End If
    End Sub

    ''' <summary>
	''' Start the analog input sampling
	''' </summary>
    Private Sub StartSampling()
        ' Set before starting so an early timer tick won't launch a second thread.
        g_SamplingTHActive = True
        Dim th0 As New Thread(AddressOf Me.SampleAnalogs)
        'create the thread that samples the analog inputs
        th0.Start()
        ' Started after the first sample so that reading needn't wait one interval.
        Me.m_timer.Start()
    End Sub

    ''' <summary>
	''' Sample the analog inputs
	''' </summary>
    Private Sub SampleAnalogs()

        g_SamplingTHActive = True

		' NOTE: Analog channel 0 in read/write mode before sample analog channel 1
        g_objPmac.GetResponse("P1=ADC(0) C 12 R")

		'set values in the gauges, on the form's thread
		' Values shown start at 0, but PMAC ADC(0) and ADC(1) returns from -512 to 511
		Dim ch0 As Single = g_objPmac.ResponseInt + 512
		' Raw -512 shows as 0, 511 as 1023.
		Dim ch1 As Single = g_objPmac.GetVariableInt("ADC(1)") + 512
		' A closed form's gauges are no longer set.
		If Me.IsHandleCreated Then
			Me.BeginInvoke(Sub()
							   Me.m_AnaInCh0.Value = ch0
							   Me.m_AnaInCh1.Value = ch1
						   End Sub)
		End If

		' Cleared last so the next tick can sample; an exception above leaves it set.
		g_SamplingTHActive = False

    End Sub
#End Region

End Class
