' Builds a new client invoice or edits a stored one from two linked grids: one for the client's
' positions and one for shortlisted candidates. Ticking positions reloads the candidate grid with
' candidates for the ticked positions. Ticking candidates recalculates the fee total, and Save
' writes the invoice header and one detail row per ticked candidate. Both grids are bound to
' tables in the shared DataSet ds ("Position" and "Inv"), and the handlers read and write each
' table's SEL column (column 0). Because of this, positions must be loaded before
' ShowCandidateGrid runs, and candidates before TotalFees runs. The constructor's mode picks the
' path: "New" treats the code as a client code and marks candidates already invoiced in bold,
' while any other mode treats the code as an invoice number and re-ticks its stored rows through
' EditMode.
Imports FirebirdSql.Data.FirebirdClient


Public Class frmERInvoice

#Region " Windows Form Designer generated code "

    Private j As Int16 = 0
    ''' <summary>
    ''' The parameterless constructor leaves iMode, iClCode and iInvoice at their defaults. Load
    ''' therefore takes the non-"New" branch with code 0. Grid colors and view options are not
    ''' applied here.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        IntializeSecurity(Me, False, "")

    End Sub

    ''' <summary>
    ''' In "New" mode this holds the client code. In any other mode it holds the invoice number, and
    ''' Load uses it in both meanings.
    ''' </summary>
    Dim iClCode As Integer
    ''' <summary>
    ''' The exact string "New" selects the create path in Load, ShowCandidateGrid and cmdSave. Any
    ''' other value is treated as editing an existing invoice.
    ''' </summary>
    Dim iMode As String
    ''' <summary>
    ''' Holds the "Position" and "Inv" tables the two grids bind to. Each table is cleared before it
    ''' is refilled, so rows from an earlier query never mix with new ones.
    ''' </summary>
    Dim ds As New DataSet
    Dim Inv As New DataTable("Inv")
    ''' <summary>
    ''' Starts as the constructor's code. On a new invoice, cmdSave replaces it with the number
    ''' obtained inside the transaction.
    ''' </summary>
    Dim iInvoice As Integer
    ''' <summary>
    ''' Both fonts are created once and shared by viewCandidate_RowStyle, so no new Font object is
    ''' made each time a row is styled.
    ''' </summary>
    Private Shared ReadOnly BoldRowFont As New System.Drawing.Font(DevExpress.Utils.AppearanceObject.DefaultFont, FontStyle.Bold)
    Private Shared ReadOnly RegularRowFont As New System.Drawing.Font(DevExpress.Utils.AppearanceObject.DefaultFont, FontStyle.Regular)

    ''' <summary>
    ''' Code defaults to -99999 when the caller passes none. It is copied into both iClCode and
    ''' iInvoice because its meaning depends on Mode.
    ''' </summary>
    Public Sub New(ByVal Mode As String, Optional ByVal Code As Integer = -99999)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        iMode = Mode
        iClCode = Code
        iInvoice = Code
        IntializeSecurity(Me, False, "")
        ' These calls set view-level appearance and options once, before any data exists. They are
        ' not repeated when the column set is rebuilt later.
        SetGridColors(viewPosition)
        SetGridColors(viewCandidate)
        GridPropery(viewPosition)
        GridPropery(viewCandidate)
    End Sub

#End Region

    'Show the postion grid
    Private Sub ShowPositionGrid(Optional ByVal Code As Integer = -9999999)
        ' Only vacancies with DFLAG = 1 for the given client are listed. SEL is produced as a
        ' literal 0, so every position starts unticked after each load.
        Dim StrSearch As String = "SELECT CAST(0 as Int) As Sel, RQPCODE, RQPOSITION,NOOFPOS FROM VACANCY " & _
                                  "WHERE (CLCODE = " & Code & ") AND (DFLAG = 1)"
        ' Clearing the table first stops the new query's rows from being appended to the previous
        ' client's positions.
        If ds.Tables.Contains("Position") Then
            ds.Tables("Position").Clear()
        End If

        MyCon.FillDataset(ds, StrSearch, "Position")

        grdPosition.DataSource = ds.Tables("Position")

        ' PopulateColumns rebuilds the column set from the table. The caption, editor and edit
        ' settings below must therefore be applied again after every load.
        viewPosition.PopulateColumns(ds.Tables("Position"))
        viewPosition.OptionsBehavior.Editable = True

        ' The SEL column uses the chk editor, whose QueryCheckStateByValue and
        ' QueryValueByCheckState handlers translate between 0/1 and the checkbox state. Sorting
        ' and auto filter are turned off for this column.
        viewPosition.Columns("SEL").Caption = ""
        viewPosition.Columns("SEL").Width = 30
        viewPosition.Columns("SEL").ColumnEdit = chk
        viewPosition.Columns("SEL").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        viewPosition.Columns("SEL").OptionsColumn.AllowEdit = True
        viewPosition.Columns("SEL").OptionsFilter.AllowAutoFilter = False

        ' RQPCODE is hidden but kept, because ShowCandidateGrid and EditMode read it from each row
        ' to match positions.
        viewPosition.Columns("RQPCODE").VisibleIndex = -1

        viewPosition.Columns("RQPOSITION").Caption = "Position"
        viewPosition.Columns("RQPOSITION").OptionsColumn.AllowEdit = False

        viewPosition.Columns("NOOFPOS").Caption = "No of Vacancies"
        viewPosition.Columns("NOOFPOS").OptionsColumn.AllowEdit = False
    End Sub

    'Show the candidate grid
    Private Sub ShowCandidateGrid()
        ' The "Inv" table is cleared before the filter is checked. If no position is ticked, the
        ' method exits below and the candidate grid stays empty rather than showing stale rows.
        If ds.Tables.Contains("Inv") Then
            ds.Tables("Inv").Clear()
        End If

        ' The filter is built as "(" followed by one "SHORTLISTED.RQCLCODE = code Or" clause per
        ' ticked position.
        Dim StrFilter As String = "("
        Dim strSearchStr As String
        Dim iPosCode As String
        Dim i As Integer


        Try
            For i = 0 To viewPosition.RowCount - 1
                ' The column check guards the case where the position view has no columns yet.
                If viewPosition.Columns.Count > 0 Then
                    ' Column 0 is SEL, and a value of 1 means the position is ticked.
                    If viewPosition.GetRowCellValue(i, viewPosition.Columns(0)) = 1 Then
                        StrFilter = StrFilter & " SHORTLISTED.RQCLCODE =  " & viewPosition.GetRowCellValue(i, "RQPCODE") & " Or "
                    End If
                End If
            Next

            ' A filter that is still just "(" means no position is ticked, so there is nothing to
            ' query.
            If Trim(StrFilter) = "(" Then
                Exit Sub
            End If
            ' The trailing " Or " is trimmed by removing the two characters "Or" three places from
            ' the end. For example, with positions 12 and 15 ticked, the filter ends "= 15 Or ",
            ' becomes "= 15  " and then "= 15   )".
            StrFilter = StrFilter.Remove(StrFilter.Length - 3, 2) & " )"

            ' Selects candidates whose SHORTLISTED row has CURSTATUS 41 and whose active detail
            ' row has DECISION 4, for the ticked positions only. FEESAMT is a percentage of salary
            ' when PERFLAG is 0 and AMOUNT is nonzero (salary 50000 at 8 gives 4000); otherwise it
            ' is AMOUNT as a flat fee. FEESType adds " %" only for percentage rows.
            strSearchStr = "SELECT CAST(0 AS Int) AS SEL, CAST(0 AS Int) AS BOLDTAG, SHORTLISTED.CNTCODE AS CANDCODE,  " & _
                            " SHORTLISTED.RQCLCODE, CANDIDATE.PREFIX || ' ' || CANDIDATE.FNAME ||' '|| CANDIDATE.LNAME AS CANDNAME, SHORTLISTED_DETAILS.SALARY , " & _
                            " (CASE When VACANCY_INVOICE.PERFLAG = 0 Then   cast(VACANCY_INVOICE.AMOUNT as decimal(2,2) ) ||' %'  Else cast(VACANCY_INVOICE.AMOUNT as decimal(2,2)) end) AS FEESType,  " & _
                            "(CASE When VACANCY_INVOICE.PERFLAG = 0 And VACANCY_INVOICE.AMOUNT <> 0 Then (SHORTLISTED_DETAILS.SALARY * VACANCY_INVOICE.AMOUNT / 100) else VACANCY_INVOICE.AMOUNT end) AS FEESAMT " & _
                            " FROM SHORTLISTED INNER JOIN SHORTLISTED_DETAILS ON (SHORTLISTED.trnno = SHORTLISTED_DETAILS.trnno AND SHORTLISTED_DETAILS.decision = 4 AND SHORTLISTED_DETAILS.ACTIVEFLAG = 1)" & _
                            "INNER JOIN CANDIDATE ON (SHORTLISTED.CNTCODE = CANDIDATE.CNTCODE) " & _
                            "INNER JOIN VACANCY_INVOICE ON (SHORTLISTED.RQCLCODE = VACANCY_INVOICE.RQPCODE) " & _
                            " WHERE (SHORTLISTED.CURSTATUS = 41) AND " & StrFilter & "  "

            ' SEL and BOLDTAG arrive as 0 on every row. Any candidate ticks made before this
            ' reload are therefore lost.
            MyCon.FillDataset(ds, strSearchStr, "Inv")
            grdCandidate.DataSource = ds.Tables("Inv")

            ' Called without an argument, PopulateColumns uses the grid's current data source,
            ' which is the "Inv" table just bound.
            viewCandidate.PopulateColumns()
            viewCandidate.OptionsBehavior.Editable = True

            ' Column 0 is SEL by its position in the select list, and it uses the chk1 editor.
            viewCandidate.Columns(0).Caption = ""
            viewCandidate.Columns(0).ColumnEdit = chk1
            viewCandidate.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            viewCandidate.Columns(0).Width = 30
            viewCandidate.Columns(0).OptionsColumn.AllowEdit = True
            viewCandidate.Columns(0).OptionsFilter.AllowAutoFilter = False

            ' These columns are hidden but still read by SetBoldOnCandidate,
            ' viewCandidate_RowStyle, EditMode and cmdSave.
            viewCandidate.Columns("CANDCODE").VisibleIndex = -1
            viewCandidate.Columns("BOLDTAG").VisibleIndex = -1
            viewCandidate.Columns("RQCLCODE").VisibleIndex = -1

            viewCandidate.Columns("CANDNAME").Caption = "Candidate Name"
            viewCandidate.Columns("CANDNAME").OptionsColumn.AllowEdit = False

            viewCandidate.Columns("SALARY").Caption = "Salary"
            viewCandidate.Columns("SALARY").OptionsColumn.AllowEdit = False

            viewCandidate.Columns("FEESTYPE").Caption = "Charges Type"
            viewCandidate.Columns("FEESTYPE").OptionsColumn.AllowEdit = False

            viewCandidate.Columns("FEESAMT").Caption = "Charges"
            viewCandidate.Columns("FEESAMT").OptionsColumn.AllowEdit = False

            Dim g4 As New DevExpress.XtraGrid.GridGroupSummaryItemCollection(viewCandidate)
            g4.Add(DevExpress.Data.SummaryItemType.Sum, "FEESAMT")

            ' In edit mode, the count in SetBoldOnCandidate would also include the invoice being
            ' edited. For that reason, bold marking runs only for new invoices.
            If iMode = "New" Then
                SetBoldOnCandidate()
            End If

        Catch ex As Exception
            ' Any failure while building or configuring the grid is reported as a message, and the
            ' grid is left as it was at that point.
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Gives both grids the same behaviour. Users can sort, but cannot move, filter or group
    ''' columns, and there is no group panel, filter panel, detail button or row indicator.
    ''' </summary>
    Private Sub GridPropery(ByVal GView As DevExpress.XtraGrid.Views.Grid.GridView)
        GView.OptionsCustomization.AllowColumnMoving = False
        GView.OptionsCustomization.AllowFilter = False
        GView.OptionsCustomization.AllowGroup = False
        GView.OptionsCustomization.AllowSort = True

        GView.OptionsSelection.EnableAppearanceFocusedCell = False

        GView.OptionsView.ShowDetailButtons = False
        GView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        GView.OptionsView.ShowGroupPanel = False
        GView.OptionsView.ShowIndicator = False
    End Sub

    ''' <summary>
    ''' Recomputes txtTotal from scratch by adding the FEESAMT of every ticked candidate row.
    ''' cmdSave reads its tax base from txtTotal.Text, so this must run after every selection
    ''' change.
    ''' </summary>
    Private Sub TotalFees()
        Dim i As Integer

        ' Setting the text to the number 0 stores "0". Each addition below then reads the running
        ' total back with Val.
        txtTotal.Text = 0
        ' Without this check, column lookups would fail before the candidate grid has any columns.
        If viewCandidate.Columns.Count > 0 Then
            For i = 0 To viewCandidate.RowCount - 1
                If viewCandidate.GetRowCellValue(i, viewCandidate.Columns(0)) = 1 Then
                    ' Rows with no fee amount are skipped. For example, ticked rows with fees
                    ' 4000, NULL and 2500 give a total of 6500.
                    If IsDBNull(viewCandidate.GetRowCellValue(i, viewCandidate.Columns("FEESAMT"))) = False Then
                        txtTotal.Text = Val(txtTotal.Text) + Val(viewCandidate.GetRowCellValue(i, viewCandidate.Columns("FEESAMT")))
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Restores the screen for a stored invoice in a fixed order. It loads the client's positions,
    ''' ticks those named in INVOICE_DETAIL, loads their candidates, ticks the stored candidates and
    ''' finally recomputes the total. Each step depends on the grid filled by the step before it.
    ''' </summary>
    Private Sub EditMode(ByVal InvoiceNo As Integer)
        Dim dr As FbDataReader
        Dim strSearchStr As String
        Dim i, j As Long

        strSearchStr = "SELECT CLCODE FROM INVOICE WHERE (INVOICENO = " & InvoiceNo & ")"
        ' The client code comes from the invoice row itself, so positions are listed for that
        ' invoice's client.
        ShowPositionGrid(CInt(MyCon.ExecuteScalar(strSearchStr)))

        strSearchStr = "SELECT distinct RQPCODE FROM INVOICE_DETAIL WHERE (INVOICENO = " & InvoiceNo & ")"
        dr = MyCon.ExecuteReader(strSearchStr)
        Do While dr.Read
            For i = 0 To viewPosition.RowCount - 1
                ' Each stored position code is compared with every grid row, and every matching
                ' row is ticked.
                If dr.Item(0) = viewPosition.GetRowCellValue(i, "RQPCODE") Then
                    viewPosition.SetRowCellValue(i, viewPosition.Columns(0), 1)
                    viewPosition.RefreshData()
                    ds.AcceptChanges()
                End If
            Next
        Loop
        dr.Close()

        ' The click handler is called directly with Nothing arguments. It loads candidates only if
        ' a position row is focused and the position grid has rows.
        viewPosition_Click(Nothing, Nothing)

        strSearchStr = "SELECT distinct CNTCODE FROM INVOICE_DETAIL WHERE (INVOICENO = " & InvoiceNo & ")"
        dr = MyCon.ExecuteReader(strSearchStr)
        Do While dr.Read
            For j = 0 To viewCandidate.RowCount - 1
                ' Columns(2) is CANDCODE, because the candidate query lists SEL, BOLDTAG and then
                ' CANDCODE.
                If dr.Item(0) = viewCandidate.GetRowCellValue(j, viewCandidate.Columns(2)) Then
                    viewCandidate.SetRowCellValue(j, viewCandidate.Columns(0), 1)
                    viewCandidate.RefreshData()
                    ds.AcceptChanges()
                End If
            Next
        Loop
        dr.Close()

        ' The total is rebuilt from the restored ticks, so it matches the candidates that will be
        ' saved again.
        TotalFees()
    End Sub

    ''' <summary>
    ''' Runs one count query per candidate row. It counts INVOICE_DETAIL rows for the same position
    ''' and candidate among the DFLAG = 1 vacancies of the client stored in txtCLName.Tag. A nonzero
    ''' count sets BOLDTAG to 1; RowStyle then shows the row in bold, and the tick handlers ask for
    ''' confirmation before selecting it.
    ''' </summary>
    Private Sub SetBoldOnCandidate()
        Dim i As Integer
        Dim Str As String

        For i = 0 To viewCandidate.RowCount - 1
            Str = "SELECT Count(INV.INVOICENO) FROM INVOICE_DETAIL INV INNER JOIN VACANCY RQP ON INV.RQPCODE = RQP.RQPCODE " & _
                  " WHERE (RQP.DFLAG = 1) AND (RQP.CLCODE = " & txtCLName.Tag & _
                  ") AND " & " (INV.RQPCODE = " & viewCandidate.GetRowCellValue(i, "RQCLCODE") & _
                  ") AND " & " (INV.CNTCODE = " & viewCandidate.GetRowCellValue(i, "CANDCODE") & ")"

            If MyCon.ExecuteScalar(Str) > 0 Then
                viewCandidate.SetRowCellValue(i, "BOLDTAG", 1)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Sets the date to today and caps it at today, so no future date can be picked. It then builds
    ''' the empty candidate grid before branching into the "New" or edit path.
    ''' </summary>
    Private Sub frmERInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dr As FbDataReader
        Dim strSearchStr As String

        txtCLName.Enabled = False
        ' This value is only provisional, because both branches below overwrite the invoice
        ' number.
        txtInvoiceNo.Text = iClCode
        dtpInvoice.EditValue = Now.Date
        dtpInvoice.Properties.MaxValue = Now.Date
        ' Builds the candidate grid's columns, captions and editors up front. Code that refers to
        ' candidate columns by name or index then works before any position is ticked.
        ClearCandidates()

        If iMode = "New" Then
            Me.Text = "New  - Invoice"

            'Client Name
            strSearchStr = "SELECT CLCODE, CLNAME FROM CLIENT WHERE (CLCODE = " & iClCode & ")"
            dr = MyCon.ExecuteReader(strSearchStr)
            If dr.Read Then
                txtCLName.Text = dr.Item(1)
                txtCLName.Tag = dr.Item(0)
            End If
            dr.Close()

            ' The number shown here is only for display. cmdSave calls GetMaximumFromDatabase
            ' again inside its transaction, and that second result is the one stored.
            txtInvoiceNo.Text = MyCon.GetMaximumFromDatabase("INVOICE", "INVOICENO")

            ' Loads the client's positions using the client code the form was opened with.
            ShowPositionGrid(iClCode)

            If viewPosition.RowCount > 0 Then
                ' Moving focus raises FocusedRowChanged, which runs ShowCandidateGrid. With
                ' nothing ticked yet, it leaves the candidate grid empty.
                viewPosition.FocusedRowHandle = 1
            End If

        Else
            Me.Text = "Edit  - Invoice"
            ' The date is locked in edit mode. The edit path of cmdSave does not update INVDATE in
            ' any case.
            dtpInvoice.Enabled = False

            'Invoice Date
            strSearchStr = "SELECT INVDATE FROM INVOICE Inv WHERE (INVOICENO = " & iClCode & ")"
            ' When the scalar call returns Nothing, today's date set above is kept.
            If IsNothing(MyCon.ExecuteScalar(strSearchStr)) = False Then
                dtpInvoice.EditValue = MyCon.ExecuteScalar(strSearchStr)
            End If

            'Client Name
            strSearchStr = "SELECT Inv.CLCODE, Cl.CLNAME FROM INVOICE Inv INNER JOIN CLIENT Cl ON Inv.CLCODE = Cl.CLCODE  " & _
                        " WHERE (Inv.INVOICENO = " & iClCode & ")"

            dr = MyCon.ExecuteReader(strSearchStr)
            If dr.Read Then
                txtCLName.Text = dr.Item(1)
                txtCLName.Tag = dr.Item(0)
            End If
            dr.Close()

            txtInvoiceNo.Text = iClCode
            ' EditMode rebuilds both grids and their ticks from the stored INVOICE_DETAIL rows.
            EditMode(iInvoice)

        End If
        optimizeMemory()
    End Sub

    ''' <summary>
    ''' Backspace (character code 8) clears the client name and sets its Tag to 0. Any other key
    ''' opens the ShowQuick company lookup, seeded with the typed character. Load disables
    ''' txtCLName, and a disabled text box does not receive key or mouse input.
    ''' </summary>
    Private Sub txtClName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCLName.KeyPress
        If Asc(e.KeyChar) = 8 Then
            txtCLName.Text = ""
            txtCLName.Tag = 0
        Else
            ShowQuick(Me, txtCLName, Message("Company"), "Company", "CLCODE", False, "", e.KeyChar, False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Opens the same company lookup as typing does, but with no starting text.
    ''' </summary>
    Private Sub txtClName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCLName.DoubleClick
        ShowQuick(Me, txtCLName, Message("Company"), "Company", "CLCODE", False, "", "", False, 0)
    End Sub

    ''' <summary>
    ''' Escape disposes the form without setting DialogResult.
    ''' </summary>
    Private Sub frmERInvoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Reloads candidates for the currently ticked positions. EditMode also calls it with Nothing
    ''' arguments, so it must not depend on sender or e.
    ''' </summary>
    Private Sub viewPosition_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewPosition.Click
        If viewPosition.FocusedRowHandle < 0 Then
            Exit Sub
        Else
            If viewPosition.RowCount > 0 Then
                ShowCandidateGrid()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each move of the position focus also reloads the candidate grid. Because the reload starts
    ''' every SEL at 0, any candidate ticks are lost.
    ''' </summary>
    Private Sub viewPosition_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles viewPosition.FocusedRowChanged
        If viewPosition.FocusedRowHandle < 0 Then
            Exit Sub
        Else
            If viewPosition.RowCount > 0 Then
                ShowCandidateGrid()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops with message A145 if no position is ticked, or A146 if no candidate is ticked. It then
    ''' takes the new-invoice or edit path depending on iMode.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim i As Integer
        Dim iPosCount As Integer
        Dim IsActive As Boolean = False
        Dim dr As FbDataReader
        Dim strSearchStr As String

        'Email Account
        Dim SelectedAccount As String

        'Sales Tax
        Dim SalesTaxperc As Double
        Dim SalesTaxLabel As String
        Dim TotTaxPer As Double
        Dim IsSalesTax As Double

        'Service Tax
        Dim IsServiceTax As Double
        Dim ServiceTaxPerc As Double
        Dim TotSrvTaxPer As Double

        'Educess
        Dim IsEducess As Double
        Dim EducessPer As Double
        Dim TotEduTaxPer As Double

        For i = 0 To viewPosition.RowCount - 1
            If viewPosition.GetRowCellValue(i, viewPosition.Columns(0)) = 1 Then
                IsActive = True
                Exit For
            End If
        Next

        If Not IsActive Then
            MyCon.InformationMessage(Message("A145"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        ' The same flag is reused for the candidate check, so it must be reset after the position
        ' check.
        IsActive = False
        For i = 0 To viewCandidate.RowCount - 1
            If viewCandidate.GetRowCellValue(i, viewCandidate.Columns(0)) = 1 Then
                IsActive = True
                Exit For
            End If
        Next

        If Not IsActive Then
            MyCon.InformationMessage(Message("A146"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        Try
            ' The invoice and its detail rows are written in one transaction, so a failed insert
            ' leaves the stored invoice as it was.
            MyCon.BeginTran()
            If iMode = "New" Then
                ' The invoice number is obtained again here, inside the transaction, rather than
                ' taken from txtInvoiceNo.
                iInvoice = MyCon.GetMaximumFromDatabase("INVOICE", "INVOICENO")

                'PosCode 
                For i = 0 To viewCandidate.RowCount - 1
                    If viewCandidate.GetRowCellValue(i, viewCandidate.Columns(0)) = 1 Then
                        iPosCount = iPosCount + 1
                    End If
                Next

#Region "CalulationOfsalesTax"
                Dim TotalAmt As Double
                Dim TotTaxAmt As Double
                TotalAmt = 0
                TotTaxAmt = 0
                'sales tax

                strSearchStr = "SELECT SALESTAXVALUE, SALESTAXLABEL FROM INVOICESETTINGS WHERE (ISSALESTAX = 1)"

                ' Only the first INVOICESETTINGS row with the flag set is read. Its percentage is
                ' applied to txtTotal and added to TotTaxAmt.
                dr = MyCon.ExecuteReader(strSearchStr)
                If dr.Read Then
                    IsSalesTax = 1
                    SalesTaxperc = dr.Item(0)
                    SalesTaxLabel = dr.Item(1)
                    TotTaxAmt = TotTaxAmt + (Val(txtTotal.Text) * dr.Item(0) / 100)
                Else
                    ' When a tax is turned off, the invoice stores flag 0, rate 0 and, for sales
                    ' tax, an empty label. The edit path then adds nothing for it.
                    IsSalesTax = 0
                    SalesTaxperc = 0
                    SalesTaxLabel = ""
                End If

                dr.Close()

                'Service Charges
                strSearchStr = "SELECT SERVICECHARGEVALUE FROM INVOICESETTINGS WHERE ISSERVICECHARGES = 1"

                dr = MyCon.ExecuteReader(strSearchStr)
                If dr.Read Then
                    IsServiceTax = 1
                    ServiceTaxPerc = dr.Item(0)
                    TotTaxAmt = TotTaxAmt + (Val(txtTotal.Text) * dr.Item(0) / 100)
                Else
                    IsServiceTax = 0
                    ServiceTaxPerc = 0
                End If

                dr.Close()

                'Education Cess
                strSearchStr = "SELECT EDUCESSVALUE FROM INVOICESETTINGS WHERE ISEDUCESS = 1"

                dr = MyCon.ExecuteReader(strSearchStr)
                If dr.Read Then
                    IsEducess = 1
                    EducessPer = dr.Item(0)
                    TotTaxAmt = TotTaxAmt + (Val(txtTotal.Text) * dr.Item(0) / 100)
                Else
                    IsEducess = 0
                    EducessPer = 0
                End If

                dr.Close()

                ' The grand total is the fee total plus every enabled tax. For example, a total of
                ' 10000 with sales tax 10, service 5 and cess 2 gives 1000 + 500 + 200 = 1700, so
                ' TotTaxAmt is 11700.
                TotTaxAmt = TotTaxAmt + Val(txtTotal.Text)

#End Region
                ' The tax flags and rates are saved with the invoice, and the edit path reads them
                ' back from this row. Single quotes in the label are doubled, and the date is
                ' written as yyyy-MM-dd.
                strSearchStr = "INSERT INTO INVOICE (INVOICENO, NOOFCANDIDATE, TOTALAMT, INVDATE, CLCODE, TOTALTAXAMT, " & _
                                " TAX, TAXLABEL, TAXPER, SERVICETAX, SERTAXPER, EDUCATIONCESS, EDUTAXPER) " & _
                                "VALUES  (" & iInvoice & "," & iPosCount & "," & Val(txtTotal.Text) & ",'" & _
                                Format(dtpInvoice.EditValue, "yyyy-MM-dd") & "',  " & Val(txtCLName.Tag) & "," & _
                                TotTaxAmt & "," & IsSalesTax & ",'" & Replace(SalesTaxLabel, "'", "''") & "'," & SalesTaxperc & "," & _
                                IsServiceTax & "," & ServiceTaxPerc & "," & IsEducess & ",  " & EducessPer & ")"

                MyCon.ExecuteNonQuery(strSearchStr)

                For i = 0 To viewCandidate.RowCount - 1
                    If viewCandidate.GetRowCellValue(i, viewCandidate.Columns(0)) = 1 Then

                        ' Each detail row gets its INVCANDID from a separate
                        ' GetMaximumFromDatabase call inside the transaction. RQCLCODE supplies
                        ' the position code and CANDCODE supplies the candidate code.
                        strSearchStr = "INSERT INTO INVOICE_DETAIL (INVCANDID, INVOICENO, RQPCODE, CNTCODE) VALUES (" & MyCon.GetMaximumFromDatabase("INVOICE_DETAIL", "INVCANDID") & ",  " & iInvoice & "," & _
                                        viewCandidate.GetRowCellValue(i, viewCandidate.Columns("RQCLCODE")) & ",  " & _
                                        viewCandidate.GetRowCellValue(i, viewCandidate.Columns("CANDCODE")) & ")"

                        MyCon.ExecuteNonQuery(strSearchStr)
                    End If
                Next

            Else

                ' The edit path keeps the stored date, client and tax settings. It rewrites only
                ' the counts, totals and detail rows.
                Dim iNoofCandidate As Integer

                'Calculate No of Candidate 
                For i = 0 To viewCandidate.RowCount - 1
                    If viewCandidate.GetRowCellValue(i, viewCandidate.Columns(0)) = 1 Then
                        iNoofCandidate = iNoofCandidate + 1
                    End If
                Next

#Region "CalulationOfsalesTax"
                Dim TotalAmt As Double = 0
                Dim TotTaxAmt As Double = 0
                Dim Educess As Double
                Dim SerTax As Double
                Dim SalesTax As Double
                'sales tax
                strSearchStr = "SELECT TAXPER FROM INVOICE WHERE (TAX = 1) AND (INVOICENO = " & iInvoice & ") "

                dr = MyCon.ExecuteReader(strSearchStr)
                If dr.Read Then
                    SalesTax = dr.Item(0)
                    TotTaxAmt = TotTaxAmt + (Val(txtTotal.Text) * dr.Item(0) / 100)
                End If

                dr.Close()

                'Service tax
                strSearchStr = "SELECT SERTAXPER FROM INVOICE WHERE (INVOICENO = " & iInvoice & ") AND (SERVICETAX = 1)"

                dr = MyCon.ExecuteReader(strSearchStr)
                If dr.Read Then
                    SerTax = dr.Item(0)
                    TotTaxAmt = TotTaxAmt + (Val(txtTotal.Text) * dr.Item(0) / 100)
                End If

                dr.Close()

                'Education Cess
                strSearchStr = "SELECT EDUTAXPER FROM INVOICE WHERE (INVOICENO = " & iInvoice & ") AND (EDUCATIONCESS = 1)"

                dr = MyCon.ExecuteReader(strSearchStr)
                If dr.Read Then
                    Educess = dr.Item(0)
                    TotTaxAmt = TotTaxAmt + (Val(txtTotal.Text) * dr.Item(0) / 100)
                End If

                dr.Close()

                ' The sum is the same as in the new path, for example 10000 plus 1700 in taxes
                ' gives 11700.
                TotTaxAmt = TotTaxAmt + Val(txtTotal.Text)
#End Region
                strSearchStr = "UPDATE INVOICE SET NOOFCANDIDATE = " & iNoofCandidate & ", TOTALAMT = " & Val(txtTotal.Text) & _
                                ",  TOTALTAXAMT = " & TotTaxAmt & "  WHERE (INVOICENO = " & iInvoice & ")"

                MyCon.ExecuteNonQuery(strSearchStr)

                ' All detail rows are deleted and the ticked ones are inserted again. A candidate
                ' unticked during the edit therefore drops off the invoice.
                strSearchStr = " Delete From INVOICE_DETAIL Where InvoiceNo = " & iInvoice & " "
                MyCon.ExecuteNonQuery(strSearchStr)

                For i = 0 To viewCandidate.RowCount - 1
                    If viewCandidate.GetRowCellValue(i, viewCandidate.Columns(0)) = 1 Then

                        strSearchStr = "INSERT INTO INVOICE_DETAIL (INVCANDID, INVOICENO, RQPCODE, CNTCODE) VALUES (" & MyCon.GetMaximumFromDatabase("INVOICE_DETAIL", "INVCANDID") & ",  " & iInvoice & "," & _
                                        viewCandidate.GetRowCellValue(i, viewCandidate.Columns("RQCLCODE")) & ",  " & _
                                        viewCandidate.GetRowCellValue(i, viewCandidate.Columns("CANDCODE")) & ")"

                        MyCon.ExecuteNonQuery(strSearchStr)
                    End If
                Next
            End If
            ' DialogResult is set to OK only after the commit succeeds, and the form is then
            ' disposed.
            MyCon.CommitTran()
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Dispose()
        Catch ex As Exception
            ' On any failure the transaction is rolled back and the message is shown. The form
            ' stays open with its ticks, so the user can try again.
            MyCon.RollbackTran()
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        Finally
            ' This closes a reader left open when an exception is thrown between an ExecuteReader
            ' call and its Close.
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
            optimizeMemory()
        End Try
    End Sub

    ''' <summary>
    ''' Maps the SEL value to a check state. "True", "Yes" and "1" mean checked, "False", "No" and
    ''' "0" mean unchecked, and anything else is indeterminate. A Nothing value returns early
    ''' without setting Handled.
    ''' </summary>
    Private Sub chk_QueryCheckStateByValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryCheckStateByValueEventArgs) Handles chk.QueryCheckStateByValue
        If e.Value Is Nothing Then Return
        Dim str As String = e.Value.ToString()

        Select Case str
            Case "True", "Yes", "1"
                e.CheckState = CheckState.Checked
            Case "False", "No", "0"
                e.CheckState = CheckState.Unchecked
            Case Else
                e.CheckState = CheckState.Indeterminate
        End Select
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Converts the new check state back into a value of the same type the editor held. For the
    ''' integer SEL column this gives 1, 0 or -1. It also writes the tick into the focused position
    ''' row, reloads candidates, and updates the chkPos "all selected" box.
    ''' </summary>
    Private Sub chk_QueryValueByCheckState(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryValueByCheckStateEventArgs) Handles chk.QueryValueByCheckState
        Dim saveVal, newVal As Object
        Dim edit As DevExpress.XtraEditors.CheckEdit = sender
        Dim i As Integer
        saveVal = edit.EditValue

        Dim iGridSelectedCount As Integer
        newVal = 1

        Select Case e.CheckState
            Case CheckState.Checked
                If TypeOf (saveVal) Is Boolean Then
                    e.Value = True
                ElseIf TypeOf (saveVal) Is String Then
                    e.Value = "Yes"
                ElseIf TypeOf (saveVal) Is Int32 Then
                    e.Value = 1
                Else
                    e.Value = Nothing
                End If

                ' Writing the tick directly into the focused row means the DataTable already holds
                ' it when ShowCandidateGrid reads the SEL values below.
                viewPosition.SetRowCellValue(viewPosition.FocusedRowHandle, viewPosition.Columns(0), 1)
                viewPosition.RefreshData()

                'Count the selected positions
                iGridSelectedCount = 0
                For i = 0 To viewPosition.RowCount - 1
                    If viewPosition.GetRowCellValue(i, viewPosition.Columns(0)) = 1 Then
                        iGridSelectedCount = iGridSelectedCount + 1
                    End If
                Next

            Case CheckState.Unchecked

                If TypeOf (saveVal) Is Boolean Then
                    e.Value = False
                ElseIf TypeOf (saveVal) Is String Then
                    e.Value = "No"
                ElseIf TypeOf (saveVal) Is Int32 Then
                    e.Value = 0
                Else
                    e.Value = Nothing
                End If
                viewPosition.SetRowCellValue(viewPosition.FocusedRowHandle, viewPosition.Columns(0), 0)
                viewPosition.RefreshData()

                'Count the selected positions
                iGridSelectedCount = 0
                For i = 0 To viewPosition.RowCount - 1
                    If viewPosition.GetRowCellValue(i, viewPosition.Columns(0)) = 1 Then
                        iGridSelectedCount = iGridSelectedCount + 1
                    End If
                Next

            Case Else

                If TypeOf (saveVal) Is Boolean Then
                    e.Value = False
                ElseIf TypeOf (saveVal) Is String Then
                    e.Value = "?"
                ElseIf TypeOf (saveVal) Is Int32 Then
                    e.Value = -1
                Else
                    e.Value = Nothing
                End If

        End Select

        e.Handled = True
        ' Reloading candidates for the new set of positions resets every candidate tick to 0.
        ShowCandidateGrid()
        ds.Tables("Position").AcceptChanges()

        ' A DataView sorted on Sel is searched for 0 and 1. chkPos is ticked only when no row is 0
        ' and at least one row is 1; for example, Sel values 1, 1, 0 leave it unticked. If this
        ' changes the check state, chkPos_CheckStateChanged runs and reloads the candidate grid
        ' again.
        Dim cnt As New System.Data.DataView(ds.Tables("Position"))
        cnt.Sort = "Sel"

        If cnt.Find(0) < 0 And cnt.Find(1) >= 0 Then
            chkPos.Checked = True
        Else
            chkPos.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Uses the same value-to-state mapping as chk's handler, here for the candidate SEL column.
    ''' </summary>
    Private Sub chk1_QueryCheckStateByValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryCheckStateByValueEventArgs) Handles chk1.QueryCheckStateByValue
        If e.Value Is Nothing Then Return
        Dim str As String = e.Value.ToString()

        Select Case str
            Case "True", "Yes", "1"
                e.CheckState = CheckState.Checked
            Case "False", "No", "0"
                e.CheckState = CheckState.Unchecked
            Case Else
                e.CheckState = CheckState.Indeterminate
        End Select
    End Sub

    ''' <summary>
    ''' Converts the check state back into a typed value in the same way as chk's handler, but for
    ''' candidates. When a row is ticked and BOLDTAG is 1, message A149 asks for confirmation, and
    ''' answering No unticks the row. Afterwards the total, accepted changes and the chkCand header
    ''' box are brought up to date.
    ''' </summary>
    Private Sub chk1_QueryValueByCheckState(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryValueByCheckStateEventArgs) Handles chk1.QueryValueByCheckState
        Dim saveVal, newVal As Object
        Dim edit As DevExpress.XtraEditors.CheckEdit = sender
        Dim i As Integer
        saveVal = edit.EditValue

        Dim iGridSelectedCount As Integer
        newVal = 1

        Select Case e.CheckState
            Case CheckState.Checked
                If TypeOf (saveVal) Is Boolean Then
                    e.Value = True
                ElseIf TypeOf (saveVal) Is String Then
                    e.Value = "Yes"
                ElseIf TypeOf (saveVal) Is Int32 Then
                    e.Value = 1
                Else
                    e.Value = Nothing
                End If

                viewCandidate.SetRowCellValue(viewCandidate.FocusedRowHandle, viewCandidate.Columns(0), 1)
                viewCandidate.RefreshData()

                ' BOLDTAG 1 means SetBoldOnCandidate found this candidate and position already on
                ' an invoice for the client.
                If viewCandidate.GetRowCellValue(viewCandidate.FocusedRowHandle, "BOLDTAG") = 1 Then
                    If MyCon.InformationMessage(Message("A149"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                        viewCandidate.SetRowCellValue(viewCandidate.FocusedRowHandle, viewCandidate.Columns(0), 1)
                        viewCandidate.RefreshData()
                    Else
                        viewCandidate.SetRowCellValue(viewCandidate.FocusedRowHandle, viewCandidate.Columns(0), 0)
                        viewCandidate.RefreshData()
                    End If
                End If
                'Count the selected candidates
                iGridSelectedCount = 0
                For i = 0 To viewCandidate.RowCount - 1
                    If viewCandidate.GetRowCellValue(i, viewCandidate.Columns(0)) = 1 Then
                        iGridSelectedCount = iGridSelectedCount + 1
                    End If
                Next

            Case CheckState.Unchecked

                If TypeOf (saveVal) Is Boolean Then
                    e.Value = False
                ElseIf TypeOf (saveVal) Is String Then
                    e.Value = "No"
                ElseIf TypeOf (saveVal) Is Int32 Then
                    e.Value = 0
                Else
                    e.Value = Nothing
                End If
                viewCandidate.SetRowCellValue(viewCandidate.FocusedRowHandle, viewCandidate.Columns(0), 0)
                viewCandidate.RefreshData()

                'Count the selected candidates
                iGridSelectedCount = 0
                For i = 0 To viewCandidate.RowCount - 1
                    If viewCandidate.GetRowCellValue(i, viewCandidate.Columns(0)) = 1 Then
                        iGridSelectedCount = iGridSelectedCount + 1
                    End If
                Next

            Case Else

                If TypeOf (saveVal) Is Boolean Then
                    e.Value = False
                ElseIf TypeOf (saveVal) Is String Then
                    e.Value = "?"
                ElseIf TypeOf (saveVal) Is Int32 Then
                    e.Value = -1
                Else
                    e.Value = Nothing
                End If

        End Select

        e.Handled = True
        ' The total is recomputed after the tick, including a tick undone by answering No above.
        TotalFees()


        ds.Tables("Inv").AcceptChanges()

        ' chkCand is ticked only when no SEL is 0 and at least one is 1, using the same Find test
        ' as the position header box.
        Dim cnt As New System.Data.DataView(ds.Tables("Inv"))
        cnt.Sort = "SEL"

        ' The handler is detached while chkCand.Checked is set here. Otherwise
        ' chkCand_CheckStateChanged would run and tick or untick every candidate row.
        RemoveHandler chkCand.CheckStateChanged, AddressOf chkCand_CheckStateChanged
        If cnt.Find(0) < 0 And cnt.Find(1) >= 0 Then
            chkCand.Checked = True
        Else
            chkCand.Checked = False
        End If
        AddHandler chkCand.CheckStateChanged, AddressOf chkCand_CheckStateChanged
        j = viewCandidate.RowCount + 2
    End Sub

    ''' <summary>
    ''' Recomputing on each focus change keeps txtTotal in step after tick changes made by other
    ''' handlers.
    ''' </summary>
    Private Sub viewCandidate_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles viewCandidate.FocusedRowChanged
        TotalFees()
    End Sub

    ''' <summary>
    ''' Runs the candidate query with the same column list as ShowCandidateGrid, but filtered on a
    ''' fixed client code, to set up the grid's columns, captions and editors. Column names and
    ''' order must stay the same as ShowCandidateGrid, because other code looks up candidate columns
    ''' by name and reads Columns(0) and Columns(2) by position. FEESType here is the text 'Per(%)'
    ''' or 'Flat'.
    ''' </summary>
    Private Sub ClearCandidates()
        Dim strSearchStr As String
        strSearchStr = "SELECT CAST(0 AS Int) AS SEL, CAST(0 AS Int) AS BOLDTAG, SHORTLISTED.CNTCODE AS CANDCODE, " & _
                        " SHORTLISTED.RQCLCODE, CANDIDATE.PREFIX || ' ' || CANDIDATE.FNAME ||' '|| CANDIDATE.LNAME AS CANDNAME, SHORTLISTED_DETAILS.SALARY, " & _
                        " (CASE When VACANCY_INVOICE.PERFLAG = 0 Then 'Per(%)' Else 'Flat' end) AS FEESType, " & _
                        " (CASE When VACANCY_INVOICE.PERFLAG = 0 And VACANCY_INVOICE.AMOUNT <> 0 Then (SHORTLISTED_DETAILS.SALARY * VACANCY_INVOICE.AMOUNT / 100) else VACANCY_INVOICE.AMOUNT end) AS FEESAMT " & _
                        " FROM SHORTLISTED INNER JOIN SHORTLISTED_DETAILS ON (SHORTLISTED.TRNNO = SHORTLISTED_DETAILS.TRNNO AND SHORTLISTED_DETAILS.DECISION = 4 AND SHORTLISTED_DETAILS.ACTIVEFLAG = 1) " & _
                        "INNER JOIN VACANCY ON (SHORTLISTED.RQCLCODE = VACANCY.RQPCODE) INNER JOIN VACANCY_INVOICE  ON (VACANCY.RQPCODE = VACANCY_INVOICE.RQPCODE) " & _
                        "INNER JOIN CANDIDATE ON (SHORTLISTED.CNTCODE = CANDIDATE.CNTCODE)  WHERE (SHORTLISTED.CURSTATUS = 1) AND (SHORTLISTED.CLCODE = -99999999) "

        If ds.Tables.Contains("Inv") Then
            ds.Tables("Inv").Clear()
        End If

        MyCon.FillDataset(ds, strSearchStr, "Inv")
        grdCandidate.DataSource = ds.Tables("Inv")

        viewCandidate.PopulateColumns()
        viewCandidate.OptionsBehavior.Editable = True

        viewCandidate.Columns(0).Caption = ""
        viewCandidate.Columns(0).ColumnEdit = chk1
        viewCandidate.Columns(0).Width = 30
        viewCandidate.Columns(0).OptionsColumn.AllowEdit = True
        viewCandidate.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        viewCandidate.Columns(0).OptionsFilter.AllowAutoFilter = False

        viewCandidate.Columns("CANDCODE").VisibleIndex = -1
        viewCandidate.Columns("BOLDTAG").VisibleIndex = -1
        viewCandidate.Columns("RQCLCODE").VisibleIndex = -1

        viewCandidate.Columns("CANDNAME").Caption = "Candidate Name"
        viewCandidate.Columns("CANDNAME").OptionsColumn.AllowEdit = False


        viewCandidate.Columns("SALARY").Caption = "Salary"
        viewCandidate.Columns("SALARY").OptionsColumn.AllowEdit = False

        viewCandidate.Columns("FEESTYPE").Caption = "Charges Type"
        viewCandidate.Columns("FEESTYPE").OptionsColumn.AllowEdit = False

        viewCandidate.Columns("FEESAMT").Caption = "Charges"
        viewCandidate.Columns("FEESAMT").OptionsColumn.AllowEdit = False

    End Sub

    ''' <summary>
    ''' Reads BOLDTAG as a string for each row being styled. "1" selects the bold font and "0" the
    ''' regular one; any other value leaves the row's appearance unchanged.
    ''' </summary>
    Private Sub viewCandidate_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles viewCandidate.RowStyle
        Dim PrintTag As String

        Try
            PrintTag = viewCandidate.GetRowCellValue(e.RowHandle, "BOLDTAG")

            If PrintTag = "1" Then
                e.Appearance.Font = BoldRowFont
            ElseIf PrintTag = "0" Then
                e.Appearance.Font = RegularRowFont
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' When checked, every position is ticked. When unchecked, existing ticks stay as they are. In
    ''' both cases the candidate grid is reloaded.
    ''' </summary>
    Private Sub chkPos_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPos.CheckStateChanged
        Dim i As Integer
        If chkPos.CheckState = CheckState.Checked Then
            For i = 0 To viewPosition.RowCount - 1
                viewPosition.SetRowCellValue(i, "SEL", 1)
            Next
        End If
        viewPosition.RefreshData()
        ShowCandidateGrid()
    End Sub

    ''' <summary>
    ''' When checked and at least one row has BOLDTAG 1, message A162 asks whether to include those
    ''' rows. Yes ticks every row, while No (or having no bold rows) ticks only rows with BOLDTAG 0.
    ''' For example, with BOLDTAG values 0, 1, 0 and the answer No, rows one and three are ticked.
    ''' Unchecked clears every tick, and the indeterminate state only recomputes the total.
    ''' </summary>
    Private Sub chkCand_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCand.CheckStateChanged
        Dim i, j As Integer
        Dim blnValidate As Boolean = False
        If chkCand.CheckState = CheckState.Checked Then
            For i = 0 To viewCandidate.RowCount - 1
                If viewCandidate.GetRowCellValue(i, "BOLDTAG") = 1 Then
                    blnValidate = True
                End If
            Next

            If blnValidate Then
                If MyCon.InformationMessage(Message("A162"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.No Then
                    blnValidate = False
                End If
            End If

            For j = 0 To viewCandidate.RowCount - 1
                If blnValidate = False Then
                    If viewCandidate.GetRowCellValue(j, "BOLDTAG") = 0 Then
                        viewCandidate.SetRowCellValue(j, "SEL", 1)
                    End If
                Else
                    viewCandidate.SetRowCellValue(j, "SEL", 1)
                End If
            Next

        ElseIf chkCand.CheckState = CheckState.Unchecked Then
            For i = 0 To viewCandidate.RowCount - 1
                viewCandidate.SetRowCellValue(i, "SEL", 0)
            Next
        End If
        viewCandidate.RefreshData()
        TotalFees()
    End Sub

    ''' <summary>
    ''' A mouse release past these coordinate thresholds toggles SEL on the focused candidate row,
    ''' unless that row is the filter row. Ticking a bold row asks A149 and undoes the tick on No.
    ''' The total is then recomputed and the changes accepted, and any exception is ignored.
    ''' </summary>
    Private Sub viewCandidate_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewCandidate.MouseUp
        Dim i As Integer = 1
        Dim j As Integer

        Try
            If e.X > 3 And e.Y > 42 Then
                If viewCandidate.IsFilterRow(viewCandidate.FocusedRowHandle) Then
                    Exit Sub
                End If

                If viewCandidate.GetRowCellValue(viewCandidate.FocusedRowHandle, "SEL") = 1 Then
                    viewCandidate.SetRowCellValue(viewCandidate.FocusedRowHandle, "SEL", 0)
                    viewCandidate.RefreshData()
                Else
                    viewCandidate.SetRowCellValue(viewCandidate.FocusedRowHandle, "SEL", 1)
                    viewCandidate.RefreshData()

                    If viewCandidate.GetRowCellValue(viewCandidate.FocusedRowHandle, "BOLDTAG") = 1 Then
                        If MyCon.InformationMessage(Message("A149"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                            viewCandidate.RefreshData()
                        Else
                            viewCandidate.SetRowCellValue(viewCandidate.FocusedRowHandle, viewCandidate.Columns(0), 0)
                            viewCandidate.RefreshData()
                        End If
                    End If
                End If
                TotalFees()
                ds.Tables("Inv").AcceptChanges()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Space (key value 32) toggles the focused candidate's tick, with the same A149 confirmation
    ''' for bold rows. When the focused column is SEL, the key is left to the checkbox editor, and
    ''' nothing happens when no row is focused.
    ''' </summary>
    Private Sub viewCandidate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles viewCandidate.KeyDown
        Dim i As Integer = 1
        Dim j As Integer

        If e.KeyValue = 32 Then
            If viewCandidate.FocusedColumn Is viewCandidate.Columns("SEL") Then Exit Sub
            If viewCandidate.FocusedRowHandle < 0 Then Exit Sub

            If viewCandidate.GetRowCellValue(viewCandidate.FocusedRowHandle, "SEL") = 1 Then
                viewCandidate.SetRowCellValue(viewCandidate.FocusedRowHandle, "SEL", 0)
                viewCandidate.RefreshData()
            Else
                viewCandidate.SetRowCellValue(viewCandidate.FocusedRowHandle, "SEL", 1)
                viewCandidate.RefreshData()

                If viewCandidate.GetRowCellValue(viewCandidate.FocusedRowHandle, "BOLDTAG") = 1 Then
                    If MyCon.InformationMessage(Message("A149"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                        viewCandidate.RefreshData()
                    Else
                        viewCandidate.SetRowCellValue(viewCandidate.FocusedRowHandle, viewCandidate.Columns(0), 0)
                        viewCandidate.RefreshData()
                    End If
                End If
            End If
            TotalFees()
            ds.Tables("Inv").AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Space toggles the focused position's tick, except when the focused column is SEL or no row
    ''' is focused. Candidates are not reloaded here; that happens on the next click or focus
    ''' change.
    ''' </summary>
    Private Sub viewPosition_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles viewPosition.KeyDown
        If e.KeyValue = 32 Then
            If viewPosition.FocusedColumn Is viewPosition.Columns("SEL") Then Exit Sub
            If viewPosition.FocusedRowHandle < 0 Then Exit Sub

            If viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "SEL") = 1 Then
                viewPosition.SetRowCellValue(viewPosition.FocusedRowHandle, "SEL", 0)
            Else
                viewPosition.SetRowCellValue(viewPosition.FocusedRowHandle, "SEL", 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A mouse release past the coordinate thresholds toggles the focused position's tick and then
    ''' reloads candidates for the new set of ticks. Any exception is ignored.
    ''' </summary>
    Private Sub viewPosition_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles viewPosition.MouseUp
        Try
            If e.X > 3 And e.Y > 42 Then
                If viewPosition.IsFilterRow(viewPosition.FocusedRowHandle) Then
                    Exit Sub
                End If

                If viewPosition.GetRowCellValue(viewPosition.FocusedRowHandle, "SEL") = 1 Then
                    viewPosition.SetRowCellValue(viewPosition.FocusedRowHandle, "SEL", 0)
                Else
                    viewPosition.SetRowCellValue(viewPosition.FocusedRowHandle, "SEL", 1)
                End If
                viewPosition.RefreshData()

                ShowCandidateGrid()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets DialogResult to Cancel before disposing, so the caller can tell the form was closed
    ''' without saving.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Dispose()
    End Sub

End Class
