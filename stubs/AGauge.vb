' Stand-in for the third-party AGauge gauge control, which no package registry serves.
' It carries only the members the form sets and paints a round gauge from them: the base
' arc, the major, inter and minor scale lines, the scale numbers, the labels and the needle.
Imports System.Collections.ObjectModel

Namespace Global.System.Windows.Forms

    Public Enum NeedleType
        Advance
        Simple
    End Enum

    Public Enum AGaugeNeedleColor
        Gray
        Red
        Green
        Blue
        Yellow
        Violet
        Magenta
    End Enum

    Public Class AGaugeLabel
        Public Property Color As Color = SystemColors.WindowText
        Public Property Font As Font = Control.DefaultFont
        Public Property Name As String = ""
        Public Property Position As Point
        Public Property Text As String = ""
    End Class

    Public Class AGauge
        Inherits Control

        Private gaugeValue As Single

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property BaseArcColor As Color = Color.Gray
        Public Property BaseArcRadius As Integer = 80
        Public Property BaseArcStart As Integer = 135
        Public Property BaseArcSweep As Integer = 270
        Public Property BaseArcWidth As Integer = 2
        Public Property Center As New Point(100, 100)
        Public ReadOnly Property GaugeLabels As New Collection(Of AGaugeLabel)
        Public Property MaxValue As Single = 400
        Public Property MinValue As Single = -100
        Public Property NeedleColor1 As AGaugeNeedleColor = AGaugeNeedleColor.Gray
        Public Property NeedleColor2 As Color = Color.DimGray
        Public Property NeedleRadius As Integer = 80
        Public Property NeedleType As NeedleType = NeedleType.Advance
        Public Property NeedleWidth As Integer = 2
        Public Property ScaleLinesInterColor As Color = Color.Black
        Public Property ScaleLinesInterInnerRadius As Integer = 73
        Public Property ScaleLinesInterOuterRadius As Integer = 80
        Public Property ScaleLinesInterWidth As Integer = 1
        Public Property ScaleLinesMajorColor As Color = Color.Black
        Public Property ScaleLinesMajorInnerRadius As Integer = 70
        Public Property ScaleLinesMajorOuterRadius As Integer = 80
        Public Property ScaleLinesMajorStepValue As Single = 50
        Public Property ScaleLinesMajorWidth As Integer = 2
        Public Property ScaleLinesMinorColor As Color = Color.Gray
        Public Property ScaleLinesMinorInnerRadius As Integer = 75
        Public Property ScaleLinesMinorOuterRadius As Integer = 80
        Public Property ScaleLinesMinorTicks As Integer = 9
        Public Property ScaleLinesMinorWidth As Integer = 1
        Public Property ScaleNumbersColor As Color = Color.Black
        Public Property ScaleNumbersFormat As String
        Public Property ScaleNumbersRadius As Integer = 95
        Public Property ScaleNumbersRotation As Integer
        Public Property ScaleNumbersStartScaleLine As Integer
        Public Property ScaleNumbersStepScaleLines As Integer = 1

        ' The value may lie outside MinValue..MaxValue; the needle then rests at the end of the scale.
        Public Property Value As Single
            Get
                Return gaugeValue
            End Get
            Set(ByVal newValue As Single)
                gaugeValue = newValue
                Invalidate()
            End Set
        End Property

        Private Function AngleOf(ByVal scaleValue As Single) As Double
            Dim span As Single = MaxValue - MinValue
            If span <= 0 Then Return BaseArcStart
            Dim fraction As Double = Math.Min(Math.Max((scaleValue - MinValue) / span, 0), 1)
            Return (BaseArcStart + fraction * BaseArcSweep) * Math.PI / 180
        End Function

        Private Function PointAt(ByVal angle As Double, ByVal radius As Single) As PointF
            Return New PointF(CSng(Center.X + radius * Math.Cos(angle)), CSng(Center.Y + radius * Math.Sin(angle)))
        End Function

        Private Sub DrawScaleLine(ByVal g As Graphics, ByVal angle As Double, ByVal lineColor As Color, ByVal width As Integer, ByVal inner As Integer, ByVal outer As Integer)
            Using linePen As New Pen(lineColor, width)
                g.DrawLine(linePen, PointAt(angle, inner), PointAt(angle, outer))
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

            If BaseArcRadius > 0 AndAlso BaseArcSweep <> 0 Then
                Using arcPen As New Pen(BaseArcColor, BaseArcWidth)
                    g.DrawArc(arcPen, Center.X - BaseArcRadius, Center.Y - BaseArcRadius, 2 * BaseArcRadius, 2 * BaseArcRadius, BaseArcStart, BaseArcSweep)
                End Using
            End If

            If ScaleLinesMajorStepValue > 0 AndAlso MaxValue > MinValue Then
                Dim majorCount As Integer = CInt(Math.Floor((MaxValue - MinValue) / ScaleLinesMajorStepValue))
                Dim minorStep As Single = ScaleLinesMajorStepValue / (ScaleLinesMinorTicks + 1)
                Using numberBrush As New SolidBrush(ScaleNumbersColor), numberFormat As New StringFormat()
                    numberFormat.Alignment = StringAlignment.Center
                    numberFormat.LineAlignment = StringAlignment.Center
                    For lineIndex As Integer = 0 To majorCount
                        Dim majorValue As Single = MinValue + lineIndex * ScaleLinesMajorStepValue
                        Dim angle As Double = AngleOf(majorValue)
                        DrawScaleLine(g, angle, ScaleLinesMajorColor, ScaleLinesMajorWidth, ScaleLinesMajorInnerRadius, ScaleLinesMajorOuterRadius)

                        If lineIndex >= ScaleNumbersStartScaleLine AndAlso ScaleNumbersStepScaleLines > 0 AndAlso (lineIndex - ScaleNumbersStartScaleLine) Mod ScaleNumbersStepScaleLines = 0 Then
                            Dim numberText As String = If(ScaleNumbersFormat Is Nothing, majorValue.ToString(), majorValue.ToString(ScaleNumbersFormat))
                            Dim numberPoint As PointF = PointAt(angle, ScaleNumbersRadius)
                            Dim saved As Drawing2D.GraphicsState = g.Save()
                            g.TranslateTransform(numberPoint.X, numberPoint.Y)
                            g.RotateTransform(ScaleNumbersRotation)
                            g.DrawString(numberText, Font, numberBrush, 0, 0, numberFormat)
                            g.Restore(saved)
                        End If

                        If lineIndex < majorCount Then
                            For tick As Integer = 1 To ScaleLinesMinorTicks
                                Dim tickAngle As Double = AngleOf(majorValue + tick * minorStep)
                                If 2 * tick = ScaleLinesMinorTicks + 1 Then
                                    DrawScaleLine(g, tickAngle, ScaleLinesInterColor, ScaleLinesInterWidth, ScaleLinesInterInnerRadius, ScaleLinesInterOuterRadius)
                                Else
                                    DrawScaleLine(g, tickAngle, ScaleLinesMinorColor, ScaleLinesMinorWidth, ScaleLinesMinorInnerRadius, ScaleLinesMinorOuterRadius)
                                End If
                            Next
                        End If
                    Next
                End Using
            End If

            For Each gaugeLabel As AGaugeLabel In GaugeLabels
                Using labelBrush As New SolidBrush(gaugeLabel.Color)
                    g.DrawString(gaugeLabel.Text, gaugeLabel.Font, labelBrush, gaugeLabel.Position)
                End Using
            Next

            Dim needleAngle As Double = AngleOf(Value)
            Dim needleTip As PointF = PointAt(needleAngle, NeedleRadius)
            If NeedleType = NeedleType.Simple Then
                Using needlePen As New Pen(NeedleColor2, NeedleWidth)
                    g.DrawLine(needlePen, New PointF(Center.X, Center.Y), needleTip)
                End Using
            Else
                Dim halfWidth As Single = 2 * NeedleWidth
                Dim needle() As PointF = {needleTip, PointAt(needleAngle + Math.PI / 2, halfWidth), PointAt(needleAngle + Math.PI, halfWidth * 2), PointAt(needleAngle - Math.PI / 2, halfWidth)}
                Using needleBrush As New SolidBrush(Color.FromName(NeedleColor1.ToString())), hubBrush As New SolidBrush(NeedleColor2)
                    g.FillPolygon(needleBrush, needle)
                    g.FillEllipse(hubBrush, Center.X - halfWidth, Center.Y - halfWidth, 2 * halfWidth, 2 * halfWidth)
                End Using
            End If
        End Sub

    End Class

End Namespace
