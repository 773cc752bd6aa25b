Partial Public Class ImportResume
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ImportResume))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.miBrowse = New DevExpress.XtraBars.BarButtonItem
        Me.miScan = New DevExpress.XtraBars.BarButtonItem
        Me.miName = New DevExpress.XtraBars.BarButtonItem
        Me.popupName = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.miFName = New DevExpress.XtraBars.BarButtonItem
        Me.miLname = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.popupAdd = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.miAdd1 = New DevExpress.XtraBars.BarButtonItem
        Me.miAdd2 = New DevExpress.XtraBars.BarButtonItem
        Me.miAdd3 = New DevExpress.XtraBars.BarButtonItem
        Me.miCity = New DevExpress.XtraBars.BarButtonItem
        Me.miState = New DevExpress.XtraBars.BarButtonItem
        Me.micountry = New DevExpress.XtraBars.BarButtonItem
        Me.miZipcode = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.popupPersonal = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.miGender = New DevExpress.XtraBars.BarButtonItem
        Me.miMaritalStatus = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.popupPhone = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.miEmail = New DevExpress.XtraBars.BarButtonItem
        Me.miHome = New DevExpress.XtraBars.BarButtonItem
        Me.miOffice = New DevExpress.XtraBars.BarButtonItem
        Me.miMob = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.poopupOther = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.miExp = New DevExpress.XtraBars.BarButtonItem
        Me.miSkill = New DevExpress.XtraBars.BarButtonItem
        Me.miQualification = New DevExpress.XtraBars.BarButtonItem
        Me.miSpace = New DevExpress.XtraBars.BarButtonItem
        Me.miPrev = New DevExpress.XtraBars.BarButtonItem
        Me.miNext = New DevExpress.XtraBars.BarButtonItem
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.statReady = New DevExpress.XtraBars.BarStaticItem
        Me.statCount = New DevExpress.XtraBars.BarStaticItem
        Me.statPage = New DevExpress.XtraBars.BarStaticItem
        Me.eprogress = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.miDOB = New DevExpress.XtraBars.BarButtonItem
        Me.miEmployer = New DevExpress.XtraBars.BarButtonItem
        Me.miJobTitle = New DevExpress.XtraBars.BarButtonItem
        Me.miInsert = New DevExpress.XtraBars.BarButtonItem
        Me.txtres = New System.Windows.Forms.RichTextBox
        Me.popupInsert = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.VGrid = New DevExpress.XtraVerticalGrid.VGridControl
        Me.rpPrefix = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.rpjobtype = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.rpGender = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.rpMarital = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.rpDOB = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.rpCity = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.rpState = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.rpCountry = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.rpPoslvl = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.Prefix = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.FirstName = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.LastName = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Add1 = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Add2 = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Add3 = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.City = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.State = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Country = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Zip = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.DOB = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Gender = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.maritalStatus = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Email = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Hphone = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.OPhone = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Mobile = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Jobtype = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.TotExp = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Skills = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Qualification = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.Poslvl = New DevExpress.XtraVerticalGrid.Rows.EditorRow
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.lblSave = New DevExpress.XtraEditors.LabelControl
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.hlWeb = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        Me.hlmail = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        Me.RepositoryItemHyperLinkEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        Me.RepositoryItemHyperLinkEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupPersonal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.poopupOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupInsert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.VGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpjobtype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpGender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpMarital, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpCountry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpPoslvl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.hlWeb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hlmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.miScan, Me.miName, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.statReady, Me.miBrowse, Me.miFName, Me.miLname, Me.miAdd1, Me.miAdd2, Me.miAdd3, Me.miCity, Me.miState, Me.micountry, Me.miZipcode, Me.miDOB, Me.miGender, Me.miMaritalStatus, Me.miHome, Me.miOffice, Me.miMob, Me.miExp, Me.miSkill, Me.miQualification, Me.miEmployer, Me.miJobTitle, Me.eprogress, Me.miInsert, Me.miEmail, Me.statCount, Me.miSpace, Me.miPrev, Me.miNext, Me.statPage})
        Me.BarManager1.MaxItemId = 38
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 2"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.miBrowse, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.miScan, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.miName, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem3, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem4, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem5, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem6, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.miSpace), New DevExpress.XtraBars.LinkPersistInfo(Me.miPrev), New DevExpress.XtraBars.LinkPersistInfo(Me.miNext, True)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Custom 2"
        '
        'miBrowse
        '
        Me.miBrowse.Caption = "Browse"
        Me.miBrowse.Glyph = CType(resources.GetObject("miBrowse.Glyph"), System.Drawing.Image)
        Me.miBrowse.Hint = "Browse"
        Me.miBrowse.Id = 7
        Me.miBrowse.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys))
        Me.miBrowse.Name = "miBrowse"
        '
        'miScan
        '
        Me.miScan.Caption = "Scan"
        Me.miScan.Glyph = CType(resources.GetObject("miScan.Glyph"), System.Drawing.Image)
        Me.miScan.Hint = "Scan"
        Me.miScan.Id = 0
        Me.miScan.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(System.Windows.Forms.Keys.F5, System.Windows.Forms.Keys))
        Me.miScan.Name = "miScan"
        '
        'miName
        '
        Me.miName.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.miName.Caption = "Name"
        Me.miName.DropDownControl = Me.popupName
        Me.miName.Glyph = CType(resources.GetObject("miName.Glyph"), System.Drawing.Image)
        Me.miName.Hint = "Name"
        Me.miName.Id = 1
        Me.miName.Name = "miName"
        '
        'popupName
        '
        Me.popupName.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.miFName), New DevExpress.XtraBars.LinkPersistInfo(Me.miLname)})
        Me.popupName.Manager = Me.BarManager1
        Me.popupName.Name = "popupName"
        '
        'miFName
        '
        Me.miFName.Caption = "First Name"
        Me.miFName.Id = 8
        Me.miFName.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys))
        Me.miFName.Name = "miFName"
        '
        'miLname
        '
        Me.miLname.Caption = "Last Name"
        Me.miLname.Id = 9
        Me.miLname.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys))
        Me.miLname.Name = "miLname"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.ActAsDropDown = True
        Me.BarButtonItem3.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem3.Caption = "Address"
        Me.BarButtonItem3.DropDownControl = Me.popupAdd
        Me.BarButtonItem3.Glyph = CType(resources.GetObject("BarButtonItem3.Glyph"), System.Drawing.Image)
        Me.BarButtonItem3.Hint = "Address"
        Me.BarButtonItem3.Id = 2
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'popupAdd
        '
        Me.popupAdd.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.miAdd1), New DevExpress.XtraBars.LinkPersistInfo(Me.miAdd2), New DevExpress.XtraBars.LinkPersistInfo(Me.miAdd3), New DevExpress.XtraBars.LinkPersistInfo(Me.miCity, True), New DevExpress.XtraBars.LinkPersistInfo(Me.miState), New DevExpress.XtraBars.LinkPersistInfo(Me.micountry), New DevExpress.XtraBars.LinkPersistInfo(Me.miZipcode, True)})
        Me.popupAdd.Manager = Me.BarManager1
        Me.popupAdd.Name = "popupAdd"
        '
        'miAdd1
        '
        Me.miAdd1.Caption = "Address1"
        Me.miAdd1.Id = 10
        Me.miAdd1.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys))
        Me.miAdd1.Name = "miAdd1"
        '
        'miAdd2
        '
        Me.miAdd2.Caption = "Address2"
        Me.miAdd2.Id = 11
        Me.miAdd2.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys))
        Me.miAdd2.Name = "miAdd2"
        '
        'miAdd3
        '
        Me.miAdd3.Caption = "Address3"
        Me.miAdd3.Id = 12
        Me.miAdd3.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys))
        Me.miAdd3.Name = "miAdd3"
        '
        'miCity
        '
        Me.miCity.Caption = "City"
        Me.miCity.Id = 13
        Me.miCity.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys))
        Me.miCity.Name = "miCity"
        '
        'miState
        '
        Me.miState.Caption = "State/County"
        Me.miState.Id = 14
        Me.miState.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys))
        Me.miState.Name = "miState"
        '
        'micountry
        '
        Me.micountry.Caption = "Country"
        Me.micountry.Id = 15
        Me.micountry.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys))
        Me.micountry.Name = "micountry"
        '
        'miZipcode
        '
        Me.miZipcode.Caption = "Postal/Zip Code"
        Me.miZipcode.Id = 16
        Me.miZipcode.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys))
        Me.miZipcode.Name = "miZipcode"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.ActAsDropDown = True
        Me.BarButtonItem4.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem4.Caption = "Personal Info"
        Me.BarButtonItem4.DropDownControl = Me.popupPersonal
        Me.BarButtonItem4.Glyph = CType(resources.GetObject("BarButtonItem4.Glyph"), System.Drawing.Image)
        Me.BarButtonItem4.Hint = "Personal Info"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.Name = "BarButtonItem4"
        Me.BarButtonItem4.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'popupPersonal
        '
        Me.popupPersonal.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.miGender), New DevExpress.XtraBars.LinkPersistInfo(Me.miMaritalStatus)})
        Me.popupPersonal.Manager = Me.BarManager1
        Me.popupPersonal.Name = "popupPersonal"
        '
        'miGender
        '
        Me.miGender.Caption = "Gender"
        Me.miGender.Id = 19
        Me.miGender.Name = "miGender"
        '
        'miMaritalStatus
        '
        Me.miMaritalStatus.Caption = "Marital Status"
        Me.miMaritalStatus.Id = 20
        Me.miMaritalStatus.Name = "miMaritalStatus"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.ActAsDropDown = True
        Me.BarButtonItem5.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem5.Caption = "Contacts"
        Me.BarButtonItem5.DropDownControl = Me.popupPhone
        Me.BarButtonItem5.Glyph = CType(resources.GetObject("BarButtonItem5.Glyph"), System.Drawing.Image)
        Me.BarButtonItem5.Hint = "Contacts"
        Me.BarButtonItem5.Id = 4
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'popupPhone
        '
        Me.popupPhone.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.miEmail), New DevExpress.XtraBars.LinkPersistInfo(Me.miHome, True), New DevExpress.XtraBars.LinkPersistInfo(Me.miOffice), New DevExpress.XtraBars.LinkPersistInfo(Me.miMob)})
        Me.popupPhone.Manager = Me.BarManager1
        Me.popupPhone.Name = "popupPhone"
        '
        'miEmail
        '
        Me.miEmail.Caption = "E-Mail"
        Me.miEmail.Id = 32
        Me.miEmail.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys))
        Me.miEmail.Name = "miEmail"
        '
        'miHome
        '
        Me.miHome.Caption = "Home"
        Me.miHome.Id = 21
        Me.miHome.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys))
        Me.miHome.Name = "miHome"
        '
        'miOffice
        '
        Me.miOffice.Caption = "Office"
        Me.miOffice.Id = 22
        Me.miOffice.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys))
        Me.miOffice.Name = "miOffice"
        '
        'miMob
        '
        Me.miMob.Caption = "Mobile"
        Me.miMob.Id = 23
        Me.miMob.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys))
        Me.miMob.Name = "miMob"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.ActAsDropDown = True
        Me.BarButtonItem6.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem6.Caption = "Others"
        Me.BarButtonItem6.DropDownControl = Me.poopupOther
        Me.BarButtonItem6.Glyph = CType(resources.GetObject("BarButtonItem6.Glyph"), System.Drawing.Image)
        Me.BarButtonItem6.Hint = "Others"
        Me.BarButtonItem6.Id = 5
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'poopupOther
        '
        Me.poopupOther.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.miExp), New DevExpress.XtraBars.LinkPersistInfo(Me.miSkill), New DevExpress.XtraBars.LinkPersistInfo(Me.miQualification)})
        Me.poopupOther.Manager = Me.BarManager1
        Me.poopupOther.Name = "poopupOther"
        '
        'miExp
        '
        Me.miExp.Caption = "Total Experience"
        Me.miExp.Id = 24
        Me.miExp.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys))
        Me.miExp.Name = "miExp"
        Me.miExp.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'miSkill
        '
        Me.miSkill.Caption = "Skills/Expertise Area"
        Me.miSkill.Id = 25
        Me.miSkill.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.miSkill.Name = "miSkill"
        '
        'miQualification
        '
        Me.miQualification.Caption = "Qualification"
        Me.miQualification.Id = 26
        Me.miQualification.Name = "miQualification"
        Me.miQualification.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'miSpace
        '
        Me.miSpace.Id = 34
        Me.miSpace.Name = "miSpace"
        '
        'miPrev
        '
        Me.miPrev.Glyph = CType(resources.GetObject("miPrev.Glyph"), System.Drawing.Image)
        Me.miPrev.Hint = "Previous"
        Me.miPrev.Id = 35
        Me.miPrev.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Oemcomma), System.Windows.Forms.Keys))
        Me.miPrev.Name = "miPrev"
        Me.miPrev.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'miNext
        '
        Me.miNext.Caption = "BarButtonItem1"
        Me.miNext.Glyph = CType(resources.GetObject("miNext.Glyph"), System.Drawing.Image)
        Me.miNext.Hint = "Next"
        Me.miNext.Id = 36
        Me.miNext.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.OemPeriod), System.Windows.Forms.Keys))
        Me.miNext.Name = "miNext"
        Me.miNext.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'Bar3
        '
        Me.Bar3.BarName = "Custom 4"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.statReady), New DevExpress.XtraBars.LinkPersistInfo(Me.statCount), New DevExpress.XtraBars.LinkPersistInfo(Me.statPage), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.eprogress, "", False, True, True, 250)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Custom 4"
        '
        'statReady
        '
        Me.statReady.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.statReady.Caption = "Ready"
        Me.statReady.Id = 6
        Me.statReady.Name = "statReady"
        Me.statReady.TextAlignment = System.Drawing.StringAlignment.Near
        Me.statReady.Width = 200
        '
        'statCount
        '
        Me.statCount.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.statCount.Id = 33
        Me.statCount.Name = "statCount"
        Me.statCount.TextAlignment = System.Drawing.StringAlignment.Near
        Me.statCount.Width = 100
        '
        'statPage
        '
        Me.statPage.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.statPage.Id = 37
        Me.statPage.Name = "statPage"
        Me.statPage.TextAlignment = System.Drawing.StringAlignment.Near
        Me.statPage.Width = 200
        '
        'eprogress
        '
        Me.eprogress.Caption = "BarEditItem1"
        Me.eprogress.Edit = Me.RepositoryItemTextEdit1
        Me.eprogress.Id = 30
        Me.eprogress.Name = "eprogress"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'miDOB
        '
        Me.miDOB.Caption = "DOB"
        Me.miDOB.Id = 18
        Me.miDOB.Name = "miDOB"
        '
        'miEmployer
        '
        Me.miEmployer.Caption = "Employer"
        Me.miEmployer.Id = 27
        Me.miEmployer.Name = "miEmployer"
        '
        'miJobTitle
        '
        Me.miJobTitle.Caption = "Job Title"
        Me.miJobTitle.Id = 28
        Me.miJobTitle.Name = "miJobTitle"
        '
        'miInsert
        '
        Me.miInsert.Caption = "Insert"
        Me.miInsert.Id = 31
        Me.miInsert.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys))
        Me.miInsert.Name = "miInsert"
        '
        'txtres
        '
        Me.txtres.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtres.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtres.Location = New System.Drawing.Point(2, 20)
        Me.txtres.Name = "txtres"
        Me.BarManager1.SetPopupContextMenu(Me.txtres, Me.popupInsert)
        Me.txtres.ReadOnly = True
        Me.txtres.Size = New System.Drawing.Size(638, 551)
        Me.txtres.TabIndex = 0
        Me.txtres.Text = ""
        '
        'popupInsert
        '
        Me.popupInsert.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.miInsert)})
        Me.popupInsert.Manager = Me.BarManager1
        Me.popupInsert.Name = "popupInsert"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.txtres)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 26)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(642, 573)
        Me.GroupControl1.TabIndex = 4
        Me.GroupControl1.Text = "Resume Viewer"
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.VGrid)
        Me.GroupControl2.Controls.Add(Me.PanelControl1)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupControl2.Location = New System.Drawing.Point(642, 26)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(280, 573)
        Me.GroupControl2.TabIndex = 5
        Me.GroupControl2.Text = "Extracted Details"
        '
        'VGrid
        '
        Me.VGrid.AllowDrop = True
        Me.VGrid.Appearance.Category.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VGrid.Appearance.Category.Options.UseFont = True
        Me.VGrid.Appearance.RowHeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VGrid.Appearance.RowHeaderPanel.Options.UseFont = True
        Me.VGrid.Appearance.RowHeaderPanel.Options.UseTextOptions = True
        Me.VGrid.Appearance.RowHeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.VGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VGrid.LayoutStyle = DevExpress.XtraVerticalGrid.LayoutViewStyle.SingleRecordView
        Me.VGrid.Location = New System.Drawing.Point(2, 20)
        Me.VGrid.Name = "VGrid"
        Me.VGrid.OptionsBehavior.ResizeHeaderPanel = False
        Me.VGrid.OptionsBehavior.ResizeRowHeaders = False
        Me.VGrid.OptionsBehavior.ResizeRowValues = False
        Me.VGrid.OptionsView.AutoScaleBands = True
        Me.VGrid.OptionsView.ScaleRowHeaderPanel = True
        Me.VGrid.RecordWidth = 80
        Me.VGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rpPrefix, Me.rpjobtype, Me.rpGender, Me.rpMarital, Me.rpDOB, Me.rpCity, Me.rpState, Me.rpCountry, Me.rpPoslvl})
        Me.VGrid.RowHeaderWidth = 120
        Me.VGrid.Rows.AddRange(New DevExpress.XtraVerticalGrid.Rows.BaseRow() {Me.Prefix, Me.FirstName, Me.LastName, Me.Add1, Me.Add2, Me.Add3, Me.City, Me.State, Me.Country, Me.Zip, Me.DOB, Me.Gender, Me.maritalStatus, Me.Email, Me.Hphone, Me.OPhone, Me.Mobile, Me.Jobtype, Me.TotExp, Me.Skills, Me.Qualification, Me.Poslvl})
        Me.VGrid.ScrollVisibility = DevExpress.XtraVerticalGrid.ScrollVisibility.Auto
        Me.VGrid.Size = New System.Drawing.Size(276, 511)
        Me.VGrid.TabIndex = 0
        '
        'rpPrefix
        '
        Me.rpPrefix.AutoHeight = False
        Me.rpPrefix.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rpPrefix.Items.AddRange(New Object() {"Mr.", "Ms.", "Dr.", "Prof."})
        Me.rpPrefix.Name = "rpPrefix"
        Me.rpPrefix.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'rpjobtype
        '
        Me.rpjobtype.AutoHeight = False
        Me.rpjobtype.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rpjobtype.Items.AddRange(New Object() {"Contract", "Part Time", "Permanent", "Freelance"})
        Me.rpjobtype.Name = "rpjobtype"
        Me.rpjobtype.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'rpGender
        '
        Me.rpGender.AutoHeight = False
        Me.rpGender.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rpGender.Items.AddRange(New Object() {"Not Specified", "Male", "Female"})
        Me.rpGender.Name = "rpGender"
        Me.rpGender.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'rpMarital
        '
        Me.rpMarital.AutoHeight = False
        Me.rpMarital.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rpMarital.Items.AddRange(New Object() {"Not Specified", "Married", "Single"})
        Me.rpMarital.Name = "rpMarital"
        Me.rpMarital.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'rpDOB
        '
        Me.rpDOB.AllowNullInput = DevExpress.Utils.DefaultBoolean.False
        Me.rpDOB.AutoHeight = False
        Me.rpDOB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rpDOB.Name = "rpDOB"
        Me.rpDOB.ShowToday = False
        '
        'rpCity
        '
        Me.rpCity.AutoHeight = False
        Me.rpCity.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rpCity.Name = "rpCity"
        '
        'rpState
        '
        Me.rpState.AutoHeight = False
        Me.rpState.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rpState.Name = "rpState"
        '
        'rpCountry
        '
        Me.rpCountry.AutoHeight = False
        Me.rpCountry.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rpCountry.Name = "rpCountry"
        '
        'rpPoslvl
        '
        Me.rpPoslvl.AutoHeight = False
        Me.rpPoslvl.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rpPoslvl.Name = "rpPoslvl"
        Me.rpPoslvl.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Prefix
        '
        Me.Prefix.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prefix.Appearance.Options.UseFont = True
        Me.Prefix.Appearance.Options.UseTextOptions = True
        Me.Prefix.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Prefix.Height = 20
        Me.Prefix.Name = "Prefix"
        Me.Prefix.Properties.Caption = "Prefix: "
        Me.Prefix.Properties.RowEdit = Me.rpPrefix
        '
        'FirstName
        '
        Me.FirstName.Height = 20
        Me.FirstName.Name = "FirstName"
        Me.FirstName.Properties.Caption = "*First Name: "
        '
        'LastName
        '
        Me.LastName.Height = 20
        Me.LastName.Name = "LastName"
        Me.LastName.Properties.Caption = "*Last Name: "
        '
        'Add1
        '
        Me.Add1.Height = 20
        Me.Add1.Name = "Add1"
        Me.Add1.Properties.Caption = "*Address1: "
        '
        'Add2
        '
        Me.Add2.Height = 20
        Me.Add2.Name = "Add2"
        Me.Add2.Properties.Caption = "Address2: "
        '
        'Add3
        '
        Me.Add3.Height = 20
        Me.Add3.Name = "Add3"
        Me.Add3.Properties.Caption = "Address3: "
        '
        'City
        '
        Me.City.Height = 20
        Me.City.Name = "City"
        Me.City.Properties.Caption = "*City: "
        Me.City.Properties.RowEdit = Me.rpCity
        '
        'State
        '
        Me.State.Height = 20
        Me.State.Name = "State"
        Me.State.Properties.Caption = "*State/County: "
        Me.State.Properties.RowEdit = Me.rpState
        '
        'Country
        '
        Me.Country.Height = 20
        Me.Country.Name = "Country"
        Me.Country.Properties.Caption = "*Country: "
        Me.Country.Properties.RowEdit = Me.rpCountry
        '
        'Zip
        '
        Me.Zip.Height = 20
        Me.Zip.Name = "Zip"
        Me.Zip.Properties.Caption = "Postal/Zip Code: "
        '
        'DOB
        '
        Me.DOB.Height = 20
        Me.DOB.Name = "DOB"
        Me.DOB.Properties.Caption = "*DOB: "
        Me.DOB.Properties.RowEdit = Me.rpDOB
        '
        'Gender
        '
        Me.Gender.Height = 20
        Me.Gender.Name = "Gender"
        Me.Gender.Properties.Caption = "Gender: "
        Me.Gender.Properties.RowEdit = Me.rpGender
        '
        'maritalStatus
        '
        Me.maritalStatus.Height = 20
        Me.maritalStatus.Name = "maritalStatus"
        Me.maritalStatus.Properties.Caption = "Marital Status: "
        Me.maritalStatus.Properties.RowEdit = Me.rpMarital
        '
        'Email
        '
        Me.Email.Height = 20
        Me.Email.Name = "Email"
        Me.Email.Properties.Caption = "*E-mail: "
        '
        'Hphone
        '
        Me.Hphone.Height = 20
        Me.Hphone.Name = "Hphone"
        Me.Hphone.Properties.Caption = "Home Phone: "
        '
        'OPhone
        '
        Me.OPhone.Height = 20
        Me.OPhone.Name = "OPhone"
        Me.OPhone.Properties.Caption = "Office Phone: "
        '
        'Mobile
        '
        Me.Mobile.Height = 20
        Me.Mobile.Name = "Mobile"
        Me.Mobile.Properties.Caption = "Mobile: "
        '
        'Jobtype
        '
        Me.Jobtype.Name = "Jobtype"
        Me.Jobtype.Properties.Caption = "*Job Type: "
        Me.Jobtype.Properties.RowEdit = Me.rpjobtype
        '
        'TotExp
        '
        Me.TotExp.Height = 20
        Me.TotExp.Name = "TotExp"
        Me.TotExp.Properties.Caption = "Total Experience: "
        '
        'Skills
        '
        Me.Skills.Height = 20
        Me.Skills.Name = "Skills"
        Me.Skills.Properties.Caption = "Skills/Expertise: "
        '
        'Qualification
        '
        Me.Qualification.Height = 20
        Me.Qualification.Name = "Qualification"
        Me.Qualification.Properties.Caption = "Edu. Qualification: "
        Me.Qualification.Visible = False
        '
        'Poslvl
        '
        Me.Poslvl.Height = 20
        Me.Poslvl.Name = "Poslvl"
        Me.Poslvl.Properties.Caption = "*Position Level: "
        Me.Poslvl.Properties.RowEdit = Me.rpPoslvl
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lblSave)
        Me.PanelControl1.Controls.Add(Me.cmdSave)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(2, 531)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(276, 40)
        Me.PanelControl1.TabIndex = 1
        Me.PanelControl1.Text = "PanelControl1"
        '
        'lblSave
        '
        Me.lblSave.Location = New System.Drawing.Point(16, 8)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.Size = New System.Drawing.Size(160, 24)
        Me.lblSave.TabIndex = 2
        '
        'cmdSave
        '
        Me.cmdSave.Enabled = False
        Me.cmdSave.Location = New System.Drawing.Point(184, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save"
        '
        'hlWeb
        '
        Me.hlWeb.AutoHeight = False
        Me.hlWeb.Name = "hlWeb"
        Me.hlWeb.SingleClick = True
        '
        'hlmail
        '
        Me.hlmail.AutoHeight = False
        Me.hlmail.Name = "hlmail"
        '
        'RepositoryItemHyperLinkEdit1
        '
        Me.RepositoryItemHyperLinkEdit1.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit1.Name = "RepositoryItemHyperLinkEdit1"
        Me.RepositoryItemHyperLinkEdit1.SingleClick = True
        '
        'RepositoryItemHyperLinkEdit2
        '
        Me.RepositoryItemHyperLinkEdit2.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit2.Name = "RepositoryItemHyperLinkEdit2"
        '
        'ImportResume
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(922, 623)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImportResume"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Resume"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupPersonal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.poopupOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupInsert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.VGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpjobtype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpGender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpMarital, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpCountry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpPoslvl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.hlWeb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hlmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
