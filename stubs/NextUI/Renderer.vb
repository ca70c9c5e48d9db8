' Stand-in for the NextUI gauge library, written for this project: frame outline and gradient kinds.
Namespace NextUI.Renderer

    Public Class FrameRender
        Public Enum FrameOutline
            None
            Out_Nothing
            DoubleLines
        End Enum

        Public Property Outline As FrameOutline

        Friend Sub Draw(g As Graphics, r As Rectangle)
            If Outline <> FrameOutline.DoubleLines Then Return
            Using p As New Pen(Color.DimGray)
                g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
                g.DrawRectangle(p, r.X + 2, r.Y + 2, r.Width - 5, r.Height - 5)
            End Using
        End Sub
    End Class

    ' Only holds the gradient kinds; scales are filled with their solid FillColor.
    Public NotInheritable Class RendererGradient
        Public Enum GradientType
            CircularHalf
            Gradient_Center_Outwards
            Horizontal
            LGHorizontal
            LinearVertical
            Radial
            Zhongshan
        End Enum

        Private Sub New()
        End Sub
    End Class

End Namespace
