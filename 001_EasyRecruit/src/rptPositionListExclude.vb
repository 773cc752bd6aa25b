''' <summary>
''' Report that counts each printed xrCode row in a shared counter and shows the running count in
''' clOrderCount as "Total Candidates". When printing starts, it writes today's date into lbDate.
''' </summary>
Public Class rptPositionListExclude

    ''' <summary>
    ''' Runs the parameterless constructor first, so the controls exist before the report is added
    ''' to the given container.
    ''' </summary>
    Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)

    End Sub

    Sub New()
        InitializeComponent()
    End Sub
    Private Sub rptPositionList_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        Me.lbDate.Text = Format(Date.Today, DateFormat)
        ' Resetting the counter here stops a repeated print from continuing the previous count.
        i = 0
    End Sub
#Region "Chnage style"
    Dim i As Int32 = 0
    Private Sub xrCode_BeforePrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles xrCode.BeforePrint
        i = i + 1
        Me.clOrderCount.Text = ""
        Me.clOrderCount.Text = "Total Candidates: " & i.ToString
    End Sub

    Private Sub xrTotalAmount_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles xrTotalAmount.AfterPrint

    End Sub

    Private Sub xrCode_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles xrCode.AfterPrint
        ' A single row with a blank code counts as no data, so the count of 1 set before printing
        ' is shown as 0.
        If i = 1 And Me.xrCode.Text.Trim = "" Then
            i = 0
            Me.clOrderCount.Text = ""
            Me.clOrderCount.Text = "Total Candidates: " & i.ToString
        End If
    End Sub


    Private Sub XrRegDate_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles XrRegDate.AfterPrint

    End Sub

#End Region

    Private Sub XrRegDate_Draw(ByVal sender As Object, ByVal e As DevExpress.XtraReports.UI.DrawEventArgs) Handles XrRegDate.Draw

    End Sub
End Class
