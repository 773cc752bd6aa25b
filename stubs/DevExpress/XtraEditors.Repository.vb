' Stand-in for DevExpress.XtraEditors.Repository: the settings objects behind each editor's .Properties,
' also used on their own as grid/bar column editors. Plain data holders; editors listen to PropertiesChanged.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private ro As Boolean, initCount As Integer
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property AutoHeight As Boolean = True
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        ' Raised when a setting the editor shows has changed.
        Public Event PropertiesChanged As EventHandler
        Public Event EditValueChanged As EventHandler
        Public Event Click As EventHandler

        Public Sub New()
            AddHandler Appearance.Changed, Sub() OnPropertiesChanged()
            AddHandler DisplayFormat.Changed, Sub() OnPropertiesChanged()
            AddHandler EditFormat.Changed, Sub() OnPropertiesChanged()
        End Sub

        Private bs As BorderStyles
        Public Property BorderStyle As BorderStyles
            Get
                Return bs
            End Get
            Set(value As BorderStyles)
                bs = value : OnPropertiesChanged()
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return ro
            End Get
            Set(value As Boolean)
                ro = value : OnPropertiesChanged()
            End Set
        End Property

        Public Sub OnPropertiesChanged()
            If initCount = 0 Then RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub
        Public Sub RaiseEditValueChanged(sender As Object)
            RaiseEvent EditValueChanged(sender, EventArgs.Empty)
        End Sub
        Public Sub RaiseClick(sender As Object)
            RaiseEvent Click(sender, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initCount += 1
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initCount -= 1 : OnPropertiesChanged()
        End Sub

        ' Makes a new editor control that uses this item as its Properties (for grids, vertical grids, bars).
        Public Function CreateEditor() As BaseEdit
            Dim ed = CreateEditorCore()
            ed.AttachProperties(Me)
            Return ed
        End Function
        Protected Overridable Function CreateEditorCore() As BaseEdit
            Return New TextEdit
        End Function

        ' Text a cell/editor shows for a value.
        Public Overridable Function GetDisplayText(value As Object) As String
            Return DisplayFormat.GetDisplayText(value)
        End Function
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private maxLen As Integer, pwd As Char
        Public ReadOnly Property Mask As New MaskProperties
        Public Sub New()
            AddHandler Mask.Changed, Sub() OnPropertiesChanged()
        End Sub
        Public Property MaxLength As Integer
            Get
                Return maxLen
            End Get
            Set(value As Integer)
                maxLen = value : OnPropertiesChanged()
            End Set
        End Property
        Public Property PasswordChar As Char
            Get
                Return pwd
            End Get
            Set(value As Char)
                pwd = value : OnPropertiesChanged()
            End Set
        End Property
        Public Property EditMask As String
            Get
                Return Mask.EditMask
            End Get
            Set(value As String)
                Mask.EditMask = value
            End Set
        End Property
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New TextEdit
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
        Private sb As ScrollBars = ScrollBars.Vertical
        Public Property ScrollBars As ScrollBars
            Get
                Return sb
            End Get
            Set(value As ScrollBars)
                sb = value : OnPropertiesChanged()
            End Set
        End Property
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New MemoEdit
        End Function
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private style As TextEditStyles
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Event ButtonClick As EventHandler(Of ButtonPressedEventArgs)
        Public Sub New()
            AddHandler Buttons.Changed, Sub() OnPropertiesChanged()
        End Sub
        Public Property TextEditStyle As TextEditStyles
            Get
                Return style
            End Get
            Set(value As TextEditStyles)
                style = value : OnPropertiesChanged()
            End Set
        End Property
        Friend Sub RaiseButtonClick(sender As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(sender, e)
        End Sub
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New ButtonEdit
        End Function
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property Items As ComboBoxItemCollection
        Public Sub New()
            Items = CreateItems()
            AddHandler Items.Changed, Sub() OnPropertiesChanged()
        End Sub
        Protected Overridable Function CreateItems() As ComboBoxItemCollection
            Return New ComboBoxItemCollection
        End Function
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New ComboBoxEdit
        End Function
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox
        Public Property SmallImages As Object
        Public Property LargeImages As Object
        Public Shadows ReadOnly Property Items As ImageComboBoxItemCollection
            Get
                Return CType(MyBase.Items, ImageComboBoxItemCollection)
            End Get
        End Property
        Protected Overrides Function CreateItems() As ComboBoxItemCollection
            Return New ImageComboBoxItemCollection
        End Function
        Public Overrides Function GetDisplayText(value As Object) As String
            Dim it = Items.GetItem(value)
            Return If(it Is Nothing, "", it.Description)
        End Function
        ' Image for a value from SmallImages (ImageList or ImageCollection), or Nothing.
        Public Function GetImage(value As Object) As Image
            Dim it = Items.GetItem(value)
            If it Is Nothing OrElse it.ImageIndex < 0 OrElse SmallImages Is Nothing Then Return Nothing
            Dim imgs As IList = If(TypeOf SmallImages Is ImageList, CType(CType(SmallImages, ImageList).Images, IList), CType(SmallImages, ImageCollection).Images)
            Return If(it.ImageIndex < imgs.Count, CType(imgs(it.ImageIndex), Image), Nothing)
        End Function
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New ImageComboBoxEdit
        End Function
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Private minV As Date = Date.MinValue, maxV As Date = Date.MinValue
        Public Property ShowToday As Boolean = True
        Public Sub New()
            DisplayFormat.FormatType = FormatType.DateTime : DisplayFormat.FormatString = "d"
            EditFormat.FormatType = FormatType.DateTime : EditFormat.FormatString = "d"
        End Sub
        Public Property MinValue As Date
            Get
                Return minV
            End Get
            Set(value As Date)
                minV = value : OnPropertiesChanged()
            End Set
        End Property
        Public Property MaxValue As Date
            Get
                Return maxV
            End Get
            Set(value As Date)
                maxV = value : OnPropertiesChanged()
            End Set
        End Property
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New DateEdit
        End Function
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
        Public Sub New()
            DisplayFormat.FormatType = FormatType.DateTime : DisplayFormat.FormatString = "T"
            EditFormat.FormatType = FormatType.DateTime : EditFormat.FormatString = "T"
        End Sub
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New TimeEdit
        End Function
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit
        Private minV, maxV As Decimal, inc As Decimal = 1D
        Public Property MinValue As Decimal
            Get
                Return minV
            End Get
            Set(value As Decimal)
                minV = value : OnPropertiesChanged()
            End Set
        End Property
        Public Property MaxValue As Decimal
            Get
                Return maxV
            End Get
            Set(value As Decimal)
                maxV = value : OnPropertiesChanged()
            End Set
        End Property
        Public Property Increment As Decimal
            Get
                Return inc
            End Get
            Set(value As Decimal)
                inc = value : OnPropertiesChanged()
            End Set
        End Property
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New SpinEdit
        End Function
    End Class

    Public Class RepositoryItemColorEdit
        Inherits RepositoryItemButtonEdit
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New ColorEdit
        End Function
    End Class

    Public Class RepositoryItemHyperLinkEdit
        Inherits RepositoryItemButtonEdit
        Public Property SingleClick As Boolean
        Public Property Caption As String = ""
        Public Event OpenLink As EventHandler(Of OpenLinkEventArgs)
        Friend Sub RaiseOpenLink(sender As Object, e As OpenLinkEventArgs)
            RaiseEvent OpenLink(sender, e)
        End Sub
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New HyperLinkEdit
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private cap As String = "Check"
        Public Property CheckStyle As CheckStyles
        Public Property NullStyle As StyleIndeterminate = StyleIndeterminate.Grayed
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
        Public Event QueryCheckStateByValue As EventHandler(Of QueryCheckStateByValueEventArgs)
        Public Event QueryValueByCheckState As EventHandler(Of QueryValueByCheckStateEventArgs)

        Public Property Caption As String
            Get
                Return cap
            End Get
            Set(value As String)
                cap = value : OnPropertiesChanged()
            End Set
        End Property

        ' Value -> check state: QueryCheckStateByValue (sender = the editor) may decide, else ValueChecked/ValueUnchecked/NullStyle.
        Public Function CheckStateFromValue(value As Object, Optional sender As Object = Nothing) As CheckState
            Dim st As CheckState
            If ValuesMatch(value, ValueChecked) Then
                st = CheckState.Checked
            ElseIf value Is Nothing OrElse IsDBNull(value) Then
                st = If(NullStyle = StyleIndeterminate.Unchecked, CheckState.Unchecked, If(NullStyle = StyleIndeterminate.Checked, CheckState.Checked, CheckState.Indeterminate))
            ElseIf TypeOf value Is Boolean AndAlso Not TypeOf ValueChecked Is Boolean Then
                st = If(CBool(value), CheckState.Checked, CheckState.Unchecked)
            Else
                st = CheckState.Unchecked
            End If
            Dim e As New QueryCheckStateByValueEventArgs(value, st)
            RaiseEvent QueryCheckStateByValue(If(sender, Me), e)
            Return If(e.Handled, e.CheckState, st)
        End Function

        ' Check state -> value: QueryValueByCheckState (sender = the editor) may decide, else ValueChecked/ValueUnchecked.
        Public Function ValueFromCheckState(state As CheckState, Optional sender As Object = Nothing) As Object
            Dim v As Object = If(state = CheckState.Checked, ValueChecked, If(state = CheckState.Unchecked, ValueUnchecked, Nothing))
            Dim e As New QueryValueByCheckStateEventArgs(state, v)
            RaiseEvent QueryValueByCheckState(If(sender, Me), e)
            Return If(e.Handled, e.Value, v)
        End Function

        ' Value after a user click on a cell holding value (for grids): runs through a CheckEdit so the Query* handlers get one as sender.
        Public Function ToggleValue(value As Object) As Object
            Using ed = CType(CreateEditor(), CheckEdit)
                ed.EditValue = value
                ed.Checked = Not ed.Checked
                Return ed.EditValue
            End Using
        End Function

        Private Shared Function ValuesMatch(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse b Is Nothing OrElse IsDBNull(a) Then Return False
            If a.Equals(b) Then Return True
            Try
                If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDec(a) = CDec(b)
            Catch ex As Exception
            End Try
            Return False
        End Function

        Public Overrides Function GetDisplayText(value As Object) As String
            Dim s = CheckStateFromValue(value)
            Return If(s = CheckState.Checked, "Checked", If(s = CheckState.Unchecked, "Unchecked", ""))
        End Function
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New CheckEdit
        End Function
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Private cols As Integer
        Public ReadOnly Property Items As New RadioGroupItemCollection
        Public Sub New()
            AddHandler Items.Changed, Sub() OnPropertiesChanged()
        End Sub
        Public Property Columns As Integer
            Get
                Return cols
            End Get
            Set(value As Integer)
                cols = value : OnPropertiesChanged()
            End Set
        End Property
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New RadioGroup
        End Function
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Public Property ShowMenu As Boolean = True
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New PictureEdit
        End Function
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
        Private maxV As Integer = 100, minV As Integer
        Public Property ShowTitle As Boolean
        Public Property Maximum As Integer
            Get
                Return maxV
            End Get
            Set(value As Integer)
                maxV = value : OnPropertiesChanged()
            End Set
        End Property
        Public Property Minimum As Integer
            Get
                Return minV
            End Get
            Set(value As Integer)
                minV = value : OnPropertiesChanged()
            End Set
        End Property
        Public ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return Me
            End Get
        End Property
        Protected Overrides Function CreateEditorCore() As BaseEdit
            Return New ProgressBarControl
        End Function
    End Class

    Public Class RepositoryItemCollection
        Inherits NotifyCollection(Of RepositoryItem)
    End Class

    Public Class PersistentRepository
        Inherits Component
        Public ReadOnly Property Items As New RepositoryItemCollection
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
    End Class
End Namespace
