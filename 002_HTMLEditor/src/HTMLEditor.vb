' Hosts a DHTML editing control, MailEditor, inside a DevExpress user control, with toolbar
' buttons and context-menu items that mostly send one command each to the editor through
' ExecCommand. The editor does not push state to the buttons. Instead, their pressed and enabled
' states are read back with QueryStatus after each key up, each click in the editor and each
' context-menu request. A ColorPopup, created in the constructor and held in cp, supplies the
' colour the font colour button applies, and is resynchronised with the colour at the caret. Table
' insertion and page properties go through dialog forms, and their values reach the document only
' when the dialog returns OK.
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DHTMLEDLib

Imports AxDHTMLEDLib
Imports DevExpress.XtraBars

Public Class HTMLEditor
    Inherits DevExpress.XtraEditors.XtraUserControl


    ''' <summary>
    ''' Flag flipped by [ReadOnly] on every call; nothing else in this class reads it.
    ''' </summary>
    Private _ReadOnly As Boolean = False
    ''' <summary>
    ''' Shared colour popup. It is read on every key up and click in the editor, and when the font
    ''' colour button is clicked, so it must exist before the editor raises events.
    ''' </summary>
    Private cp As ColorPopup

    ''' <summary>
    ''' InitializeComponent must run first, because CreateColorPopup passes the designer-created
    ''' container, iFontColor and MailEditor to the popup.
    ''' </summary>
    Sub New()
        InitializeComponent()
        CreateColorPopup(popupControlContainer1)
    End Sub

    ''' <summary>
    ''' Binds the popup to its container, to the font colour bar item and to the editor it
    ''' recolours.
    ''' </summary>
    Private Sub CreateColorPopup(ByVal container As DevExpress.XtraBars.PopupControlContainer)
        cp = New ColorPopup(container, iFontColor, Me.ParentForm, MailEditor)
    End Sub

    ''' <summary>
    ''' Toggles the stored flag rather than setting it, so two calls return to the starting value.
    ''' Each call also sends the lock-element command to the editor and returns the flag's new
    ''' value, for example True on the first call.
    ''' </summary>
    Function [ReadOnly]() As Boolean
        If _ReadOnly = True Then
            _ReadOnly = False
        Else
            _ReadOnly = True
        End If
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_LOCK_ELEMENT, , Nothing)
        Return _ReadOnly
    End Function

    ''' <summary>
    ''' Forwards focus to the embedded editor and returns its result, hiding the inherited Focus of
    ''' the user control.
    ''' </summary>
    Function Focus() As Boolean
        Return MailEditor.Focus
    End Function

#Region "Font"

    Private Sub iBold_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iBold.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_BOLD, , Nothing)
    End Sub
    Private Sub iItalic_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iItalic.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_ITALIC, , Nothing)
    End Sub
    Private Sub iUnderline_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iUnderline.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_UNDERLINE, , Nothing)
    End Sub

    ''' <summary>
    ''' The three alignment buttons act as a group. The clicked one is pressed and the other two are
    ''' released before the command runs, and MailEditor_onkeyup later overwrites these states from
    ''' QueryStatus.
    ''' </summary>
    Private Sub iCenter_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iCenter.ItemClick
        iCenter.Down = True
        iAlignRight.Down = False
        iAlignLeft.Down = False

        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_JUSTIFYCENTER, , Nothing)
    End Sub

    Private Sub iAlignLeft_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iAlignLeft.ItemClick
        iCenter.Down = False
        iAlignLeft.Down = True
        iAlignRight.Down = False
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_JUSTIFYLEFT, , Nothing)
    End Sub
    Private Sub iAlignRight_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iAlignRight.ItemClick
        iCenter.Down = False
        iAlignRight.Down = True
        iAlignLeft.Down = False
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_JUSTIFYRIGHT, , Nothing)
    End Sub
    Private Sub iPicture_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPicture.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_IMAGE, , Nothing)
    End Sub
    Private Sub iCopy_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iCopy.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_COPY, , Nothing)
    End Sub
    Private Sub iCut_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iCut.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_CUT, , Nothing)
    End Sub
    Private Sub iPaste_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iPaste.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_PASTE, , Nothing)
    End Sub
    Private Sub iFont_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iFont.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_FONT, , Nothing)
    End Sub

    Private Sub iUndo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iUndo.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_UNDO, , Nothing)
    End Sub
    Private Sub iIndent_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_INDENT, , Nothing)
    End Sub
    Private Sub iOutdent_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_OUTDENT, , Nothing)
    End Sub

    Private Sub iRedo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iRedo.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_REDO, , Nothing)
    End Sub

    ''' <summary>
    ''' ShowDialog returning 1 is DialogResult.OK, so a cancelled dialog inserts nothing.
    ''' </summary>
    Private Sub iTable_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iTable.ItemClick
        Dim TPfrm As New TablePropertyForm
        If TPfrm.ShowDialog() = 1 Then
            Dim HTABLE As HtmlTableProperty = TPfrm.TableProperties

            ' The insert-table command takes its row count, column count and raw attribute string
            ' from this parameter object rather than from separate arguments.
            Dim theTable As New DEInsertTableParamClass
            theTable.NumRows = HTABLE.TableRows
            theTable.NumCols = HTABLE.TableColumns

            theTable.TableAttrs = TableAttribute(HTABLE)
            MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_INSERTTABLE, , theTable)
        End If
        

    End Sub

    ''' <summary>
    ''' Builds the attribute text for the new table tag from the dialog's values. Example: Center,
    ''' border 1, padding 2, spacing 0, a border colour of RGB 255,0,0, width 100 in Percent and
    ''' white background give align="center" border="1" cellpadding="2" cellspacing="0"
    ''' style="border-collapse: collapse" bordercolor="#FF0000" width="100%" bgcolor="White".
    ''' </summary>
    Private Function TableAttribute(ByRef HTABLE As HtmlTableProperty) As String

        Dim strAttrs As String
        ' Only these four alignment values set the opening text. With any other value, the string
        ' starts unassigned, and VB's concatenation treats it as empty, so the result begins with
        ' a space.
        Select Case HTABLE.TableAlignment
            Case HorizontalAlignOption.Center
                strAttrs = "align=""center"""
            Case HorizontalAlignOption.Default
                strAttrs = "align=""default"""
            Case HorizontalAlignOption.Left
                strAttrs = "align=""left"""
            Case HorizontalAlignOption.Right
                strAttrs = "align=""right"""
        End Select

        strAttrs += " border=" & """" & HTABLE.BorderSize & """"
        strAttrs += " cellpadding=" & """" & HTABLE.CellPadding & """"
        strAttrs += " cellspacing=" & """" & HTABLE.CellSpacing & """"
        strAttrs += " style=" & """" & "border-collapse: collapse" & """"
        ' ColorTranslator.ToHtml yields a colour name for named colours and #RRGGBB for others, so
        ' both forms can appear in the attribute.
        strAttrs += " bordercolor=" & """" & ColorTranslator.ToHtml(HTABLE.BorderColor) & """"
        ' The width unit follows the measurement option. Any value other than Percent or Pixel
        ' leaves out the width attribute.
        Select Case HTABLE.TableWidthMeasurement
            Case (MeasurementOption.Percent)
                strAttrs += " width=" & """" & HTABLE.TableWidth & "%" & """"
            Case (MeasurementOption.Pixel)
                strAttrs += " width=" & """" & HTABLE.TableWidth & "px" & """"
        End Select

        strAttrs += " bgcolor=" & """" & ColorTranslator.ToHtml(HTABLE.BackgroundColor) & """"

        Return strAttrs

    End Function
    Private Sub iHyperlink_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iHyperlink.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_HYPERLINK, , Nothing)
    End Sub
    ''' <summary>
    ''' Maps the editor's status for a command onto a toolbar button. Latched is the only status
    ''' that shows the button pressed, and disabled or not-supported also grey it out. Any status
    ''' outside these five cases leaves the button untouched.
    ''' </summary>
    Private Sub SetEditorOption(ByRef Btn As DevExpress.XtraBars.BarButtonItem, ByVal aFunction As DHTMLEDLib.DHTMLEDITCMDID)

        ' This sub will check and show the correct state for an editor option, in the main toolbar

        Select Case MailEditor.QueryStatus(aFunction)

            Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_DISABLED
                Btn.Down = False
                Btn.Enabled = False

            Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_ENABLED
                Btn.Down = False
                Btn.Enabled = True

            Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_LATCHED
                Btn.Down = True
                Btn.Enabled = True

            Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_NINCHED
                Btn.Down = False
                Btn.Enabled = True

            Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_NOTSUPPORTED
                Btn.Enabled = False
                Btn.Down = False
        End Select

    End Sub
    ''' <summary>
    ''' Overload for edit items, which have no pressed state, so only Enabled follows the command
    ''' status.
    ''' </summary>
    Private Sub SetEditorOption(ByRef Btn As DevExpress.XtraBars.BarEditItem, ByVal aFunction As DHTMLEDLib.DHTMLEDITCMDID)

        ' This sub will check and show the correct state for an editor option, in the main toolbar

        Select Case MailEditor.QueryStatus(aFunction)

            Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_DISABLED
                Btn.Enabled = False
            Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_ENABLED
                Btn.Enabled = True

            Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_LATCHED
                Btn.Enabled = True
            Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_NINCHED
                Btn.Enabled = True

            Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_NOTSUPPORTED
                Btn.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Resyncs every toolbar control with the editor's state at the caret. MailEditor_onclick also
    ''' calls it, so keyboard and mouse moves both refresh the toolbar.
    ''' </summary>
    Private Sub MailEditor_onkeyup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MailEditor.onkeyup

        SetEditorOption(iBold, DHTMLEDITCMDID.DECMD_BOLD)
        SetEditorOption(iItalic, DHTMLEDITCMDID.DECMD_ITALIC)
        SetEditorOption(iUnderline, DHTMLEDITCMDID.DECMD_UNDERLINE)

        SetEditorOption(iAlignLeft, DHTMLEDITCMDID.DECMD_JUSTIFYLEFT)
        SetEditorOption(iCenter, DHTMLEDITCMDID.DECMD_JUSTIFYCENTER)
        SetEditorOption(iAlignRight, DHTMLEDITCMDID.DECMD_JUSTIFYRIGHT)
        ' When the editor reports none of the three alignments as latched, left is shown pressed
        ' so the group never appears empty.
        If ((Not iAlignLeft.Down) And (Not iCenter.Down) And (Not iAlignRight.Down)) Then iAlignLeft.Down = True

        ' Which SetEditorOption overload runs for these four items depends on their declared bar
        ' item types.
        SetEditorOption(iFontColor, DHTMLEDITCMDID.DECMD_GETFORECOLOR)
        SetEditorOption(iFont, DHTMLEDITCMDID.DECMD_GETFONTNAME)
        SetEditorOption(iTable, DHTMLEDITCMDID.DECMD_GETBLOCKFMT)
        SetEditorOption(iBullets, DHTMLEDITCMDID.DECMD_UNORDERLIST)

        Dim c As Color

        c = cp.ResultColor
        ' The current foreground colour is read from the editor as an HTML colour string and
        ' converted. The popup is updated only when that differs from its ResultColor, so a
        ' matching colour is not reassigned.
        If Not c.Equals(ColorTranslator.FromHtml(CType(MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_GETFORECOLOR), String))) Then
            cp.ResultColor = ColorTranslator.FromHtml(CType(MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_GETFORECOLOR), String))
        End If


        ' Reassigned on every key up and every click, so the carriage-return setting is reapplied
        ' whenever the toolbar is refreshed.
        MailEditor.UseDivOnCarriageReturn = True
    End Sub
#End Region

    ''' <summary>
    ''' The key-up handler uses neither argument, so Nothing is passed for both.
    ''' </summary>
    Private Sub MailEditor_onclick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailEditor.onclick
        MailEditor_onkeyup(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Context-menu items reuse the toolbar handlers, so both paths send the same editor command.
    ''' </summary>
    Private Sub tCut_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tCut.ItemClick
        iCut_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub tCopy_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tCopy.ItemClick
        iCopy_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub tPaste_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tPaste.ItemClick
        iPaste_ItemClick(Nothing, Nothing)
    End Sub
    Private Sub tDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tDelete.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_DELETE, , Nothing)
    End Sub
    Private Sub tSelectAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tSelectAll.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_SELECTALL, , Nothing)
    End Sub
    Private Sub tInsertColumn_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tInsertColumn.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_INSERTCOL, , Nothing)
    End Sub
    ''' <summary>
    ''' Enables or disables each context-menu item from the editor's status at the moment the menu
    ''' is requested, and then shows the menu itself.
    ''' </summary>
    Private Sub MailEditor_ShowContextMenu(ByVal sender As Object, ByVal e As AxDHTMLEDLib._DHTMLEditEvents_ShowContextMenuEvent) Handles MailEditor.ShowContextMenu
        MenuCheck(tCut, DHTMLEDITCMDID.DECMD_CUT)
        MenuCheck(tCopy, DHTMLEDITCMDID.DECMD_COPY)
        MenuCheck(tPaste, DHTMLEDITCMDID.DECMD_PASTE)
        MenuCheck(tDelete, DHTMLEDITCMDID.DECMD_DELETE)
        MenuCheck(tSelectAll, DHTMLEDITCMDID.DECMD_SELECTALL)
        MenuCheck(tInsertColumn, DHTMLEDITCMDID.DECMD_INSERTCOL)
        MenuCheck(tInsertRow, DHTMLEDITCMDID.DECMD_INSERTROW)
        MenuCheck(tMergeCells, DHTMLEDITCMDID.DECMD_MERGECELLS)
        MenuCheck(tSplitCells, DHTMLEDITCMDID.DECMD_SPLITCELL)
        MenuCheck(tAbs, DHTMLEDITCMDID.DECMD_MAKE_ABSOLUTE)
        MenuCheck(tBack, DHTMLEDITCMDID.DECMD_SEND_TO_BACK)
        MenuCheck(tBackward, DHTMLEDITCMDID.DECMD_SEND_BACKWARD)
        MenuCheck(tForeward, DHTMLEDITCMDID.DECMD_BRING_FORWARD)
        MenuCheck(tFront, DHTMLEDITCMDID.DECMD_BRING_TO_FRONT)
        MenuCheck(tBelowText, DHTMLEDITCMDID.DECMD_SEND_BELOW_TEXT)
        MenuCheck(tAboveText, DHTMLEDITCMDID.DECMD_BRING_ABOVE_TEXT)

        ' Screen position is the editor's event coordinates plus the parent form's and this
        ' control's offsets, and y also gets 50 more. Example: xPos 100, form Left 200, control
        ' Left 10 gives x 310. yPos 40, form Top 150, control Top 20 gives y 260. This line needs
        ' the control to be on a form, because ParentForm is dereferenced.
        PopupMenu1.ShowPopup(New Point(e.xPos + Me.ParentForm.Left + Me.Left, e.yPos + Me.ParentForm.Top + Me.Top + 50))
    End Sub
    ''' <summary>
    ''' Same status mapping as the toolbar's SetEditorOption, applied to context-menu buttons.
    ''' Latched shows the item pressed.
    ''' </summary>
    Private Sub MenuCheck(ByVal TheMenu As DevExpress.XtraBars.BarButtonItem, ByVal TheFunction As DHTMLEDITCMDID)

        Select Case MailEditor.QueryStatus(TheFunction)
            Case DHTMLEDITCMDF.DECMDF_DISABLED
                TheMenu.Enabled = False
                TheMenu.Down = False
            Case DHTMLEDITCMDF.DECMDF_ENABLED
                TheMenu.Enabled = True
                TheMenu.Down = False
            Case DHTMLEDITCMDF.DECMDF_LATCHED
                TheMenu.Enabled = True
                TheMenu.Down = True
            Case DHTMLEDITCMDF.DECMDF_NINCHED
                TheMenu.Enabled = True
                TheMenu.Down = False
            Case DHTMLEDITCMDF.DECMDF_NOTSUPPORTED
                TheMenu.Enabled = False
                TheMenu.Down = False
        End Select

    End Sub
    ''' <summary>
    ''' Overload for submenus, which only track Enabled.
    ''' </summary>
    Private Sub MenuCheck(ByVal TheMenu As DevExpress.XtraBars.BarSubItem, ByVal TheFunction As DHTMLEDITCMDID)

        Select Case MailEditor.QueryStatus(TheFunction)
            Case DHTMLEDITCMDF.DECMDF_DISABLED
                TheMenu.Enabled = False
            Case DHTMLEDITCMDF.DECMDF_ENABLED
                TheMenu.Enabled = True
            Case DHTMLEDITCMDF.DECMDF_LATCHED
                TheMenu.Enabled = True
            Case DHTMLEDITCMDF.DECMDF_NINCHED
                TheMenu.Enabled = True
            Case DHTMLEDITCMDF.DECMDF_NOTSUPPORTED
                TheMenu.Enabled = False
        End Select

    End Sub

    Private Sub tInsertRow_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tInsertRow.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_INSERTROW, , Nothing)
    End Sub
    Private Sub tMergeCells_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tMergeCells.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_MERGECELLS, , Nothing)
    End Sub
    Private Sub tSplitCells_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tSplitCells.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_SPLITCELL, , Nothing)
    End Sub
    ''' <summary>
    ''' Applies the popup's current colour to the selection, converted to an HTML colour string as
    ''' the set-colour command expects.
    ''' </summary>
    Private Sub iFontColor_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iFontColor.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_SETFORECOLOR, , ColorTranslator.ToHtml(cp.ResultColor))
    End Sub
    Private Sub iBullets_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iBullets.ItemClick
        MailEditor.ExecCommand(DHTMLEDITCMDID.DECMD_UNORDERLIST, , Nothing)
    End Sub
    ''' <summary>
    ''' Fills the page dialog from the live document: its background colour goes into
    ''' numericBorderColor and the body margins into the four numeric fields. The body is cast to
    ''' Object, so the margin properties are resolved by late binding at run time.
    ''' </summary>
    Private Sub tPageProperties_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tPageProperties.ItemClick
        Dim theForm As New PagePropertyForm
        theForm.numericBorderColor.Color = ColorTranslator.FromHtml(CType(MailEditor.DOM.bgColor, String))
        theForm.ntop.Value = CType(MailEditor.DOM.body, Object).topMargin
        theForm.nBottom.Value = CType(MailEditor.DOM.body, Object).bottomMargin
        theForm.nLeft.Value = CType(MailEditor.DOM.body, Object).leftMargin
        theForm.nright.Value = CType(MailEditor.DOM.body, Object).rightMargin
        ' The document is changed only on OK. The form is disposed whichever button closed it.
        If theForm.ShowDialog = 1 Then
            MailEditor.DOM.bgColor = ColorTranslator.ToHtml(theForm.numericBorderColor.Color)
            CType(MailEditor.DOM.body, Object).topMargin = theForm.ntop.Value
            CType(MailEditor.DOM.body, Object).bottomMargin = theForm.nBottom.Value
            CType(MailEditor.DOM.body, Object).leftMargin = theForm.nLeft.Value
            CType(MailEditor.DOM.body, Object).rightMargin = theForm.nright.Value
        End If
        theForm.Dispose()
    End Sub

End Class
