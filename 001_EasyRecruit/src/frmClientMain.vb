''' <summary>
''' Lists active clients in a grid and, for the focused client, fills the address fields and three
''' detail grids: contacts, open positions, and positions with placed candidates. Focus changes go
''' through viewClient_FocusedRowChanged, which checks the row and then calls ShowContact,
''' ShowClientSelectedCandidates, ShowClientdetail and ShowClientPostion in that order, each keyed
''' by the row's CLCODE. The form-level ds holds the client list and other tables, so printing can
''' use the CLIENT table that ShowGridCntList loaded. Add and Edit open frmClient inside a
''' FrmDialogForm, then reload the list and refocus a row. Delete only flags the client and its
''' contacts as removed.
''' </summary>
Public Class frmClientMain
    ''' <summary>
    ''' Shared by several methods: ShowGridCntList keeps CLIENT here, ShowContact and ClearAll keep
    ''' Contact, ShowClientSelectedCandidates keeps Master and Detail, and barPrint adds Header and
    ''' binds the report to the CLIENT table.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Set by viewClient_MouseUp to True only when the click landed on a row cell or row indicator;
    ''' viewClient_DoubleClick reads it so double-clicks elsewhere in the grid do not open the edit
    ''' dialog.
    ''' </summary>
    Dim EditOpen As Boolean

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Security and grid styling are applied right after InitializeComponent because the
        ' designer-created grid views must already exist.
        MainModule.IntializeSecurity(Me, True, "Client Main")
        MainModule.SetGridColors(viewClient)
        MainModule.SetGridColors(viewContact)
        MainModule.SetGridColors(viewPositionlst)
        MainModule.SetGridColors(viewSelectedCanddiates)
        MainModule.SetGridColors(viewDetail)
        ' Every detail view gets the same locked-down layout as the client list.
        GridPropery(viewClient)
        GridPropery(viewContact)
        GridPropery(viewPositionlst)
        GridPropery(viewSelectedCanddiates)
        GridPropery(viewDetail)
    End Sub

    Private Sub viewClient_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles viewClient.RowCellStyle
        Try
            ' Rows with a handle below -9999 are painted with FilterRowColor; any styling error is
            ' swallowed so painting goes on.
            If e.RowHandle < -9999 Then DevExpress.Utils.AppearanceHelper.Apply(e.Appearance, MainModule.FilterRowColor)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub frmClientMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ClearAll runs before the list loads so the contact and position grids already have their
        ' columns and captions while no client is shown.
        MainModule.optimizeMemory()
        ClearAll()
        ShowGridCntList()
        ' Places the total label relative to the form's left edge, e.g. a form Left of 100 puts
        ' the label at 900.
        lblTotal.Left = Me.Left + 800
        lblTotal.Text = "Total Clients:  " & viewClient.RowCount
        ' Called directly with Nothing arguments, which the handler never reads, so details appear
        ' for the row focused after loading without waiting for a focus change.
        viewClient_FocusedRowChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Lets users sort only: column moving, filtering and grouping are off, and the filter panel,
    ''' group panel and row indicator are hidden.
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
    Private Sub ShowGridCntList()
        Try
            Dim sqlStr As String
            ' Only rows with DFlag = 1 are listed; barDelete sets DFlag to 0, so deleted clients
            ' drop out on the next reload. The inner joins also leave out clients whose industry,
            ' city or state code has no MiscMST row.
            sqlStr = "SELECT CM.ClCode, CM.ClName,MiscMST_1.Name AS Indu,MISCMST_2.Name AS City,MISCMST_3.Name AS State,CM.ENTRYDT, CM.PHONE1,CM.EMAIL1 FROM CLIENT CM,MiscMST MISCMST_1,MiscMST MISCMST_2,MiscMST MISCMST_3 where CM.IndTypCD = MiscMST_1.Code and CM.City = MISCMST_2.Code and CM.State = MISCMST_3.Code and CM.DFlag = 1  ORDER BY CM.ClName"
            ' The old CLIENT table is removed, not just cleared, so FillDataset builds it again
            ' with a fresh schema on each reload.
            If ds.Tables.Contains("CLIENT") = True Then
                ds.Tables("CLIENT").Clear()
                ds.Tables.Remove("CLIENT")
            End If
            MyCon.FillDataset(ds, sqlStr, "CLIENT")
            ' Setting the source to Nothing first makes the grid rebind to the new table's
            ' DefaultView instead of keeping the columns from the removed table.
            grdClient.DataSource = Nothing
            grdClient.DataSource = ds.Tables("CLIENT").DefaultView
            viewClient.PopulateColumns(ds.Tables("CLIENT"))
            ' CLCODE stays in the data as the key other methods read through GetRowCellValue, but
            ' it is hidden. Names are looked up in upper case to match the field names Firebird
            ' returns for unquoted aliases.
            viewClient.Columns("CLCODE").VisibleIndex = -1
            viewClient.Columns("CLNAME".ToUpper).Caption = "Name"
            viewClient.Columns("INDU".ToUpper).Caption = "Industry Type"
            viewClient.Columns("CITY".ToUpper).Caption = "City"
            viewClient.Columns("STATE".ToUpper).Caption = "State/County"
            viewClient.Columns("ENTRYDT".ToUpper).Caption = "Registration Date"
            viewClient.Columns("ENTRYDT".ToUpper).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            viewClient.Columns("ENTRYDT".ToUpper).DisplayFormat.FormatString = DateFormat
            ' The registration date gets a date format but is hidden.
            viewClient.Columns("ENTRYDT".ToUpper).VisibleIndex = -1
            viewClient.Columns("PHONE1".ToUpper).Caption = "Phone"
            viewClient.Columns("EMAIL1".ToUpper).Caption = "Email"
            ' The mailhl editor shows the email as a link. viewClient_MouseUp opens the mail form
            ' when an Email cell is clicked.
            viewClient.Columns("EMAIL1".ToUpper).ColumnEdit = mailhl
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub ShowClientPostion()
        Dim sqlStr As String
        Dim cnt As Integer
        ' Returns early on the filter row, on no selection or on an empty grid, so no query runs
        ' with an undefined client code.
        If viewClient.IsFilterRow(viewClient.FocusedRowHandle) Or _
                viewClient.SelectedRowsCount = 0 Or viewClient.RowCount = 0 Then
            Exit Sub 'This is the All Row in Grid.
        End If
        If IsNothing(viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "CLCODE")) Then
            Exit Sub
        End If

        If viewClient.Columns.Count > 0 And viewClient.RowCount > 0 Then
            ' This local DataSet hides the form-level ds, so the position table is built new on
            ' each call and is kept apart from the tables used for printing.
            Dim ds As New DataSet
            sqlStr = "select VACANCY.rqpcode,VACANCY.rqposition,m1.name As Level11 ,m2.Name As Location, " & _
               " VACANCY.posstatus,VACANCY.noofpos " & _
               " from VACANCY inner join CLIENT on VACANCY.clcode = CLIENT.clcode" & _
               " inner join miscmst m1 on VACANCY.rqlevel = m1.code inner join miscmst m2 on VACANCY.rqposloc = m2.code " & _
               " where CLIENT.clcode = " & viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "CLCODE") & (" and VACANCY.dflag = 1 ORDER BY VACANCY.rqposition")

            If ds.Tables.Contains("Rqp") = True Then ds.Tables("Rqp").Clear()
            MyCon.FillDataset(ds, sqlStr, "Rqp")
            grdPositionlst.DataSource = Nothing
            grdPositionlst.DataSource = ds.Tables("Rqp")
            viewPositionlst.PopulateColumns(ds.Tables("Rqp"))
            ' The first column, rqpcode, is hidden by position instead of by name.
            viewPositionlst.Columns(0).VisibleIndex = -1
            viewPositionlst.Columns("RQPOSITION".ToUpper).Caption = "Position"
            viewPositionlst.Columns("RQPOSITION".ToUpper).Width = 115
            viewPositionlst.Columns("Level11".ToUpper).Caption = "Position Level"
            viewPositionlst.Columns("Location".ToUpper).Caption = "Location"
            viewPositionlst.Columns("NOOFPOS".ToUpper).Caption = "No of Vacancies"
            viewPositionlst.Columns("NOOFPOS".ToUpper).Width = 105
            viewPositionlst.Columns("posstatus".ToUpper).Caption = "Position Status"
            viewPositionlst.RefreshData()

            ' Each visible column gets one fifth of the grid width, overriding the widths set
            ' above. A 603-pixel grid gives 120.6, which becomes 121 when stored in the integer
            ' Width.
            For cnt = 0 To (viewPositionlst.Columns.Count - 1)
                If viewPositionlst.Columns(cnt).VisibleIndex = -1 Then
                    Continue For
                End If
                viewPositionlst.Columns(cnt).Width = (grdPositionlst.Width / 5)
            Next


        End If
    End Sub
    ''' <summary>
    ''' Code defaults to -99999999 when no client code is passed. The Master table holds vacancies
    ''' that have a SHORTLISTED row with curstatus 41 for this client. Detail holds the candidates
    ''' on those rows, labelled Placed. The two are linked so each vacancy expands to its
    ''' candidates.
    ''' </summary>
    Private Sub ShowClientSelectedCandidates(Optional ByVal Code As Integer = -99999999)
        Dim dsClient As New DataSet
        Try
            ' Open detail rows are collapsed before the Master and Detail tables behind them are
            ' cleared and refilled.
            viewSelectedCanddiates.CollapseAllDetails()
            Dim sqlRqp, sqlHist As String
            ' rqpcode is cast to INT here and rqclcode is cast the same way below, so both key
            ' columns of the relation have the same type.
            sqlRqp = "Select CAST(VACANCY.rqpcode as INT) as rqpcode,VACANCY.rqposition,VACANCY.noofpos from VACANCY where VACANCY.rqpcode in " & _
                    "(Select SHORTLISTED.rqclcode from SHORTLISTED where SHORTLISTED.curstatus ='41' and SHORTLISTED.clcode=" & Code & ")"
            sqlHist = "Select distinct CAST(SHORTLISTED.rqclcode as INT) as rqclcode ,CANDIDATE.fname ||' '|| CANDIDATE.lname as NAME," & _
                "case when SHORTLISTED.curstatus ='41' then 'Placed' end as Intstatus  from SHORTLISTED " & _
                " inner join  CANDIDATE on CANDIDATE.cntcode = SHORTLISTED.cntcode " & _
                " where SHORTLISTED.clcode =" & Code & " AND SHORTLISTED.curstatus =41"

            ' Detail is cleared before Master so child rows are gone before the parent rows they
            ' point to are removed.
            If ds.Tables.Contains("Detail") = True Then ds.Tables("Detail").Clear()
            If ds.Tables.Contains("Master") = True Then ds.Tables("Master").Clear()
            MyCon.FillDataset(ds, sqlRqp, "Master")
            MyCon.FillDataset(ds, sqlHist, "Detail")
            ' The relation is named History. The same name is used below as the level node key,
            ' which is how the grid finds viewDetail for the child rows.
            MyCon.SetRelation("Master", "rqpcode".ToUpper, "Detail", "rqclcode".ToUpper, ds, "History")
            grdSelectedCandidates.DataSource = ds.Tables("Master")

            viewSelectedCanddiates.PopulateColumns(ds.Tables("Master"))

            viewSelectedCanddiates.Columns("rqposition".ToUpper).Caption = "Position Name"
            viewSelectedCanddiates.Columns("noofpos".ToUpper).Caption = "No of Vacancies"
            viewSelectedCanddiates.Columns("rqpcode".ToUpper).VisibleIndex = -1

            ' The auto filter row is turned off on the child view.
            viewDetail.OptionsView.ShowAutoFilterRow = False
            'detail 
            grdSelectedCandidates.LevelTree.Nodes.Add("History", viewDetail)
            viewDetail.PopulateColumns(ds.Tables("Detail"))
            viewDetail.Columns("Rqclcode".ToUpper).VisibleIndex = -1

            viewDetail.Columns("NAME".ToUpper).Caption = "Candidate Name"
            viewDetail.Columns("Intstatus".ToUpper).Caption = "Interview Status"
            ' Every detail row has the status Placed, so that column is hidden and only the
            ' candidate name shows.
            viewDetail.Columns("Intstatus".ToUpper).VisibleIndex = -1

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the read-only fields from the focused client's CLIENT row. Industry, city and country
    ''' are joined with LEFT OUTER JOIN and stay empty when the code has no match. State uses an
    ''' inner join, so a client without a matching state returns no row.
    ''' </summary>
    Private Sub ShowClientdetail()
        Try
            Dim dr As FirebirdSql.Data.FirebirdClient.FbDataReader
            Dim sqlStr As String
            sqlStr = "SELECT M.ClName,Ind.Name As IND ,M.Add1,M.Add2,M.Add3,STCT.Name AS City,STAT.Name AS State,  Country.Name AS Country,M.Pincode,M.Email1,M.Phone1,M.Fax,M.WEBSITE FROM CLIENT M INNER JOIN MiscMST STAT ON M.State = STAT.Code" & _
                        " LEFT OUTER JOIN  MiscMST Ind ON M.IndTypCD = Ind.Code LEFT OUTER JOIN MiscMST STCT ON M.City = STCT.Code LEFT OUTER JOIN MiscMST Country ON M.Country = Country.Code " & _
                        " WHERE (M.ClCode = " & viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "CLCODE") & ")"
            dr = MyCon.ExecuteReader(sqlStr)
            ' Only the first row is read, and the fields are updated only when a row comes back.
            If dr.Read Then
                txtName.Properties.Value = dr.Item("ClName".ToUpper)
                txtIndType.Properties.Value = dr.Item("IND")
                txtAdd1.Properties.Value = dr.Item("Add1".ToUpper)
                txtAdd2.Properties.Value = dr.Item("Add2".ToUpper)
                txtAdd3.Properties.Value = dr.Item("Add3".ToUpper)
                txtCity.Properties.Value = dr.Item("City".ToUpper)
                txtState.Properties.Value = dr.Item("State".ToUpper)
                txtCountry.Properties.Value = dr.Item("Country".ToUpper)
                txtPincode.Properties.Value = dr.Item("Pincode".ToUpper)
                txtEmail.Properties.Value = dr.Item("Email1".ToUpper)
                txtPhone.Properties.Value = dr.Item("Phone1".ToUpper)
                txtFax.Properties.Value = dr.Item("Fax".ToUpper)
                txtWebsite.Properties.Value = dr.Item("WEBSITE".ToUpper)

            End If
            dr.Close()
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' tmpRefID receives the client code. Contacts are matched on REFID and must have CFLAG = 0,
    ''' the flag that barDelete sets to 1 when it detaches contacts.
    ''' </summary>
    Private Sub ShowContact(Optional ByVal tmpRefID As Double = 0)
        If ds.Tables.Contains("Contact") = True Then ds.Tables("Contact").Clear()
        Dim sqlStr As String
        ' A code of 0, the default, is replaced by -9999 in the filter. barDelete resets detached
        ' contacts to REFID 0, and this swap means 0 never matches them.
        sqlStr = "SELECT CID,FNAME,LNAME,DNAME,EMAIL,CONTACTNO,MOBILE FROM CONTACTMASTER Where REFID = " & IIf(tmpRefID = 0, -9999, tmpRefID) & " AND CFLAG = 0 "
        MyCon.FillDataset(ds, sqlStr, "Contact")
        grdContact.DataSource = ds.Tables("Contact")
        viewContact.PopulateColumns(ds.Tables("Contact"))
        ' Unlike ClearAll, this keeps the Department column visible.
        viewContact.Columns("CID").VisibleIndex = -1
        viewContact.Columns("FNAME").Caption = "Name"
        viewContact.Columns("LNAME").Caption = "Job Title"
        viewContact.Columns("DNAME").Caption = "Department"
        viewContact.Columns("EMAIL").Caption = "Email"
        viewContact.Columns("CONTACTNO").Caption = "Phone"
        viewContact.Columns("MOBILE").Caption = "Mobile"
    End Sub
    Private Sub viewClient_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles viewClient.FocusedRowChanged
        ' A negative handle means no data row is focused, so the previous client's details are
        ' wiped first.
        If viewClient.FocusedRowHandle < 0 Then ClearAll()
        If viewClient.IsFilterRow(viewClient.FocusedRowHandle) Or _
                viewClient.SelectedRowsCount = 0 Or viewClient.RowCount <= 0 Then
            ' Stops on the filter row, when nothing is selected or when the grid is empty, leaving
            ' the detail panes as they are.
            Exit Sub 'This is the All Row in Grid.
        End If
        If IsNothing(viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "CLCODE")) Then
            Exit Sub
        End If
        ' The CLCODE value is converted implicitly to the Double and Integer parameters of these
        ' methods.
        ShowContact(viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "CLCODE"))
        ShowClientSelectedCandidates(viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "CLCODE"))
        ShowClientdetail()
        ShowClientPostion()
    End Sub
    Private Sub viewClient_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewClient.ColumnFilterChanged
        ' Keeps the total in step with the rows that pass the current filter.
        lblTotal.Text = "Total Clients:  " & viewClient.RowCount
    End Sub
    Private Sub barAdd_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAdd.ItemClick
        Try
            ' When blnRegister is False, a new client is refused once CLIENT already has 10 or
            ' more rows, deleted ones included, because the count has no DFlag filter.
            If blnRegister = False Then 'Unregister Version
                If MyCon.ExecuteScalar("select count(*) from CLIENT") >= 10 Then
                    MyCon.InformationMessage(Message("A161"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            End If
            ' The wait dialog stays up only while the editor is built. It is hidden before the
            ' modal ShowDialog call so it does not stay over the dialog.
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")
            'Continue the Below process to Show the List
            Dim frmEduExp As frmClient
            Dim EduExpFrm As New FrmDialogForm
            ' QueryString is set to 0 and frmClient gets 0, which the edit path replaces with the
            ' focused CLCODE.
            QueryString = 0
            frmEduExp = New frmClient(0)
            EduExpFrm.MainPnl.Controls.Add(frmEduExp)
            EduExpFrm.Text = "New - Client"
            EduExpFrm.Width = frmEduExp.Width + 5
            EduExpFrm.Height = frmEduExp.Height + 5
            frmEduExp.Dock = DockStyle.Fill

            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")

            ' After OK the list is reloaded and focus moves to the client whose code is stored
            ' under CODE in EduExpHashTable. After Cancel the grid stays as it was.
            If EduExpFrm.ShowDialog(Mainfrm) = DialogResult.OK Then
                ShowGridCntList()
                MainModule.SetCursorOnEditedRow(viewClient, "ClCode", EduExpHashTable("CODE"))
            End If
            lblTotal.Text = "Total Clients:  " & viewClient.RowCount
        Catch ex As Exception
        End Try
    End Sub
    Private Sub barEdit_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barEdit.ItemClick
        ' Does nothing without a focused data row.
        If viewClient.FocusedRowHandle < 0 Then Exit Sub

        MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Show, "Loading", "Wait")
        'Continue the Below process to Show the List
        Dim frmEduExp As frmClient
        Dim EduExpFrm As New FrmDialogForm
        QueryString = viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "CLCODE")
        ' The edited client's code is kept as a string so that focus can return to it after the
        ' dialog closes, whatever the dialog result.
        Dim tmp As String = QueryString
        frmEduExp = New frmClient(QueryString)
        EduExpFrm.MainPnl.Controls.Add(frmEduExp)
        EduExpFrm.Text = "Edit - Client"
        EduExpFrm.Width = frmEduExp.Width + 5
        EduExpFrm.Height = frmEduExp.Height + 5
        frmEduExp.Dock = DockStyle.Fill
        MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")

        ' After OK the list is reloaded and focused through EduExpHashTable("CODE"). The call at
        ' the end then focuses the row saved in tmp again.
        If EduExpFrm.ShowDialog(Mainfrm) = DialogResult.OK Then
            ShowGridCntList()
            MainModule.SetCursorOnEditedRow(viewClient, "ClCode", EduExpHashTable("CODE"))
        End If
        lblTotal.Text = "Total Clients:  " & viewClient.RowCount
        MainModule.SetCursorOnEditedRow(viewClient, "CLCODE", tmp)
    End Sub
    ''' <summary>
    ''' Empties the address fields and rebinds the contact and position grids with the same column
    ''' setup as ShowContact and ShowClientPostion. In both queries the client code is replaced by a
    ''' fixed literal rather than a selected client's code.
    ''' </summary>
    Private Sub ClearAll()
        txtName.Properties.Value = ""
        txtIndType.Properties.Value = ""
        txtAdd1.Properties.Value = ""
        txtAdd2.Properties.Value = ""
        txtAdd3.Properties.Value = ""
        txtCity.Properties.Value = ""
        txtState.Properties.Value = ""
        txtCountry.Properties.Value = ""
        txtPincode.Properties.Value = ""
        txtEmail.Properties.Value = ""
        txtPhone.Properties.Value = ""
        txtFax.Properties.Value = ""
        txtWebsite.Properties.Value = ""

        If ds.Tables.Contains("Contact") = True Then ds.Tables("Contact").Clear()
        Dim sqlStr As String
        sqlStr = "SELECT CID,FNAME,LNAME,DNAME,EMAIL,CONTACTNO,MOBILE FROM CONTACTMASTER Where REFID = -9999999999"
        MyCon.FillDataset(ds, sqlStr, "Contact")
        grdContact.DataSource = ds.Tables("Contact")
        viewContact.PopulateColumns(ds.Tables("Contact"))
        viewContact.Columns("CID").VisibleIndex = -1
        ' Department is hidden here, but ShowContact does not hide it, so this column shows only
        ' after a client has been loaded.
        viewContact.Columns("DNAME").VisibleIndex = -1
        viewContact.Columns("FNAME").Caption = "Name"
        viewContact.Columns("LNAME").Caption = "Job Title"
        viewContact.Columns("DNAME").Caption = "Department"
        viewContact.Columns("EMAIL").Caption = "Email"
        viewContact.Columns("CONTACTNO").Caption = "Phone"
        viewContact.Columns("MOBILE").Caption = "Mobile"

        ' A separate local DataSet keeps this position table out of the form-level ds, as in
        ' ShowClientPostion.
        Dim dds As DataSet = New DataSet
        Dim sqlStrq As String

        Dim cnt As Integer

        sqlStrq = "select VACANCY.rqpcode,VACANCY.rqposition,m1.name As Level11 ,m2.Name As Location, " & _
                        " VACANCY.posstatus,VACANCY.noofpos " & _
                        " from VACANCY inner join CLIENT on VACANCY.clcode = CLIENT.clcode" & _
                        " inner join miscmst m1 on VACANCY.rqlevel = m1.code inner join miscmst m2 on VACANCY.rqposloc = m2.code " & _
                        " where CLIENT.clcode = -999999 "
        If dds.Tables.Contains("Rqp") = True Then dds.Tables("Rqp").Clear()
        MyCon.FillDataset(dds, sqlStrq, "Rqp")

        grdPositionlst.DataSource = Nothing
        grdPositionlst.DataSource = dds.Tables("Rqp")

        viewPositionlst.PopulateColumns(dds.Tables("Rqp"))
        viewPositionlst.Columns(0).VisibleIndex = -1
        viewPositionlst.Columns("RQPOSITION".ToUpper).Caption = "Position"
        viewPositionlst.Columns("RQPOSITION".ToUpper).Width = 115
        viewPositionlst.Columns("Level11".ToUpper).Caption = "Position Level"
        viewPositionlst.Columns("Location".ToUpper).Caption = "Location"
        viewPositionlst.Columns("NOOFPOS".ToUpper).Caption = "No. of Vacancies"
        viewPositionlst.Columns("NOOFPOS".ToUpper).Width = 105
        viewPositionlst.Columns("posstatus".ToUpper).Caption = "Position Status"
        viewPositionlst.RefreshData()

        ' Uses the same one-fifth width rule as ShowClientPostion, so the empty grid has the same
        ' layout as a filled one.
        For cnt = 0 To (viewPositionlst.Columns.Count - 1)
            If viewPositionlst.Columns(cnt).VisibleIndex = -1 Then
                Continue For
            End If
            viewPositionlst.Columns(cnt).Width = (grdPositionlst.Width / 5)
        Next
    End Sub
    Private Sub barDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barDelete.ItemClick
        Dim sqlStr As String
        Dim cnt As Integer
        If viewClient.FocusedRowHandle < 0 Then Exit Sub

        '--Check whether the Client still has active vacancies.
        sqlStr = "SELECT COUNT(CM.CLCODE) AS Expr1 FROM CLIENT CM INNER JOIN VACANCY RM ON CM.CLCODE = RM.CLCODE " & _
                            " WHERE (RM.DFLAG = 1) AND (CM.CLCODE = " & viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "CLCODE") & ")"
        If Not MyCon.ExecuteScalar(sqlStr) = 0 Then
            MyCon.InformationMessage(Message("A123"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        ' Deletion needs a Yes answer to the confirmation message.
        If MyCon.InformationMessage(Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            Application.DoEvents()
            ' Works out the row to focus after the reload: the row above the deleted one, e.g.
            ' handle 3 becomes 2, or 0 when at most one row is left.
            cnt = IIf(viewClient.RowCount > 1, viewClient.FocusedRowHandle - 1, 0)
            ' A soft delete: DFlag = 0 removes the client from ShowGridCntList's DFlag = 1 query,
            ' and the row stays in CLIENT.
            sqlStr = "UPDATE CLIENT SET DFlag = 0 " & _
                       " WHERE (ClCode = " & viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "CLCODE") & ")"
            MyCon.ExecuteNonQuery(sqlStr)
            ' The client's contacts are detached with refid 0 and cflag 1, so ShowContact's CFLAG
            ' = 0 filter no longer shows them. This runs before the reload, while the focused row
            ' is still the deleted client.
            sqlStr = "update contactmaster set refid=0,cflag=1 where refid= " & viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "CLCODE".ToUpper) & ""
            MyCon.ExecuteNonQuery(sqlStr)
            ' Sets the shared ChangeInClient flag in MainModule.
            MainModule.ChangeInClient = True
            ' The detail panes are cleared before the list is reloaded and focus moves to the
            ' saved handle.
            ClearAll()
            ShowGridCntList()
            viewClient.FocusedRowHandle = cnt
            lblTotal.Text = "Total Clients:  " & viewClient.RowCount
        End If
    End Sub

    Private Sub barPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPrint.ItemClick
        ' Printing only starts when the grid has rows. The report binds to the whole CLIENT table
        ' in ds, as loaded by ShowGridCntList.
        If viewClient.RowCount > 0 Then

            Dim Rpt As New rptClient
            Rpt.DataSource = ds
            Rpt.DataMember = "CLIENT"

            Rpt.xrClientName.DataBindings.Add("Text", ds, "CLIENT.CLNAME")
            Rpt.xrIndustryType.DataBindings.Add("Text", ds, "CLIENT.INDU")
            Rpt.xrCity.DataBindings.Add("Text", ds, "CLIENT.CITY")
            Rpt.xrState.DataBindings.Add("Text", ds, "CLIENT.STATE")
            Rpt.xrPhone.DataBindings.Add("Text", ds, "CLIENT.PHONE1")
            Rpt.xrEmail.DataBindings.Add("Text", ds, "CLIENT.EMAIL1")

            ' The report header comes from the first reportheader row. FLAG 0 hides both header
            ' panels, 1 shows the fixed panel with IMGFIX, and 2 shows the custom panel with
            ' IMGCUSTOM and two title lines.
            If ds.Tables.Contains("Header") = True Then ds.Tables("Header").Clear()
            MyCon.FillDataset(ds, "select * from reportheader", "Header")

            If ds.Tables("Header").Rows.Count > 0 Then
                If ds.Tables("Header").Rows.Item(0).Item("FLAG") = 0 Then
                    Rpt.xrPanCustom.Visible = False
                    Rpt.XrPanFix.Visible = False
                Else
                    Dim Bytes As Byte()
                    Dim mStream As System.IO.MemoryStream
                    If ds.Tables("Header").Rows.Item(0).Item("FLAG") = 1 Then

                        Rpt.xrPanCustom.Visible = False
                        Rpt.XrPanFix.Visible = True

                        Bytes = ds.Tables("Header").Rows.Item(0).Item("IMGFIX")
                        mStream = New System.IO.MemoryStream(Bytes)

                        ' An empty byte array gives no picture instead of being passed to
                        ' Image.FromStream.
                        If Bytes.Length = 0 Then
                            Rpt.xrPicFix.Image = Nothing
                        Else
                            Rpt.xrPicFix.Image = Image.FromStream(mStream)
                        End If

                    ElseIf ds.Tables("Header").Rows.Item(0).Item("FLAG") = 2 Then

                        Rpt.xrPanCustom.Visible = True
                        Rpt.XrPanFix.Visible = False

                        Bytes = ds.Tables("Header").Rows.Item(0).Item("IMGCUSTOM")
                        mStream = New System.IO.MemoryStream(Bytes)
                        If Bytes.Length = 0 Then
                            Rpt.xrPicCustom.Image = Nothing
                        Else
                            Rpt.xrPicCustom.Image = Image.FromStream(mStream)
                        End If
                        Rpt.xrlblT1.Text = ds.Tables("Header").Rows.Item(0).Item("TITLE1")
                        Rpt.xrlblT2.Text = ds.Tables("Header").Rows.Item(0).Item("TITLE2")

                    End If
                End If
            End If

            ' Errors from the preview dialog are swallowed.
            Try
                Rpt.ShowPreviewDialog()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub viewClient_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewClient.DoubleClick

        ' EditOpen comes from the most recent viewClient_MouseUp, so only double-clicks on a row
        ' cell or row indicator open the editor.
        If EditOpen = True Then
            barEdit_ItemClick(Nothing, Nothing)
        End If

    End Sub

    Private Sub cmdReset_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdReset.ItemClick
        ' Reloads the client list and refreshes the detail panes for the row focused after the
        ' reload.
        ShowGridCntList()
        viewClient_FocusedRowChanged(Nothing, Nothing)
    End Sub

    Private Sub viewClient_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewClient.MouseUp
        Try
            Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            hi = New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            ' EditOpen is reset on every mouse-up and set to True only when the hit test names a
            ' row cell or row indicator.
            EditOpen = False
            hi = viewClient.CalcHitInfo(New Point(e.X, e.Y))
            If hi.HitTest.ToString = "RowCell" Or hi.HitTest.ToString = "RowIndicator" Then
                EditOpen = True

                If viewClient.RowCount < 0 Then Exit Sub
                If viewClient.IsFilterRow(viewClient.FocusedRowHandle) Or _
                viewClient.SelectedRowsCount = 0 Then
                    Exit Sub
                End If


                ' A click on a cell in the column captioned Email with a non-blank address opens
                ' the mail form for that address in a new tab.
                If viewClient.FocusedColumn.Caption = "Email" And Trim(viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "EMAIL1")) <> "" Then
                    Try

                        ' clcancont is False when the clicked address matches the global mail
                        ' value after trimming, and True otherwise.
                        If mail.Trim = Trim(viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "EMAIL1")) Then
                            clcancont = False
                        Else
                            clcancont = True
                        End If
                        Dim sndmail As New frmSendMail("cand", Trim(viewClient.GetRowCellValue(viewClient.FocusedRowHandle, "EMAIL1")))
                        Mainfrm.ShowControl(sndmail, "Simply Mail", Mainfrm.imgTabTitle.Images(5))
                    Catch ex As Exception
                    End Try
                End If
            Else
                EditOpen = False
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub hlmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles hlmail.Click

        ' DBNull and Nothing are checked before Trim is called on the value, which is late-bound.
        If IsDBNull(txtEmail.Properties.Value) OrElse txtEmail.Properties.Value Is Nothing Then Exit Sub
        If txtEmail.Properties.Value.Trim = "" Then Exit Sub

        Try

            ' Same clcancont rule as viewClient_MouseUp, applied to the address in the email
            ' field.
            If mail.Trim = txtEmail.Properties.Value.Trim Then
                clcancont = False
            Else
                clcancont = True
            End If
            Dim sndmail As New frmSendMail("cand", txtEmail.Properties.Value.Trim)
            Mainfrm.ShowControl(sndmail, "Simply Mail", Mainfrm.imgTabTitle.Images(5))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub viewClient_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewClient.Click

    End Sub

End Class
