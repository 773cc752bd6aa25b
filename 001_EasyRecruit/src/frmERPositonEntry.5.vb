' Drives an entry form for a client's vacancy (position): request and tentative dates, lookups for
' client, contact, location and position level, four check-box grids for qualifications, subjects,
' industries and preferred locations, and a percentage-or-flat fee. On load, two codes decide the
' mode: both zero starts a blank entry, and both non-zero calls Editmode to reload a stored
' vacancy. The grids share the form's DataSet ds, with one table per category code (DEGM, MJDM,
' INDU, STCT) holding NAME, STATUS and CODE columns. FillMaster or EditFill rebuilds those tables,
' and AddDetail, RemoveDetail and AddMastervalue change their rows. Each lookup box keeps its
' chosen code in Tag, and the contact lookup reads the client's Tag, so the client has to be
' picked first.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Partial Public Class FrmERPositonEntry
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Keeps the tentative date from being earlier than the request date once a date is picked from
    ''' the drop-down. The EditValueChanged handler below applies the same rule to typed edits.
    ''' </summary>
    Private Sub dtpReqdate_CloseUp(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles dtpReqdate.CloseUp
        dtpTentativeDate.Properties.MinValue = dtpReqdate.DateTime.Date
    End Sub

    ''' <summary>
    ''' Sets up the form and chooses the entry mode. If one code is zero and the other is not,
    ''' neither branch runs, so the grids stay unbound and no dates are defaulted.
    ''' </summary>
    Private Sub FrmERPositonEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As New DataSet
        ' Val reads the leading number of the query string, so an empty or non-numeric value gives
        ' 0 and is treated as "no vacancy".
        Rqpcode = Val(QueryString)
        ClCode = Val(QueryString1)

        ' These defaults matter in edit mode too: Editmode changes the status and fee controls
        ' only when the stored values match.
        cmbPosStatus.SelectedIndex = 0
        rgb_perFlat.SelectedIndex = 0
        txtFlatAmount.Text = ""
        ' The percentage option (index 0) is the default, so the flat amount box starts disabled,
        ' as the rgb_perFlat handler would leave it.
        txtFlatAmount.Enabled = False
        tbOtherReq.SelectedTabPageIndex = 0
        dtpTentativeDate.Properties.EditMask = DateFormat
        dtpTentativeDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        dtpTentativeDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        dtpTentativeDate.Properties.EditFormat.FormatString = DateFormat
        dtpTentativeDate.Properties.DisplayFormat.FormatString = DateFormat

        dtpReqdate.Properties.EditMask = DateFormat
        dtpReqdate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        dtpReqdate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        dtpReqdate.Properties.EditFormat.FormatString = DateFormat
        dtpReqdate.Properties.DisplayFormat.FormatString = DateFormat

        ' New entry: every category grid is filled from its master list with nothing ticked.
        If Rqpcode = 0 And ClCode = 0 Then
            FillMaster("DEGM", grdQual, gvQual, Rescheckqual)
            FillMaster("MJDM", grdSub, gvSub, RescheckSub)
            FillMaster("INDU", grdIndu, gvIndu, RescheckIndu)
            FillMaster("STCT", grdLoc, gvLoc, RescheckLoc)
            dtpReqdate.EditValue = Now.Date
            ' The request date defaults to today, and the tentative date cannot go earlier than
            ' it.
            dtpTentativeDate.Properties.MinValue = dtpReqdate.EditValue
            cmbPertype.SelectedIndex = 0
        ElseIf Rqpcode <> 0 And ClCode <> 0 Then
            Editmode()
        End If

        ' GridProperties runs in both modes, after the grids have been bound.
        GridProperties(gvQual)
        GridProperties(gvIndu)
        GridProperties(gvLoc)
        GridProperties(gvSub)
        txtClName.Focus()
        ' Moves focus from the client box to the next control in tab order.
        SendKeys.Send("{TAB}")

        optimizeMemory()
    End Sub

    ''' <summary>
    ''' Reloads a stored vacancy into the form. It runs in this order: client and contact, then the
    ''' main VACANCY row, then the four category grids, then the invoice row. An exception at any
    ''' step is shown as a message box, and the later steps are skipped.
    ''' </summary>
    Private Sub Editmode()
        Dim SQLstr As String
        Try
            If Rqpcode <> 0 And ClCode <> 0 Then
                txtClName.Text = MyCon.ExecuteScalar("SELECT CLNAME AS NAME  FROM CLIENT where CLCODE = " & ClCode & " ")
                txtClName.Tag = ClCode
                txtClName.Enabled = False
                ' The contact name comes only from a contact that has CFLAG 0. The Tag below is
                ' read straight from VACANCY, so it is set even when no such contact exists.
                txtContactPer.Text = MyCon.ExecuteScalar("SELECT FNAME  As NAME FROM CONTACTMASTER WHERE   (CID = (Select VACANCY.CONTACTID from VACANCY where VACANCY.RQPCODE =" & Rqpcode & " ))and (CFLAG = 0)")
                txtContactPer.Tag = MyCon.ExecuteScalar("Select VACANCY.CONTACTID from VACANCY where VACANCY.RQPCODE = " & Rqpcode & " ")

                ' Both MISCMST joins are LEFT OUTER, so a vacancy with no level or location still
                ' returns a row, with null names.
                SQLstr = "SELECT VACANCY.RQPCODE, VACANCY.CLCODE, VACANCY.RQPOSITION, VACANCY.NOOFPOS, PosLoc.NAME AS RqPosLocNM, " & _
                         " PositionLevel.NAME AS RqLevelNM, VACANCY.TENTTIME, VACANCY.POSSTATUS," & _
                         "VACANCY.REQDATE, VACANCY.REQUIRESKILLS, " & _
                         " VACANCY.PAYPACKUNIT, VACANCY.JOBTYPE, VACANCY.PAYPACKG, VACANCY.POSROLE,VACANCY.MINEXPYR,VACANCY.MAXEXPYR " & _
                         " FROM         VACANCY LEFT OUTER JOIN " & _
                         " MISCMST PositionLevel ON VACANCY.RQLEVEL = PositionLevel.CODE LEFT OUTER JOIN " & _
                         " MISCMST PosLoc ON VACANCY.RQPOSLOC = PosLoc.CODE " & _
                         " WHERE     VACANCY.DFLAG = 1 and  RQPCODE=" & " " & Rqpcode & " and  CLCODE =" & ClCode & " "

                MyCon.FillDataset(ds, SQLstr, "Rqp")
                ' If no active (DFLAG 1) vacancy matches, Rows(0) throws and the Catch shows the error
                ' and leaves the rest of the form unfilled.
                With ds.Tables("rqp").Rows(0)
                    dtpReqdate.DateTime = .Item("REQDATE")
                    dtpTentativeDate.Properties.MinValue = dtpReqdate.EditValue
                    txtJobTitle.Text = .Item("RQPOSITION")
                    txtPositionLevel.Text = .Item("RqLevelNM".ToUpper).ToString
                    ' The row returns the level name, not its code, so the Tag code is found again
                    ' by name among active POSL entries. The same category is used by the
                    ' position-level lookup.
                    txtPositionLevel.Tag = MyCon.ExecuteScalar("SELECT  Code  FROM   MiscMST  WHERE     (Flag = 1) AND (CatCode = 'POSL') and (Name =  '" & ReplaceStr(txtPositionLevel.Text) & "')")
                    txtLocation.Text = .Item("RqPosLocNM".ToUpper).ToString
                    ' The location code is recovered the same way, from the STCT category that the
                    ' location lookup uses.
                    txtLocation.Tag = MyCon.ExecuteScalar("SELECT Code  FROM   MiscMST  WHERE     (Flag = 1) AND (CatCode = 'STCT') and (Name =  '" & ReplaceStr(txtLocation.Text) & "') ")
                    txtSalary.Text = .Item("PAYPACKG".ToUpper).ToString
                    ' A null experience value becomes an empty text box instead of raising an
                    ' error.
                    txtMinEXp.Text = IIf(IsDBNull(.Item("MINEXPYR".ToUpper)), "", .Item("MINEXPYR".ToUpper))
                    txtMaxExp.Text = IIf(IsDBNull(.Item("MAXEXPYR".ToUpper)), "", .Item("MAXEXPYR".ToUpper))
                    memReqSkills.Text = .Item("REQUIRESKILLS".ToUpper).ToString
                    memSearch.Text = .Item("POSROLE".ToUpper)

                    SQLstr = "select count(SHORTLISTED.Cntcode) from SHORTLISTED where SHORTLISTED.clcode=" & ClCode & " and SHORTLISTED.rqclcode= " & Rqpcode & " and  SHORTLISTED.curstatus in(4,41) "
                    ' The smallest count allowed is the number of SHORTLISTED rows for this client
                    ' and vacancy with status 4 or 41. The spin editor's minimum is set before its
                    ' value, so the stored NOOFPOS is applied against that minimum. For example,
                    ' with 3 such rows, the count cannot be spun below 3.
                    spNoPos.Properties.MinValue = MyCon.ExecuteScalar(SQLstr)
                    spNoPos.Value = .Item("NOOFPOS".ToUpper)

                    ' Runs a separate query and compares its result exactly with "Closed". When it
                    ' matches, the position count is locked.
                    If MyCon.ExecuteScalar("SELECT VACANCY.posstatus FROM VACANCY WHERE VACANCY.clcode = " & ClCode & " AND VACANCY.rqpcode= " & Rqpcode & " ") = "Closed" Then
                        spNoPos.Enabled = False
                    Else
                        spNoPos.Enabled = True
                    End If

                    ' The status text is trimmed and compared without regard to case. Any value
                    ' other than these two leaves the combo at index 0 from Load.
                    If .Item("POSSTATUS".ToUpper).ToString.ToUpper.Trim = "Still Vacant".ToUpper.Trim Then
                        cmbPosStatus.SelectedIndex = 0
                    ElseIf .Item("POSSTATUS".ToUpper).ToString.ToUpper.Trim = "Closed".ToUpper.Trim Then
                        cmbPosStatus.SelectedIndex = 1
                    End If

                    ' The stored pay-unit value is used directly as the combo index.
                    cmbPerAnnum.SelectedIndex = Val(.Item("PAYPACKUNIT".ToUpper))

                    Dim Str1 As Object
                    ' JOBTYPE holds comma-separated names. For example, "Permanent, Contract"
                    ' splits into "Permanent" and " Contract", and after trimming and upper-casing
                    ' these tick items 2 and 0.
                    Str1 = Split(.Item("JOBTYPE".ToUpper), ",", -1, CompareMethod.Text)
                    Dim i As Integer
                    For i = 0 To Str1.length - 1
                        ' The item positions are fixed: 0 Contract, 1 Part time, 2 Permanent, 3
                        ' Freelance. Names not in this list are ignored, and this loop never
                        ' unticks an item.
                        If Str1(i).ToString.ToUpper.Trim = "Contract".ToUpper Then
                            lstWorkType.Items(0).CheckState = CheckState.Checked
                        ElseIf Str1(i).ToString.ToUpper.Trim = "Part time".ToUpper Then
                            lstWorkType.Items(1).CheckState = CheckState.Checked
                        ElseIf Str1(i).ToString.ToUpper.Trim = "Permanent".ToUpper Then
                            lstWorkType.Items(2).CheckState = CheckState.Checked
                        ElseIf Str1(i).ToString.ToUpper.Trim = "Freelance".ToUpper Then
                            lstWorkType.Items(3).CheckState = CheckState.Checked
                        End If
                    Next
                End With

                ' Each category is rebuilt from its master list, with STATUS set to 1 for codes
                ' stored in that category's link table for this vacancy.
                EditFill("DEGM", "VACANCY_EDU", "rqqualf", Rqpcode, grdQual, gvQual, Rescheckqual)
                EditFill("MJDM", "VACANCY_SUB", "RQSUBJECT", Rqpcode, grdSub, gvSub, RescheckSub)
                EditFill("INDU", "VACANCY_INDTYPE", "RQINDUTYPE", Rqpcode, grdIndu, gvIndu, RescheckIndu)
                EditFill("STCT", "VACANCY_LOC ", "RQLOCPREF", Rqpcode, grdLoc, gvLoc, RescheckLoc)

                SQLstr = ""
                SQLstr = "Select * from  VACANCY_INVOICE WHERE RQPCODE =" & Rqpcode & " "
                MyCon.FillDataset(ds, SQLstr, "inv")
                ' Setting the fee option can raise rgb_perFlat_SelectedIndexChanged, which clears
                ' both amounts and the fee type. The amounts and PERTYPE are therefore assigned
                ' after it, and PERTYPE comes last.
                rgb_perFlat.SelectedIndex = ds.Tables("inv").Rows(0).Item("PERFLAG")
                If rgb_perFlat.SelectedIndex = 0 Then
                    ' PERFLAG 0 puts the stored AMOUNT in the percentage box, and 1 puts it in the
                    ' flat box.
                    txtPerAmount.Text = ds.Tables("inv").Rows(0).Item("AMOUNT")
                ElseIf rgb_perFlat.SelectedIndex = 1 Then
                    txtFlatAmount.Text = ds.Tables("inv").Rows(0).Item("AMOUNT")
                End If
                cmbPertype.SelectedIndex = ds.Tables("inv").Rows(0).Item("PERTYPE")

            End If
        Catch ex As Exception
            ' Shows the exception text as an information prompt. The form remains open with
            ' whatever had been filled so far.
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a category grid for an existing vacancy. The query returns every active master entry
    ''' with STATUS 1 if its code appears in tablename.fieldname for rcode, and 0 otherwise. UNION
    ''' (not UNION ALL) drops rows that are exactly the same.
    ''' </summary>
    Private Sub EditFill(ByVal Catcode As String, ByVal tablename As String, ByVal fieldname As String, ByVal rcode As Double, ByVal grid As DevExpress.XtraGrid.GridControl, ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal Res As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit)
        Try

            Dim SQLstr As String = ""
            If Catcode = "DEGM" Then
                ' For qualifications, the list merges the degreelevel table with the active DEGM
                ' entries in miscmst, and each half is split into unticked and ticked rows.
                SQLstr = "Select degreelevel as NAME ,CAST(0 as INT) as STATUS,degreelevel.id as CODE from degreelevel " & _
                    "where (degreelevel.id NOT In (Select VACANCY_EDU.rqqualf from VACANCY_EDU where VACANCY_EDU.rqpcode='" & rcode & "' )) " & _
                     "union Select degreelevel as NAME ,CAST(1 as INT) as STATUS,degreelevel.id as CODE from degreelevel " & _
                     " where (degreelevel.id In (Select VACANCY_EDU.rqqualf from VACANCY_EDU where VACANCY_EDU.rqpcode='" & rcode & "' )) " & _
                 "union Select name,CAST(0 as INT) as STATUS,code from miscmst " & _
                " where (miscmst.code  Not IN (Select VACANCY_EDU.rqqualf from VACANCY_EDU where VACANCY_EDU.rqpcode='" & rcode & "' )AND (miscmst.flag = 1)and (miscmst.catcode ='DEGM')) " & _
                 "union Select name,CAST(1 as INT) as STATUS,code from miscmst " & _
                " where (miscmst.code  IN (Select VACANCY_EDU.rqqualf from VACANCY_EDU where VACANCY_EDU.rqpcode='" & rcode & "' )AND (miscmst.flag = 1)and (miscmst.catcode ='DEGM'))"

            Else
                SQLstr = "select miscmst.name,CAST(1 as INT) as STATUS,miscmst.code from miscmst where (miscmst.code in" & _
         "" & " (Select " & fieldname & " from " & tablename & " where rqpcode ='" & rcode & "'))AND (miscmst.catcode ='" & Catcode & "') AND (miscmst.flag =1) " & _
         "  union select miscmst.name,CAST(0 as INT) as STATUS,miscmst.code  from miscmst " & _
          " where (miscmst.code not in " & _
          "(Select " & fieldname & " from " & tablename & " where rqpcode ='" & rcode & "'))AND (miscmst.catcode ='" & Catcode & "') AND (miscmst.flag =1)"

            End If
            ' Any table already held under this category code is emptied first, so rows from an
            ' earlier fill do not stay alongside the new ones.
            If ds.Tables.Contains(Catcode) Then
                ds.Tables(Catcode).Clear()
            End If
            MyCon.FillDataset(ds, SQLstr, Catcode)
            grid.DataSource = ds.Tables(Catcode)
            ' A VisibleIndex of -1 hides the code column while keeping it in the bound table for
            ' later reads.
            view.Columns("CODE").VisibleIndex = -1
            ' STATUS (0 or 1) is edited with the supplied check-box repository item. It is the
            ' only editable column, because NAME is read-only below.
            view.Columns("STATUS").ColumnEdit = Res
            view.Columns("STATUS").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            view.Columns("STATUS").Caption = "Preferred/Essential"
            view.Columns("STATUS").OptionsColumn.AllowEdit = True
            view.Columns("STATUS").Width = 20
            view.Columns("STATUS".ToUpper).OptionsFilter.AllowAutoFilter = False

            view.Columns("NAME").Caption = "Name"
            view.Columns("NAME").OptionsColumn.AllowEdit = False
            view.Columns("STATUS").Width = 20
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds a category grid for a new vacancy. Every row starts with STATUS 0. For DEGM, degree
    ''' levels and DEGM master entries are joined with UNION ALL, so duplicates are kept. Errors are
    ''' swallowed, and the grid is left as it was.
    ''' </summary>
    Private Sub FillMaster(ByVal Catcode As String, ByVal grid As DevExpress.XtraGrid.GridControl, ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal Res As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit)
        Try
            Dim SQLstr As String = ""
            If Catcode = "DEGM" Then
                SQLstr = "Select degreelevel as NAME ,CAST(0 AS INT ) AS Status, id as CODE from degreelevel " & _
                         "union all Select name,CAST(0 AS INT ) AS Status,code from miscmst where miscmst.catcode = '" & Catcode & "' And miscmst.flag =1 "
            Else
                SQLstr = "Select NAME,CAST(0 AS INT ) AS Status,CODE from MiscMSt where catcode ='" & Catcode & "' and flag = 1"
            End If
            If ds.Tables.Contains(Catcode) Then
                ds.Tables(Catcode).Clear()
            End If
            MyCon.FillDataset(ds, SQLstr, Catcode)
            grid.DataSource = ds.Tables(Catcode)
            view.Columns("CODE").VisibleIndex = -1
            view.Columns("STATUS").ColumnEdit = Res
            view.Columns("STATUS").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            view.Columns("STATUS").Width = 20
            view.Columns("STATUS").Caption = "Preferred/Essential"
            view.Columns("STATUS").OptionsColumn.AllowEdit = True

            view.Columns("STATUS".ToUpper).OptionsFilter.AllowAutoFilter = False

            view.Columns("NAME").Caption = "Name"
            view.Columns("NAME").OptionsColumn.AllowEdit = False
            view.Columns("STATUS").Width = 20
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Rebinds an existing category table to its grid. Setting DataSource to Nothing first makes
    ''' the grid reload the table's columns. It does nothing when the table is absent.
    ''' </summary>
    Private Sub FillGrid(ByVal Catcode As String, ByVal grid As DevExpress.XtraGrid.GridControl, ByVal view As DevExpress.XtraGrid.Views.Grid.GridView)
        Try
            If ds.Tables.Contains(Catcode) Then
                grid.DataSource = Nothing
                grid.DataSource = ds.Tables(Catcode)
                view.Columns("CODE").VisibleIndex = -1

                view.Columns("NAME").Caption = "Name"
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Appends a NAME/CODE row to a category table, creating the table or its columns when they are
    ''' missing. Columns added here are untyped, so they are stored as strings, and the integer code
    ''' is stored as text.
    ''' </summary>
    Private Sub AddDetail(ByVal Catcode As String, ByVal name As String, ByVal code As Integer)
        Try
            Dim dt As DataTable
            dt = New DataTable(Catcode)
            ' The new table is only used in this branch. When a table with this code already
            ' exists, the new one is thrown away.
            If Not ds.Tables.Contains(Catcode) Then
                dt.Columns.Add("NAME")
                dt.Columns.Add("CODE")
                ds.Tables.Add(dt)
                Dim dr As DataRow = ds.Tables(Catcode).NewRow
                dr("NAME") = name
                dr("CODE") = code
                ds.Tables(Catcode).Rows.Add(dr)
            ElseIf ds.Tables.Contains(Catcode) And ds.Tables(Catcode).Columns.Count - 1 < 1 Then
                If Not ds.Tables(Catcode).Columns.Contains("NAME") Then ds.Tables(Catcode).Columns.Add("NAME")
                If Not ds.Tables(Catcode).Columns.Contains("CODE") Then ds.Tables(Catcode).Columns.Add("CODE")
                Dim dr As DataRow = ds.Tables(Catcode).NewRow
                dr("NAME") = name
                dr("CODE") = code
                ds.Tables(Catcode).Rows.Add(dr)
            Else
                Dim dr As DataRow = ds.Tables(Catcode).NewRow
                dr("NAME") = name
                dr("CODE") = code
                ds.Tables(Catcode).Rows.Add(dr)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Removes a row by its position in the DataTable. A position outside the table raises an
    ''' exception that is not caught here.
    ''' </summary>
    Private Sub RemoveDetail(ByVal catcode As String, ByVal rowhandel As Integer)
        If ds.Tables.Contains(catcode) Then

            ds.Tables(catcode).Rows.RemoveAt(rowhandel)
        End If
    End Sub
    ''' <summary>
    ''' Adds a row only when the category table already exists. Otherwise the call does nothing.
    ''' </summary>
    Private Sub AddMastervalue(ByVal catcode As String, ByVal name As String, ByVal code As Integer)
        If ds.Tables.Contains(catcode) Then
            Dim dr As DataRow = ds.Tables(catcode).NewRow
            dr("NAME") = name
            dr("CODE") = code
            ds.Tables(catcode).Rows.Add(dr)
        End If
    End Sub

    ''' <summary>
    ''' Backspace (character 8) clears the client and resets its Tag to 0. Any other key clears the
    ''' contact, which belongs to the previous client, and opens the client lookup starting from the
    ''' typed character.
    ''' </summary>
    Private Sub txtClName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClName.KeyPress
        If Asc(e.KeyChar) = 8 Then
            txtClName.Text = ""
            txtClName.Tag = 0
        Else
            txtContactPer.Text = ""
            ShowQuick(Me, txtClName, Message("Company"), "Client", "CLCODE", False, "", e.KeyChar, False, 0)
        End If
    End Sub


    Private Sub txtContactPer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContactPer.KeyPress
        ' The contact lookup runs only after a client is named. Its query is limited to active
        ' contacts (CFLAG 0) whose RefID equals the client's Tag.
        If txtClName.Text <> "" Then
            If Asc(e.KeyChar) = 8 Then
                txtContactPer.Text = ""
                txtContactPer.Tag = 0
            Else
                Dim Str As String
                txtContactPer.Text = ""
                Str = "SELECT CID, FNAME  As NAME FROM CONTACTMASTER WHERE   (RefID = " & txtClName.Tag & ") and (CFLAG = 0)"
                ShowQuick(Me, txtContactPer, Str, "Contact Person", "CID", True, "", e.KeyChar, False, txtClName.Tag)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Backspace clears the location and its code. Other keys open the STCT city lookup, which sets
    ''' the Tag that Editmode looks up again by name.
    ''' </summary>
    Private Sub txtLocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocation.KeyPress
        If Asc(e.KeyChar) = 8 Then
            txtLocation.Text = ""
            txtLocation.Tag = 0
        Else
            txtLocation.Text = ""
            ShowQuick(Me, txtLocation, Message("City"), "City", "CODE", True, "STCT", e.KeyChar, False, 0)
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as the location box, using the POSL category for position levels.
    ''' </summary>
    Private Sub txtPositionLevel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPositionLevel.KeyPress
        If Asc(e.KeyChar) = 8 Then
            txtPositionLevel.Text = ""
            txtPositionLevel.Tag = 0
        Else
            txtPositionLevel.Text = ""
            ShowQuick(Me, txtPositionLevel, Message("Position"), "Position Level", "CODE", True, "POSL", e.KeyChar, False, 0)
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Applies the request-date minimum on every value change, including the one made by Editmode
    ''' when loading the stored request date.
    ''' </summary>
    Private Sub dtpReqdate_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpReqdate.EditValueChanged
        dtpTentativeDate.Properties.MinValue = dtpReqdate.DateTime.Date
    End Sub

    ''' <summary>
    ''' Switching between percentage and flat always clears both amounts and the fee type. Index 0
    ''' enables the percentage amount and fee type. Index 1 enables only the flat amount.
    ''' </summary>
    Private Sub rgb_perFlat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgb_perFlat.SelectedIndexChanged
        If rgb_perFlat.SelectedIndex = 0 Then
            txtPerAmount.Text = ""
            txtPerAmount.Enabled = True
            cmbPertype.SelectedIndex = -1
            cmbPertype.Enabled = True

            txtFlatAmount.Text = ""
            txtFlatAmount.Enabled = False


        ElseIf rgb_perFlat.SelectedIndex = 1 Then
            txtFlatAmount.Text = ""
            txtFlatAmount.Enabled = True

            txtPerAmount.Text = ""
            txtPerAmount.Enabled = False
            cmbPertype.SelectedIndex = -1

            cmbPertype.Enabled = False
        End If

    End Sub
End Class
