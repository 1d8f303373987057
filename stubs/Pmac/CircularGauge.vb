' Stand-in for the gauge library AnalogLib.CircularGauge, which can't be had here: a control that
' draws a dial with its pointer at Value between Minimum and Maximum, with the properties that
' 001's designer sets.
Imports System.Drawing

Namespace AnalogLib.CircularGauge

    Public Class CircularGaugeCalibrationMark
        Public Property Distance As Single
        Public Property Text As String
        Public Property Value As Single
    End Class

    Public Class CircularGaugeScale
        Public ReadOnly Property CalibrationMarks As New List(Of CircularGaugeCalibrationMark)
        Public Property MajorTickIntervale As Single
        Public Property MajorTickOffset As Single
        Public Property MinorTickIntervale As Single
        Public Property Radius As Single = 0.6F
        Public Property StartAngle As Single
        Public Property SweepAngle As Single = 270
        Public Property TickColor As Color = Color.White
        Public Property MajorTickColor As Color = Color.White
    End Class

    Public Class CircularGauge
        Inherits System.Windows.Forms.Control

        Private m_Value As Single

        Public Property CircularGaugeScale As New CircularGaugeScale()
        Public Property Minimum As Single
        Public Property Maximum As Single = 100
        Public Property PivotOffsetX As Single
        Public Property PivotOffsetY As Single
        Public Property PivotRadius As Single = 0.05F
        Public Property PointerLength As Single = 0.8F
        Public Property PointerThick1 As Single
        Public Property PointerThick2 As Single

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.Black
            ForeColor = Color.White
        End Sub

        Public Property Value As Single
            Get
                Return m_Value
            End Get
            Set(v As Single)
                m_Value = v
                Invalidate()
            End Set
        End Property

        ''' <summary>The angle, in degrees, of a value on the scale; values outside it are clamped.</summary>
        Public Function AngleOf(v As Single) As Single
            Dim s As CircularGaugeScale = CircularGaugeScale
            Dim span As Single = If(Maximum = Minimum, 1, Maximum - Minimum)
            Dim part As Single = (Math.Min(Math.Max(v, Math.Min(Minimum, Maximum)), Math.Max(Minimum, Maximum)) - Minimum) / span
            Return s.StartAngle + s.SweepAngle * part
        End Function

        ''' <summary>
        ''' This stub's painting draws only the scale arc, the calibration texts, a red pointer two
        ''' pixels wide and a silver pivot. It never reads the tick intervals, MajorTickOffset,
        ''' MajorTickColor, PointerThick1 or PointerThick2, so they change nothing on screen, unlike
        ''' the gauge library, which draws tick marks from these settings.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            Dim s As CircularGaugeScale = CircularGaugeScale
            Dim size As Single = Math.Min(Width, Height)
            Dim cx As Single = Width / 2.0F + PivotOffsetX * size, cy As Single = Height / 2.0F + PivotOffsetY * size
            Dim r As Single = s.Radius * size
            Using tick As New Pen(s.TickColor), text As New SolidBrush(ForeColor), pointer As New Pen(Color.Red, 2)
                e.Graphics.DrawArc(tick, cx - r, cy - r, 2 * r, 2 * r, s.StartAngle, s.SweepAngle)
                For Each m As CircularGaugeCalibrationMark In s.CalibrationMarks
                    Dim a As Double = AngleOf(m.Value) * Math.PI / 180, d As Single = r * (1 - m.Distance)
                    e.Graphics.DrawString(m.Text, Font, text, cx + d * CSng(Math.Cos(a)), cy + d * CSng(Math.Sin(a)))
                Next
                Dim p As Double = AngleOf(m_Value) * Math.PI / 180
                e.Graphics.DrawLine(pointer, cx, cy, cx + r * PointerLength * CSng(Math.Cos(p)), cy + r * PointerLength * CSng(Math.Sin(p)))
                e.Graphics.FillEllipse(Brushes.Silver, cx - PivotRadius * size, cy - PivotRadius * size, 2 * PivotRadius * size, 2 * PivotRadius * size)
            End Using
        End Sub
    End Class

End Namespace
