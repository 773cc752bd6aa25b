''' <summary>
''' Modal dialog that collects table settings for an HTML editor and hands them back through public
''' fields. The constructor sets the editors' upper limits, default values and colours. The width
''' option and check box adjust the width editor's range and step. Insert copies every editor value
''' into the fields and closes with OK, so a caller should read the fields only after the dialog
''' returns OK; Cancel closes without filling them.
''' </summary>
Public Class TablePropertyForm

    Private Const MAXIMUM_CELL_ROW As Integer = 250
    Private Const MAXIMUM_CELL_COL As Integer = 50
    Private Const MAXIMUM_CELL_PAD As Integer = 25
    Private Const MAXIMUM_BORDER As Integer = 25
    Private Const MAXIMUM_WIDTH_PERCENT As Integer = 100
    Private Const MAXIMUM_WIDTH_PIXEL As Integer = 2500
    Private Const WIDTH_INC_DIV As Integer = 20

    Private msgDlg As DevExpress.XtraEditors.XtraMessageBox

    'HTML Editor Property
    Public TableRows As Single
    Public TableColumns As Single
    Public TableAlignment As String
    ''' <summary>
    ''' Holds the width radio group's index: 0 for percent, any other index for pixels.
    ''' </summary>
    Public TableWidthMeasurement As Single
    Public TableWidth As Single
    Public CellPadding As Single
    Public CellSpacing As Single
    Public BorderSize As Single
    Public BorderColor As Color
    Public BackgroundColor As Color

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'Set Limit
        numericBorderSize.Properties.MaxValue = MAXIMUM_BORDER
        numericCellPadding.Properties.MaxValue = MAXIMUM_CELL_PAD
        numericCellSpacing.Properties.MaxValue = MAXIMUM_CELL_PAD
        numericRows.Properties.MaxValue = MAXIMUM_CELL_ROW
        numericColumns.Properties.MaxValue = MAXIMUM_CELL_COL
        numericTableWidth.Properties.MaxValue = MAXIMUM_WIDTH_PIXEL

        'Set default value
        numericBorderSize.EditValue = 1
        numericCellPadding.EditValue = 0
        numericCellSpacing.EditValue = 0
        numericRows.EditValue = 3
        numericColumns.EditValue = 3
        ' This replaces the pixel limit set above, so the width editor starts in percent mode to
        ' match radio index 0.
        numericTableWidth.Properties.MaxValue = MAXIMUM_WIDTH_PERCENT

        'Set Color
        numericBackgroundColor.Color = Color.White
        numericBorderColor.Color = Color.Black

    End Sub

    Private Sub radioWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioWidth.SelectedIndexChanged
        ' Index 0 is percent mode. The step is one twentieth of the range: 100 / 20 = 5 for
        ' percent, and 2500 / 20 = 125 for pixels.
        If radioWidth.SelectedIndex = 0 Then
            numericTableWidth.Properties.MaxValue = MAXIMUM_WIDTH_PERCENT
            numericTableWidth.Properties.Increment = MAXIMUM_WIDTH_PERCENT / WIDTH_INC_DIV
        Else
            numericTableWidth.Properties.MaxValue = MAXIMUM_WIDTH_PIXEL
            numericTableWidth.Properties.Increment = MAXIMUM_WIDTH_PIXEL / WIDTH_INC_DIV
        End If
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        If CheckEdit1.Checked Then
            numericTableWidth.Enabled = True
            radioWidth.Enabled = True
        Else
            ' With the width unchecked, the width resets to 100 percent and both editors are
            ' locked, so Insert still reports a full-width table.
            numericTableWidth.Enabled = False
            radioWidth.Enabled = False
            numericTableWidth.Text = MAXIMUM_WIDTH_PERCENT
            radioWidth.SelectedIndex = 0
        End If
    End Sub

    Private Sub bInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bInsert.Click
        TableAlignment = listTextAlignment.Text
        ' EditValue is converted implicitly to Single, so each editor must hold a numeric value
        ' when Insert is pressed.
        TableRows = numericRows.EditValue
        TableColumns = numericColumns.EditValue
        TableWidthMeasurement = radioWidth.SelectedIndex
        TableWidth = numericTableWidth.EditValue
        CellPadding = numericCellPadding.EditValue
        CellSpacing = numericCellSpacing.EditValue
        BorderSize = numericBorderSize.EditValue
        BorderColor = numericBorderColor.Color
        BackgroundColor = numericBackgroundColor.Color
        ' Setting DialogResult closes a modal dialog, ending ShowDialog with OK.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub numericCellPadding_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numericCellPadding.EditValueChanged

    End Sub
End Class
