' Stand-in for the third-party report library, written for this project: a plain renderer that
' lays a Report out on printed pages, so that a WinForms PrintPreviewDialog can show and print it:
'     Dim dlg As New PrintPreviewDialog With {.Document = New ReportDocument(report)}
' All lengths are hundredths of an inch, the printer's unit.
Namespace Telerik.Reporting.Processing
    Public Class ReportDocument
        Inherits System.Drawing.Printing.PrintDocument

        ''' <summary>One drawing step: Paint draws into the given bounds.</summary>
        Private Class Op
            Public Bounds As RectangleF
            Public Paint As Action(Of Graphics, RectangleF)
        End Class

        ''' <summary>Page header and footer (Fixed) and the body, clipped to the space between.</summary>
        Private Class Page
            Public ReadOnly Fixed As New List(Of Op), Body As New List(Of Op)
            Public Clip As RectangleF
        End Class

        Private ReadOnly report As Report
        Private pages As List(Of Page)
        Private pageIndex As Integer
        Private measure As Graphics

        Public Sub New(report As Report)
            Me.report = report
            DocumentName = report.Name
            Dim ps = report.PageSettings, m = ps.Margins
            DefaultPageSettings.Landscape = ps.Landscape
            Dim printer = DefaultPageSettings.PrinterSettings
            ' The paper size is looked up in the default printer's list. When no valid printer is
            ' installed, or the printer does not list the report's PaperKind, pages are laid out
            ' on Letter paper (850 by 1100 hundredths). Telerik Reporting instead takes the page
            ' size from PaperKind itself.
            DefaultPageSettings.PaperSize = If(If(printer.IsValid, printer.PaperSizes.Cast(Of System.Drawing.Printing.PaperSize)().
                FirstOrDefault(Function(p) p.Kind = ps.PaperKind), Nothing), New System.Drawing.Printing.PaperSize("Letter", 850, 1100))
            DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(CInt(m.Left.Hundredths), CInt(m.Right.Hundredths),
                                                                              CInt(m.Top.Hundredths), CInt(m.Bottom.Hundredths))
        End Sub

        Protected Overrides Sub OnBeginPrint(e As System.Drawing.Printing.PrintEventArgs)
            MyBase.OnBeginPrint(e)
            Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
                g.PageUnit = GraphicsUnit.Inch
                g.PageScale = 0.01F
                measure = g
                pages = Paginate()
            End Using
            pageIndex = 0
        End Sub

        Protected Overrides Sub OnPrintPage(e As System.Drawing.Printing.PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim g = e.Graphics, page = pages(pageIndex)
            If Not PrintController.IsPreview Then g.TranslateTransform(-e.PageSettings.HardMarginX, -e.PageSettings.HardMarginY)
            If Not report.Style.BackgroundColor.IsEmpty Then
                Using b As New SolidBrush(report.Style.BackgroundColor) : g.FillRectangle(b, e.PageBounds) : End Using
            End If
            For Each op In page.Fixed : op.Paint(g, op.Bounds) : Next
            g.SetClip(page.Clip)
            For Each op In page.Body : op.Paint(g, op.Bounds) : Next
            g.ResetClip()
            pageIndex += 1
            e.HasMorePages = pageIndex < pages.Count
        End Sub

        ' Page header at the top and footer at the bottom of every page; between them the group
        ' headers, the detail and the group footers. A section that does not fit goes to a new page
        ' as a whole, unless it is taller than a page: then it breaks before the first line that
        ' does not fit.
        Private Function Paginate() As List(Of Page)
            Dim m = report.PageSettings.Margins, paper = DefaultPageSettings.PaperSize
            Dim size = If(report.PageSettings.Landscape, New SizeF(paper.Height, paper.Width), New SizeF(paper.Width, paper.Height))
            Dim left = m.Left.Hundredths, top = m.Top.Hundredths
            Dim headerOps As New List(Of Op), footerOps As New List(Of Op)
            Dim headerH = LayoutSection(report.Items.OfType(Of PageHeaderSection)().FirstOrDefault(), headerOps)
            Dim footerH = LayoutSection(report.Items.OfType(Of PageFooterSection)().FirstOrDefault(), footerOps)
            Dim clip As New RectangleF(0, top + headerH, size.Width, size.Height - m.Bottom.Hundredths - footerH - top - headerH)
            Dim result As New List(Of Page), page As Page = Nothing, y As Single, used As Boolean
            Dim newPage = Sub()
                              page = New Page With {.Clip = clip}
                              result.Add(page)
                              ' The page header is put on every page, including the last one,
                              ' because PrintOnLastPage is never read here. In Telerik Reporting,
                              ' setting PrintOnLastPage to False leaves the header off the last
                              ' page.
                              page.Fixed.AddRange(headerOps.Select(Function(o) Moved(o, left, top)))
                              page.Fixed.AddRange(footerOps.Select(Function(o) Moved(o, left, clip.Bottom)))
                              y = clip.Top
                              used = False
                          End Sub
            newPage()
            Dim body As New List(Of SectionBase)
            ' Each group header prints once, outermost first. The detail sections follow once
            ' each, then each group footer once, innermost first. Telerik Reporting repeats the
            ' headers, footers and detail for every group and record of the report's data.
            body.AddRange(report.Groups.Select(Function(gr) CType(gr.GroupHeader, SectionBase)))
            body.AddRange(report.Items.OfType(Of DetailSection)())
            body.AddRange(report.Groups.AsEnumerable().Reverse().Select(Function(gr) CType(gr.GroupFooter, SectionBase)))
            For Each s In body.Where(Function(x) x IsNot Nothing AndAlso x.Style.Visible)
                Dim ops As New List(Of Op), h = LayoutSection(s, ops)
                If used AndAlso (s.PageBreak = PageBreak.Before OrElse (y + h > clip.Bottom AndAlso h <= clip.Height)) Then newPage()
                Dim dy = y
                For Each op In ops.OrderBy(Function(o) o.Bounds.Top)
                    If op.Bounds.Bottom + dy > clip.Bottom AndAlso op.Bounds.Top + dy > clip.Top + 1 AndAlso op.Bounds.Height <= clip.Height Then
                        newPage()
                        dy = clip.Top - op.Bounds.Top
                    End If
                    page.Body.Add(Moved(op, left, dy))
                Next
                y = dy + h
                used = True
            Next
            Return result
        End Function

        Private Shared Function Moved(op As Op, dx As Single, dy As Single) As Op
            Dim r = op.Bounds
            r.Offset(dx, dy)
            Return New Op With {.Bounds = r, .Paint = op.Paint}
        End Function

        Private Function LayoutSection(s As SectionBase, ops As List(Of Op)) As Single
            If s Is Nothing OrElse Not s.Style.Visible Then Return 0
            Return s.Height.Hundredths + LayoutItems(s.Items, 0, 0, ops, Nothing)
        End Function

        ' Lays out the items of a section or panel whose corner is at (x, y). An item that grows
        ' (a table with rows, a long HTML text) pushes down the items that start below its design
        ' bottom. Returns how much the container has to grow.
        Private Function LayoutItems(items As List(Of ReportItemBase), x As Single, y As Single, ops As List(Of Op), row As System.Data.DataRow) As Single
            Dim placed As New List(Of (DesignBottom As Single, Bottom As Single))
            For Each it In items.OfType(Of ReportItem)().Where(Function(i) i.Style.Visible).OrderBy(Function(i) i.Location.Y.Hundredths)
                Dim top = it.Location.Y.Hundredths, h = it.Size.Height.Hundredths
                Dim shift = placed.Where(Function(p) p.DesignBottom <= top + 0.5F).Select(Function(p) p.Bottom - p.DesignBottom).DefaultIfEmpty(0).Max()
                Dim used = LayoutItem(it, New RectangleF(x + it.Location.X.Hundredths, y + top + shift, it.Size.Width.Hundredths, h), ops, row)
                placed.Add((top + h, top + shift + used))
            Next
            Return placed.Select(Function(p) p.Bottom - p.DesignBottom).DefaultIfEmpty(0).Max()
        End Function

        ''' <summary>Adds the drawing steps of one item in r and returns the height it takes.</summary>
        Private Function LayoutItem(it As ReportItem, r As RectangleF, ops As List(Of Op), row As System.Data.DataRow) As Single
            Dim st = it.Style, h = Math.Max(r.Height, TextHeight(it, r.Width, row))
            Select Case True
                Case TypeOf it Is TextBox
                    Dim tb = DirectCast(it, TextBox), text = Evaluate(tb.Value, row)
                    Add(ops, New RectangleF(r.X, r.Y, r.Width, h), Sub(g, b) DrawText(g, b, text, st, tb.TextWrap))
                Case TypeOf it Is HtmlTextBox
                    Dim text = HtmlToText(DirectCast(it, HtmlTextBox).Value)
                    Add(ops, New RectangleF(r.X, r.Y, r.Width, h), Sub(g, b) DrawText(g, b, text, st, True))
                Case TypeOf it Is PictureBox
                    Dim img = TryCast(DirectCast(it, PictureBox).Value, Image)
                    If img IsNot Nothing Then Add(ops, r, Sub(g, b) g.DrawImage(img, b))
                Case TypeOf it Is Shape
                    Add(ops, r, Sub(g, b)
                                    Using p As New Pen(st.Color, st.LineWidth.Hundredths)
                                        g.DrawLine(p, b.Left, b.Top + b.Height / 2, b.Right, b.Top + b.Height / 2)
                                    End Using
                                End Sub)
                Case TypeOf it Is Panel
                    Dim borderAt = ops.Count
                    h += LayoutItems(it.Items, r.X, r.Y, ops, row)
                    ops.Insert(borderAt, New Op With {.Bounds = New RectangleF(r.X, r.Y, r.Width, h), .Paint = Sub(g, b) DrawBorder(g, b, st)})
                    Return h
                Case TypeOf it Is Chart
                    Dim c = DirectCast(it, Chart)
                    Add(ops, r, Sub(g, b) DrawChart(g, b, c))
                Case TypeOf it Is Table
                    h = Math.Max(h, LayoutTable(DirectCast(it, Table), r, ops))
            End Select
            Add(ops, New RectangleF(r.X, r.Y, r.Width, h), Sub(g, b) DrawBorder(g, b, st))
            Return h
        End Function

        ''' <summary>Height that the wrapped text of a TextBox or HtmlTextBox needs at this width.</summary>
        Private Function TextHeight(it As ReportItem, width As Single, row As System.Data.DataRow) As Single
            Dim tb = TryCast(it, TextBox), text As String
            If tb IsNot Nothing AndAlso tb.TextWrap Then
                text = Evaluate(tb.Value, row)
            ElseIf TypeOf it Is HtmlTextBox Then
                text = HtmlToText(DirectCast(it, HtmlTextBox).Value)
            Else
                Return 0
            End If
            Using f = MakeFont(it.Style)
                Return measure.MeasureString(text, f, CInt(width)).Height
            End Using
        End Function

        ' Header row from the column groups' items, then the first body row once per data row;
        ' "=Fields.x" in a cell takes column x of that row. A row is as tall as its tallest cell.
        Private Function LayoutTable(t As Table, r As RectangleF, ops As List(Of Op)) As Single
            Dim xs As New List(Of Single) From {r.X}
            For Each c In t.Body.Columns : xs.Add(xs.Last() + c.Width.Hundredths) : Next
            Dim y = r.Y
            Dim layoutRow = Sub(cells As Dictionary(Of Integer, ReportItem), rh As Single, row As System.Data.DataRow)
                                Dim used = cells.Where(Function(kv) kv.Value IsNot Nothing AndAlso kv.Key < xs.Count - 1).ToList()
                                For Each kv In used
                                    rh = Math.Max(rh, TextHeight(kv.Value, xs(kv.Key + 1) - xs(kv.Key), row))
                                Next
                                For Each kv In used
                                    LayoutItem(kv.Value, New RectangleF(xs(kv.Key), y, xs(kv.Key + 1) - xs(kv.Key), rh), ops, row)
                                Next
                                y += rh
                            End Sub
            Dim headers = t.ColumnGroups.Select(Function(gr, i) (i, gr.ReportItem)).Where(Function(c) c.ReportItem IsNot Nothing).
                ToDictionary(Function(c) c.i, Function(c) c.ReportItem)
            If headers.Count > 0 Then layoutRow(headers, headers.Values.Max(Function(i) i.Size.Height.Hundredths), Nothing)
            ' Only a DataTable is read. Any other DataSource, such as a list of objects that
            ' Telerik Reporting would bind to, leaves the table with just its header row.
            Dim table = TryCast(t.DataSource, System.Data.DataTable)
            If table IsNot Nothing AndAlso t.Body.Rows.Count > 0 Then
                Dim cells = t.Body.Cells.Where(Function(kv) kv.Key.Y = 0).ToDictionary(Function(kv) kv.Key.X, Function(kv) kv.Value)
                For Each dataRow As System.Data.DataRow In table.Rows
                    layoutRow(cells, t.Body.Rows(0).Height.Hundredths, dataRow)
                Next
            End If
            Return y - r.Y
        End Function

        Private Shared Sub Add(ops As List(Of Op), r As RectangleF, paint As Action(Of Graphics, RectangleF))
            ops.Add(New Op With {.Bounds = r, .Paint = paint})
        End Sub

        Private Shared Function Evaluate(value As String, row As System.Data.DataRow) As String
            If value Is Nothing OrElse Not value.StartsWith("=") Then Return value
            Dim expr = value.Substring(1).Trim()
            ' Only "Fields.name" and "Now()" are understood, and the field name is taken exactly
            ' as written. So "= Fields.a + 1" looks up a column named "a + 1". A missing column
            ' gives an empty string, and any other expression prints as its own text. Telerik
            ' Reporting evaluates full expressions with operators and functions.
            If expr.StartsWith("Fields.", StringComparison.OrdinalIgnoreCase) Then
                Dim name = expr.Substring(7)
                Return If(row IsNot Nothing AndAlso row.Table.Columns.Contains(name), Convert.ToString(row(name)), "")
            End If
            If expr.Equals("Now()", StringComparison.OrdinalIgnoreCase) Then Return DateTime.Now.ToString()
            Return expr
        End Function

        Private Shared Function HtmlToText(html As String) As String
            Dim s = Regex.Replace(If(html, ""), "\s*\n\s*", " ")
            s = Regex.Replace(s, "<br\s*/?>|</p>", vbLf, RegexOptions.IgnoreCase)
            Return System.Net.WebUtility.HtmlDecode(Regex.Replace(s, "<[^>]*>", "")).TrimEnd()
        End Function

        Private Shared Function MakeFont(st As Drawing.Style) As Font
            Return New Font(FontFamily.GenericSansSerif, st.Font.Size.Hundredths * 0.72F,
                            If(st.Font.Bold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.Point)
        End Function

        Private Shared Sub DrawText(g As Graphics, r As RectangleF, text As String, st As Drawing.Style, wrap As Boolean)
            If String.IsNullOrEmpty(text) Then Return
            Using f = MakeFont(st), b As New SolidBrush(st.Color), sf As New StringFormat
                If st.TextAlign = Drawing.HorizontalAlign.Center Then sf.Alignment = StringAlignment.Center
                If Not wrap Then sf.FormatFlags = StringFormatFlags.NoWrap
                g.DrawString(text, f, b, r, sf)
            End Using
        End Sub

        Private Shared Sub DrawBorder(g As Graphics, r As RectangleF, st As Drawing.Style)
            Dim all = st.BorderStyle.Default, none = Drawing.BorderType.None
            Using p As New Pen(st.BorderColor.Default, 1)
                If If(st.BorderStyle.Top, all) <> none Then g.DrawLine(p, r.Left, r.Top, r.Right, r.Top)
                If If(st.BorderStyle.Bottom, all) <> none Then g.DrawLine(p, r.Left, r.Bottom, r.Right, r.Bottom)
                If all <> none Then
                    g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom)
                    g.DrawLine(p, r.Right, r.Top, r.Right, r.Bottom)
                End If
            End Using
        End Sub

        ' Title on top, then one bar per series item, scaled to the largest value, with its label
        ' (or value) above and its name below.
        Private Shared Sub DrawChart(g As Graphics, r As RectangleF, c As Chart)
            Dim titleStyle As New Drawing.Style With {.TextAlign = Drawing.HorizontalAlign.Center}
            titleStyle.Font.Bold = True
            DrawText(g, New RectangleF(r.X, r.Y + 5, r.Width, 25), c.ChartTitle.TextBlock.Text, titleStyle, True)
            Dim items = c.Series.SelectMany(Function(s) s.Items).ToList()
            If items.Count = 0 Then Return
            Dim max = items.Max(Function(i) i.YValue)
            Dim plot As New RectangleF(r.X + 20, r.Y + 55, r.Width - 40, r.Height - 90)
            Dim slot = plot.Width / items.Count
            Dim labelStyle As New Drawing.Style With {.TextAlign = Drawing.HorizontalAlign.Center}
            labelStyle.Font.Size = New Drawing.Unit(8, Drawing.UnitType.Point)
            g.DrawLine(Pens.Gray, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            For i = 0 To items.Count - 1
                Dim it = items(i), x = plot.X + slot * i
                Dim h = If(max > 0, CSng(Math.Max(0, it.YValue) / max) * plot.Height, 0)
                Dim bar As New RectangleF(x + slot * 0.2F, plot.Bottom - h, slot * 0.6F, h)
                Dim fill = it.Appearance.FillStyle.MainColor
                Using b As New SolidBrush(If(fill.IsEmpty, Color.SteelBlue, fill)) : g.FillRectangle(b, bar) : End Using
                Dim label = it.Label.TextBlock.Text
                If String.IsNullOrEmpty(label) OrElse label = it.Name Then label = it.YValue.ToString("0.##")
                DrawText(g, New RectangleF(x, bar.Top - 18, slot, 18), label, labelStyle, True)
                DrawText(g, New RectangleF(x, plot.Bottom + 3, slot, 30), it.Name, labelStyle, True)
            Next
        End Sub
    End Class
End Namespace
