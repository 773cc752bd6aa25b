''' <summary>
''' Lists invoices, either all of them or only those of the focused client, next to a client grid,
''' and shows the placed candidates behind the focused invoice. It also lets the user add, edit,
''' delete and print invoices. All grids and the printed report read from one shared DataSet, and
''' each query refills its own named table: "Client", "INVOICE", "Candidate", "Master" or "Header".
''' Each table is cleared first, so a reload replaces its rows instead of appending to them. Client
''' focus or click drives ShowInvoiceGrid, which always ends by resetting the candidate grid, and
''' invoice focus then refills that grid through Fill_Candidates. The "show all" check box decides
''' whether the client code filters the invoice query at all, and add, edit and delete reload the
''' grids afterwards and try to put focus back on the affected row.
''' </summary>
Public Class FrmInvoiceList
    ''' <summary>
    ''' Shared by every query in the form; tables are looked up by name, so each method must use the
    ''' same table name when it clears and when it fills.
    ''' </summary>
    Private ds As New DataSet
    ''' <summary>
    ''' Query text reused by the client, candidate and print queries; ShowInvoiceGrid declares its
    ''' own local of the same name instead.
    ''' </summary>
    Private str As String
    Private ClHandle As Integer

    Private Sub FrmInvoiceList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The invoice grid is loaded before the client grid, so this first load uses
        ' ShowInvoiceGrid's default code -999999 unless "show all" is already checked.
        OptimizeMemory()
        ShowInvoiceGrid()
        ShowClientGrid()
        ' With no invoice rows, no invoice focus change will refill the candidate grid, so it is
        ' loaded here with Fill_Candidates' default invoice number.
        If viewInvoice.RowCount <= 0 Then
            Fill_Candidates()
        End If
        ' Set once here because the RowCountChanged handler only updates the label on later
        ' changes.
        lblTotalInvoice.Text = "Total Invoices: " & viewInvoice.RowCount.ToString
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first so the three grid views exist before colours and options
    ''' are applied to them; security is applied with the title "Invoice List".
    ''' </summary>
    Public Sub New()

        InitializeComponent()
        IntializeSecurity(Me, True, "Invoice List")


        SetGridColors(viewClients)
        SetGridColors(viewInvoice)
        SetGridColors(viewCandidate)
        GridPropery(viewClients)
        GridPropery(viewInvoice)
        GridPropery(viewCandidate)

        ' Wired by hand because viewInvoice_DoubleClick has no Handles clause; without this line a
        ' double-click would not open the edit form.
        AddHandler viewInvoice.DoubleClick, AddressOf viewInvoice_DoubleClick
    End Sub

    ''' <summary>
    ''' Locks each grid to a fixed layout: columns can't be moved, filtered or grouped, though
    ''' header sorting stays on, and the filter panel, group panel and row indicator are hidden.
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


    Private Sub ShowClientGrid()
        Try

            ' Only clients whose DFLAG is 1 are listed, so a client with other DFLAG values never
            ' drives the invoice grid.
            str = "SELECT CLCODE, CLNAME From CLIENT Where DFLAG = 1"
            If ds.Tables.Contains("Client") Then
                ds.Tables("Client").Clear()
            End If
            MyCon.FillDataset(ds, str, "Client")
            grdClients.DataSource = ds.Tables("Client")
            ' Columns are rebuilt from the table on each load, so the caption and hiding below
            ' must be reapplied every time; index 0 is CLCODE and index 1 is CLNAME, in query
            ' order.
            viewClients.PopulateColumns(ds.Tables("Client"))
            viewClients.Columns(1).Caption = "Client Name"
            ' CLCODE is hidden but stays in the row, and the handlers below read it by name to
            ' filter invoices.
            viewClients.Columns(0).VisibleIndex = -1

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Code only matters when "show all" is unchecked. Both queries inner-join CLIENT, so an
    ''' invoice whose CLCODE has no CLIENT row is never listed, even with "show all" checked.
    ''' </summary>
    Private Sub ShowInvoiceGrid(Optional ByVal Code As Integer = -999999)
        If ds.Tables.Contains("INVOICE") Then
            ds.Tables("INVOICE").Clear()
        End If
        Dim str As String
        If chkShowAllInvoices.Checked Then
            ' TAXAMT is derived as grand total minus sub total; for example, TOTALTAXAMT 1180 and
            ' TOTALAMT 1000 give TAXAMT 180. Rows are ordered by invoice number, highest first.
            str = "SELECT Inv.INVOICENO, Inv.NOOFCANDIDATE, Inv.INVDATE, Inv.TOTALAMT,(Inv.TOTALTAXAMT-Inv.TOTALAMT) TAXAMT,Inv.TOTALTAXAMT  FROM INVOICE Inv INNER JOIN  CLIENT Cl ON Inv.CLCODE = Cl.CLCODE order by Inv.INVOICENO desc"
        Else
            str = "SELECT Inv.INVOICENO, Inv.NOOFCANDIDATE, Inv.INVDATE, Inv.TOTALAMT,(Inv.TOTALTAXAMT-Inv.TOTALAMT) TAXAMT,Inv.TOTALTAXAMT  FROM INVOICE Inv INNER JOIN  CLIENT Cl ON Inv.CLCODE = Cl.CLCODE WHERE (Cl.CLCODE = " & Code & ") order by Inv.INVOICENO desc"
        End If

        MyCon.FillDataset(ds, str, "INVOICE")
        grdInvoice.DataSource = ds.Tables("INVOICE")
        viewInvoice.PopulateColumns(ds.Tables("INVOICE"))

        viewInvoice.Columns("INVOICENO").Caption = "Invoice No"
        viewInvoice.Columns("INVOICENO").Width = 90

        viewInvoice.Columns("INVDATE").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        ' DisplayText filtering makes filters match the date as formatted with the global
        ' DateFormat rather than the raw date value.
        viewInvoice.Columns("INVDATE").DisplayFormat.FormatString = DateFormat
        viewInvoice.Columns("INVDATE").FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        viewInvoice.Columns("INVDATE").Caption = "Invoice Date"
        viewInvoice.Columns("INVDATE").Width = 95

        viewInvoice.Columns("NOOFCANDIDATE").Caption = "No. of Candidates"

        viewInvoice.Columns("TOTALAMT").Caption = "Sub Total (" & CurrencySymbol & ")"
        viewInvoice.Columns("TOTALAMT").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' With "#.00", a value below one loses its leading zero and zero itself shows as ".00";
        ' for example, 0.5 displays as ".50" and 1234.5 as "1234.50".
        viewInvoice.Columns("TOTALAMT").DisplayFormat.FormatString = "{0:#.00}"


        viewInvoice.Columns("TAXAMT").Caption = "Tax (" & CurrencySymbol & ")"
        viewInvoice.Columns("TAXAMT").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        viewInvoice.Columns("TAXAMT").DisplayFormat.FormatString = "{0:#.00}"

        viewInvoice.Columns("TOTALTAXAMT").Caption = "Grand Total (" & CurrencySymbol & ")"
        viewInvoice.Columns("TOTALTAXAMT").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        viewInvoice.Columns("TOTALTAXAMT").DisplayFormat.FormatString = "{0:#.00}"


        ' Every invoice reload resets the candidate grid to the default invoice number, so
        ' candidates only reappear once an invoice row gains focus.
        Fill_Candidates()
    End Sub

    ''' <summary>
    ''' Lists the candidates billed on one invoice. The name is built with SQL "||" concatenation,
    ''' each candidate is matched to the shortlist entry with the same client, vacancy and
    ''' candidate, and only shortlist details with DECISION 4 and ACTIVEFLAG 1 count. DISTINCT
    ''' collapses the repeated rows that several matching detail records would otherwise produce.
    ''' </summary>
    Private Sub Fill_Candidates(Optional ByVal InvoiceNo As Integer = -99999999)
        str = "SELECT DISTINCT CANDIDATE.PREFIX || ' ' || CANDIDATE.FNAME || ' ' || CANDIDATE.LNAME AS NAME11, " & _
          " VACANCY.RQPOSITION, SHORTLISTED_DETAILS.SALARY" & _
          " FROM INVOICE_DETAIL INNER JOIN CANDIDATE ON (INVOICE_DETAIL.CNTCODE =" & _
          " CANDIDATE.CNTCODE)  INNER JOIN VACANCY ON (INVOICE_DETAIL.RQPCODE =" & _
          " VACANCY.RQPCODE) INNER JOIN SHORTLISTED ON (VACANCY.CLCODE =" & _
          " SHORTLISTED.CLCODE) AND    (VACANCY.RQPCODE = SHORTLISTED.RQCLCODE)" & _
          " AND (INVOICE_DETAIL.CNTCODE = SHORTLISTED.CNTCODE) " & _
          " INNER JOIN SHORTLISTED_DETAILS ON (SHORTLISTED.TRNNO = SHORTLISTED_DETAILS.TRNNO AND SHORTLISTED_DETAILS.DECISION = 4 AND SHORTLISTED_DETAILS.ACTIVEFLAG = 1)" & _
          " WHERE (INVOICE_DETAIL.INVOICENO = " & InvoiceNo & ") "

        If ds.Tables.Contains("Candidate") Then
            ds.Tables("Candidate").Clear()
        End If

        MyCon.FillDataset(ds, str, "Candidate")
        grdCandidate.DataSource = ds.Tables("Candidate")
        ' Called without an argument, so columns come from the grid's current data source, which
        ' was just set to the "Candidate" table.
        viewCandidate.PopulateColumns()

        viewCandidate.Columns("NAME11").Caption = "Candidate"
        viewCandidate.Columns("RQPOSITION").Caption = "Position"
        viewCandidate.Columns("SALARY").Caption = "Salary"
        viewCandidate.Columns("SALARY").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        viewCandidate.Columns("SALARY").DisplayFormat.FormatString = "{0:#.00}"
    End Sub


    ''' <summary>
    ''' With "show all" checked the client selection does not filter invoices, so focus changes are
    ''' ignored. The CLCODE cell comes back as Object and is converted implicitly to the Integer
    ''' parameter.
    ''' </summary>
    Private Sub viewClients_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles viewClients.FocusedRowChanged
        If viewClients.FocusedRowHandle < 0 Then Exit Sub
        If viewClients.RowCount <= 0 Then Exit Sub
        If chkShowAllInvoices.Checked Then Exit Sub
        ShowInvoiceGrid(viewClients.GetRowCellValue(viewClients.FocusedRowHandle, "CLCODE"))

    End Sub

    ''' <summary>
    ''' Repeats the focus-change logic so that clicking the client row that already has focus still
    ''' reloads its invoices, since no focus change event would fire.
    ''' </summary>
    Private Sub viewClients_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewClients.Click
        If viewClients.FocusedRowHandle < 0 Then Exit Sub
        If viewClients.RowCount <= 0 Then Exit Sub
        If chkShowAllInvoices.Checked Then Exit Sub
        ShowInvoiceGrid(viewClients.GetRowCellValue(viewClients.FocusedRowHandle, "CLCODE"))
    End Sub

    Private Sub viewInvoice_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles viewInvoice.FocusedRowChanged
        If viewInvoice.FocusedRowHandle < 0 Then Exit Sub
        ' "InvoiceNo".ToUpper gives "INVOICENO", which matches the column name produced by the
        ' invoice query.
        Fill_Candidates(viewInvoice.GetRowCellValue(viewInvoice.FocusedRowHandle, "InvoiceNo".ToUpper))
    End Sub

    Private Sub viewInvoice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewInvoice.Click
        If viewInvoice.FocusedRowHandle < 0 Then Exit Sub
        ' With two or more rows, clicking a different row raises FocusedRowChanged by itself. With
        ' a single row focus can't change, so the click is forwarded to refresh candidates.
        If viewInvoice.RowCount > 1 Then Exit Sub
        viewInvoice_FocusedRowChanged(Nothing, Nothing)
    End Sub

    Private Sub cmdAdd_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdAdd.ItemClick
        If viewClients.FocusedRowHandle < 0 Or viewClients.RowCount <= 0 Then Exit Sub
        ' The client code is read before the dialog opens, because ShowClientGrid rebuilds the
        ' grid and focus may move off this client.
        Dim ClCode As Integer = viewClients.GetRowCellValue(viewClients.FocusedRowHandle, "CLCODE")
        Dim _frmERInvoice = New frmERInvoice("New", viewClients.GetRowCellValue(viewClients.FocusedRowHandle, "CLCODE"))
        ' Reloads only when the dialog returns OK. The client grid is refreshed, focus goes back
        ' to the same client, candidates are refreshed, and then the check-box handler reloads
        ' invoices under the current "show all" state.
        If _frmERInvoice.ShowDialog(Me) = DialogResult.OK Then
            ShowClientGrid()
            SetCursorOnEditedRow(viewClients, "CLCODE", ClCode)
            viewInvoice_FocusedRowChanged(Nothing, Nothing)
            chkShowAllInvoices_CheckedChanged(Nothing, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Keeps the invoice count label in step whenever the grid's row count changes, including after
    ''' filtering and reloads.
    ''' </summary>
    Private Sub viewInvoice_RowCountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewInvoice.RowCountChanged
        lblTotalInvoice.Text = ""
        lblTotalInvoice.Text = "Total Invoices: " & viewInvoice.RowCount.ToString
    End Sub

    Private Sub cmdPrint_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrint.ItemClick
        If viewInvoice.FocusedRowHandle < 0 Then Exit Sub
        ' The filter row has a handle of its own, so it is excluded before any invoice number is
        ' read from the focused row.
        If viewInvoice.IsFilterRow(viewInvoice.FocusedRowHandle) Then Exit Sub

        Try

            ' FEESTYPE shows the fee with " %" when PERFLAG is 0 and shows the plain amount
            ' otherwise. FEESAMT applies a percentage fee to the salary: salary 50000 with PERFLAG
            ' 0 and AMOUNT 10 gives 5000, while a flat fee or a zero percentage gives AMOUNT
            ' itself.
            str = "SELECT DISTINCT  (CANDIDATE.PREFIX || ' ' || CANDIDATE.FNAME || ' ' || CANDIDATE.LNAME) AS CNTNAME, SHORTLISTED_DETAILS.SALARY, " & _
              " (CASE When VACANCY_INVOICE.PERFLAG = 0 Then VACANCY_INVOICE.AMOUNT || '  %' Else VACANCY_INVOICE.AMOUNT end) AS FEESTYPE, " & _
              " (CASE When VACANCY_INVOICE.PERFLAG = 0 And VACANCY_INVOICE.AMOUNT <> 0 Then(SHORTLISTED_DETAILS.SALARY * VACANCY_INVOICE.AMOUNT / 100) else VACANCY_INVOICE.AMOUNT end) AS FEESAMT, " & _
              " CLIENT.CLNAME, (CLIENT.ADD1 || ' ' || CLIENT.ADD2 || ' ' || CLIENT.ADD3) AS ADDRESS1, " & _
              " INVOICE.INVOICENO, INVOICE.INVDATE, INVOICE.TOTALTAXAMT, INVOICE.TAX, INVOICE.TAXLABEL, " & _
              " INVOICE.TAXPER, INVOICE.SERVICETAX, INVOICE.SERTAXPER, INVOICE.EDUCATIONCESS, INVOICE.EDUTAXPER " & _
              " FROM INVOICE INNER JOIN INVOICE_DETAIL ON (INVOICE.INVOICENO=INVOICE_DETAIL.INVOICENO) " & _
              " INNER JOIN CANDIDATE ON (INVOICE_DETAIL.CNTCODE=CANDIDATE.CNTCODE) INNER JOIN SHORTLISTED ON (INVOICE_DETAIL.RQPCODE=SHORTLISTED.RQCLCODE and SHORTLISTED.CNTCODE=CANDIDATE.CNTCODE) " & _
              " INNER JOIN SHORTLISTED_DETAILS ON (SHORTLISTED.TRNNO = SHORTLISTED_DETAILS.TRNNO ) INNER JOIN VACANCY_INVOICE ON (INVOICE_DETAIL.RQPCODE=VACANCY_INVOICE.RQPCODE) INNER JOIN CLIENT ON (INVOICE.CLCODE=CLIENT.CLCODE) " & _
              " WHERE (INVOICE.INVOICENO = " & viewInvoice.GetRowCellValue(viewInvoice.FocusedRowHandle, viewInvoice.Columns("INVOICENO")) & ") and SHORTLISTED.curstatus=41 and SHORTLISTED_DETAILS.decision=4 and SHORTLISTED_DETAILS.activeflag=1"

            If ds.Tables.Contains("Master") Then
                ds.Tables("Master").Clear()
            End If
            MyCon.FillDataset(ds, str, "Master")
            ' The report is bound to the whole DataSet with "Master" as its member, so detail
            ' fields repeat once per candidate row; the header fields bind to the same table.
            Dim objDs As New rptInvoice
            objDs.DataSource = ds
            objDs.DataMember = "Master"

            With objDs
                .xrAdd.DataBindings.Add("Text", ds, "Master.ADDRESS1")
                .xrClientName.DataBindings.Add("Text", ds, "Master.CLNAME")
                .xrInvoiceNo.DataBindings.Add("Text", ds, "Master.INVOICENO")
                ' The invoice date is set as fixed text in day/month/year form from the first row,
                ' rather than through a binding.
                .xrInvoiceDate.Text = Format(ds.Tables("Master").Rows(0)("INVDATE"), "dd/MM/yyyy")
            End With

            Dim Tax As String = ""
            Dim SerTax As String = ""
            Dim EduCess As String = ""

            ' The three tax captions are built from the first row only, since each row repeats the
            ' same invoice header; for example, TAXLABEL "Sales Tax" with TAXPER 5 gives "Sales
            ' Tax (5 %)".
            If ds.Tables("Master").Rows.Count > 0 Then
                Tax = ds.Tables("Master").Rows(0)("TAXLABEL").ToString & " (" & ds.Tables("Master").Rows(0)("TAXPER").ToString & " %)"
                SerTax = "Service Tax (" & ds.Tables("Master").Rows(0)("SERTAXPER").ToString & " %)"
                EduCess = "Education Cess (" & ds.Tables("Master").Rows(0)("EDUTAXPER").ToString & " %)"
            End If

            With objDs
                .xrName.DataBindings.Add("Text", ds, "Master.CNTNAME")
                .xrSalary.DataBindings.Add("Text", ds, "Master.SALARY", "{0:0.00}")
                .xrRate.DataBindings.Add("Text", ds, "Master.FEESTYPE")
                .xrAmount.DataBindings.Add("Text", ds, "Master.FEESAMT", "{0:0.00}")


                ' An empty TAXLABEL with TAXPER "0" builds " (0 %)", which Trim turns into "(0 %)"
                ' and so matches here. A non-empty label with 0 percent does not match, and its
                ' line is still shown.
                If Trim(Tax) <> "(0 %)" Then
                    .xrTax.Text = Tax
                    ' Tag holds the bare percentage beside the caption text, for the report to
                    ' read.
                    .xrTax.Tag = ds.Tables("Master").Rows(0)("TAXPER").ToString
                End If

                If Trim(SerTax) <> "Service Tax (0 %)" Then
                    .xrSerTax.Text = SerTax
                    .xrSerTax.Tag = ds.Tables("Master").Rows(0)("SERTAXPER").ToString
                End If

                ' No Trim is needed here, because this caption starts with fixed text and has no
                ' leading space.
                If EduCess <> "Education Cess (0 %)" Then
                    .xrEduCess.Text = EduCess
                    .xrEduCess.Tag = ds.Tables("Master").Rows(0)("EDUTAXPER").ToString
                End If


                ' The eight blocks below cover every mix of shown and hidden tax lines. Visible
                ' lines stack 25 units apart from 25, and the total sits one step below the last
                ' one; for example, tax and service tax shown with cess hidden gives 25, 50 and a
                ' total at 75.
                If Trim(Tax) = "(0 %)" And Trim(SerTax) = "Service Tax (0 %)" And EduCess <> "Education Cess (0 %)" Then
                    .xrTax.Visible = False
                    .xrTaxAmount.Visible = False
                    .xrSerTax.Visible = False
                    .xrSerTaxAmount.Visible = False
                    .xrEduCess.Top = 25
                    .xrEduCessAmount.Top = 25
                    .xrLblTotal.Top = 50
                    .xrTotal.Top = 50
                End If

                If Trim(Tax) = "(0 %)" And Trim(SerTax) <> "Service Tax (0 %)" And EduCess = "Education Cess (0 %)" Then
                    .xrTax.Visible = False
                    .xrTaxAmount.Visible = False
                    .xrSerTax.Top = 25
                    .xrSerTaxAmount.Top = 25
                    .xrEduCess.Visible = False
                    .xrEduCessAmount.Visible = False
                    .xrLblTotal.Top = 50
                    .xrTotal.Top = 50
                End If

                If Trim(Tax) <> "(0 %)" And Trim(SerTax) = "Service Tax (0 %)" And EduCess = "Education Cess (0 %)" Then
                    .xrTax.Top = 25
                    .xrTaxAmount.Top = 25
                    .xrSerTax.Visible = False
                    .xrSerTaxAmount.Visible = False
                    .xrEduCess.Visible = False
                    .xrEduCessAmount.Visible = False
                    .xrLblTotal.Top = 50
                    .xrTotal.Top = 50
                End If

                If Trim(Tax) <> "(0 %)" And Trim(SerTax) <> "Service Tax (0 %)" And EduCess = "Education Cess (0 %)" Then
                    .xrTax.Top = 25
                    .xrTaxAmount.Top = 25
                    .xrSerTax.Top = 50
                    .xrSerTaxAmount.Top = 50
                    .xrEduCess.Visible = False
                    .xrEduCessAmount.Visible = False
                    .xrLblTotal.Top = 75
                    .xrTotal.Top = 75
                End If

                If Trim(Tax) <> "(0 %)" And Trim(SerTax) <> "Service Tax (0 %)" And EduCess <> "Education Cess (0 %)" Then
                    .xrTax.Top = 25
                    .xrTaxAmount.Top = 25
                    .xrSerTax.Top = 50
                    .xrSerTaxAmount.Top = 50
                    .xrEduCess.Top = 75
                    .xrEduCessAmount.Top = 75
                    .xrLblTotal.Top = 100
                    .xrTotal.Top = 100
                End If

                If Trim(Tax) <> "(0 %)" And Trim(SerTax) = "Service Tax (0 %)" And EduCess <> "Education Cess (0 %)" Then
                    .xrTax.Top = 25
                    .xrTaxAmount.Top = 25
                    .xrSerTax.Visible = False
                    .xrSerTaxAmount.Visible = False
                    .xrEduCess.Top = 50
                    .xrEduCessAmount.Top = 50
                    .xrLblTotal.Top = 75
                    .xrTotal.Top = 75
                End If

                If Trim(Tax) = "(0 %)" And Trim(SerTax) <> "Service Tax (0 %)" And EduCess <> "Education Cess (0 %)" Then
                    .xrTax.Visible = False
                    .xrTaxAmount.Visible = False
                    .xrSerTax.Top = 25
                    .xrSerTaxAmount.Top = 25
                    .xrEduCess.Top = 50
                    .xrEduCessAmount.Top = 50
                    .xrLblTotal.Top = 75
                    .xrTotal.Top = 75
                End If

                ' With all three taxes at zero, every tax line is hidden and the total moves up to
                ' the first slot at 25.
                If Trim(Tax) = "(0 %)" And Trim(SerTax) = "Service Tax (0 %)" And EduCess = "Education Cess (0 %)" Then
                    .xrTax.Visible = False
                    .xrTaxAmount.Visible = False
                    .xrSerTax.Visible = False
                    .xrSerTaxAmount.Visible = False
                    .xrEduCess.Visible = False
                    .xrEduCessAmount.Visible = False
                    .xrLblTotal.Top = 25
                    .xrTotal.Top = 25
                End If

            End With

            ' Reads the report header settings; only the first row of reportheader is used.
            If ds.Tables.Contains("Header") Then
                ds.Tables("Header").Clear()
            End If
            MyCon.FillDataset(ds, "select * from reportheader", "Header")

            If ds.Tables("Header").Rows.Count > 0 Then
                ' FLAG 0 hides both header panels, 1 shows the fixed panel with the IMGFIX
                ' picture, and 2 shows the custom panel with IMGCUSTOM and two title lines.
                If ds.Tables("Header").Rows(0)("FLAG") = 0 Then
                    objDs.xrPanCustom.Visible = False
                    objDs.XrPanFix.Visible = False
                ElseIf ds.Tables("Header").Rows(0)("FLAG") = 1 Then
                    objDs.xrPanCustom.Visible = False
                    objDs.XrPanFix.Visible = True
                    Dim FixLogo() As Byte = ds.Tables("Header").Rows(0)("IMGFIX")
                    Dim FixMS As System.IO.MemoryStream
                    FixMS = New System.IO.MemoryStream(FixLogo)
                    ' An empty byte array leaves the picture blank, because an image can't be read
                    ' from an empty stream.
                    If FixLogo.Length = 0 Then
                        objDs.xrPicFix.Image = Nothing
                    Else
                        objDs.xrPicFix.Image = Image.FromStream(FixMS)
                    End If
                ElseIf ds.Tables("Header").Rows(0)("FLAG") = 2 Then
                    objDs.xrPanCustom.Visible = True
                    objDs.XrPanFix.Visible = False

                    Dim CustomLogo() As Byte = ds.Tables("Header").Rows(0)("IMGCUSTOM")
                    Dim CustMs As System.IO.MemoryStream
                    CustMs = New System.IO.MemoryStream(CustomLogo)
                    If CustomLogo.Length = 0 Then
                        objDs.xrPicCustom.Image = Nothing
                    Else
                        objDs.xrPicCustom.Image = Image.FromStream(CustMs)
                    End If

                    objDs.xrlblT1.Text = ds.Tables("Header").Rows(0)("TITLE1")
                    objDs.xrlblT2.Text = ds.Tables("Header").Rows(0)("TITLE2")


                End If

            End If
            ' Opens the preview modally; printing and export are done from that preview window.
            objDs.ShowPreviewDialog()

        Catch ex As Exception
            ' Any error from the queries or from building the report ends up in this message box,
            ' and no preview is shown.
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        End Try
    End Sub

    Private Sub cmdEdit_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
    End Sub


    Private Sub FrmInvoiceList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub

    Private Sub cmdEdit1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdEdit1.ItemClick
        ' Needs a real data row: a negative handle, an empty grid or the filter row all stop the
        ' edit.
        If viewInvoice.FocusedRowHandle < 0 Or viewInvoice.RowCount <= 0 Or viewInvoice.IsFilterRow(viewInvoice.FocusedRowHandle) Then Exit Sub
        ' The invoice number is read before the dialog opens, because the reloads below can move
        ' focus, and this saved number is used to find the row again.
        Dim InvoiceNo As Integer = viewInvoice.GetRowCellValue(viewInvoice.FocusedRowHandle, "INVOICENO")
        Dim _frmERInvoice = New frmERInvoice("Edit", viewInvoice.GetRowCellValue(viewInvoice.FocusedRowHandle, "INVOICENO"))
        ' Unlike add, the grids reload whatever the dialog result is.
        _frmERInvoice.ShowDialog(Me)
        ShowClientGrid()
        viewInvoice_FocusedRowChanged(Nothing, Nothing)
        SetCursorOnEditedRow(viewInvoice, "INVOICENO", InvoiceNo)
    End Sub

    ''' <summary>
    ''' Double-click opens the same edit form as the edit button, with the same row checks.
    ''' </summary>
    Private Sub viewInvoice_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        cmdEdit1_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub OldCAndidateListProc(ByVal InvoiceNo As Integer)
    End Sub

    Private Sub cmdDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdDelete.ItemClick
        If viewInvoice.FocusedRowHandle < 0 Or viewInvoice.RowCount <= 0 Or viewInvoice.IsFilterRow(viewInvoice.FocusedRowHandle) Then Exit Sub
        ' Deletes only after the user answers Yes to the confirmation message.
        If MyCon.InformationMessage(Message("A97"), MessageBoxIcon.Question, MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            Dim strTemp As String
            ' The invoice header is deleted first and then its detail lines. Both statements read
            ' the same focused row, because the grid is not reloaded between them.
            strTemp = "Delete From INVOICE Where INVOICENO = " & viewInvoice.GetRowCellValue(viewInvoice.FocusedRowHandle, "INVOICENO") & ""
            MyCon.ExecuteNonQuery(strTemp)

            strTemp = "Delete From INVOICE_DETAIL Where InvoiceNo = " & viewInvoice.GetRowCellValue(viewInvoice.FocusedRowHandle, "INVOICENO") & " "
            MyCon.ExecuteNonQuery(strTemp)

            ' Reloads invoices using the focused client's first column, which is CLCODE, so the
            ' deleted row drops out of the list.
            ShowInvoiceGrid(viewClients.GetRowCellValue(viewClients.FocusedRowHandle, viewClients.Columns(0)))
        End If
    End Sub

    Private Sub cmdRefresh_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdRefresh.ItemClick
        ' Reloads only the client list; the invoice and candidate grids are left as they are.
        ShowClientGrid()
    End Sub

    Private Sub chkShowAllInvoices_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAllInvoices.CheckedChanged
        ' IIf evaluates both of its arguments, so the focused cell is always read, but the client
        ' code is passed only when clients exist, and -9999999 is passed otherwise.
        ShowInvoiceGrid(IIf(viewClients.RowCount > 0, viewClients.GetRowCellValue(viewClients.FocusedRowHandle, "CLCODE"), -9999999))
    End Sub
End Class
