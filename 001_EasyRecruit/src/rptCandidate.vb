''' <summary>
''' Defines a DevExpress report that prints one table row per candidate, with alternating even and
''' odd row styles, under a page header holding logo panels, the title, a date and column headings.
''' A footer cell shows the candidate count. All layout is built in InitializeComponent. At print
''' time, the report-level handler resets the shared counter i and stamps the date. The handlers on
''' the code cell then raise i for each row and rewrite the footer text, zeroing it when the only
''' row has a blank code. The report handler must therefore fire before the first row so that
''' counting starts from zero.
''' </summary>
Public Class rptCandidate
    Inherits DevExpress.XtraReports.UI.XtraReport

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs the parameterless constructor first, so InitializeComponent has built
        ' the bands before the report is added to the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' Builds every band, control and style in one pass; the date and count text are not set here
    ''' but only by the print handlers at the end of the class.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only on an explicit Dispose. The base class is called in
        ' both cases so its own cleanup always runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    ''' <summary>
    ''' Declared Private, unlike the other controls, so only code inside this class can reach these
    ''' two bands.
    ''' </summary>
    Private WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Private WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    ''' <summary>
    ''' Its "[Date]" text is only a layout placeholder; rptCandidate_BeforePrint replaces it on
    ''' every print.
    ''' </summary>
    Friend WithEvents lbDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lbTitle As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' Set invisible during initialization, so this table and the invoice labels inside it print
    ''' only if its Visible property is turned on.
    ''' </summary>
    Friend WithEvents XrTable7 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow7 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lbCustomer As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lbOccupation As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lbCompany As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrInvoiceNo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrInvoiceDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrClientName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrAdd As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents xrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents xrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrTable2 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents xrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents xrTable3 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents xrTableRow3 As DevExpress.XtraReports.UI.XRTableRow
    ''' <summary>
    ''' Footer cell whose Text is rewritten by the xrCode handlers on every detail row, so the value
    ''' printed is whatever the last row left.
    ''' </summary>
    Friend WithEvents clOrderCount As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' Set invisible during initialization, so this cell does not print.
    ''' </summary>
    Friend WithEvents clTotal As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents EvenStyle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents OddStyle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents xrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents xrTotalAmount As DevExpress.XtraReports.UI.XRTableCell
    ''' <summary>
    ''' First detail cell; its BeforePrint and AfterPrint events are what drive the candidate count.
    ''' </summary>
    Friend WithEvents xrCode As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrCandidateName As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrCity As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrState As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrEmail As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrState1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrExp As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    ''' <summary>
    ''' XrPanFix and xrPanCustom are both placed at (25, 8) with size 684x92 in the page header, so
    ''' when both are visible they overlap.
    ''' </summary>
    Friend WithEvents XrPanFix As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents xrPicFix As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents xrPanCustom As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents xrlblT2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblT1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrPicCustom As DevExpress.XtraReports.UI.XRPictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary3 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.xrTable2 = New DevExpress.XtraReports.UI.XRTable
        Me.xrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow
        Me.xrCode = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrCandidateName = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrCity = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrState = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrEmail = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrExp = New DevExpress.XtraReports.UI.XRTableCell
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.xrTable1 = New DevExpress.XtraReports.UI.XRTable
        Me.xrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow
        Me.xrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrState1 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTable7 = New DevExpress.XtraReports.UI.XRTable
        Me.XrTableRow7 = New DevExpress.XtraReports.UI.XRTableRow
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrInvoiceDate = New DevExpress.XtraReports.UI.XRLabel
        Me.xrInvoiceNo = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel
        Me.lbCustomer = New DevExpress.XtraReports.UI.XRLabel
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrAdd = New DevExpress.XtraReports.UI.XRLabel
        Me.xrClientName = New DevExpress.XtraReports.UI.XRLabel
        Me.lbOccupation = New DevExpress.XtraReports.UI.XRLabel
        Me.lbCompany = New DevExpress.XtraReports.UI.XRLabel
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
        Me.xrPicFix = New DevExpress.XtraReports.UI.XRPictureBox
        Me.xrPanCustom = New DevExpress.XtraReports.UI.XRPanel
        Me.xrlblT2 = New DevExpress.XtraReports.UI.XRLabel
        Me.xrlblT1 = New DevExpress.XtraReports.UI.XRLabel
        Me.xrPicCustom = New DevExpress.XtraReports.UI.XRPictureBox
        Me.XrPanFix = New DevExpress.XtraReports.UI.XRPanel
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
        Me.xrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.xrCode, Me.xrCandidateName, Me.xrCity, Me.xrState, Me.xrEmail, Me.xrExp})
        Me.xrTableRow2.EvenStyleName = "EvenStyle"
        Me.xrTableRow2.Name = "xrTableRow2"
        Me.xrTableRow2.OddStyleName = "OddStyle"
        Me.xrTableRow2.Size = New System.Drawing.Size(716, 19)
        '
        'xrCode
        '
        Me.xrCode.Borders = CType(13, DevExpress.XtraPrinting.BorderSide)
        Me.xrCode.Location = New System.Drawing.Point(0, 0)
        Me.xrCode.Name = "xrCode"
        Me.xrCode.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrCode.ParentStyleUsing.UseBorders = False
        Me.xrCode.Size = New System.Drawing.Size(92, 19)
        XrSummary1.Func = DevExpress.XtraReports.UI.SummaryFunc.Count
        Me.xrCode.Summary = XrSummary1
        Me.xrCode.TextAlignment = CType(64, DevExpress.XtraPrinting.TextAlignment)
        '
        'xrCandidateName
        '
        Me.xrCandidateName.Location = New System.Drawing.Point(92, 0)
        Me.xrCandidateName.Name = "xrCandidateName"
        Me.xrCandidateName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrCandidateName.Size = New System.Drawing.Size(158, 19)
        Me.xrCandidateName.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'xrCity
        '
        Me.xrCity.Location = New System.Drawing.Point(250, 0)
        Me.xrCity.Name = "xrCity"
        Me.xrCity.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrCity.Size = New System.Drawing.Size(117, 19)
        Me.xrCity.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'xrState
        '
        Me.xrState.Location = New System.Drawing.Point(367, 0)
        Me.xrState.Name = "xrState"
        Me.xrState.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrState.Size = New System.Drawing.Size(104, 19)
        Me.xrState.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'xrEmail
        '
        Me.xrEmail.Location = New System.Drawing.Point(471, 0)
        Me.xrEmail.Name = "xrEmail"
        Me.xrEmail.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrEmail.Size = New System.Drawing.Size(117, 19)
        Me.xrEmail.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'xrExp
        '
        Me.xrExp.Location = New System.Drawing.Point(588, 0)
        Me.xrExp.Name = "xrExp"
        Me.xrExp.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrExp.Size = New System.Drawing.Size(128, 19)
        Me.xrExp.TextAlignment = CType(64, DevExpress.XtraPrinting.TextAlignment)
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanFix, Me.xrPanCustom, Me.xrTable1, Me.XrTable7, Me.lbTitle, Me.lbDate})
        Me.PageHeader.Height = 285
        Me.PageHeader.Name = "PageHeader"
        '
        'xrTable1
        '
        Me.xrTable1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.xrTable1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.xrTable1.Dock = DevExpress.XtraReports.UI.XRDockStyle.BottomDock
        Me.xrTable1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.xrTable1.ForeColor = System.Drawing.Color.Black
        Me.xrTable1.Location = New System.Drawing.Point(16, 252)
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
        Me.xrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.xrTableCell1, Me.XrTableCell4, Me.XrTableCell10, Me.XrState1, Me.XrTableCell3, Me.XrTableCell2})
        Me.xrTableRow1.Name = "xrTableRow1"
        Me.xrTableRow1.Size = New System.Drawing.Size(716, 33)
        '
        'xrTableCell1
        '
        Me.xrTableCell1.Borders = CType(15, DevExpress.XtraPrinting.BorderSide)
        Me.xrTableCell1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrTableCell1.Location = New System.Drawing.Point(0, 0)
        Me.xrTableCell1.Name = "xrTableCell1"
        Me.xrTableCell1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrTableCell1.ParentStyleUsing.UseBorders = False
        Me.xrTableCell1.ParentStyleUsing.UseFont = False
        Me.xrTableCell1.Size = New System.Drawing.Size(92, 33)
        Me.xrTableCell1.Text = "Code"
        Me.xrTableCell1.TextAlignment = CType(32, DevExpress.XtraPrinting.TextAlignment)
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Borders = CType(14, DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell4.Location = New System.Drawing.Point(92, 0)
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell4.ParentStyleUsing.UseBorders = False
        Me.XrTableCell4.ParentStyleUsing.UseFont = False
        Me.XrTableCell4.Size = New System.Drawing.Size(158, 33)
        Me.XrTableCell4.Text = "Name"
        Me.XrTableCell4.TextAlignment = CType(32, DevExpress.XtraPrinting.TextAlignment)
        '
        'XrTableCell10
        '
        Me.XrTableCell10.Borders = CType(14, DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell10.Location = New System.Drawing.Point(250, 0)
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell10.ParentStyleUsing.UseBorders = False
        Me.XrTableCell10.ParentStyleUsing.UseFont = False
        Me.XrTableCell10.Size = New System.Drawing.Size(117, 33)
        Me.XrTableCell10.Text = "City"
        Me.XrTableCell10.TextAlignment = CType(32, DevExpress.XtraPrinting.TextAlignment)
        '
        'XrState1
        '
        Me.XrState1.Borders = CType(14, DevExpress.XtraPrinting.BorderSide)
        Me.XrState1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrState1.Location = New System.Drawing.Point(367, 0)
        Me.XrState1.Name = "XrState1"
        Me.XrState1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrState1.ParentStyleUsing.UseBorders = False
        Me.XrState1.ParentStyleUsing.UseFont = False
        Me.XrState1.Size = New System.Drawing.Size(104, 33)
        Me.XrState1.Text = "State/County"
        Me.XrState1.TextAlignment = CType(32, DevExpress.XtraPrinting.TextAlignment)
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Borders = CType(14, DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell3.Location = New System.Drawing.Point(471, 0)
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell3.ParentStyleUsing.UseBorders = False
        Me.XrTableCell3.ParentStyleUsing.UseFont = False
        Me.XrTableCell3.Size = New System.Drawing.Size(114, 33)
        Me.XrTableCell3.Text = "Email"
        Me.XrTableCell3.TextAlignment = CType(32, DevExpress.XtraPrinting.TextAlignment)
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Borders = CType(14, DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell2.Location = New System.Drawing.Point(585, 0)
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell2.ParentStyleUsing.UseBorders = False
        Me.XrTableCell2.ParentStyleUsing.UseFont = False
        Me.XrTableCell2.Size = New System.Drawing.Size(131, 33)
        Me.XrTableCell2.Text = "Total Exp."
        Me.XrTableCell2.TextAlignment = CType(32, DevExpress.XtraPrinting.TextAlignment)
        '
        'XrTable7
        '
        Me.XrTable7.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.XrTable7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.XrTable7.Location = New System.Drawing.Point(17, 158)
        Me.XrTable7.Name = "XrTable7"
        Me.XrTable7.ParentStyleUsing.UseBackColor = False
        Me.XrTable7.ParentStyleUsing.UseBorderColor = False
        Me.XrTable7.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow7})
        Me.XrTable7.Size = New System.Drawing.Size(716, 91)
        Me.XrTable7.Visible = False
        '
        'XrTableRow7
        '
        Me.XrTableRow7.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell7, Me.XrTableCell9})
        Me.XrTableRow7.Name = "XrTableRow7"
        Me.XrTableRow7.Size = New System.Drawing.Size(716, 91)
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Borders = CType(3, DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell7.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrInvoiceDate, Me.xrInvoiceNo, Me.XrLabel4, Me.lbCustomer})
        Me.XrTableCell7.Location = New System.Drawing.Point(0, 0)
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell7.ParentStyleUsing.UseBorders = False
        Me.XrTableCell7.Size = New System.Drawing.Size(256, 91)
        Me.XrTableCell7.Text = "xrTableCell1"
        '
        'xrInvoiceDate
        '
        Me.xrInvoiceDate.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.xrInvoiceDate.ForeColor = System.Drawing.Color.Black
        Me.xrInvoiceDate.Location = New System.Drawing.Point(93, 37)
        Me.xrInvoiceDate.Name = "xrInvoiceDate"
        Me.xrInvoiceDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrInvoiceDate.ParentStyleUsing.UseBorderColor = False
        Me.xrInvoiceDate.ParentStyleUsing.UseBorders = False
        Me.xrInvoiceDate.ParentStyleUsing.UseFont = False
        Me.xrInvoiceDate.ParentStyleUsing.UseForeColor = False
        Me.xrInvoiceDate.Size = New System.Drawing.Size(107, 17)
        Me.xrInvoiceDate.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'xrInvoiceNo
        '
        Me.xrInvoiceNo.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.xrInvoiceNo.ForeColor = System.Drawing.Color.Black
        Me.xrInvoiceNo.Location = New System.Drawing.Point(93, 8)
        Me.xrInvoiceNo.Name = "xrInvoiceNo"
        Me.xrInvoiceNo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrInvoiceNo.ParentStyleUsing.UseBorderColor = False
        Me.xrInvoiceNo.ParentStyleUsing.UseBorders = False
        Me.xrInvoiceNo.ParentStyleUsing.UseFont = False
        Me.xrInvoiceNo.ParentStyleUsing.UseForeColor = False
        Me.xrInvoiceNo.Size = New System.Drawing.Size(84, 17)
        Me.xrInvoiceNo.Text = "[Invoice No]"
        Me.xrInvoiceNo.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'XrLabel4
        '
        Me.XrLabel4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.XrLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.XrLabel4.Location = New System.Drawing.Point(8, 33)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.ParentStyleUsing.UseBorderColor = False
        Me.XrLabel4.ParentStyleUsing.UseBorders = False
        Me.XrLabel4.ParentStyleUsing.UseFont = False
        Me.XrLabel4.ParentStyleUsing.UseForeColor = False
        Me.XrLabel4.Size = New System.Drawing.Size(83, 25)
        Me.XrLabel4.Text = "Invoice Date:"
        Me.XrLabel4.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'lbCustomer
        '
        Me.lbCustomer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbCustomer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.lbCustomer.Location = New System.Drawing.Point(8, 8)
        Me.lbCustomer.Name = "lbCustomer"
        Me.lbCustomer.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbCustomer.ParentStyleUsing.UseBorderColor = False
        Me.lbCustomer.ParentStyleUsing.UseBorders = False
        Me.lbCustomer.ParentStyleUsing.UseFont = False
        Me.lbCustomer.ParentStyleUsing.UseForeColor = False
        Me.lbCustomer.Size = New System.Drawing.Size(84, 17)
        Me.lbCustomer.Text = "Invoice No.:"
        Me.lbCustomer.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'XrTableCell9
        '
        Me.XrTableCell9.Borders = CType(6, DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell9.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrAdd, Me.xrClientName, Me.lbOccupation, Me.lbCompany})
        Me.XrTableCell9.Location = New System.Drawing.Point(256, 0)
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell9.ParentStyleUsing.UseBorders = False
        Me.XrTableCell9.Size = New System.Drawing.Size(460, 91)
        Me.XrTableCell9.Text = "xrTableCell2"
        '
        'xrAdd
        '
        Me.xrAdd.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.xrAdd.ForeColor = System.Drawing.Color.Black
        Me.xrAdd.Location = New System.Drawing.Point(108, 32)
        Me.xrAdd.Multiline = True
        Me.xrAdd.Name = "xrAdd"
        Me.xrAdd.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrAdd.ParentStyleUsing.UseBorderColor = False
        Me.xrAdd.ParentStyleUsing.UseBorders = False
        Me.xrAdd.ParentStyleUsing.UseFont = False
        Me.xrAdd.ParentStyleUsing.UseForeColor = False
        Me.xrAdd.Size = New System.Drawing.Size(288, 59)
        Me.xrAdd.Text = "[Invoice No]"
        '
        'xrClientName
        '
        Me.xrClientName.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.xrClientName.ForeColor = System.Drawing.Color.Black
        Me.xrClientName.Location = New System.Drawing.Point(109, 8)
        Me.xrClientName.Name = "xrClientName"
        Me.xrClientName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrClientName.ParentStyleUsing.UseBorderColor = False
        Me.xrClientName.ParentStyleUsing.UseBorders = False
        Me.xrClientName.ParentStyleUsing.UseFont = False
        Me.xrClientName.ParentStyleUsing.UseForeColor = False
        Me.xrClientName.Size = New System.Drawing.Size(282, 17)
        Me.xrClientName.Text = "[Invoice No]"
        Me.xrClientName.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'lbOccupation
        '
        Me.lbOccupation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbOccupation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.lbOccupation.Location = New System.Drawing.Point(17, 29)
        Me.lbOccupation.Name = "lbOccupation"
        Me.lbOccupation.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbOccupation.ParentStyleUsing.UseBorderColor = False
        Me.lbOccupation.ParentStyleUsing.UseBorders = False
        Me.lbOccupation.ParentStyleUsing.UseFont = False
        Me.lbOccupation.ParentStyleUsing.UseForeColor = False
        Me.lbOccupation.Size = New System.Drawing.Size(91, 20)
        Me.lbOccupation.Text = "Client Address:"
        Me.lbOccupation.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'lbCompany
        '
        Me.lbCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.lbCompany.Location = New System.Drawing.Point(17, 8)
        Me.lbCompany.Name = "lbCompany"
        Me.lbCompany.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbCompany.ParentStyleUsing.UseBorderColor = False
        Me.lbCompany.ParentStyleUsing.UseBorders = False
        Me.lbCompany.ParentStyleUsing.UseFont = False
        Me.lbCompany.ParentStyleUsing.UseForeColor = False
        Me.lbCompany.Size = New System.Drawing.Size(91, 17)
        Me.lbCompany.Text = "Client Name:"
        Me.lbCompany.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'lbTitle
        '
        Me.lbTitle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lbTitle.Borders = CType(8, DevExpress.XtraPrinting.BorderSide)
        Me.lbTitle.BorderWidth = 2
        Me.lbTitle.Font = New System.Drawing.Font("Tahoma", 14.25!)
        Me.lbTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lbTitle.Location = New System.Drawing.Point(17, 125)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbTitle.ParentStyleUsing.UseBorderColor = False
        Me.lbTitle.ParentStyleUsing.UseBorders = False
        Me.lbTitle.ParentStyleUsing.UseBorderWidth = False
        Me.lbTitle.ParentStyleUsing.UseFont = False
        Me.lbTitle.ParentStyleUsing.UseForeColor = False
        Me.lbTitle.Size = New System.Drawing.Size(716, 28)
        Me.lbTitle.Text = "Candidates"
        Me.lbTitle.TextAlignment = CType(256, DevExpress.XtraPrinting.TextAlignment)
        '
        'lbDate
        '
        Me.lbDate.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lbDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.lbDate.Location = New System.Drawing.Point(17, 108)
        Me.lbDate.Name = "lbDate"
        Me.lbDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbDate.ParentStyleUsing.UseFont = False
        Me.lbDate.ParentStyleUsing.UseForeColor = False
        Me.lbDate.Size = New System.Drawing.Size(716, 16)
        Me.lbDate.Text = "[Date]"
        Me.lbDate.TextAlignment = CType(64, DevExpress.XtraPrinting.TextAlignment)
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
        Me.xrPanel1.Borders = CType(2, DevExpress.XtraPrinting.BorderSide)
        Me.xrPanel1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1})
        Me.xrPanel1.Location = New System.Drawing.Point(0, 0)
        Me.xrPanel1.Name = "xrPanel1"
        Me.xrPanel1.ParentStyleUsing.UseBorderColor = False
        Me.xrPanel1.ParentStyleUsing.UseBorders = False
        Me.xrPanel1.ParentStyleUsing.UseBorderWidth = False
        Me.xrPanel1.Size = New System.Drawing.Size(733, 21)
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.BorderColor = System.Drawing.Color.Transparent
        Me.XrPageInfo1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.XrPageInfo1.Location = New System.Drawing.Point(658, 3)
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
        Me.xrTable3.Dock = DevExpress.XtraReports.UI.XRDockStyle.BottomDock
        Me.xrTable3.Location = New System.Drawing.Point(15, 8)
        Me.xrTable3.Name = "xrTable3"
        Me.xrTable3.ParentStyleUsing.UseFont = False
        Me.xrTable3.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.xrTableRow3})
        Me.xrTable3.Size = New System.Drawing.Size(677, 23)
        '
        'xrTableRow3
        '
        Me.xrTableRow3.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.clOrderCount, Me.xrTotalAmount, Me.clTotal})
        Me.xrTableRow3.Name = "xrTableRow3"
        Me.xrTableRow3.Size = New System.Drawing.Size(677, 23)
        '
        'clOrderCount
        '
        Me.clOrderCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.clOrderCount.BorderColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.clOrderCount.Borders = CType(15, DevExpress.XtraPrinting.BorderSide)
        Me.clOrderCount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.clOrderCount.Location = New System.Drawing.Point(0, 0)
        Me.clOrderCount.Name = "clOrderCount"
        Me.clOrderCount.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.clOrderCount.ParentStyleUsing.UseBackColor = False
        Me.clOrderCount.ParentStyleUsing.UseBorderColor = False
        Me.clOrderCount.ParentStyleUsing.UseBorders = False
        Me.clOrderCount.ParentStyleUsing.UseFont = False
        Me.clOrderCount.Size = New System.Drawing.Size(143, 23)
        XrSummary2.FormatString = "{0:'Order count: '#}"
        XrSummary2.Func = DevExpress.XtraReports.UI.SummaryFunc.Count
        Me.clOrderCount.Summary = XrSummary2
        Me.clOrderCount.Text = "Total Candidates:"
        Me.clOrderCount.TextAlignment = CType(32, DevExpress.XtraPrinting.TextAlignment)
        '
        'xrTotalAmount
        '
        Me.xrTotalAmount.Location = New System.Drawing.Point(143, 0)
        Me.xrTotalAmount.Name = "xrTotalAmount"
        Me.xrTotalAmount.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrTotalAmount.Size = New System.Drawing.Size(284, 23)
        Me.xrTotalAmount.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'clTotal
        '
        Me.clTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.clTotal.BorderColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.clTotal.Borders = CType(15, DevExpress.XtraPrinting.BorderSide)
        Me.clTotal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.clTotal.Location = New System.Drawing.Point(427, 0)
        Me.clTotal.Name = "clTotal"
        Me.clTotal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.clTotal.ParentStyleUsing.UseBackColor = False
        Me.clTotal.ParentStyleUsing.UseBorderColor = False
        Me.clTotal.ParentStyleUsing.UseBorders = False
        Me.clTotal.ParentStyleUsing.UseFont = False
        Me.clTotal.Size = New System.Drawing.Size(250, 23)
        XrSummary3.FormatString = "TotalAmount:{0}"
        Me.clTotal.Summary = XrSummary3
        Me.clTotal.TextAlignment = CType(64, DevExpress.XtraPrinting.TextAlignment)
        Me.clTotal.Visible = False
        '
        'EvenStyle
        '
        Me.EvenStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.EvenStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.EvenStyle.Borders = CType(13, DevExpress.XtraPrinting.BorderSide)
        Me.EvenStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.EvenStyle.Name = "EvenStyle"
        Me.EvenStyle.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'OddStyle
        '
        Me.OddStyle.BackColor = System.Drawing.Color.Transparent
        Me.OddStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.OddStyle.Borders = CType(13, DevExpress.XtraPrinting.BorderSide)
        Me.OddStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.OddStyle.Name = "OddStyle"
        Me.OddStyle.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 10
        Me.ReportHeader.Name = "ReportHeader"
        '
        'xrPicFix
        '
        Me.xrPicFix.Location = New System.Drawing.Point(8, 0)
        Me.xrPicFix.Name = "xrPicFix"
        Me.xrPicFix.Size = New System.Drawing.Size(660, 90)
        Me.xrPicFix.Sizing = DevExpress.XtraPrinting.ImageSizeMode.CenterImage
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
        Me.xrlblT1.TextAlignment = CType(16, DevExpress.XtraPrinting.TextAlignment)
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
        Me.XrPanFix.Location = New System.Drawing.Point(25, 8)
        Me.XrPanFix.Name = "XrPanFix"
        Me.XrPanFix.Size = New System.Drawing.Size(684, 92)
        '
        'rptCandidate
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter, Me.ReportFooter, Me.ReportHeader})
        Me.Margins = New System.Drawing.Printing.Margins(75, 41, 75, 75)
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.EvenStyle, Me.OddStyle})
        CType(Me.xrTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xrTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region
    ''' <summary>
    ''' Running count of detail rows printed. It is reset to 0 each time the report starts building
    ''' its document, and also by the single-blank-row check below.
    ''' </summary>
    Private i As Integer = 0
    ''' <summary>
    ''' Relies on the report's BeforePrint firing before any detail row's xrCode handlers, so each
    ''' build starts counting from zero.
    ''' </summary>
    Private Sub rptCandidate_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        ' The header date is today's date, formatted with DateFormat each time the report prints,
        ' not the date of the data.
        i = 0
        lbDate.Text = Format(Date.Today, DateFormat)
    End Sub

    ''' <summary>
    ''' Runs once per detail row, so after the last row the footer holds the final count. For
    ''' example, three candidates give "Total Candidates: 3".
    ''' </summary>
    Private Sub xrCode_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles xrCode.BeforePrint
        ' Incremented before the text is written, so the first row already shows a count of 1.
        i = i + 1
        Me.clOrderCount.Text = ""
        Me.clOrderCount.Text = "Total Candidates: " & i.ToString
    End Sub

    ''' <summary>
    ''' Fires after each row's code cell prints, so it sees the i already raised for that row by
    ''' xrCode_BeforePrint.
    ''' </summary>
    Private Sub xrCode_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles xrCode.AfterPrint
        ' A lone first row whose code is blank is taken to mean no candidates, so the footer reads
        ' 0 rather than 1. Both conditions are evaluated because And does not short-circuit.
        If i = 1 And Me.xrCode.Text.Trim = "" Then
            ' Example: a single row whose code is "  ". BeforePrint sets i to 1, Trim reduces the
            ' code to "", so i drops back to 0 and the footer reads "Total Candidates: 0".
            i = 0
            Me.clOrderCount.Text = ""
            Me.clOrderCount.Text = "Total Candidates: " & i.ToString
        End If
    End Sub
End Class
