' Stand-in for the NextUI gauge library, written for this project: the frames a BaseUI host paints.
Namespace NextUI.Frame

    ' A rectangle on the host: back image, labels, scales, then the outline.
    Public MustInherit Class FrameBase
        Public Property BackImage As Image
        Public ReadOnly Property FrameRenderer As New FrameRender
        Public ReadOnly Property Rect As Rectangle
        Public ReadOnly Property FrameLabelCollection As New List(Of FrameLabel)
        Public ReadOnly Property ScaleCollection As New List(Of ScaleBase)
        Friend Host As Control

        Protected Sub New(rect As Rectangle)
            Me.Rect = rect
        End Sub

        Friend Sub Repaint()
            If Host IsNot Nothing Then Host.Invalidate()
        End Sub

        Friend Sub Draw(g As Graphics)
            If BackImage IsNot Nothing Then g.DrawImage(BackImage, Rect)
            For Each l In FrameLabelCollection
                l.Draw(g, Rect.Location)
            Next
            For Each s In ScaleCollection
                s.Draw(g, Rect)
            Next
            DrawBody(g)
            FrameRenderer.Draw(g, Rect)
        End Sub

        Protected Overridable Sub DrawBody(g As Graphics)
        End Sub
    End Class

    Public Class HorizontalFrame
        Inherits FrameBase
        Public Sub New(rect As Rectangle)
            MyBase.New(rect)
        End Sub
    End Class

    Public Class CircularFrame
        Inherits FrameBase
        Public Sub New(location As Point, size As Integer)
            MyBase.New(New Rectangle(location, New Size(size, size)))
        End Sub
    End Class

    ' A seven-segment readout: Indicator.DisplayValue spread over Indicator.Panels.
    Public Class NumericalFrame
        Inherits FrameBase
        Public ReadOnly Property Indicator As DigitalIndicator

        Public Sub New(rect As Rectangle)
            MyBase.New(rect)
            Indicator = New DigitalIndicator(Me)
        End Sub

        Protected Overrides Sub DrawBody(g As Graphics)
            Indicator.Draw(g, Rect)
        End Sub
    End Class

    Public Class DigitalIndicator
        Private ReadOnly frame As NumericalFrame
        Private text As String = ""
        Public ReadOnly Property Panels As New List(Of DigitalPanel7Segment)

        Friend Sub New(frame As NumericalFrame)
            Me.frame = frame
        End Sub

        Public Property DisplayValue As String
            Get
                Return text
            End Get
            Set(value As String)
                text = If(value, "")
                frame.Repaint()
            End Set
        End Property

        ' One panel per character, right-aligned; a "." lights the point of the digit before it.
        ' Text longer than the panels keeps its leading characters.
        Friend Sub Draw(g As Graphics, r As Rectangle)
            If Panels.Count = 0 Then Return
            Dim chars As New List(Of Char), dots As New List(Of Boolean)
            For Each c In text
                If c = "."c AndAlso dots.Count > 0 AndAlso Not dots(dots.Count - 1) Then
                    dots(dots.Count - 1) = True
                Else
                    chars.Add(If(c = "."c, " "c, c))
                    dots.Add(c = "."c)
                End If
            Next
            Dim shift = Panels.Count - chars.Count, w = r.Width / CSng(Panels.Count)
            For i = 0 To Panels.Count - 1
                Dim k = i - Math.Max(shift, 0)
                Dim lit = k >= 0 AndAlso k < chars.Count
                Panels(i).Draw(g, New RectangleF(r.X + i * w, r.Y, w, r.Height), If(lit, chars(k), " "c), lit AndAlso dots(k))
            Next
        End Sub
    End Class

End Namespace
