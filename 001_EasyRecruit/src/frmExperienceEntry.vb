' A user control for entering or editing one work-experience record, which passes data to and from
' its caller only through the shared EduExpHashTable. In "Edit" mode the constructor copies the
' table's entries into the editors and then empties the table. Save checks the required fields,
' refills the table with the entered values and closes the hosting form. Close empties the table
' instead, so the caller finds entries only after a successful save.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Public Class frmExperienceEntry
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Only the exact string "Edit" loads existing values; any other Mode value is treated as new
    ''' and empties the shared table.
    ''' </summary>
    Public Sub New(Optional ByVal Mode As String = "New")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IntializeSecurity(Me, False, "")
        'Add any initialization after the InitializeComponent() call
        If Mode = "Edit" Then
            LoadExperienceInfo()
            Me.Text = "Edit - Experience Details"
        Else
            EduExpHashTable.Clear()
            Me.Text = "New - Experience Details"
        End If
    End Sub

    ''' <summary>
    ''' Handles the Close button: the table is emptied before the form closes.
    ''' </summary>
    Private Sub cmdEduDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        EduExpHashTable.Clear()
        MyBase.ParentForm.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        SetTextValuesInLength(Me)
        If Trim(txtCompany.Text) = "" Then
            MyCon.InformationMessage(Message("A104") & " client name.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            txtCompany.Focus()
        ElseIf Trim(txtjobTitle.Text) = "" Then
            MyCon.InformationMessage(Message("A105"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            txtjobTitle.Focus()
        ElseIf Trim(txtLocation.Text) = "" Then
            MyCon.InformationMessage(Message("A94"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            txtLocation.Focus()
        ElseIf Trim(cmbTillDate.Text) <> "" And Trim(dtpJoinDate.EditValue) = "" Then
            MyCon.InformationMessage(Message("A106"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            dtpJoinDate.Focus()
        ElseIf Trim(txtIndustry.Text) = "" Then
            MyCon.InformationMessage(Message("A58"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            txtIndustry.Focus()
        Else
            ' Clearing first is required because Hashtable.Add throws on a key that already
            ' exists.
            EduExpHashTable.Clear()
            EduExpHashTable.Add("Company", txtCompany.Text)
            EduExpHashTable.Add("Position", txtjobTitle.Text)
            EduExpHashTable.Add("LocVal", txtLocation.Text)
            EduExpHashTable.Add("JoinDT", dtpJoinDate.EditValue)
            EduExpHashTable.Add("LeaveDT", dtpLeaveDate.EditValue)
            EduExpHashTable.Add("Achiev", txtAchive.Text)
            EduExpHashTable.Add("IndTypeVal", txtIndustry.Text)
            EduExpHashTable.Add("IndTypeCode", txtIndustry.Tag)
            EduExpHashTable.Add("ExpAreaVal", txtSkills.Text)
            MyBase.ParentForm.Close()
        End If

    End Sub

    Private Sub LoadExperienceInfo()
        txtCompany.Text = EduExpHashTable("Company")
        txtjobTitle.Text = EduExpHashTable("Position")
        txtLocation.Text = EduExpHashTable("LocVal")
        txtLocation.Tag = EduExpHashTable("LocCode")
        ' A DBNull join date leaves the picker unset.
        If IsDBNull(EduExpHashTable("JoinDT")) Then

        Else
            dtpJoinDate.EditValue = EduExpHashTable("JoinDT")
        End If
        Try
            ' Any failure while converting or formatting the stored leave date is ignored, leaving
            ' the combo text as it was.
            If EduExpHashTable("LeaveDT") IsNot Nothing Then cmbTillDate.Text = Format(CDate(EduExpHashTable("LeaveDT")), "dd / MM / yyyy")
        Catch ex As Exception

        End Try
        ' The picker gets a value only when the combo holds real text rather than being empty or
        ' reading "Till Date".
        If Trim(cmbTillDate.Text) <> "" And Trim(cmbTillDate.Text) <> "Till Date" Then
            Try
                dtpLeaveDate.EditValue = CDate(EduExpHashTable("LeaveDT"))
            Catch ex As Exception

            End Try
        End If
        txtAchive.Text = EduExpHashTable("Achiev")
        txtIndustry.Text = EduExpHashTable("IndTypeVal")
        txtIndustry.Tag = EduExpHashTable("IndTypeCode")
        txtSkills.Text = EduExpHashTable("ExpAreaVal")
        ' After loading, the table is empty, so it holds values again only if Save refills it.
        EduExpHashTable.Clear()

    End Sub

    Private Sub txtIndustry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIndustry.KeyPress
        ' Backspace (character 8) clears the industry text and resets its Tag to 0.
        If Asc(e.KeyChar) = 8 Then
            txtIndustry.Text = ""
            txtIndustry.Tag = 0
        Else

            ' Any other key is passed to ShowQuick along with the "INDU" code and the control to
            ' fill.
            ShowQuick(Me.ParentForm, txtIndustry, Message("Indu"), "Industry Type", "Code", True, "INDU", e.KeyChar, False, 0)
        End If

    End Sub

    Private Sub txtIndustry_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndustry.DoubleClick

        ' A double-click makes the same call but passes an empty string instead of a key.
        ShowQuick(Me.ParentForm, txtIndustry, Message("Indu"), "Industry Type", "Code", True, "INDU", "", False, 0)

    End Sub

    Private Sub frmExperienceEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optimizeMemory()
        ' On the hosting form, Enter triggers Save and Esc triggers Close.
        Me.ParentForm.AcceptButton = cmdSave
        Me.ParentForm.CancelButton = cmdClose
        txtCompany.Focus()
    End Sub

    Private Sub dtpLeaveDate_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles dtpLeaveDate.Closed
        ' When the picker closes, the chosen date is copied into the combo text in DateFormat.
        cmbTillDate.Text = Format(dtpLeaveDate.EditValue, DateFormat)
    End Sub

    Private Sub cmbTillDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTillDate.SelectedIndexChanged
        ' Picking item 1 sets the leave date to today, with the time part removed.
        If cmbTillDate.SelectedIndex = 1 Then dtpLeaveDate.EditValue = Now.Date
    End Sub

End Class
