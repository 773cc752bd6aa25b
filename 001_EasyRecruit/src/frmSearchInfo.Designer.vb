<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchInfo
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cmdOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkShow As DevExpress.XtraEditors.CheckEdit

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdOK = New DevExpress.XtraEditors.SimpleButton
        Me.chkShow = New DevExpress.XtraEditors.CheckEdit
        CType(Me.chkShow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(368, 272)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 25)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        '
        'chkShow
        '
        Me.chkShow.Location = New System.Drawing.Point(24, 272)
        Me.chkShow.Name = "chkShow"
        Me.chkShow.Properties.Appearance.BackColor = System.Drawing.Color.LightYellow
        Me.chkShow.Properties.Appearance.Options.UseBackColor = True
        Me.chkShow.Properties.Caption = " Don't show again."
        Me.chkShow.Size = New System.Drawing.Size(128, 19)
        Me.chkShow.TabIndex = 0
        '
        'frmSearchInfo
        '
        Me.AcceptButton = Me.cmdOK
        Me.Appearance.BackColor = System.Drawing.Color.LightYellow
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(460, 308)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkShow)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSearchInfo"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.chkShow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
