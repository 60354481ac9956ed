' Stand-in for the maker's LineaHorizontal control (no registry serves it): one horizontal line
' across the control, in the colour ColorLinea.
Namespace Global.LineaHorizontal

    Public Class LineaHorizontal
        Inherits Control

        Public Property ColorLinea As Color = Color.Black

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Using lapiz As New Pen(ColorLinea)
                e.Graphics.DrawLine(lapiz, 0, Height \ 2, Width, Height \ 2)
            End Using
        End Sub
    End Class

End Namespace
