' Handlers for the position entry form's four selection grids (gvQual, gvIndu, gvLoc, gvSub) and
' its lookup and numeric input boxes. Each grid has a STATUS column holding 1 or 0. Three paths
' write it for the focused row: the matching Rescheck* check editor, the space key, and a mouse
' click. The Rescheck* handlers also convert between the editor's stored value and its check
' state. The text boxes are cleared and passed to ShowQuick on double-click, and the contact
' lookup depends on the Tag that the client lookup leaves on txtClName.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views
Imports DevExpress
Imports System.Drawing.Printing
Imports System.Media

Partial Public Class FrmERPositonEntry
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Applies one shared look to a grid view. Users can sort but cannot move, group or filter
    ''' columns from the headers. The auto-filter row stays visible, which is why the MouseUp
    ''' handlers below skip that row. SetGridColors runs last, after all the options are set.
    ''' </summary>
    Private Sub GridProperties(ByVal GView As DevExpress.XtraGrid.Views.Grid.GridView)
        GView.OptionsCustomization.AllowColumnMoving = False
        GView.OptionsCustomization.AllowFilter = False
        GView.OptionsCustomization.AllowGroup = False
        GView.OptionsCustomization.AllowSort = True
        GView.OptionsSelection.EnableAppearanceFocusedCell = False
        GView.OptionsView.ShowAutoFilterRow = True
        GView.OptionsView.ShowDetailButtons = False
        GView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        GView.OptionsView.ShowGroupPanel = False
        GView.OptionsView.ShowIndicator = False
        SetGridColors(GView)
    End Sub
    ''' <summary>
    ''' Turns the stored value into a check state by comparing its text. For example, Integer 1
    ''' becomes "1", which is Checked, and "2" or "Maybe" becomes Indeterminate. A Nothing value
    ''' returns before e.Handled is set, so the editor applies its own conversion.
    ''' </summary>
    Private Sub Rescheckqual_QueryCheckStateByValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryCheckStateByValueEventArgs) Handles Rescheckqual.QueryCheckStateByValue
        If e.Value Is Nothing Then Return

        Select Case e.Value.ToString()
            Case "True", "Yes", "1" : e.CheckState = CheckState.Checked
            Case "False", "No", "0" : e.CheckState = CheckState.Unchecked
            Case Else : e.CheckState = CheckState.Indeterminate
        End Select
        ' Setting Handled makes the editor use the CheckState assigned above.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Reverse conversion for Rescheckqual. It returns a value of the same type as the editor's
    ''' current EditValue, so a String field gets "Yes"/"No" and a Boolean field gets True/False. It
    ''' also writes 1 or 0 into STATUS on gvQual's focused row. For example, EditValue "No" plus the
    ''' user checking the box gives e.Value "Yes" and STATUS 1.
    ''' </summary>
    Private Sub Rescheckqual_QueryValueByCheckState(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryValueByCheckStateEventArgs) Handles Rescheckqual.QueryValueByCheckState
        Dim cbe As CheckEdit = sender
        Dim val As Object = cbe.EditValue

        Dim CrCheck, NoCreditCheck, y, y1 As Integer
        Select Case e.CheckState
            Case CheckState.Checked
                ' The type test uses the value held before this change, so the returned value
                ' keeps the type already stored in the cell. Any other type, including Nothing,
                ' yields Nothing.
                If TypeOf val Is Boolean Then
                    e.Value = True
                ElseIf TypeOf val Is String Then
                    e.Value = "Yes"
                ElseIf TypeOf val Is Integer Then
                    e.Value = 1
                Else
                    e.Value = Nothing
                End If

                ' "Status".ToUpper gives "STATUS", the same column name the KeyDown and MouseUp
                ' handlers use.
                gvQual.SetRowCellValue(gvQual.FocusedRowHandle, "Status".ToUpper, 1)
                ' Refreshing here makes the grid show the new STATUS before the count loop reads
                ' the rows back.
                gvQual.RefreshData()

                'Count CrCheck
                CrCheck = 0
                ' Walks row handles 0 through RowCount - 1 and counts rows whose STATUS equals 1,
                ' including the row just set. When RowCount is 0 the loop body never runs.
                For y = 0 To gvQual.RowCount - 1
                    If gvQual.GetRowCellValue(y, "Status".ToUpper) = 1 Then
                        CrCheck += 1
                    End If
                Next

            ' Mirror of the Checked branch: it returns the "off" value of the matching type and
            ' writes 0 to STATUS.
            Case CheckState.Unchecked
                If TypeOf val Is Boolean Then
                    e.Value = False
                ElseIf TypeOf val Is String Then
                    e.Value = "No"
                ElseIf TypeOf val Is Integer Then
                    e.Value = 0
                Else
                    e.Value = Nothing
                End If

                gvQual.SetRowCellValue(gvQual.FocusedRowHandle, "Status".ToUpper, 0)
                gvQual.RefreshData()

                'Count NoCrCheck
                NoCreditCheck = 0
                For y1 = 0 To gvQual.RowCount - 1
                    If gvQual.GetRowCellValue(y1, "Status".ToUpper) = 1 Then
                        NoCreditCheck += 1
                    End If
                Next

            ' Indeterminate state: it returns "?" for String and -1 for Integer. Boolean has no
            ' third value, so it falls back to False. STATUS is left untouched in this branch.
            Case Else
                If TypeOf val Is Boolean Then
                    e.Value = False
                ElseIf TypeOf val Is String Then
                    e.Value = "?"
                ElseIf TypeOf val Is Integer Then
                    e.Value = -1
                Else
                    e.Value = Nothing
                End If
        End Select
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same text-based mapping as Rescheckqual, applied to the RescheckIndu editor.
    ''' </summary>
    Private Sub RescheckIndu_QueryCheckStateByValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryCheckStateByValueEventArgs) Handles RescheckIndu.QueryCheckStateByValue
        If e.Value Is Nothing Then Return

        Select Case e.Value.ToString()
            Case "True", "Yes", "1" : e.CheckState = CheckState.Checked
            Case "False", "No", "0" : e.CheckState = CheckState.Unchecked
            Case Else : e.CheckState = CheckState.Indeterminate
        End Select
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same conversion as Rescheckqual_QueryValueByCheckState, but STATUS is written on gvIndu's
    ''' focused row.
    ''' </summary>
    Private Sub RescheckIndu_QueryValueByCheckState(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryValueByCheckStateEventArgs) Handles RescheckIndu.QueryValueByCheckState

        Dim cbe As CheckEdit = sender
        Dim val As Object = cbe.EditValue

        Dim CrCheck, NoCreditCheck, y, y1 As Integer
        Select Case e.CheckState
            Case CheckState.Checked
                If TypeOf val Is Boolean Then
                    e.Value = True
                ElseIf TypeOf val Is String Then
                    e.Value = "Yes"
                ElseIf TypeOf val Is Integer Then
                    e.Value = 1
                Else
                    e.Value = Nothing
                End If

                ' Writes "STATUS" on gvIndu, so checking the box here does not affect the other
                ' grids.
                gvIndu.SetRowCellValue(gvIndu.FocusedRowHandle, "Status".ToUpper, 1)
                gvIndu.RefreshData()

                'Count CrCheck
                CrCheck = 0
                For y = 0 To gvIndu.RowCount - 1
                    If gvIndu.GetRowCellValue(y, "Status".ToUpper) = 1 Then
                        CrCheck += 1
                    End If
                Next

            Case CheckState.Unchecked
                If TypeOf val Is Boolean Then
                    e.Value = False
                ElseIf TypeOf val Is String Then
                    e.Value = "No"
                ElseIf TypeOf val Is Integer Then
                    e.Value = 0
                Else
                    e.Value = Nothing
                End If

                gvIndu.SetRowCellValue(gvIndu.FocusedRowHandle, "Status".ToUpper, 0)
                gvIndu.RefreshData()

                'Count NoCrCheck
                NoCreditCheck = 0
                For y1 = 0 To gvIndu.RowCount - 1
                    If gvIndu.GetRowCellValue(y1, "Status".ToUpper) = 1 Then
                        NoCreditCheck += 1
                    End If
                Next

            Case Else
                If TypeOf val Is Boolean Then
                    e.Value = False
                ElseIf TypeOf val Is String Then
                    e.Value = "?"
                ElseIf TypeOf val Is Integer Then
                    e.Value = -1
                Else
                    e.Value = Nothing
                End If
        End Select
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same text-based mapping as Rescheckqual, applied to the RescheckLoc editor.
    ''' </summary>
    Private Sub RescheckLoc_QueryCheckStateByValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryCheckStateByValueEventArgs) Handles RescheckLoc.QueryCheckStateByValue
        If e.Value Is Nothing Then Return

        Select Case e.Value.ToString()
            Case "True", "Yes", "1" : e.CheckState = CheckState.Checked
            Case "False", "No", "0" : e.CheckState = CheckState.Unchecked
            Case Else : e.CheckState = CheckState.Indeterminate
        End Select
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same conversion as Rescheckqual_QueryValueByCheckState, with STATUS written on gvLoc's
    ''' focused row.
    ''' </summary>
    Private Sub RescheckLoc_QueryValueByCheckState(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryValueByCheckStateEventArgs) Handles RescheckLoc.QueryValueByCheckState

        Dim cbe As CheckEdit = sender
        Dim val As Object = cbe.EditValue

        Dim CrCheck, NoCreditCheck, y, y1 As Integer
        Select Case e.CheckState
            Case CheckState.Checked
                If TypeOf val Is Boolean Then
                    e.Value = True
                ElseIf TypeOf val Is String Then
                    e.Value = "Yes"
                ElseIf TypeOf val Is Integer Then
                    e.Value = 1
                Else
                    e.Value = Nothing
                End If

                ' Writes 1 on gvLoc and refreshes before the counting loop reads the rows back.
                gvLoc.SetRowCellValue(gvLoc.FocusedRowHandle, "Status".ToUpper, 1)
                gvLoc.RefreshData()
                'Count CrCheck
                CrCheck = 0
                For y = 0 To gvLoc.RowCount - 1
                    If gvLoc.GetRowCellValue(y, "Status".ToUpper) = 1 Then
                        CrCheck += 1
                    End If
                Next

            Case CheckState.Unchecked
                If TypeOf val Is Boolean Then
                    e.Value = False
                ElseIf TypeOf val Is String Then
                    e.Value = "No"
                ElseIf TypeOf val Is Integer Then
                    e.Value = 0
                Else
                    e.Value = Nothing
                End If

                gvLoc.SetRowCellValue(gvLoc.FocusedRowHandle, "Status".ToUpper, 0)
                gvLoc.RefreshData()
                'Count NoCrCheck
                NoCreditCheck = 0
                For y1 = 0 To gvLoc.RowCount - 1
                    If gvLoc.GetRowCellValue(y1, "Status".ToUpper) = 1 Then
                        NoCreditCheck += 1
                    End If
                Next

            Case Else
                If TypeOf val Is Boolean Then
                    e.Value = False
                ElseIf TypeOf val Is String Then
                    e.Value = "?"
                ElseIf TypeOf val Is Integer Then
                    e.Value = -1
                Else
                    e.Value = Nothing
                End If
        End Select
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same text-based mapping as Rescheckqual, applied to the RescheckSub editor.
    ''' </summary>
    Private Sub RescheckSub_QueryCheckStateByValue(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryCheckStateByValueEventArgs) Handles RescheckSub.QueryCheckStateByValue
        If e.Value Is Nothing Then Return

        Select Case e.Value.ToString()
            Case "True", "Yes", "1" : e.CheckState = CheckState.Checked
            Case "False", "No", "0" : e.CheckState = CheckState.Unchecked
            Case Else : e.CheckState = CheckState.Indeterminate
        End Select
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same conversion as Rescheckqual_QueryValueByCheckState, with STATUS written on gvSub's
    ''' focused row.
    ''' </summary>
    Private Sub RescheckSub_QueryValueByCheckState(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.QueryValueByCheckStateEventArgs) Handles RescheckSub.QueryValueByCheckState

        Dim cbe As CheckEdit = sender
        Dim val As Object = cbe.EditValue

        Dim CrCheck, NoCreditCheck, y, y1 As Integer
        Select Case e.CheckState
            Case CheckState.Checked
                If TypeOf val Is Boolean Then
                    e.Value = True
                ElseIf TypeOf val Is String Then
                    e.Value = "Yes"
                ElseIf TypeOf val Is Integer Then
                    e.Value = 1
                Else
                    e.Value = Nothing
                End If

                ' Writes 1 on gvSub and refreshes before the counting loop reads the rows back.
                gvSub.SetRowCellValue(gvSub.FocusedRowHandle, "Status".ToUpper, 1)
                gvSub.RefreshData()
                'Count CrCheck
                CrCheck = 0
                For y = 0 To gvSub.RowCount - 1
                    If gvSub.GetRowCellValue(y, "Status".ToUpper) = 1 Then
                        CrCheck += 1
                    End If
                Next

            Case CheckState.Unchecked
                If TypeOf val Is Boolean Then
                    e.Value = False
                ElseIf TypeOf val Is String Then
                    e.Value = "No"
                ElseIf TypeOf val Is Integer Then
                    e.Value = 0
                Else
                    e.Value = Nothing
                End If

                gvSub.SetRowCellValue(gvSub.FocusedRowHandle, "Status".ToUpper, 0)
                gvSub.RefreshData()
                'Count NoCrCheck
                NoCreditCheck = 0
                For y1 = 0 To gvSub.RowCount - 1
                    If gvSub.GetRowCellValue(y1, "Status".ToUpper) = 1 Then
                        NoCreditCheck += 1
                    End If
                Next

            Case Else
                If TypeOf val Is Boolean Then
                    e.Value = False
                ElseIf TypeOf val Is String Then
                    e.Value = "?"
                ElseIf TypeOf val Is Integer Then
                    e.Value = -1
                Else
                    e.Value = Nothing
                End If
        End Select
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Clears the box before calling ShowQuick, so a cancelled lookup leaves it empty rather than
    ''' holding the old client. The Tag left on txtClName is what the contact lookup later reads.
    ''' </summary>
    Private Sub txtClName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClName.DoubleClick
        txtClName.Text = ""
        ShowQuick(Me, txtClName, Message("Company"), "Client", "CLCODE", False, "", "", False, 0)
    End Sub

    ''' <summary>
    ''' Same clear-then-lookup pattern, keyed on CODE with the group argument "POSL".
    ''' </summary>
    Private Sub txtPositionLevel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPositionLevel.DoubleClick
        txtPositionLevel.Text = ""
        ShowQuick(Me, txtPositionLevel, Message("Position"), "Position Level", "CODE", True, "POSL", "", False, 0)
    End Sub

    Private Sub txtLocation_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.DoubleClick
        txtLocation.Text = ""
        ' Same pattern for the location box, with the group argument "STCT".
        ShowQuick(Me, txtLocation, Message("City"), "City", "CODE", True, "STCT", "", False, 0)
    End Sub

    Private Sub txtContactPer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContactPer.DoubleClick
        ' The contact list is filtered by the chosen client, so nothing happens until txtClName
        ' has text.
        If txtClName.Text = "" Then Exit Sub
        txtContactPer.Text = ""
        Dim Str As String
        ' CInt forces the client Tag into an integer before it goes into the SQL text. For
        ' example, Tag 42 gives "WHERE (RefID = 42) and (CFLAG = 0)". A Tag of Nothing becomes 0,
        ' and a non-numeric Tag throws before the query is built.
        Str = "SELECT CID, FNAME  As NAME FROM CONTACTMASTER WHERE   (RefID = " & CInt(txtClName.Tag) & ") and (CFLAG = 0)"
        ShowQuick(Me, txtContactPer, Str, "Contact Person", "CID", True, "", "", False, txtClName.Tag)
    End Sub


    Private Sub spNoPos_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spNoPos.ValueChanged

    End Sub

    ''' <summary>
    ''' Passes through digits (48 to 57), the period (46) and backspace (8), and swallows every
    ''' other key. And binds tighter than Or, so the test reads as (digit) Or period Or backspace.
    ''' For example, "a" (97) fails all three tests and gets Handled = True.
    ''' </summary>
    Private Sub txtSalary_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSalary.KeyPress

        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Or Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        Else
            e.Handled = True
        End If


    End Sub

    Private Sub lstWorkType_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstWorkType.Enter
        ' Selects the first entry whenever the list gains focus. This needs the list to hold at
        ' least one item, because index 0 on an empty list throws.
        lstWorkType.SelectedIndex = 0
    End Sub

    Private Sub spNoPos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles spNoPos.KeyPress
        ' Same filter as txtSalary, but without the period, so the count box only takes whole
        ' digits and backspace.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub gvIndu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gvIndu.KeyDown
        ' Space flips STATUS on the focused gvIndu row. Any value other than 1, including 0 or an
        ' empty cell, becomes 1.
        If (e.KeyValue = Keys.Space) Then
            ' When STATUS itself has focus, the handler returns and leaves the key to that
            ' column's own cell.
            If gvIndu.FocusedColumn Is gvIndu.Columns("STATUS") Then Exit Sub
            ' Negative handles, such as the auto-filter row, have no data row to toggle.
            If gvIndu.FocusedRowHandle < 0 Then Exit Sub
            If gvIndu.GetRowCellValue(gvIndu.FocusedRowHandle, "STATUS") = 1 Then
                gvIndu.SetRowCellValue(gvIndu.FocusedRowHandle, "STATUS", 0)
            Else
                gvIndu.SetRowCellValue(gvIndu.FocusedRowHandle, "STATUS", 1)
            End If
        End If
    End Sub

    Private Sub gvLoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gvLoc.KeyDown
        ' Same space-key toggle for gvLoc: STATUS goes from 1 to 0 and from anything else to 1.
        If (e.KeyValue = Keys.Space) Then
            If gvLoc.FocusedColumn Is gvLoc.Columns("STATUS") Then Exit Sub
            If gvLoc.FocusedRowHandle < 0 Then Exit Sub
            If gvLoc.GetRowCellValue(gvLoc.FocusedRowHandle, "STATUS") = 1 Then
                gvLoc.SetRowCellValue(gvLoc.FocusedRowHandle, "STATUS", 0)
            Else
                gvLoc.SetRowCellValue(gvLoc.FocusedRowHandle, "STATUS", 1)
            End If
        End If
    End Sub

    Private Sub gvQual_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gvQual.KeyDown
        ' Same space-key toggle for gvQual, with the same STATUS-column and negative-handle exits.
        If (e.KeyValue = Keys.Space) Then
            If gvQual.FocusedColumn Is gvQual.Columns("STATUS") Then Exit Sub
            If gvQual.FocusedRowHandle < 0 Then Exit Sub
            If gvQual.GetRowCellValue(gvQual.FocusedRowHandle, "STATUS") = 1 Then
                gvQual.SetRowCellValue(gvQual.FocusedRowHandle, "STATUS", 0)
            Else
                gvQual.SetRowCellValue(gvQual.FocusedRowHandle, "STATUS", 1)
            End If
        End If
    End Sub

    Private Sub gvSub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gvSub.KeyDown
        ' Same space-key toggle for gvSub, with the same STATUS-column and negative-handle exits.
        If (e.KeyValue = Keys.Space) Then
            If gvSub.FocusedColumn Is gvSub.Columns("STATUS") Then Exit Sub
            If gvSub.FocusedRowHandle < 0 Then Exit Sub
            If gvSub.GetRowCellValue(gvSub.FocusedRowHandle, "STATUS") = 1 Then
                gvSub.SetRowCellValue(gvSub.FocusedRowHandle, "STATUS", 0)
            Else
                gvSub.SetRowCellValue(gvSub.FocusedRowHandle, "STATUS", 1)
            End If
        End If
    End Sub

    Private Sub gvIndu_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gvIndu.MouseUp
        ' A click toggles the focused row's STATUS only when its point is past X 3 and Y 42.
        ' Clicks at or below those values do nothing.
        If e.X > 3 And e.Y > 42 Then
            Try
                ' gvIndu checks for a negative handle before the filter-row test. Any exception is
                ' caught and ignored, so a failed toggle leaves STATUS unchanged and shows no
                ' message.
                If gvIndu.FocusedRowHandle < 0 Then Exit Sub
                If gvIndu.IsFilterRow(gvIndu.FocusedRowHandle) Then Exit Sub
                If gvIndu.GetRowCellValue(gvIndu.FocusedRowHandle, "STATUS") = 1 Then
                    gvIndu.SetRowCellValue(gvIndu.FocusedRowHandle, "STATUS", 0)
                Else
                    gvIndu.SetRowCellValue(gvIndu.FocusedRowHandle, "STATUS", 1)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub gvLoc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gvLoc.MouseUp
        Try
            ' Same click toggle for gvLoc, but here the try block wraps the coordinate test too.
            ' Only the auto-filter row is excluded before the toggle.
            If e.X > 3 And e.Y > 42 Then
                If gvLoc.IsFilterRow(gvLoc.FocusedRowHandle) Then Exit Sub
                If gvLoc.GetRowCellValue(gvLoc.FocusedRowHandle, "STATUS") = 1 Then
                    gvLoc.SetRowCellValue(gvLoc.FocusedRowHandle, "STATUS", 0)
                Else
                    gvLoc.SetRowCellValue(gvLoc.FocusedRowHandle, "STATUS", 1)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub gvQual_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gvQual.MouseUp
        Try
            ' Same click toggle for gvQual, with the same coordinate limits and filter-row exit.
            If e.X > 3 And e.Y > 42 Then
                If gvQual.IsFilterRow(gvQual.FocusedRowHandle) Then Exit Sub
                If gvQual.GetRowCellValue(gvQual.FocusedRowHandle, "STATUS") = 1 Then
                    gvQual.SetRowCellValue(gvQual.FocusedRowHandle, "STATUS", 0)
                Else
                    gvQual.SetRowCellValue(gvQual.FocusedRowHandle, "STATUS", 1)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub gvSub_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gvSub.MouseUp
        Try
            ' Same click toggle for gvSub. Any exception is caught and ignored.
            If e.X > 3 And e.Y > 42 Then
                If gvSub.IsFilterRow(gvSub.FocusedRowHandle) Then Exit Sub
                If gvSub.GetRowCellValue(gvSub.FocusedRowHandle, "STATUS") = 1 Then
                    gvSub.SetRowCellValue(gvSub.FocusedRowHandle, "STATUS", 0)
                Else
                    gvSub.SetRowCellValue(gvSub.FocusedRowHandle, "STATUS", 1)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
