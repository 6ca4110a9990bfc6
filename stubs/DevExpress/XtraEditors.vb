' Stand-in for the DevExpress XtraEditors controls (SimpleButton, TrackBarControl), which no registry
' here serves. Built on System.Windows.Forms; only the members the program uses.

Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default]
        MiddleCenter
        MiddleLeft
        MiddleRight
        TopCenter
        BottomCenter
    End Enum

    Public Class SimpleButton
        Inherits Button

        Private mImageLocation As ImageLocation

        Public Property ImageLocation As ImageLocation
            Get
                Return mImageLocation
            End Get
            Set(value As ImageLocation)
                mImageLocation = value
                ' Only MiddleCenter changes the layout here; the other values are stored but the
                ' image stays left of the text, whereas DevExpress puts the image at the named
                ' place, such as above the text for TopCenter.
                If value = ImageLocation.MiddleCenter Then ImageAlign = Drawing.ContentAlignment.MiddleCenter
            End Set
        End Property

        Public Sub New()
            ImageAlign = Drawing.ContentAlignment.MiddleLeft
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub
    End Class

    Public Class TrackBarControl
        Inherits TrackBar

        Public ReadOnly Property Properties As Repository.RepositoryItemTrackBar

        Public Sub New()
            Properties = New Repository.RepositoryItemTrackBar(Me)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>The Properties object of a TrackBarControl: its range and steps.</summary>
    Public Class RepositoryItemTrackBar
        Private ReadOnly Owner As TrackBar

        Friend Sub New(owner As TrackBar)
            Me.Owner = owner
        End Sub

        Public Property Minimum As Integer
            Get
                Return Owner.Minimum
            End Get
            Set(value As Integer)
                Owner.Minimum = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return Owner.Maximum
            End Get
            Set(value As Integer)
                Owner.Maximum = value
            End Set
        End Property

        Public Property SmallChange As Integer
            Get
                Return Owner.SmallChange
            End Get
            Set(value As Integer)
                Owner.SmallChange = value
            End Set
        End Property

        Public Property LargeChange As Integer
            Get
                Return Owner.LargeChange
            End Get
            Set(value As Integer)
                Owner.LargeChange = value
            End Set
        End Property

        Public Property TickFrequency As Integer
            Get
                Return Owner.TickFrequency
            End Get
            Set(value As Integer)
                Owner.TickFrequency = value
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
        Flat
        HotFlat
        Simple
    End Enum

End Namespace
