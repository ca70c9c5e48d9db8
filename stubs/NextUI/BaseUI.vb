' Stand-in for the NextUI gauge library, written for this project: the host control behind the
' Form1.Base_* gauge panels.
Namespace NextUI.BaseUI

    ' Paints the frames in Frame, in the order they were added, whenever it paints.
    Public Class BaseUI
        Inherits Control

        Public ReadOnly Property Frame As FrameCollection

        Public Sub New()
            Frame = New FrameCollection(Me)
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            For Each f In Frame
                f.Draw(e.Graphics)
            Next
        End Sub
    End Class

    ' Adding a frame ties it to the host, so its later changes repaint the host.
    Public Class FrameCollection
        Inherits System.Collections.ObjectModel.Collection(Of FrameBase)

        Private ReadOnly host As Control

        Friend Sub New(host As Control)
            Me.host = host
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As FrameBase)
            MyBase.InsertItem(index, item)
            item.Host = host
            host.Invalidate()
        End Sub
    End Class

End Namespace
