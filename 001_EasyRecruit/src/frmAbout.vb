' Shows either the stored registration key and licensee or an unregistered notice with remaining
' days, fades the form in on load, and steps its opacity down before closing on OK.
Imports DevExpress.XtraGrid.Views.Grid
Imports FirebirdSql.Data.FirebirdClient
Imports FirebirdSql.Data
Public Class frmAbout

    Private Clear As Double
    Private Max_Opacity As Integer = 1
    Private i As Integer

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Me.Text = "About " & ComTitle

        If blnRegister = True Then
            Me.lblkey.Text = strRegkey
            Me.lbllicenseTo.Text = strRegTo
        Else
            Me.lblkey.Text = "Unregistered."
            Me.lbllicenseTo.Text = "Unregistered [ " & leftDays & " ] day(s) left."
        End If

        Me.Opacity = 0
        Me.Visible = True

        ' With the default step of 1 and Max_Opacity of 1, this runs twice: opacity 0, then 1
        ' after an empty-loop delay.
        For Clear = 0 To Max_Opacity
            For i = 0 To 400000
            Next
            Me.Opacity = Clear
            Me.Refresh()
        Next

        optimizeMemory()


    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click


        ' Steps from 1 down to 0 by 0.005, setting about 201 opacity values.
        For Clear = 1 To 0 Step -0.005
            Me.Opacity = Clear
        Next

        Me.Close()

        optimizeMemory()

    End Sub
End Class
