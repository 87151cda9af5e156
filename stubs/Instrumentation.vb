' Stand-in for DevComponents.Instrumentation, the gauge controls of a commercial WinForms suite
' that can't be had here: a GaugeControl paints its frame and, for each circular scale, the arc
' and a needle at Pointers(0).Value (0 to 100). PivotPoint is a fraction of the control's width
' and height, Radius a fraction of its smaller side; angles are in degrees, clockwise.

Namespace DevComponents.Instrumentation

    Public Enum NeedlePointerStyle
        Style6
    End Enum

    Public Enum PointerStyle
        Needle
    End Enum

    Public Enum GaugeFrameStyle
        RoundedRectangular
    End Enum

    Public Class GradientFillColor
        Public Property BorderColor As Color
        Public Property BorderWidth As Integer
        Public Property Color1 As Color
        Public Property Color2 As Color
    End Class

    Public Class GaugeLayout
        Public Property Font As Font
        Public Property ScaleOffset As Single
        Public Property Length As Single
        Public Property Width As Single
        Public Property FillColor As New GradientFillColor
    End Class

    ' Labels, tick marks and pins of a scale.
    Public Class GaugeMarker
        Public Property Interval As Double
        Public Property Layout As New GaugeLayout
        Public Property Name As String
        Public Property EndOffset As Single
        Public Property Length As Single
        Public Property ScaleOffset As Single
        Public Property Width As Single
    End Class

    Public Class GaugePointer
        Public Property CapFillColor As New GradientFillColor
        Public Property CapWidth As Single
        Public Property FillColor As New GradientFillColor
        Public Property Name As String
        Public Property NeedleStyle As NeedlePointerStyle
        Public Property ScaleOffset As Single
        Public Property Style As PointerStyle
        Public Property Width As Single
        Public Property Value As Double
    End Class

    Public Class GaugeRange
        Public Property EndValue As Double
        Public Property EndWidth As Single
        Public Property FillColor As New GradientFillColor
        Public Property Name As String
        Public Property ScaleOffset As Single
        Public Property StartValue As Double
        Public Property StartWidth As Single
    End Class

    Public Class GaugeCircularScale
        Public Property Labels As New GaugeMarker
        Public Property MajorTickMarks As New GaugeMarker
        Public Property MinorTickMarks As New GaugeMarker
        Public Property MaxPin As New GaugeMarker
        Public Property MinPin As New GaugeMarker
        Public Property Name As String
        Public Property PivotPoint As PointF
        Public Property Pointers As New List(Of GaugePointer)
        Public Property Radius As Single
        Public Property Ranges As New List(Of GaugeRange)
        Public Property StartAngle As Single
        Public Property SweepAngle As Single
        Public Property Width As Single
    End Class

    Public Class GaugeCircularScaleCollection
        Inherits List(Of GaugeCircularScale)

        ' The scale with that Name, or Nothing.
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As GaugeCircularScale
            Get
                Return Find(Function(scale) scale.Name = name)
            End Get
        End Property
    End Class

    Public Class GaugeFrame
        Public Property AddGlassEffect As Boolean
        Public Property BackColor As New GradientFillColor
        Public Property FrameColor As New GradientFillColor
        Public Property RoundRectangleArc As Single
        Public Property Style As GaugeFrameStyle
    End Class

    Public Class GaugeControl
        Inherits Control
        Implements ISupportInitialize

        Private updates As Integer
        Public Property CircularScales As New GaugeCircularScaleCollection
        Public Property Frame As New GaugeFrame
        ''' <summary>
        ''' The key is stored and never checked in this stub.
        ''' </summary>
        Public Property LicenseKey As String

        ' Painting waits until each BeginUpdate has its EndUpdate.
        Public Sub BeginUpdate()
            updates += 1
        End Sub

        Public Sub EndUpdate()
            updates -= 1
            If updates = 0 Then Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' This stub paints only a flat frame, each scale's arc and one needle; ranges, tick marks,
        ''' labels, pins, the glass effect and the frame style are ignored, which the DotNetBar
        ''' gauge draws. The needle maps Value 0 to 100 onto the sweep, e.g. StartAngle 135,
        ''' SweepAngle 270 and Value 50 put it at 270°, straight up.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If updates > 0 Then Return
            Dim face As New Rectangle(0, 0, Width - 1, Height - 1)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Using back As New LinearGradientBrush(face, Frame.BackColor.Color1, Frame.BackColor.Color2, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(back, face)
            End Using
            Using border As New Pen(Frame.FrameColor.Color2)
                e.Graphics.DrawRectangle(border, face)
            End Using
            For Each scale As GaugeCircularScale In CircularScales
                Dim radius As Single = scale.Radius * Math.Min(Width, Height)
                Dim pivotX As Single = scale.PivotPoint.X * Width
                Dim pivotY As Single = scale.PivotPoint.Y * Height
                e.Graphics.DrawArc(Pens.DimGray, pivotX - radius, pivotY - radius, 2 * radius, 2 * radius, scale.StartAngle, scale.SweepAngle)
                Dim angle As Double = (scale.StartAngle + scale.SweepAngle * scale.Pointers(0).Value / 100) * Math.PI / 180
                e.Graphics.DrawLine(Pens.Black, pivotX, pivotY, CSng(pivotX + radius * Math.Cos(angle)), CSng(pivotY + radius * Math.Sin(angle)))
            Next
        End Sub
    End Class

End Namespace
