''' <summary>
''' Fills in an invoice report as it prints, row by row. Each detail row gets a serial number from a
''' counter kept on the instance. After each amount prints, that amount is added to a running
''' subtotal held in the subtotal label's own text. Tax, service tax, education cess and the grand
''' total are then recomputed from that subtotal, each percentage taken from the Tag of its label.
''' </summary>
Public Class rptInvoice
    Dim i As Integer = 0
    Private Sub xrAmount_AfterPrint(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles xrAmount.AfterPrint
        lbDate.Text = Format(Date.Today, DateFormat)
        ' Val reads the previous subtotal text, so "120.00" plus an amount of "30" gives 150.
        xrSubTotal.Text = Val(xrSubTotal.Text) + Val(xrAmount.Text)
        If xrSubTotal.Text.Trim <> "" Then
            ' The "#.00" pattern drops a leading zero, so zero prints as ".00".
            xrSubTotal.Text = String.Format("{0:#.00}", Val(xrSubTotal.Text))
        End If
        ' Subtotal 150 with a Tag of 10 gives 15, shown as "15.00".
        xrTaxAmount.Text = (Val(xrSubTotal.Text) * Val(xrTax.Tag)) / 100

        If xrTaxAmount.Text.Trim <> "" Then
            xrTaxAmount.Text = String.Format("{0:#.00}", Val(xrTaxAmount.Text))
        End If

        xrSerTaxAmount.Text = (Val(xrSubTotal.Text) * Val(xrSerTax.Tag)) / 100
        If xrSerTaxAmount.Text.Trim <> "" Then
            xrSerTaxAmount.Text = String.Format("{0:#.00}", Val(xrSerTaxAmount.Text))
        End If

        xrEduCessAmount.Text = (Val(xrSubTotal.Text) * Val(xrEduCess.Tag)) / 100

        If xrEduCessAmount.Text.Trim <> "" Then
            xrEduCessAmount.Text = String.Format("{0:#.00}", Val(xrEduCessAmount.Text))
        End If

        xrTotal.Text = Val(xrSubTotal.Text) + Val(xrTaxAmount.Text) + Val(xrSerTaxAmount.Text) + Val(xrEduCessAmount.Text)

        If xrTotal.Text.Trim <> "" Then
            xrTotal.Text = String.Format("{0:#.00}", Val(xrTotal.Text))
        End If
    End Sub

    Private Sub xrSrNo_BeforePrint(ByVal sender As Object, _
                                   ByVal e As System.Drawing.Printing.PrintEventArgs) Handles xrSrNo.BeforePrint
        ' The counter is a class field, so it keeps rising across every row of this report
        ' instance.
        i = i + 1
        xrSrNo.Text = i.ToString
    End Sub


    Private Sub rptInvoice_BeforePrint(ByVal sender As Object, _
                                       ByVal e As System.Drawing.Printing.PrintEventArgs) Handles MyBase.BeforePrint
        lbDate.Text = Format(Date.Today, DateFormat)
    End Sub

    Private Sub xrRate_BeforePrint(ByVal sender As Object, _
                                   ByVal e As System.Drawing.Printing.PrintEventArgs) Handles xrRate.BeforePrint
        ' Only a percentage carries the "  %" suffix; a flat fee prints as it is stored.
        If xrRate.Text.EndsWith("%") Then
            xrRate.Text = String.Format("{0:#.00}", Val(Mid(xrRate.Text, 1, xrRate.Text.Length - 2))) & Mid(xrRate.Text, xrRate.Text.Length - 2, 3)
        End If
    End Sub

End Class
