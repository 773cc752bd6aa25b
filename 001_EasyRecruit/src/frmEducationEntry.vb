' Hosts the entry panel for a single education record and trades data with its caller only through
' the shared EduExpHashTable. In Edit mode the constructor fills the fields from that table.
' Whichever mode is used, the table is empty once construction ends. Save checks the three lookup
' fields, writes eleven keys and closes the parent form, so a caller that finds the table empty
' after closing can treat the entry as cancelled. Each lookup box keeps the chosen code in its
' Tag.
Imports DevExpress.XtraEditors
Imports System.Windows.Forms

Public Class frmEducationEntry
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public Sub New(Optional ByVal Mode As String = "New")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        IntializeSecurity(Me, False, "")
        ' This runs before any load so that a record without a stored course type still shows the
        ' first entry.
        cmbQualType.SelectedIndex = 0
        If Mode = "Edit" Then
            LoadEducationInfo()
        Else
            EduExpHashTable.Clear()
        End If
        ' This clear also follows an Edit load, so stale data can never survive to a later Close.
        EduExpHashTable.Clear()
    End Sub

    ''' <summary>
    ''' Closes without writing anything, so the table stays empty from construction.
    ''' </summary>
    Private Sub cmdEduDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.ParentForm.Close()
    End Sub

    Private Sub cmdEduUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SetTextValuesInLength(Me)
        If Trim(txtQual.Text) = "" Then
            MyCon.InformationMessage(Message("A108"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            txtQual.Focus()
            Exit Sub
        End If
        If Trim(txtMajSub.Text) = "" Then
            MyCon.InformationMessage(Message("A33"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            txtMajSub.Focus()
            Exit Sub
        End If
        If Trim(txtInstitute.Text) = "" Then
            MyCon.InformationMessage(Message("A109"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            txtInstitute.Focus()
            Exit Sub
        End If

        ' Hashtable.Add throws on a duplicate key, so the table is emptied before all eleven keys
        ' are added again.
        EduExpHashTable.Clear()
        EduExpHashTable.Add("QuaVal", CStr(Me.txtQual.Text))
        ' The Tag goes in unchanged: the picked code, 0 after a backspace, or whatever the
        ' designer set if no pick was made.
        EduExpHashTable.Add("QuaCode", Me.txtQual.Tag)
        EduExpHashTable.Add("CourseType", CStr(Me.cmbQualType.Text))
        EduExpHashTable.Add("MajSubVal", CStr(Me.txtMajSub.Text))
        EduExpHashTable.Add("MajSubCode", Me.txtMajSub.Tag)
        EduExpHashTable.Add("InstVal", CStr(Me.txtInstitute.Text))
        EduExpHashTable.Add("InstCode", Me.txtInstitute.Tag)
        EduExpHashTable.Add("YearPass", CStr(Me.txtYearPass.Text))
        EduExpHashTable.Add("GradePer", CStr(Me.txtGrade.Text))
        EduExpHashTable.Add("Skills", CStr(Me.txtSkills.Text))
        EduExpHashTable.Add("Achiev", CStr(Me.txtAchive.Text))
        Me.ParentForm.Close()

    End Sub
    ''' <summary>
    ''' The Hashtable indexer returns Nothing for a missing key, so an absent field loads as blank
    ''' instead of failing.
    ''' </summary>
    Private Sub LoadEducationInfo()
        txtQual.Text = EduExpHashTable("QuaVal")
        txtQual.Tag = EduExpHashTable("QuaCode")
        cmbQualType.Text = EduExpHashTable("CourseType")
        txtMajSub.Text = EduExpHashTable("MajSubVal")
        txtMajSub.Tag = EduExpHashTable("MajSubCode")
        txtInstitute.Text = EduExpHashTable("InstVal")
        txtInstitute.Tag = EduExpHashTable("InstCode")
        txtYearPass.Text = EduExpHashTable("YearPass")
        txtGrade.Text = EduExpHashTable("GradePer")
        txtSkills.Text = EduExpHashTable("Skills")
        txtAchive.Text = EduExpHashTable("Achiev")
        EduExpHashTable.Clear()

    End Sub
    Private Sub frmEducationEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optimizeMemory()
        ' Enter triggers Save and Esc triggers Close on the host form.
        Me.ParentForm.AcceptButton = Me.cmdSave
        Me.ParentForm.CancelButton = Me.cmdClose
        Me.Focus()
        txtQual.Focus()
    End Sub

    Private Sub txtQual_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQual.KeyPress
        ' Character 8 is Backspace, which wipes the whole value and resets the code to 0 instead
        ' of deleting one letter.
        If Asc(e.KeyChar) = 8 Then
            txtQual.Text = ""
            txtQual.Tag = 0
        Else
            ' Any other key opens the lookup, passing the pressed character to ShowQuick.
            ShowQuick(Me.ParentForm, txtQual, Message("Qual"), "Qualification", "Code", True, "DEGM", e.KeyChar, False, 0)
        End If
    End Sub
    Private Sub txtQual_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQual.DoubleClick
        ' Double-click opens the same lookup with an empty starting string.
        ShowQuick(Me.ParentForm, txtQual, Message("Qual"), "Qualification", "Code", True, "DEGM", "", False, 0)
    End Sub
    Private Sub txtMajSub_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMajSub.KeyPress
        If Asc(e.KeyChar) = 8 Then
            txtMajSub.Text = ""
            txtMajSub.Tag = 0
        Else
            ShowQuick(Me.ParentForm, txtMajSub, Message("MajSub"), "Major Subject", "Code", True, "MJDM", e.KeyChar, False, 0)
        End If
    End Sub
    Private Sub txtMajSub_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMajSub.DoubleClick
        ShowQuick(Me.ParentForm, txtMajSub, Message("MajSub"), "Major Subject", "Code", True, "MJDM", "", False, 0)
    End Sub
    Private Sub txtInstitute_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInstitute.KeyPress
        If Asc(e.KeyChar) = 8 Then
            txtInstitute.Text = ""
            txtInstitute.Tag = 0
        Else
            ShowQuick(Me.ParentForm, txtInstitute, Message("Inst"), "Institute", "Code", True, "INSI", e.KeyChar, False, 0)
        End If
    End Sub
    Private Sub txtInstitute_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInstitute.DoubleClick
        ShowQuick(Me.ParentForm, txtInstitute, Message("Inst"), "Institute", "Code", True, "INSI", "", False, 0)
    End Sub
End Class
