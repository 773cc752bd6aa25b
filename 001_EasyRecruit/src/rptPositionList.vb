''' <summary>
''' Prints a DevExpress position list stamped with today's date, and keeps a running row count in
''' clOrderCount. The shared counter i is zeroed when the report starts printing, goes up once per
''' xrCode row, and is set back to zero if the only row has an empty code.
''' </summary>
Public Class rptPositionList


    Private Sub rptPositionList_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        lbDate.Text = Format(Date.Today, DateFormat)
        ' Zeroing here makes a reprint count from zero again.
        i = 0

    End Sub
    Dim i As Integer = 0
    Private Sub xrCode_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles xrCode.BeforePrint
        i += 1
        clOrderCount.Text = ""
        ' The label is rewritten on every row, so the last row leaves the final total.
        clOrderCount.Text = "Total Candidates: " & i.ToString
    End Sub

    Private Sub xrTotalAmount_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles xrTotalAmount.AfterPrint
    End Sub

    Private Sub xrCode_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles xrCode.AfterPrint
        ' A single row with a blank code counts as no candidates, so the label shows "Total
        ' Candidates: 0".
        If i = 1 And xrCode.Text.Trim = "" Then
            i = 0
            clOrderCount.Text = ""
            clOrderCount.Text = "Total Candidates: " & i.ToString
        End If
    End Sub

    Private Sub XrRegDate_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles XrRegDate.AfterPrint

    End Sub

    Private Sub XrRegDate_Draw(ByVal sender As Object, ByVal e As DevExpress.XtraReports.UI.DrawEventArgs) Handles XrRegDate.Draw

    End Sub
End Class
