Imports System.Drawing.Printing
Public Class FrmMasterEntry
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Variables......"
    ''' <summary>
    ''' Category code passed to the constructor; every query filters MiscMST on CATCODE = Category,
    ''' and Load uses it to pick captions and which bar buttons show.
    ''' </summary>
    Dim Category As String
    ''' <summary>
    ''' Holds the "MiscMST" table shown in the grid and, once printed, a "Header" table;
    ''' BindingGrid's ds.Clear empties the rows of both.
    ''' </summary>
    Dim ds As New DataSet  'Towhold the grid datasource
    ''' <summary>
    ''' LabelCaption names one entry (grid column caption, label, messages); TitleCaption is the
    ''' report title. Both are set only in Load, from Category.
    ''' </summary>
    Dim LabelCaption, TitleCaption As String
    ''' <summary>
    ''' Entry mode: "Save" after Add, "Edit" after Edit, "" otherwise. cmdSave_Click and IsDuplicate
    ''' branch on it, and cmdReset_Click clears it.
    ''' </summary>
    Dim SaveFlag As String
    ''' <summary>
    ''' strCurValue is the name just saved, used once by cmdReset_Click to refocus that row;
    ''' strDuplicate is the row's name when Edit began, so an unchanged name is not counted as a
    ''' duplicate.
    ''' </summary>
    Dim strCurValue, strDuplicate As String

#End Region

#Region "Event Handling......"
    Public Sub New(ByVal MCode As String)
        ' Category is set before InitializeComponent so it is in place before the Load handler
        ' runs its Select Case.
        Category = MCode
        InitializeComponent()
        'setting control format 
        MainModule.IntializeSecurity(Me, True, TitleCaption)
    End Sub
    Private Sub FrmMasterEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An unmatched category code leaves both captions unset, so the label shows only the
        ' asterisk and the NAME column keeps no custom caption.
        Try
            barSetdefault.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            bar_Import.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            ' Set default is offered only for STAT and COUN, whose grid is sorted by DFLAG. DEGM
            ' hides Import because ImportDataFromExcel writes no degree level.
            Select Case Category
                Case "DEGM"
                    TitleCaption = "Qualification Master"
                    LabelCaption = "Qualification"
                    cmbDegLevel.Visible = True
                    lblDegLevel.Visible = True
                    PopulateCombo(cmbDegLevel, "ID", "degreelevel", "degreelevel", Nothing)
                    bar_Import.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                Case "MJDM"
                    TitleCaption = "Major Subject Master"
                    LabelCaption = "Major Subject"

                Case "SKIL"
                    TitleCaption = "Skills/Expertise Area Master"
                    LabelCaption = "Skills/Expertise Area"
                Case "INSI"
                    TitleCaption = "Institute Master"
                    LabelCaption = "Institute"

                Case "INDU"
                    TitleCaption = "Industry Type Master"
                    LabelCaption = "Industry Type"
                Case "STCT"
                    TitleCaption = "City Master"
                    LabelCaption = "City"
                Case "STAT"
                    TitleCaption = "State/County Master"
                    LabelCaption = "State/County"
                    barSetdefault.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case "COUN"
                    TitleCaption = "Country Master"
                    LabelCaption = "Country"
                    barSetdefault.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case "POSL"
                    TitleCaption = "Position Level Master"
                    LabelCaption = "Position Level"
            End Select
            Dim Wid As Integer
            Label1.Text = " * " & LabelCaption & ": "
            ' The label is first measured with AutoSize on, then fixed at that width plus 5 and
            ' the panel's height, so the caption never wraps or clips.
            Wid = Label1.Width
            Label1.AutoSize = False
            Label1.Width = Wid + 5
            Label1.Height = PanelControl2.Height
            'binding grid values.....
            BindingGrid(Category)
            'Set focus on the grid rather than on the textbox
            grdMaster.Focus()
            'Disable the Text box value
            txtName.Enabled = False
            cmbDegLevel.Enabled = False
            cmdSave.Enabled = False
            cmdReset.Enabled = True
            grdMaster.Enabled = True
            cmdAdd.Enabled = True
            ' Edit and Delete start enabled only when the bound grid has rows and a real row is
            ' focused.
            If viewMaster.RowCount > 0 And viewMaster.FocusedRowHandle >= 0 Then
                cmdEdit.Enabled = True : cmdDelete.Enabled = True
            Else
                cmdEdit.Enabled = False : cmdDelete.Enabled = False
            End If
            SaveFlag = ""
            optimizeMemory()
            'Set the grid Color as per setting..********
            SetGridColors(viewMaster)
        Catch ex As Exception
            MyCon.InformationMessage(ex.ToString)
        End Try
    End Sub
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAdd.ItemClick
        'Add button will be used to enable the text box for entry ,save button also enabled and other buttons are disabled..
        txtName.Enabled = True : cmbDegLevel.Enabled = True : txtName.Text = "" : txtName.Focus()
        ' While adding, the grid and the other bar commands are locked so the focused row cannot
        ' change under the entry; cmdReset_Click undoes all of this.
        cmdAdd.Enabled = False : cmdEdit.Enabled = False : cmdDelete.Enabled = False
        grdMaster.Enabled = False : barSetdefault.Enabled = False : bar_Import.Enabled = False
        cmdSave.Enabled = True : cmdReset.Enabled = True
        cmdReset.Caption = "&Cancel" : cmdReset.LargeImageIndex = 1
        SaveFlag = "Save"
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdSave.ItemClick
        'Input Validations
        If Trim(txtName.Text) = "" Then
            MyCon.InformationMessage(Message("A104") & LabelCaption.ToLower & " name")
            txtName.Focus()
            Return
        End If
        Dim SCode As Integer  'Will be used to Hold Code 
        Dim MaxDigit As Integer
        If SaveFlag = "Save" Then
            ' Looks for a soft-deleted (FLAG = 0) entry with the same name in this category. A
            ' positive code revives that row with FLAG = 1 instead of inserting a second row with
            ' that name.
            SCode = MyCon.ExecuteScalar("SELECT CODE FROM MISCMST WHERE (NAME = '" & ReplaceStr(Trim(txtName.Text)) & "') AND CATCODE = '" & Category & "' AND (FLAG = 0) ")
            If Val(SCode) > 0 Then
                If Category = "DEGM" Then
                    ' For qualifications the degree level chosen in the combo is written as well,
                    ' taken from the selected DataItem.
                    MyCon.ExecuteScalar("Update MISCMST SET FLAG = 1,degreelevel=" & CType(cmbDegLevel.SelectedItem, DataItem).GetData & " Where CODE = " & SCode & "")
                Else
                    MyCon.ExecuteScalar("Update MISCMST SET FLAG = 1 Where CODE = " & SCode & "")
                End If
            ElseIf IsDuplicate(txtName.Text) Then
                MyCon.InformationMessage(Message("A103"))
                txtName.Focus() : txtName.SelectAll()
                Return
            Else
                'Get the max code to insert tha maximum value +1......
                MaxDigit = MyCon.GetMaximumFromDatabase("MiscMST", "Code")
                ' When GetMaximumFromDatabase returns 1, the code used for the insert is 10
                ' instead; any other result is used as returned.
                If MaxDigit = 1 Then : MaxDigit = 10 : End If
                If Category = "DEGM" Then
                    MyCon.ExecuteNonQuery("INSERT INTO MiscMST(CATCODE,NAME,CODE,FLAG,degreelevel) VALUES('" & Category & "','" & ReplaceStr(Trim(txtName.Text)) & "'," & MaxDigit & ",1, " & CType(cmbDegLevel.SelectedItem, DataItem).GetData & ")")
                Else
                    MyCon.ExecuteNonQuery("INSERT INTO MiscMST(CATCODE,NAME,CODE,FLAG) VALUES('" & Category & "','" & ReplaceStr(Trim(txtName.Text)) & "'," & MaxDigit & ",1)")
                End If
            End If
        ElseIf SaveFlag = "Edit" Then
            'for Edit check whether record is not present then
            If IsDuplicate(txtName.Text.Trim) Then
                MyCon.InformationMessage(Message("A103"))
                txtName.Focus() : txtName.SelectAll()
                Return
            End If
            ' A rename keeps the edited entry, even when a deleted entry has the new name.
            If Category = "DEGM" Then
                ' The row is found by category, its original grid name and its code. The grid
                ' stays disabled during Edit, so the focused row is still the one being edited.
                MyCon.ExecuteNonQuery("Update MISCMST SET NAME = '" & ReplaceStr(Trim(txtName.Text)) & "',degreelevel=" & CType(cmbDegLevel.SelectedItem, DataItem).GetData & " Where CATCODE = '" & Category & "' AND  NAME = '" & ReplaceStr(viewMaster.GetRowCellValue(viewMaster.FocusedRowHandle, "NAME")) & "' and CODE = '" & viewMaster.GetRowCellValue(viewMaster.FocusedRowHandle, "CODE") & "'")
            Else
                MyCon.ExecuteNonQuery("Update MISCMST SET NAME = '" & ReplaceStr(Trim(txtName.Text)) & "' Where CATCODE = '" & Category & "' AND  NAME = '" & ReplaceStr(viewMaster.GetRowCellValue(viewMaster.FocusedRowHandle, "NAME")) & "' and CODE = '" & viewMaster.GetRowCellValue(viewMaster.FocusedRowHandle, "CODE") & "'")
            End If
        End If
        'Reset the Description variable...
        strCurValue = Trim(txtName.Text)
        ' strCurValue is set just before this call because cmdReset_Click uses it to refocus the
        ' saved row and then clears it; SaveFlag is still set here, so an Add also clears the NAME
        ' filter.
        cmdReset_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Returns True when another active entry of this category has the same name, ignoring case and
    ''' surrounding spaces. Any exception also returns True, so the save is stopped rather than run.
    ''' </summary>
    Private Function IsDuplicate(ByVal strValue As String) As Boolean
        Dim isRecordPresent As Short
        Try
            'in case of updation if value is same return false
            If SaveFlag = "Edit" AndAlso strValue.ToUpper = strDuplicate.ToUpper Then
                Return False
            End If
            ' Only FLAG = 1 rows count, so a deleted entry never blocks a name; cmdSave_Click
            ' revives such rows separately.
            isRecordPresent = MyCon.ExecuteScalar("SELECT count(NAME) FROM MISCMST WHERE upper(NAME) = '" & ReplaceStr(Trim(strValue.ToUpper)) & "' AND CATCODE = '" & Category & "' AND FLAG = 1")
            If isRecordPresent > 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            MyCon.InformationMessage(ex.ToString)
            Return True
        End Try
    End Function
    Private Sub BindingGrid(ByVal Catbind As String)
        'This procedure will the bind the grid
        Try
            'if already column present then clear it ..
            If ds.Tables.Contains("MiscMst") = True Then
                ' Reusing the same DataSet keeps the grid, the report and the Header table on one
                ' object; clearing first stops a refill from appending duplicate rows.
                ds.Clear()
            End If
            If Catbind = "STAT" Or Catbind = "COUN" Then
                ' States and countries are ordered by DFLAG descending, so the default entry
                ' (DFLAG = 1) is listed first; other categories sort by name.
                MyCon.FillDataset(ds, "select DFLAG ,NAME,CODE,DEGREELEVEL from MiscMST where CATCODE = '" & Category & "' And FLAG = 1 ORDER BY DFLAG desc ", "MiscMST")
            ElseIf Catbind = "DEGM" Then
                ' Qualifications are joined to the degreelevel table to show the level's text and
                ' its id. Only rows whose degreelevel has a matching id come back.
                MyCon.FillDataset(ds, "select DFLAG,NAME,CODE,d.DEGREELEVEL,d.id from MiscMST,degreelevel d where d.id=miscmst.degreelevel and CATCODE = '" & Category & "' And FLAG = 1 ORDER BY NAME ", "MiscMST")
            Else
                MyCon.FillDataset(ds, "select DFLAG,NAME,CODE,DEGREELEVEL from MiscMST where CATCODE = '" & Category & "' And FLAG = 1 ORDER BY NAME ", "MiscMST")
            End If
            grdMaster.DataSource = ds.Tables("MiscMST")
            ' Columns are rebuilt from the table each time, so the captions, widths and hidden
            ' columns below are set again after every rebind.
            viewMaster.PopulateColumns(ds.Tables("MiscMST"))
            viewMaster.BestFitColumns()
            ' VisibleIndex -1 hides a column while keeping its value readable through
            ' GetRowCellValue, which Edit, Delete and Set default rely on for CODE and NAME.
            viewMaster.Columns.Item("CODE".ToUpper).VisibleIndex = -1
            viewMaster.Columns.Item("NAME".ToUpper).Caption = LabelCaption
            viewMaster.Columns.Item("NAME".ToUpper).Width = 400
            viewMaster.Columns.Item("DEGREELEVEL".ToUpper).Width = 200
            viewMaster.Columns.Item("DFLAG".ToUpper).VisibleIndex = -1
            If Catbind <> "DEGM" Then
                viewMaster.Columns.Item("DEGREELEVEL".ToUpper).VisibleIndex = -1
            Else
                ' For qualifications the numeric ID stays hidden, because FocusedRowChanged reads
                ' it to position the level combo.
                viewMaster.Columns.Item("ID".ToUpper).VisibleIndex = -1
                viewMaster.Columns.Item("DEGREELEVEL".ToUpper).Caption = "Qualification Level"
            End If

        Catch ex As Exception
            MyCon.InformationMessage(ex.Message)
        End Try
    End Sub
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdEdit.ItemClick
        ' Negative handles and the auto-filter row hold no MiscMST record, so there is nothing to
        ' edit.
        If viewMaster.FocusedRowHandle < 0 Or viewMaster.IsFilterRow(viewMaster.FocusedRowHandle) = True Then
            Exit Sub
        End If
        txtName.Enabled = True : txtName.Focus() : cmbDegLevel.Enabled = True : cmdAdd.Enabled = False : cmdEdit.Enabled = False : cmdDelete.Enabled = False
        grdMaster.Enabled = False : cmdSave.Enabled = True : barSetdefault.Enabled = False
        cmdReset.Caption = "&Cancel" : cmdReset.LargeImageIndex = 1 : bar_Import.Enabled = False
        ' Storing Duplicate values
        strDuplicate = viewMaster.GetRowCellValue(viewMaster.FocusedRowHandle, "NAME")
        SaveFlag = "Edit"
    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdReset.ItemClick
        'Reset Button will be used to disable the text box and all buttons will be enabled for entry ,save button also disabled..
        txtName.Enabled = False : txtName.Text = "" : cmbDegLevel.Enabled = False : cmdAdd.Enabled = True : cmdEdit.Enabled = True : cmdDelete.Enabled = True : barSetdefault.Enabled = True
        cmdSave.Enabled = False : bar_Import.Enabled = True
        grdMaster.Enabled = True : cmdReset.Caption = "&Refresh" : cmdReset.LargeImageIndex = 0
        BindingGrid(Category)
        grdMaster.Focus()
        ' After an Add, a grid filter on NAME could hide the new row, so it is cleared before
        ' SetCursorOnEditedRow looks the row up by name.
        If SaveFlag = "Save" Then viewMaster.Columns("NAME").ClearFilter()
        SetCursorOnEditedRow(viewMaster, "NAME", strCurValue)
        strCurValue = "" : SaveFlag = ""
    End Sub


    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDelete.ItemClick
        Dim CurRow As Short
        'We are not deleting the records but making it undisplayable once the records gets to some other tables we will not be able to delete them
        If viewMaster.FocusedRowHandle < 0 Or viewMaster.IsFilterRow(viewMaster.FocusedRowHandle) = True Then
            Exit Sub
        End If
        Try
            ' DoEvents lets the closed dialog repaint away before the update runs.
            If MyCon.InformationMessage(Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Application.DoEvents() : Exit Sub
            Application.DoEvents() : Application.DoEvents()
            'Save the focused row id in variable....
            CurRow = viewMaster.FocusedRowHandle
            Dim SqlQry As Object
            ' A soft delete: the row is only set to FLAG = 0, so it drops out of the grid but can
            ' be revived by saving the same name again.
            SqlQry = "UPDATE MiscMST SET Flag = 0 " & "Where CATCODE = '" & Category & "' " & "AND NAME = '" & ReplaceStr(viewMaster.GetRowCellValue(viewMaster.FocusedRowHandle, "NAME")) & "' " & "AND Code = '" & viewMaster.GetRowCellValue(viewMaster.FocusedRowHandle, "CODE") & "' "
            MyCon.ExecuteNonQuery(SqlQry)
            txtName.Text = ""
            BindingGrid(Category)
            'Set the focused row same as before deleted the row..
            viewMaster.FocusedRowHandle = CurRow - 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub viewMaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewMaster.Click
        Try
            'to handle click on header of column header then it should not set fucusrowchanged event...
            viewMaster_FocusedRowChanged(Nothing, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub viewMaster_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles viewMaster.FocusedRowChanged
        'This will bring the value of the clicked row to show it in respective textboxe
        Try
            'Check that it should not falls in blank area below grid.....
            If viewMaster.FocusedRowHandle < 0 Then
                Exit Sub
            End If
            If viewMaster.RowCount = 0 Or viewMaster.IsFilterRow(viewMaster.FocusedRowHandle) = True Then
                Exit Sub
            End If
            txtName.Text = viewMaster.GetRowCellValue(viewMaster.FocusedRowHandle, "NAME")
            ' The combo index is taken as the row's ID minus one, so ID 3 selects the third item;
            ' this relies on the combo listing levels in ID order from 1.
            If Category = "DEGM" Then cmbDegLevel.SelectedIndex = Val(viewMaster.GetRowCellValue(viewMaster.FocusedRowHandle, "ID")) - 1
            txtName.Enabled = False
            cmbDegLevel.Enabled = False
            cmdEdit.Enabled = True
            cmdDelete.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint.ItemClick
        ' The report is bound to the same DataSet as the grid, so it prints the active entries in
        ' the order currently loaded.
        Dim objRpt As New RptMaster
        'Set Data source to the report.
        objRpt.DataSource = ds
        objRpt.lbTitle.Text = TitleCaption
        objRpt.lbDate.Text = Now.Date
        objRpt.Xrname.DataBindings.Add("Text", ds.Tables("MiscMst"), "NAME")
        If ds.Tables.Contains("Header") Then ds.Tables("Header").Clear()
        ' Only the first reportheader row is used. FLAG 0 shows no header panel, 1 shows the fixed
        ' image (IMGFIX), and 2 shows the custom image (IMGCUSTOM) with two title lines.
        MyCon.FillDataset(ds, "select * from reportheader", "Header")
        If ds.Tables("Header").Rows.Count > 0 Then
            If ds.Tables("Header").Rows(0)("FLAG") = 0 Then
                objRpt.xrPanCustom.Visible = False
                objRpt.XrPanFix.Visible = False
            ElseIf ds.Tables("Header").Rows(0)("FLAG") = 1 Then
                objRpt.xrPanCustom.Visible = False
                objRpt.XrPanFix.Visible = True
                Dim bytImage() As Byte = ds.Tables("Header").Rows(0)("IMGFIX")
                Dim stmImage As New System.IO.MemoryStream(bytImage)
                ' An empty byte array leaves the picture blank instead of passing zero bytes to
                ' Image.FromStream.
                If bytImage.Length = 0 Then
                    objRpt.xrPicFix.Image = Nothing
                Else
                    objRpt.xrPicFix.Image = Image.FromStream(stmImage)
                End If
            ElseIf ds.Tables("Header").Rows(0)("FLAG") = 2 Then
                objRpt.xrPanCustom.Visible = True
                objRpt.XrPanFix.Visible = False
                Dim bytImage() As Byte = ds.Tables("Header").Rows(0)("IMGCUSTOM")
                Dim stmImage As New System.IO.MemoryStream(bytImage)
                If bytImage.Length = 0 Then
                    objRpt.xrPicCustom.Image = Nothing
                Else
                    objRpt.xrPicCustom.Image = Image.FromStream(stmImage)
                End If
                objRpt.xrlblT1.Text = ds.Tables("Header").Rows(0)("TITLE1")
                objRpt.xrlblT2.Text = ds.Tables("Header").Rows(0)("TITLE2")
            End If
        End If
        objRpt.ShowPreviewDialog()


    End Sub
    Private Sub barSetdefault_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barSetdefault.ItemClick
        Dim varCode As Long
        If viewMaster.FocusedRowHandle < 0 Then
            Exit Sub
        End If
        If viewMaster.RowCount = 0 Or viewMaster.IsFilterRow(viewMaster.FocusedRowHandle) = True Then
            Exit Sub
        End If
        ' The text box holds the focused row's name, filled by FocusedRowChanged; the name is used
        ' to look up the active row's code.
        If txtName.Text = "" Then
            MyCon.InformationMessage(Message("A102") & LabelCaption.ToLower)
            Exit Sub
        End If
        varCode = MyCon.ExecuteScalar("SELECT CODE FROM MISCMST WHERE (NAME = '" & ReplaceStr(Trim(txtName.Text)) & "') AND CATCODE = '" & Category & "' AND (FLAG = 1)")
        ' All defaults in the category are cleared first and then the chosen code is set, so only
        ' one entry in the category keeps DFLAG = 1.
        MyCon.ExecuteNonQuery("update MiscMst set Dflag= 0 where CATCODE = '" & Category & "' ")
        MyCon.ExecuteNonQuery("update MiscMSt set Dflag = 1 where code = '" & varCode & "' ")
        BindingGrid(Category)
    End Sub
    Private Sub viewMaster_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles viewMaster.RowCellStyle
        Try
            ' The default entry (DFLAG "1") is drawn bold and others regular; any other value
            ' leaves the cell's appearance unchanged.
            If CStr(viewMaster.GetRowCellValue(e.RowHandle, "DFlag".ToUpper)) = "0" Then
                e.Appearance.Font = New Font(DevExpress.Utils.AppearanceObject.DefaultFont, FontStyle.Regular)
            ElseIf CStr(viewMaster.GetRowCellValue(e.RowHandle, "DFlag".ToUpper)) = "1" Then
                e.Appearance.Font = New Font(DevExpress.Utils.AppearanceObject.DefaultFont, FontStyle.Bold)
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message)
        End Try
    End Sub

#Region " Import from Excel "
    Private Sub bar_Import_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bar_Import.ItemClick
        Dim strExcelFile As String
        Dim XLOpen As New OpenFileDialog
        Dim intcount As Integer
        XLOpen.Filter = "Excel Document(*.xls,*.xlsx)|*.xls;*.xlsx"
        Try
            If XLOpen.ShowDialog = Windows.Forms.DialogResult.OK Then
                strExcelFile = XLOpen.FileName
                XLOpen.Dispose()
                ' The dialog filter still lets other files be typed in, so the extension is
                ' checked again. Paths over 255 characters are rejected before a connection is
                ' tried.
                If Not System.IO.Path.GetExtension(XLOpen.FileName).ToUpper = ".XLS" And Not System.IO.Path.GetExtension(XLOpen.FileName).ToUpper = ".XLSX" Then
                    MyCon.InformationMessage(Message("A204"))
                    Exit Sub
                ElseIf XLOpen.FileName.Length > 255 Then
                    MyCon.InformationMessage(Message("A206"))
                    Exit Sub
                End If
                Application.DoEvents()
                ' Any failure in the import is reported with the same A204 message in the Catch
                ' below; the count covers both new and revived rows.
                intcount = ImportDataFromExcel(strExcelFile, Category)
                MyCon.InformationMessage(intcount & " record(s) imported.")
                cmdReset_Click(sender, e)
            Else
                XLOpen.Dispose()
            End If
        Catch ex As Exception
            MyCon.InformationMessage(Message("A204"))
        Finally
            optimizeMemory()
        End Try
    End Sub
    ''' <summary>
    ''' Reads column A of the workbook's sheet1 and adds each name to MiscMST under strCateCode,
    ''' reviving or renaming rows that already exist, and returns how many rows were written.
    ''' </summary>
    Function ImportDataFromExcel(ByVal Path As String, ByVal strCateCode As String) As Integer
        Dim RecordExist As Integer
        Dim NewCode As Integer
        Dim ExcelCon As OleDb.OleDbConnection
        Dim DataAdp As OleDb.OleDbDataAdapter
        Dim ConString As String
        Dim ds1 As New DataSet
        Dim intErr As Integer
        Try
            ConString = "provider=Microsoft.Jet.OLEDB.4.0;data source=" & Path & " ; Extended Properties=Excel 8.0;"
            ExcelCon = New OleDb.OleDbConnection
            Try
                ExcelCon.ConnectionString = ConString
                ExcelCon.Open()
            Catch ex As Exception
                ' The Jet provider reads only the older .xls format. For these two specific errors
                ' the open is retried with the ACE 12.0 provider, which reads .xlsx; any other
                ' error is rethrown.
                If ex.Message = "Could not find installable ISAM." Or ex.Message = "External table is not in the expected format." Then
                    'for Office 2007 excel file format .xlsx
                    ConString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source= " & Path & " ;Extended Properties=""Excel 12.0;HDR=YES"";"
                    ExcelCon.ConnectionString = ConString
                    ExcelCon.Open()
                Else
                    Throw
                End If
            End Try
            'according to the the category for each one importing only single column of value
            DataAdp = New OleDb.OleDbDataAdapter("select * from [sheet1$A1:A65536]", ExcelCon)
            DataAdp.Fill(ds1, "Master")

            Dim intCode, i As Integer
            Dim strSql As String
            Dim strName As String
            ' The next code is fetched once and then counted up in memory, one per inserted row.
            intCode = MyCon.GetMaximumFromDatabase("miscmst", "code")
            For i = 0 To ds1.Tables(0).Rows.Count - 1
                ' The loop stops at the first empty cell, so with cells "A", "B", empty, "C" only
                ' A and B are imported and C is never read.
                If IsDBNull(ds1.Tables(0).Rows(i).Item(0)) = False Then
                    ' This match ignores FLAG, so a deleted entry with that name counts as
                    ' existing and is revived below instead of being inserted again.
                    RecordExist = MyCon.ExecuteScalar("SELECT count(NAME) FROM MISCMST WHERE (upper(NAME) = '" & ReplaceStr(ds1.Tables(0).Rows(i).Item(0).ToString.ToUpper) & "') AND CATCODE = '" & strCateCode & "'")
                    If RecordExist = 0 Then
                        'Insert Data
                        strName = ds1.Tables(0).Rows(i).Item(0).ToString.Trim
                        ' Names are trimmed and cut to 70 characters: an 85-character cell keeps
                        ' its first 70, and one of exactly 70 is unchanged.
                        If strName.Length >= 70 Then
                            strName = strName.Substring(0, 70)
                        End If
                        strSql = "Insert into MISCMST(code,name,catcode,flag) values (" & intCode & ",'" & ReplaceStr(strName) & "','" & strCateCode & "',1)"
                        MyCon.ExecuteNonQuery(strSql)
                        'increment the counters
                        intErr += 1 : intCode += 1
                    Else
                        NewCode = MyCon.ExecuteScalar("SELECT code FROM MISCMST WHERE (upper(NAME) = '" & ReplaceStr(ds1.Tables(0).Rows(i).Item(0).ToString.ToUpper) & "') AND CATCODE = '" & strCateCode & "'")
                        ' An existing row is set active again and its name replaced with the cell
                        ' text, so only its capitalisation can change.
                        strSql = "update MISCMST set flag=1,name='" & ReplaceStr(ds1.Tables(0).Rows(i).Item(0).ToString) & "' where code=" & NewCode & ""
                        'Update Data
                        MyCon.ExecuteNonQuery(strSql)
                        intErr += 1
                    End If
                Else
                    ' An empty cell is taken as the end of the list.
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw
        Finally
            ' DataAdp is checked because it is still Nothing when opening the connection fails
            ' before the adapter is created.
            ds1.Dispose()
            If DataAdp IsNot Nothing Then DataAdp.Dispose()
            ExcelCon.Dispose()
            ExcelCon.Close()
        End Try
        Return intErr
    End Function
#End Region
#End Region


End Class
