' Wraps a DHTML editing control (MailEditor) in a user control with a formatting toolbar and a
' table context menu, so a host can load and read HTML through AssignHTML and HTMLCode. Toolbar
' and menu clicks each forward one DHTMLEDITCMDID command to the editor through ExecCommand,
' mostly inside empty Try blocks so a rejected command is ignored. After each key release or click
' in the editor, QueryStatus results are copied back onto the buttons' Enabled and Down states,
' and the font color popup is synced to the color at the caret. The context menu refreshes its
' items the same way just before it opens. The color popup (cp) is shared state: the key-up
' handler writes its ResultColor and the font color button reads it.
Imports EasyRecruit
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports mshtml

Namespace Global.TelteVex
    Public Class HTMLEditor

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()
            ' Must run after InitializeComponent, because the popup is built from the
            ' designer-created popupControlContainer1, iFontColor and MailEditor, which are
            ' Nothing before that call.
            CreateColorPopup(popupControlContainer1)
        End Sub

        ''' <summary>
        ''' Holds the lock state that ReadOnly reports; it starts False and only ReadOnly changes
        ''' it.
        ''' </summary>
        Private _ReadOnly As Boolean = False
        ''' <summary>
        ''' Font color popup, created once in the constructor and read by the key-up handler and
        ''' iFontColor_ItemClick, so it must exist before either of them runs.
        ''' </summary>
        Private cp As ColorPopup
#Region "HTML Editor"
        ''' <summary>
        ''' Binds the popup to its container, the font color button, the hosting form and the
        ''' editor; the form is whatever ParentForm returns at the moment this runs.
        ''' </summary>
        Private Sub CreateColorPopup(ByVal container As PopupControlContainer)
            cp = New ColorPopup(container, iFontColor, DirectCast(ParentForm, XtraForm), MailEditor)
        End Sub
#End Region

#Region "Read Only"
        ''' <summary>
        ''' Flips _ReadOnly on every call, sends the lock-element command to the editor whichever
        ''' way the flag moved, then returns the new value; e.g. the first call returns True and a
        ''' second returns False. The flag cannot be set directly, so the caller has to keep track
        ''' of how many times it has called this.
        ''' </summary>
        Public Function [ReadOnly]() As Boolean
            If _ReadOnly Then
                _ReadOnly = False
            Else
                _ReadOnly = True

            End If
            MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_LOCK_ELEMENT, 0, Nothing)
            Return _ReadOnly
        End Function
#End Region

#Region "Focus "
        ''' <summary>
        ''' Hides the inherited Focus so a call moves input focus into the embedded editor rather
        ''' than onto the container, and passes back the editor's own result.
        ''' </summary>
        Public Shadows Function Focus() As Boolean
            Return MailEditor.Focus
        End Function
#End Region

#Region "Format Bar to Text Bar"
#Region "Bold"
        ''' <summary>
        ''' Formatting commands act on the editor's current selection; the empty Catch discards any
        ''' error, so a failing command produces no message.
        ''' </summary>
        Private Sub iBold_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iBold.ItemClick
            Try
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_BOLD, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Italic"
        Private Sub iItalic_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iItalic.ItemClick
            Try
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_ITALIC, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Underline"
        Private Sub iUnderline_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iUnderline.ItemClick
            Try
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_UNDERLINE, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Center"
        ''' <summary>
        ''' The three alignment buttons act as a group: the clicked one is pressed and the other two
        ''' are released before the command runs, so only one shows as down. The next key-up refresh
        ''' overwrites these from the editor's actual state.
        ''' </summary>
        Private Sub iCenter_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iCenter.ItemClick
            Try
                iCenter.Down = True
                iAlignRight.Down = False
                iAlignLeft.Down = False
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_JUSTIFYCENTER, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Left Align"
        Private Sub iAlignLeft_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iAlignLeft.ItemClick
            Try
                iCenter.Down = False
                iAlignLeft.Down = True
                iAlignRight.Down = False
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_JUSTIFYLEFT, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Right Align"
        Private Sub iAlignRight_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iAlignRight.ItemClick
            Try
                iCenter.Down = False
                iAlignRight.Down = True
                iAlignLeft.Down = False
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_JUSTIFYRIGHT, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Insert Picture"
        Private Sub iPicture_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iPicture.ItemClick
            Try
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_IMAGE, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Copy"
        Private Sub iCopy_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iCopy.ItemClick
            Try
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_COPY, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Cut"
        Private Sub iCut_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iCut.ItemClick
            Try
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_CUT, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Paste"
        Private Sub iPaste_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iPaste.ItemClick
            Try
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_PASTE, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Font"
        ''' <summary>
        ''' Unlike its neighbours this handler has no Try block, so an exception from the font
        ''' command reaches the caller.
        ''' </summary>
        Private Sub iFont_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iFont.ItemClick
            MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_FONT, 0, Nothing)
        End Sub
#End Region
#Region "Undo"
        Private Sub iUndo_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iUndo.ItemClick
            Try
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_UNDO, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Bullets, Shift+Tab"
        Private Sub iIndent_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)
            Try
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_INDENT, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
        Private Sub iOutdent_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs)
            Try
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_OUTDENT, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Redo"
        Private Sub iRedo_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iRedo.ItemClick
            Try
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_REDO, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#Region "Table"
        ''' <summary>
        ''' Shows the table dialog and, only on OK, builds the cell and table attribute strings and
        ''' inserts the table; the dialog is disposed on both paths. No Try block wraps this, so a
        ''' failing conversion or command propagates.
        ''' </summary>
        Private Sub iTable_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iTable.ItemClick
            Dim oInsertParam As DHTMLEDLib.DEInsertTableParamClass
            Dim TableProperty As New TablePropertyForm
            Dim Attribute As String
            If TableProperty.ShowDialog = DialogResult.OK Then
                oInsertParam = New DHTMLEDLib.DEInsertTableParamClass
                oInsertParam.NumRows = TableProperty.TableRows
                oInsertParam.NumCols = TableProperty.TableColumns
                ' Splits 100% evenly across the columns; the Double quotient is rounded when it is
                ' converted to Short, e.g. 3 columns gives 33.33, stored as 33, and 7 columns
                ' gives 14.28, stored as 14.
                Dim CellWidth As Short = CType(100 / Convert.ToInt16(TableProperty.TableColumns), Short)
                ' Builds each cell's attribute text; e.g. for 3 columns the string is width= "33%
                ' " with the quote characters included.
                oInsertParam.CellAttrs = " width= """ & CellWidth & "% " & """"
                ' If TableAlignment matches none of the four labels, Attribute stays Nothing and
                ' the following &= treats it as an empty string, so the table gets no align
                ' attribute but all the other attributes are still added.
                Select Case TableProperty.TableAlignment
                    Case "Center"
                        Attribute = "align=""center"""
                    Case "Default"
                        Attribute = "align=""default"""
                    Case "Left"
                        Attribute = "align=""left"""
                    Case "Right"
                        Attribute = "align=""right"""
                End Select
                ' Each attribute is written as name="value" using doubled quotes inside the
                ' literal; colors go through ColorTranslator.ToHtml, which gives either a #RRGGBB
                ' string or a known color name.
                Attribute &= " border=" & """" & TableProperty.BorderSize & """"
                Attribute &= " cellpadding=" & """" & TableProperty.CellPadding & """"
                Attribute &= " cellspacing=" & """" & TableProperty.CellSpacing & """"
                Attribute &= " style=" & """" & "border-collapse: collapse" & """"
                Attribute &= " bordercolor=" & """" & ColorTranslator.ToHtml(TableProperty.BorderColor) & """"
                ' Measurement 0 means percent and 1 means pixels, e.g. a width of 50 with 0 gives
                ' width="50%" and with 1 gives width="50px"; any other value leaves the width out.
                Select Case TableProperty.TableWidthMeasurement
                    Case 0
                        Attribute &= " width=" & """" & TableProperty.TableWidth & "%" & """"
                    Case 1
                        Attribute &= " width=" & """" & TableProperty.TableWidth & "px" & """"
                End Select
                Attribute &= " bgcolor=" & """" & ColorTranslator.ToHtml(TableProperty.BackgroundColor) & """"
                oInsertParam.TableAttrs = Attribute
                ' The parameter object carries the rows, columns and both attribute strings into
                ' the insert-table command.
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_INSERTTABLE, 0, oInsertParam)
            End If
            TableProperty.Dispose()
        End Sub
#End Region
#Region "HyperLink"
        Private Sub iHyperlink_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles iHyperlink.ItemClick
            Try
                MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_HYPERLINK, 0, Nothing)
            Catch ex As Exception
            End Try
        End Sub
#End Region
#End Region

        ''' <summary>
        ''' Reads the editor's current HTML document, so the result includes every edit made through
        ''' the toolbar and menus.
        ''' </summary>
        Public Function HTMLCode() As String
            Return MailEditor.DocumentHTML
        End Function

        ''' <summary>
        ''' Replaces the whole document with Body; there is no Return, so the function's result is
        ''' Nothing.
        ''' </summary>
        Public Function AssignHTML(ByVal Body As String)
            MailEditor.DocumentHTML = Body
        End Function
        'This code all set the state to the Formatting Bar when mailEditor
#Region "SetEditorOption"
        ''' <summary>
        ''' Maps the editor's QueryStatus result for one command onto a toolbar button: latched
        ''' means the formatting is active at the caret, so the button is shown pressed; disabled
        ''' and not-supported grey it out; enabled and ninched leave it clickable but released. A
        ''' status outside these five leaves the button as it was.
        ''' </summary>
        Private Sub SetEditorOption(ByRef Btn As BarButtonItem, ByVal aFunction As DHTMLEDLib.DHTMLEDITCMDID)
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
        ''' Overload for edit items, which have no pressed state, so only Enabled is set from the
        ''' same status mapping.
        ''' </summary>
        Private Sub SetEditorOption(ByRef Btn As BarEditItem, ByVal aFunction As DHTMLEDLib.DHTMLEDITCMDID)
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
#End Region
        ''' <summary>
        ''' Rebuilds the toolbar state from the editor after each key release; the click handler
        ''' reuses it, so caret moves by both keyboard and mouse refresh the buttons. Neither sender
        ''' nor e is read, which is why Nothing can be passed for them.
        ''' </summary>
        Private Sub MailEditor_onkeyup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MailEditor.onkeyup
            SetEditorOption(iBold, DHTMLEDLib.DHTMLEDITCMDID.DECMD_BOLD)
            SetEditorOption(iItalic, DHTMLEDLib.DHTMLEDITCMDID.DECMD_ITALIC)
            SetEditorOption(iUnderline, DHTMLEDLib.DHTMLEDITCMDID.DECMD_UNDERLINE)
            SetEditorOption(iAlignLeft, DHTMLEDLib.DHTMLEDITCMDID.DECMD_JUSTIFYLEFT)
            SetEditorOption(iCenter, DHTMLEDLib.DHTMLEDITCMDID.DECMD_JUSTIFYCENTER)
            SetEditorOption(iAlignRight, DHTMLEDLib.DHTMLEDITCMDID.DECMD_JUSTIFYRIGHT)
            ' Keeps one alignment button down: when the editor reports none of the three as
            ' latched, left is shown as the default.
            If iAlignLeft.Down = False And iCenter.Down = False And iAlignRight.Down = False Then iAlignLeft.Down = True
            ''Changes color as cursor move
            SetEditorOption(iFontColor, DHTMLEDLib.DHTMLEDITCMDID.DECMD_GETFORECOLOR)
            SetEditorOption(iFont, DHTMLEDLib.DHTMLEDITCMDID.DECMD_GETFONTNAME)
            SetEditorOption(iTable, DHTMLEDLib.DHTMLEDITCMDID.DECMD_GETBLOCKFMT)
            SetEditorOption(iBullets, DHTMLEDLib.DHTMLEDITCMDID.DECMD_UNORDERLIST)
            SetEditorOption(iPicture, DHTMLEDLib.DHTMLEDITCMDID.DECMD_IMAGE)
            ' Syncs the popup to the fore color at the caret, read as an HTML color string and
            ' parsed with ColorTranslator.FromHtml, writing ResultColor only when it differs;
            ' iFontColor_ItemClick later applies that same ResultColor.
            Dim TheColor As Color = cp.ResultColor
            If TheColor.Equals(ColorTranslator.FromHtml(MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_GETFORECOLOR))) = False Then
                cp.ResultColor = ColorTranslator.FromHtml(MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_GETFORECOLOR))
            End If
            ' Set on every refresh so that Enter in the editor starts a div rather than a
            ' paragraph.
            MailEditor.UseDivOnCarriageReturn = True
        End Sub
        Private Sub MailEditor_onclick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MailEditor.onclick
            MailEditor_onkeyup(Nothing, Nothing)
        End Sub
#Region "Table Menu"
        ''' <summary>
        ''' The context-menu clipboard items delegate to the toolbar handlers, so they share their
        ''' error handling; those handlers ignore their arguments, which makes passing Nothing
        ''' harmless.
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
        Private Sub tDelete_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tDelete.ItemClick
            MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_DELETE, 0, Nothing)
        End Sub
        Private Sub tSelectAll_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tSelectAll.ItemClick
            MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_SELECTALL, 0, Nothing)
        End Sub
        Private Sub tInsertColumn_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tInsertColumn.ItemClick
            MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_INSERTCOL, 0, Nothing)
        End Sub
        ''' <summary>
        ''' Before the menu opens, each item is enabled, and where applicable pressed, from
        ''' QueryStatus for its command, so commands that cannot apply to the current selection
        ''' appear greyed out. The popup then opens at the current screen position of the mouse.
        ''' </summary>
        Private Sub MailEditor_ShowContextMenu(ByVal sender As Object, ByVal e As AxDHTMLEDLib._DHTMLEditEvents_ShowContextMenuEvent) Handles MailEditor.ShowContextMenu
            MenuCheck(tCut, DHTMLEDLib.DHTMLEDITCMDID.DECMD_CUT)
            MenuCheck(tCopy, DHTMLEDLib.DHTMLEDITCMDID.DECMD_COPY)
            MenuCheck(tPaste, DHTMLEDLib.DHTMLEDITCMDID.DECMD_PASTE)
            MenuCheck(tDelete, DHTMLEDLib.DHTMLEDITCMDID.DECMD_DELETE)
            MenuCheck(tSelectAll, DHTMLEDLib.DHTMLEDITCMDID.DECMD_SELECTALL)
            MenuCheck(tInsertColumn, DHTMLEDLib.DHTMLEDITCMDID.DECMD_INSERTCOL)
            MenuCheck(tInsertRow, DHTMLEDLib.DHTMLEDITCMDID.DECMD_INSERTROW)
            MenuCheck(tMergeCells, DHTMLEDLib.DHTMLEDITCMDID.DECMD_MERGECELLS)
            MenuCheck(tSplitCells, DHTMLEDLib.DHTMLEDITCMDID.DECMD_SPLITCELL)
            MenuCheck(tAbs, DHTMLEDLib.DHTMLEDITCMDID.DECMD_MAKE_ABSOLUTE)
            MenuCheck(tBack, DHTMLEDLib.DHTMLEDITCMDID.DECMD_SEND_TO_BACK)
            MenuCheck(tBackward, DHTMLEDLib.DHTMLEDITCMDID.DECMD_SEND_BACKWARD)
            MenuCheck(tForeward, DHTMLEDLib.DHTMLEDITCMDID.DECMD_BRING_FORWARD)
            MenuCheck(tFront, DHTMLEDLib.DHTMLEDITCMDID.DECMD_BRING_TO_FRONT)
            MenuCheck(tBelowText, DHTMLEDLib.DHTMLEDITCMDID.DECMD_SEND_BELOW_TEXT)
            MenuCheck(tAboveText, DHTMLEDLib.DHTMLEDITCMDID.DECMD_BRING_ABOVE_TEXT)
            'Show the popup menu.

            PopupMenu1.ShowPopup(Control.MousePosition)
        End Sub
        ''' <summary>
        ''' Same status mapping as SetEditorOption for buttons; the overload is chosen by each
        ''' item's declared type, and the BarSubItem version sets only Enabled because a sub-menu
        ''' has no pressed state.
        ''' </summary>
        Private Overloads Sub MenuCheck(ByVal TheMenu As BarButtonItem, ByVal TheFunction As DHTMLEDLib.DHTMLEDITCMDID)
            Select Case MailEditor.QueryStatus(TheFunction)
                Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_DISABLED
                    TheMenu.Enabled = False
                    TheMenu.Down = False
                Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_ENABLED
                    TheMenu.Enabled = True
                    TheMenu.Down = False
                Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_LATCHED
                    TheMenu.Enabled = True
                    TheMenu.Down = True
                Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_NINCHED
                    TheMenu.Enabled = True
                    TheMenu.Down = False
                Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_NOTSUPPORTED
                    TheMenu.Enabled = False
                    TheMenu.Down = False
            End Select
        End Sub
        Private Overloads Sub MenuCheck(ByVal TheMenu As BarSubItem, ByVal TheFunction As DHTMLEDLib.DHTMLEDITCMDID)
            Select Case MailEditor.QueryStatus(TheFunction)
                Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_DISABLED
                    TheMenu.Enabled = False
                Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_ENABLED
                    TheMenu.Enabled = True
                Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_LATCHED
                    TheMenu.Enabled = True
                Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_NINCHED
                    TheMenu.Enabled = True
                Case DHTMLEDLib.DHTMLEDITCMDF.DECMDF_NOTSUPPORTED
                    TheMenu.Enabled = False
            End Select
        End Sub
        Private Sub tInsertRow_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tInsertRow.ItemClick
            MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_INSERTROW, 0, Nothing)
        End Sub
        Private Sub tMergeCells_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tMergeCells.ItemClick
            MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_MERGECELLS, 0, Nothing)
        End Sub
        Private Sub tSplitCells_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tSplitCells.ItemClick
            MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_SPLITCELL, 0, Nothing)
        End Sub
        ''' <summary>
        ''' Applies whatever color is currently held in the popup's ResultColor to the selection,
        ''' passed as an HTML color string; this includes the caret color written by the key-up
        ''' handler.
        ''' </summary>
        Private Sub iFontColor_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iFontColor.ItemClick
            MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_SETFORECOLOR, 0, ColorTranslator.ToHtml(cp.ResultColor))
        End Sub
        Private Sub iBullets_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles iBullets.ItemClick
            MailEditor.ExecCommand(DHTMLEDLib.DHTMLEDITCMDID.DECMD_UNORDERLIST, 0, Nothing)
        End Sub
        ''' <summary>
        ''' Copies the document's background color and the body's four margins into the page dialog,
        ''' and writes them back only when the dialog returns OK, so cancelling leaves the document
        ''' unchanged. The dialog is disposed either way.
        ''' </summary>
        Private Sub tPageProperties_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tPageProperties.ItemClick
            Dim Page As New PagePropertyForm
            Page.numericBorderColor.Color = ColorTranslator.FromHtml(MailEditor.DOM.bgColor)
            Page.ntop.Value = MailEditor.DOM.body.topMargin
            Page.nBottom.Value = MailEditor.DOM.body.bottomMargin
            Page.nLeft.Value = MailEditor.DOM.body.leftMargin
            Page.nright.Value = MailEditor.DOM.body.rightMargin
            If Page.ShowDialog() = DialogResult.OK Then
                MailEditor.DOM.bgColor = ColorTranslator.ToHtml(Page.numericBorderColor.Color)
                MailEditor.DOM.body.topMargin = Page.ntop.Value
                MailEditor.DOM.body.bottomMargin = Page.nBottom.Value
                MailEditor.DOM.body.leftMargin = Page.nLeft.Value
                MailEditor.DOM.body.rightMargin = Page.nright.Value
            End If
            Page.Dispose()
        End Sub
        Private Sub MailEditor_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MailEditor.Disposed
            Try
            Catch ex As Exception
            End Try
        End Sub
#End Region
    End Class
End Namespace
