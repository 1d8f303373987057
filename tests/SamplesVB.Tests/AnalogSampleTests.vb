Imports System.IO
Imports Xunit
Imports AnalogSampleVB

Public Class AnalogSampleTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own temporary variables
    ''' file.
    ''' </summary>
    Private ReadOnly variables As String = Path.GetTempFileName()

    Private Function Started() As Form1
        ' The file is written before the variable is set and the form shown, because the device
        ' reads the file named by PMAC_VARIABLES afresh at every call, so the form's first
        ' readings already see these values.
        File.WriteAllLines(variables, {"ADC(0)=-100", "ADC(1)=300"})
        Environment.SetEnvironmentVariable("PMAC_VARIABLES", variables)
        Return Show(Of Form1)()
    End Function

    Private Shared Function Gauge(f As Form1, name As String) As AnalogLib.CircularGauge.CircularGauge
        Return Find(Of AnalogLib.CircularGauge.CircularGauge)(f, name)
    End Function

    <Fact>
    Public Sub StartShowsOnlyTheSampleTabLogsAndSamplesAtOnce()
        Dim f As Form1 = Started()
        Try
            Dim tabs = Find(Of PmacControls.IOControl.AnalogIOControl)(f, "m_AnalogIOControl")
            Assert.Equal({"Analog Out"}, tabs.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
            Assert.Equal({"Analog in/out sample started."}, tabs.TraceLog)
            ' Gauges show the raw reading plus 512: ADC(1)=300 gives 812 and ADC(0)=-100 gives
            ' 412, as -512 and 511 give 0 and 1023 in the next test.
            Assert.True(WaitFor(Function() Gauge(f, "m_AnaInCh1").Value = 812, 0.5))
            Assert.Equal(412.0F, Gauge(f, "m_AnaInCh0").Value)
            ' The device stores an assignment such as P1=ADC(0) in the file, so P1 now holds
            ' ADC(0)'s value.
            Assert.Contains("P1=-100", File.ReadAllLines(variables))
        Finally
            ' Stopping the private timer first keeps its thread-pool Elapsed callbacks from
            ' running against the disposed form.
            DirectCast(Field(f, "m_timer"), Timers.Timer).Stop()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EachCycleShowsTheControllersNewValuesOnTheGaugesScaleFromTheFormsThread()
        Dim f As Form1 = Started()
        Dim crossThread As Boolean = False
        Try
            Assert.True(WaitFor(Function() Gauge(f, "m_AnaInCh0").Value = 412, 0.5))
            ' Or keeps the flag set once any Invalidated, which the gauge's Value setter raises,
            ' arrives off the form's thread.
            AddHandler Gauge(f, "m_AnaInCh1").Invalidated, Sub() crossThread = crossThread Or Gauge(f, "m_AnaInCh1").InvokeRequired
            File.WriteAllLines(variables, {"ADC(0)=-512", "ADC(1)=511"})
            Assert.True(WaitFor(Function() Gauge(f, "m_AnaInCh0").Value = 0 And Gauge(f, "m_AnaInCh1").Value = 1023, 2))
            Assert.Equal({0.0F, 1023.0F}, {Gauge(f, "m_AnaInCh1").Minimum, Gauge(f, "m_AnaInCh1").Maximum})
            Assert.False(crossThread)
        Finally
            DirectCast(Field(f, "m_timer"), Timers.Timer).Stop()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ANewSamplePeriodBecomesTheSamplingTimersInterval()
        Dim f As Form1 = Started()
        Dim timer As Timers.Timer = DirectCast(Field(f, "m_timer"), Timers.Timer)
        Try
            Find(Of NumericUpDown)(f, "m_CycleDelayMs").Value = 3000
            Assert.Equal(3000.0, timer.Interval)
        Finally
            timer.Stop()
            f.Dispose()
        End Try
    End Sub
End Class
