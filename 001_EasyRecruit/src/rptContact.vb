' Fills a DevExpress contact report with run-time values: before printing it writes today's date
' into the header, and as each contact name prints it updates a running total label. A counter
' field, shared between these handlers, holds the number of name cells printed.
Imports DevExpress.Data.Filtering

Public Class rptContact
    ''' <summary>
    ''' Count of name cells printed so far; it starts at zero for each report instance and is only
    ''' ever increased.
    ''' </summary>
    Dim i As Integer = 0

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        Me.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub rptContact_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        lbDate.Text = Format(Date.Today, DateFormat)
    End Sub

    Private Sub xrCode_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)

    End Sub

    Private Sub xrCode_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub xrName_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles xrName.AfterPrint
        ' Keeps the first five characters, since Mid counts from 1, so "Jonathan" becomes "Jonat".
        If xrName.Text.Length > 5 Then
            xrName.Text = Mid(xrName.Text, 1, 5)
        End If
    End Sub

    Private Sub xrName_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles xrName.BeforePrint
        ' The label is rewritten on every row, so it ends showing the final count, e.g. "Total
        ' Contacts: 3" after three names.
        i += 1
        clOrderCount.Text = ""
        clOrderCount.Text = "Total Contacts: " & i.ToString
    End Sub

    Private Sub xrClientName_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles xrClientName.BeforePrint

    End Sub
End Class
