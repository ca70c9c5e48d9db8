Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Windows.Forms.DataVisualization.Charting
''' <summary>
''' Single-page layout of summary, fault boxes and two charts, followed by a group footer that holds
''' the two history tables.
''' </summary>
Public Class Report1
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' InitializeComponent builds every section, chart and table. The HTML boxes, address and
    ''' picture keep their placeholder values until they are changed through the Friend fields.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

    End Sub

    '''<summary>
    ''' Required method for telerik Reporting designer support
    ''' - do not modify using the code editor.
    '''</summary>
    Private Sub InitializeComponent()
        Dim chartSeries1 As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries
        Dim chartSeries2 As Telerik.Reporting.Charting.ChartSeries
        Dim chartSeriesItem1 As Telerik.Reporting.Charting.ChartSeriesItem = New Telerik.Reporting.Charting.ChartSeriesItem
        Dim chartSeriesItem2 As Telerik.Reporting.Charting.ChartSeriesItem = New Telerik.Reporting.Charting.ChartSeriesItem
        Dim chartSeriesItem3 As Telerik.Reporting.Charting.ChartSeriesItem = New Telerik.Reporting.Charting.ChartSeriesItem
        Dim chartSeriesItem4 As Telerik.Reporting.Charting.ChartSeriesItem = New Telerik.Reporting.Charting.ChartSeriesItem
        chartSeries2 = New Telerik.Reporting.Charting.ChartSeries
        Dim chartSeriesItem5 As Telerik.Reporting.Charting.ChartSeriesItem = New Telerik.Reporting.Charting.ChartSeriesItem
        Dim chartSeriesItem6 As Telerik.Reporting.Charting.ChartSeriesItem = New Telerik.Reporting.Charting.ChartSeriesItem
        Dim chartSeriesItem7 As Telerik.Reporting.Charting.ChartSeriesItem = New Telerik.Reporting.Charting.ChartSeriesItem
        Dim chartSeriesItem8 As Telerik.Reporting.Charting.ChartSeriesItem = New Telerik.Reporting.Charting.ChartSeriesItem
        Dim chartSeriesItem9 As Telerik.Reporting.Charting.ChartSeriesItem = New Telerik.Reporting.Charting.ChartSeriesItem
        Dim chartSeriesItem10 As Telerik.Reporting.Charting.ChartSeriesItem = New Telerik.Reporting.Charting.ChartSeriesItem
        Dim TableGroup1 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup2 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup3 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup4 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup5 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup6 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup7 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup8 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup9 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup10 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup11 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup12 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup13 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup14 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Dim TableGroup15 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup
        Me.TextBox1 = New Telerik.Reporting.TextBox
        Me.TextBox4 = New Telerik.Reporting.TextBox
        Me.TextBox6 = New Telerik.Reporting.TextBox
        Me.TextBox12 = New Telerik.Reporting.TextBox
        Me.TextBox10 = New Telerik.Reporting.TextBox
        Me.TextBox16 = New Telerik.Reporting.TextBox
        Me.TextBox14 = New Telerik.Reporting.TextBox
        Me.TextBox27 = New Telerik.Reporting.TextBox
        Me.TextBox28 = New Telerik.Reporting.TextBox
        Me.TextBox29 = New Telerik.Reporting.TextBox
        Me.TextBox30 = New Telerik.Reporting.TextBox
        Me.TextBox31 = New Telerik.Reporting.TextBox
        Me.TextBox32 = New Telerik.Reporting.TextBox
        Me.pageHeaderSection1 = New Telerik.Reporting.PageHeaderSection
        Me.TextBox_Address = New Telerik.Reporting.TextBox
        Me.PictureBox1 = New Telerik.Reporting.PictureBox
        Me.TextBox3 = New Telerik.Reporting.TextBox
        Me.Shape1 = New Telerik.Reporting.Shape
        Me.Shape2 = New Telerik.Reporting.Shape
        Me.TextBox5 = New Telerik.Reporting.TextBox
        Me.detail = New Telerik.Reporting.DetailSection
        Me.Panel3 = New Telerik.Reporting.Panel
        Me.Html_summery = New Telerik.Reporting.HtmlTextBox
        Me.Panel2 = New Telerik.Reporting.Panel
        Me.Html_Occurred = New Telerik.Reporting.HtmlTextBox
        Me.Panel1 = New Telerik.Reporting.Panel
        Me.Html_active = New Telerik.Reporting.HtmlTextBox
        Me.Chart1 = New Telerik.Reporting.Chart
        Me.Chart2 = New Telerik.Reporting.Chart
        Me.pageFooterSection1 = New Telerik.Reporting.PageFooterSection
        Me.TextBox2 = New Telerik.Reporting.TextBox
        Me.Group1 = New Telerik.Reporting.Group
        Me.GroupFooterSection1 = New Telerik.Reporting.GroupFooterSection
        Me.Panel4 = New Telerik.Reporting.Panel
        Me.TextBox18 = New Telerik.Reporting.TextBox
        Me.Table1 = New Telerik.Reporting.Table
        Me.TextBox7 = New Telerik.Reporting.TextBox
        Me.TextBox8 = New Telerik.Reporting.TextBox
        Me.TextBox9 = New Telerik.Reporting.TextBox
        Me.TextBox11 = New Telerik.Reporting.TextBox
        Me.TextBox13 = New Telerik.Reporting.TextBox
        Me.TextBox15 = New Telerik.Reporting.TextBox
        Me.TextBox17 = New Telerik.Reporting.TextBox
        Me.Panel5 = New Telerik.Reporting.Panel
        Me.TextBox19 = New Telerik.Reporting.TextBox
        Me.Table2 = New Telerik.Reporting.Table
        Me.TextBox20 = New Telerik.Reporting.TextBox
        Me.TextBox21 = New Telerik.Reporting.TextBox
        Me.TextBox22 = New Telerik.Reporting.TextBox
        Me.TextBox23 = New Telerik.Reporting.TextBox
        Me.TextBox24 = New Telerik.Reporting.TextBox
        Me.TextBox26 = New Telerik.Reporting.TextBox
        Me.GroupHeaderSection1 = New Telerik.Reporting.GroupHeaderSection
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'TextBox1
        '
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.42500028014183044, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox1.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        '
        'TextBox4
        '
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.7666663527488708, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox4.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox4.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox4.Value = "RPM"
        '
        'TextBox6
        '
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.5833339691162109, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox6.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox6.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox6.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox6.Value = "TPS"
        '
        'TextBox12
        '
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6333326697349548, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox12.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox12.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox12.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox12.StyleName = ""
        Me.TextBox12.Value = "Engine Temp"
        '
        'TextBox10
        '
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6833329200744629, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox10.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox10.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox10.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox10.StyleName = ""
        Me.TextBox10.Value = "Intake Pressure"
        '
        'TextBox16
        '
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.8666666746139526, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox16.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox16.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox16.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox16.StyleName = ""
        Me.TextBox16.Value = "Throttle Accelerator"
        '
        'TextBox14
        '
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.8416664004325867, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox14.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox14.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox14.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox14.StyleName = ""
        Me.TextBox14.Value = "Present Torque"
        '
        'TextBox27
        '
        Me.TextBox27.Name = "TextBox1"
        Me.TextBox27.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.42500028014183044, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox27.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox27.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox27.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        '
        'TextBox28
        '
        Me.TextBox28.Name = "TextBox4"
        Me.TextBox28.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.7666663527488708, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox28.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox28.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox28.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox28.Value = "RPM"
        '
        'TextBox29
        '
        Me.TextBox29.Name = "TextBox6"
        Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.5833339691162109, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox29.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox29.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox29.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox29.Value = "TPS"
        '
        'TextBox30
        '
        Me.TextBox30.Name = "TextBox12"
        Me.TextBox30.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6333326697349548, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox30.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox30.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox30.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox30.StyleName = ""
        Me.TextBox30.Value = "Engine Temp"
        '
        'TextBox31
        '
        Me.TextBox31.Name = "TextBox10"
        Me.TextBox31.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6833329200744629, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox31.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox31.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox31.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox31.StyleName = ""
        Me.TextBox31.Value = "Exhaust"
        '
        'TextBox32
        '
        Me.TextBox32.Name = "TextBox16"
        Me.TextBox32.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.8666666746139526, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox32.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox32.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox32.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox32.StyleName = ""
        Me.TextBox32.Value = "Battery"
        '
        'pageHeaderSection1
        '
        Me.pageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(1.7833333015441895, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.pageHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox_Address, Me.PictureBox1, Me.TextBox3, Me.Shape1, Me.Shape2, Me.TextBox5})
        Me.pageHeaderSection1.Name = "pageHeaderSection1"
        Me.pageHeaderSection1.PrintOnLastPage = True
        '
        'TextBox_Address
        '
        Me.TextBox_Address.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.4000000059604645, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.30000001192092896, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox_Address.Multiline = True
        Me.TextBox_Address.Name = "TextBox_Address"
        Me.TextBox_Address.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.9999210834503174, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.8999999761581421, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox_Address.Style.Font.Bold = True
        Me.TextBox_Address.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox_Address.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox_Address.Value = "Address"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.4000000953674316, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.30000001192092896, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.PictureBox1.MimeType = ""
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.799999952316284, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.8999999761581421, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.PictureBox1.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
        Me.PictureBox1.Value = ""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.3542060852050781, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.2999999523162842, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.800000190734863, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.30000001192092896, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox3.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(18.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox3.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox3.Value = "Service Report"
        '
        'Shape1
        '
        Me.Shape1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.008333333767950535, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.2000788450241089, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Shape1.Name = "Shape1"
        Me.Shape1.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.4916276931762695, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.10000000149011612, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Shape1.Style.Color = System.Drawing.Color.Firebrick
        Me.Shape1.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(8.0, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'Shape2
        '
        Me.Shape2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.008333333767950535, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.600078821182251, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Shape2.Name = "Shape1"
        Me.Shape2.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.4916276931762695, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.10000000149011612, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Shape2.Style.Color = System.Drawing.Color.Firebrick
        Me.Shape2.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(8.0, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.9000000953674316, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.10000000149011612, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.0, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox5.Value = "= Now()"
        '
        'detail
        '
        Me.detail.Height = New Telerik.Reporting.Drawing.Unit(7.658255100250244, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.detail.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Panel3, Me.Panel2, Me.Panel1, Me.Chart1, Me.Chart2})
        Me.detail.KeepTogether = True
        Me.detail.Name = "detail"
        '
        'Panel3
        '
        Me.Panel3.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Html_summery})
        Me.Panel3.KeepTogether = True
        Me.Panel3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.000039354959881165996, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.09992115944623947, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.499921798706055, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.4000000059604645, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Panel3.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.Panel3.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        '
        'Html_summery
        '
        Me.Html_summery.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.09996064752340317, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.10000000149011612, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Html_summery.Name = "Html_summery"
        Me.Html_summery.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.308412075042725, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Html_summery.Value = "HtmlTextBox1"
        '
        'Panel2
        '
        Me.Panel2.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Html_Occurred})
        Me.Panel2.KeepTogether = True
        Me.Panel2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.0999211072921753, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.499960899353027, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.4000000059604645, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Panel2.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.Panel2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        '
        'Html_Occurred
        '
        Me.Html_Occurred.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0999605804681778, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.10000000149011612, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Html_Occurred.Name = "Html_Occurred"
        Me.Html_Occurred.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.308412075042725, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Html_Occurred.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.None
        Me.Html_Occurred.Value = "HtmlTextBox1"
        '
        'Panel1
        '
        Me.Panel1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Html_active})
        Me.Panel1.KeepTogether = True
        Me.Panel1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.5999211668968201, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.499960899353027, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.4000000059604645, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Panel1.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.Panel1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Inset
        Me.Panel1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.Panel1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Inset
        '
        'Html_active
        '
        Me.Html_active.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0999605804681778, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.10000000149011612, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Html_active.Name = "Html_active"
        Me.Html_active.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.308412075042725, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Html_active.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.None
        Me.Html_active.Value = "HtmlTextBox1"
        '
        'Chart1
        '
        Me.Chart1.AutoLayout = True
        Me.Chart1.BitmapResolution = 120.0!
        CType(Me.Chart1.ChartTitle.Appearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart1.ChartTitle.TextBlock.Text = "Runtime By Key Type"
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.5999211072921753, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.XAxis.MaxValue = 4.0R
        Me.Chart1.PlotArea.XAxis.MinValue = 1.0R
        Me.Chart1.PlotArea.YAxis2.MaxValue = 50.0R
        Me.Chart1.PlotArea.YAxis2.MinValue = -50.0R
        Me.Chart1.PlotArea.YAxis2.Step = 10.0R
        chartSeries1.Appearance.Border.Color = System.Drawing.Color.White
        chartSeries1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
        chartSeries1.Appearance.LegendDisplayMode = Telerik.Reporting.Charting.ChartSeriesLegendDisplayMode.ItemLabels
        CType(chartSeries1.Appearance.TextAppearance, Telerik.Reporting.Charting.Styles.StyleTextBlock).TextProperties.Color = System.Drawing.Color.White
        CType(chartSeries1.Appearance.TextAppearance, Telerik.Reporting.Charting.Styles.StyleTextBlock).TextProperties.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chartSeriesItem1.Appearance.Border.Color = System.Drawing.Color.Lime
        chartSeriesItem1.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        chartSeriesItem1.Appearance.FillStyle.MainColor = System.Drawing.Color.Lime
        CType(chartSeriesItem1.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.White
        CType(chartSeriesItem1.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        CType(chartSeriesItem1.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Text = "Normal"
        chartSeriesItem1.Name = "Normal"
        chartSeriesItem2.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        chartSeriesItem2.Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
        CType(chartSeriesItem2.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.White
        CType(chartSeriesItem2.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        CType(chartSeriesItem2.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Text = "Learning"
        chartSeriesItem2.Name = "Learning"
        chartSeriesItem3.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        chartSeriesItem3.Appearance.FillStyle.MainColor = System.Drawing.Color.Fuchsia
        CType(chartSeriesItem3.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.White
        CType(chartSeriesItem3.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        CType(chartSeriesItem3.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Text = "Rental"
        chartSeriesItem3.Name = "Rental"
        chartSeriesItem4.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        chartSeriesItem4.Appearance.FillStyle.MainColor = System.Drawing.Color.Red
        CType(chartSeriesItem4.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.White
        CType(chartSeriesItem4.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        CType(chartSeriesItem4.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Text = "Limp"
        chartSeriesItem4.Name = "Limp"
        chartSeries1.Items.AddRange(New Telerik.Reporting.Charting.ChartSeriesItem() {chartSeriesItem1, chartSeriesItem2, chartSeriesItem3, chartSeriesItem4})
        chartSeries1.Name = ""
        chartSeries1.YAxisType = Telerik.Reporting.Charting.ChartYAxisType.Secondary
        Me.Chart1.Series.AddRange(New Telerik.Reporting.Charting.ChartSeries() {chartSeries1})
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.499960899353027, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(2.799999952316284, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Chart1.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.Chart1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        '
        'Chart2
        '
        Me.Chart2.AutoLayout = True
        Me.Chart2.BitmapResolution = 120.0!
        CType(Me.Chart2.ChartTitle.Appearance, Telerik.Reporting.Charting.Styles.LayoutStyle).Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart2.ChartTitle.TextBlock.Text = "Runtime By RPM"
        Me.Chart2.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00000025431316430513107, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(4.599921226501465, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Chart2.Name = "Chart1"
        Me.Chart2.PlotArea.XAxis.MaxValue = 6.0R
        Me.Chart2.PlotArea.XAxis.MinValue = 1.0R
        Me.Chart2.PlotArea.YAxis2.MaxValue = 50.0R
        Me.Chart2.PlotArea.YAxis2.MinValue = -50.0R
        Me.Chart2.PlotArea.YAxis2.Step = 10.0R
        chartSeries2.Appearance.Border.Color = System.Drawing.Color.Black
        chartSeries2.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
        chartSeries2.Appearance.LegendDisplayMode = Telerik.Reporting.Charting.ChartSeriesLegendDisplayMode.ItemLabels
        chartSeriesItem5.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        chartSeriesItem5.Appearance.FillStyle.MainColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(chartSeriesItem5.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.White
        CType(chartSeriesItem5.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        chartSeriesItem5.Name = "0 - 1999"
        chartSeriesItem5.PointAppearance.FillStyle.MainColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        chartSeriesItem6.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        chartSeriesItem6.Appearance.FillStyle.MainColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        CType(chartSeriesItem6.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.White
        CType(chartSeriesItem6.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        chartSeriesItem6.Name = "2000 - 3999"
        chartSeriesItem7.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        chartSeriesItem7.Appearance.FillStyle.MainColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(chartSeriesItem7.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.White
        CType(chartSeriesItem7.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        chartSeriesItem7.Name = "4000 - 6499"
        chartSeriesItem8.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        chartSeriesItem8.Appearance.FillStyle.MainColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(chartSeriesItem8.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.White
        CType(chartSeriesItem8.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        chartSeriesItem8.Name = "6500 - 7499"
        chartSeriesItem9.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        chartSeriesItem9.Appearance.FillStyle.MainColor = System.Drawing.Color.Fuchsia
        CType(chartSeriesItem9.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.White
        CType(chartSeriesItem9.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        chartSeriesItem9.Name = "7500 - 8149"
        chartSeriesItem10.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        chartSeriesItem10.Appearance.FillStyle.MainColor = System.Drawing.Color.Red
        CType(chartSeriesItem10.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.White
        CType(chartSeriesItem10.Label, Telerik.Reporting.Charting.ChartBaseLabel).TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        chartSeriesItem10.Name = "8150 +"
        chartSeries2.Items.AddRange(New Telerik.Reporting.Charting.ChartSeriesItem() {chartSeriesItem5, chartSeriesItem6, chartSeriesItem7, chartSeriesItem8, chartSeriesItem9, chartSeriesItem10})
        chartSeries2.Name = ""
        chartSeries2.YAxisType = Telerik.Reporting.Charting.ChartYAxisType.Secondary
        Me.Chart2.Series.AddRange(New Telerik.Reporting.Charting.ChartSeries() {chartSeries2})
        Me.Chart2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.499960899353027, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(2.799999952316284, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Chart2.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.Chart2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        '
        'pageFooterSection1
        '
        Me.pageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.550000011920929, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.pageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox2})
        Me.pageFooterSection1.Name = "pageFooterSection1"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.3541666567325592, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.10000000149011612, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.800000190734863, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.30000001192092896, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox2.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(6.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox2.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox2.TextWrap = False
        Me.TextBox2.Value = ""
        '
        'Group1
        '
        Me.Group1.GroupFooter = Me.GroupFooterSection1
        Me.Group1.GroupHeader = Me.GroupHeaderSection1
        Me.Group1.Name = "Group1"
        '
        'GroupFooterSection1
        '
        Me.GroupFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(2.7166666984558105, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.GroupFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Panel4, Me.Panel5})
        Me.GroupFooterSection1.Name = "GroupFooterSection1"
        Me.GroupFooterSection1.PageBreak = Telerik.Reporting.PageBreak.Before
        '
        'Panel4
        '
        Me.Panel4.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox18, Me.Table1})
        Me.Panel4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.499960899353027, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.0, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Panel4.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.Panel4.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        '
        'TextBox18
        '
        Me.TextBox18.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.1250197887420654, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.15000000596046448, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.2415878772735596, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.2999211549758911, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox18.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox18.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.None
        Me.TextBox18.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox18.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox18.Value = "Last 30 or 60 Second History"
        '
        'Table1
        '
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.42500028014183044, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.7666663527488708, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.5833339691162109, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.6333326697349548, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.6833329200744629, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.8666666746139526, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.8416664004325867, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table1.Body.Rows.Add(New Telerik.Reporting.TableBodyRow(New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table1.Body.SetCellContent(0, 0, Me.TextBox7)
        Me.Table1.Body.SetCellContent(0, 1, Me.TextBox8)
        Me.Table1.Body.SetCellContent(0, 2, Me.TextBox9)
        Me.Table1.Body.SetCellContent(0, 4, Me.TextBox11)
        Me.Table1.Body.SetCellContent(0, 3, Me.TextBox13)
        Me.Table1.Body.SetCellContent(0, 6, Me.TextBox15)
        Me.Table1.Body.SetCellContent(0, 5, Me.TextBox17)
        TableGroup1.ReportItem = Me.TextBox1
        TableGroup2.ReportItem = Me.TextBox4
        TableGroup3.ReportItem = Me.TextBox6
        TableGroup4.Name = "Group2"
        TableGroup4.ReportItem = Me.TextBox12
        TableGroup5.Name = "Group1"
        TableGroup5.ReportItem = Me.TextBox10
        TableGroup6.Name = "Group4"
        TableGroup6.ReportItem = Me.TextBox16
        TableGroup7.Name = "Group3"
        TableGroup7.ReportItem = Me.TextBox14
        Me.Table1.ColumnGroups.Add(TableGroup1)
        Me.Table1.ColumnGroups.Add(TableGroup2)
        Me.Table1.ColumnGroups.Add(TableGroup3)
        Me.Table1.ColumnGroups.Add(TableGroup4)
        Me.Table1.ColumnGroups.Add(TableGroup5)
        Me.Table1.ColumnGroups.Add(TableGroup6)
        Me.Table1.ColumnGroups.Add(TableGroup7)
        Me.Table1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox11, Me.TextBox13, Me.TextBox15, Me.TextBox17, Me.TextBox1, Me.TextBox4, Me.TextBox6, Me.TextBox12, Me.TextBox10, Me.TextBox16, Me.TextBox14})
        Me.Table1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.8416666388511658, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.44999998807907104, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Table1.Name = "Table1"
        TableGroup8.Grouping.AddRange(New Telerik.Reporting.Data.Grouping() {New Telerik.Reporting.Data.Grouping("")})
        TableGroup8.Name = "DetailGroup"
        Me.Table1.RowGroups.Add(TableGroup8)
        Me.Table1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.799999237060547, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.4000000059604645, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Table1.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.Table1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        '
        'TextBox7
        '
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.42500028014183044, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox7.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox7.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox7.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox7.Value = "=Fields.col1"
        '
        'TextBox8
        '
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.7666663527488708, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox8.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox8.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox8.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox8.Value = "=Fields.col2"
        '
        'TextBox9
        '
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.5833339691162109, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox9.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox9.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox9.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox9.Value = "=Fields.col3"
        '
        'TextBox11
        '
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6833329200744629, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox11.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox11.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox11.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox11.StyleName = ""
        Me.TextBox11.Value = "=Fields.col5"
        '
        'TextBox13
        '
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6333326697349548, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox13.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox13.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox13.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox13.StyleName = ""
        Me.TextBox13.Value = "=Fields.col4"
        '
        'TextBox15
        '
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.8416664004325867, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox15.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox15.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox15.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox15.StyleName = ""
        Me.TextBox15.Value = "=Fields.col7"
        '
        'TextBox17
        '
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.8666666746139526, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox17.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox17.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox17.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox17.StyleName = ""
        Me.TextBox17.Value = "=Fields.col6"
        '
        'Panel5
        '
        Me.Panel5.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox19, Me.Table2})
        Me.Panel5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.5, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Panel5.Name = "Panel4"
        Me.Panel5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.499960899353027, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.0, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Panel5.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.Panel5.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        '
        'TextBox19
        '
        Me.TextBox19.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.899999976158142, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.15000000596046448, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox19.Name = "TextBox18"
        Me.TextBox19.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.700000047683716, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.2999211549758911, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox19.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox19.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.None
        Me.TextBox19.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox19.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox19.Value = "Last 30 or 60 Second History (DI)"
        '
        'Table2
        '
        Me.Table2.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.42500028014183044, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table2.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.7666663527488708, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table2.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.5833339691162109, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table2.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.6333327293395996, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table2.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.6833328604698181, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table2.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(New Telerik.Reporting.Drawing.Unit(0.8666666746139526, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table2.Body.Rows.Add(New Telerik.Reporting.TableBodyRow(New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch)))
        Me.Table2.Body.SetCellContent(0, 0, Me.TextBox20)
        Me.Table2.Body.SetCellContent(0, 1, Me.TextBox21)
        Me.Table2.Body.SetCellContent(0, 2, Me.TextBox22)
        Me.Table2.Body.SetCellContent(0, 4, Me.TextBox23)
        Me.Table2.Body.SetCellContent(0, 3, Me.TextBox24)
        Me.Table2.Body.SetCellContent(0, 5, Me.TextBox26)
        TableGroup9.ReportItem = Me.TextBox27
        TableGroup10.ReportItem = Me.TextBox28
        TableGroup11.ReportItem = Me.TextBox29
        TableGroup12.Name = "Group2"
        TableGroup12.ReportItem = Me.TextBox30
        TableGroup13.Name = "Group1"
        TableGroup13.ReportItem = Me.TextBox31
        TableGroup14.Name = "Group4"
        TableGroup14.ReportItem = Me.TextBox32
        Me.Table2.ColumnGroups.Add(TableGroup9)
        Me.Table2.ColumnGroups.Add(TableGroup10)
        Me.Table2.ColumnGroups.Add(TableGroup11)
        Me.Table2.ColumnGroups.Add(TableGroup12)
        Me.Table2.ColumnGroups.Add(TableGroup13)
        Me.Table2.ColumnGroups.Add(TableGroup14)
        Me.Table2.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox20, Me.TextBox21, Me.TextBox22, Me.TextBox23, Me.TextBox24, Me.TextBox26, Me.TextBox27, Me.TextBox28, Me.TextBox29, Me.TextBox30, Me.TextBox31, Me.TextBox32})
        Me.Table2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.100000023841858, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.44999998807907104, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Table2.Name = "Table2"
        TableGroup15.Grouping.AddRange(New Telerik.Reporting.Data.Grouping() {New Telerik.Reporting.Data.Grouping("")})
        TableGroup15.Name = "DetailGroup"
        Me.Table2.RowGroups.Add(TableGroup15)
        Me.Table2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.9583327770233154, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.4000000059604645, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Table2.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.Table2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        '
        'TextBox20
        '
        Me.TextBox20.Name = "TextBox7"
        Me.TextBox20.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.42500028014183044, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox20.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox20.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox20.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox20.Value = "=Fields.col1"
        '
        'TextBox21
        '
        Me.TextBox21.Name = "TextBox8"
        Me.TextBox21.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.7666663527488708, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox21.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox21.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox21.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox21.Value = "=Fields.col2"
        '
        'TextBox22
        '
        Me.TextBox22.Name = "TextBox9"
        Me.TextBox22.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.5833339691162109, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox22.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox22.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox22.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox22.Value = "=Fields.col3"
        '
        'TextBox23
        '
        Me.TextBox23.Name = "TextBox11"
        Me.TextBox23.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6833329200744629, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox23.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox23.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox23.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox23.StyleName = ""
        Me.TextBox23.Value = "=Fields.col5"
        '
        'TextBox24
        '
        Me.TextBox24.Name = "TextBox13"
        Me.TextBox24.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6333326697349548, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox24.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox24.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox24.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox24.StyleName = ""
        Me.TextBox24.Value = "=Fields.col4"
        '
        'TextBox26
        '
        Me.TextBox26.Name = "TextBox17"
        Me.TextBox26.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.8666666746139526, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.20000000298023224, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox26.Style.BorderColor.Default = System.Drawing.Color.Firebrick
        Me.TextBox26.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Inset
        Me.TextBox26.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox26.StyleName = ""
        Me.TextBox26.Value = "=Fields.col6"
        '
        'GroupHeaderSection1
        '
        Me.GroupHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.0416666679084301, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.GroupHeaderSection1.Name = "GroupHeaderSection1"
        Me.GroupHeaderSection1.Style.Visible = False
        '
        'Report1
        '
        Me.Groups.AddRange(New Telerik.Reporting.Group() {Me.Group1})
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.GroupHeaderSection1, Me.GroupFooterSection1, Me.pageHeaderSection1, Me.detail, Me.pageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(0.25, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1.0, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1.0, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(6.5, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.Name = "Report1"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' This header prints on every page, the last included. The group footer page therefore also
    ''' gets the address, the picture, the title between the two Firebrick rules, and the Now()
    ''' timestamp evaluated at render time.
    ''' </summary>
    Friend WithEvents pageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    ''' <summary>
    ''' Items are 6.5 in wide to match Width; 6.5 plus two 1 in margins gives the 8.5 in Letter
    ''' width. The 1.78 in header, 7.66 in detail, 0.55 in footer and 0.25 in bottom margin total
    ''' 10.24 in, under 11 in, so the kept-together detail fits on one page.
    ''' </summary>
    Friend WithEvents detail As Telerik.Reporting.DetailSection
    ''' <summary>
    ''' Its one text box is 6 pt and does not wrap, so the 0.55 in height holds a single line.
    ''' </summary>
    Friend WithEvents pageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents TextBox_Address As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Stretch sizing scales any image to fill 2.8 by 0.9 in, ignoring its aspect ratio.
    ''' </summary>
    Friend WithEvents PictureBox1 As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents Shape1 As Telerik.Reporting.Shape
    Friend WithEvents Shape2 As Telerik.Reporting.Shape
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The three panels sit at 0.1, 0.6 and 1.1 in, so the page reads summary, then active, then
    ''' occurred. Each 0.4 in panel holds a 0.2 in HTML box, and the charts follow at 1.6 and 4.6
    ''' in, ending at 7.4 in.
    ''' </summary>
    Friend WithEvents Panel3 As Telerik.Reporting.Panel
    Friend WithEvents Html_summery As Telerik.Reporting.HtmlTextBox
    Friend WithEvents Panel2 As Telerik.Reporting.Panel
    Friend WithEvents Html_Occurred As Telerik.Reporting.HtmlTextBox
    Friend WithEvents Panel1 As Telerik.Reporting.Panel
    Friend WithEvents Html_active As Telerik.Reporting.HtmlTextBox
    ''' <summary>
    ''' X axis 1 to 4 matches the four key-type items; adding an item needs MaxValue raised.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    ''' <summary>
    ''' X axis 1 to 6 matches the six RPM bands.
    ''' </summary>
    Friend WithEvents Chart2 As Telerik.Reporting.Chart
    ''' <summary>
    ''' Its header is hidden and 0.04 in tall; the group carries the footer, which starts a new
    ''' page.
    ''' </summary>
    Friend WithEvents Group1 As Telerik.Reporting.Group
    ''' <summary>
    ''' Breaking before puts both history tables on a new page. Its 2.72 in height fits two 1 in
    ''' panels placed at 0.2 and 1.5 in.
    ''' </summary>
    Friend WithEvents GroupFooterSection1 As Telerik.Reporting.GroupFooterSection
    Friend WithEvents GroupHeaderSection1 As Telerik.Reporting.GroupHeaderSection
    Friend WithEvents Panel4 As Telerik.Reporting.Panel
    Friend WithEvents TextBox18 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Field colN fills column N; the source must expose col1 to col7.
    ''' </summary>
    Friend WithEvents Table1 As Telerik.Reporting.Table
    ''' <summary>
    ''' Cells are placed by zero-based column, whatever the declaration order. TextBox13 (col4) is
    ''' column 3, under Engine Temp, and TextBox11 (col5) is column 4, under Intake Pressure.
    ''' </summary>
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox13 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox15 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox17 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The header above col1 has no text. Each header box width matches its body column, and the
    ''' seven widths sum to the table's 4.8 in.
    ''' </summary>
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox16 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    Friend WithEvents Panel5 As Telerik.Reporting.Panel
    Friend WithEvents TextBox19 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Same col1 to col6 fields as Table1, but col5 and col6 are headed Exhaust and Battery here.
    ''' </summary>
    Friend WithEvents Table2 As Telerik.Reporting.Table
    ''' <summary>
    ''' The six body columns total the table's 3.96 in. The detail grouping with an empty expression
    ''' repeats the body row once per record.
    ''' </summary>
    Friend WithEvents TextBox20 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox21 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox22 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox23 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox24 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox26 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox27 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox28 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox30 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox31 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox32 As Telerik.Reporting.TextBox
End Class
