'' Form Name    : frmFollowUpContractEntry
'' Purpose      : Entry form for FollowUp/ Contract
'' 

#Region "Imports"

Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Web.Mail
Imports System.IO
Imports LumiSoft.Net.SMTP.Client
Imports LumiSoft.Net.Mime
Imports Microsoft.Office.Interop
Imports System.drawing.image
Imports System.Globalization.CultureInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraCharts
#End Region 'Imports

''' <summary>
''' A single dialog edits either a follow-up (date and remark) or a contract (signer, start and end
''' dates, remark and an optional attached file), and the Mode string given to the constructor picks
''' which panel is shown. Values travel both ways through the shared EduExpHashTable: in the edit
''' modes the load handler reads existing values from it, then it is cleared. The save buttons
''' refill it with the entered values. So the caller must fill the table before showing the form in
''' an edit mode, and it finds the table empty unless a save ran.
''' </summary>
Public Class frmFollowUpContractEntry

#Region "Class Level Variables"

    ''' <summary>
    ''' One of "FollowUp", "WorkDone", "FWEdit", "ConNew" or "ConEdit"; any other value leaves both
    ''' panels unconfigured on load.
    ''' </summary>
    Private Mode As String
    ''' <summary>
    ''' Limits the signer lookup to contacts whose REFID equals this value; it defaults to 0 when
    ''' not passed.
    ''' </summary>
    Private ClCode As Integer
    ''' <summary>
    ''' Raw bytes of the attached contract file, or Nothing when no file is attached.
    ''' </summary>
    Private MyData As Byte()
    ''' <summary>
    ''' Holds only the file name without its folder, while the button edit shows the full path after
    ''' browsing.
    ''' </summary>
    Private strAtachnm As String = ""

#End Region 'Class Level Variables

#Region "Class Level Methods"

    Public Sub New(ByVal tMode As String, Optional ByVal tCLCode As Integer = 0)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Call IntializeSecurity(Me, False, "")

        'Add any initialization after the InitializeComponent() call
        'Field Initialization
        Mode = tMode
        ClCode = tCLCode
    End Sub 'New

    Private Sub LoadFollowUpDetails()

        ' Reads the keys written by cmdFolSave_Click, so both methods must use the same key names.
        Me.dtpFolDate.EditValue = EduExpHashTable.Item("FOLLUPDT")
        Me.txtFolRemark.Text = CType(EduExpHashTable.Item("REMARK"), String)

    End Sub 'LoadFollowUpDetails

    Private Sub cmdFolClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFolClose.Click
        Call Me.Close()
    End Sub 'cmdFolClose_Click

    Private Sub cmdFolSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFolSave.Click
        ' Only the remark is required; the follow-up date is stored as whatever the date editor
        ' holds.
        If Trim(Me.txtFolRemark.Text) = "" Then
            Call MyCon.InformationMessage(Message("A119"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Call Me.txtFolRemark.Focus()
            Exit Sub
        End If
        ' The table is cleared first so that no contract keys remain beside the follow-up values.
        EduExpHashTable.Clear()
        EduExpHashTable.Add("FOLLUPDT", Me.dtpFolDate.EditValue)
        EduExpHashTable.Add("REMARK", Me.txtFolRemark.Text)
        Call Me.Close()
    End Sub

    Private Sub txtSignedBy_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSignedBy.KeyPress

        'To display data for quick find when pressing any key
        If Asc(e.KeyChar) = Keys.Space Then
            ' Space opens a quick-find list of that client's contacts with cflag 0. The save reads
            ' the chosen contact's CID from the Tag.
            Call ShowQuick(Me, Me.txtSignedBy, "SELECT CID, FNAME As NAME FROM CONTACTMASTER WHERE (REFID = " & ClCode & ") and cflag=0", "Signed By", "CID", False, "", CStr(e.KeyChar), False, 0)
        ElseIf Asc(e.KeyChar) = Keys.Back Then
            ' Backspace clears the whole choice instead of one character, resetting the Tag to 0
            ' as well.
            Me.txtSignedBy.Text = ""
            Me.txtSignedBy.Tag = 0
        End If
    End Sub

    Private Sub txtSignedBy_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSignedBy.DoubleClick
        Call ShowQuick(Me, Me.txtSignedBy, "SELECT CID, FNAME As NAME FROM CONTACTMASTER WHERE (REFID = " & ClCode & ") and cflag=0", "Signed By", "CID", False, "", "", False, 0)
    End Sub

    Private Sub cmdConSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConSave.Click
        Try

            If Trim(Me.txtSignedBy.Text) = "" Then
                Call MyCon.InformationMessage(Message("A51"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Call Me.txtSignedBy.Focus()
                Exit Sub
            ElseIf Format(Me.dtpStartDate.EditValue, "yyyy/MM/dd") > Format(Me.dtpEndDate.EditValue, "yyyy/MM/dd") Then
                Call MyCon.InformationMessage(Message("A115"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Call Me.dtpStartDate.Focus()
                Exit Sub
            End If

            EduExpHashTable.Clear()
            EduExpHashTable.Add("NAME", Me.txtSignedBy.Text)
            EduExpHashTable.Add("CID", Me.txtSignedBy.Tag)
            EduExpHashTable.Add("CONTRSTDT", Me.dtpStartDate.EditValue)
            EduExpHashTable.Add("CONTRENDT", Me.dtpEndDate.EditValue)
            EduExpHashTable.Add("REMARK", Me.txtConRemark.Text)
            ' The ATTACHMENT key is added even when empty, so a reader of the table always finds
            ' it.
            If Not MyData Is Nothing Then
                EduExpHashTable.Add("ATTACHMENT", MyData)
            Else
                EduExpHashTable.Add("ATTACHMENT", Nothing)
            End If
            EduExpHashTable.Add("ATTACHNM", strAtachnm)
            ' The form closes by setting DialogResult, unlike the follow-up save, which calls
            ' Close directly.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdConClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConClose.Click
        Call Me.Close()
    End Sub

    Private Sub LoadContractDetails()

        Me.txtSignedBy.Text = CType(EduExpHashTable.Item("NAME"), String)
        Me.txtSignedBy.Tag = EduExpHashTable.Item("CID")

        Me.dtpStartDate.EditValue = EduExpHashTable.Item("CONTRSTDT")
        Me.dtpEndDate.EditValue = EduExpHashTable.Item("CONTRENDT")
        Me.txtConRemark.Text = CType(EduExpHashTable.Item("REMARK"), String)
        ' A DBNull attachment leaves MyData unchanged, which is Nothing on a newly built form.
        If IsDBNull(EduExpHashTable.Item("ATTACHMENT")) = False Then
            MyData = CType(EduExpHashTable.Item("ATTACHMENT"), Byte())
        End If
        strAtachnm = CType(EduExpHashTable.Item("ATTACHNM"), String)
        Me.ButtonEdit1.Text = CType(EduExpHashTable.Item("ATTACHNM"), String)
    End Sub

    Private Sub frmFollowUpContractEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Defaults to today's date; in the edit modes the loaded values then overwrite these.
        Me.dtpFolDate.EditValue = Now().Date
        Me.dtpStartDate.EditValue = Now().Date
        Me.dtpEndDate.EditValue = Now().Date

        If Mode = "FollowUp" Or Mode = "WorkDone" Or Mode = "FWEdit" Then
            Me.AcceptButton = Me.cmdFolSave
            Me.CancelButton = Me.cmdFolClose
            Me.panFollowUp.Visible = True
            Me.panContract.Visible = False

            'Size the window to the visible panel
            Me.Height = Me.panFollowUp.Height + 30
            Me.Width = Me.panFollowUp.Width + 10

            If Mode = "WorkDone" Then
                ' In WorkDone mode a completed follow-up cannot be dated later than today.
                dtpFolDate.Properties.MaxValue = Now.Date
            End If


            If Mode = "FWEdit" Then Call LoadFollowUpDetails()

            Me.panFollowUp.Dock = DockStyle.Fill
            Call Me.dtpFolDate.Focus()
        ElseIf Mode = "ConNew" Or Mode = "ConEdit" Then
            Me.AcceptButton = Me.cmdConSave
            Me.CancelButton = Me.cmdConClose
            Me.panFollowUp.Visible = False
            Me.panContract.Visible = True

            Me.panContract.Left = 0
            Me.panContract.Top = 0
            'Size the window to the visible panel
            Me.Height = Me.panContract.Height + 30
            Me.Width = Me.panContract.Width + 10
            If Mode = "ConEdit" Then Call LoadContractDetails()
            Me.panContract.Dock = DockStyle.Fill
            Call Me.txtSignedBy.Focus()
        End If
        ' Runs after the details are loaded, so values from the caller are not mistaken for a
        ' saved result.
        EduExpHashTable.Clear()
        Call optimizeMemory()
    End Sub

    Private Sub frmFollowUpContractEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        'To handle the Escape key
        If e.KeyCode = Keys.Escape Then
            ' Escape leaves the table empty, so the caller sees the same result as with no save.
            EduExpHashTable.Clear()
            Call Me.Close()
        End If

    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        Dim fdoc As New System.Windows.Forms.OpenFileDialog

        Try
            Dim _result As Integer = fdoc.ShowDialog


            If _result = DialogResult.OK Then
                Dim obj As FileInfo
                obj = New FileInfo(fdoc.FileName)

                ' The limit 5242880 is 5 × 1024 × 1024 bytes, the 5MB named in the message; a file
                ' of exactly that size is refused.
                If obj.Length < 5242880 Then
                    Dim stream As New System.IO.FileStream(fdoc.FileName, IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
                    ' A VB array bound is its last index, so a 10-byte file gives MyData(9), which
                    ' holds exactly 10 bytes.
                    ReDim MyData(CInt(stream.Length) - 1)
                    stream.Read(MyData, 0, stream.Length)
                    stream.Close()
                    stream = Nothing

                    strAtachnm = System.IO.Path.GetFileName(fdoc.FileName)
                    Me.ButtonEdit1.Text = fdoc.FileName

                Else
                    MyCon.InformationMessage("Document size is too large. Please select document upto 5MB size.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    Exit Sub
                End If

            Else
                ' Cancelling the file dialog clears the attachment only for a new contract; in
                ' ConEdit the loaded attachment is kept.
                If Mode = "ConNew" Then
                    Me.ButtonEdit1.Text = ""
                    MyData = Nothing
                    strAtachnm = ""
                End If
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
        Finally
            fdoc.Dispose()
        End Try
    End Sub

    Private Sub ButtonEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit1.EditValueChanged

    End Sub

#End Region 'Class Level Methods

End Class
