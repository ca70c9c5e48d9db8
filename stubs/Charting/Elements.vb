' Stand-in for the WinForms chart control, written for this project: the chart elements Form1's
' Setup_Chart adds and Load_CAN_RunHist fills. Every change repaints the chart that holds it.
Namespace System.Windows.Forms.DataVisualization.Charting

    ' A plot region; a series is drawn in the area whose name its ChartArea holds.
    Public Class ChartArea
        Friend ReadOnly Name As String

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    ' Text drawn centred at the top of the chart, one line per title in the order added.
    Public Class Title
        Friend ReadOnly Text As String

        Public Sub New(text As String)
            Me.Text = text
        End Sub
    End Class

    ' A column series. Its name would only name a legend entry, and no legend is drawn.
    Public Class Series
        Private area As String, showValue As Boolean
        Friend Chart As Chart

        Public ReadOnly Property Points As DataPointCollection

        Public Sub New(name As String)
            Points = New DataPointCollection(Me)
        End Sub

        Public Property ChartArea As String
            Get
                Return area
            End Get
            Set(value As String)
                area = value : Changed()
            End Set
        End Property

        Public Property IsValueShownAsLabel As Boolean
            Get
                Return showValue
            End Get
            Set(value As Boolean)
                showValue = value : Changed()
            End Set
        End Property

        Friend Sub Changed()
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
    End Class

    ' One column: its Y value, fill colour, value-label box colours and the text under it.
    Public Class DataPoint
        Private fill, labelBack, labelBorder As Color, label As String
        Friend ReadOnly YValue As Double
        Friend Series As Series

        Friend Sub New(yValue As Double)
            Me.YValue = yValue
        End Sub

        Public Property Color As Color
            Get
                Return fill
            End Get
            Set(value As Color)
                fill = value : Changed()
            End Set
        End Property

        Public Property LabelBackColor As Color
            Get
                Return labelBack
            End Get
            Set(value As Color)
                labelBack = value : Changed()
            End Set
        End Property

        Public Property LabelBorderColor As Color
            Get
                Return labelBorder
            End Get
            Set(value As Color)
                labelBorder = value : Changed()
            End Set
        End Property

        Public Property AxisLabel As String
            Get
                Return label
            End Get
            Set(value As String)
                label = value : Changed()
            End Set
        End Property

        Private Sub Changed()
            If Series IsNot Nothing Then Series.Changed()
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Private ReadOnly owner As Series

        Friend Sub New(owner As Series)
            Me.owner = owner
        End Sub

        Public Sub AddY(yValue As Double)
            Add(New DataPoint(yValue))
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            item.Series = owner
            owner.Changed()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As DataPoint)
            Me(index).Series = Nothing
            MyBase.SetItem(index, item)
            item.Series = owner
            owner.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Series = Nothing
            MyBase.RemoveItem(index)
            owner.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each p In Me
                p.Series = Nothing
            Next
            MyBase.ClearItems()
            owner.Changed()
        End Sub
    End Class

    ' The chart's ChartAreas, Series and Titles; a series added here repaints the chart on change.
    Public Class ChartElementCollection(Of T As Class)
        Inherits Collection(Of T)
        Private ReadOnly owner As Chart

        Friend Sub New(owner As Chart)
            Me.owner = owner
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Attach(item, owner)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            Attach(Me(index), Nothing)
            MyBase.SetItem(index, item)
            Attach(item, owner)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim item = Me(index)
            MyBase.RemoveItem(index)
            Attach(item, Nothing)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each element In Me
                Dim s = TryCast(element, Series)
                If s IsNot Nothing Then s.Chart = Nothing
            Next
            MyBase.ClearItems()
            owner.Invalidate()
        End Sub

        Private Sub Attach(item As T, chart As Chart)
            Dim s = TryCast(item, Series)
            If s IsNot Nothing Then s.Chart = chart
            owner.Invalidate()
        End Sub
    End Class

End Namespace
