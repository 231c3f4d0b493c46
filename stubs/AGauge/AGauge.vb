' Stand-in for the analog gauge control (AGauge) of frmAnalogInput: a dial with coloured ranges,
' scale lines and a needle at Value between MinValue and MaxValue. Written from its callers.
Namespace System.Windows.Forms

    ''' <summary>
    ''' This stub's needle colour enum has only Gray and Yellow, while the real AGauge's
    ''' AGaugeNeedleColor also offers Red, Green, Blue, Violet and Magenta.
    ''' </summary>
    Public Enum AGaugeNeedleColor
        Gray
        Yellow
    End Enum

    ''' <summary>A coloured band of the dial from StartValue to EndValue, between two radii.</summary>
    Public Class AGaugeRange
        Public Color As Color
        Public StartValue, EndValue As Single
        Public InnerRadius, OuterRadius As Integer

        Public Sub New(ByVal color As Color, ByVal startValue As Single, ByVal endValue As Single, ByVal innerRadius As Integer, ByVal outerRadius As Integer)
            Me.Color = color : Me.StartValue = startValue : Me.EndValue = endValue
            Me.InnerRadius = innerRadius : Me.OuterRadius = outerRadius
        End Sub
    End Class

    Public Class AGauge
        Inherits Control

        ' The scale sweeps 270 degrees clockwise from the lower left (135 degrees, screen angles).
        Private Const StartAngle As Single = 135, Sweep As Single = 270
        Private mValue, mMin As Single, mMax As Single = 100
        Public ScaleLinesMajorStepValue As Single = 10
        Public ScaleLinesMinorTicks As Integer = 9
        Public NeedleColor1 As AGaugeNeedleColor
        Public NeedleColor2 As Color = Color.DimGray
        Public Center As New Point(100, 100)
        Public ReadOnly GaugeRanges As New List(Of AGaugeRange)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Value As Single
            Get
                Return mValue
            End Get
            Set(ByVal v As Single)
                mValue = v : Invalidate()
            End Set
        End Property

        Public Property MinValue As Single
            Get
                Return mMin
            End Get
            Set(ByVal v As Single)
                mMin = v : Invalidate()
            End Set
        End Property

        Public Property MaxValue As Single
            Get
                Return mMax
            End Get
            Set(ByVal v As Single)
                mMax = v : Invalidate()
            End Set
        End Property

        ''' <summary>Screen angle in degrees of a value, clamped to the scale.</summary>
        Private Function AngleOf(ByVal v As Single) As Single
            If mMax <= mMin Then Return StartAngle
            ' The arc here always starts at 135 degrees and sweeps 270, unlike the real AGauge,
            ' where these come from its settable BaseArcStart and BaseArcSweep properties.
            Return StartAngle + Sweep * (Math.Min(Math.Max(v, mMin), mMax) - mMin) / (mMax - mMin)
        End Function

        Private Function PointAt(ByVal angle As Single, ByVal radius As Single) As PointF
            Dim a = angle * Math.PI / 180
            Return New PointF(CSng(Center.X + radius * Math.Cos(a)), CSng(Center.Y + radius * Math.Sin(a)))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.Clear(BackColor)
            For Each r In GaugeRanges
                Dim a0 = AngleOf(r.StartValue), a1 = AngleOf(r.EndValue)
                If a1 <= a0 OrElse r.OuterRadius <= r.InnerRadius Then Continue For
                Using p As New GraphicsPath, b As New SolidBrush(r.Color)
                    p.AddArc(Center.X - r.OuterRadius, Center.Y - r.OuterRadius, 2 * r.OuterRadius, 2 * r.OuterRadius, a0, a1 - a0)
                    If r.InnerRadius > 0 Then
                        p.AddArc(Center.X - r.InnerRadius, Center.Y - r.InnerRadius, 2 * r.InnerRadius, 2 * r.InnerRadius, a1, a0 - a1)
                    Else
                        p.AddLine(PointAt(a1, r.OuterRadius), Center)
                    End If
                    p.CloseFigure()
                    g.FillPath(b, p)
                End Using
            Next
            ' Scale lines: a long line and a label at each major step, ScaleLinesMinorTicks short
            ' lines between two major ones.
            Dim stepV = ScaleLinesMajorStepValue
            If stepV > 0 AndAlso mMax > mMin Then
                Dim minorStep = stepV / (ScaleLinesMinorTicks + 1)
                Dim i = 0
                Using pen As New Pen(ForeColor), br As New SolidBrush(ForeColor), sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    Do
                        Dim v = mMin + i * minorStep
                        If v > mMax + minorStep / 1000 Then Exit Do
                        Dim a = AngleOf(v), major = (i Mod (ScaleLinesMinorTicks + 1) = 0)
                        g.DrawLine(pen, PointAt(a, If(major, 62, 70)), PointAt(a, 80))
                        If major Then g.DrawString(v.ToString("0.##"), Font, br, PointAt(a, 50), sf)
                        i += 1
                    Loop
                End Using
            End If
            ' The needle, from the centre to just inside the ranges.
            Dim tip = PointAt(AngleOf(mValue), 72)
            Using pen As New Pen(If(NeedleColor1 = AGaugeNeedleColor.Yellow, Color.Gold, Color.Gray), 3), b As New SolidBrush(NeedleColor2)
                g.DrawLine(pen, Center, tip)
                g.FillEllipse(b, Center.X - 6, Center.Y - 6, 12, 12)
            End Using
        End Sub
    End Class

End Namespace
