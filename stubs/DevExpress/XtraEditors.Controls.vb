' Stand-in for DevExpress.XtraEditors.Controls and .Mask: editor buttons, item classes, item collections,
' enums and event-args used by the editors, written from how EasyRecruit calls them.
Imports System.Collections.ObjectModel

Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
        Office2003
    End Enum
    Public Enum ButtonPredefines
        Glyph
        Ellipsis
        Combo
        DropDown
        OK
        Close
        Delete
        Plus
        Minus
        Redo
        Undo
        Left
        Right
        Up
        Down
        SpinUp
        SpinDown
        SpinLeft
        SpinRight
        Search
        Clear
    End Enum
    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum
    Public Enum CheckStyles
        Standard
        Radio
        UserDefined
        Style1
        Style2
        Style3
        Style4
        Style5
        Style6
        Style7
        Style8
        Style9
        Style10
        Style11
        Style12
        Style13
        Style14
        Style15
        Style16
    End Enum
    Public Enum StyleIndeterminate
        Checked
        Unchecked
        Inactive
        Grayed
    End Enum

    ' Collection raising Changed on every add/remove/set, with AddRange.
    Public Class NotifyCollection(Of T)
        Inherits Collection(Of T)
        Public Event Changed As EventHandler
        Private updating As Integer
        Public Sub AddRange(items As IEnumerable(Of T))
            updating += 1
            For Each i In items : Add(i) : Next
            updating -= 1
            OnChanged()
        End Sub
        Public Sub OnChanged()
            If updating = 0 Then RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Public Sub BeginUpdate()
            updating += 1
        End Sub
        Public Sub EndUpdate()
            updating -= 1 : OnChanged()
        End Sub
        Protected Overridable Sub Attach(item As T)
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item) : Attach(item) : OnChanged()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item) : Attach(item) : OnChanged()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : OnChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : OnChanged()
        End Sub
    End Class

    Public Class EditorButton
        Public Property Kind As ButtonPredefines
        Public Property Caption As String = ""
        Public Property Width As Integer = -1
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property IsLeft As Boolean
        Public Property Image As Image
        Public Property Tag As Object
        Public Property ToolTip As String = ""
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageAlignment As DevExpress.Utils.HorzAlignment, image As Image)
            Me.Kind = kind : Me.Caption = caption : Me.Width = width : Me.Enabled = enabled
            Me.Visible = visible : Me.IsLeft = isLeft : Me.Image = image
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits NotifyCollection(Of EditorButton)
    End Class

    Public Class ComboBoxItemCollection
        Inherits NotifyCollection(Of Object)
    End Class

    Public Class ImageComboBoxItem
        Public Property Description As String
        Public Property Value As Object
        Public Property ImageIndex As Integer = -1
        Public Sub New()
        End Sub
        Public Sub New(value As Object)
            Me.New(If(value, "").ToString(), value, -1)
        End Sub
        Public Sub New(description As String, value As Object, imageIndex As Integer)
            Me.Description = description : Me.Value = value : Me.ImageIndex = imageIndex
        End Sub
        Public Sub New(description As String, imageIndex As Integer)
            Me.New(description, description, imageIndex)
        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class ImageComboBoxItemCollection
        Inherits ComboBoxItemCollection
        ' Index of the item whose Value equals value (loosely, as the stored values are often Integer vs Short/String).
        Public Function IndexOfValue(value As Object) As Integer
            For i As Integer = 0 To Count - 1
                Dim it = TryCast(Item(i), ImageComboBoxItem)
                If it IsNot Nothing AndAlso ValuesEqual(it.Value, value) Then Return i
            Next
            Return -1
        End Function
        Public Function GetItem(value As Object) As ImageComboBoxItem
            Dim i = IndexOfValue(value)
            Return If(i < 0, Nothing, CType(Item(i), ImageComboBoxItem))
        End Function
        Friend Shared Function ValuesEqual(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse IsDBNull(a) Then Return b Is Nothing OrElse IsDBNull(b)
            If b Is Nothing OrElse IsDBNull(b) Then Return False
            If a.Equals(b) Then Return True
            If TypeOf a Is [Enum] OrElse TypeOf b Is [Enum] Then
                Try
                    Return Convert.ToInt64(a) = Convert.ToInt64(b)
                Catch ex As Exception
                End Try
            End If
            Return String.Equals(a.ToString(), b.ToString())
        End Function
    End Class

    Public Class RadioGroupItem
        Friend Owner As RadioGroupItemCollection
        Private desc As String = ""
        Public Property Value As Object
        Public Property Enabled As Boolean = True
        Public Property Description As String
            Get
                Return desc
            End Get
            Set(v As String)
                desc = v : Owner?.OnChanged()
            End Set
        End Property
        Public Sub New()
        End Sub
        Public Sub New(value As Object, description As String)
            Me.Value = value : desc = description
        End Sub
        Public Overrides Function ToString() As String
            Return desc
        End Function
    End Class

    Public Class RadioGroupItemCollection
        Inherits NotifyCollection(Of RadioGroupItem)
        Protected Overrides Sub Attach(item As RadioGroupItem)
            item.Owner = Me
        End Sub
    End Class

    Public Class CheckedListBoxItem
        Friend Owner As CheckedListBoxItemCollection
        Private st As CheckState
        Public Property Value As Object
        Public Property Description As String
        Public Property Enabled As Boolean = True
        Public Property CheckState As CheckState
            Get
                Return st
            End Get
            Set(v As CheckState)
                If st <> v Then st = v : Owner?.RaiseItemChanged(Me)
            End Set
        End Property
        Public Sub New()
        End Sub
        Public Sub New(value As Object)
            Me.Value = value
        End Sub
        Public Sub New(value As Object, isChecked As Boolean)
            Me.Value = value : st = If(isChecked, CheckState.Checked, CheckState.Unchecked)
        End Sub
        Public Sub New(value As Object, checkState As CheckState)
            Me.Value = value : st = checkState
        End Sub
        Public Sub New(value As Object, description As String)
            Me.Value = value : Me.Description = description
        End Sub
        Public Overrides Function ToString() As String
            Return If(Description, If(Value, "").ToString())
        End Function
    End Class

    Public Class CheckedListBoxItemCollection
        Inherits NotifyCollection(Of CheckedListBoxItem)
        Public Event ItemChanged As EventHandler
        Friend Sub RaiseItemChanged(item As CheckedListBoxItem)
            RaiseEvent ItemChanged(item, EventArgs.Empty)
        End Sub
        Protected Overrides Sub Attach(item As CheckedListBoxItem)
            item.Owner = Me
        End Sub
        Public Overloads Sub Add(value As Object)
            MyBase.Add(If(TryCast(value, CheckedListBoxItem), New CheckedListBoxItem(value)))
        End Sub
        Public Overloads Sub Add(value As Object, isChecked As Boolean)
            MyBase.Add(New CheckedListBoxItem(value, isChecked))
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class

    Public Class QueryCheckStateByValueEventArgs
        Inherits EventArgs
        Public ReadOnly Property Value As Object
        Public Property CheckState As CheckState
        Public Property Handled As Boolean
        Public Sub New(value As Object, state As CheckState)
            Me.Value = value : CheckState = state
        End Sub
    End Class

    Public Class QueryValueByCheckStateEventArgs
        Inherits EventArgs
        Public ReadOnly Property CheckState As CheckState
        Public Property Value As Object
        Public Property Handled As Boolean
        Public Sub New(state As CheckState, value As Object)
            CheckState = state : Me.Value = value
        End Sub
    End Class

    Public Enum PopupCloseMode
        Normal
        Cancel
        Immediate
        ButtonClick
        CloseUpKey
    End Enum

    Public Class CloseUpEventArgs
        Inherits EventArgs
        Public Property Value As Object
        Public Property AcceptValue As Boolean = True
        Public Property CloseMode As PopupCloseMode
        Public Sub New(value As Object)
            Me.Value = value
        End Sub
    End Class

    Public Class ClosedEventArgs
        Inherits EventArgs
        Public ReadOnly Property CloseMode As PopupCloseMode
        Public Sub New(mode As PopupCloseMode)
            CloseMode = mode
        End Sub
    End Class

    Public Class OpenLinkEventArgs
        Inherits EventArgs
        Public Property EditValue As Object
        Public Property Handled As Boolean
        Public Sub New(editValue As Object)
            Me.EditValue = editValue
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Mask
    Public Enum MaskType
        None
        DateTime
        DateTimeAdvancingCaret
        Numeric
        RegEx
        Regular
        Simple
        Custom
    End Enum

    ' The editor's input mask; its owner listens to Changed.
    Public Class MaskProperties
        Private em As String = ""
        Private mt As MaskType
        Public Event Changed As EventHandler
        Public Property EditMask As String
            Get
                Return em
            End Get
            Set(value As String)
                em = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property MaskType As MaskType
            Get
                Return mt
            End Get
            Set(value As MaskType)
                mt = value : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property IgnoreMaskBlank As Boolean = True
        Public Property ShowPlaceHolders As Boolean = True
        Public Property PlaceHolder As Char = "_"c
        Public Property SaveLiteral As Boolean = True
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class
End Namespace
