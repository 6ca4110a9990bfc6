' Stand-in for DevExpress XtraPrinting / XtraPrintingLinks, which no registry here serves: a
' RichTextBoxLink shows its RichTextBox's text, page by page, in a print preview.
Imports System.Drawing.Printing

Namespace DevExpress.XtraPrinting

    Public Class PrintingSystem
        Inherits System.ComponentModel.Component

        Public ReadOnly Property Links As New List(Of Object)

        Public Sub New()
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub
    End Class

    Friend Module PrintPreview

        ''' <summary>Shows document, page by page, in a print preview window of the given size.</summary>
        Friend Sub Show(document As PrintDocument, size As Size)
            Using Preview As New PrintPreviewDialog()
                Preview.Document = document
                Preview.Size = size
                Preview.ShowDialog()
            End Using
        End Sub

    End Module

End Namespace

Namespace DevExpress.XtraPrintingLinks

    Public Class RichTextBoxLink
        Public Property RichTextBox As RichTextBox

        Public Sub ShowPreviewDialog()
            Dim Lines As String() = RichTextBox.Lines
            Dim LineIndex As Integer = 0
            Using Document As New PrintDocument()
                AddHandler Document.BeginPrint, Sub() LineIndex = 0
                AddHandler Document.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim Y As Single = e.MarginBounds.Top
                        Dim LineFont As Font = RichTextBox.Font
                        While LineIndex < Lines.Length
                            Dim Height As Single = e.Graphics.MeasureString(Lines(LineIndex) & " ", LineFont, e.MarginBounds.Width).Height
                            If Y + Height > e.MarginBounds.Bottom AndAlso Y > e.MarginBounds.Top Then Exit While
                            ' Each line prints as plain black text in the box's one Font, so the
                            ' rich text's colours and mixed fonts are lost, unlike DevExpress's
                            ' link, which prints the formatted content.
                            e.Graphics.DrawString(Lines(LineIndex), LineFont, Brushes.Black, New RectangleF(e.MarginBounds.Left, Y, e.MarginBounds.Width, Height))
                            Y += Height
                            LineIndex += 1
                        End While
                        e.HasMorePages = LineIndex < Lines.Length
                    End Sub
                DevExpress.XtraPrinting.PrintPreview.Show(Document, New Size(800, 900))
            End Using
        End Sub
    End Class

End Namespace
