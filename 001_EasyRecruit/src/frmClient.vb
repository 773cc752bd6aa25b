' Edits one client record along with three lists that belong to it: linked contacts, follow-up and
' work-done entries, and contracts signed by a contact. The constructor loads the stored client
' when it gets a nonzero code. It then binds the three grids to tables in the shared DataSet ds.
' Add and edit actions change only the grids, and the entry dialogs pass values back through the
' shared EduExpHashTable. On save, the client row is written first so that TClientCode holds the
' key. Contacts are then relinked, and follow-ups and contracts are deleted and re-inserted along
' with their appointment rows.
Imports System.Text.RegularExpressions
Imports FirebirdSql.Data.FirebirdClient
Public Class frmClient

    Dim ds1 As New DataSet
    ''' <summary>
    ''' Set to "Edit" when the constructor gets a nonzero code and to "Add" otherwise. Load reads it
    ''' to decide whether to pre-fill the default state and country.
    ''' </summary>
    Dim Mode As String
    ''' <summary>
    ''' Filled in Load with the TRNNO values of this client's stored follow-ups. It is sized with
    ''' ReDim to the row count, which gives one more slot than there are rows.
    ''' </summary>
    Dim trnno() As Int32
    Dim SaveFlag As Boolean
    ''' <summary>
    ''' Holds the client key as a string and is compared numerically elsewhere. It is "0" for a
    ''' client not yet stored, and SaveGeneralInfo replaces it with the new code after the first
    ''' insert. Every child save and lookup query concatenates it into its SQL.
    ''' </summary>
    Dim TClientCode As String
    ''' <summary>
    ''' Holds the tables "Fol", "Cont" and "Contact" behind the three grids. Each loader clears only
    ''' its own table before refilling it.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' One flag shared by all three grids. Each grid's MouseUp sets it to True only when the
    ''' pointer is over a row cell or row indicator. The double-click edit handlers and the
    ''' attachment click handler do nothing while it is False.
    ''' </summary>
    Private EditOpen As Boolean

    ''' <summary>
    ''' A cCode of 0 means a new client. The code is stored in TClientCode before
    ''' ShowGeneralTabDetails runs, because that query reads the field and not the parameter.
    ''' </summary>
    Public Sub New(Optional ByVal cCode As Double = 0)
        InitializeComponent()
        IntializeSecurity(Me)
        TClientCode = cCode
        If cCode <> 0 Then
            Mode = "Edit"
            ShowGeneralTabDetails()

        Else
            Mode = "Add"
            ' In Add mode the contract group starts disabled. ShowContact, called a few lines
            ' below, sets the final state from the contact row count anyway.
            grbContract.Enabled = False
        End If

        SetGridColors(viewContact)
        SetGridColors(viewContract)
        SetGridColors(viewFollowUp)
        ' The loaders build and caption the columns. Then GridPropery locks the views, so these
        ' calls must stay after SetGridColors and before GridPropery.
        FollowUpGrid(cCode)
        ContractGrid(cCode)
        ShowContact(cCode)
        GridPropery(viewContact)
        GridPropery(viewContract)
        GridPropery(viewFollowUp)
    End Sub

    ''' <summary>
    ''' Turns off column moving, filtering, grouping and sorting, and hides the group panel, filter
    ''' panel, indicator and detail buttons. Because the rows can't be re-sorted or filtered,
    ''' handles 0 to RowCount-1 follow load and add order, which is what the save loops walk.
    ''' </summary>
    Private Sub GridPropery(ByVal GView As DevExpress.XtraGrid.Views.Grid.GridView)
        GView.OptionsCustomization.AllowColumnMoving = False
        GView.OptionsCustomization.AllowFilter = False
        GView.OptionsCustomization.AllowGroup = False
        GView.OptionsCustomization.AllowSort = False
        GView.OptionsSelection.EnableAppearanceFocusedCell = False
        GView.OptionsView.ShowDetailButtons = False
        GView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        GView.OptionsView.ShowGroupPanel = False
        GView.OptionsView.ShowIndicator = False
    End Sub

#Region "Form Methods to Populate the Dtails on Opening"

    ''' <summary>
    ''' Fills the general tab from the CLIENT row. On Error sends failures to FinalExit. Error 13
    ''' (type mismatch, for example a NULL text column assigned to a TextBox) resumes at the next
    ''' line, so that field stays blank and loading goes on. Any other error shows its number and
    ''' description and leaves the method.
    ''' </summary>
    Private Sub ShowGeneralTabDetails()
        On Error GoTo FinalExit
        Dim Qry As String
        Dim drClient As FbDataReader

        Qry = "SELECT CLCODE,CLNAME,INDTYPCD,ADD1,ADD2,ADD3,CITY,STATE,COUNTRY,PINCODE,PHONE1,FAX,EMAIL1, " & _
              " WEBSITE FROM CLIENT WHERE (CLCODE = " & TClientCode & ")"
        drClient = MyCon.ExecuteReader(Qry)
        If drClient.Read Then
            txtCompany.Text = drClient("CLNAME")
            ' Industry, city, state and country are stored as codes. The display name comes from
            ' MiscMST by code, and the code is kept in Tag, which SaveGeneralInfo writes back
            ' through Val(Tag).
            If Not IsDBNull(drClient("INDTYPCD")) Then
                txtIndustryType.Text = MyCon.ExecuteScalar("Select Name From MiscMST where Code = " & Val(drClient("INDTYPCD")) & "")
                txtIndustryType.Tag = drClient("INDTYPCD")
            End If
            txtAdd1.Text = drClient("ADD1")
            txtAdd2.Text = drClient("ADD2")
            txtAdd3.Text = drClient("ADD3")
            If Not IsDBNull(drClient("CITY")) Then
                txtCity.Text = MyCon.ExecuteScalar("Select Name From MiscMST where Code = " & Val(drClient("CITY")) & "")
                txtCity.Tag = drClient("CITY")
            End If
            If Not IsDBNull(drClient("STATE")) Then
                txtState.Text = MyCon.ExecuteScalar("Select Name From MiscMST where Code = " & Val(drClient("STATE")) & "")
                txtState.Tag = drClient("STATE")
            End If
            If Not IsDBNull(drClient("COUNTRY")) Then
                txtCountry.Text = MyCon.ExecuteScalar("Select Name From MiscMST where Code = " & Val(drClient("COUNTRY")) & "")
                txtCountry.Tag = drClient("COUNTRY")
            End If
            txtPin.Text = Trim(drClient("PINCODE"))
            txtPhone.Text = drClient("PHONE1")
            txtFax.Text = drClient("FAX")
            txtEmail.Text = drClient("EMAIL1")
            txtWebSite.Text = drClient("WEBSITE")
        End If
        ' The reader is closed only on the normal path. The FinalExit path for errors other than
        ' 13 does not reach this line.
        drClient.Close()
        Exit Sub
FinalExit:
        If Err.Number = 13 Then
            Resume Next
        End If
        MyCon.InformationMessage(Err.Number & "  " & Err.Description)
    End Sub

    ''' <summary>
    ''' Loads this client's follow-up rows. FLAG stays in the table but is hidden: rows added
    ''' through barFollowup get 0 and rows from barWorkDone get 1. The flag then drives the row
    ''' colour and whether an appointment is created on save.
    ''' </summary>
    Private Sub FollowUpGrid(Optional ByVal tCode As Double = 0)
        Dim sql As String
        If ds.Tables.Contains("Fol") Then ds.Tables("Fol").Clear()
        sql = "SELECT FOLLUPDT, REMARK, FLAG ,TRNNO FROM CLIENT_FOLLOWUP where CLCODE = " & tCode & ""
        MyCon.FillDataset(ds, sql, "Fol")
        grdFollowUp.DataSource = ds.Tables("Fol")
        viewFollowUp.PopulateColumns()
        viewFollowUp.BestFitColumns()
        viewFollowUp.Columns("FOLLUPDT".ToUpper).Caption = "Follow Up Date"
        viewFollowUp.Columns("FOLLUPDT").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        viewFollowUp.Columns("FOLLUPDT").DisplayFormat.FormatString = DateFormat
        viewFollowUp.Columns("Remark".ToUpper).Caption = "Remark"
        ' TRNNO is hidden as well. SaveFollowUpDetail assigns fresh numbers on every save, so the
        ' loaded values are not written back.
        viewFollowUp.Columns("FLAG").VisibleIndex = -1
        ' Set after BestFitColumns, so this fixed width overrides the fitted width of the date
        ' column.
        viewFollowUp.Columns("FOLLUPDT").Width = 20
        viewFollowUp.Columns("TRNNO").VisibleIndex = -1
    End Sub

    ''' <summary>
    ''' The inner join on CONTRSIGN with CFLAG = 0 shows only contracts whose signing contact is
    ''' still linked. Because SaveContractDetail rewrites CLIENT_CONTRACT from the grid alone, a
    ''' contract left out here is not re-inserted on the next save.
    ''' </summary>
    Private Sub ContractGrid(Optional ByVal tCode As Double = -99999)
        Dim sql As String
        If ds.Tables.Contains("Cont") Then ds.Tables("Cont").Clear()
        sql = "SELECT CONM.CID,CONM.FNAME AS NAME,CM.TRNNO,CM.CONTRSTDT,CM.CONTRENDT,CM.REMARK,CM.ATTACHMENT,CM.ATTACHNM " & _
        " FROM CONTACTMASTER CONM INNER JOIN CLIENT_CONTRACT CM ON (CONM.CID = CM.CONTRSIGN) " & _
        " WHERE (CM.CLCODE = " & tCode & ") And CONM.CFLAG = 0"
        MyCon.FillDataset(ds, sql, "Cont")
        grdContract.DataSource = ds.Tables("Cont")
        viewContract.PopulateColumns()
        viewContract.BestFitColumns()
        viewContract.Columns("CID").VisibleIndex = -1
        viewContract.Columns("TRNNO").VisibleIndex = -1
        viewContract.Columns("NAME").Caption = "Signed By"
        viewContract.Columns("CONTRSTDT").Caption = "Contract Start Date"
        viewContract.Columns("CONTRSTDT").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        viewContract.Columns("CONTRSTDT").DisplayFormat.FormatString = DateFormat
        viewContract.Columns("CONTRENDT".ToUpper).Caption = " Contract End Date "
        viewContract.Columns("CONTRENDT").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        viewContract.Columns("CONTRENDT").DisplayFormat.FormatString = DateFormat
        viewContract.Columns("REMARK").Caption = "Remark"
        viewContract.Columns("ATTACHNM").Caption = "Attachment"
        ' The attachment name is shown through the lblHL editor and made editable so that clicks
        ' reach the cell. viewContract_Click opens the file. The hidden ATTACHMENT column keeps
        ' the binary content for the save.
        viewContract.Columns("ATTACHNM").ColumnEdit = lblHL
        viewContract.Columns("ATTACHNM").Width = 50
        viewContract.Columns("ATTACHNM").OptionsColumn.AllowEdit = True
        viewContract.Columns("NAME").Width = 50
        viewContract.Columns("CONTRSTDT").Width = 30
        viewContract.Columns("CONTRENDT").Width = 30
        viewContract.Columns("ATTACHMENT").VisibleIndex = -1
    End Sub

#End Region

#Region "Contact information "

    ''' <summary>
    ''' Opens the address book inside a dialog. Afterwards it reads QueryString, which is reset
    ''' before the dialog opens, as a comma-separated list of contact IDs. A blank value means
    ''' nothing was chosen.
    ''' </summary>
    Private Sub cmdContactAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContactAdd.Click
        Try
            Dim frmDE As New FrmDialogForm
            Dim tmpEmail As frmEmailAddressBook
            Dim drContact As FbDataReader
            Dim i As Integer
            Dim j As Int16
            Dim Cont() As String
            Dim BoolContChk As Boolean
            Dim sql As String
            Dim AL As ArrayList
            QueryString = CInt(0)
            tmpEmail = New frmEmailAddressBook("tCompany")
            frmDE.MainPnl.Controls.Add(tmpEmail)
            frmDE.Text = "Address Book"
            frmDE.Width = tmpEmail.Width + 5
            frmDE.Height = tmpEmail.Height + 5
            tmpEmail.Dock = DockStyle.Fill
            frmDE.ShowDialog(Mainfrm)
            If Trim(QueryString) = "" Then Exit Sub

            ' Clears any column filter so that RowCount and the row handles cover every contact
            ' row in the duplicate check below.
            For i = 0 To viewContact.Columns.Count - 1
                viewContact.Columns(i).FilterInfo = DevExpress.XtraGrid.Columns.ColumnFilterInfo.Empty
            Next
            ' Example: "12,15,,20" with contact 12 already in the grid gives the parts 12, 15,
            ' blank and 20. The blank part is skipped, 12 is found in the grid, and only 15 and 20
            ' go into AL to be loaded.
            Cont = Split(QueryString, ",", -1, CompareMethod.Text)
            AL = New ArrayList
            For i = 0 To Cont.Length - 1
                If Not IsNothing(Cont(i)) Then
                    If Trim(Cont(i)) <> "" Then
                        BoolContChk = False
                        For j = 0 To viewContact.RowCount - 1
                            ' Val on both sides makes a text ID and a numeric cell compare as
                            ' numbers, so " 12" matches 12.
                            If Val(viewContact.GetRowCellValue(j, "CID")) = Val(Cont(i)) Then
                                BoolContChk = True
                                Exit For
                            End If
                        Next
                        If Not BoolContChk Then
                            AL.Add(Cont(i))
                        End If
                    End If
                End If
            Next
            For i = 0 To AL.Count - 1
                sql = "SELECT CID,FNAME,LNAME,DNAME,EMAIL,CONTACTNO,MOBILE FROM CONTACTMASTER Where CID = " & AL(i) & ""
                drContact = MyCon.ExecuteReader(sql)
                If drContact.Read Then

                    ' AddNewRow focuses the new row, so FocusedRowHandle on the following lines
                    ' addresses it. An ID with no CONTACTMASTER row adds nothing.
                    viewContact.AddNewRow()
                    viewContact.SetRowCellValue(viewContact.FocusedRowHandle, "CID", drContact("CID"))
                    viewContact.SetRowCellValue(viewContact.FocusedRowHandle, "FNAME", drContact("FNAME"))
                    viewContact.SetRowCellValue(viewContact.FocusedRowHandle, "LNAME", drContact("LNAME"))
                    viewContact.SetRowCellValue(viewContact.FocusedRowHandle, "DNAME", drContact("DNAME"))
                    viewContact.SetRowCellValue(viewContact.FocusedRowHandle, "EMAIL", drContact("EMAIL"))
                    viewContact.SetRowCellValue(viewContact.FocusedRowHandle, "CONTACTNO", drContact("CONTACTNO"))
                    viewContact.SetRowCellValue(viewContact.FocusedRowHandle, "MOBILE", drContact("MOBILE"))
                End If
                drContact.Close()
            Next
            ' Only the grid changes here. The link to this client is written by SaveContact on
            ' save, and ChangeInContacts is a flag defined outside this file.
            ChangeInContacts = True
            grdContact.Refresh()
            viewContact.RefreshData()
            viewContact.Focus()
        Catch ex As Exception
            ' Any exception only hides the wait dialog. Contacts added before the failure stay in
            ' the grid.
            MyCon.WaitDlg(DifferentDatabase.sWaitDlgStatus.Hide, "Loding...", "Wait")
        End Try
    End Sub

    ''' <summary>
    ''' A code of 0 is replaced by -9999 so that a new client lists no contacts. SaveContact parks
    ''' released contacts at REFID 0, so querying REFID = 0 would list every released contact.
    ''' </summary>
    Private Sub ShowContact(Optional ByVal tmpRefID As Double = 0)
        Dim sql As String
        If ds.Tables.Contains("Contact") Then ds.Tables("Contact").Clear()
        sql = "SELECT CID,FNAME,LNAME,DNAME,EMAIL,CONTACTNO,MOBILE FROM CONTACTMASTER Where REFID = " & IIf(tmpRefID = 0, -9999, tmpRefID) & "  AND CFLAG = 0 "
        MyCon.FillDataset(ds, sql, "Contact")
        grdContact.DataSource = ds.Tables("Contact")
        viewContact.PopulateColumns(ds.Tables("Contact"))
        viewContact.Columns("CID").VisibleIndex = -1
        viewContact.Columns("DNAME").VisibleIndex = -1
        viewContact.Columns("FNAME").Caption = "Name"
        viewContact.Columns("LNAME").Caption = "Job Title"
        viewContact.Columns("DNAME").Caption = "Department"
        viewContact.Columns("EMAIL").Caption = "Email"
        viewContact.Columns("CONTACTNO").Caption = "Phone"
        viewContact.Columns("MOBILE").Caption = "Mobile"
        ' The contract group is enabled only when the client had at least one linked contact at
        ' this point. Adding contacts later in this form does not re-run this check.
        If viewContact.RowCount > 0 Then
            grbContract.Enabled = True
        Else
            grbContract.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Removes the focused contact from the grid only. Deletion is refused with message A118 when
    ''' the contact is the CONTACTID of a vacancy with DFLAG = 1, or signs a contract of a client
    ''' with DFLAG = 1. The database link is dropped later, when SaveContact releases every contact
    ''' missing from the grid.
    ''' </summary>
    Private Sub cmdContactDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContactDelete.Click
        If viewContact.RowCount = 0 Or (viewContact.IsFilterRow((viewContact.FocusedRowHandle))) Then Exit Sub
        Dim sql As String
        sql = "SELECT COUNT(CM.CID) AS ID1 FROM VACANCY MST " & _
              "INNER JOIN CONTACTMASTER CM ON MST.CONTACTID = CM.CID " & _
              " WHERE (CM.CID = " & viewContact.GetRowCellValue(viewContact.FocusedRowHandle, "CID") & ") AND (MST.DFLAG = 1)"
        If MyCon.ExecuteScalar(sql) <> 0 Then
            MyCon.InformationMessage(Message("A118"))
            Exit Sub
        End If

        sql = "SELECT COUNT(CMS.CLCODE) AS Tot FROM CONTACTMASTER CNTM " & _
                "INNER JOIN CLIENT_CONTRACT CMS ON CNTM.CID = CMS.CONTRSIGN INNER JOIN " & _
                " CLIENT CM ON CMS.CLCODE = CM.CLCODE WHERE (CNTM.CID = " & Val(viewContact.GetRowCellValue(viewContact.FocusedRowHandle, "CID")) & ") AND (CM.DFLAG = 1)"

        If MyCon.ExecuteScalar(sql) <> 0 Then
            MyCon.InformationMessage(Message("A118"))
            Exit Sub
        End If

        If MyCon.InformationMessage(Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo) = DialogResult.Yes Then
            ' DoEvents lets the closed confirmation box repaint away before the row is removed.
            System.Windows.Forms.Application.DoEvents()
            viewContact.DeleteRow(viewContact.FocusedRowHandle)
            ChangeInContacts = True
            grdContact.Refresh()
            viewContact.RefreshData()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Backspace (character code 8) clears both the name and the Tag code, so a later save writes 0
    ''' for the city. Any other key opens the ShowQuick lookup for category "STCT" and passes it the
    ''' typed character.
    ''' </summary>
    Private Sub txtCity_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCity.KeyPress
        If Asc(e.KeyChar) = 8 Then
            txtCity.Text = ""
            txtCity.Tag = 0
            Exit Sub
        End If
        ' SaveGeneralInfo checks only Text for blanks and writes Tag, so both must be set by the
        ' lookup for the save to store the right code.
        ShowQuick(ParentForm, txtCity, Message("City"), "City", "Code", True, "STCT", e.KeyChar)
    End Sub

    Private Sub txtCity_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCity.DoubleClick
        ' Double-click opens the same lookup without a starting character.
        ShowQuick(ParentForm, txtCity, Message("City"), "City", "Code", True, "STCT")
    End Sub

    ''' <summary>
    ''' Same pattern as the city box, for lookup category "STAT", which is also the CatCode Load
    ''' uses to pick the default state.
    ''' </summary>
    Private Sub txtState_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtState.KeyPress
        If Asc(e.KeyChar) = 8 Then
            txtState.Text = ""
            txtState.Tag = 0
            Exit Sub
        End If
        ShowQuick(ParentForm, txtState, Message("State"), "State/County", "Code", True, "STAT", e.KeyChar)
    End Sub

    Private Sub txtState_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtState.DoubleClick
        ShowQuick(ParentForm, txtState, Message("State"), "State/County", "Code", True, "STAT")
    End Sub

    ''' <summary>
    ''' Same pattern for category "COUN", which is also the CatCode Load uses to pick the default
    ''' country.
    ''' </summary>
    Private Sub txtCountry_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCountry.KeyPress
        If Asc(e.KeyChar) = 8 Then
            txtCountry.Text = ""
            txtCountry.Tag = 0
            Exit Sub
        End If
        ShowQuick(ParentForm, txtCountry, Message("Country"), "Country", "Code", True, "COUN", e.KeyChar)
    End Sub

    Private Sub txtCountry_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCountry.DoubleClick
        ShowQuick(ParentForm, txtCountry, Message("Country"), "Country", "Code", True, "COUN")
    End Sub

    ''' <summary>
    ''' Same pattern for the industry type, with lookup category "INDU".
    ''' </summary>
    Private Sub txtIndustryType_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIndustryType.KeyPress
        If Asc(e.KeyChar) = 8 Then
            txtIndustryType.Text = ""
            txtIndustryType.Tag = 0
            Exit Sub
        End If
        ShowQuick(ParentForm, txtIndustryType, Message("Indu"), "Industry Type", "Code", True, "INDU", e.KeyChar)
    End Sub

    Private Sub txtIndustryType_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIndustryType.DoubleClick
        ShowQuick(ParentForm, txtIndustryType, Message("Indu"), "Industry Type", "Code", True, "INDU")
    End Sub

#Region "Save Detail "

    ''' <summary>
    ''' Checks the fields in this order: client name, industry, first address line, city, state,
    ''' country, and then email format only when an email is given. The first failure shows its
    ''' message, switches to the first tab, focuses the field and returns False. After the checks it
    ''' inserts or updates the CLIENT row.
    ''' </summary>
    Private Function SaveGeneralInfo() As Boolean
        Try
            Dim sql As String
            SaveGeneralInfo = False
            If Trim(txtCompany.Text) = "" Then
                MyCon.InformationMessage(Message("A104") & " client name.")
                XtraTabControl1.SelectedTabPageIndex = 0
                txtCompany.Focus()
                Exit Function
            End If
            If Trim(txtIndustryType.Text) = "" Then
                MyCon.InformationMessage(Message("A58"))
                XtraTabControl1.SelectedTabPageIndex = 0
                txtIndustryType.Focus()
                Exit Function
            End If
            If Trim(txtAdd1.Text) = "" Then
                MyCon.InformationMessage(Message("A19"))
                XtraTabControl1.SelectedTabPageIndex = 0
                txtAdd1.Focus()
                Exit Function
            End If
            If Trim(txtCity.Text) = "" Then
                MyCon.InformationMessage(Message("A98"))
                XtraTabControl1.SelectedTabPageIndex = 0
                txtCity.Focus()
                Exit Function
            End If
            If Trim(txtState.Text) = "" Then
                MyCon.InformationMessage(Message("A20"))
                XtraTabControl1.SelectedTabPageIndex = 0
                txtState.Focus()
                Exit Function
            End If
            If Trim(txtCountry.Text) = "" Then
                MyCon.InformationMessage(Message("A21"))
                XtraTabControl1.SelectedTabPageIndex = 0
                txtCountry.Focus()
                Exit Function
            End If

            If Trim(txtEmail.Text) = "" Then
            Else
                If Not Regex.Match(Trim(txtEmail.Text), "^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$").Success Then
                    MyCon.InformationMessage(Message("A9"))
                    XtraTabControl1.SelectedTabPageIndex = 0
                    txtEmail.Focus()
                    Exit Function
                End If
            End If

            ' The duplicate check is case-insensitive because both sides are upper-cased. It
            ' excludes this client's own code and counts only rows with DFLAG = 1. For a new
            ' client Val("0") is 0, so every stored client is compared.
            sql = "Select COUNT(CLCODE) From CLIENT Where UPPER(CLNAME) = @CLNAME AND CLCODE <> " & Val(TClientCode) & " and dflag=1 "
            Dim cmdCheck As New FbCommand(sql, MyCon.mConnection)
            cmdCheck.Parameters.Add("@CLNAME", FbDbType.VarChar).Value = txtCompany.Text.ToUpper
            If CInt(cmdCheck.ExecuteScalar()) > 0 Then
                MyCon.InformationMessage(Message("A103"))
                txtCompany.Focus()
                Exit Function
            End If

            Dim SQLInsByPass As String
            Dim NewCode As String = TClientCode
            ' A code of 0 means the client is not stored yet. Once the insert succeeds, a second save on the
            ' same screen takes the UPDATE branch. ENTRYDT is written only on insert.
            If TClientCode = 0 Then
                ' The new key comes from GetMaximumFromDatabase on CLCODE and is placed verbatim
                ' into the INSERT.
                NewCode = MyCon.GetMaximumFromDatabase("CLIENT", "ClCODE")
                SQLInsByPass = "INSERT INTO CLIENT (CLCODE,CLNAME,INDTYPCD,ADD1,ADD2,ADD3,CITY,STATE,COUNTRY,PINCODE,PHONE1, " & _
                " FAX,EMAIL1,WEBSITE,ENTRYDT,DFLAG) VALUES (" & _
                NewCode & ",@CLNAME," & Val(txtIndustryType.Tag) & ", " & _
                " @ADD1,@ADD2,@ADD3," & Val(txtCity.Tag) & ",  " & _
                Val(txtState.Tag) & "," & Val(txtCountry.Tag) & ",@PINCODE," & _
                "@PHONE1, " & _
                " @FAX,@EMAIL1,@WEBSITE,'" & Format(Now.Date, "yyyy/MM/dd") & "',1)"
            Else
                SQLInsByPass = "UPDATE CLIENT SET " & _
                "CLNAME = @CLNAME,INDTYPCD = " & Val(txtIndustryType.Tag) & ", " & _
                " ADD1 = @ADD1,ADD2 = @ADD2,ADD3 = @ADD3," & _
                " CITY = " & Val(txtCity.Tag) & ", STATE = " & Val(txtState.Tag) & ", COUNTRY = " & Val(txtCountry.Tag) & ", " & _
                " PINCODE = @PINCODE, PHONE1 = @PHONE1, FAX = @FAX," & _
                " EMAIL1 = @EMAIL1, WEBSITE = @WEBSITE " & _
                " WHERE (CLCODE = " & TClientCode & " )"
            End If
            ' Both the INSERT and the UPDATE use the same parameter names, so one parameter list
            ' serves either statement.
            Dim cmdClient As New FbCommand(SQLInsByPass, MyCon.mConnection)
            cmdClient.Parameters.Add("@CLNAME", FbDbType.VarChar).Value = txtCompany.Text
            cmdClient.Parameters.Add("@ADD1", FbDbType.VarChar).Value = txtAdd1.Text
            cmdClient.Parameters.Add("@ADD2", FbDbType.VarChar).Value = txtAdd2.Text
            cmdClient.Parameters.Add("@ADD3", FbDbType.VarChar).Value = txtAdd3.Text
            cmdClient.Parameters.Add("@PINCODE", FbDbType.VarChar).Value = txtPin.Text
            cmdClient.Parameters.Add("@PHONE1", FbDbType.VarChar).Value = txtPhone.Text
            cmdClient.Parameters.Add("@FAX", FbDbType.VarChar).Value = txtFax.Text
            cmdClient.Parameters.Add("@EMAIL1", FbDbType.VarChar).Value = txtEmail.Text
            cmdClient.Parameters.Add("@WEBSITE", FbDbType.VarChar).Value = txtWebSite.Text
            cmdClient.ExecuteNonQuery()
            ' From here on TClientCode holds the stored key. The child saves key their rows on it,
            ' and a second save on this form takes the UPDATE branch.
            TClientCode = NewCode
            EduExpHashTable.Clear()
            ' The stored client code is left in the shared EduExpHashTable under "CODE" once the
            ' save succeeds.
            EduExpHashTable.Add("CODE", TClientCode)
            SaveGeneralInfo = True
        Catch ex As Exception
            ' Any database error is shown here, and the function returns the False set at the top.
            MyCon.InformationMessage(ex.Message)
        End Try
    End Function

#End Region

#Region "General Tab Methods"

#Region "Form Buttons Events"

    ''' <summary>
    ''' SaveGeneralInfo must run first. For a new client it assigns TClientCode, which the contact,
    ''' follow-up and contract saves all key on. The contact and follow-up saves show their own
    ''' errors and do not throw, so the dialog still closes with OK after one of them fails. A failed
    ''' contract save throws, and the dialog stays open.
    ''' </summary>
    Private Sub cmdGenSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenSave.Click
        Try
            If SaveGeneralInfo() Then
                SaveContact()
                SaveFollowUpDetail()
                SaveContractDetail()
                ChangeInClient = True
                ' Setting DialogResult on the hosting form closes it with OK. ChangeInClient is a
                ' flag defined outside this file.
                ParentForm.DialogResult = DialogResult.OK
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message)
        Finally
            ' Runs whether or not the save succeeded.
            optimizeMemory()
        End Try
    End Sub

#End Region

#End Region

#Region "Followup information methods"

    ''' <summary>
    ''' Replaces this client's follow-ups with the grid contents. It first deletes the appointments
    ''' with FLOWSTATUS 2 for this client key and all CLIENT_FOLLOWUP rows, then inserts one row per
    ''' grid row. These statements are not in a transaction: an error shows a message and ends the
    ''' loop, so rows written before it stay.
    ''' </summary>
    Private Sub SaveFollowUpDetail()
        Try
            Dim i As Integer
            Dim sql As String
            Dim TransNo As Integer
            Dim cmdFollowUp As FbCommand
            grdFollowUp.Refresh()
            viewFollowUp.RefreshData()
            sql = "DELETE From APPOINTMENTS Where FLOWSTATUS =2 And FKKEY = " & TClientCode & "  "
            MyCon.ExecuteNonQuery(sql)

            sql = "DELETE FROM CLIENT_FOLLOWUP WHERE (CLCODE = " & TClientCode & ")"
            MyCon.ExecuteNonQuery(sql)
            With viewFollowUp
                For i = 0 To .RowCount - 1
                    ' The TRNNO is fetched again for each row, so every insert must be written
                    ' before the next number is read.
                    TransNo = CInt(MyCon.GetMaximumFromDatabase("CLIENT_FOLLOWUP", "TRNNO"))
                    ' The date goes in as a 'yyyy/MM/dd' literal and the flag as a quoted value.
                    ' Only the remark is bound as a parameter.
                    sql = "INSERT INTO CLIENT_FOLLOWUP (CLCODE,FOLLUPDT,REMARK,FLAG,TRNNO) VALUES (" & _
                            TClientCode & ",  '" & Format(viewFollowUp.GetRowCellValue(i, "FOLLUPDT"), "yyyy/MM/dd") & "'," & _
                            "@REMARK,  '" & viewFollowUp.GetRowCellValue(i, "FLAG") & "'," & _
                            TransNo & ")"
                    cmdFollowUp = New FbCommand(sql, MyCon.mConnection)
                    cmdFollowUp.Parameters.Add("@REMARK", FbDbType.VarChar).Value = viewFollowUp.GetRowCellValue(i, "REMARK")
                    cmdFollowUp.ExecuteNonQuery()

                    ' Only follow-up rows (FLAG 0) get a calendar entry, while work-done rows
                    ' (FLAG 1) get none. A follow-up dated D gets start and end both set to D at
                    ' 09:00:00.
                    If viewFollowUp.GetRowCellValue(i, "FLAG") = 0 Then
                        Dim ApStart As DateTime
                        ApStart = Format(viewFollowUp.GetRowCellValue(i, "FOLLUPDT"), "yyyy/MM/dd") & " 09:00:00"
                        ' FLOWSTATUS 2 with FKKEY set to the client code marks these as client
                        ' follow-up appointments. That pair is what the DELETE at the top of this
                        ' method removes on the next save.
                        sql = "Insert into APPOINTMENTS" & _
                                " (ID,RESOURCEID,STATUS,SUBJECT,DESCRIPTION,LABEL,STARTTIME, " & _
                                " ENDTIME,LOCATION,ALLDAY,FLOWSTATUS,FKKEY)  Values (" & _
                                MyCon.GetMaximumFromDatabase("APPOINTMENTS", "ID") & ",  " & _
                                MyCon.GetMaximumFromDatabase("APPOINTMENTS", "RESOURCEID") & _
                                ",2,  'Phone Call : Client Followup'," & _
                                "@DESCRIPTION,0,  '" & _
                                Format(ApStart, "yyyy/MM/dd HH:mm:ss") & "','" & _
                                Format(ApStart, "yyyy/MM/dd HH:mm:ss") & "','',1,2," & _
                                TClientCode & ")"
                        cmdFollowUp = New FbCommand(sql, MyCon.mConnection)
                        cmdFollowUp.Parameters.Add("@DESCRIPTION", FbDbType.VarChar).Value = viewFollowUp.GetRowCellValue(i, "REMARK")
                        cmdFollowUp.ExecuteNonQuery()
                    End If
                Next
            End With
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Contact  information"

    ''' <summary>
    ''' Replaces this client's contracts with the grid contents and adds one reminder appointment
    ''' per contract, all inside MyCon's transaction. On any error it rolls back and rethrows, so
    ''' cmdGenSave_Click shows the error.
    ''' </summary>
    Private Sub SaveContractDetail()
        Try
            Dim i As Integer
            Dim sql As String
            Dim TransNo As Integer
            Dim cmdContract As FbCommand
            grdContract.Refresh()
            viewContract.RefreshData()
            ' FLOWSTATUS 3 marks contract appointments, keeping them apart from the follow-up
            ' appointments (FLOWSTATUS 2) for the same client key.
            sql = "DELETE From APPOINTMENTS Where FLOWSTATUS = 3 And FKKEY =  " & TClientCode & " "
            ' The deletes and the inserts go in one transaction, so a failed insert keeps the
            ' stored contracts.
            MyCon.BeginTran()
            MyCon.ExecuteNonQuery(sql)

            sql = "DELETE FROM CLIENT_CONTRACT WHERE (CLCODE = " & TClientCode & ")"
            MyCon.ExecuteNonQuery(sql)
            With viewContract
                For i = 0 To .RowCount - 1
                    TransNo = CInt(MyCon.GetMaximumFromDatabase("CLIENT_CONTRACT", "TRNNO"))
                    sql = "INSERT INTO CLIENT_CONTRACT (CLCODE,CONTRSIGN,CONTRSTDT,CONTRENDT,REMARK,TRNNO,ATTACHMENT,ATTACHNM) VALUES (" & _
                            TClientCode & "," & viewContract.GetRowCellValue(i, "CID") & ",  '" & Format(viewContract.GetRowCellValue(i, "CONTRSTDT"), "yyyy/MM/dd") & "'," & _
                            "'" & Format(viewContract.GetRowCellValue(i, "CONTRENDT"), "yyyy/MM/dd") & "',  @REMARK," & _
                            TransNo & ", @blob_field,@ATTACHNM)"

                    ' Passing MyCon.mytran enlists the insert in the open transaction. The DELETEs
                    ' above go through MyCon.ExecuteNonQuery after BeginTran.
                    cmdContract = New FbCommand(sql, MyCon.mConnection, MyCon.mytran)
                    cmdContract.Parameters.Add("@REMARK", FbDbType.VarChar).Value = viewContract.GetRowCellValue(i, "REMARK")
                    ' The attachment bytes and name are copied from the hidden grid columns, so an
                    ' edited contract keeps its file without reloading it.
                    cmdContract.Parameters.Add("@blob_field", FbDbType.Binary).Value = viewContract.GetRowCellValue(i, "ATTACHMENT")
                    cmdContract.Parameters.Add("@ATTACHNM", FbDbType.VarChar).Value = viewContract.GetRowCellValue(i, "ATTACHNM")
                    cmdContract.ExecuteNonQuery()

                    '*************INSERT INTO APPOINTMENTSTABLE'
                    Dim ApStart, ApEnd As DateTime
                    Dim ReminderInfo As String
                    ' The appointment starts and ends three days before the contract end date, at
                    ' 09:00:00. A contract ending on day E gets an entry on E minus 3 at 09:00.
                    ApStart = Format(DateAdd(DateInterval.Day, -3, viewContract.GetRowCellValue(i, "CONTRENDT")), "yyyy/MM/dd") & " 09:00:00"
                    ApEnd = Format(DateAdd(DateInterval.Day, -3, viewContract.GetRowCellValue(i, "CONTRENDT")), "yyyy/MM/dd") & " 09:00:00"
                    ' The reminder is an XML fragment. Its AlertTime uses month-day-year order
                    ' with 09:00:00 appended, and TimeBeforeStart is 00:30:00. It is stored
                    ' between quotes with one space on each side.
                    ReminderInfo = "<Reminder AlertTime=""" & Format(ApStart, "MM-dd-yyyy ") & " 09:00:00" & """" & " TimeBeforeStart=" & """" & "00:30:00" & """" & " />"
                    sql = "Insert into APPOINTMENTS" & _
                        " (ID,RESOURCEID,STATUS,SUBJECT,DESCRIPTION,LABEL,STARTTIME, " & _
                        " ENDTIME,LOCATION,REMINDERINFO,ALLDAY,FLOWSTATUS,FKKEY)  Values (" & _
                        MyCon.GetMaximumFromDatabase("APPOINTMENTS", "ID") & ",  " & _
                        MyCon.GetMaximumFromDatabase("APPOINTMENTS", "RESOURCEID") & _
                        ",2,  'Phone Call : Contract Followup'," & _
                        "@DESCRIPTION,0,  '" & _
                        Format(ApStart, "yyyy-MM-dd HH:mm:ss") & "','" & _
                        Format(ApEnd, "yyyy-MM-dd HH:mm:ss") & _
                         "','',' " & ReminderInfo & " ',1,3," & _
                        TClientCode & ")"
                    cmdContract = New FbCommand(sql, MyCon.mConnection, MyCon.mytran)
                    cmdContract.Parameters.Add("@DESCRIPTION", FbDbType.VarChar).Value = viewContract.GetRowCellValue(i, "REMARK")
                    cmdContract.ExecuteNonQuery()

                Next
            End With
            ' Committed only after every contract and its appointment are inserted.
            MyCon.CommitTran()
        Catch ex As Exception
            MyCon.RollbackTran()
            Throw
        End Try
    End Sub

#End Region

#Region "New Events"

    ''' <summary>
    ''' Reads this client's follow-up TRNNO values into trnno, wires Enter and Esc to save and
    ''' close, and in Add mode fills in default state and country.
    ''' </summary>
    Private Sub frmClient_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optimizeMemory()
        Dim sql As String
        Dim dr As FbDataReader
        Dim i As Int16
        sql = "SELECT count(TRNNO) FROM CLIENT_FOLLOWUP where CLCODE = " & TClientCode & ""
        i = MyCon.ExecuteScalar(sql)
        ' Example: with 3 stored follow-ups, ReDim trnno(3) makes slots 0 to 3, and the loop fills
        ' slots 0 to 2.
        ReDim trnno(i)
        sql = "SELECT TRNNO FROM CLIENT_FOLLOWUP where CLCODE = " & TClientCode & ""
        dr = MyCon.ExecuteReader(sql)
        i = 0
        Do While dr.Read
            trnno(i) = dr("trnno")
            i += 1
        Loop
        dr.Close()

        ' Enter on the hosting form triggers cmdGenSave, and Esc triggers cmdGenClose.
        ParentForm.AcceptButton = cmdGenSave
        ParentForm.CancelButton = cmdGenClose
        XtraTabControl1.SelectedTabPageIndex = 0
        If Mode = "Add" Then
            ' The default is the first MISCMST row returned in each category with DFLAG = 1 and
            ' FLAG = 1. With no ORDER BY, the database decides which row comes first. If no row
            ' matches, the field stays blank and must be chosen before saving.
            dr = MyCon.ExecuteReader("Select Code,Name From MISCMST Where CatCode = 'STAT' And DFLAG = 1 AND FLAG = 1 ")
            If dr.Read Then
                txtState.Text = dr("Name".ToUpper)
                txtState.Tag = dr("Code".ToUpper)

            End If
            dr.Close()
            dr = MyCon.ExecuteReader("Select Code,Name From MISCMST Where CatCode = 'COUN' And DFLAG = 1 AND FLAG = 1 ")
            If dr.Read Then
                txtCountry.Text = dr("Name".ToUpper)
                txtCountry.Tag = dr("Code".ToUpper)

            End If
            dr.Close()
        End If
        XtraTabControl1.SelectedTabPageIndex = 0
        txtCompany.Focus()
    End Sub

    ''' <summary>
    ''' The Follow Up or Work Done menu opens on left mouse-up at the cursor position. The Click
    ''' handler for this button is empty.
    ''' </summary>
    Private Sub cmdFolAdd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdFolAdd.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PopupMenu1.ShowPopup(MousePosition)
        End If
    End Sub

    ''' <summary>
    ''' Opens the entry dialog in "FollowUp" mode. An empty EduExpHashTable afterwards is treated as
    ''' cancel. Otherwise a new row gets the returned date and remark and FLAG 0, so it is coloured
    ''' as a follow-up and gets an appointment on save.
    ''' </summary>
    Private Sub barFollowup_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barFollowup.ItemClick
        Dim FollowUpEntry As New frmFollowUpContractEntry("FollowUp")
        FollowUpEntry.Text = "Add - Follow Up"
        FollowUpEntry.ShowDialog(ParentForm)
        If EduExpHashTable.Count = 0 Then Exit Sub
        viewFollowUp.AddNewRow()
        viewFollowUp.SetRowCellValue(viewFollowUp.FocusedRowHandle, "FOLLUPDT", EduExpHashTable("FOLLUPDT"))
        viewFollowUp.SetRowCellValue(viewFollowUp.FocusedRowHandle, "REMARK", EduExpHashTable("REMARK"))
        viewFollowUp.SetRowCellValue(viewFollowUp.FocusedRowHandle, "FLAG", 0)
        grdFollowUp.Refresh()
        viewFollowUp.RefreshData()
        viewFollowUp.Focus()
    End Sub

    ''' <summary>
    ''' Same as barFollowup_ItemClick, but in "WorkDone" mode with FLAG 1, so the row gets no
    ''' appointment on save.
    ''' </summary>
    Private Sub barWorkDone_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barWorkDone.ItemClick
        Dim FollowUpEntry As New frmFollowUpContractEntry("WorkDone")
        FollowUpEntry.Text = "Add - Work Done"
        FollowUpEntry.ShowDialog(ParentForm)
        If EduExpHashTable.Count = 0 Then Exit Sub
        viewFollowUp.AddNewRow()
        viewFollowUp.SetRowCellValue(viewFollowUp.FocusedRowHandle, "FOLLUPDT", EduExpHashTable("FOLLUPDT"))
        viewFollowUp.SetRowCellValue(viewFollowUp.FocusedRowHandle, "REMARK", EduExpHashTable("REMARK"))
        viewFollowUp.SetRowCellValue(viewFollowUp.FocusedRowHandle, "FLAG", 1)
        grdFollowUp.Refresh()
        viewFollowUp.RefreshData()
        viewFollowUp.Focus()
    End Sub

    ''' <summary>
    ''' Preloads EduExpHashTable with the focused row's date and remark, opens the dialog in
    ''' "FWEdit" mode, and writes the returned values back. FLAG is not changed, so the row keeps
    ''' its kind and only the window title depends on it.
    ''' </summary>
    Private Sub cmdFolEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFolEdit.Click
        If viewFollowUp.RowCount < 0 Or viewFollowUp.SelectedRowsCount <= 0 Or viewFollowUp.FocusedRowHandle < 0 Then Exit Sub
        Dim FollowUpEntry As New frmFollowUpContractEntry("FWEdit")
        FollowUpEntry.Text = IIf(viewFollowUp.GetRowCellValue(viewFollowUp.FocusedRowHandle, "FLAG") = 0, "Edit - Follow Up", "Edit - Work Done")
        EduExpHashTable.Clear()
        EduExpHashTable.Add("FOLLUPDT", viewFollowUp.GetRowCellValue(viewFollowUp.FocusedRowHandle, "FOLLUPDT"))
        EduExpHashTable.Add("REMARK", viewFollowUp.GetRowCellValue(viewFollowUp.FocusedRowHandle, "REMARK"))
        FollowUpEntry.ShowDialog(ParentForm)
        If EduExpHashTable.Count = 0 Then Exit Sub
        viewFollowUp.SetRowCellValue(viewFollowUp.FocusedRowHandle, "FOLLUPDT", EduExpHashTable("FOLLUPDT"))
        viewFollowUp.SetRowCellValue(viewFollowUp.FocusedRowHandle, "REMARK", EduExpHashTable("REMARK"))
        grdFollowUp.Refresh()
        viewFollowUp.RefreshData()
    End Sub

    ''' <summary>
    ''' Deletes the row from the grid only. The database follows on save, when SaveFollowUpDetail
    ''' rewrites all rows from the grid.
    ''' </summary>
    Private Sub cmdFolDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFolDelete.Click
        If viewFollowUp.RowCount = 0 Or viewFollowUp.IsFilterRow((viewFollowUp.FocusedRowHandle)) Or viewFollowUp.SelectedRowsCount = 0 Then Exit Sub
        If MyCon.InformationMessage(Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo) = DialogResult.Yes Then
            viewFollowUp.DeleteRow(viewFollowUp.FocusedRowHandle)
            grdFollowUp.Refresh()
            viewFollowUp.RefreshData()
        End If
    End Sub

    Private Sub cmdGenClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenClose.Click
        ' Closes without saving. Every grid change so far is held only in ds and is lost.
        ParentForm.Close()
    End Sub

    ''' <summary>
    ''' Passes TClientCode, which is "0" for a client not yet saved, to the contract dialog in
    ''' "ConNew" mode. The returned dates are parsed with DateValue and the remark is trimmed, and
    ''' then focus returns to the first row.
    ''' </summary>
    Private Sub cmdConAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConAdd.Click
        Dim frmContract As New frmFollowUpContractEntry("ConNew", TClientCode)
        frmContract.Text = "Add - Contract"
        frmContract.ShowDialog(ParentForm)
        If EduExpHashTable.Count = 0 Then
        Else
            viewContract.AddNewRow()
            viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "NAME", EduExpHashTable("NAME"))
            viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "CID", EduExpHashTable("CID"))
            viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "CONTRSTDT", DateValue(EduExpHashTable("CONTRSTDT")))
            viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "CONTRENDT", DateValue(EduExpHashTable("CONTRENDT")))
            viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "REMARK", Trim(CStr(EduExpHashTable("REMARK"))))
            viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "ATTACHMENT", EduExpHashTable("ATTACHMENT"))
            viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "ATTACHNM", EduExpHashTable("ATTACHNM"))
        End If
        grdContract.Refresh()
        viewContract.RefreshData()
        If viewContract.RowCount > 0 Then viewContract.FocusedRowHandle = 0
    End Sub

    ''' <summary>
    ''' Preloads all seven contract values into EduExpHashTable for the "ConEdit" dialog. Unlike the
    ''' other dialogs, this one opens without an owner. Its values are applied only when it returns
    ''' OK and the table is not empty.
    ''' </summary>
    Private Sub cmdConEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConEdit.Click
        If viewContract.RowCount < 0 Or viewContract.SelectedRowsCount <= 0 Or viewContract.FocusedRowHandle < 0 Then Exit Sub
        EduExpHashTable.Clear()
        EduExpHashTable.Add("NAME", viewContract.GetRowCellValue(viewContract.FocusedRowHandle, "NAME"))
        EduExpHashTable.Add("CID", viewContract.GetRowCellValue(viewContract.FocusedRowHandle, "CID"))
        EduExpHashTable.Add("CONTRSTDT", viewContract.GetRowCellValue(viewContract.FocusedRowHandle, "CONTRSTDT"))
        EduExpHashTable.Add("CONTRENDT", viewContract.GetRowCellValue(viewContract.FocusedRowHandle, "CONTRENDT"))
        EduExpHashTable.Add("REMARK", viewContract.GetRowCellValue(viewContract.FocusedRowHandle, "REMARK"))
        EduExpHashTable.Add("ATTACHMENT", viewContract.GetRowCellValue(viewContract.FocusedRowHandle, "ATTACHMENT"))
        EduExpHashTable.Add("ATTACHNM", viewContract.GetRowCellValue(viewContract.FocusedRowHandle, "ATTACHNM"))

        Dim frmContract As New frmFollowUpContractEntry("ConEdit", TClientCode)
        frmContract.Text = "Edit - Contract"

        If frmContract.ShowDialog = DialogResult.OK Then
            If EduExpHashTable.Count = 0 Then
            Else
                viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "NAME", EduExpHashTable("NAME"))
                viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "CID", EduExpHashTable("CID"))
                viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "CONTRSTDT", DateValue(EduExpHashTable("CONTRSTDT")))
                viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "CONTRENDT", DateValue(EduExpHashTable("CONTRENDT")))
                viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "REMARK", Trim(CStr(EduExpHashTable("REMARK"))))
                viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "ATTACHMENT", EduExpHashTable("ATTACHMENT"))
                viewContract.SetRowCellValue(viewContract.FocusedRowHandle, "ATTACHNM", EduExpHashTable("ATTACHNM"))
                grdContract.Refresh()
                viewContract.RefreshData()
            End If
        End If
        optimizeMemory()
    End Sub

    ''' <summary>
    ''' Deletes the row from the grid only. SaveContractDetail removes it from the database on save,
    ''' together with its appointment.
    ''' </summary>
    Private Sub cmdConDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConDelete.Click
        If viewContract.RowCount = 0 Or viewContract.IsFilterRow((viewContract.FocusedRowHandle)) Or viewContract.SelectedRowsCount = 0 Then
        Else
            If MyCon.InformationMessage(Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo) = DialogResult.Yes Then
                viewContract.DeleteRow(viewContract.FocusedRowHandle)
                grdContract.Refresh()
                viewContract.RefreshData()
            End If
            If viewContract.RowCount > 0 Then viewContract.FocusedRowHandle = 0
        End If
    End Sub

#End Region

#Region "Mouse events for contract/ follow up tab"

    Private Sub viewContract_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewContract.DoubleClick
        ' EditOpen reflects the last mouse-up, so a double-click on a header or empty area does
        ' not open the editor.
        If EditOpen = False Then Exit Sub
        cmdConEdit_Click(Nothing, Nothing)
    End Sub

    Private Sub viewFollowUp_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewFollowUp.DoubleClick
        If EditOpen = False Then Exit Sub
        cmdFolEdit_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Makes the stored links match the grid in two passes. First every contact now linked to this
    ''' client is released (CFLAG 1, REFID 0), then each grid row is relinked (REFID set to this
    ''' client, CFLAG 0). Example: stored {5, 7} and grid {7, 9} leave 7 and 9 linked and 5
    ''' released. Errors are shown and not thrown.
    ''' </summary>
    Private Sub SaveContact()
        Try
            Dim sql As String
            Dim j As Integer
            grdContact.Refresh()
            viewContact.RefreshData()

            sql = "UPDATE CONTACTMASTER SET CFLAG = 1 , REFID = 0" & _
                 " WHERE REFID = " & TClientCode & " And CFLAG = 0 "
            MyCon.ExecuteNonQuery(sql)

            With viewContact
                For j = 0 To .RowCount - 1
                    sql = "UPDATE CONTACTMASTER SET REFID = " & TClientCode & _
                         ", CFLAG = 0 WHERE CID = " & .GetRowCellValue(j, "CID") & " "
                    MyCon.ExecuteNonQuery(sql)
                Next
            End With
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub viewFollowUp_CustomDrawCell(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs) Handles viewFollowUp.CustomDrawCell
        Try
            ' The auto-filter row gets FilterRowColor. Data rows get FollowUpColor when FLAG is 0
            ' and WorkDoneColor otherwise.
            If e.RowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle Then
                DevExpress.Utils.AppearanceHelper.Apply(e.Appearance, FilterRowColor)
            Else
                If viewFollowUp.GetRowCellValue(e.RowHandle, "FLAG") = 0 Then
                    DevExpress.Utils.AppearanceHelper.Apply(e.Appearance, FollowUpColor)
                Else
                    DevExpress.Utils.AppearanceHelper.Apply(e.Appearance, WorkDoneColor)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub viewContract_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewContract.Click
        If EditOpen = False Then Exit Sub
        If viewContract.RowCount < 0 Then Exit Sub
        ' Depends on the caption text "Attachment" set in ContractGrid. Renaming that caption
        ' stops attachments from opening. Rows with a blank attachment name are ignored.
        If viewContract.FocusedColumn.Caption = "Attachment" And Not Trim(viewContract.GetRowCellValue(viewContract.FocusedRowHandle, "ATTACHNM")) = "" Then
            ViewAttachment(viewContract.GetRowCellValue(viewContract.FocusedRowHandle, "ATTACHMENT"), viewContract.GetRowCellValue(viewContract.FocusedRowHandle, "ATTACHNM"))
        End If
    End Sub

    ''' <summary>
    ''' The hit test result is compared by enum name. Since EditOpen is shared, a mouse-up in this
    ''' grid also resets the flag the other two grids' handlers read.
    ''' </summary>
    Private Sub viewContact_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewContact.MouseUp
        Try
            EditOpen = False
            Dim h As New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            h = viewContact.CalcHitInfo(New Point(e.X, e.Y))

            If h.HitTest.ToString = "RowCell" Or h.HitTest.ToString = "RowIndicator" Then
                EditOpen = True
            Else
                EditOpen = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same hit test as the contact grid. This one gates the double-click edit and attachment
    ''' opening on the contract grid.
    ''' </summary>
    Private Sub viewContract_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewContract.MouseUp
        Try
            EditOpen = False
            Dim h As New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            h = viewContract.CalcHitInfo(New Point(e.X, e.Y))
            If h.HitTest.ToString = "RowCell" Or h.HitTest.ToString = "RowIndicator" Then
                EditOpen = True
            Else
                EditOpen = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same hit test for the follow-up grid, which gates its double-click edit.
    ''' </summary>
    Private Sub viewFollowUp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewFollowUp.MouseUp
        Try
            EditOpen = False
            Dim h As New DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
            h = viewFollowUp.CalcHitInfo(New Point(e.X, e.Y))

            If h.HitTest.ToString = "RowCell" Or h.HitTest.ToString = "RowIndicator" Then
                EditOpen = True
            Else
                EditOpen = False
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Left empty. The popup menu for this button opens from cmdFolAdd_MouseUp.
    ''' </summary>
    Private Sub cmdFolAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFolAdd.Click
    End Sub
End Class
