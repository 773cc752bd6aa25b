' Checks that a required text box on the form is filled in, and otherwise sends the user back to
' it.
Imports System.Windows.Forms
Imports System.Drawing

Partial Public Class FrmERPositonEntry
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Modules"

#Region "Function"

    ''' <summary>
    ''' Returns True if the box has any text; an empty box shows the message for MessageNo and
    ''' returns False.
    ''' </summary>
    Private Function Validentry(ByVal textbox As DevExpress.XtraEditors.TextEdit, ByVal MessageNo As String) As Boolean

        If textbox.Text = "" Then
            ' The first tab page is selected before the message appears and the box gets focus.
            tbRequirement.SelectedTabPageIndex = 0
            MyCon.InformationMessage(Message(MessageNo), MessageBoxIcon.Information, MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
            textbox.Focus()
            Return False
        End If
        Return True

    End Function

#End Region

#End Region


End Class
