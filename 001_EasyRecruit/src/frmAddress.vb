Imports System.Text.RegularExpressions
''' <summary>
''' A dialog that adds or edits one CONTACTMASTER row, a contact that is either linked to a client
''' (type index 0, with REFID set to the client code) or not. The constructor stores the save mode,
''' the caller context and the IDs. The Load handler uses them to choose and lock the contact type,
''' look up the client name in CLIENT and, when editing, load the existing row through FillDetails.
''' cmdSave_Click checks the inputs, builds an INSERT or UPDATE from the boxes, runs it, sets NewCID
''' and ChangeInContacts, and closes with OK. The client box's Tag holds the client code that save
''' writes as REFID.
''' </summary>
Public Class frmAddress
   Inherits DevExpress.XtraEditors.XtraForm

#Region "       Variables Declaration       "
   ''' <summary>
   ''' strSavemode "N" means a new contact and any other value means edit; strCompanyOther is
   ''' compared with "Client", "tCompany" and "Other", and anything else falls to the edit-mode
   ''' Candidate branch.
   ''' </summary>
   Dim strSavemode, strCompanyOther As String
   Dim RefID, ContactID As Integer
   Dim qry As String
   ''' <summary>
   ''' Holds the CID written by the last successful save, either the new key or ContactID on update;
   ''' it stays 0 if no save succeeds.
   ''' </summary>
   Public NewCID As Integer = 0
#End Region


   Public Sub New()
      MyBase.New()
      InitializeComponent()
   End Sub
   ''' <summary>
   ''' ClientID and ContactID default to 0, which the "tCompany" new branch and the "Other" edit
   ''' branch read as no client.
   ''' </summary>
   Public Sub New(ByVal strSavemode As String, ByVal strCompanyOther As String, Optional ByVal ClientID As Integer = 0, Optional ByVal ContactID As Integer = 0)
      MyBase.New()
      InitializeComponent()
      Me.strSavemode = strSavemode
      Me.strCompanyOther = strCompanyOther
      Me.RefID = ClientID
      Me.ContactID = ContactID
   End Sub

   ''' <summary>
   ''' Setting SelectedIndex raises SelectedIndexChanged, which enables panClient for index 0, so
   ''' the explicit panClient.Enabled = False lines must come after the index is set.
   ''' </summary>
   Private Sub frmAddress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      If strSavemode = "N" Then
         If strCompanyOther = "Client" Then
            Me.cmbContactType.SelectedIndex = 0
            cmbContactType.Enabled = False
            Me.txtClient.Text = MyCon.ExecuteScalar("select clname from CLIENT where clcode=" & RefID & "")
            Me.txtClient.Tag = RefID
            Me.cmbContactType.Enabled = False
            Me.panClient.Enabled = False
         ElseIf strCompanyOther = "tCompany" Then
            Me.cmbContactType.Enabled = False
            ' With no client code, a "tCompany" contact starts as Other (index 1); with one, it is
            ' Client and the name box is locked.
            If RefID = 0 Then
               Me.cmbContactType.SelectedIndex = 1
            Else
               Me.cmbContactType.SelectedIndex = 0
               Me.txtClient.Text = MyCon.ExecuteScalar("select clname from CLIENT where clcode=" & RefID & "")
               Me.txtClient.Enabled = False
               Me.txtClient.Tag = RefID
            End If
         Else
            Me.cmbContactType.SelectedIndex = 1
         End If
      Else
         ' Boxes are filled from the stored row first; the branches below only set the type and
         ' client.
         Call FillDetails(Me.ContactID)
         If strCompanyOther = "Client" Then
            Me.cmbContactType.SelectedIndex = 0
            Me.txtClient.Text = MyCon.ExecuteScalar("select clname from CLIENT where clcode=" & RefID & "")
            Me.txtClient.Tag = RefID
            Me.cmbContactType.Enabled = False
            Me.panClient.Enabled = False
         ElseIf strCompanyOther = "Other" Then
            If Me.RefID > 0 Then
               Me.cmbContactType.SelectedIndex = 0
               Me.cmbContactType.Enabled = False
               Me.txtClient.Text = MyCon.ExecuteScalar("select clname from CLIENT where clcode=" & RefID & "")
               Me.txtClient.Tag = RefID
               Me.txtClient.Enabled = False
            Else
               Me.cmbContactType.SelectedIndex = 1
            End If
         ElseIf strCompanyOther = "tCompany" Then
            Me.cmbContactType.SelectedIndex = 1
            Me.cmbContactType.Enabled = False
         Else
            ' This context rebuilds the list with a third item, so the contact is saved with CFLAG
            ' 2.
            Me.cmbContactType.Properties.Items.Clear()
            Me.cmbContactType.Properties.Items.Add("Client")
            Me.cmbContactType.Properties.Items.Add("Other")
            Me.cmbContactType.Properties.Items.Add("Candidate")
            Me.cmbContactType.SelectedIndex = 2
            Me.cmbContactType.Enabled = False
         End If
         Me.txtName.SelectAll()
      End If
      Me.txtName.Focus()
      optimizeMemory()
   End Sub


#Region "       Function Declaration       "

   Private Sub FillDetails(ByVal CIDtmp As Integer)
      Dim rs As FirebirdSql.Data.FirebirdClient.FbDataReader
      Try
         qry = "SELECT FNAME,LNAME,CONTACTNO,DNAME,EMAIL,CFLAG,MOBILE FROM CONTACTMASTER WHERE CID =" & Val(CIDtmp) & ""
         rs = MyCon.ExecuteReader(qry)
         If rs.Read Then
            ' Only FNAME and LNAME are read without an IsDBNull check; LNAME is shown in the job
            ' title box and saved back to LNAME.
            txtName.Text = rs("FNAME")
            Me.txtJobTitle.Text = rs("LNAME")
            Me.txtDept.Text = IIf(IsDBNull(rs("DNAME")), "", rs("DNAME"))
            Me.txtPhone.Text = IIf(IsDBNull(rs("CONTACTNO")), "", rs("CONTACTNO"))
            Me.txtMobile.Text = IIf(IsDBNull(rs("MOBILE")), "", rs("MOBILE"))
            Me.txtEmail.Text = IIf(IsDBNull(rs("EMAIL")), "", rs("EMAIL"))
         End If
      Catch Exp As Exception
         MyCon.InformationMessage(Exp.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
      Finally
         ' Runs whether or not a row was found; with no row the boxes keep their current text.
         If rs IsNot Nothing Then rs.Close()
      End Try
   End Sub
#End Region

   Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
      Try
         If Trim(Me.txtName.Text) = "" Then
            MyCon.InformationMessage(Message("A104") & " name.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Me.txtName.Focus()
            Exit Sub
         ElseIf Trim(Me.txtEmail.Text) = "" Then
            MyCon.InformationMessage(Message("A104") & " email.", MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Me.txtEmail.Focus()
            Exit Sub
         ElseIf Not Regex.Match(Trim(Me.txtEmail.Text), "^([\w-]+\.)*?[\w-]+@[\w-]+\.([\w-]+\.)*?[\w]+$").Success Then

            MyCon.InformationMessage(Message("A9"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            Me.txtEmail.Focus()
            Exit Sub
         End If
         ' A client is required only for the Client type; if missing, the client panel is unlocked
         ' so one can be picked.
         If Me.cmbContactType.SelectedIndex = 0 Then
            If Me.cmbContactType.SelectedIndex = 0 Then
               If Trim(Me.txtClient.Text) = "" Then
                  MyCon.InformationMessage(Message("A5"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                  Me.panClient.Enabled = True
                  Me.txtClient.Enabled = True
                  Me.txtClient.Focus()
                  Exit Sub
               End If
            End If
         End If
         If strSavemode = "N" Then
            ' The value from GetMaximumFromDatabase over CONTACTMASTER.CID becomes the new row's
            ' key and NewCID.
            NewCID = MyCon.GetMaximumFromDatabase("CONTACTMASTER", "CID")
            ' REFID takes the client Tag only for index 0, otherwise 0, and CFLAG stores the index
            ' itself. For example, Tag 12 with index 0 gives REFID 12 and CFLAG 0. Text values
            ' pass through ReplaceStr before quoting.
            qry = "INSERT INTO CONTACTMASTER (CID,REFID,FNAME,LNAME,CONTACTNO,DNAME,EMAIL,CFLAG,MOBILE) " & _
                           " VALUES ( " & NewCID & "," & IIf(cmbContactType.SelectedIndex = 0, Val(Me.txtClient.Tag), 0) & _
                           ",  '" & ReplaceStr(Trim(Me.txtName.Text)) & _
                           "','" & ReplaceStr(Trim(Me.txtJobTitle.Text)) & _
                           "','" & ReplaceStr(Trim(Me.txtPhone.Text)) & _
                           "','" & ReplaceStr(Trim(Me.txtDept.Text)) & _
                           "',  '" & ReplaceStr(Trim(Me.txtEmail.Text)) & _
                           "'," & Val(Me.cmbContactType.SelectedIndex) & _
                           ",'" & ReplaceStr(Trim(Me.txtMobile.Text)) & "')"
         Else
            ' Same column mapping as the insert, keyed on the ContactID given to the constructor.
            qry = "UPDATE CONTACTMASTER SET REFID = " & IIf(cmbContactType.SelectedIndex = 0, Val(Me.txtClient.Tag), 0) & _
                 ", FNAME = '" & ReplaceStr(Trim(Me.txtName.Text)) & _
                 "', LNAME = '" & ReplaceStr(Trim(Me.txtJobTitle.Text)) & _
                 "',  CONTACTNO = '" & ReplaceStr(Trim(Me.txtPhone.Text)) & _
                 "', DNAME = '" & ReplaceStr(Trim(Me.txtDept.Text)) & _
                 "', EMAIL = '" & ReplaceStr(Trim(Me.txtEmail.Text)) & _
                 "',  CFLAG = " & Val(Me.cmbContactType.SelectedIndex) & _
                 ",MOBILE= '" & ReplaceStr(Trim(Me.txtMobile.Text)) & "'" & _
                 " WHERE (CID = " & Val(ContactID) & ")"
            NewCID = ContactID
         End If
         ' ChangeInContacts and the OK result are set only if this call does not throw; on an
         ' error the message is shown and the dialog stays open.
         MyCon.ExecuteScalar(qry)
         ChangeInContacts = True
         Me.DialogResult = Windows.Forms.DialogResult.OK
      Catch Exp As Exception
         MyCon.InformationMessage(Exp.ToString, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
      Finally
         optimizeMemory()
      End Try
   End Sub

   Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
      Me.DialogResult = Windows.Forms.DialogResult.Cancel
      optimizeMemory()
   End Sub

   Private Sub cmbContactType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbContactType.SelectedIndexChanged
      If Me.cmbContactType.SelectedIndex = 0 Then
         Me.panClient.Enabled = True
      Else
         Me.panClient.Enabled = False
      End If

   End Sub
   ''' <summary>
   ''' Backspace clears both the name and the Tag, so the client must be chosen again. Any other key
   ''' is passed to ShowQuick as the starting text for a lookup on Client by CLCODE.
   ''' </summary>
   Private Sub txtClient_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtClient.KeyPress
      If Asc(e.KeyChar) = Keys.Back Then
         Me.txtClient.Text = ""
         Me.txtClient.Tag = 0
      Else
         ShowQuick(Me, txtClient, Message("Company"), "Client", "CLCODE", False, "", e.KeyChar, False, 0)
      End If
   End Sub


   Private Sub txtClient_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClient.DoubleClick
      ' Same lookup as typing, but opened with no starting text.
      ShowQuick(Me, txtClient, Message("Company"), "Client", "CLCODE", False, "", "", False, 0)
   End Sub
End Class
