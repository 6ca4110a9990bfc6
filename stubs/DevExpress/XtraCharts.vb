' Stand-in for the DevExpress XtraCharts ChartControl, which no registry here serves. It binds each
' series' points from its DataSource rows, draws the titles, the axes (a primary Y axis and any
' secondary ones), each series as a line, moving-average indicators and constant lines, maps mouse
' points back to X values, zooms with Ctrl+Plus / Ctrl+Minus and shows a print preview.
' Only the members the program uses.
Imports System.Drawing.Printing

Namespace DevExpress.XtraCharts

    ''' <summary>
    ''' Setters for text, visibility, colors, axis values and chart lists call ChartElement.Changed,
    ''' whose shared event makes each ChartControl invalidate itself, so those parts need no link
    ''' back to their chart. A series builds its points lazily from its DataTable and caches them
    ''' until the row count changes or ClearPoints runs. Painting, printing and PointToDiagram all
    ''' go through PlotArea and XRange, whose zoomed window is kept in the X axis's ZoomMin and
    ''' ZoomMax. DrawChart then scales each series and its indicators by the YRange of the axis that
    ''' AxisOf picks for it.
    ''' </summary>
    Public Enum ViewType
        Line
        SwiftPlot
    End Enum

    Public Enum ScaleType
        Qualitative
        Numerical
        DateTime
    End Enum

    Public Enum ConstantLineTitleAlignment
        Near
        Far
    End Enum

    Public Enum ChartTitleDockStyle
        Top
        Bottom
        Left
        Right
    End Enum

    ''' <summary>Tells every chart to repaint when one of its parts changes.</summary>
    Public Class ChartElement
        ''' <summary>
        ''' One static event is shared by all charts, so a change to any element repaints each
        ''' ChartControl that has a handle, unlike DevExpress, where an element's change redraws
        ''' only the chart that holds it.
        ''' </summary>
        Friend Shared Event AnyChanged()

        Friend Shared Sub Changed()
            RaiseEvent AnyChanged()
        End Sub
    End Class

    Public Class ChartList(Of T)
        Inherits DevExpress.Utils.OwnedCollection(Of T)

        Public Sub New()
            MyBase.New(Sub(Item) ChartElement.Changed())
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            ChartElement.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            ChartElement.Changed()
        End Sub
    End Class

    Public Class TitleBase
        Private mText As String = ""
        Public Property Visible As Boolean = True
        Public Property Alignment As StringAlignment = StringAlignment.Center
        Public Property TextColor As Color = Color.DimGray
        Public Property Antialiasing As Boolean
        Public Property Font As New Font("Tahoma", 10.0!)

        Public Property Text As String
            Get
                Return mText
            End Get
            Set(value As String)
                mText = value
                ChartElement.Changed()
            End Set
        End Property
    End Class

    Public Class ChartTitle
        Inherits TitleBase
        ''' <summary>
        ''' Dock is stored but never read: DrawChart stacks every visible title at the top, whereas
        ''' DevExpress places a title on the side that Dock names.
        ''' </summary>
        Public Property Dock As ChartTitleDockStyle = ChartTitleDockStyle.Top
        Public Property Indent As Integer = 5

        Public Sub New()
            Font = New Font("Tahoma", 14.0!)
        End Sub
    End Class

    Public Class AxisTitle
        Inherits TitleBase

        Public Sub New()
            Visible = False
        End Sub
    End Class

    Public Class ConstantLineTitle
        Inherits TitleBase
        Public Shadows Property Alignment As ConstantLineTitleAlignment = ConstantLineTitleAlignment.Near
    End Class

    Public Class Legend
        Private mVisible As Boolean = True

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                ChartElement.Changed()
            End Set
        End Property
    End Class

    Public Class ConstantLine
        Private mAxisValue As Double
        Private mVisible As Boolean = True
        Public Property Name As String
        Public Property Color As Color = Color.Black
        ''' <summary>
        ''' Stored but never read: the legend here lists only series, while DevExpress also lists
        ''' the constant lines that set this.
        ''' </summary>
        Public Property ShowInLegend As Boolean = True
        Public ReadOnly Property Title As New ConstantLineTitle()

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
            Title.Text = name
        End Sub

        Public Property AxisValue As Object
            Get
                Return mAxisValue
            End Get
            Set(value As Object)
                ' Converting to Double means a DateTime or non-numeric text value throws here,
                ' unlike DevExpress, which takes such values on date-time and qualitative axes.
                mAxisValue = Convert.ToDouble(value)
                ChartElement.Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                ChartElement.Changed()
            End Set
        End Property
    End Class

    Public Class ScrollingRange
        Public Property Auto As Boolean = True
    End Class

    Public Class AxisRange
        Friend Axis As Axis2D
        Public ReadOnly Property ScrollingRange As New ScrollingRange()

        ''' <summary>True shows the whole range again (it ends a zoom).</summary>
        Public Property Auto As Boolean
            Get
                Return Axis.ZoomMin Is Nothing
            End Get
            Set(value As Boolean)
                If value Then
                    Axis.ZoomMin = Nothing
                    Axis.ZoomMax = Nothing
                    ChartElement.Changed()
                End If
            End Set
        End Property
    End Class

    Public Class Axis2D
        Public Property Name As String
        Public Property Visible As Boolean = True
        Public Property Color As Color = Color.DimGray
        Public ReadOnly Property Title As New AxisTitle()
        Public ReadOnly Property ConstantLines As New ChartList(Of ConstantLine)
        Public ReadOnly Property Range As New AxisRange()
        Friend ZoomMin As Double?
        Friend ZoomMax As Double?

        Public Sub New()
            Range.Axis = Me
        End Sub
    End Class

    Public Class Axis
        Inherits Axis2D
    End Class

    Public Class SwiftPlotDiagramSecondaryAxisY
        Inherits Axis

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class DiagramCoordinates
        Public Property IsEmpty As Boolean = True
        Public Property NumericalArgument As Double
    End Class

    Public MustInherit Class Diagram
        Friend Chart As ChartControl
    End Class

    ''' <summary>A two-axis diagram with any secondary Y axes.</summary>
    Public Class XYDiagram2D
        Inherits Diagram
        Public ReadOnly Property AxisX As New Axis()
        Public ReadOnly Property AxisY As New Axis()
        Public ReadOnly Property SecondaryAxesY As New ChartList(Of SwiftPlotDiagramSecondaryAxisY)

        ''' <summary>The X value under a point of the plot area; empty outside it.</summary>
        Public Function PointToDiagram(p As Point) As DiagramCoordinates
            Dim Result As New DiagramCoordinates()
            If Chart Is Nothing Then Return Result
            Dim Plot As Rectangle = Chart.PlotArea(Chart.ClientRectangle)
            If Not Plot.Contains(p) OrElse Plot.Width <= 0 Then Return Result
            Dim XRange As Double() = Chart.XRange()
            Result.NumericalArgument = XRange(0) + (p.X - Plot.Left) / CDbl(Plot.Width) * (XRange(1) - XRange(0))
            Result.IsEmpty = False
            Return Result
        End Function
    End Class

    Public Class XYDiagram
        Inherits XYDiagram2D
    End Class

    Public Class SwiftPlotDiagram
        Inherits XYDiagram2D
    End Class

    Public Class LineStyle
        Public Property Thickness As Integer = 1
    End Class

    Public MustInherit Class Indicator
        Friend Owner As Series
        Public Property Color As Color = Color.Black
        Public ReadOnly Property LineStyle As New LineStyle()

        ''' <summary>The indicator's line over its series' points.</summary>
        Public ReadOnly Property Points As List(Of SeriesPoint)
            Get
                If Owner Is Nothing Then Return New List(Of SeriesPoint)
                Return Calculate(Owner.Points)
            End Get
        End Property

        Friend MustOverride Function Calculate(source As IList(Of SeriesPoint)) As List(Of SeriesPoint)
    End Class

    ''' <summary>The mean of the last PointsCount values, from the PointsCount-th point on.</summary>
    Public Class SimpleMovingAverage
        Inherits Indicator
        Public Property PointsCount As Integer = 5

        Friend Overrides Function Calculate(source As IList(Of SeriesPoint)) As List(Of SeriesPoint)
            Dim Result As New List(Of SeriesPoint)
            Dim Sum As Double = 0
            For Index As Integer = 0 To source.Count - 1
                Sum += source(Index).Values(0)
                If Index >= PointsCount Then Sum -= source(Index - PointsCount).Values(0)
                If Index >= PointsCount - 1 Then Result.Add(New SeriesPoint(source(Index).NumericalArgument, Sum / PointsCount))
            Next
            Return Result
        End Function
    End Class

    ''' <summary>The simple moving average of the simple moving average.</summary>
    Public Class TriangularMovingAverage
        Inherits SimpleMovingAverage

        Friend Overrides Function Calculate(source As IList(Of SeriesPoint)) As List(Of SeriesPoint)
            Return MyBase.Calculate(MyBase.Calculate(source))
        End Function
    End Class

    Public Class IndicatorCollection
        Inherits ChartList(Of Indicator)
        Friend Owner As Series

        Protected Overrides Sub InsertItem(index As Integer, item As Indicator)
            item.Owner = Owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class SeriesViewBase
        Private mColor As Color = Color.Empty
        Friend Owner As Series

        Public Property Color As Color
            Get
                Return mColor
            End Get
            Set(value As Color)
                mColor = value
                ChartElement.Changed()
            End Set
        End Property
    End Class

    Public Class LineMarkerOptions
        Public Property Visible As Boolean = True
    End Class

    Public Class SwiftPlotSeriesView
        Inherits SeriesViewBase
        Private mAxisY As Axis
        Public ReadOnly Property Indicators As New IndicatorCollection()

        ''' <summary>The Y axis the series is drawn on; Nothing is the diagram's primary axis.</summary>
        Public Property AxisY As Axis
            Get
                Return mAxisY
            End Get
            Set(value As Axis)
                mAxisY = value
                ChartElement.Changed()
            End Set
        End Property
    End Class

    Public Class LineSeriesView
        Inherits SwiftPlotSeriesView
        Public ReadOnly Property LineMarkerOptions As New LineMarkerOptions()
    End Class

    Public Class SeriesLabel
        Public Property Visible As Boolean = True
    End Class

    Public Class SeriesPoint
        Public ReadOnly Property NumericalArgument As Double
        Public ReadOnly Property Values As Double()

        Public Sub New(argument As Double, ParamArray values As Double())
            NumericalArgument = argument
            Me.Values = values
        End Sub

        Public ReadOnly Property Argument As String
            Get
                Return NumericalArgument.ToString()
            End Get
        End Property
    End Class

    ''' <summary>Value member names; AddRange sets them from the first.</summary>
    Public Class DataMemberCollection
        Inherits List(Of String)

        Public Shadows Sub AddRange(members As String())
            Clear()
            MyBase.AddRange(members)
            ChartElement.Changed()
        End Sub
    End Class

    Public Class Series
        Private mDataSource As Object
        Private mLegendText As String
        Private CachedPoints As List(Of SeriesPoint)
        Private CachedRows As Integer = -1

        Public Property Name As String
        Public Property ArgumentScaleType As ScaleType
        Public Property ValueScaleType As ScaleType
        Public Property ArgumentDataMember As String
        Public ReadOnly Property ValueDataMembers As New DataMemberCollection()
        Public ReadOnly Property Label As New SeriesLabel()
        Public ReadOnly Property View As SwiftPlotSeriesView

        Public Sub New(name As String, viewType As ViewType)
            Me.Name = name
            View = If(viewType = ViewType.Line, New LineSeriesView(), New SwiftPlotSeriesView())
            View.Owner = Me
            View.Indicators.Owner = Me
        End Sub

        Public Property LegendText As String
            Get
                Return If(mLegendText, Name)
            End Get
            Set(value As String)
                mLegendText = value
                ChartElement.Changed()
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(value As Object)
                mDataSource = value
                ClearPoints()
            End Set
        End Property

        Friend Sub ClearPoints()
            CachedPoints = Nothing
            ChartElement.Changed()
        End Sub

        ''' <summary>One point per DataSource row: ArgumentDataMember, then the ValueDataMembers.</summary>
        Public ReadOnly Property Points As IList(Of SeriesPoint)
            Get
                ' Only a DataTable source yields points here; any other DataSource gives none,
                ' whereas DevExpress also binds lists and views. The cache is keyed on the row
                ' count alone, so edits to existing rows stay unseen until RefreshData or a new
                ' DataSource clears it.
                Dim Table As DataTable = TryCast(mDataSource, DataTable)
                Dim Rows As Integer = If(Table Is Nothing, 0, Table.Rows.Count)
                If CachedPoints Is Nothing OrElse CachedRows <> Rows Then
                    CachedPoints = New List(Of SeriesPoint)
                    CachedRows = Rows
                    If Table IsNot Nothing AndAlso Not String.IsNullOrEmpty(ArgumentDataMember) AndAlso ValueDataMembers.Count > 0 Then
                        For Each Row As DataRow In Table.Rows
                            If Row.RowState = DataRowState.Deleted OrElse IsDBNull(Row(ArgumentDataMember)) Then Continue For
                            Dim Values(ValueDataMembers.Count - 1) As Double
                            For Index As Integer = 0 To ValueDataMembers.Count - 1
                                Values(Index) = If(IsDBNull(Row(ValueDataMembers(Index))), Double.NaN, Convert.ToDouble(Row(ValueDataMembers(Index))))
                            Next
                            CachedPoints.Add(New SeriesPoint(Convert.ToDouble(Row(ArgumentDataMember)), Values))
                        Next
                    End If
                End If
                Return CachedPoints.AsReadOnly()
            End Get
        End Property

        Private Shared Function IsDBNull(value As Object) As Boolean
            Return value Is Nothing OrElse TypeOf value Is DBNull
        End Function
    End Class

    Public Class SeriesCollection
        Inherits ChartList(Of Series)
        Friend Chart As ChartControl

        Default Public Overloads ReadOnly Property Item(name As String) As Series
            Get
                For Each Each1 As Series In Me
                    If Each1.Name = name Then Return Each1
                Next
                Return Nothing
            End Get
        End Property

        ''' <summary>Adding a series that is already shown leaves it in place.</summary>
        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            If Contains(item) Then Return
            MyBase.InsertItem(index, item)
            If Chart.Diagram Is Nothing Then
                Chart.Diagram = If(TypeOf item.View Is LineSeriesView, CType(New XYDiagram(), Diagram), New SwiftPlotDiagram())
            End If
        End Sub
    End Class

    Public Class ChartOptionsPrint
        Public Property SizeMode As Printing.PrintSizeMode
    End Class

    Public Class ChartControl
        Inherits Control

        Private mDiagram As Diagram
        Private Shared ReadOnly Palette As Color() = {Color.SteelBlue, Color.OrangeRed, Color.SeaGreen, Color.Goldenrod, Color.MediumOrchid}

        Public ReadOnly Property Series As New SeriesCollection()
        Public ReadOnly Property Titles As New ChartList(Of ChartTitle)
        Public ReadOnly Property Legend As New Legend()
        Public ReadOnly Property OptionsPrint As New ChartOptionsPrint()
        ''' <summary>
        ''' Always True in this stub, whereas DevExpress reports whether its printing library can be
        ''' loaded.
        ''' </summary>
        Public ReadOnly Property IsPrintingAvailable As Boolean = True

        Public Sub New()
            Series.Chart = Me
            DoubleBuffered = True
            BackColor = Color.White
            SetStyle(ControlStyles.Selectable, True)
            AddHandler ChartElement.AnyChanged, AddressOf ElementChanged
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            RemoveHandler ChartElement.AnyChanged, AddressOf ElementChanged
            MyBase.Dispose(disposing)
        End Sub

        Private Sub ElementChanged()
            If IsHandleCreated AndAlso Not IsDisposed Then Invalidate()
        End Sub

        Public Property Diagram As Diagram
            Get
                Return mDiagram
            End Get
            Set(value As Diagram)
                mDiagram = value
                If value IsNot Nothing Then value.Chart = Me
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property XY As XYDiagram2D
            Get
                Return TryCast(mDiagram, XYDiagram2D)
            End Get
        End Property

        ''' <summary>Rebinds every series from its data source.</summary>
        Public Sub RefreshData()
            For Each Each1 As Series In Series
                Each1.ClearPoints()
            Next
            Invalidate()
        End Sub

        Private Function AxisOf(s As Series) As Axis
            If s.View.AxisY Is Nothing OrElse XY Is Nothing OrElse Not XY.SecondaryAxesY.Contains(TryCast(s.View.AxisY, SwiftPlotDiagramSecondaryAxisY)) Then Return XY.AxisY
            Return s.View.AxisY
        End Function

        Private Function ColorOf(s As Series) As Color
            If Not s.View.Color.IsEmpty Then Return s.View.Color
            Return Palette(Math.Max(0, Series.IndexOf(s)) Mod Palette.Length)
        End Function

        ''' <summary>The X range shown: the data's, or the zoomed part of it.</summary>
        Friend Function XRange() As Double()
            Dim Low As Double = Double.MaxValue, High As Double = Double.MinValue
            For Each Each1 As Series In Series
                For Each P As SeriesPoint In Each1.Points
                    Low = Math.Min(Low, P.NumericalArgument)
                    High = Math.Max(High, P.NumericalArgument)
                Next
            Next
            If Low > High Then Low = 0 : High = 1
            If High = Low Then High = Low + 1
            If XY IsNot Nothing AndAlso XY.AxisX.ZoomMin.HasValue Then Return {XY.AxisX.ZoomMin.Value, XY.AxisX.ZoomMax.Value, Low, High}
            Return {Low, High, Low, High}
        End Function

        Private Function YRange(axis As Axis) As Double()
            Dim Low As Double = Double.MaxValue, High As Double = Double.MinValue
            For Each Each1 As Series In Series
                If AxisOf(Each1) IsNot axis Then Continue For
                Dim Lines As New List(Of IList(Of SeriesPoint)) From {Each1.Points}
                For Each Smooth As Indicator In Each1.View.Indicators
                    Lines.Add(Smooth.Points)
                Next
                For Each Line As IList(Of SeriesPoint) In Lines
                    For Each P As SeriesPoint In Line
                        If Double.IsNaN(P.Values(0)) Then Continue For
                        Low = Math.Min(Low, P.Values(0))
                        High = Math.Max(High, P.Values(0))
                    Next
                Next
            Next
            If Low > High Then Low = 0 : High = 1
            If High = Low Then Low -= 1 : High += 1
            Dim Pad As Double = (High - Low) * 0.05
            Return {Low - Pad, High + Pad}
        End Function

        Private Function TitleHeight() As Integer
            Dim Height As Integer = 0
            For Each Title As ChartTitle In Titles
                If Title.Visible Then Height += Title.Font.Height + Title.Indent
            Next
            Return Height
        End Function

        ''' <summary>The plot area inside bounds, left of the secondary axes and above the X axis.</summary>
        Friend Function PlotArea(bounds As Rectangle) As Rectangle
            Dim Left As Integer = 60, Right As Integer = 15, Bottom As Integer = 30
            If XY IsNot Nothing Then
                If XY.AxisY.Title.Visible Then Left += 22
                If XY.AxisX.Title.Visible Then Bottom += 22
                Right += 60 * XY.SecondaryAxesY.Count
            End If
            Dim Top As Integer = TitleHeight() + 10
            Return New Rectangle(bounds.X + Left, bounds.Y + Top, Math.Max(1, bounds.Width - Left - Right), Math.Max(1, bounds.Height - Top - Bottom))
        End Function

        Private Shared Function NiceStep(span As Double) As Double
            Dim Raw As Double = span / 6
            Dim Power As Double = Math.Pow(10, Math.Floor(Math.Log10(Raw)))
            For Each Factor As Double In {1, 2, 5, 10}
                If Power * Factor >= Raw Then Return Power * Factor
            Next
            Return Power * 10
        End Function

        ''' <summary>Draws the whole chart into bounds.</summary>
        Friend Sub DrawChart(g As Graphics, bounds As Rectangle)
            g.FillRectangle(Brushes.White, bounds)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim Y As Integer = bounds.Y + 5
            For Each Title As ChartTitle In Titles
                If Not Title.Visible Then Continue For
                Using Brush As New SolidBrush(Title.TextColor), Format As New StringFormat With {.Alignment = Title.Alignment}
                    g.DrawString(Title.Text, Title.Font, Brush, New RectangleF(bounds.X, Y, bounds.Width, Title.Font.Height + 2), Format)
                End Using
                Y += Title.Font.Height + Title.Indent
            Next
            If XY Is Nothing Then Return
            Dim Plot As Rectangle = PlotArea(bounds)
            Dim XR As Double() = XRange()
            g.DrawRectangle(Pens.Gray, Plot)
            Dim Clip As Region = g.Clip

            ' X axis ticks and grid
            Dim XStep As Double = NiceStep(XR(1) - XR(0))
            Dim XTick As Double = Math.Ceiling(XR(0) / XStep) * XStep
            While XTick <= XR(1) + XStep / 1000
                Dim PX As Single = CSng(Plot.Left + (XTick - XR(0)) / (XR(1) - XR(0)) * Plot.Width)
                g.DrawLine(Pens.Gainsboro, PX, Plot.Top, PX, Plot.Bottom)
                TextRenderer.DrawText(g, XTick.ToString("0.##"), Font, New Point(CInt(PX) - 15, Plot.Bottom + 3), XY.AxisX.Color)
                XTick += XStep
            End While
            DrawAxisTitle(g, XY.AxisX.Title, New RectangleF(Plot.Left, Plot.Bottom + 22, Plot.Width, 20), False)

            ' Y axes: the primary on the left, each secondary on the right
            Dim Axes As New List(Of Axis) From {XY.AxisY}
            Axes.AddRange(XY.SecondaryAxesY)
            Dim Ranges As New Dictionary(Of Axis, Double())
            For Index As Integer = 0 To Axes.Count - 1
                Dim YR As Double() = YRange(Axes(Index))
                Ranges(Axes(Index)) = YR
                Dim AxisX As Integer = If(Index = 0, Plot.Left, Plot.Right + 60 * (Index - 1))
                Using AxisPen As New Pen(Axes(Index).Color)
                    g.DrawLine(AxisPen, AxisX, Plot.Top, AxisX, Plot.Bottom)
                End Using
                Dim YStep As Double = NiceStep(YR(1) - YR(0))
                Dim YTick As Double = Math.Ceiling(YR(0) / YStep) * YStep
                While YTick <= YR(1)
                    Dim PY As Single = CSng(Plot.Bottom - (YTick - YR(0)) / (YR(1) - YR(0)) * Plot.Height)
                    If Index = 0 Then g.DrawLine(Pens.Gainsboro, Plot.Left, PY, Plot.Right, PY)
                    Dim Label As String = YTick.ToString("0.##")
                    Dim LabelX As Integer = If(Index = 0, AxisX - 4 - TextRenderer.MeasureText(Label, Font).Width, AxisX + 4)
                    TextRenderer.DrawText(g, Label, Font, New Point(LabelX, CInt(PY) - 7), Axes(Index).Color)
                    YTick += YStep
                End While
                If Index = 0 Then DrawAxisTitle(g, Axes(0).Title, New RectangleF(bounds.X, Plot.Top, 20, Plot.Height), True)
            Next

            ' Series and their indicators
            g.SetClip(Plot)
            For Each Each1 As Series In Series
                Dim YR As Double() = Ranges(AxisOf(Each1))
                DrawLine(g, Each1.Points, Plot, XR, YR, ColorOf(Each1), 1)
                For Each Smooth As Indicator In Each1.View.Indicators
                    DrawLine(g, Smooth.Points, Plot, XR, YR, Smooth.Color, Smooth.LineStyle.Thickness)
                Next
            Next

            ' Constant lines on the X axis
            For Each Marker As ConstantLine In XY.AxisX.ConstantLines
                If Not Marker.Visible Then Continue For
                Dim PX As Single = CSng(Plot.Left + (CDbl(Marker.AxisValue) - XR(0)) / (XR(1) - XR(0)) * Plot.Width)
                Using MarkerPen As New Pen(Marker.Color)
                    g.DrawLine(MarkerPen, PX, Plot.Top, PX, Plot.Bottom)
                End Using
                Dim TextY As Integer = If(Marker.Title.Alignment = ConstantLineTitleAlignment.Far, Plot.Top + 2, Plot.Bottom - 16)
                TextRenderer.DrawText(g, Marker.Title.Text, Font, New Point(CInt(PX) + 2, TextY), Marker.Color)
            Next
            g.Clip = Clip

            ' Legend
            If Legend.Visible Then
                Dim LegendY As Integer = Plot.Top + 4
                For Each Each1 As Series In Series
                    Dim Width As Integer = TextRenderer.MeasureText(Each1.LegendText, Font).Width
                    Using Brush As New SolidBrush(ColorOf(Each1))
                        g.FillRectangle(Brush, Plot.Right - Width - 24, LegendY + 4, 12, 8)
                    End Using
                    TextRenderer.DrawText(g, Each1.LegendText, Font, New Point(Plot.Right - Width - 8, LegendY), Color.Black)
                    LegendY += Font.Height + 2
                Next
            End If
        End Sub

        Private Sub DrawAxisTitle(g As Graphics, title As AxisTitle, area As RectangleF, vertical As Boolean)
            If Not title.Visible Then Return
            Using Brush As New SolidBrush(title.TextColor), Format As New StringFormat With {.Alignment = title.Alignment, .LineAlignment = StringAlignment.Center}
                If vertical Then
                    Dim State As Drawing2D.GraphicsState = g.Save()
                    g.TranslateTransform(area.Left + area.Width / 2, area.Top + area.Height / 2)
                    g.RotateTransform(-90)
                    g.DrawString(title.Text, title.Font, Brush, New RectangleF(-area.Height / 2, -area.Width / 2, area.Height, area.Width), Format)
                    g.Restore(State)
                Else
                    g.DrawString(title.Text, title.Font, Brush, area, Format)
                End If
            End Using
        End Sub

        Private Shared Sub DrawLine(g As Graphics, line As IList(Of SeriesPoint), plot As Rectangle, xr As Double(), yr As Double(), color As Color, thickness As Integer)
            Dim Corners As New List(Of PointF)
            For Each P As SeriesPoint In line
                If Double.IsNaN(P.Values(0)) Then Continue For
                Corners.Add(New PointF(CSng(plot.Left + (P.NumericalArgument - xr(0)) / (xr(1) - xr(0)) * plot.Width),
                                       CSng(plot.Bottom - (P.Values(0) - yr(0)) / (yr(1) - yr(0)) * plot.Height)))
            Next
            If Corners.Count < 2 Then Return
            Using LinePen As New Pen(color, thickness)
                g.DrawLines(LinePen, Corners.ToArray())
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            DrawChart(e.Graphics, ClientRectangle)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Focus()
            MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>Ctrl+Plus halves the X range shown around its middle; Ctrl+Minus doubles it, up to all the data.</summary>
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not e.Control OrElse XY Is Nothing Then Return
            Dim XR As Double() = XRange()
            Dim Middle As Double = (XR(0) + XR(1)) / 2, Half As Double = (XR(1) - XR(0)) / 2
            Select Case e.KeyCode
                Case Keys.Add, Keys.Oemplus
                    Half /= 2
                Case Keys.Subtract, Keys.OemMinus
                    Half *= 2
                Case Else
                    Return
            End Select
            If Half * 2 >= XR(3) - XR(2) Then
                XY.AxisX.Range.Auto = True
            Else
                Middle = Math.Max(XR(2) + Half, Math.Min(XR(3) - Half, Middle))
                XY.AxisX.ZoomMin = Middle - Half
                XY.AxisX.ZoomMax = Middle + Half
                Invalidate()
            End If
            e.Handled = True
        End Sub

        ''' <summary>A print preview of the chart, zoomed to fit the page.</summary>
        Public Sub ShowPrintPreview()
            Using Document As New PrintDocument()
                Document.DefaultPageSettings.Landscape = True
                AddHandler Document.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        ' The preview is always landscape and scaled to fit the margins whatever
                        ' OptionsPrint.SizeMode holds, unlike DevExpress, which applies that mode.
                        Dim Area As Rectangle = e.MarginBounds
                        Dim Scale As Single = Math.Min(Area.Width / CSng(Math.Max(Width, 1)), Area.Height / CSng(Math.Max(Height, 1)))
                        Dim State As Drawing2D.GraphicsState = e.Graphics.Save()
                        e.Graphics.TranslateTransform(Area.X, Area.Y)
                        e.Graphics.ScaleTransform(Scale, Scale)
                        DrawChart(e.Graphics, New Rectangle(0, 0, Width, Height))
                        e.Graphics.Restore(State)
                    End Sub
                DevExpress.XtraPrinting.PrintPreview.Show(Document, New Size(900, 700))
            End Using
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraCharts.Printing

    Public Enum PrintSizeMode
        None
        Stretch
        Zoom
    End Enum

End Namespace
