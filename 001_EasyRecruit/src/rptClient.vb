Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

''' <summary>
''' Client list report. The detail band prints one table row per client, and the footer count comes
''' from the handlers at the end of the class.
''' </summary>
Public Class rptClient
    Inherits DevExpress.XtraReports.UI.XtraReport
    ''' <summary>
    ''' Count of client rows printed so far. It is set to 0 each time the document is built and is
    ''' otherwise only changed by the two cell event handlers below.
    ''' </summary>
    Private i As Integer = 0


#Region " Designer generated code "

    ''' <summary>
    ''' Builds a printable client list on the DevExpress report engine, with a page header, a
    ''' six-column table row per data record and a report footer that shows a client count. The
    ''' designer code lays out every band and control, including alternating Even and Odd row styles
    ''' and two header panels placed at the same position and size. The count lives in the field i
    ''' and is driven only by print events: the report's BeforePrint stamps today's date and zeroes
    ''' i, then the name cell's BeforePrint and AfterPrint handlers update it row by row and rewrite
    ''' the footer text each time. The reset must run before the first detail row prints.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass makes this call reach this class's own parameterless constructor, so
        ' InitializeComponent runs before the report is added to the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

    End Sub

    ''' <summary>
    ''' Both constructors end here, so every instance has its bands and controls built by
    ''' InitializeComponent before it is used or added to a container.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer container is released only on an explicit Dispose call, when disposing is
        ' True; the base class is disposed in either case.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Private WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Private WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents lbDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lbTitle As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' XrTable7 and the labels inside its two cells are created with Visible set to False, and
    ''' nothing shown here turns it on, so it stays out of the printed header.
    ''' </summary>
    Friend WithEvents XrTable7 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow7 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lbOccupation As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lbCompany As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents xrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents xrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrTable2 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents xrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents xrTable3 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents xrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    ''' <summary>
    ''' The footer text of this cell is replaced by the handlers below on each printed row, so the
    ''' "Total Clients:" text set in the designer is only a starting value.
    ''' </summary>
    Friend WithEvents clOrderCount As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' clTotal is created hidden, so only the count cell and the blank middle cell show in the
    ''' report footer.
    ''' </summary>
    Friend WithEvents clTotal As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents EvenStyle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents OddStyle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents xrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents xrTotalAmount As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrPositionTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrPositionLevel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrNoOfPositon As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrIndustryType As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' This field must stay WithEvents, because the Handles clauses on both row handlers bind to
    ''' its BeforePrint and AfterPrint events.
    ''' </summary>
    Friend WithEvents xrClientName As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrClientName1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrCity As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrState As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrPhone As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrEmail As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    ''' <summary>
    ''' xrPanCustom and XrPanFix share the location (25, 8) and the size 684 by 92, so if both are
    ''' visible they print over each other.
    ''' </summary>
    Friend WithEvents xrPanCustom As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents xrlblT2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblT1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrPicCustom As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrPanFix As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents xrPicFix As DevExpress.XtraReports.UI.XRPictureBox

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary3 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.xrTable2 = New DevExpress.XtraReports.UI.XRTable
        Me.xrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow
        Me.xrClientName = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrIndustryType = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrCity = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrState = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrPhone = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrEmail = New DevExpress.XtraReports.UI.XRTableCell
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.xrTable1 = New DevExpress.XtraReports.UI.XRTable
        Me.xrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow
        Me.xrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTable7 = New DevExpress.XtraReports.UI.XRTable
        Me.XrTableRow7 = New DevExpress.XtraReports.UI.XRTableRow
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrPositionTitle = New DevExpress.XtraReports.UI.XRLabel
        Me.lbOccupation = New DevExpress.XtraReports.UI.XRLabel
        Me.xrClientName1 = New DevExpress.XtraReports.UI.XRLabel
        Me.lbCompany = New DevExpress.XtraReports.UI.XRLabel
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel
        Me.xrNoOfPositon = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel
        Me.xrPositionLevel = New DevExpress.XtraReports.UI.XRLabel
        Me.lbTitle = New DevExpress.XtraReports.UI.XRLabel
        Me.lbDate = New DevExpress.XtraReports.UI.XRLabel
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.xrPanel1 = New DevExpress.XtraReports.UI.XRPanel
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.xrTable3 = New DevExpress.XtraReports.UI.XRTable
        Me.xrTableRow3 = New DevExpress.XtraReports.UI.XRTableRow
        Me.clOrderCount = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrTotalAmount = New DevExpress.XtraReports.UI.XRTableCell
        Me.clTotal = New DevExpress.XtraReports.UI.XRTableCell
        Me.EvenStyle = New DevExpress.XtraReports.UI.XRControlStyle
        Me.OddStyle = New DevExpress.XtraReports.UI.XRControlStyle
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.xrPanCustom = New DevExpress.XtraReports.UI.XRPanel
        Me.xrlblT2 = New DevExpress.XtraReports.UI.XRLabel
        Me.xrlblT1 = New DevExpress.XtraReports.UI.XRLabel
        Me.xrPicCustom = New DevExpress.XtraReports.UI.XRPictureBox
        Me.XrPanFix = New DevExpress.XtraReports.UI.XRPanel
        Me.xrPicFix = New DevExpress.XtraReports.UI.XRPictureBox
        CType(Me.xrTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XrTable7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xrTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrTable2})
        Me.Detail.Height = 19
        Me.Detail.Name = "Detail"
        '
        'xrTable2
        '
        Me.xrTable2.EvenStyleName = "EvenStyle"
        Me.xrTable2.Location = New System.Drawing.Point(16, 0)
        Me.xrTable2.Name = "xrTable2"
        Me.xrTable2.OddStyleName = "OddStyle"
        Me.xrTable2.ParentStyleUsing.UseFont = False
        Me.xrTable2.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.xrTableRow2})
        Me.xrTable2.Size = New System.Drawing.Size(716, 19)
        '
        'xrTableRow2
        '
        Me.xrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.xrClientName, Me.xrIndustryType, Me.xrCity, Me.xrState, Me.xrPhone, Me.xrEmail})
        Me.xrTableRow2.EvenStyleName = "EvenStyle"
        Me.xrTableRow2.Name = "xrTableRow2"
        Me.xrTableRow2.OddStyleName = "OddStyle"
        Me.xrTableRow2.Size = New System.Drawing.Size(716, 19)
        '
        'xrClientName
        '
        Me.xrClientName.Borders = DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom Or DevExpress.XtraPrinting.BorderSide.Right
        Me.xrClientName.Location = New System.Drawing.Point(0, 0)
        Me.xrClientName.Name = "xrClientName"
        Me.xrClientName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrClientName.ParentStyleUsing.UseBorders = False
        Me.xrClientName.Size = New System.Drawing.Size(158, 19)
        XrSummary1.Func = DevExpress.XtraReports.UI.SummaryFunc.Count
        Me.xrClientName.Summary = XrSummary1
        Me.xrClientName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrIndustryType
        '
        Me.xrIndustryType.Location = New System.Drawing.Point(158, 0)
        Me.xrIndustryType.Name = "xrIndustryType"
        Me.xrIndustryType.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrIndustryType.Size = New System.Drawing.Size(150, 19)
        Me.xrIndustryType.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrCity
        '
        Me.xrCity.Location = New System.Drawing.Point(308, 0)
        Me.xrCity.Name = "xrCity"
        Me.xrCity.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrCity.Size = New System.Drawing.Size(92, 19)
        Me.xrCity.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrState
        '
        Me.xrState.Location = New System.Drawing.Point(400, 0)
        Me.xrState.Name = "xrState"
        Me.xrState.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrState.Size = New System.Drawing.Size(117, 19)
        Me.xrState.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrPhone
        '
        Me.xrPhone.Location = New System.Drawing.Point(517, 0)
        Me.xrPhone.Name = "xrPhone"
        Me.xrPhone.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrPhone.Size = New System.Drawing.Size(99, 19)
        Me.xrPhone.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrEmail
        '
        Me.xrEmail.Location = New System.Drawing.Point(616, 0)
        Me.xrEmail.Name = "xrEmail"
        Me.xrEmail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrEmail.Size = New System.Drawing.Size(100, 19)
        Me.xrEmail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanFix, Me.xrPanCustom, Me.xrTable1, Me.XrTable7, Me.lbTitle, Me.lbDate})
        Me.PageHeader.Height = 274
        Me.PageHeader.Name = "PageHeader"
        '
        'xrTable1
        '
        Me.xrTable1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.xrTable1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.xrTable1.Dock = DevExpress.XtraReports.UI.XRDockStyle.Bottom
        Me.xrTable1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.xrTable1.ForeColor = System.Drawing.Color.Black
        Me.xrTable1.Location = New System.Drawing.Point(16, 241)
        Me.xrTable1.Name = "xrTable1"
        Me.xrTable1.ParentStyleUsing.UseBackColor = False
        Me.xrTable1.ParentStyleUsing.UseBorderColor = False
        Me.xrTable1.ParentStyleUsing.UseFont = False
        Me.xrTable1.ParentStyleUsing.UseForeColor = False
        Me.xrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.xrTableRow1})
        Me.xrTable1.Size = New System.Drawing.Size(716, 33)
        '
        'xrTableRow1
        '
        Me.xrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.xrTableCell1, Me.XrTableCell4, Me.XrTableCell10, Me.XrTableCell2, Me.XrTableCell3, Me.XrTableCell5})
        Me.xrTableRow1.Name = "xrTableRow1"
        Me.xrTableRow1.Size = New System.Drawing.Size(716, 33)
        '
        'xrTableCell1
        '
        Me.xrTableCell1.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.xrTableCell1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrTableCell1.Location = New System.Drawing.Point(0, 0)
        Me.xrTableCell1.Name = "xrTableCell1"
        Me.xrTableCell1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrTableCell1.ParentStyleUsing.UseBorders = False
        Me.xrTableCell1.ParentStyleUsing.UseFont = False
        Me.xrTableCell1.Size = New System.Drawing.Size(158, 33)
        Me.xrTableCell1.Text = "Client Name"
        Me.xrTableCell1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom) _
                    Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell4.Location = New System.Drawing.Point(158, 0)
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell4.ParentStyleUsing.UseBorders = False
        Me.XrTableCell4.ParentStyleUsing.UseFont = False
        Me.XrTableCell4.Size = New System.Drawing.Size(150, 33)
        Me.XrTableCell4.Text = "Industry Type"
        Me.XrTableCell4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableCell10
        '
        Me.XrTableCell10.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom) _
                    Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell10.Location = New System.Drawing.Point(308, 0)
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell10.ParentStyleUsing.UseBorders = False
        Me.XrTableCell10.ParentStyleUsing.UseFont = False
        Me.XrTableCell10.Size = New System.Drawing.Size(92, 33)
        Me.XrTableCell10.Text = "City"
        Me.XrTableCell10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom) _
                    Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell2.Location = New System.Drawing.Point(400, 0)
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell2.ParentStyleUsing.UseBorders = False
        Me.XrTableCell2.ParentStyleUsing.UseFont = False
        Me.XrTableCell2.Size = New System.Drawing.Size(117, 33)
        Me.XrTableCell2.Text = "State/County"
        Me.XrTableCell2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom) _
                    Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell3.Location = New System.Drawing.Point(517, 0)
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell3.ParentStyleUsing.UseBorders = False
        Me.XrTableCell3.ParentStyleUsing.UseFont = False
        Me.XrTableCell3.Size = New System.Drawing.Size(99, 33)
        Me.XrTableCell3.Text = "Phone"
        Me.XrTableCell3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom) _
                    Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell5.Location = New System.Drawing.Point(616, 0)
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell5.ParentStyleUsing.UseBorders = False
        Me.XrTableCell5.ParentStyleUsing.UseFont = False
        Me.XrTableCell5.Size = New System.Drawing.Size(100, 33)
        Me.XrTableCell5.Text = "Email"
        Me.XrTableCell5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTable7
        '
        Me.XrTable7.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XrTable7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.XrTable7.Location = New System.Drawing.Point(17, 167)
        Me.XrTable7.Name = "XrTable7"
        Me.XrTable7.ParentStyleUsing.UseBackColor = False
        Me.XrTable7.ParentStyleUsing.UseBorderColor = False
        Me.XrTable7.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow7})
        Me.XrTable7.Size = New System.Drawing.Size(716, 58)
        Me.XrTable7.Visible = False
        '
        'XrTableRow7
        '
        Me.XrTableRow7.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell7, Me.XrTableCell9})
        Me.XrTableRow7.Name = "XrTableRow7"
        Me.XrTableRow7.Size = New System.Drawing.Size(716, 58)
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell7.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrPositionTitle, Me.lbOccupation, Me.xrClientName1, Me.lbCompany})
        Me.XrTableCell7.Location = New System.Drawing.Point(0, 0)
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell7.ParentStyleUsing.UseBorders = False
        Me.XrTableCell7.Size = New System.Drawing.Size(362, 58)
        Me.XrTableCell7.Text = "xrTableCell1"
        '
        'xrPositionTitle
        '
        Me.xrPositionTitle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.xrPositionTitle.ForeColor = System.Drawing.Color.Black
        Me.xrPositionTitle.Location = New System.Drawing.Point(100, 32)
        Me.xrPositionTitle.Multiline = True
        Me.xrPositionTitle.Name = "xrPositionTitle"
        Me.xrPositionTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrPositionTitle.ParentStyleUsing.UseBorderColor = False
        Me.xrPositionTitle.ParentStyleUsing.UseBorders = False
        Me.xrPositionTitle.ParentStyleUsing.UseFont = False
        Me.xrPositionTitle.ParentStyleUsing.UseForeColor = False
        Me.xrPositionTitle.Size = New System.Drawing.Size(226, 17)
        Me.xrPositionTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lbOccupation
        '
        Me.lbOccupation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbOccupation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.lbOccupation.Location = New System.Drawing.Point(8, 32)
        Me.lbOccupation.Name = "lbOccupation"
        Me.lbOccupation.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbOccupation.ParentStyleUsing.UseBorderColor = False
        Me.lbOccupation.ParentStyleUsing.UseBorders = False
        Me.lbOccupation.ParentStyleUsing.UseFont = False
        Me.lbOccupation.ParentStyleUsing.UseForeColor = False
        Me.lbOccupation.Size = New System.Drawing.Size(91, 17)
        Me.lbOccupation.Text = "Position Title:"
        Me.lbOccupation.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrClientName1
        '
        Me.xrClientName1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.xrClientName1.ForeColor = System.Drawing.Color.Black
        Me.xrClientName1.Location = New System.Drawing.Point(100, 8)
        Me.xrClientName1.Name = "xrClientName1"
        Me.xrClientName1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrClientName1.ParentStyleUsing.UseBorderColor = False
        Me.xrClientName1.ParentStyleUsing.UseBorders = False
        Me.xrClientName1.ParentStyleUsing.UseFont = False
        Me.xrClientName1.ParentStyleUsing.UseForeColor = False
        Me.xrClientName1.Size = New System.Drawing.Size(108, 16)
        Me.xrClientName1.Text = "[Invoice No]"
        Me.xrClientName1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lbCompany
        '
        Me.lbCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.lbCompany.Location = New System.Drawing.Point(8, 8)
        Me.lbCompany.Name = "lbCompany"
        Me.lbCompany.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbCompany.ParentStyleUsing.UseBorderColor = False
        Me.lbCompany.ParentStyleUsing.UseBorders = False
        Me.lbCompany.ParentStyleUsing.UseFont = False
        Me.lbCompany.ParentStyleUsing.UseForeColor = False
        Me.lbCompany.Size = New System.Drawing.Size(91, 17)
        Me.lbCompany.Text = "Client Name:"
        Me.lbCompany.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrTableCell9
        '
        Me.XrTableCell9.Borders = CType((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell9.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel3, Me.xrNoOfPositon, Me.XrLabel2, Me.xrPositionLevel})
        Me.XrTableCell9.Location = New System.Drawing.Point(362, 0)
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell9.ParentStyleUsing.UseBorders = False
        Me.XrTableCell9.Size = New System.Drawing.Size(354, 58)
        Me.XrTableCell9.Text = "xrTableCell2"
        '
        'XrLabel3
        '
        Me.XrLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.XrLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.XrLabel3.Location = New System.Drawing.Point(8, 8)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.ParentStyleUsing.UseBorderColor = False
        Me.XrLabel3.ParentStyleUsing.UseBorders = False
        Me.XrLabel3.ParentStyleUsing.UseFont = False
        Me.XrLabel3.ParentStyleUsing.UseForeColor = False
        Me.XrLabel3.Size = New System.Drawing.Size(100, 19)
        Me.XrLabel3.Text = "Position Level:"
        Me.XrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrNoOfPositon
        '
        Me.xrNoOfPositon.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.xrNoOfPositon.ForeColor = System.Drawing.Color.Black
        Me.xrNoOfPositon.Location = New System.Drawing.Point(108, 28)
        Me.xrNoOfPositon.Multiline = True
        Me.xrNoOfPositon.Name = "xrNoOfPositon"
        Me.xrNoOfPositon.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrNoOfPositon.ParentStyleUsing.UseBorderColor = False
        Me.xrNoOfPositon.ParentStyleUsing.UseBorders = False
        Me.xrNoOfPositon.ParentStyleUsing.UseFont = False
        Me.xrNoOfPositon.ParentStyleUsing.UseForeColor = False
        Me.xrNoOfPositon.Size = New System.Drawing.Size(177, 18)
        Me.xrNoOfPositon.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrLabel2
        '
        Me.XrLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.XrLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.XrLabel2.Location = New System.Drawing.Point(8, 28)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.ParentStyleUsing.UseBorderColor = False
        Me.XrLabel2.ParentStyleUsing.UseBorders = False
        Me.XrLabel2.ParentStyleUsing.UseFont = False
        Me.XrLabel2.ParentStyleUsing.UseForeColor = False
        Me.XrLabel2.Size = New System.Drawing.Size(100, 19)
        Me.XrLabel2.Text = "No of Vacancies:"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrPositionLevel
        '
        Me.xrPositionLevel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.xrPositionLevel.ForeColor = System.Drawing.Color.Black
        Me.xrPositionLevel.Location = New System.Drawing.Point(108, 8)
        Me.xrPositionLevel.Multiline = True
        Me.xrPositionLevel.Name = "xrPositionLevel"
        Me.xrPositionLevel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrPositionLevel.ParentStyleUsing.UseBorderColor = False
        Me.xrPositionLevel.ParentStyleUsing.UseBorders = False
        Me.xrPositionLevel.ParentStyleUsing.UseFont = False
        Me.xrPositionLevel.ParentStyleUsing.UseForeColor = False
        Me.xrPositionLevel.Size = New System.Drawing.Size(177, 18)
        Me.xrPositionLevel.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lbTitle
        '
        Me.lbTitle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lbTitle.Borders = DevExpress.XtraPrinting.BorderSide.Bottom
        Me.lbTitle.BorderWidth = 2
        Me.lbTitle.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lbTitle.Location = New System.Drawing.Point(17, 108)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbTitle.ParentStyleUsing.UseBorderColor = False
        Me.lbTitle.ParentStyleUsing.UseBorders = False
        Me.lbTitle.ParentStyleUsing.UseBorderWidth = False
        Me.lbTitle.ParentStyleUsing.UseFont = False
        Me.lbTitle.ParentStyleUsing.UseForeColor = False
        Me.lbTitle.Size = New System.Drawing.Size(716, 28)
        Me.lbTitle.Text = "Clients"
        Me.lbTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomLeft
        '
        'lbDate
        '
        Me.lbDate.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lbDate.Location = New System.Drawing.Point(17, 133)
        Me.lbDate.Name = "lbDate"
        Me.lbDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbDate.ParentStyleUsing.UseFont = False
        Me.lbDate.ParentStyleUsing.UseForeColor = False
        Me.lbDate.Size = New System.Drawing.Size(716, 16)
        Me.lbDate.Text = "[Date]"
        Me.lbDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrPanel1})
        Me.PageFooter.Height = 21
        Me.PageFooter.Name = "PageFooter"
        '
        'xrPanel1
        '
        Me.xrPanel1.BorderColor = System.Drawing.SystemColors.Desktop
        Me.xrPanel1.Borders = DevExpress.XtraPrinting.BorderSide.Top
        Me.xrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1})
        Me.xrPanel1.Location = New System.Drawing.Point(0, 0)
        Me.xrPanel1.Name = "xrPanel1"
        Me.xrPanel1.ParentStyleUsing.UseBorderColor = False
        Me.xrPanel1.ParentStyleUsing.UseBorders = False
        Me.xrPanel1.ParentStyleUsing.UseBorderWidth = False
        Me.xrPanel1.Size = New System.Drawing.Size(700, 21)
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.BorderColor = System.Drawing.Color.Transparent
        Me.XrPageInfo1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.XrPageInfo1.Location = New System.Drawing.Point(667, 0)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrPageInfo1.ParentStyleUsing.UseBorderColor = False
        Me.XrPageInfo1.ParentStyleUsing.UseFont = False
        Me.XrPageInfo1.Size = New System.Drawing.Size(41, 17)
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrTable3})
        Me.ReportFooter.Height = 31
        Me.ReportFooter.Name = "ReportFooter"
        '
        'xrTable3
        '
        Me.xrTable3.Dock = DevExpress.XtraReports.UI.XRDockStyle.Bottom
        Me.xrTable3.Location = New System.Drawing.Point(15, 8)
        Me.xrTable3.Name = "xrTable3"
        Me.xrTable3.ParentStyleUsing.UseFont = False
        Me.xrTable3.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.xrTableRow3})
        Me.xrTable3.Size = New System.Drawing.Size(716, 23)
        '
        'xrTableRow3
        '
        Me.xrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.clOrderCount, Me.xrTotalAmount, Me.clTotal})
        Me.xrTableRow3.Name = "xrTableRow3"
        Me.xrTableRow3.Size = New System.Drawing.Size(716, 23)
        '
        'clOrderCount
        '
        Me.clOrderCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.clOrderCount.BorderColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.clOrderCount.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.clOrderCount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.clOrderCount.Location = New System.Drawing.Point(0, 0)
        Me.clOrderCount.Name = "clOrderCount"
        Me.clOrderCount.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.clOrderCount.ParentStyleUsing.UseBackColor = False
        Me.clOrderCount.ParentStyleUsing.UseBorderColor = False
        Me.clOrderCount.ParentStyleUsing.UseBorders = False
        Me.clOrderCount.ParentStyleUsing.UseFont = False
        Me.clOrderCount.Size = New System.Drawing.Size(151, 23)
        XrSummary2.FormatString = "{0:'Order count: '#}"
        XrSummary2.Func = DevExpress.XtraReports.UI.SummaryFunc.Count
        Me.clOrderCount.Summary = XrSummary2
        Me.clOrderCount.Text = "Total Clients:"
        Me.clOrderCount.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xrTotalAmount
        '
        Me.xrTotalAmount.Location = New System.Drawing.Point(151, 0)
        Me.xrTotalAmount.Name = "xrTotalAmount"
        Me.xrTotalAmount.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrTotalAmount.Size = New System.Drawing.Size(300, 23)
        Me.xrTotalAmount.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'clTotal
        '
        Me.clTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.clTotal.BorderColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.clTotal.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.clTotal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.clTotal.Location = New System.Drawing.Point(451, 0)
        Me.clTotal.Name = "clTotal"
        Me.clTotal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.clTotal.ParentStyleUsing.UseBackColor = False
        Me.clTotal.ParentStyleUsing.UseBorderColor = False
        Me.clTotal.ParentStyleUsing.UseBorders = False
        Me.clTotal.ParentStyleUsing.UseFont = False
        Me.clTotal.Size = New System.Drawing.Size(265, 23)
        XrSummary3.FormatString = "TotalAmount:{0}"
        Me.clTotal.Summary = XrSummary3
        Me.clTotal.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.clTotal.Visible = False
        '
        'EvenStyle
        '
        Me.EvenStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.EvenStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.EvenStyle.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom) _
                    Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        Me.EvenStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.EvenStyle.Name = "EvenStyle"
        Me.EvenStyle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'OddStyle
        '
        Me.OddStyle.BackColor = System.Drawing.Color.Transparent
        Me.OddStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.OddStyle.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Bottom) _
                    Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        Me.OddStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.OddStyle.Name = "OddStyle"
        Me.OddStyle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 9
        Me.ReportHeader.Name = "ReportHeader"
        '
        'xrPanCustom
        '
        Me.xrPanCustom.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrlblT2, Me.xrlblT1, Me.xrPicCustom})
        Me.xrPanCustom.Location = New System.Drawing.Point(25, 8)
        Me.xrPanCustom.Name = "xrPanCustom"
        Me.xrPanCustom.Size = New System.Drawing.Size(684, 92)
        '
        'xrlblT2
        '
        Me.xrlblT2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrlblT2.Location = New System.Drawing.Point(75, 42)
        Me.xrlblT2.Name = "xrlblT2"
        Me.xrlblT2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrlblT2.ParentStyleUsing.UseFont = False
        Me.xrlblT2.Size = New System.Drawing.Size(600, 40)
        Me.xrlblT2.Text = "xrlblT2"
        '
        'xrlblT1
        '
        Me.xrlblT1.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrlblT1.Location = New System.Drawing.Point(75, 8)
        Me.xrlblT1.Name = "xrlblT1"
        Me.xrlblT1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrlblT1.ParentStyleUsing.UseFont = False
        Me.xrlblT1.Size = New System.Drawing.Size(600, 25)
        Me.xrlblT1.Text = "xrlblT1"
        Me.xrlblT1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrPicCustom
        '
        Me.xrPicCustom.Location = New System.Drawing.Point(8, 8)
        Me.xrPicCustom.Name = "xrPicCustom"
        Me.xrPicCustom.Size = New System.Drawing.Size(68, 75)
        Me.xrPicCustom.Sizing = DevExpress.XtraPrinting.ImageSizeMode.CenterImage
        '
        'XrPanFix
        '
        Me.XrPanFix.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrPicFix})
        Me.XrPanFix.Location = New System.Drawing.Point(25, 8)
        Me.XrPanFix.Name = "XrPanFix"
        Me.XrPanFix.Size = New System.Drawing.Size(684, 92)
        '
        'xrPicFix
        '
        Me.xrPicFix.Location = New System.Drawing.Point(8, 0)
        Me.xrPicFix.Name = "xrPicFix"
        Me.xrPicFix.Size = New System.Drawing.Size(659, 92)
        Me.xrPicFix.Sizing = DevExpress.XtraPrinting.ImageSizeMode.CenterImage
        '
        'rptClient
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter, Me.ReportFooter, Me.ReportHeader})
        Me.Margins = New System.Drawing.Printing.Margins(75, 42, 75, 75)
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.EvenStyle, Me.OddStyle})
        CType(Me.xrTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xrTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

#End Region

    Private Sub rptClient_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        ' Overwrites the "[Date]" placeholder just before printing, so the header shows the day
        ' the report is produced, not the day it was designed.
        lbDate.Text = Format(Date.Today, DateFormat)
        ' If i were not reset here, building the same report object a second time would add to the
        ' old count. For example, 12 rows built twice would show 24.
        i = 0

    End Sub

    ''' <summary>
    ''' Runs as each client's name cell prints. It bumps the running count and rewrites the footer
    ''' text, so the report footer, which prints after every row, shows the full total, e.g. 12 rows
    ''' give "Total Clients: 12".
    ''' </summary>
    Private Sub xrCode_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles xrClientName.BeforePrint
        i = i + 1
        Me.clOrderCount.Text = ""
        Me.clOrderCount.Text = "Total Clients: " & i.ToString
    End Sub

    ''' <summary>
    ''' For each row this runs after xrCode_BeforePrint, so on the first row i already counts that
    ''' row and equals 1 when it is checked.
    ''' </summary>
    Private Sub xrClientName_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles xrClientName.AfterPrint
        ' A first row whose name is blank is not counted as a client, so that case shows "Total
        ' Clients: 0" instead of 1. Any later blank row is still counted.
        If i = 1 And Me.xrClientName.Text.Trim = "" Then
            ' For example, if the first name is "  ", BeforePrint sets i to 1, Trim leaves "", and
            ' i returns to 0. The next named row then brings the count back to 1.
            i = 0
            Me.clOrderCount.Text = ""
            Me.clOrderCount.Text = "Total Clients: " & i.ToString
        End If
    End Sub
End Class
