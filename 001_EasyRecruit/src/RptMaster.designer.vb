Partial Public Class RptMaster
    Inherits DevExpress.XtraReports.UI.XtraReport

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'XtraReport overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Private WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Private WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents DS As System.Data.DataSet
    Friend WithEvents MASTER As System.Data.DataTable
    Friend WithEvents OddStyle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents EvenStyle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents Xrname As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrPanel1 As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents lbDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lbTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents XrPanFix As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents xrPicFix As DevExpress.XtraReports.UI.XRPictureBox
    Friend WithEvents xrPanCustom As DevExpress.XtraReports.UI.XRPanel
    Friend WithEvents xrlblT2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrlblT1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xrPicCustom As DevExpress.XtraReports.UI.XRPictureBox

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.Xrname = New DevExpress.XtraReports.UI.XRLabel
        Me.MASTER = New System.Data.DataTable
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.lbTitle = New DevExpress.XtraReports.UI.XRLabel
        Me.lbDate = New DevExpress.XtraReports.UI.XRLabel
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.xrPanel1 = New DevExpress.XtraReports.UI.XRPanel
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo
        Me.DS = New System.Data.DataSet
        Me.OddStyle = New DevExpress.XtraReports.UI.XRControlStyle
        Me.EvenStyle = New DevExpress.XtraReports.UI.XRControlStyle
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand
        Me.XrPanFix = New DevExpress.XtraReports.UI.XRPanel
        Me.xrPicFix = New DevExpress.XtraReports.UI.XRPictureBox
        Me.xrPanCustom = New DevExpress.XtraReports.UI.XRPanel
        Me.xrlblT2 = New DevExpress.XtraReports.UI.XRLabel
        Me.xrlblT1 = New DevExpress.XtraReports.UI.XRLabel
        Me.xrPicCustom = New DevExpress.XtraReports.UI.XRPictureBox
        CType(Me.MASTER, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.Xrname})
        Me.Detail.Height = 19
        Me.Detail.Name = "Detail"
        '
        'Xrname
        '
        Me.Xrname.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Me.MASTER, "Name", "")})
        Me.Xrname.EvenStyleName = "EvenStyle"
        Me.Xrname.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Xrname.Location = New System.Drawing.Point(17, 0)
        Me.Xrname.Name = "Xrname"
        Me.Xrname.OddStyleName = "OddStyle"
        Me.Xrname.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.Xrname.ParentStyleUsing.UseFont = False
        Me.Xrname.Size = New System.Drawing.Size(675, 19)
        Me.Xrname.StyleName = "EvenStyle"
        Me.Xrname.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'MASTER
        '
        Me.MASTER.TableName = "MASTER"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrPanCustom, Me.XrPanFix, Me.lbTitle, Me.lbDate})
        Me.PageHeader.Height = 155
        Me.PageHeader.Name = "PageHeader"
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
        Me.lbTitle.Text = "Invoice Details"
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
        Me.PageFooter.Height = 58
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
        Me.xrPanel1.Size = New System.Drawing.Size(700, 58)
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.BorderColor = System.Drawing.Color.Transparent
        Me.XrPageInfo1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.XrPageInfo1.Location = New System.Drawing.Point(658, 0)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrPageInfo1.ParentStyleUsing.UseBorderColor = False
        Me.XrPageInfo1.ParentStyleUsing.UseFont = False
        Me.XrPageInfo1.Size = New System.Drawing.Size(41, 17)
        '
        'DS
        '
        Me.DS.DataSetName = "DS"
        Me.DS.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DS.Tables.AddRange(New System.Data.DataTable() {Me.MASTER})
        '
        'OddStyle
        '
        Me.OddStyle.BackColor = System.Drawing.Color.Transparent
        Me.OddStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.OddStyle.Name = "OddStyle"
        '
        'EvenStyle
        '
        Me.EvenStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.EvenStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.EvenStyle.Name = "EvenStyle"
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 8
        Me.ReportHeader.Name = "ReportHeader"
        '
        'XrPanFix
        '
        Me.XrPanFix.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrPicFix})
        Me.XrPanFix.Location = New System.Drawing.Point(0, 8)
        Me.XrPanFix.Name = "XrPanFix"
        Me.XrPanFix.Size = New System.Drawing.Size(692, 92)
        '
        'xrPicFix
        '
        Me.xrPicFix.Location = New System.Drawing.Point(8, 0)
        Me.xrPicFix.Name = "xrPicFix"
        Me.xrPicFix.Size = New System.Drawing.Size(659, 92)
        Me.xrPicFix.Sizing = DevExpress.XtraPrinting.ImageSizeMode.CenterImage
        '
        'xrPanCustom
        '
        Me.xrPanCustom.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrlblT2, Me.xrlblT1, Me.xrPicCustom})
        Me.xrPanCustom.Location = New System.Drawing.Point(8, 8)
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
        'RptMaster
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter, Me.ReportHeader})
        Me.DataMember = "MASTER"
        Me.DataSource = Me.DS
        Me.Margins = New System.Drawing.Printing.Margins(75, 75, 75, 75)
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.OddStyle, Me.EvenStyle})
        CType(Me.MASTER, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
