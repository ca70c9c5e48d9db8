' Stand-in for the third-party report library, written for this project: the report, its
' sections and groups, and the report items that Report1.vb builds. Processing.ReportDocument
' lays them out on printed pages.
Namespace Telerik.Reporting
    Public Class ReportItemBase
        Public Property Name As String
        Public Property Style As New Drawing.Style
        Public ReadOnly Property Items As New List(Of ReportItemBase)
    End Class

    Public Class ReportItem
        Inherits ReportItemBase
        Public Property Location As Drawing.PointU
        Public Property Size As Drawing.SizeU
        Public Property StyleName As String
    End Class

    Public Class Report
        Inherits ReportItemBase
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property Groups As New List(Of Group)
        Public ReadOnly Property PageSettings As New Drawing.PageSettings
        Public Property Width As Drawing.Unit

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Enum PageBreak
        None
        Before
    End Enum

    Public MustInherit Class SectionBase
        Inherits ReportItemBase
        Public Property Height As Drawing.Unit
        Public Property KeepTogether As Boolean
        Public Property PageBreak As PageBreak
    End Class

    Public Class PageHeaderSection
        Inherits SectionBase
        Public Property PrintOnLastPage As Boolean = True
    End Class

    Public Class PageFooterSection
        Inherits SectionBase
    End Class

    Public Class DetailSection
        Inherits SectionBase
    End Class

    Public Class GroupHeaderSection
        Inherits SectionBase
    End Class

    Public Class GroupFooterSection
        Inherits SectionBase
    End Class

    Public Class Group
        Public Property Name As String
        Public Property GroupHeader As GroupHeaderSection
        Public Property GroupFooter As GroupFooterSection
    End Class

    ''' <summary>Value is plain text or an expression: "=Fields.name" (a column of the table row
    ''' being printed) or "= Now()".</summary>
    Public Class TextBox
        Inherits ReportItem
        Public Property Value As String
        Public Property Multiline As Boolean
        Public Property TextWrap As Boolean = True
    End Class

    ''' <summary>Printed as plain text: line breaks kept, other markup dropped.</summary>
    Public Class HtmlTextBox
        Inherits ReportItem
        Public Property Value As String
    End Class

    ''' <summary>Value is a System.Drawing.Image; anything else prints nothing.</summary>
    Public Class PictureBox
        Inherits ReportItem
        Public Property Value As Object
        Public Property MimeType As String
        Public Property Sizing As Drawing.ImageSizeMode
    End Class

    Public Class Shape
        Inherits ReportItem
        Public Property ShapeType As Drawing.Shapes.LineShape
    End Class

    Public Class Panel
        Inherits ReportItem
        Public Property KeepTogether As Boolean
    End Class

    ''' <summary>Prints a header row (the column groups' items), then the body row once for each
    ''' row of DataSource (a System.Data.DataTable).</summary>
    Public Class Table
        Inherits ReportItem
        Public Property DataSource As Object
        Public ReadOnly Property Body As New TableBody
        Public ReadOnly Property ColumnGroups As New List(Of TableGroup)
        Public ReadOnly Property RowGroups As New List(Of TableGroup)
    End Class

    Public Class TableBody
        Public ReadOnly Property Columns As New List(Of TableBodyColumn)
        Public ReadOnly Property Rows As New List(Of TableBodyRow)
        Friend ReadOnly Cells As New Dictionary(Of Point, ReportItem)

        Public Sub SetCellContent(rowIndex As Integer, columnIndex As Integer, item As ReportItem)
            Cells(New Point(columnIndex, rowIndex)) = item
        End Sub
    End Class

    Public Class TableBodyColumn
        Friend ReadOnly Width As Drawing.Unit

        Public Sub New(width As Drawing.Unit)
            Me.Width = width
        End Sub
    End Class

    Public Class TableBodyRow
        Friend ReadOnly Height As Drawing.Unit

        Public Sub New(height As Drawing.Unit)
            Me.Height = height
        End Sub
    End Class

    Public Class TableGroup
        Public Property Name As String
        Public Property ReportItem As ReportItem
        Public ReadOnly Property Grouping As New List(Of Data.Grouping)
    End Class
End Namespace

Namespace Telerik.Reporting.Data
    ''' <summary>Table rows are never grouped: every data row prints.</summary>
    Public Class Grouping
        Public Sub New(expression As String)
        End Sub
    End Class
End Namespace
