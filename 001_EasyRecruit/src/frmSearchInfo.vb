' Fades the form in on load, and on OK optionally stores "ShowMe" = "F" under a LocalMachine
' registry key, fades out and returns OK.
Imports Microsoft.Win32

Public Class frmSearchInfo
    Dim Clear As Double

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            If Me.chkShow.CheckState = CheckState.Checked Then
                Using key As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\CYVATO")
                    key.SetValue("ShowMe", "F")
                End Using
            End If
            Clear = 1
            ' The fade-out takes about 200 steps of 0.005 and does not call Refresh, unlike the
            ' fade-in.
            For Clear = 1 To 0 Step -0.005
                Me.Opacity = Clear
            Next
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MyCon.InformationMessage(ex.Message, MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            ' OK is returned even after an error, so the caller carries on.
            Me.DialogResult = DialogResult.OK
        End Try
    End Sub

    Private Sub frmSearchInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Opacity = 0
        Me.Visible = True
        Clear = 0
        ' With steps of 0.009, the last value is about 0.999 (111 × 0.009), since the next step
        ' (about 1.008) passes 1.
        For Clear = 0 To 1 Step 0.009
            Me.Opacity = Clear
            Me.Refresh()
        Next


    End Sub

End Class
