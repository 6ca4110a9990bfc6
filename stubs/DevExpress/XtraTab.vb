' Stand-in for the DevExpress XtraTab control, which no registry here serves: a TabControl with
' DevExpress's page members and the SelectedPageChanging (before) / SelectedPageChanged (after) events.

Namespace DevExpress.XtraTab

    Public Class XtraTabPage
        Inherits TabPage
    End Class

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage

        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub
    End Class

    ''' <summary>The same pages before the change, which a handler may cancel.</summary>
    Public Class TabPageChangingEventArgs
        Inherits TabPageChangedEventArgs

        Public Property Cancel As Boolean

        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            MyBase.New(prevPage, page)
        End Sub
    End Class

    Public Delegate Sub TabPageChangingEventHandler(sender As Object, e As TabPageChangingEventArgs)
    Public Delegate Sub TabPageChangedEventHandler(sender As Object, e As TabPageChangedEventArgs)

    Public Class XtraTabControl
        Inherits TabControl

        Private LastPage As XtraTabPage

        Public Event SelectedPageChanging As TabPageChangingEventHandler
        Public Event SelectedPageChanged As TabPageChangedEventHandler

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return CType(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            Dim Args As New TabPageChangingEventArgs(SelectedTabPage, CType(e.TabPage, XtraTabPage))
            RaiseEvent SelectedPageChanging(Me, Args)
            e.Cancel = Args.Cancel
            MyBase.OnSelecting(e)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(LastPage, SelectedTabPage))
            LastPage = SelectedTabPage
        End Sub
    End Class

End Namespace
