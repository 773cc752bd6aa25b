''' <summary>
''' Builds a page-properties dialog whose constructor limits the top, left, right and bottom inputs
''' to 0–100 and whose cancel button closes it, next to enums for alignment choices and
''' percent-or-pixel units.
''' </summary>
Public Class PagePropertyForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ntop.Properties.MaxValue = 100
        ntop.Properties.MinValue = 0
        nLeft.Properties.MaxValue = 100
        nLeft.Properties.MinValue = 0
        nright.Properties.MaxValue = 100
        nright.Properties.MinValue = 0
        nBottom.Properties.MaxValue = 100
        nBottom.Properties.MinValue = 0
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Close()
    End Sub

End Class

Public Enum VerticalAlignOption
    ''' <summary>
    ''' Brackets escape the reserved word Default; as the first member it equals 0, so an unassigned
    ''' alignment field reads as Default.
    ''' </summary>
    [Default]
    Top
    Bottom
End Enum

Public Enum HorizontalAlignOption
    [Default]
    Left
    Center
    Right
End Enum

Public Enum MeasurementOption
    ''' <summary>
    ''' Percent equals 0, so an unassigned MeasurementOption means Percent.
    ''' </summary>
    Percent
    Pixel
End Enum
