''' <summary>
''' Login dialog that checks a user name and password against the usermaster table and offers a
''' second mode for changing the password of the active user row. The hyperlink toggles between the
''' two panels, and the OK button's click handler picks its path by whether pnlMain is visible. On
''' success it writes the global strUser and strPwd and sets DialogResult so the caller can read
''' them once the dialog closes. The showFromPref flag, fixed at construction, decides whether
''' Cancel just closes the dialog or ends the application, and whether focus is moved on load.
''' </summary>
Public Class ERLogin

    ''' <summary>
    ''' Set once in the constructor and read by cmdCancel_Click and ERLogin_Load.
    ''' </summary>
    Private showFromPref As Boolean

    Sub New(Optional ByVal showFromPref As Boolean = False)
        Me.showFromPref = showFromPref
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Text = ComTitle & " Login..."
    End Sub
    ''' <summary>
    ''' Validates the visible panel's fields in order and stops at the first failure with a message
    ''' and focus on that field, so later fields are not checked until earlier ones pass.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            Dim i As Integer
            If pnlMain.Visible Then
                If TextEdit1.Text.Trim = "" Then
                    MyCon.InformationMessage(MainModule.Message("A63"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    TextEdit1.Focus()
                    Exit Sub
                Else
                    ' The key filter only blocks typed spaces, so the space check is repeated here
                    ' on the text itself.
                    If InStr(TextEdit1.Text, " ") > 0 Then
                        MyCon.InformationMessage(MainModule.Message("A93"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                        TextEdit1.Focus()
                        Exit Sub
                    End If
                End If
                If TextEdit2.Text.Trim = "" Then
                    MyCon.InformationMessage(MainModule.Message("A64"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    TextEdit2.Focus()
                    Exit Sub
                Else
                    If InStr(TextEdit2.Text, " ") > 0 Then
                        MyCon.InformationMessage(MainModule.Message("A93"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                        TextEdit2.Focus()
                        Exit Sub
                    End If
                End If

                ' The user name is matched case-insensitively by upper-casing both sides, and
                ' existence is checked before the password so a wrong name and a wrong password
                ' give the same message, A92, but focus the right box.
                i = MyCon.ExecuteScalar("Select Count(*) From usermaster Where upper(usernm)='" & ReplaceStr(TextEdit1.Text.ToUpper) & "'")
                If i > 0 Then
                    ' The password is compared in its encrypted form, so the pwd column holds
                    ' values produced by StringSecurity with EncryptString.
                    i = MyCon.ExecuteScalar("Select Count(*) From usermaster Where pwd='" & StringSecurity(TextEdit2.Text, SecurityMethod.EncryptString) & "' and upper(usernm)='" & ReplaceStr(TextEdit1.Text.ToUpper) & "'")
                    If i = 0 Then
                        MyCon.InformationMessage(MainModule.Message("A92"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                        TextEdit2.Focus()
                        TextEdit2.SelectAll()
                        Exit Sub
                    End If
                    ' The remember flag is set on the rows with active_flag=1, not selected by the
                    ' name typed here.
                    If chkRemPass.Checked = True Then MyCon.ExecuteNonQuery("update usermaster set remember=1 where active_flag=1")
                    strUser = TextEdit1.Text
                    strPwd = TextEdit2.Text
                    ' A value of 1 is DialogResult.OK, which closes a modal dialog; the globals
                    ' are set first so they are ready when ShowDialog returns.
                    Me.DialogResult = 1
                Else
                    MyCon.InformationMessage(MainModule.Message("A92"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    TextEdit1.Focus()
                    TextEdit1.SelectAll()
                    Exit Sub
                End If
            Else
                ' Change-password mode, reached only while pnlMain is hidden by the hyperlink.
                If Trim(txtoldPwd.Text) = "" Then
                    MyCon.InformationMessage(MainModule.Message("A81"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    txtoldPwd.Focus()
                    Exit Sub
                Else
                    If InStr(txtoldPwd.Text, " ") > 0 Then
                        MyCon.InformationMessage(MainModule.Message("A93"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                        txtoldPwd.Focus()
                        Exit Sub
                    End If
                End If
                If Trim(txtNewPass.Text) = "" Then
                    MyCon.InformationMessage(MainModule.Message("A82"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    txtNewPass.Focus()
                    Exit Sub
                Else
                    If InStr(txtNewPass.Text, " ") > 0 Then
                        MyCon.InformationMessage(MainModule.Message("A93"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                        txtNewPass.Focus()
                        Exit Sub
                    End If
                End If
                If Trim(txtRePass.Text) = "" Then
                    MyCon.InformationMessage(MainModule.Message("A85"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    txtRePass.Focus()
                    Exit Sub
                Else
                    If InStr(txtRePass.Text, " ") > 0 Then
                        MyCon.InformationMessage(MainModule.Message("A93"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                        txtRePass.Focus()
                        Exit Sub
                    End If
                End If

                Dim oldpwd As String
                ' The old password is matched only against rows with active_flag=1, and no user
                ' name is entered in this mode.
                oldpwd = MyCon.ExecuteScalar("Select pwd From usermaster Where pwd='" & StringSecurity(txtoldPwd.Text, SecurityMethod.EncryptString) & "' and active_flag=1")
                ' A Nothing result is taken as no matching active row and leads to message A84.
                If Not oldpwd Is Nothing Then
                    If txtNewPass.Text = txtRePass.Text Then
                        ' The new password is written to every row with active_flag=1, encrypted
                        ' the same way as the login check expects.
                        MyCon.ExecuteNonQuery("update usermaster set pwd='" & StringSecurity(txtNewPass.Text, SecurityMethod.EncryptString) & "' where active_flag=1")
                        MyCon.InformationMessage(MainModule.Message("A86"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                        strPwd = txtNewPass.Text
                        ' The user name is read back from the active row so strUser is set even
                        ' though this mode never asked for it.
                        strUser = MyCon.ExecuteScalar("Select usernm From usermaster Where active_flag=1")
                        Me.DialogResult = 1
                    Else
                        MyCon.InformationMessage(MainModule.Message("A83"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                        txtNewPass.Focus()
                        ' Both new-password boxes are cleared on a mismatch, but the old password
                        ' is kept.
                        txtNewPass.Text = ""
                        txtRePass.Text = ""
                        Exit Sub
                    End If
                Else
                    MyCon.InformationMessage(MainModule.Message("A84"), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                    txtoldPwd.Focus()
                    txtoldPwd.SelectAll()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Error, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)

        Finally
            ' Runs after every path, including each Exit Sub and any caught exception.
            optimizeMemory()
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Opened from preferences, Cancel only closes the dialog; otherwise End stops the whole
        ' application, because there is no login to fall back to.
        If showFromPref Then
            Me.DialogResult = DialogResult.Cancel
        Else
            End
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress, TextEdit2.KeyPress, txtNewPass.KeyPress, txtoldPwd.KeyPress, txtRePass.KeyPress
        ' Drops apostrophe and space keystrokes in all five password and name boxes before they
        ' reach the text.
        If e.KeyChar = "'" Or Asc(e.KeyChar) = 32 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ERLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With showFromPref set, focus goes to txtoldPwd and one Tab is sent, so it moves to the
        ' next control in the tab order.
        If showFromPref Then
            txtoldPwd.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub HyperLinkEdit1_OpenLink(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles HyperLinkEdit1.OpenLink
        ' The link's own text holds the mode, so these captions must match exactly for the toggle
        ' to work.
        If HyperLinkEdit1.Text = "Change Password" Then
            pnlChangePwd.Visible = True
            pnlMain.Visible = False
            HyperLinkEdit1.Text = "Back"
            ' Entering either mode clears that mode's boxes, so no earlier input carries over.
            txtNewPass.Text = ""
            txtoldPwd.Text = ""
            txtRePass.Text = ""
            txtoldPwd.Focus()
            cmdOK.Text = "Change"
        Else
            pnlChangePwd.Visible = False
            pnlMain.Visible = True
            HyperLinkEdit1.Text = "Change Password"
            TextEdit1.Text = ""
            TextEdit2.Text = ""
            TextEdit1.Focus()
            cmdOK.Text = "OK"
        End If
    End Sub

    ''' <summary>
    ''' Empty handler.
    ''' </summary>
    Private Sub TextEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    ''' <summary>
    ''' Empty handler.
    ''' </summary>
    Private Sub TextEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged

    End Sub
End Class
