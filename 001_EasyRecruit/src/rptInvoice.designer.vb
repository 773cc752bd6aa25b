Partial Public Class rptInvoice
    Inherits DevExpress.XtraReports.UI.XtraReport

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)

    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim XrSummary1 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Dim XrSummary2 As DevExpress.XtraReports.UI.XRSummary = New DevExpress.XtraReports.UI.XRSummary
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.xrTable2 = New DevExpress.XtraReports.UI.XRTable
        Me.xrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow
        Me.xrSrNo = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrName = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrSalary = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrRate = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrAmount = New DevExpress.XtraReports.UI.XRTableCell
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.xrTable1 = New DevExpress.XtraReports.UI.XRTable
        Me.xrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTableCell10 = New DevExpress.XtraReports.UI.XRTableCell
        Me.xrTableCell16 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrTable7 = New DevExpress.XtraReports.UI.XRTable
        Me.XrTableRow7 = New DevExpress.XtraReports.UI.XRTableRow
        Me.XrTableCell7 = New DevExpress.XtraReports.UI.XRTableCell
        Me.lbCompany = New DevExpress.XtraReports.UI.XRLabel
        Me.xrAdd = New DevExpress.XtraReports.UI.XRLabel
        Me.xrClientName = New DevExpress.XtraReports.UI.XRLabel
        Me.XrTableCell9 = New DevExpress.XtraReports.UI.XRTableCell
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel
        Me.xrInvoiceDate = New DevExpress.XtraReports.UI.XRLabel
        Me.xrInvoiceNo = New DevExpress.XtraReports.UI.XRLabel
        Me.lbCustomer = New DevExpress.XtraReports.UI.XRLabel
        Me.lbTitle = New DevExpress.XtraReports.UI.XRLabel
        Me.lbDate = New DevExpress.XtraReports.UI.XRLabel
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.xrPanel1 = New DevExpress.XtraReports.UI.XRPanel
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo
        Me.ReportFooter = New DevExpress.XtraReports.UI.ReportFooterBand
        Me.xrTotal = New DevExpress.XtraReports.UI.XRLabel
        Me.xrLblTotal = New DevExpress.XtraReports.UI.XRLabel
        Me.xrEduCessAmount = New DevExpress.XtraReports.UI.XRLabel
        Me.xrEduCess = New DevExpress.XtraReports.UI.XRLabel
        Me.xrSerTaxAmount = New DevExpress.XtraReports.UI.XRLabel
        Me.xrSerTax = New DevExpress.XtraReports.UI.XRLabel
        Me.xrTaxAmount = New DevExpress.XtraReports.UI.XRLabel
        Me.xrTax = New DevExpress.XtraReports.UI.XRLabel
        Me.xrSubTotal = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel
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
        Me.xrTable2.Size = New System.Drawing.Size(676, 19)
        '
        'xrTableRow2
        '
        Me.xrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.xrSrNo, Me.xrName, Me.xrSalary, Me.xrRate, Me.xrAmount})
        Me.xrTableRow2.EvenStyleName = "EvenStyle"
        Me.xrTableRow2.Name = "xrTableRow2"
        Me.xrTableRow2.OddStyleName = "OddStyle"
        Me.xrTableRow2.Size = New System.Drawing.Size(676, 19)
        '
        'xrSrNo
        '
        Me.xrSrNo.Location = New System.Drawing.Point(0, 0)
        Me.xrSrNo.Name = "xrSrNo"
        Me.xrSrNo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrSrNo.Size = New System.Drawing.Size(50, 19)
        Me.xrSrNo.Text = "xrSrNo"
        Me.xrSrNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xrName
        '
        Me.xrName.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xrName.Location = New System.Drawing.Point(50, 0)
        Me.xrName.Name = "xrName"
        Me.xrName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrName.ParentStyleUsing.UseBorders = False
        Me.xrName.Size = New System.Drawing.Size(235, 19)
        XrSummary1.Func = DevExpress.XtraReports.UI.SummaryFunc.Count
        Me.xrName.Summary = XrSummary1
        Me.xrName.Text = "xrName"
        Me.xrName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrSalary
        '
        Me.xrSalary.Location = New System.Drawing.Point(285, 0)
        Me.xrSalary.Name = "xrSalary"
        Me.xrSalary.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrSalary.Size = New System.Drawing.Size(75, 19)
        Me.xrSalary.Text = "xrSalary"
        Me.xrSalary.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'xrRate
        '
        Me.xrRate.Location = New System.Drawing.Point(360, 0)
        Me.xrRate.Name = "xrRate"
        Me.xrRate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrRate.Size = New System.Drawing.Size(225, 19)
        Me.xrRate.Text = "xrRate"
        Me.xrRate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'xrAmount
        '
        Me.xrAmount.Location = New System.Drawing.Point(585, 0)
        Me.xrAmount.Name = "xrAmount"
        Me.xrAmount.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrAmount.Size = New System.Drawing.Size(91, 19)
        Me.xrAmount.Text = "xrAmount"
        Me.xrAmount.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPanFix, Me.xrPanCustom, Me.xrTable1, Me.XrTable7, Me.lbTitle, Me.lbDate})
        Me.PageHeader.Height = 294
        Me.PageHeader.Name = "PageHeader"
        '
        'xrTable1
        '
        Me.xrTable1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.xrTable1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(193, Byte), Integer))
        Me.xrTable1.Dock = DevExpress.XtraReports.UI.XRDockStyle.BottomDock
        Me.xrTable1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.xrTable1.ForeColor = System.Drawing.Color.Black
        Me.xrTable1.Location = New System.Drawing.Point(16, 261)
        Me.xrTable1.Name = "xrTable1"
        Me.xrTable1.ParentStyleUsing.UseBackColor = False
        Me.xrTable1.ParentStyleUsing.UseBorderColor = False
        Me.xrTable1.ParentStyleUsing.UseFont = False
        Me.xrTable1.ParentStyleUsing.UseForeColor = False
        Me.xrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.xrTableRow1})
        Me.xrTable1.Size = New System.Drawing.Size(676, 33)
        '
        'xrTableRow1
        '
        Me.xrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell2, Me.xrTableCell1, Me.XrTableCell4, Me.XrTableCell10, Me.xrTableCell16})
        Me.xrTableRow1.Name = "xrTableRow1"
        Me.xrTableRow1.Size = New System.Drawing.Size(676, 33)
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Location = New System.Drawing.Point(0, 0)
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell2.Size = New System.Drawing.Size(50, 33)
        Me.XrTableCell2.Text = "Sr. No."
        Me.XrTableCell2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xrTableCell1
        '
        Me.xrTableCell1.Borders = CType((((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top) _
                    Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xrTableCell1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrTableCell1.Location = New System.Drawing.Point(50, 0)
        Me.xrTableCell1.Name = "xrTableCell1"
        Me.xrTableCell1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrTableCell1.ParentStyleUsing.UseBorders = False
        Me.xrTableCell1.ParentStyleUsing.UseFont = False
        Me.xrTableCell1.Size = New System.Drawing.Size(235, 33)
        Me.xrTableCell1.Text = "Candidate"
        Me.xrTableCell1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell4.Location = New System.Drawing.Point(285, 0)
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell4.ParentStyleUsing.UseBorders = False
        Me.XrTableCell4.ParentStyleUsing.UseFont = False
        Me.XrTableCell4.Size = New System.Drawing.Size(75, 33)
        Me.XrTableCell4.Text = "Salary"
        Me.XrTableCell4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrTableCell10
        '
        Me.XrTableCell10.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrTableCell10.Location = New System.Drawing.Point(360, 0)
        Me.XrTableCell10.Name = "XrTableCell10"
        Me.XrTableCell10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell10.ParentStyleUsing.UseBorders = False
        Me.XrTableCell10.ParentStyleUsing.UseFont = False
        Me.XrTableCell10.Size = New System.Drawing.Size(225, 33)
        Me.XrTableCell10.Text = "Rate"
        Me.XrTableCell10.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xrTableCell16
        '
        Me.xrTableCell16.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) _
                    Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xrTableCell16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrTableCell16.Location = New System.Drawing.Point(585, 0)
        Me.xrTableCell16.Name = "xrTableCell16"
        Me.xrTableCell16.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrTableCell16.ParentStyleUsing.UseBorders = False
        Me.xrTableCell16.ParentStyleUsing.UseFont = False
        Me.xrTableCell16.Size = New System.Drawing.Size(91, 33)
        Me.xrTableCell16.Text = "Amount"
        Me.xrTableCell16.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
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
        Me.XrTable7.Size = New System.Drawing.Size(676, 91)
        '
        'XrTableRow7
        '
        Me.XrTableRow7.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell7, Me.XrTableCell9})
        Me.XrTableRow7.Name = "XrTableRow7"
        Me.XrTableRow7.Size = New System.Drawing.Size(676, 91)
        '
        'XrTableCell7
        '
        Me.XrTableCell7.Borders = CType((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Top), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell7.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lbCompany, Me.xrAdd, Me.xrClientName})
        Me.XrTableCell7.Location = New System.Drawing.Point(0, 0)
        Me.XrTableCell7.Name = "XrTableCell7"
        Me.XrTableCell7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell7.ParentStyleUsing.UseBorders = False
        Me.XrTableCell7.Size = New System.Drawing.Size(417, 91)
        Me.XrTableCell7.Text = "`"
        '
        'lbCompany
        '
        Me.lbCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.lbCompany.Location = New System.Drawing.Point(7, 3)
        Me.lbCompany.Name = "lbCompany"
        Me.lbCompany.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbCompany.ParentStyleUsing.UseBorderColor = False
        Me.lbCompany.ParentStyleUsing.UseBorders = False
        Me.lbCompany.ParentStyleUsing.UseFont = False
        Me.lbCompany.ParentStyleUsing.UseForeColor = False
        Me.lbCompany.Size = New System.Drawing.Size(50, 18)
        Me.lbCompany.Text = "To.:"
        Me.lbCompany.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrAdd
        '
        Me.xrAdd.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.xrAdd.ForeColor = System.Drawing.Color.Black
        Me.xrAdd.Location = New System.Drawing.Point(67, 27)
        Me.xrAdd.Multiline = True
        Me.xrAdd.Name = "xrAdd"
        Me.xrAdd.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrAdd.ParentStyleUsing.UseBorderColor = False
        Me.xrAdd.ParentStyleUsing.UseBorders = False
        Me.xrAdd.ParentStyleUsing.UseFont = False
        Me.xrAdd.ParentStyleUsing.UseForeColor = False
        Me.xrAdd.Size = New System.Drawing.Size(340, 59)
        Me.xrAdd.Text = "Address"
        '
        'xrClientName
        '
        Me.xrClientName.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.xrClientName.ForeColor = System.Drawing.Color.Black
        Me.xrClientName.Location = New System.Drawing.Point(67, 3)
        Me.xrClientName.Name = "xrClientName"
        Me.xrClientName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrClientName.ParentStyleUsing.UseBorderColor = False
        Me.xrClientName.ParentStyleUsing.UseBorders = False
        Me.xrClientName.ParentStyleUsing.UseFont = False
        Me.xrClientName.ParentStyleUsing.UseForeColor = False
        Me.xrClientName.Size = New System.Drawing.Size(339, 18)
        Me.xrClientName.Text = "Company"
        Me.xrClientName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrTableCell9
        '
        Me.XrTableCell9.Borders = CType((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell9.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel4, Me.xrInvoiceDate, Me.xrInvoiceNo, Me.lbCustomer})
        Me.XrTableCell9.Location = New System.Drawing.Point(417, 0)
        Me.XrTableCell9.Name = "XrTableCell9"
        Me.XrTableCell9.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrTableCell9.ParentStyleUsing.UseBorders = False
        Me.XrTableCell9.Size = New System.Drawing.Size(259, 91)
        Me.XrTableCell9.Text = "xrTableCell2"
        '
        'XrLabel4
        '
        Me.XrLabel4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.XrLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.XrLabel4.Location = New System.Drawing.Point(7, 29)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.ParentStyleUsing.UseBorderColor = False
        Me.XrLabel4.ParentStyleUsing.UseBorders = False
        Me.XrLabel4.ParentStyleUsing.UseFont = False
        Me.XrLabel4.ParentStyleUsing.UseForeColor = False
        Me.XrLabel4.Size = New System.Drawing.Size(83, 25)
        Me.XrLabel4.Text = "Invoice Date:"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrInvoiceDate
        '
        Me.xrInvoiceDate.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.xrInvoiceDate.ForeColor = System.Drawing.Color.Black
        Me.xrInvoiceDate.Location = New System.Drawing.Point(90, 33)
        Me.xrInvoiceDate.Name = "xrInvoiceDate"
        Me.xrInvoiceDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrInvoiceDate.ParentStyleUsing.UseBorderColor = False
        Me.xrInvoiceDate.ParentStyleUsing.UseBorders = False
        Me.xrInvoiceDate.ParentStyleUsing.UseFont = False
        Me.xrInvoiceDate.ParentStyleUsing.UseForeColor = False
        Me.xrInvoiceDate.Size = New System.Drawing.Size(107, 17)
        XrSummary2.FormatString = "{0:MM/dd/yyyy}"
        XrSummary2.Func = DevExpress.XtraReports.UI.SummaryFunc.Custom
        Me.xrInvoiceDate.Summary = XrSummary2
        Me.xrInvoiceDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrInvoiceNo
        '
        Me.xrInvoiceNo.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.xrInvoiceNo.ForeColor = System.Drawing.Color.Black
        Me.xrInvoiceNo.Location = New System.Drawing.Point(90, 4)
        Me.xrInvoiceNo.Name = "xrInvoiceNo"
        Me.xrInvoiceNo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrInvoiceNo.ParentStyleUsing.UseBorderColor = False
        Me.xrInvoiceNo.ParentStyleUsing.UseBorders = False
        Me.xrInvoiceNo.ParentStyleUsing.UseFont = False
        Me.xrInvoiceNo.ParentStyleUsing.UseForeColor = False
        Me.xrInvoiceNo.Size = New System.Drawing.Size(84, 17)
        Me.xrInvoiceNo.Text = "[Invoice No]"
        Me.xrInvoiceNo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'lbCustomer
        '
        Me.lbCustomer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbCustomer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(167, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.lbCustomer.Location = New System.Drawing.Point(7, 4)
        Me.lbCustomer.Name = "lbCustomer"
        Me.lbCustomer.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lbCustomer.ParentStyleUsing.UseBorderColor = False
        Me.lbCustomer.ParentStyleUsing.UseBorders = False
        Me.lbCustomer.ParentStyleUsing.UseFont = False
        Me.lbCustomer.ParentStyleUsing.UseForeColor = False
        Me.lbCustomer.Size = New System.Drawing.Size(84, 17)
        Me.lbCustomer.Text = "Invoice No.:"
        Me.lbCustomer.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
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
        Me.lbTitle.Size = New System.Drawing.Size(675, 28)
        Me.lbTitle.Text = "Invoice"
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
        Me.lbDate.Size = New System.Drawing.Size(675, 16)
        Me.lbDate.Text = "[Date]"
        Me.lbDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrPanel1})
        Me.PageFooter.Height = 26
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
        Me.XrPageInfo1.Location = New System.Drawing.Point(658, 3)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrPageInfo1.ParentStyleUsing.UseBorderColor = False
        Me.XrPageInfo1.ParentStyleUsing.UseFont = False
        Me.XrPageInfo1.Size = New System.Drawing.Size(41, 17)
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrTotal, Me.xrLblTotal, Me.xrEduCessAmount, Me.xrEduCess, Me.xrSerTaxAmount, Me.xrSerTax, Me.xrTaxAmount, Me.xrTax, Me.xrSubTotal, Me.XrLabel1})
        Me.ReportFooter.Height = 128
        Me.ReportFooter.Name = "ReportFooter"
        '
        'xrTotal
        '
        Me.xrTotal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrTotal.Location = New System.Drawing.Point(600, 100)
        Me.xrTotal.Name = "xrTotal"
        Me.xrTotal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrTotal.ParentStyleUsing.UseFont = False
        Me.xrTotal.Size = New System.Drawing.Size(92, 25)
        Me.xrTotal.Text = "XrLabel1"
        Me.xrTotal.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'xrLblTotal
        '
        Me.xrLblTotal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrLblTotal.Location = New System.Drawing.Point(445, 100)
        Me.xrLblTotal.Name = "xrLblTotal"
        Me.xrLblTotal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrLblTotal.ParentStyleUsing.UseFont = False
        Me.xrLblTotal.Size = New System.Drawing.Size(150, 25)
        Me.xrLblTotal.Text = "Total Amount"
        Me.xrLblTotal.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrEduCessAmount
        '
        Me.xrEduCessAmount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrEduCessAmount.Location = New System.Drawing.Point(600, 75)
        Me.xrEduCessAmount.Name = "xrEduCessAmount"
        Me.xrEduCessAmount.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrEduCessAmount.ParentStyleUsing.UseFont = False
        Me.xrEduCessAmount.Size = New System.Drawing.Size(92, 25)
        Me.xrEduCessAmount.Text = "XrLabel1"
        Me.xrEduCessAmount.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'xrEduCess
        '
        Me.xrEduCess.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrEduCess.Location = New System.Drawing.Point(445, 75)
        Me.xrEduCess.Name = "xrEduCess"
        Me.xrEduCess.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrEduCess.ParentStyleUsing.UseFont = False
        Me.xrEduCess.Size = New System.Drawing.Size(150, 25)
        Me.xrEduCess.Text = "Education Cess"
        Me.xrEduCess.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrSerTaxAmount
        '
        Me.xrSerTaxAmount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrSerTaxAmount.Location = New System.Drawing.Point(600, 50)
        Me.xrSerTaxAmount.Name = "xrSerTaxAmount"
        Me.xrSerTaxAmount.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrSerTaxAmount.ParentStyleUsing.UseFont = False
        Me.xrSerTaxAmount.Size = New System.Drawing.Size(92, 25)
        Me.xrSerTaxAmount.Text = "XrLabel1"
        Me.xrSerTaxAmount.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'xrSerTax
        '
        Me.xrSerTax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrSerTax.Location = New System.Drawing.Point(445, 50)
        Me.xrSerTax.Name = "xrSerTax"
        Me.xrSerTax.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrSerTax.ParentStyleUsing.UseFont = False
        Me.xrSerTax.Size = New System.Drawing.Size(150, 25)
        Me.xrSerTax.Text = "Service Tax"
        Me.xrSerTax.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrTaxAmount
        '
        Me.xrTaxAmount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrTaxAmount.Location = New System.Drawing.Point(600, 25)
        Me.xrTaxAmount.Name = "xrTaxAmount"
        Me.xrTaxAmount.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrTaxAmount.ParentStyleUsing.UseFont = False
        Me.xrTaxAmount.Size = New System.Drawing.Size(92, 25)
        Me.xrTaxAmount.Text = "XrLabel1"
        Me.xrTaxAmount.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'xrTax
        '
        Me.xrTax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrTax.Location = New System.Drawing.Point(445, 25)
        Me.xrTax.Name = "xrTax"
        Me.xrTax.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrTax.ParentStyleUsing.UseFont = False
        Me.xrTax.Size = New System.Drawing.Size(150, 25)
        Me.xrTax.Text = "Tax"
        Me.xrTax.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrSubTotal
        '
        Me.xrSubTotal.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.xrSubTotal.Location = New System.Drawing.Point(600, 0)
        Me.xrSubTotal.Name = "xrSubTotal"
        Me.xrSubTotal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xrSubTotal.ParentStyleUsing.UseFont = False
        Me.xrSubTotal.Size = New System.Drawing.Size(92, 25)
        Me.xrSubTotal.Text = "XrLabel1"
        Me.xrSubTotal.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'XrLabel1
        '
        Me.XrLabel1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.XrLabel1.Location = New System.Drawing.Point(445, 0)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.ParentStyleUsing.UseFont = False
        Me.XrLabel1.Size = New System.Drawing.Size(150, 25)
        Me.XrLabel1.Text = "Sub Total"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'EvenStyle
        '
        Me.EvenStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.EvenStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.EvenStyle.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
                        Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.EvenStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.EvenStyle.Name = "EvenStyle"
        Me.EvenStyle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'OddStyle
        '
        Me.OddStyle.BackColor = System.Drawing.Color.Transparent
        Me.OddStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.OddStyle.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) _
                        Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.OddStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.OddStyle.Name = "OddStyle"
        Me.OddStyle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 101
        Me.ReportHeader.Name = "ReportHeader"
        '
        'xrPanCustom
        '
        Me.xrPanCustom.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrlblT2, Me.xrlblT1, Me.xrPicCustom})
        Me.xrPanCustom.Location = New System.Drawing.Point(17, 8)
        Me.xrPanCustom.Name = "xrPanCustom"
        Me.xrPanCustom.Size = New System.Drawing.Size(677, 92)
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
        Me.XrPanFix.Location = New System.Drawing.Point(17, 8)
        Me.XrPanFix.Name = "XrPanFix"
        Me.XrPanFix.Size = New System.Drawing.Size(675, 92)
        '
        'xrPicFix
        '
        Me.xrPicFix.Location = New System.Drawing.Point(8, 0)
        Me.xrPicFix.Name = "xrPicFix"
        Me.xrPicFix.Size = New System.Drawing.Size(659, 92)
        Me.xrPicFix.Sizing = DevExpress.XtraPrinting.ImageSizeMode.CenterImage
        '
        'rptInvoice
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter, Me.ReportFooter, Me.ReportHeader})
        Me.Margins = New System.Drawing.Printing.Margins(75, 75, 75, 75)
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.EvenStyle, Me.OddStyle})
        CType(Me.xrTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XrTable7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Private WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Private WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents ReportFooter As DevExpress.XtraReports.UI.ReportFooterBand
    Friend WithEvents lbDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lbTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTable7 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow7 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell7 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents lbCustomer As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableCell9 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents lbCompany As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents xrInvoiceNo As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrInvoiceDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrClientName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents xrTableCell16 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents OddStyle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents xrLblTotal As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents EvenStyle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents xrAdd As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrSrNo As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell10 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrRate As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents xrSalary As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents xrAmount As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrSubTotal As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrSerTax As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrEduCess As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrTotal As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrEduCessAmount As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrSerTaxAmount As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrTable2 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents xrTaxAmount As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents xrTax As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrName As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xrPanCustom As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents xrlblT2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblT1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrPicCustom As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents XrPanFix As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents xrPicFix As DevExpress.XtraReports.UI.XRPictureBox
End Class
