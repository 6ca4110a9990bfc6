' Stand-in for the DevExpress XtraBars status bar, which no registry here serves: a BarManager whose
' bottom BarDockControl shows each item added to its status bar (Glyph and Caption) in order.
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraBars

    ''' <summary>
    ''' Links a BarManager to its bars and dock controls: adding either to the manager's collections
    ''' sets its Manager and resizes every dock, and a bar's AddItem or an item's Refresh reaches
    ''' the manager the same way. Each dock paints, left to right, the items of each bar whose
    ''' DockStyle matches its own side.
    ''' </summary>
    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
    End Enum

    Public Class BarButtonItem
        Inherits System.ComponentModel.Component

        Friend Owner As Bar
        Private mCaption As String = ""

        Public Property Glyph As Image
        Public Property Border As BorderStyles

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = value
            End Set
        End Property

        ''' <summary>Shows the item's changed caption or glyph.</summary>
        Public Sub Refresh()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    Public Class Bar
        Friend Manager As BarManager

        Public ReadOnly Property ItemLinks As New List(Of BarButtonItem)
        Public Property BarName As String
        Public Property Text As String
        Public Property DockStyle As BarDockStyle

        Public Sub AddItem(item As BarButtonItem)
            item.Owner = Me
            ItemLinks.Add(item)
            Invalidate()
        End Sub

        Friend Sub Invalidate()
            If Manager IsNot Nothing Then Manager.InvalidateDocks()
        End Sub
    End Class

    Public Class BarDockControl
        Inherits Control

        Friend Manager As BarManager

        Public Sub New()
            DoubleBuffered = True
            Height = 0
        End Sub

        Friend ReadOnly Property Side As BarDockStyle
            Get
                Select Case Dock
                    Case DockStyle.Top : Return BarDockStyle.Top
                    Case DockStyle.Bottom : Return BarDockStyle.Bottom
                    Case DockStyle.Left : Return BarDockStyle.Left
                    Case DockStyle.Right : Return BarDockStyle.Right
                End Select
                Return BarDockStyle.None
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Manager Is Nothing Then Return
            Dim X As Integer = 2
            For Each DockedBar As Bar In Manager.Bars
                If DockedBar.DockStyle <> Side Then Continue For
                For Each Item As BarButtonItem In DockedBar.ItemLinks.ToArray()
                    Dim Width As Integer = 4
                    If Item.Glyph IsNot Nothing Then Width += 18
                    Width += TextRenderer.MeasureText(Item.Caption, Font).Width
                    If Item.Glyph IsNot Nothing Then e.Graphics.DrawImage(Item.Glyph, X + 2, (Height - 16) \ 2, 16, 16)
                    TextRenderer.DrawText(e.Graphics, Item.Caption, Font, New Rectangle(X + If(Item.Glyph Is Nothing, 2, 20), 0, Width, Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                    If Item.Border = BorderStyles.HotFlat Then ControlPaint.DrawBorder3D(e.Graphics, X, 2, Width, Height - 4, Border3DStyle.SunkenOuter)
                    X += Width + 2
                Next
            Next
        End Sub
    End Class

    Public Class BarManager
        Inherits System.ComponentModel.Component

        Public ReadOnly Property Bars As New DevExpress.Utils.OwnedCollection(Of Bar)(AddressOf Adopt)
        Public ReadOnly Property DockControls As New DevExpress.Utils.OwnedCollection(Of BarDockControl)(AddressOf Adopt)
        Public Property Form As Control
        Public Property MaxItemId As Integer

        Private mStatusBar As Bar

        Public Sub New()
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>The bar shown at the form's bottom.</summary>
        Public Property StatusBar As Bar
            Get
                Return mStatusBar
            End Get
            Set(value As Bar)
                mStatusBar = value
                If value IsNot Nothing Then
                    value.DockStyle = BarDockStyle.Bottom
                    value.Manager = Me
                End If
                InvalidateDocks()
            End Set
        End Property

        Friend Sub InvalidateDocks()
            For Each Dock As BarDockControl In DockControls
                Dim Used As Boolean = False
                For Each DockedBar As Bar In Bars
                    If DockedBar.DockStyle = Dock.Side Then Used = True
                Next
                ' Docks get a fixed 24 pixels when any bar shares their side and 0 otherwise,
                ' unlike DevExpress, which sizes them to the bars' contents.
                Dim Wanted As Integer = If(Used, 24, 0)
                If Dock.Side = BarDockStyle.Left OrElse Dock.Side = BarDockStyle.Right Then
                    Dock.Width = Wanted
                ElseIf Dock.Height <> Wanted Then
                    Dock.Height = Wanted
                End If
                Dock.Invalidate()
            Next
        End Sub

        Private Sub Adopt(item As Bar)
            item.Manager = Me
            InvalidateDocks()
        End Sub

        Private Sub Adopt(item As BarDockControl)
            item.Manager = Me
            InvalidateDocks()
        End Sub
    End Class

End Namespace
