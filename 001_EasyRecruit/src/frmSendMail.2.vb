Partial Public Class frmSendMail
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Both arguments are trimmed, so candman must not be Nothing, and passing Nothing for emal
    ''' would also throw. Leaving emal out gives an empty email.
    ''' </summary>
    Public Sub New(ByVal candman As String, Optional ByVal emal As String = "")
        MyBase.New()

        ' These are stored before InitializeComponent, so the values are already set while the
        ' designer code runs.
        candmain = candman.Trim()
        email = emal.Trim()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose. When disposing is False, only
        ' the base call runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This runs whether or not disposing is True, so the base control always gets to release
        ' its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#End Region



End Class
