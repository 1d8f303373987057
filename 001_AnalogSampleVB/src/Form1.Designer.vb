<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CircularGaugeCalibrationMark1 As AnalogLib.CircularGauge.CircularGaugeCalibrationMark = New AnalogLib.CircularGauge.CircularGaugeCalibrationMark()
        Dim CircularGaugeCalibrationMark2 As AnalogLib.CircularGauge.CircularGaugeCalibrationMark = New AnalogLib.CircularGauge.CircularGaugeCalibrationMark()
        Dim CircularGaugeScale1 As AnalogLib.CircularGauge.CircularGaugeScale = New AnalogLib.CircularGauge.CircularGaugeScale()
        Dim CircularGaugeCalibrationMark3 As AnalogLib.CircularGauge.CircularGaugeCalibrationMark = New AnalogLib.CircularGauge.CircularGaugeCalibrationMark()
        Dim CircularGaugeCalibrationMark4 As AnalogLib.CircularGauge.CircularGaugeCalibrationMark = New AnalogLib.CircularGauge.CircularGaugeCalibrationMark()
        Dim CircularGaugeScale2 As AnalogLib.CircularGauge.CircularGaugeScale = New AnalogLib.CircularGauge.CircularGaugeScale()
        Me.m_AnalogIOControl = New PmacControls.IOControl.AnalogIOControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.m_AnaInCh0 = New AnalogLib.CircularGauge.CircularGauge()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.m_AnaInCh1 = New AnalogLib.CircularGauge.CircularGauge()
        Me.m_CycleDelayMs = New System.Windows.Forms.NumericUpDown()
        Me.lblSampleStatus = New System.Windows.Forms.Label()
        Me.m_AnalogIOControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        CType(Me.m_CycleDelayMs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'm_AnalogIOControl
        '
        Me.m_AnalogIOControl.Controls.Add(Me.TabPage1)
        Me.m_AnalogIOControl.Location = New System.Drawing.Point(2, 2)
        Me.m_AnalogIOControl.Name = "m_AnalogIOControl"
        Me.m_AnalogIOControl.SelectedIndex = 0
        Me.m_AnalogIOControl.Size = New System.Drawing.Size(369, 210)
        Me.m_AnalogIOControl.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(361, 184)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Analog Out"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.m_AnaInCh0)
        Me.GroupBox6.Location = New System.Drawing.Point(42, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(104, 168)
        Me.GroupBox6.TabIndex = 26
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Analog In. 0"
        '
        'm_AnaInCh0
        '
        CircularGaugeCalibrationMark1.Distance = -0.15!
        CircularGaugeCalibrationMark1.Text = "-512"
        CircularGaugeCalibrationMark1.Value = 0.0!
        CircularGaugeCalibrationMark2.Distance = -0.15!
        CircularGaugeCalibrationMark2.Text = "0"
        CircularGaugeCalibrationMark2.Value = 512.0!
        CircularGaugeScale1.CalibrationMarks.Add(CircularGaugeCalibrationMark1)
        CircularGaugeScale1.CalibrationMarks.Add(CircularGaugeCalibrationMark2)
        CircularGaugeScale1.MajorTickIntervale = -110.0!
        CircularGaugeScale1.MajorTickOffset = 0.0!
        CircularGaugeScale1.MinorTickIntervale = -110.0!
        CircularGaugeScale1.Radius = 0.61!
        CircularGaugeScale1.StartAngle = -45.0!
        CircularGaugeScale1.SweepAngle = -90.0!
        CircularGaugeScale1.TickColor = System.Drawing.Color.White
        Me.m_AnaInCh0.CircularGaugeScale = CircularGaugeScale1
        Me.m_AnaInCh0.Location = New System.Drawing.Point(12, 13)
        Me.m_AnaInCh0.Maximum = 1023.0!
        Me.m_AnaInCh0.Minimum = 0.0!
        Me.m_AnaInCh0.Name = "m_AnaInCh0"
        Me.m_AnaInCh0.PivotOffsetX = 0.0!
        Me.m_AnaInCh0.PivotOffsetY = 0.0!
        Me.m_AnaInCh0.PivotRadius = 0.05!
        Me.m_AnaInCh0.PointerLength = 0.8!
        Me.m_AnaInCh0.PointerThick1 = 50.0!
        Me.m_AnaInCh0.PointerThick2 = 0.0!
        Me.m_AnaInCh0.Size = New System.Drawing.Size(86, 148)
        Me.m_AnaInCh0.TabIndex = 1
        Me.m_AnaInCh0.Value = -410.0!
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.m_AnaInCh1)
        Me.GroupBox17.Location = New System.Drawing.Point(175, 4)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(104, 168)
        Me.GroupBox17.TabIndex = 27
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Analog In. 1"
        '
        'm_AnaInCh1
        '
        CircularGaugeCalibrationMark3.Distance = -0.17!
        CircularGaugeCalibrationMark3.Text = " -512 "
        CircularGaugeCalibrationMark3.Value = 0.0!
        CircularGaugeCalibrationMark4.Distance = -0.17!
        CircularGaugeCalibrationMark4.Text = "0"
        CircularGaugeCalibrationMark4.Value = 512.0!
        CircularGaugeScale2.CalibrationMarks.Add(CircularGaugeCalibrationMark3)
        CircularGaugeScale2.CalibrationMarks.Add(CircularGaugeCalibrationMark4)
        CircularGaugeScale2.MajorTickColor = System.Drawing.Color.Lavender
        CircularGaugeScale2.MajorTickIntervale = -110.0!
        CircularGaugeScale2.MajorTickOffset = 0.0!
        CircularGaugeScale2.MinorTickIntervale = -110.0!
        CircularGaugeScale2.Radius = 0.61!
        CircularGaugeScale2.StartAngle = -45.0!
        CircularGaugeScale2.SweepAngle = -90.0!
        CircularGaugeScale2.TickColor = System.Drawing.Color.White
        Me.m_AnaInCh1.CircularGaugeScale = CircularGaugeScale2
        Me.m_AnaInCh1.Location = New System.Drawing.Point(12, 13)
        Me.m_AnaInCh1.Maximum = 1023.0!
        Me.m_AnaInCh1.Minimum = 0.0!
        Me.m_AnaInCh1.Name = "m_AnaInCh1"
        Me.m_AnaInCh1.PivotOffsetX = 0.0!
        Me.m_AnaInCh1.PivotOffsetY = 0.0!
        Me.m_AnaInCh1.PivotRadius = 0.05!
        Me.m_AnaInCh1.PointerLength = 0.8!
        Me.m_AnaInCh1.PointerThick1 = 50.0!
        Me.m_AnaInCh1.PointerThick2 = 0.0!
        Me.m_AnaInCh1.Size = New System.Drawing.Size(86, 148)
        Me.m_AnaInCh1.TabIndex = 1
        '
        'm_CycleDelayMs
        '
        Me.m_CycleDelayMs.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.m_CycleDelayMs.Location = New System.Drawing.Point(3, 233)
        Me.m_CycleDelayMs.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.m_CycleDelayMs.Minimum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.m_CycleDelayMs.Name = "m_CycleDelayMs"
        Me.m_CycleDelayMs.Size = New System.Drawing.Size(120, 20)
        Me.m_CycleDelayMs.TabIndex = 20
        Me.m_CycleDelayMs.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'lblSampleStatus
        '
        Me.lblSampleStatus.AutoSize = True
        Me.lblSampleStatus.Location = New System.Drawing.Point(3, 217)
        Me.lblSampleStatus.Name = "lblSampleStatus"
        Me.lblSampleStatus.Size = New System.Drawing.Size(159, 13)
        Me.lblSampleStatus.TabIndex = 21
        Me.lblSampleStatus.Text = "Sample period (every X miliseconds)"
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(376, 257)
        Me.Controls.Add(Me.lblSampleStatus)
        Me.Controls.Add(Me.m_CycleDelayMs)
        Me.Controls.Add(Me.m_AnalogIOControl)
        Me.Name = "Form1"
        Me.Text = "Analog input sample"
        Me.m_AnalogIOControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        CType(Me.m_CycleDelayMs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents m_AnalogIOControl As PmacControls.IOControl.AnalogIOControl
    Private WithEvents TabPage1 As System.Windows.Forms.TabPage
    Private WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Private WithEvents m_AnaInCh0 As AnalogLib.CircularGauge.CircularGauge
    Private WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Private WithEvents m_AnaInCh1 As AnalogLib.CircularGauge.CircularGauge
    Private WithEvents m_CycleDelayMs As System.Windows.Forms.NumericUpDown
    Private WithEvents lblSampleStatus As System.Windows.Forms.Label

End Class
