' Stand-in for the third-party report library, written for this project: units, sizes, page
' settings and item styles, as far as Report1.vb uses them. Lengths are kept in hundredths of an
' inch, the unit of System.Drawing.Printing.
Namespace Telerik.Reporting.Drawing
    Public Enum UnitType
        Inch
        Point
    End Enum

    Public Structure Unit
        Friend ReadOnly Hundredths As Single

        Public Sub New(value As Double, type As UnitType)
            Hundredths = CSng(If(type = UnitType.Point, value * 100 / 72, value * 100))
        End Sub
    End Structure

    Public Structure SizeU
        Friend ReadOnly Width, Height As Unit

        Public Sub New(width As Unit, height As Unit)
            Me.Width = width
            Me.Height = height
        End Sub
    End Structure

    Public Structure PointU
        Friend ReadOnly X, Y As Unit

        Public Sub New(x As Unit, y As Unit)
            Me.X = x
            Me.Y = y
        End Sub
    End Structure

    Public Enum BorderType
        None
        Inset
    End Enum

    Public Enum HorizontalAlign
        Left
        Center
    End Enum

    ''' <summary>Pictures are always stretched over the item.</summary>
    Public Enum ImageSizeMode
        Stretch
    End Enum

    Public Class Style
        Public Property BorderColor As New StyleBorderColor
        Public Property BorderStyle As New StyleBorderStyle
        Public Property Font As New StyleFont
        Public Property TextAlign As HorizontalAlign
        Public Property Color As Color = Color.Black
        Public Property LineWidth As New Unit(1, UnitType.Point)
        Public Property Visible As Boolean = True
        Public Property BackgroundColor As Color
    End Class

    Public Class StyleBorderColor
        Public Property [Default] As Color = Color.Black
    End Class

    ''' <summary>Top and Bottom, when set, replace Default on that side.</summary>
    Public Class StyleBorderStyle
        Public Property [Default] As BorderType
        Public Property Top As BorderType?
        Public Property Bottom As BorderType?
    End Class

    Public Class StyleFont
        Public Property Bold As Boolean
        Public Property Size As New Unit(10, UnitType.Point)
    End Class

    Public Class PageSettings
        Public Property Landscape As Boolean
        Public Property Margins As New MarginsU
        Public Property PaperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.Letter
    End Class

    Public Class MarginsU
        Public Property Left As New Unit(1, UnitType.Inch)
        Public Property Right As New Unit(1, UnitType.Inch)
        Public Property Top As New Unit(1, UnitType.Inch)
        Public Property Bottom As New Unit(1, UnitType.Inch)
    End Class
End Namespace

Namespace Telerik.Reporting.Drawing.Shapes
    ''' <summary>Only the east-west (horizontal) line is used.</summary>
    Public Enum LineDirection
        EW
    End Enum

    Public Class LineShape
        Public Sub New(direction As LineDirection)
        End Sub
    End Class
End Namespace
