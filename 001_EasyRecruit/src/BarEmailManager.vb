' Turns clicks on the email toolbar's bar items into public events of this class, so the form or
' control hosting it can react without touching the items themselves. Handlers bound through
' Handles clauses raise the matching event and pass the original sender and ItemClickEventArgs on
' unchanged. The class keeps no state of its own, and all mail work happens in whatever
' subscribes.
Imports DevExpress.XtraBars

Public Class BarEmailManager


    ''' <summary>
    ''' Every event uses the ItemClick signature, so a subscriber can read the clicked item from
    ''' e.Item just as if it had handled the bar item directly.
    ''' </summary>
    Public Event Email_Deleted(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
    Public Event Email_SendReceive(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
    Public Event Email_Forwarded(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
    Public Event Email_Reply(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
    Public Event Email_Print(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
    Public Event Email_barDeleteAll(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
    Public Event Email_barSendAll(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
    Public Event Email_barReceived(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)

    Public Event Email_ComposeMail(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)


    ''' <summary>
    ''' Raising with the same sender and e makes the event match the bar item's own click, and
    ''' RaiseEvent does nothing when no one has subscribed.
    ''' </summary>
    Private Sub barComposeMail_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barComposeMail.ItemClick
        RaiseEvent Email_ComposeMail(sender, e)
    End Sub

    Private Sub barPrint_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPrint.ItemClick
        RaiseEvent Email_Print(sender, e)
    End Sub

    Private Sub barForward_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barForward.ItemClick
        RaiseEvent Email_Forwarded(sender, e)
    End Sub

    Private Sub barReply_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barReply.ItemClick
        RaiseEvent Email_Reply(sender, e)
    End Sub

    Private Sub barDeleted_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barDeleted.ItemClick
        RaiseEvent Email_Deleted(sender, e)
    End Sub

    Private Sub barSendReceive_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barSendReceive.ItemClick

    End Sub

    Private Sub barDeleteAll_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        RaiseEvent Email_barDeleteAll(sender, e)
    End Sub

    ''' <summary>
    ''' The sub items map onto differently named events: barSubReceived raises Email_barReceived,
    ''' barSubSend raises Email_barSendAll, and barsubSendReceive raises Email_SendReceive.
    ''' </summary>
    Private Sub barSubReceived_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barSubReceived.ItemClick
        RaiseEvent Email_barReceived(sender, e)
    End Sub

    Private Sub barSubSend_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barSubSend.ItemClick
        RaiseEvent Email_barSendAll(sender, e)
    End Sub


    Private Sub barsubSendReceive_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barsubSendReceive.ItemClick
        RaiseEvent Email_SendReceive(sender, e)
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick

    End Sub
End Class
