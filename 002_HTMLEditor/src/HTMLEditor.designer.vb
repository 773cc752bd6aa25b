Partial Class HTMLEditor
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
  Friend WithEvents MailEditor As AxDHTMLEDLib.AxDHTMLEdit
  Friend WithEvents imageList1 As System.Windows.Forms.ImageList
  Friend WithEvents barManager1 As DevExpress.XtraBars.BarManager
  Friend WithEvents iCut As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iCopy As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iPaste As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iFont As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents bar3 As DevExpress.XtraBars.Bar
  Friend WithEvents iBold As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iItalic As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iUnderline As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iAlignLeft As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iCenter As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iAlignRight As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
  Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
  Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
  Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
  Friend WithEvents bar4 As DevExpress.XtraBars.Bar
  Friend WithEvents iPicture As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iUndo As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iRedo As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iHyperlink As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iTable As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
  Friend WithEvents tCut As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tCopy As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tPaste As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tDelete As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tSelectAll As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tTable As DevExpress.XtraBars.BarSubItem
  Friend WithEvents tInsertColumn As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tInsertRow As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tMergeCells As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tSplitCells As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tAbs As DevExpress.XtraBars.BarSubItem
  Friend WithEvents tBack As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tBackward As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tForeward As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tFront As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tBelowText As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tAboveText As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents tPageProperties As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents iFontColor As DevExpress.XtraBars.BarButtonItem
  Friend WithEvents popupControlContainer1 As DevExpress.XtraBars.PopupControlContainer
  Friend WithEvents imageCollection2 As DevExpress.Utils.ImageCollection
  Friend WithEvents iBullets As DevExpress.XtraBars.BarButtonItem

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(HTMLEditor))
    Me.MailEditor = New AxDHTMLEDLib.AxDHTMLEdit
    Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
    Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
    Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem
    Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
    Me.bar3 = New DevExpress.XtraBars.Bar
    Me.iCut = New DevExpress.XtraBars.BarButtonItem
    Me.iCopy = New DevExpress.XtraBars.BarButtonItem
    Me.iPaste = New DevExpress.XtraBars.BarButtonItem
    Me.iUndo = New DevExpress.XtraBars.BarButtonItem
    Me.iRedo = New DevExpress.XtraBars.BarButtonItem
    Me.iBold = New DevExpress.XtraBars.BarButtonItem
    Me.iItalic = New DevExpress.XtraBars.BarButtonItem
    Me.iUnderline = New DevExpress.XtraBars.BarButtonItem
    Me.iAlignLeft = New DevExpress.XtraBars.BarButtonItem
    Me.iCenter = New DevExpress.XtraBars.BarButtonItem
    Me.iAlignRight = New DevExpress.XtraBars.BarButtonItem
    Me.iFont = New DevExpress.XtraBars.BarButtonItem
    Me.iFontColor = New DevExpress.XtraBars.BarButtonItem
    Me.popupControlContainer1 = New DevExpress.XtraBars.PopupControlContainer(Me.components)
    Me.iBullets = New DevExpress.XtraBars.BarButtonItem
    Me.iTable = New DevExpress.XtraBars.BarButtonItem
    Me.iPicture = New DevExpress.XtraBars.BarButtonItem
    Me.iHyperlink = New DevExpress.XtraBars.BarButtonItem
    Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
    Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
    Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
    Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
    Me.imageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
    Me.tCut = New DevExpress.XtraBars.BarButtonItem
    Me.tCopy = New DevExpress.XtraBars.BarButtonItem
    Me.tPaste = New DevExpress.XtraBars.BarButtonItem
    Me.tDelete = New DevExpress.XtraBars.BarButtonItem
    Me.tSelectAll = New DevExpress.XtraBars.BarButtonItem
    Me.tTable = New DevExpress.XtraBars.BarSubItem
    Me.tInsertColumn = New DevExpress.XtraBars.BarButtonItem
    Me.tInsertRow = New DevExpress.XtraBars.BarButtonItem
    Me.tSplitCells = New DevExpress.XtraBars.BarButtonItem
    Me.tAbs = New DevExpress.XtraBars.BarSubItem
    Me.tFront = New DevExpress.XtraBars.BarButtonItem
    Me.tForeward = New DevExpress.XtraBars.BarButtonItem
    Me.tAboveText = New DevExpress.XtraBars.BarButtonItem
    Me.tBack = New DevExpress.XtraBars.BarButtonItem
    Me.tBackward = New DevExpress.XtraBars.BarButtonItem
    Me.tBelowText = New DevExpress.XtraBars.BarButtonItem
    Me.tMergeCells = New DevExpress.XtraBars.BarButtonItem
    Me.tPageProperties = New DevExpress.XtraBars.BarButtonItem
    Me.bar4 = New DevExpress.XtraBars.Bar
    Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
    CType(Me.MailEditor, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.popupControlContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'MailEditor
    '
    Me.MailEditor.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(241, Byte), Integer))
    Me.MailEditor.Dock = System.Windows.Forms.DockStyle.Fill
    Me.MailEditor.Enabled = True
    Me.MailEditor.Location = New System.Drawing.Point(0, 26)
    Me.MailEditor.Name = "MailEditor"
    Me.MailEditor.OcxState = CType(resources.GetObject("MailEditor.OcxState"), System.Windows.Forms.AxHost.State)
    Me.MailEditor.Size = New System.Drawing.Size(680, 350)
    Me.MailEditor.TabIndex = 0
    '
    'BarButtonItem1
    '
    Me.BarButtonItem1.Caption = "Bold"
    Me.BarButtonItem1.Id = 0
    Me.BarButtonItem1.Name = "BarButtonItem1"
    '
    'BarButtonItem2
    '
    Me.BarButtonItem2.Caption = "Italic"
    Me.BarButtonItem2.Id = 1
    Me.BarButtonItem2.Name = "BarButtonItem2"
    '
    'BarButtonItem3
    '
    Me.BarButtonItem3.Caption = "BarButtonItem3"
    Me.BarButtonItem3.Id = 2
    Me.BarButtonItem3.Name = "BarButtonItem3"
    '
    'BarEditItem1
    '
    Me.BarEditItem1.Caption = "BarEditItem1"
    Me.BarEditItem1.Edit = Nothing
    Me.BarEditItem1.Id = 3
    Me.BarEditItem1.Name = "BarEditItem1"
    '
    'imageList1
    '
    Me.imageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
    Me.imageList1.ImageSize = New System.Drawing.Size(16, 16)
    Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.imageList1.TransparentColor = System.Drawing.Color.Magenta
    '
    'barManager1
    '
    Me.barManager1.AllowCustomization = False
    Me.barManager1.AllowQuickCustomization = False
    Me.barManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.bar3})
    Me.barManager1.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Edit", New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")), New DevExpress.XtraBars.BarManagerCategory("Formatting", New System.Guid("b7032321-aa11-4c45-aa1b-990c5be52996")), New DevExpress.XtraBars.BarManagerCategory("Insert", New System.Guid("418cb61a-3959-45f2-b824-a6621624355b")), New DevExpress.XtraBars.BarManagerCategory("Popup", New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed"))})
    Me.barManager1.DockControls.Add(Me.barDockControlTop)
    Me.barManager1.DockControls.Add(Me.barDockControlBottom)
    Me.barManager1.DockControls.Add(Me.barDockControlLeft)
    Me.barManager1.DockControls.Add(Me.barDockControlRight)
    Me.barManager1.Form = Me
    Me.barManager1.Images = Me.imageCollection2
    Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.iCut, Me.iCopy, Me.iPaste, Me.iFont, Me.iUndo, Me.iBold, Me.iItalic, Me.iUnderline, Me.iAlignLeft, Me.iCenter, Me.iAlignRight, Me.iPicture, Me.iRedo, Me.iHyperlink, Me.iTable, Me.tCut, Me.tCopy, Me.tPaste, Me.tDelete, Me.tSelectAll, Me.tTable, Me.tAbs, Me.tInsertColumn, Me.tInsertRow, Me.tMergeCells, Me.tSplitCells, Me.tFront, Me.tForeward, Me.tAboveText, Me.tBack, Me.tBackward, Me.tBelowText, Me.tPageProperties, Me.iFontColor, Me.iBullets})
    Me.barManager1.MaxItemId = 114
    '
    'bar3
    '
    Me.bar3.BarName = "Format"
    Me.bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
    Me.bar3.DockCol = 0
    Me.bar3.DockRow = 0
    Me.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
    Me.bar3.FloatLocation = New System.Drawing.Point(154, 200)
    Me.bar3.FloatSize = New System.Drawing.Size(27, 168)
    Me.bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.iCut), New DevExpress.XtraBars.LinkPersistInfo(Me.iCopy), New DevExpress.XtraBars.LinkPersistInfo(Me.iPaste), New DevExpress.XtraBars.LinkPersistInfo(Me.iUndo, True), New DevExpress.XtraBars.LinkPersistInfo(Me.iRedo), New DevExpress.XtraBars.LinkPersistInfo(Me.iBold, True), New DevExpress.XtraBars.LinkPersistInfo(Me.iItalic), New DevExpress.XtraBars.LinkPersistInfo(Me.iUnderline), New DevExpress.XtraBars.LinkPersistInfo(Me.iAlignLeft, True), New DevExpress.XtraBars.LinkPersistInfo(Me.iCenter), New DevExpress.XtraBars.LinkPersistInfo(Me.iAlignRight), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.iFont, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.iFontColor), New DevExpress.XtraBars.LinkPersistInfo(Me.iBullets, True), New DevExpress.XtraBars.LinkPersistInfo(Me.iTable, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.iPicture, DevExpress.XtraBars.BarItemPaintStyle.Standard), New DevExpress.XtraBars.LinkPersistInfo(Me.iHyperlink)})
    Me.bar3.OptionsBar.AllowQuickCustomization = False
    Me.bar3.OptionsBar.DisableClose = True
    Me.bar3.OptionsBar.DisableCustomization = True
    Me.bar3.OptionsBar.DrawDragBorder = False
    Me.bar3.OptionsBar.UseWholeRow = True
    Me.bar3.Text = "Format"
    '
    'iCut
    '
    Me.iCut.Caption = "Cu&t"
    Me.iCut.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
    Me.iCut.Description = "Removes the selection from the active document and places it on the Clipboard."
    Me.iCut.Hint = "Cut"
    Me.iCut.Id = 9
    Me.iCut.ImageIndex = 2
    Me.iCut.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys))
    Me.iCut.Name = "iCut"
    '
    'iCopy
    '
    Me.iCopy.Caption = "&Copy"
    Me.iCopy.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
    Me.iCopy.Description = "Copies the selection to the Clipboard."
    Me.iCopy.Hint = "Copy"
    Me.iCopy.Id = 10
    Me.iCopy.ImageIndex = 1
    Me.iCopy.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys))
    Me.iCopy.Name = "iCopy"
    '
    'iPaste
    '
    Me.iPaste.Caption = "&Paste"
    Me.iPaste.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
    Me.iPaste.Description = "Inserts the contents of the Clipboard at the insertion point, and replaces any s" & _
        "election. This command is available only if you have cut or copied a text."
    Me.iPaste.Hint = "Paste"
    Me.iPaste.Id = 11
    Me.iPaste.ImageIndex = 8
    Me.iPaste.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys))
    Me.iPaste.Name = "iPaste"
    '
    'iUndo
    '
    Me.iUndo.Caption = "Undo"
    Me.iUndo.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
    Me.iUndo.Description = "Adds bullets to or removes bullets from selected paragraphs."
    Me.iUndo.Hint = "Undo"
    Me.iUndo.Id = 18
    Me.iUndo.ImageIndex = 11
    Me.iUndo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys))
    Me.iUndo.Name = "iUndo"
    '
    'iRedo
    '
    Me.iRedo.Caption = "Redu"
    Me.iRedo.CategoryGuid = New System.Guid("7c2486e1-92ea-4293-ad55-b819f61ff7f1")
    Me.iRedo.Hint = "Undo"
    Me.iRedo.Id = 83
    Me.iRedo.ImageIndex = 23
    Me.iRedo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys))
    Me.iRedo.Name = "iRedo"
    '
    'iBold
    '
    Me.iBold.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.iBold.Caption = "&Bold"
    Me.iBold.CategoryGuid = New System.Guid("b7032321-aa11-4c45-aa1b-990c5be52996")
    Me.iBold.Description = "Makes selected text and numbers bold. If the selection is already bold, clicking" & _
        " button removes bold formatting."
    Me.iBold.Hint = "Bold"
    Me.iBold.Id = 24
    Me.iBold.ImageIndex = 15
    Me.iBold.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys))
    Me.iBold.Name = "iBold"
    '
    'iItalic
    '
    Me.iItalic.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.iItalic.Caption = "&Italic"
    Me.iItalic.CategoryGuid = New System.Guid("b7032321-aa11-4c45-aa1b-990c5be52996")
    Me.iItalic.Description = "Makes selected text and numbers italic. If the selection is already italic, clic" & _
        "king button removes italic formatting."
    Me.iItalic.Hint = "Italic"
    Me.iItalic.Id = 25
    Me.iItalic.ImageIndex = 16
    Me.iItalic.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys))
    Me.iItalic.Name = "iItalic"
    '
    'iUnderline
    '
    Me.iUnderline.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.iUnderline.Caption = "&Underline"
    Me.iUnderline.CategoryGuid = New System.Guid("b7032321-aa11-4c45-aa1b-990c5be52996")
    Me.iUnderline.Description = "Underlines selected text and numbers. If the selection is already underlined, cl" & _
        "icking button removes underlining."
    Me.iUnderline.Hint = "Underline"
    Me.iUnderline.Id = 26
    Me.iUnderline.ImageIndex = 17
    Me.iUnderline.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys))
    Me.iUnderline.Name = "iUnderline"
    '
    'iAlignLeft
    '
    Me.iAlignLeft.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.iAlignLeft.Caption = "Align &Left"
    Me.iAlignLeft.CategoryGuid = New System.Guid("b7032321-aa11-4c45-aa1b-990c5be52996")
    Me.iAlignLeft.Description = "Aligns the selected text to the left."
    Me.iAlignLeft.Hint = "Align Left"
    Me.iAlignLeft.Id = 27
    Me.iAlignLeft.ImageIndex = 18
    Me.iAlignLeft.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys))
    Me.iAlignLeft.Name = "iAlignLeft"
    '
    'iCenter
    '
    Me.iCenter.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.iCenter.Caption = "&Center"
    Me.iCenter.CategoryGuid = New System.Guid("b7032321-aa11-4c45-aa1b-990c5be52996")
    Me.iCenter.Description = "Centers the selected text."
    Me.iCenter.Hint = "Center"
    Me.iCenter.Id = 28
    Me.iCenter.ImageIndex = 19
    Me.iCenter.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys))
    Me.iCenter.Name = "iCenter"
    '
    'iAlignRight
    '
    Me.iAlignRight.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.iAlignRight.Caption = "Align &Right"
    Me.iAlignRight.CategoryGuid = New System.Guid("b7032321-aa11-4c45-aa1b-990c5be52996")
    Me.iAlignRight.Description = "Aligns the selected text to the right."
    Me.iAlignRight.Hint = "Align Right"
    Me.iAlignRight.Id = 29
    Me.iAlignRight.ImageIndex = 28
    Me.iAlignRight.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys))
    Me.iAlignRight.Name = "iAlignRight"
    '
    'iFont
    '
    Me.iFont.Caption = "&Font..."
    Me.iFont.CategoryGuid = New System.Guid("b7032321-aa11-4c45-aa1b-990c5be52996")
    Me.iFont.Description = "Changes the font and character spacing formats of the selected text."
    Me.iFont.Hint = "Font Dialog"
    Me.iFont.Id = 17
    Me.iFont.ImageIndex = 4
    Me.iFont.Name = "iFont"
    '
    'iFontColor
    '
    Me.iFontColor.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
    Me.iFontColor.Caption = "Font C&olor"
    Me.iFontColor.CategoryGuid = New System.Guid("b7032321-aa11-4c45-aa1b-990c5be52996")
    Me.iFontColor.Description = "Formats the selected text with the color you click."
    Me.iFontColor.DropDownControl = Me.popupControlContainer1
    Me.iFontColor.Hint = "Font Color"
    Me.iFontColor.Id = 111
    Me.iFontColor.ImageIndex = 5
    Me.iFontColor.Name = "iFontColor"
    '
    'popupControlContainer1
    '
    Me.popupControlContainer1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.popupControlContainer1.Location = New System.Drawing.Point(290, 165)
    Me.popupControlContainer1.Name = "popupControlContainer1"
    Me.popupControlContainer1.Size = New System.Drawing.Size(44, 46)
    Me.popupControlContainer1.TabIndex = 7
    Me.popupControlContainer1.Visible = False
    '
    'iBullets
    '
    Me.iBullets.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.iBullets.Caption = "&Bullets"
    Me.iBullets.CategoryGuid = New System.Guid("b7032321-aa11-4c45-aa1b-990c5be52996")
    Me.iBullets.Description = "Adds bullets to or removes bullets from selected paragraphs."
    Me.iBullets.Hint = "Bullets"
    Me.iBullets.Id = 112
    Me.iBullets.ImageIndex = 0
    Me.iBullets.Name = "iBullets"
    '
    'iTable
    '
    Me.iTable.Caption = "Insert Table"
    Me.iTable.CategoryGuid = New System.Guid("418cb61a-3959-45f2-b824-a6621624355b")
    Me.iTable.Description = "Insert Table"
    Me.iTable.Hint = "Insert Table"
    Me.iTable.Id = 86
    Me.iTable.ImageIndex = 38
    Me.iTable.Name = "iTable"
    '
    'iPicture
    '
    Me.iPicture.Caption = "Picture"
    Me.iPicture.CategoryGuid = New System.Guid("418cb61a-3959-45f2-b824-a6621624355b")
    Me.iPicture.Description = "To Insert Picture"
    Me.iPicture.Id = 78
    Me.iPicture.ImageIndex = 32
    Me.iPicture.Name = "iPicture"
    '
    'iHyperlink
    '
    Me.iHyperlink.Caption = "Hyperlink"
    Me.iHyperlink.CategoryGuid = New System.Guid("418cb61a-3959-45f2-b824-a6621624355b")
    Me.iHyperlink.Description = "Insert Hyperlink"
    Me.iHyperlink.Hint = "Insert Hyperlink"
    Me.iHyperlink.Id = 85
    Me.iHyperlink.ImageIndex = 31
    Me.iHyperlink.Name = "iHyperlink"
    '
    'imageCollection2
    '
    Me.imageCollection2.ImageStream = CType(resources.GetObject("imageCollection2.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
    Me.imageCollection2.TransparentColor = System.Drawing.Color.Transparent
    '
    'tCut
    '
    Me.tCut.Caption = "Cut"
    Me.tCut.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tCut.Id = 87
    Me.tCut.ImageIndex = 2
    Me.tCut.Name = "tCut"
    '
    'tCopy
    '
    Me.tCopy.Caption = "Copy"
    Me.tCopy.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tCopy.Id = 88
    Me.tCopy.ImageIndex = 1
    Me.tCopy.Name = "tCopy"
    '
    'tPaste
    '
    Me.tPaste.Caption = "Paste"
    Me.tPaste.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tPaste.Id = 89
    Me.tPaste.ImageIndex = 8
    Me.tPaste.Name = "tPaste"
    '
    'tDelete
    '
    Me.tDelete.Caption = "Delete"
    Me.tDelete.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tDelete.Id = 90
    Me.tDelete.ImageIndex = 13
    Me.tDelete.Name = "tDelete"
    '
    'tSelectAll
    '
    Me.tSelectAll.Caption = "Select All"
    Me.tSelectAll.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tSelectAll.Id = 91
    Me.tSelectAll.ImageIndex = 33
    Me.tSelectAll.Name = "tSelectAll"
    '
    'tTable
    '
    Me.tTable.Caption = "Table"
    Me.tTable.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tTable.Id = 94
    Me.tTable.ImageIndex = 38
    Me.tTable.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tInsertColumn), New DevExpress.XtraBars.LinkPersistInfo(Me.tInsertRow), New DevExpress.XtraBars.LinkPersistInfo(Me.tSplitCells)})
    Me.tTable.Name = "tTable"
    '
    'tInsertColumn
    '
    Me.tInsertColumn.Caption = "Insert Column"
    Me.tInsertColumn.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tInsertColumn.Id = 96
    Me.tInsertColumn.ImageIndex = 36
    Me.tInsertColumn.Name = "tInsertColumn"
    '
    'tInsertRow
    '
    Me.tInsertRow.Caption = "Insert Row"
    Me.tInsertRow.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tInsertRow.Id = 97
    Me.tInsertRow.ImageIndex = 37
    Me.tInsertRow.Name = "tInsertRow"
    '
    'tSplitCells
    '
    Me.tSplitCells.Caption = "Split Cell"
    Me.tSplitCells.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tSplitCells.Id = 99
    Me.tSplitCells.ImageIndex = 39
    Me.tSplitCells.Name = "tSplitCells"
    '
    'tAbs
    '
    Me.tAbs.Caption = "Absolute object"
    Me.tAbs.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tAbs.Id = 95
    Me.tAbs.ImageIndex = 29
    Me.tAbs.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tFront), New DevExpress.XtraBars.LinkPersistInfo(Me.tForeward), New DevExpress.XtraBars.LinkPersistInfo(Me.tAboveText), New DevExpress.XtraBars.LinkPersistInfo(Me.tBack), New DevExpress.XtraBars.LinkPersistInfo(Me.tBackward), New DevExpress.XtraBars.LinkPersistInfo(Me.tBelowText)})
    Me.tAbs.Name = "tAbs"
    '
    'tFront
    '
    Me.tFront.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.tFront.Caption = "Bring to Front"
    Me.tFront.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tFront.Id = 100
    Me.tFront.Name = "tFront"
    '
    'tForeward
    '
    Me.tForeward.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.tForeward.Caption = "Bring Forward"
    Me.tForeward.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tForeward.Id = 101
    Me.tForeward.Name = "tForeward"
    '
    'tAboveText
    '
    Me.tAboveText.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.tAboveText.Caption = "Brind above text"
    Me.tAboveText.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tAboveText.Id = 102
    Me.tAboveText.Name = "tAboveText"
    '
    'tBack
    '
    Me.tBack.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.tBack.Caption = "Send to Back"
    Me.tBack.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tBack.Id = 103
    Me.tBack.Name = "tBack"
    '
    'tBackward
    '
    Me.tBackward.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.tBackward.Caption = "Send Backward"
    Me.tBackward.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tBackward.Id = 104
    Me.tBackward.Name = "tBackward"
    '
    'tBelowText
    '
    Me.tBelowText.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.tBelowText.Caption = "Send below text"
    Me.tBelowText.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tBelowText.Id = 105
    Me.tBelowText.Name = "tBelowText"
    '
    'tMergeCells
    '
    Me.tMergeCells.Caption = "Merge Cells"
    Me.tMergeCells.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tMergeCells.Id = 98
    Me.tMergeCells.ImageIndex = 34
    Me.tMergeCells.Name = "tMergeCells"
    '
    'tPageProperties
    '
    Me.tPageProperties.Caption = "Page Properties"
    Me.tPageProperties.CategoryGuid = New System.Guid("bf564503-ba46-4b39-b327-1d06aa4081ed")
    Me.tPageProperties.Id = 106
    Me.tPageProperties.ImageIndex = 25
    Me.tPageProperties.Name = "tPageProperties"
    '
    'bar4
    '
    Me.bar4.BarName = "Font"
    Me.bar4.DockCol = 0
    Me.bar4.DockRow = 0
    Me.bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Right
    Me.bar4.FloatLocation = New System.Drawing.Point(493, 252)
    Me.bar4.FloatSize = New System.Drawing.Size(48, 26)
    Me.bar4.Text = "Font"
    '
    'PopupMenu1
    '
    Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tCut), New DevExpress.XtraBars.LinkPersistInfo(Me.tCopy), New DevExpress.XtraBars.LinkPersistInfo(Me.tPaste), New DevExpress.XtraBars.LinkPersistInfo(Me.tDelete), New DevExpress.XtraBars.LinkPersistInfo(Me.tSelectAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tTable, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tAbs), New DevExpress.XtraBars.LinkPersistInfo(Me.tPageProperties, True)})
    Me.PopupMenu1.Manager = Me.barManager1
    Me.PopupMenu1.Name = "PopupMenu1"
    '
    'HTMLEditor
    '
    Me.Controls.Add(Me.popupControlContainer1)
    Me.Controls.Add(Me.MailEditor)
    Me.Controls.Add(Me.barDockControlLeft)
    Me.Controls.Add(Me.barDockControlRight)
    Me.Controls.Add(Me.barDockControlBottom)
    Me.Controls.Add(Me.barDockControlTop)
    Me.Name = "HTMLEditor"
    Me.Size = New System.Drawing.Size(680, 376)
    CType(Me.MailEditor, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.popupControlContainer1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.imageCollection2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
