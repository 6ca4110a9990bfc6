' Stand-in for the DevExpress XtraGauges suite, which no registry here serves: a GaugeControl that
' paints its digital gauges' Text and its arc and linear scales' Value. Only the members the program uses.
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Win.Base

Namespace DevExpress.XtraGauges.Base

    Public Interface IGauge
        Sub Paint(g As Graphics)
    End Interface

End Namespace

Namespace DevExpress.XtraGauges.Core.Base

    Public Interface IScale
        Property Value As Single
        Property MinValue As Single
        Property MaxValue As Single
    End Interface

End Namespace

Namespace DevExpress.XtraGauges.Win.Base

    ''' <summary>A gauge part; repaints its gauge's control when it changes.</summary>
    Public Class GaugeElement
        Inherits System.ComponentModel.Component
        Friend Gauge As GaugeBase
        Public Property Name As String

        Protected Sub Changed()
            If Gauge IsNot Nothing Then Gauge.Invalidate()
        End Sub
    End Class

    Public MustInherit Class GaugeBase
        Inherits System.ComponentModel.Component
        Implements DevExpress.XtraGauges.Base.IGauge

        Friend Control As Control
        Public Property Bounds As Rectangle
        Public Property Name As String

        Friend Sub Invalidate()
            If Control IsNot Nothing Then Control.Invalidate()
        End Sub

        Protected Sub Adopt(element As GaugeElement)
            element.Gauge = Me
            Invalidate()
        End Sub

        Public MustOverride Sub Paint(g As Graphics) Implements DevExpress.XtraGauges.Base.IGauge.Paint
    End Class

    ''' <summary>A scale with a value kept within its range.</summary>
    Public Class ScaleElement
        Inherits GaugeElement
        Implements IScale

        Private mValue As Single
        Public Property MinValue As Single = 0 Implements IScale.MinValue
        Public Property MaxValue As Single = 100 Implements IScale.MaxValue
        Public Property MajorTickCount As Integer = 5

        Public Property Value As Single Implements IScale.Value
            Get
                Return mValue
            End Get
            Set(value As Single)
                mValue = value
                Changed()
            End Set
        End Property

        Friend ReadOnly Property Fraction As Single
            Get
                If MaxValue = MinValue Then Return 0
                Return Math.Max(0, Math.Min(1, (mValue - MinValue) / (MaxValue - MinValue)))
            End Get
        End Property

        ''' <summary>Where each major tick stands, as a share of the scale from MinValue (0) to MaxValue (1).</summary>
        Friend Function TickShares() As IEnumerable(Of Single)
            Dim Last As Integer = Math.Max(MajorTickCount, 2) - 1
            Return Enumerable.Range(0, Last + 1).Select(Function(Tick) Tick / CSng(Last))
        End Function

        Friend Function TickText(share As Single) As String
            Return (MinValue + (MaxValue - MinValue) * share).ToString("0.##")
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Core.Model

    Public Class ArcScaleBackgroundLayer
        Inherits GaugeElement
        Public Property ArcScale As Win.Gauges.Circular.ArcScaleComponent
    End Class

    Public Class LinearScaleBackgroundLayer
        Inherits GaugeElement
        Public Property LinearScale As Win.Gauges.Linear.LinearScaleComponent
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win

    ''' <summary>A control that paints each of its gauges in that gauge's Bounds.</summary>
    Public Class GaugeControl
        Inherits Control

        Public ReadOnly Property Gauges As New DevExpress.Utils.OwnedCollection(Of GaugeBase)(AddressOf Adopt)

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For Each Gauge As GaugeBase In Gauges
                Gauge.Paint(e.Graphics)
            Next
        End Sub

        Private Sub Adopt(gauge As GaugeBase)
            gauge.Control = Me
            ' Empty Bounds take the control's size once, when the gauge is added, and do not
            ' follow later resizes, unlike DevExpress, whose GaugeControl lays its gauges out
            ' again as it resizes.
            If gauge.Bounds.IsEmpty Then gauge.Bounds = New Rectangle(Point.Empty, Size)
            Invalidate()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win.Gauges.Digital

    Public Class DigitalBackgroundLayerComponent
        Inherits GaugeElement
    End Class

    ''' <summary>A digital read-out that shows its Text.</summary>
    Public Class DigitalGauge
        Inherits GaugeBase

        Private mText As String = ""
        Public ReadOnly Property BackgroundLayers As New DevExpress.Utils.OwnedCollection(Of DigitalBackgroundLayerComponent)(AddressOf Adopt)
        Public Property DigitCount As Integer = 6
        Public Property ForeColor As Color = Color.LimeGreen

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = value
                Invalidate()
            End Set
        End Property

        Public Overrides Sub Paint(g As Graphics)
            Dim Box As Rectangle = Bounds
            Box.Inflate(-2, -2)
            g.FillRectangle(Brushes.Black, Box)
            ' Text is drawn as right-aligned monospace characters rather than DevExpress's segment
            ' digits, and DigitCount only scales the font: a 200×50 box shrinks to 196×46, giving
            ' min(46×0.55, 196×1.3/6) = 25.3 pixels.
            Dim Size As Single = Math.Max(6, Math.Min(Box.Height * 0.55F, Box.Width * 1.3F / Math.Max(DigitCount, 1)))
            Using TextFont As New Font(FontFamily.GenericMonospace, Size, FontStyle.Bold, GraphicsUnit.Pixel), Format As New StringFormat()
                Format.Alignment = StringAlignment.Far
                Format.LineAlignment = StringAlignment.Center
                Using TextBrush As New SolidBrush(ForeColor)
                    g.DrawString(mText, TextFont, TextBrush, New RectangleF(Box.X, Box.Y, Box.Width - Size / 3, Box.Height), Format)
                End Using
            End Using
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win.Gauges.Circular

    Public Class ArcScaleComponent
        Inherits ScaleElement
        Public Property StartAngle As Single = -225
        Public Property EndAngle As Single = 45
    End Class

    Public Class ArcScaleBackgroundLayerComponent
        Inherits DevExpress.XtraGauges.Core.Model.ArcScaleBackgroundLayer
    End Class

    Public Class ArcScaleNeedleComponent
        Inherits GaugeElement
        Public Property ArcScale As ArcScaleComponent
    End Class

    Public Class ArcScaleSpindleCapComponent
        Inherits GaugeElement
        Public Property ArcScale As ArcScaleComponent
    End Class

    ''' <summary>A dial: the scale's ticks and a needle at its Value.</summary>
    Public Class CircularGauge
        Inherits GaugeBase

        Public ReadOnly Property BackgroundLayers As New DevExpress.Utils.OwnedCollection(Of ArcScaleBackgroundLayerComponent)(AddressOf Adopt)
        Public ReadOnly Property Scales As New DevExpress.Utils.OwnedCollection(Of ArcScaleComponent)(AddressOf Adopt)
        Public ReadOnly Property Needles As New DevExpress.Utils.OwnedCollection(Of ArcScaleNeedleComponent)(AddressOf Adopt)
        Public ReadOnly Property SpindleCaps As New DevExpress.Utils.OwnedCollection(Of ArcScaleSpindleCapComponent)(AddressOf Adopt)

        Public Overrides Sub Paint(g As Graphics)
            ' Only the first scale is drawn, or failing that the first background layer's scale;
            ' DevExpress draws every scale, and here background layers paint nothing themselves.
            Dim Scale As ArcScaleComponent = If(Scales.Count > 0, Scales(0), If(BackgroundLayers.Count > 0, BackgroundLayers(0).ArcScale, Nothing))
            If Scale Is Nothing Then Return
            Dim Side As Integer = Math.Min(Bounds.Width, Bounds.Height) - 8
            Dim Dial As New Rectangle(Bounds.X + (Bounds.Width - Side) \ 2, Bounds.Y + (Bounds.Height - Side) \ 2, Side, Side)
            g.FillEllipse(Brushes.WhiteSmoke, Dial)
            g.DrawEllipse(Pens.DimGray, Dial)
            Dim Center As New PointF(Dial.X + Side / 2.0F, Dial.Y + Side / 2.0F)
            Dim Radius As Single = Side / 2.0F - 6
            Dim Sweep As Single = Scale.EndAngle - Scale.StartAngle
            g.DrawArc(Pens.Black, Center.X - Radius, Center.Y - Radius, Radius * 2, Radius * 2, Scale.StartAngle, Sweep)
            Using TickFont As New Font(FontFamily.GenericSansSerif, Math.Max(6, Side / 16.0F), GraphicsUnit.Pixel), Format As New StringFormat()
                Format.Alignment = StringAlignment.Center
                Format.LineAlignment = StringAlignment.Center
                For Each Share As Single In Scale.TickShares()
                    Dim Angle As Double = (Scale.StartAngle + Sweep * Share) * Math.PI / 180
                    g.DrawLine(Pens.Black, Center.X + CSng(Math.Cos(Angle)) * Radius, Center.Y + CSng(Math.Sin(Angle)) * Radius,
                               Center.X + CSng(Math.Cos(Angle)) * (Radius - 6), Center.Y + CSng(Math.Sin(Angle)) * (Radius - 6))
                    g.DrawString(Scale.TickText(Share), TickFont, Brushes.Black,
                                 Center.X + CSng(Math.Cos(Angle)) * (Radius - 18), Center.Y + CSng(Math.Sin(Angle)) * (Radius - 18), Format)
                Next
            End Using
            ' The needle and spindle cap come from the scale alone, even when Needles and
            ' SpindleCaps are empty, whereas DevExpress shows a needle only for an
            ' ArcScaleNeedleComponent added to the gauge.
            Dim NeedleAngle As Double = (Scale.StartAngle + Sweep * Scale.Fraction) * Math.PI / 180
            Using Needle As New Pen(Color.Firebrick, 3)
                g.DrawLine(Needle, Center.X, Center.Y, Center.X + CSng(Math.Cos(NeedleAngle)) * (Radius - 10), Center.Y + CSng(Math.Sin(NeedleAngle)) * (Radius - 10))
            End Using
            g.FillEllipse(Brushes.DimGray, Center.X - 5, Center.Y - 5, 10, 10)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGauges.Win.Gauges.Linear

    Public Class LinearScaleComponent
        Inherits ScaleElement
    End Class

    Public Class LinearScaleBackgroundLayerComponent
        Inherits DevExpress.XtraGauges.Core.Model.LinearScaleBackgroundLayer
    End Class

    Public Class LinearScaleLevelComponent
        Inherits GaugeElement
        Public Property LinearScale As LinearScaleComponent
    End Class

    ''' <summary>A vertical bar filled up to the scale's Value, with its range's ticks.</summary>
    Public Class LinearGauge
        Inherits GaugeBase

        Public ReadOnly Property BackgroundLayers As New DevExpress.Utils.OwnedCollection(Of LinearScaleBackgroundLayerComponent)(AddressOf Adopt)
        Public ReadOnly Property Scales As New DevExpress.Utils.OwnedCollection(Of LinearScaleComponent)(AddressOf Adopt)
        Public ReadOnly Property Levels As New DevExpress.Utils.OwnedCollection(Of LinearScaleLevelComponent)(AddressOf Adopt)

        Public Overrides Sub Paint(g As Graphics)
            Dim Scale As LinearScaleComponent = If(Scales.Count > 0, Scales(0), If(BackgroundLayers.Count > 0, BackgroundLayers(0).LinearScale, Nothing))
            If Scale Is Nothing Then Return
            Dim Tube As New Rectangle(Bounds.X + Bounds.Width \ 2 - 6, Bounds.Y + 10, 12, Bounds.Height - 20)
            g.FillRectangle(Brushes.WhiteSmoke, Tube)
            ' The red fill is drawn whether or not Levels holds anything, unlike DevExpress, where
            ' the level bar comes from a LinearScaleLevelComponent.
            Dim Filled As Integer = CInt(Tube.Height * Scale.Fraction)
            g.FillRectangle(Brushes.Red, Tube.X, Tube.Bottom - Filled, Tube.Width, Filled)
            g.DrawRectangle(Pens.DimGray, Tube)
            Using TickFont As New Font(FontFamily.GenericSansSerif, 9, GraphicsUnit.Pixel)
                For Each Share As Single In Scale.TickShares()
                    Dim Y As Single = Tube.Bottom - Tube.Height * Share
                    g.DrawLine(Pens.Black, Tube.Right, Y, Tube.Right + 5, Y)
                    g.DrawString(Scale.TickText(Share), TickFont, Brushes.Black, Tube.Right + 7, Y - 5)
                Next
            End Using
        End Sub
    End Class

End Namespace
