''' <summary>
''' Cancel sets the shared blnCancel flag to True and closes this form, silently ignoring any
''' exception.
''' </summary>
Public Class frmProgressbar

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub cmdCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            blnCancel = True
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
End Class
