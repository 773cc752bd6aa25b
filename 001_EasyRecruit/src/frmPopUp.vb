Imports System.Windows.Forms
Public Class frmPopUp
    ''' <summary>
    ''' When True, the query gets an extra leading Sel column (see the constructor), so every
    ''' positional column index in this form moves right by one.
    ''' </summary>
    Private CheckBoxFlag As Boolean = False
    Private TagString As String
    Private myRefID As Integer

    ''' <summary>
    ''' Limits the grid to sorting only: no column moving, filtering or grouping. It also hides the
    ''' group panel, the filter panel and the row indicator. The constructor calls it once, after
    ''' the first fill.
    ''' </summary>
    Private Sub GridPropery(ByVal GView As DevExpress.XtraGrid.Views.Grid.GridView)
        GView.OptionsCustomization.AllowColumnMoving = False
        GView.OptionsCustomization.AllowFilter = False
        GView.OptionsCustomization.AllowGroup = False
        GView.OptionsCustomization.AllowSort = True
        GView.OptionsSelection.EnableAppearanceFocusedCell = False
        GView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        GView.OptionsView.ShowGroupPanel = False
        GView.OptionsView.ShowIndicator = False
    End Sub

    ''' <summary>
    ''' Keeps the popup anchored at the point given to the constructor. With upperbottom "T" the
    ''' bottom edge sits at tp, so the popup opens above that point; otherwise the top edge sits at
    ''' tp. Because it runs on every size change, a taller window still keeps its anchor.
    ''' </summary>
    Private Sub frmPopUp_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Left = lf
        If CStr(upperbottom) = "T" Then
            Me.Top = tp - Me.Height
        Else
            Me.Top = tp
        End If
    End Sub

    ' Minimum code for seleted value by user
    Private Sub OK()
        ' The focused filter row holds no data row, so choosing it does nothing and the dialog
        ' stays open.
        If viewPopup.IsFilterRow(viewPopup.FocusedRowHandle) Then Exit Sub
        ' The display text is taken by position: column 1 normally, or column 2 when the Sel
        ' column is first. For example, "Select CODE, NAME" puts NAME at 1, but with the checkbox
        ' it becomes "Sel, CODE, NAME" and NAME is at 2.
        Me.TextValue = CType(Me.viewPopup.GetRowCellValue(Me.viewPopup.FocusedRowHandle, Me.viewPopup.Columns(If(CheckBoxFlag, 2, 1))), String)
        ' The key is read by field name rather than by position, so the lookup is the same with or
        ' without the Sel column.
        Me.TagValue = CType(Me.viewPopup.GetRowCellValue(Me.viewPopup.FocusedRowHandle, Me.viewPopup.Columns(UniqueField.ToUpper)), String)
        ' Setting DialogResult closes the modal form, after which the caller reads TextValue and
        ' TagValue.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        OK()
    End Sub

    Private Sub frmPopUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown, grbNew.KeyDown, txtName.KeyDown, cmbQual.KeyDown
        ' Escape works in two stages: the first press closes an open new-entry panel, and a later
        ' press cancels the dialog.
        If e.KeyCode = Keys.Escape Then
            If grbNew.Visible Then
                grbNew.Visible = False
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If Me.viewPopup.SelectedRowsCount > 0 Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' If the popup was opened by a letter or digit, focus moves to the grid's new-item row in
    ''' column 1 and SendKeys replays that character, so the keystroke that opened the popup becomes
    ''' the start of the typed entry.
    ''' </summary>
    Private Sub frmPopUp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.grbNew.Visible = False
            Me.viewPopup.Focus()
            If (Me.strKeyascii >= "A" And Me.strKeyascii <= "Z") Or (Me.strKeyascii >= "a" And Me.strKeyascii <= "z") Or (Me.strKeyascii >= "0" And Me.strKeyascii <= "9") Then
                Me.viewPopup.FocusedRowHandle = DevExpress.XtraGrid.GridControl.NewItemRowHandle
                Me.viewPopup.FocusedColumn = Me.viewPopup.Columns.Item(1)
                SendKeys.Send(Me.strKeyascii)
            End If

        Catch ex As Exception
            ' Errors are shown as a message and not rethrown; optimizeMemory in Finally runs in
            ' both cases.
            MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            optimizeMemory()
        End Try
    End Sub

    Private Sub frmPopUp_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick
        Call OK()
    End Sub

    ''' <summary>
    ''' Runs SQLQuery into table POPUP, binds it and regenerates the columns from the data.
    ''' PopulateColumns rebuilds every column, so the hidden key column, the captions and the edit
    ''' flags are reapplied on each call. The constructor calls it, and so does each successful add,
    ''' so new rows appear in the list.
    ''' </summary>
    Private Sub FillPopUpGrid()
        Dim Ds As New DataSet

        If Ds.Tables.Contains("POPUP") Then Ds.Tables("POPUP").Clear()

        MyCon.FillDataset(Ds, Me.SQLQuery, "POPUP")

        Me.grdPopup.DataSource = Ds.Tables("POPUP")
        Me.viewPopup.PopulateColumns()

        ' Checkbox layout: column 0 is a 30-pixel editable Sel column without auto-filter, and the
        ' display column is at index 2.
        If CheckBoxFlag Then
            Me.viewPopup.Columns(0).Caption = ""
            Me.viewPopup.Columns(0).Width = 30
            Me.viewPopup.Columns(0).OptionsColumn.AllowEdit = True
            Me.viewPopup.Columns(0).OptionsFilter.AllowAutoFilter = False
            Me.viewPopup.Columns(UniqueField).VisibleIndex = -1
            Me.viewPopup.Columns(2).Caption = DisplayName
            Me.viewPopup.Columns(2).OptionsColumn.AllowEdit = False
        Else
            Me.viewPopup.Columns(UniqueField).VisibleIndex = -1
            Me.viewPopup.Columns(1).Caption = DisplayName
            Me.viewPopup.Columns(1).OptionsColumn.AllowEdit = False
        End If
        ' This category relies on the query returning ID and DEGREELEVEL columns.
        If Me.MasterEntryCode = "DEGM" Then
            Me.viewPopup.Columns("ID").VisibleIndex = -1
            Me.viewPopup.Columns("DEGREELEVEL").Caption = "Qualification Level"
        End If
    End Sub

    ''' <summary>
    ''' Takes one of three paths. The DEGM path opens the inline panel with a level combo, filled in
    ''' from the NAME the user typed in the new-item row. A "contact person" list opens the address
    ''' dialog and then refreshes. Any other list saves the typed NAME directly.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Dim frmNewContact As frmAddress
        Me.txtName.Text = ""
        Select Case MasterEntryCode
            Case "DEGM"
                Call PopulateCombo(Me.cmbQual, "ID", "DEGREELEVEL", "DEGREELEVEL", Nothing)
                Me.lblQual.Visible = True
                Me.cmbQual.Visible = True
                ' The panel is made taller so the level combo fits.
                Me.grbNew.Height = 105
                cmbQual.SelectedIndex = 0
                Me.grbNew.Visible = True
                Me.txtName.Text = CType(Me.viewPopup.GetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, Me.viewPopup.Columns.Item("NAME")), String)
                Me.txtName.Focus()
            Case Else
                ' The text is trimmed and lower-cased first, so "Contact Person " also matches.
                If DisplayName.ToLower.Trim = "contact person" Then
                    Try
                        frmNewContact = New frmAddress("N", "tCompany", Me.myRefID, 0)
                        frmNewContact.Text = "New - Contact"
                        frmNewContact.ShowDialog()
                        Call FillPopUpGrid()
                        ' Set after the refresh whenever the address dialog returns without an
                        ' exception, whatever the user did in it.
                        ChangeInContacts = True
                    Catch ex As Exception
                        MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    End Try
                Else
                    ' A blank entry leaves the handler silently, without a message.
                    If Trim(CType(Me.viewPopup.GetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, Me.viewPopup.Columns("NAME")), String)) = "" Then Exit Select
                    ' Names longer than 70 characters are rejected: 70 characters pass, 71 show
                    ' the message.
                    If Len(Me.viewPopup.GetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, Me.viewPopup.Columns.Item("NAME"))) > 70 Then
                        MyCon.InformationMessage("Please enter data in length of 70.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                        Exit Select
                    End If
                    Call SaveNew(CType(Me.viewPopup.GetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, Me.viewPopup.Columns.Item("NAME")), String))
                End If
        End Select
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveNew(Me.txtName.Text)
    End Sub

    ''' <summary>
    ''' Counts active (FLAG = 1) rows of the same category whose upper-cased NAME equals the
    ''' trimmed, upper-cased input, so "abc " and "ABC" collide. On any error it returns True, which
    ''' stops the save.
    ''' </summary>
    Private Function IsDuplicate(ByVal strValue As String) As Boolean
        Try
            Dim ShtChk As Short
            ShtChk = MyCon.ExecuteScalar("SELECT count(" + "NAME" + ") FROM MISCMST WHERE upper(NAME) = '" & ReplaceStr(Trim(strValue.ToUpper)) & "' AND CATCODE = '" & (MasterEntryCode & "' AND FLAG = 1"))
            If ShtChk > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Return True
        End Try
    End Function

    Private Sub cmdGrbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrbCancel.Click
        Me.grbNew.Visible = False
        Me.viewPopup.Focus()
    End Sub

    ''' <summary>
    ''' While the panel is shown, the buttons and the grid are disabled, so the list can't be used
    ''' in the middle of an entry. Hiding the panel, by Escape, Cancel or a save, enables them
    ''' again.
    ''' </summary>
    Private Sub grbNew_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grbNew.VisibleChanged
        If Me.grbNew.Visible Then
            Me.panBut.Enabled = False
            Me.grdPopup.Enabled = False
        Else
            Me.panBut.Enabled = True
            Me.grdPopup.Enabled = True
        End If
    End Sub

    Private Sub viewPopup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewPopup.DoubleClick
        cmdOK_Click(sender, e)
    End Sub

    ''' <summary>
    ''' First looks for an inactive (FLAG = 0) row with exactly this name in the category. If one
    ''' exists, it is reactivated and its code is reused instead of inserting a new row. Otherwise
    ''' active duplicates are refused and a new row is inserted. Both paths then hide the panel,
    ''' refill the grid and focus the row by its CODE.
    ''' </summary>
    Private Sub SaveNew(ByVal strName As String)
        Dim Oldcode, NewCode, checkCode As Integer
        If Trim(strName) = "" Then
            MyCon.InformationMessage(Message("A104") & Me.grbNew.Text.ToLower, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Me.txtName.Focus()
            Exit Sub
        End If
        ' This match is exact after trimming, unlike the case-insensitive check in IsDuplicate.
        Oldcode = MyCon.ExecuteScalar("SELECT CODE FROM MISCMST WHERE (NAME = '" & ReplaceStr(Trim(strName)) & "') AND CATCODE = '" & Me.MasterEntryCode & "' AND (FLAG = 0) ")
        If Val(Oldcode) > 0 Then
            NewCode = Oldcode
            If MasterEntryCode = "DEGM" Then
                MyCon.ExecuteScalar("Update MISCMST SET FLAG = 1,degreelevel=" & CType(cmbQual.SelectedItem, DataItem).GetData & " Where CODE = " & Oldcode & "")
            Else
                MyCon.ExecuteScalar("Update MISCMST SET FLAG = 1 Where CODE = " & Oldcode & "")
            End If
        Else
            If IsDuplicate(strName) Then
                MyCon.InformationMessage(Message("A103"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Me.txtName.Focus()
                Me.txtName.SelectAll()
                Exit Sub
            End If

            ' The value returned is used as the code, but raised to 10 when it is 9 or less. For
            ' example, 4 becomes 10 and 25 stays 25.
            checkCode = MyCon.GetMaximumFromDatabase("MiscMST", "Code")
            If checkCode <= 9 Then checkCode = 10
            NewCode = checkCode
            If MasterEntryCode = "DEGM" Then
                MyCon.ExecuteNonQuery("INSERT INTO MiscMST(CATCODE,NAME,CODE,FLAG,degreelevel) VALUES('" & Me.MasterEntryCode & "','" & ReplaceStr(Trim(strName)) & "'," & checkCode & ",1, " & CType(cmbQual.SelectedItem, DataItem).GetData & ")")
            Else
                MyCon.ExecuteNonQuery("INSERT INTO MiscMST(CATCODE,NAME,CODE,FLAG) VALUES('" & Me.MasterEntryCode & "','" & ReplaceStr(Trim(strName)) & "'," & checkCode & ",1)")
            End If
        End If
        Me.grbNew.Visible = False
        Call FillPopUpGrid()
        Me.viewPopup.Focus()
        ' After the refill, the cursor is placed on the row whose CODE is the saved code, and that
        ' row is scrolled to the top.
        SetCursorOnEditedRow(Me.viewPopup, "CODE", CStr(NewCode))
        Me.viewPopup.TopRowIndex = Me.viewPopup.FocusedRowHandle
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private SQLQuery As String
    Private DisplayName As String
    Private UniqueField As String
    Private NewEntryButton As Boolean
    Private MasterEntryCode As String
    Private strKeyascii As String
    ''' <summary>
    ''' tp and lf are the anchor point used by the Resize handler.
    ''' </summary>
    Dim tp, lf As Single
    Dim upperbottom As Char
    Public Sub New(ByVal dSQLQuery As String, ByVal dDisplayName As String, ByVal dUniqueField As String, _
                     ByVal tp As Single, ByVal lf As Single, ByVal upperbottom As Char, Optional ByVal dNewEntryButton As Boolean = False, Optional ByVal dMasterEntryCode As String = "", _
                     Optional ByVal dKeyAscii As String = "", Optional ByVal dCheckBox As Boolean = False, Optional ByVal dTagString As String = "", Optional ByVal RefID As Integer = 0)
        InitializeComponent()
        Me.strKeyascii = dKeyAscii
        Me.SQLQuery = dSQLQuery
        Me.DisplayName = dDisplayName
        Me.UniqueField = dUniqueField.ToUpper
        Me.CheckBoxFlag = dCheckBox
        Me.myRefID = RefID
        If Me.CheckBoxFlag = True Then
            ' The replacement ignores case and changes every "Select " in the query. For example,
            ' "SELECT CODE, NAME FROM X" becomes "Select 0 As Sel, CODE, NAME FROM X".
            Me.SQLQuery = Replace(Me.SQLQuery, "Select ", "Select 0 As Sel, ", , , CompareMethod.Text)
            Me.TagString = dTagString
        End If
        Me.cmdNew.Visible = dNewEntryButton
        Me.MasterEntryCode = dMasterEntryCode
        Me.grbNew.Text = dDisplayName
        Me.tp = tp
        Me.lf = lf
        Me.upperbottom = upperbottom
        ' FillPopUpGrid reads SQLQuery, CheckBoxFlag, UniqueField, DisplayName and
        ' MasterEntryCode, so these must be set first. The grid options are applied after the
        ' columns exist.
        Call FillPopUpGrid()
        Call GridPropery(Me.viewPopup)
        SetGridColors(Me.viewPopup)
    End Sub

    ''' <summary>
    ''' These hold the values set by OK for the caller.
    ''' </summary>
    Public TextValue As String
    Public TagValue As String
End Class
