' Part of the DevExpress stand-in: the collection its bars, gauges and gauge parts share.

Namespace DevExpress.Utils

    ''' <summary>A collection that hands each item to its owner as it is added, and takes many at once.</summary>
    Public Class OwnedCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Private ReadOnly Adopt As Action(Of T)

        Friend Sub New(adopt As Action(Of T))
            Me.Adopt = adopt
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Adopt(item)
        End Sub

        Public Sub AddRange(items As IEnumerable)
            For Each Item As T In items
                Add(Item)
            Next
        End Sub
    End Class

End Namespace
