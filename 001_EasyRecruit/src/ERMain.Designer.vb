<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ERMain
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ERMain))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.tbcmdCompany = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbcmdCandidate = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbcmdContacts = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbcmdRequiement = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbcmdInvoice = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbcmdTask = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbcmdSimplyMail = New DevExpress.XtraBars.BarLargeButtonItem
        Me.tbcmdTools = New DevExpress.XtraBars.BarLargeButtonItem
        Me.popupTools = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.miPref = New DevExpress.XtraBars.BarButtonItem
        Me.tbcmdMaster = New DevExpress.XtraBars.BarLargeButtonItem
        Me.popupMasters = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.miQualification = New DevExpress.XtraBars.BarButtonItem
        Me.miMajorSub = New DevExpress.XtraBars.BarButtonItem
        Me.miInstitute = New DevExpress.XtraBars.BarButtonItem
        Me.miPositionLevel = New DevExpress.XtraBars.BarButtonItem
        Me.miIndustryType = New DevExpress.XtraBars.BarButtonItem
        Me.miSkills = New DevExpress.XtraBars.BarButtonItem
        Me.miCity = New DevExpress.XtraBars.BarButtonItem
        Me.miState = New DevExpress.XtraBars.BarButtonItem
        Me.miCountry = New DevExpress.XtraBars.BarButtonItem
        Me.tbcmdHelp = New DevExpress.XtraBars.BarLargeButtonItem
        Me.popupHelp = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.miHelp = New DevExpress.XtraBars.BarButtonItem
        Me.miActivation = New DevExpress.XtraBars.BarLargeButtonItem
        Me.miBuyOnline = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem
        Me.miAbout = New DevExpress.XtraBars.BarButtonItem
        Me.tncmdLogo = New DevExpress.XtraBars.BarLargeButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarLargeButtonItem5 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarLargeButtonItem6 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarToolbarsListItem1 = New DevExpress.XtraBars.BarToolbarsListItem
        Me.miImportResume = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem
        Me.BarLargeButtonItem14 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarLargeButtonItem15 = New DevExpress.XtraBars.BarLargeButtonItem
        Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.imgTabTitle = New DevExpress.Utils.ImageCollection(Me.components)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ctlMain = New EasyRecruit.FormControl
        Me.gpMain = New DevExpress.XtraEditors.GroupControl
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupMasters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTabTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gpMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.AllowMoveBarOnToolbar = False
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.AllowShowToolbarsPopup = False
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbcmdCompany, Me.tbcmdCandidate, Me.BarButtonItem1, Me.tbcmdContacts, Me.BarButtonItem2, Me.tbcmdSimplyMail, Me.BarLargeButtonItem5, Me.BarLargeButtonItem6, Me.tbcmdTools, Me.BarToolbarsListItem1, Me.miImportResume, Me.miPref, Me.tbcmdMaster, Me.miSkills, Me.miQualification, Me.miCity, Me.miState, Me.miInstitute, Me.miIndustryType, Me.tbcmdHelp, Me.miHelp, Me.miAbout, Me.miActivation, Me.BarButtonItem13, Me.BarButtonItem14, Me.tbcmdRequiement, Me.tbcmdInvoice, Me.BarButtonItem15, Me.tbcmdTask, Me.BarLargeButtonItem14, Me.BarLargeButtonItem15, Me.BarButtonItem16, Me.BarStaticItem2, Me.tncmdLogo, Me.miPositionLevel, Me.miCountry, Me.miMajorSub, Me.miBuyOnline})
        Me.BarManager1.MaxItemId = 42
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 2"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.FloatLocation = New System.Drawing.Point(187, 132)
        Me.Bar1.FloatSize = New System.Drawing.Size(773, 50)
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tbcmdCompany), New DevExpress.XtraBars.LinkPersistInfo(Me.tbcmdCandidate, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbcmdContacts, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbcmdRequiement, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbcmdInvoice, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbcmdTask, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbcmdSimplyMail, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tbcmdTools, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbcmdMaster, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.tbcmdHelp, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tncmdLogo, True)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Custom 2"
        '
        'tbcmdCompany
        '
        Me.tbcmdCompany.Caption = "      Clients   "
        Me.tbcmdCompany.Glyph = CType(resources.GetObject("tbcmdCompany.Glyph"), System.Drawing.Image)
        Me.tbcmdCompany.Hint = "Clients"
        Me.tbcmdCompany.Id = 0
        Me.tbcmdCompany.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
        Me.tbcmdCompany.Name = "tbcmdCompany"
        Me.tbcmdCompany.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbcmdCandidate
        '
        Me.tbcmdCandidate.Caption = "Candidates"
        Me.tbcmdCandidate.Glyph = CType(resources.GetObject("tbcmdCandidate.Glyph"), System.Drawing.Image)
        Me.tbcmdCandidate.Hint = "Candidates"
        Me.tbcmdCandidate.Id = 1
        Me.tbcmdCandidate.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F3)
        Me.tbcmdCandidate.Name = "tbcmdCandidate"
        Me.tbcmdCandidate.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbcmdContacts
        '
        Me.tbcmdContacts.Caption = "   Contacts   "
        Me.tbcmdContacts.Glyph = CType(resources.GetObject("tbcmdContacts.Glyph"), System.Drawing.Image)
        Me.tbcmdContacts.Hint = "Contacts"
        Me.tbcmdContacts.Id = 3
        Me.tbcmdContacts.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F4)
        Me.tbcmdContacts.Name = "tbcmdContacts"
        Me.tbcmdContacts.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbcmdRequiement
        '
        Me.tbcmdRequiement.Caption = "   Vacancies   "
        Me.tbcmdRequiement.Glyph = CType(resources.GetObject("tbcmdRequiement.Glyph"), System.Drawing.Image)
        Me.tbcmdRequiement.Hint = "Vacancies"
        Me.tbcmdRequiement.Id = 25
        Me.tbcmdRequiement.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.tbcmdRequiement.Name = "tbcmdRequiement"
        Me.tbcmdRequiement.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbcmdInvoice
        '
        Me.tbcmdInvoice.Caption = "    Invoice    "
        Me.tbcmdInvoice.Glyph = CType(resources.GetObject("tbcmdInvoice.Glyph"), System.Drawing.Image)
        Me.tbcmdInvoice.Hint = "Invoice"
        Me.tbcmdInvoice.Id = 26
        Me.tbcmdInvoice.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F6)
        Me.tbcmdInvoice.Name = "tbcmdInvoice"
        Me.tbcmdInvoice.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbcmdTask
        '
        Me.tbcmdTask.Caption = "       Task       "
        Me.tbcmdTask.Glyph = CType(resources.GetObject("tbcmdTask.Glyph"), System.Drawing.Image)
        Me.tbcmdTask.Hint = "Task"
        Me.tbcmdTask.Id = 28
        Me.tbcmdTask.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F7)
        Me.tbcmdTask.Name = "tbcmdTask"
        Me.tbcmdTask.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbcmdSimplyMail
        '
        Me.tbcmdSimplyMail.Caption = "  Simply Mail  "
        Me.tbcmdSimplyMail.Glyph = CType(resources.GetObject("tbcmdSimplyMail.Glyph"), System.Drawing.Image)
        Me.tbcmdSimplyMail.Hint = "Simply Mail"
        Me.tbcmdSimplyMail.Id = 5
        Me.tbcmdSimplyMail.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F8)
        Me.tbcmdSimplyMail.Name = "tbcmdSimplyMail"
        Me.tbcmdSimplyMail.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'tbcmdTools
        '
        Me.tbcmdTools.ActAsDropDown = True
        Me.tbcmdTools.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.tbcmdTools.Caption = "      Tools      "
        Me.tbcmdTools.DropDownControl = Me.popupTools
        Me.tbcmdTools.Glyph = CType(resources.GetObject("tbcmdTools.Glyph"), System.Drawing.Image)
        Me.tbcmdTools.Hint = "Tools"
        Me.tbcmdTools.Id = 8
        Me.tbcmdTools.Name = "tbcmdTools"
        Me.tbcmdTools.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'popupTools
        '
        Me.popupTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.miImportResume), New DevExpress.XtraBars.LinkPersistInfo(Me.miPref, True)})
        Me.popupTools.Manager = Me.BarManager1
        Me.popupTools.Name = "popupTools"
        '
        'miPref
        '
        Me.miPref.Caption = "Preferences"
        Me.miPref.Glyph = CType(resources.GetObject("miPref.Glyph"), System.Drawing.Image)
        Me.miPref.Id = 11
        Me.miPref.Name = "miPref"
        '
        'tbcmdMaster
        '
        Me.tbcmdMaster.ActAsDropDown = True
        Me.tbcmdMaster.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.tbcmdMaster.Caption = "    Masters    "
        Me.tbcmdMaster.DropDownControl = Me.popupMasters
        Me.tbcmdMaster.Glyph = CType(resources.GetObject("tbcmdMaster.Glyph"), System.Drawing.Image)
        Me.tbcmdMaster.Hint = "Masters"
        Me.tbcmdMaster.Id = 12
        Me.tbcmdMaster.Name = "tbcmdMaster"
        Me.tbcmdMaster.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'popupMasters
        '
        Me.popupMasters.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.miQualification, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.miMajorSub), New DevExpress.XtraBars.LinkPersistInfo(Me.miInstitute), New DevExpress.XtraBars.LinkPersistInfo(Me.miPositionLevel, True), New DevExpress.XtraBars.LinkPersistInfo(Me.miIndustryType), New DevExpress.XtraBars.LinkPersistInfo(Me.miSkills), New DevExpress.XtraBars.LinkPersistInfo(Me.miCity, True), New DevExpress.XtraBars.LinkPersistInfo(Me.miState), New DevExpress.XtraBars.LinkPersistInfo(Me.miCountry)})
        Me.popupMasters.Manager = Me.BarManager1
        Me.popupMasters.Name = "popupMasters"
        '
        'miQualification
        '
        Me.miQualification.Caption = "Qualification"
        Me.miQualification.Glyph = CType(resources.GetObject("miQualification.Glyph"), System.Drawing.Image)
        Me.miQualification.Id = 14
        Me.miQualification.Name = "miQualification"
        Me.miQualification.Tag = "DEGM"
        '
        'miMajorSub
        '
        Me.miMajorSub.Caption = "Major Subject"
        Me.miMajorSub.Glyph = CType(resources.GetObject("miMajorSub.Glyph"), System.Drawing.Image)
        Me.miMajorSub.Id = 40
        Me.miMajorSub.Name = "miMajorSub"
        Me.miMajorSub.Tag = "MJDM"
        '
        'miInstitute
        '
        Me.miInstitute.Caption = "Institute"
        Me.miInstitute.Glyph = CType(resources.GetObject("miInstitute.Glyph"), System.Drawing.Image)
        Me.miInstitute.Id = 17
        Me.miInstitute.Name = "miInstitute"
        Me.miInstitute.Tag = "INSI"
        '
        'miPositionLevel
        '
        Me.miPositionLevel.Caption = "Position Level"
        Me.miPositionLevel.Glyph = CType(resources.GetObject("miPositionLevel.Glyph"), System.Drawing.Image)
        Me.miPositionLevel.Id = 38
        Me.miPositionLevel.Name = "miPositionLevel"
        Me.miPositionLevel.Tag = "POSL"
        '
        'miIndustryType
        '
        Me.miIndustryType.Caption = "Industry Type"
        Me.miIndustryType.Glyph = CType(resources.GetObject("miIndustryType.Glyph"), System.Drawing.Image)
        Me.miIndustryType.Id = 18
        Me.miIndustryType.Name = "miIndustryType"
        Me.miIndustryType.Tag = "INDU"
        '
        'miSkills
        '
        Me.miSkills.Caption = "Skills/Expertise Area"
        Me.miSkills.Glyph = CType(resources.GetObject("miSkills.Glyph"), System.Drawing.Image)
        Me.miSkills.Id = 13
        Me.miSkills.Name = "miSkills"
        Me.miSkills.Tag = "SKIL"
        '
        'miCity
        '
        Me.miCity.Caption = "City"
        Me.miCity.Glyph = CType(resources.GetObject("miCity.Glyph"), System.Drawing.Image)
        Me.miCity.Id = 15
        Me.miCity.Name = "miCity"
        Me.miCity.Tag = "STCT"
        '
        'miState
        '
        Me.miState.Caption = "State/County"
        Me.miState.Glyph = CType(resources.GetObject("miState.Glyph"), System.Drawing.Image)
        Me.miState.Id = 16
        Me.miState.Name = "miState"
        Me.miState.Tag = "STAT"
        '
        'miCountry
        '
        Me.miCountry.Caption = "Country"
        Me.miCountry.Glyph = CType(resources.GetObject("miCountry.Glyph"), System.Drawing.Image)
        Me.miCountry.Id = 39
        Me.miCountry.Name = "miCountry"
        Me.miCountry.Tag = "COUN"
        '
        'tbcmdHelp
        '
        Me.tbcmdHelp.ActAsDropDown = True
        Me.tbcmdHelp.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.tbcmdHelp.Caption = "      &Help      "
        Me.tbcmdHelp.DropDownControl = Me.popupHelp
        Me.tbcmdHelp.Glyph = CType(resources.GetObject("tbcmdHelp.Glyph"), System.Drawing.Image)
        Me.tbcmdHelp.Hint = "Help"
        Me.tbcmdHelp.Id = 19
        Me.tbcmdHelp.Name = "tbcmdHelp"
        Me.tbcmdHelp.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'popupHelp
        '
        Me.popupHelp.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.miHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.miActivation, True), New DevExpress.XtraBars.LinkPersistInfo(Me.miBuyOnline), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem13), New DevExpress.XtraBars.LinkPersistInfo(Me.miAbout, True)})
        Me.popupHelp.Manager = Me.BarManager1
        Me.popupHelp.Name = "popupHelp"
        '
        'miHelp
        '
        Me.miHelp.Caption = "Help"
        Me.miHelp.Glyph = CType(resources.GetObject("miHelp.Glyph"), System.Drawing.Image)
        Me.miHelp.Id = 20
        Me.miHelp.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F1)
        Me.miHelp.Name = "miHelp"
        '
        'miActivation
        '
        Me.miActivation.Caption = "Product Registration && Activation"
        Me.miActivation.Glyph = CType(resources.GetObject("miActivation.Glyph"), System.Drawing.Image)
        Me.miActivation.Id = 22
        Me.miActivation.Name = "miActivation"
        '
        'miBuyOnline
        '
        Me.miBuyOnline.Caption = "&Buy Online"
        Me.miBuyOnline.Glyph = CType(resources.GetObject("miBuyOnline.Glyph"), System.Drawing.Image)
        Me.miBuyOnline.Id = 41
        Me.miBuyOnline.Name = "miBuyOnline"
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.Caption = "Product Support"
        Me.BarButtonItem13.Id = 23
        Me.BarButtonItem13.Name = "BarButtonItem13"
        Me.BarButtonItem13.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'miAbout
        '
        Me.miAbout.Caption = "About Easy Recruit"
        Me.miAbout.Glyph = CType(resources.GetObject("miAbout.Glyph"), System.Drawing.Image)
        Me.miAbout.Id = 21
        Me.miAbout.Name = "miAbout"
        '
        'tncmdLogo
        '
        Me.tncmdLogo.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.tncmdLogo.CaptionAlignment = DevExpress.XtraBars.BarItemCaptionAlignment.Top
        Me.tncmdLogo.Enabled = False
        Me.tncmdLogo.Glyph = CType(resources.GetObject("tncmdLogo.Glyph"), System.Drawing.Image)
        Me.tncmdLogo.GlyphDisabled = CType(resources.GetObject("tncmdLogo.GlyphDisabled"), System.Drawing.Image)
        Me.tncmdLogo.Id = 35
        Me.tncmdLogo.Name = "tncmdLogo"
        Me.tncmdLogo.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 2
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Requirements"
        Me.BarButtonItem2.Glyph = CType(resources.GetObject("BarButtonItem2.Glyph"), System.Drawing.Image)
        Me.BarButtonItem2.Id = 4
        Me.BarButtonItem2.Name = "BarButtonItem2"
        Me.BarButtonItem2.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarLargeButtonItem5
        '
        Me.BarLargeButtonItem5.Caption = "Tools"
        Me.BarLargeButtonItem5.Id = 6
        Me.BarLargeButtonItem5.Name = "BarLargeButtonItem5"
        '
        'BarLargeButtonItem6
        '
        Me.BarLargeButtonItem6.Caption = "BarLargeButtonItem6"
        Me.BarLargeButtonItem6.Id = 7
        Me.BarLargeButtonItem6.Name = "BarLargeButtonItem6"
        '
        'BarToolbarsListItem1
        '
        Me.BarToolbarsListItem1.Caption = "Tools"
        Me.BarToolbarsListItem1.Id = 9
        Me.BarToolbarsListItem1.Name = "BarToolbarsListItem1"
        '
        'miImportResume
        '
        Me.miImportResume.Caption = "Import Resume"
        Me.miImportResume.Glyph = CType(resources.GetObject("miImportResume.Glyph"), System.Drawing.Image)
        Me.miImportResume.Id = 10
        Me.miImportResume.Name = "miImportResume"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "&Invoice"
        Me.BarButtonItem14.Id = 24
        Me.BarButtonItem14.Name = "BarButtonItem14"
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "BarButtonItem15"
        Me.BarButtonItem15.Id = 27
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'BarLargeButtonItem14
        '
        Me.BarLargeButtonItem14.Id = 29
        Me.BarLargeButtonItem14.Name = "BarLargeButtonItem14"
        '
        'BarLargeButtonItem15
        '
        Me.BarLargeButtonItem15.Caption = "BarLargeButtonItem15"
        Me.BarLargeButtonItem15.Id = 31
        Me.BarLargeButtonItem15.Name = "BarLargeButtonItem15"
        '
        'BarButtonItem16
        '
        Me.BarButtonItem16.Caption = "Ready"
        Me.BarButtonItem16.Id = 32
        Me.BarButtonItem16.Name = "BarButtonItem16"
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.BarStaticItem2.Caption = "Admin"
        Me.BarStaticItem2.Id = 34
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Center
        Me.BarStaticItem2.Width = 50
        '
        'ToolTipController1
        '
        Me.ToolTipController1.Rounded = True
        '
        'imgTabTitle
        '
        Me.imgTabTitle.ImageStream = CType(resources.GetObject("imgTabTitle.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'ctlMain
        '
        Me.ctlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlMain.Location = New System.Drawing.Point(2, 2)
        Me.ctlMain.Name = "ctlMain"
        Me.ctlMain.Size = New System.Drawing.Size(1024, 423)
        Me.ctlMain.TabIndex = 4
        '
        'gpMain
        '
        Me.gpMain.Controls.Add(Me.ctlMain)
        Me.gpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gpMain.Location = New System.Drawing.Point(0, 50)
        Me.gpMain.Name = "gpMain"
        Me.gpMain.ShowCaption = False
        Me.gpMain.Size = New System.Drawing.Size(1028, 427)
        Me.gpMain.TabIndex = 5
        Me.gpMain.Text = "GroupControl4"
        '
        'ERMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(1028, 477)
        Me.Controls.Add(Me.gpMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ERMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupMasters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTabTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gpMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarLargeButtonItem5 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem6 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarToolbarsListItem1 As DevExpress.XtraBars.BarToolbarsListItem
    Friend WithEvents BarButtonItem13 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem14 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem15 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarLargeButtonItem14 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarLargeButtonItem15 As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents BarButtonItem16 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents popupTools As DevExpress.XtraBars.PopupMenu
    Friend WithEvents popupMasters As DevExpress.XtraBars.PopupMenu
    Friend WithEvents popupHelp As DevExpress.XtraBars.PopupMenu
    Friend WithEvents tbcmdCompany As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tbcmdCandidate As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tbcmdContacts As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tbcmdRequiement As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tbcmdInvoice As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tbcmdTask As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tbcmdSimplyMail As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tbcmdTools As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents miImportResume As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miPref As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbcmdMaster As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tbcmdHelp As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents tncmdLogo As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents ctlMain As EasyRecruit.FormControl
    Friend WithEvents gpMain As DevExpress.XtraEditors.GroupControl
    Friend WithEvents imgTabTitle As DevExpress.Utils.ImageCollection
    Friend WithEvents miActivation As DevExpress.XtraBars.BarLargeButtonItem
    Friend WithEvents miSkills As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miQualification As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miCity As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miState As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miInstitute As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miIndustryType As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miPositionLevel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miCountry As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miMajorSub As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miBuyOnline As DevExpress.XtraBars.BarButtonItem

End Class
