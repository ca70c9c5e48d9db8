' Stand-in for the third-party report library, written for this project: the bar chart item and
' the chart settings Report1.vb makes. The renderer draws the title and one labelled bar per
' series item (YValue), scaled to the largest value; axis and appearance settings other than the
' bar colour are kept but not drawn.
Namespace Telerik.Reporting
    Public Class Chart
        Inherits ReportItem
        Public Property AutoLayout As Boolean
        Public Property BitmapResolution As Single
        Public Property ImageFormat As System.Drawing.Imaging.ImageFormat
        Public ReadOnly Property ChartTitle As New Charting.ChartTitle
        Public ReadOnly Property PlotArea As New Charting.ChartPlotArea
        Public ReadOnly Property Series As New List(Of Charting.ChartSeries)
    End Class
End Namespace

Namespace Telerik.Reporting.Charting
    ''' <summary>
    ''' Only ItemLabels is defined here, while Telerik's enum also offers other legend modes, such
    ''' as showing series names.
    ''' </summary>
    Public Enum ChartSeriesLegendDisplayMode
        ItemLabels
    End Enum

    Public Enum ChartYAxisType
        Primary
        Secondary
    End Enum

    Public Class ChartTitle
        Public ReadOnly Property Appearance As New Styles.LayoutStyle
        Public ReadOnly Property TextBlock As New TextBlock
    End Class

    Public Class TextBlock
        Public Property Text As String
        Public ReadOnly Property Appearance As New Styles.StyleTextBlock
    End Class

    ''' <summary>
    ''' Telerik's plot area also has the primary YAxis, but this stub gives only XAxis and YAxis2.
    ''' </summary>
    Public Class ChartPlotArea
        Public ReadOnly Property XAxis As New ChartAxis
        Public ReadOnly Property YAxis2 As New ChartAxis
    End Class

    Public Class ChartAxis
        Public Property MinValue As Double
        Public Property MaxValue As Double
        Public Property [Step] As Double
    End Class

    Public Class ChartSeries
        Public Property Name As String
        Public Property YAxisType As ChartYAxisType
        Public ReadOnly Property Appearance As New Styles.StyleSeries
        Public ReadOnly Property Items As New List(Of ChartSeriesItem)
    End Class

    Public Class ChartSeriesItem
        Public Property Name As String
        Public Property YValue As Double
        Public ReadOnly Property Label As New ChartBaseLabel
        Public ReadOnly Property Appearance As New Styles.StyleSeriesItem
        Public ReadOnly Property PointAppearance As New Styles.StyleSeriesItem
    End Class

    Public Class ChartBaseLabel
        Public ReadOnly Property TextBlock As New TextBlock
    End Class
End Namespace

Namespace Telerik.Reporting.Charting.Styles
    ''' <summary>
    ''' Only Top is defined here, while Telerik also has Bottom, Left, Right and other aligned
    ''' positions.
    ''' </summary>
    Public Enum AlignedPositions
        Top
    End Enum

    Public Enum FillType
        Solid
    End Enum

    Public Class LayoutStyle
        Public ReadOnly Property Position As New StylePosition
    End Class

    Public Class StylePosition
        Public Property AlignedPosition As AlignedPositions
    End Class

    Public Class StyleBorder
        Public Property Color As Color
    End Class

    Public Class StyleFill
        Public Property FillType As FillType
        Public Property MainColor As Color
    End Class

    Public Class StyleTextBlock
        Public ReadOnly Property TextProperties As New StyleTextProperties
    End Class

    Public Class StyleTextProperties
        Public Property Color As Color
        Public Property Font As Font
    End Class

    Public Class StyleSeries
        Public ReadOnly Property Border As New StyleBorder
        Public ReadOnly Property LabelAppearance As New StyleSeriesItemLabel
        Public Property LegendDisplayMode As ChartSeriesLegendDisplayMode
        Public ReadOnly Property TextAppearance As New StyleTextBlock
    End Class

    Public Class StyleSeriesItem
        Public ReadOnly Property Border As New StyleBorder
        Public ReadOnly Property FillStyle As New StyleFill
    End Class

    Public Class StyleSeriesItemLabel
        Public Enum ItemLabelLocation
            Inside
        End Enum

        Public Property LabelLocation As ItemLabelLocation
    End Class
End Namespace
