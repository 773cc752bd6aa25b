' Stand-in for DevExpress.XtraEditors: editors, labels, buttons, panels, forms and the message box,
' written from how EasyRecruit/HTMLEditor call them. Each editor hosts a WinForms control and forwards its events.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports DevExpress.Utils
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    Friend Module EditorTips
        Private tip As ToolTip
        Sub SetTip(c As Control, text As String)
            If tip Is Nothing Then tip = New ToolTip
            tip.SetToolTip(c, text)
        End Sub
    End Module

    ' Small button beside an editor's text; draws its caption itself so it fits the editor's height.
    Friend Class SideButton
        Inherits Button
        Public Property Caption As String = ""
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Image Is Nothing Then TextRenderer.DrawText(e.Graphics, Caption, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText),
                                                           TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
        End Sub
    End Class

    ' Base of all editors: holds EditValue and Properties, hosts an inner WinForms control.
    Public Class BaseEdit
        Inherits Control

        Private m_props As RepositoryItem
        Protected inner As Control
        Protected m_value As Object
        Protected settingValue As Boolean
        Private tipText As String = ""
        Private ttc As ToolTipController
        Public Property EnterMoveNextControl As Boolean
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            inner = CreateInner()
            inner.Dock = DockStyle.Fill
            Controls.Add(inner)
            Hook(inner)
            ' Mono shrinks a multi-line text box to one line when its handle is made; lay out again afterwards.
            AddHandler inner.HandleCreated, Sub() If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf PerformLayout))
            AttachProperties(CreateProperties())
            Size = DefaultSize
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItem
            Return New RepositoryItem
        End Function
        Protected Overridable Function CreateInner() As Control
            Return New TextBox
        End Function
        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 20)
            End Get
        End Property

        <Browsable(False)>
        Public ReadOnly Property Properties As RepositoryItem
            Get
                Return m_props
            End Get
        End Property

        ' Lets an editor use a shared repository item (see RepositoryItem.CreateEditor).
        Public Sub AttachProperties(p As RepositoryItem)
            If m_props IsNot Nothing Then RemoveHandler m_props.PropertiesChanged, AddressOf PropsChanged
            m_props = p
            AddHandler p.PropertiesChanged, AddressOf PropsChanged
            ApplyProperties()
        End Sub
        Private Sub PropsChanged(sender As Object, e As EventArgs)
            ApplyProperties()
        End Sub
        Protected Overridable Sub ApplyProperties()
            Dim a = m_props.Appearance
            If Not a.BackColor.IsEmpty AndAlso a.BackColor.A = 255 Then inner.BackColor = a.BackColor
            If Not a.ForeColor.IsEmpty Then inner.ForeColor = a.ForeColor
            If a.HasFont Then inner.Font = a.Font
        End Sub

        ' Forwards the inner control's input events so handlers on the editor fire.
        Protected Sub Hook(c As Control)
            AddHandler c.KeyDown, AddressOf InnerKeyDown
            AddHandler c.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler c.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler c.Click, Sub(s, e) OnClick(e)
            AddHandler c.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler c.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler c.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler c.MouseMove, Sub(s, e) OnMouseMove(e)
            AddHandler c.GotFocus, Sub(s, e) OnGotFocus(e)
            AddHandler c.LostFocus, Sub(s, e) OnLostFocus(e)
            AddHandler c.DragEnter, Sub(s, e) OnDragEnter(e)
            AddHandler c.DragOver, Sub(s, e) OnDragOver(e)
            AddHandler c.DragDrop, Sub(s, e) OnDragDrop(e)
        End Sub
        Private Sub InnerKeyDown(sender As Object, e As KeyEventArgs)
            OnKeyDown(e)
            If Not e.Handled AndAlso EnterMoveNextControl AndAlso e.KeyCode = Keys.Enter AndAlso e.Modifiers = Keys.None Then
                e.Handled = True : e.SuppressKeyPress = True
                Dim cc = TryCast(GetContainerControl(), ContainerControl)
                cc?.SelectNextControl(cc.ActiveControl, True, True, True, True)
            End If
        End Sub

        Public Overrides Property AllowDrop As Boolean
            Get
                Return MyBase.AllowDrop
            End Get
            Set(value As Boolean)
                MyBase.AllowDrop = value : inner.AllowDrop = value
            End Set
        End Property

        Public Shadows Function Focus() As Boolean
            Return inner.Focus()
        End Function
        Public Shadows Sub [Select]()
            inner.Select()
        End Sub
        Public Overrides ReadOnly Property Focused As Boolean
            Get
                Return ContainsFocus
            End Get
        End Property

        Public Property ToolTip As String
            Get
                Return tipText
            End Get
            Set(value As String)
                tipText = value
                If ttc IsNot Nothing Then ttc.SetToolTip(inner, value) Else SetTip(inner, value)
            End Set
        End Property
        Public Property ToolTipController As ToolTipController
            Get
                Return ttc
            End Get
            Set(value As ToolTipController)
                ttc = value
                If value IsNot Nothing AndAlso tipText <> "" Then value.SetToolTip(inner, tipText)
            End Set
        End Property

        <Browsable(False)>
        Public Overridable Property EditValue As Object
            Get
                Return m_value
            End Get
            Set(value As Object)
                If ValueEquals(m_value, value) Then Return
                m_value = value
                settingValue = True
                Try
                    ShowValue()
                Finally
                    settingValue = False
                End Try
                OnEditValueChanged()
            End Set
        End Property
        Friend Shared Function ValueEquals(a As Object, b As Object) As Boolean
            If a Is Nothing Then Return b Is Nothing
            If b Is Nothing Then Return False
            Return a.GetType() Is b.GetType() AndAlso a.Equals(b)
        End Function

        ' Puts m_value into the inner control.
        Protected Overridable Sub ShowValue()
            inner.Text = DisplayText(m_value)
        End Sub
        Protected Overridable Function DisplayText(v As Object) As String
            Return m_props.GetDisplayText(v)
        End Function
        ' Called by subclasses when the user changed the value in the inner control.
        Protected Sub SetValueFromUser(v As Object)
            If settingValue OrElse ValueEquals(m_value, v) Then Return
            m_value = v
            OnEditValueChanged()
        End Sub
        Protected Overridable Sub OnEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            m_props.RaiseEditValueChanged(Me)
        End Sub

        Public Overrides Property Text As String
            Get
                Return inner.Text
            End Get
            Set(value As String)
                EditValue = value
            End Set
        End Property

        Public Overridable Sub SelectAll()
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then RemoveHandler m_props.PropertiesChanged, AddressOf PropsChanged
            MyBase.Dispose(disposing)
        End Sub
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            m_props.RaiseClick(Me)
        End Sub
    End Class

    Public Class TextEdit
        Inherits BaseEdit
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTextEdit
        End Function
        Protected Overrides Function CreateInner() As Control
            Dim tb As New TextBox
            AddHandler tb.TextChanged, Sub()
                                           SetValueFromUser(tb.Text)
                                           OnTextChanged(EventArgs.Empty)
                                       End Sub
            Return tb
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property
        Protected ReadOnly Property Box As TextBox
            Get
                Return TryCast(inner, TextBox)
            End Get
        End Property
        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim tb = Box
            If tb Is Nothing Then Return
            Dim p = Properties
            tb.MaxLength = If(p.MaxLength <= 0, 32767, p.MaxLength)
            tb.PasswordChar = p.PasswordChar
            Dim be = TryCast(p, RepositoryItemButtonEdit)
            tb.ReadOnly = p.ReadOnly OrElse (be IsNot Nothing AndAlso be.TextEditStyle <> TextEditStyles.Standard)
            tb.BorderStyle = If(p.BorderStyle = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.Fixed3D)
            Dim al = p.Appearance.TextOptions.HAlignment
            tb.TextAlign = If(al = HorzAlignment.Center, HorizontalAlignment.Center, If(al = HorzAlignment.Far, HorizontalAlignment.Right, HorizontalAlignment.Left))
        End Sub
        Public Overrides Sub SelectAll()
            Box?.SelectAll()
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemMemoEdit
        End Function
        Protected Overrides Function CreateInner() As Control
            Dim tb = CType(MyBase.CreateInner(), TextBox)
            tb.Multiline = True : tb.AutoSize = False : tb.AcceptsReturn = True : tb.ScrollBars = ScrollBars.Vertical
            Return tb
        End Function
        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 96)
            End Get
        End Property
        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemMemoEdit)
            End Get
        End Property
        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = TryCast(MyBase.Properties, RepositoryItemMemoEdit)
            If p IsNot Nothing Then Box.ScrollBars = p.ScrollBars
        End Sub
    End Class

    ' Text editor with EditorButtons at its side, raising ButtonClick.
    Public Class ButtonEdit
        Inherits TextEdit
        Private strip As Panel
        Public Event ButtonClick As EventHandler(Of ButtonPressedEventArgs)

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemButtonEdit
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property
        ' Editors whose inner control has its own drop-down/spin part don't show the buttons.
        Protected Overridable ReadOnly Property ShowsButtons As Boolean
            Get
                Return True
            End Get
        End Property
        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            If Not ShowsButtons Then Return
            Dim p = TryCast(MyBase.Properties, RepositoryItemButtonEdit)
            If p Is Nothing Then Return
            If strip Is Nothing Then
                If p.Buttons.Count = 0 Then Return
                strip = New Panel With {.Dock = DockStyle.Right}
                Controls.Add(strip) : strip.SendToBack()
            End If
            strip.Controls.Clear()
            For Each b In p.Buttons
                If Not b.Visible Then Continue For
                Dim eb = b
                Dim btn As New SideButton With {.Width = If(b.Width > 0, b.Width, 18), .Dock = DockStyle.Left, .Enabled = b.Enabled,
                    .Image = b.Image, .Caption = ButtonText(b), .TabStop = False}
                AddHandler btn.Click, Sub() PerformClick(eb)
                strip.Controls.Add(btn) : btn.BringToFront()
            Next
            strip.Width = strip.Controls.Cast(Of Control).Sum(Function(c) c.Width)
            strip.Visible = strip.Controls.Count > 0
        End Sub
        Private Shared Function ButtonText(b As EditorButton) As String
            If b.Image IsNot Nothing Then Return ""
            Select Case b.Kind
                Case ButtonPredefines.Glyph : Return b.Caption
                Case ButtonPredefines.Ellipsis : Return "..."
                Case ButtonPredefines.Plus : Return "+"
                Case ButtonPredefines.Minus : Return "-"
                Case ButtonPredefines.Delete, ButtonPredefines.Close, ButtonPredefines.Clear : Return "x"
                Case ButtonPredefines.OK : Return "OK"
                Case ButtonPredefines.Combo, ButtonPredefines.DropDown, ButtonPredefines.Down : Return "v"
                Case ButtonPredefines.Up : Return "^"
                Case ButtonPredefines.Left : Return "<"
                Case ButtonPredefines.Right : Return ">"
                Case Else : Return If(b.Caption = "", "...", b.Caption)
            End Select
        End Function
        Public Sub PerformClick(button As EditorButton)
            Dim e As New ButtonPressedEventArgs(button)
            OnButtonClick(e)
        End Sub
        Protected Overridable Sub OnButtonClick(e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(Me, e)
            Properties.RaiseButtonClick(Me, e)
        End Sub
    End Class

    ' Combo box editor: EditValue is the chosen item (or the typed text).
    Public Class ComboBoxEdit
        Inherits ButtonEdit
        Private itemsDirty As Boolean = True
        Private lastIndex As Integer = -1
        Public Event SelectedIndexChanged As EventHandler
        Public Event CloseUp As EventHandler(Of CloseUpEventArgs)
        Public Event Closed As EventHandler(Of ClosedEventArgs)

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemComboBox
        End Function
        Protected Overrides ReadOnly Property ShowsButtons As Boolean
            Get
                Return False
            End Get
        End Property
        Protected Overrides Function CreateInner() As Control
            Dim cb As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown, .IntegralHeight = False}
            AddHandler cb.DropDown, Sub() EnsureItems()
            AddHandler cb.GotFocus, Sub() EnsureItems()
            AddHandler cb.SelectedIndexChanged, Sub()
                                                    If settingValue OrElse cb.SelectedIndex < 0 Then Return
                                                    SetValueFromUser(ItemValue(cb.SelectedIndex))
                                                End Sub
            AddHandler cb.TextChanged, Sub()
                                           If settingValue Then Return
                                           If cb.DropDownStyle = ComboBoxStyle.DropDown AndAlso cb.SelectedIndex < 0 Then SetValueFromUser(cb.Text)
                                           OnTextChanged(EventArgs.Empty)
                                       End Sub
            AddHandler cb.DropDownClosed, Sub()
                                              RaiseEvent CloseUp(Me, New CloseUpEventArgs(EditValue))
                                              RaiseEvent Closed(Me, New ClosedEventArgs(PopupCloseMode.Normal))
                                          End Sub
            Return cb
        End Function
        Protected ReadOnly Property Combo As ComboBox
            Get
                Return CType(inner, ComboBox)
            End Get
        End Property
        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property
        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = TryCast(MyBase.Properties, RepositoryItemComboBox)
            If p Is Nothing Then Return
            Dim style = If(p.TextEditStyle = TextEditStyles.Standard AndAlso Not ForceList, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            If Combo.DropDownStyle <> style Then Combo.DropDownStyle = style
            Combo.Enabled = Not p.ReadOnly
            If style = ComboBoxStyle.DropDown Then Combo.MaxLength = p.MaxLength
            itemsDirty = True
            settingValue = True
            Try
                ShowValue()
            Finally
                settingValue = False
            End Try
        End Sub
        Protected Overridable ReadOnly Property ForceList As Boolean
            Get
                Return False
            End Get
        End Property
        Protected Sub EnsureItems()
            If Not itemsDirty Then Return
            itemsDirty = False
            Dim was = settingValue
            settingValue = True
            Combo.BeginUpdate()
            Combo.Items.Clear()
            For Each it In Properties.Items
                If it IsNot Nothing Then Combo.Items.Add(it) Else Combo.Items.Add("")
            Next
            Combo.EndUpdate()
            settingValue = was
        End Sub
        Protected Overridable Function ItemValue(index As Integer) As Object
            Return Properties.Items(index)
        End Function
        Protected Overridable Function IndexOfValue(v As Object) As Integer
            If v Is Nothing Then Return -1
            Dim items = Properties.Items
            Dim i = items.IndexOf(v)
            If i >= 0 OrElse Not TypeOf v Is String Then Return i
            For i = 0 To items.Count - 1
                If items(i) IsNot Nothing AndAlso items(i).ToString() = CStr(v) Then Return i
            Next
            Return -1
        End Function
        Protected Overrides Sub ShowValue()
            If m_value Is Nothing Then
                Combo.SelectedIndex = -1
                If Combo.DropDownStyle = ComboBoxStyle.DropDown Then Combo.Text = ""
                Return
            End If
            EnsureItems()
            Dim i = IndexOfValue(m_value)
            If i < Combo.Items.Count Then Combo.SelectedIndex = i
            If i < 0 AndAlso Combo.DropDownStyle = ComboBoxStyle.DropDown Then Combo.Text = DisplayText(m_value)
        End Sub
        Protected Overrides Sub OnEditValueChanged()
            MyBase.OnEditValueChanged()
            Dim i = IndexOfValue(m_value)
            If i <> lastIndex Then
                lastIndex = i
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End If
        End Sub
        <Browsable(False)>
        Public Property SelectedIndex As Integer
            Get
                Return IndexOfValue(m_value)
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Properties.Items.Count Then
                    EditValue = Nothing
                Else
                    EditValue = ItemValue(value)
                End If
            End Set
        End Property
        <Browsable(False)>
        Public Property SelectedItem As Object
            Get
                Dim i = SelectedIndex
                Return If(i < 0, Nothing, Properties.Items(i))
            End Get
            Set(value As Object)
                SelectedIndex = Properties.Items.IndexOf(value)
            End Set
        End Property
        Public Overrides Sub SelectAll()
            If Combo.DropDownStyle = ComboBoxStyle.DropDown Then Combo.SelectAll()
        End Sub
        ' In list mode a value missing from Items is not shown by the ComboBox, but stays the Text.
        Public Overrides Property Text As String
            Get
                Return If(Combo.DropDownStyle = ComboBoxStyle.DropDown, Combo.Text, DisplayText(m_value))
            End Get
            Set(value As String)
                EditValue = value
            End Set
        End Property
    End Class

    ' Combo of ImageComboBoxItem: shows Description (and image), EditValue is the item's Value.
    Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemImageComboBox
        End Function
        Protected Overrides Function CreateInner() As Control
            Dim cb = CType(MyBase.CreateInner(), ComboBox)
            cb.DrawMode = DrawMode.OwnerDrawFixed
            AddHandler cb.DrawItem, AddressOf DrawItem
            Return cb
        End Function
        Protected Overrides ReadOnly Property ForceList As Boolean
            Get
                Return True
            End Get
        End Property
        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemImageComboBox)
            End Get
        End Property
        Protected Overrides Function ItemValue(index As Integer) As Object
            Dim it = TryCast(Properties.Items(index), ImageComboBoxItem)
            Return If(it Is Nothing, Properties.Items(index), it.Value)
        End Function
        Protected Overrides Function IndexOfValue(v As Object) As Integer
            Return Properties.Items.IndexOfValue(v)
        End Function
        Private Sub DrawItem(sender As Object, e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index < 0 Then Return
            Dim x = e.Bounds.X + 2
            Dim it = TryCast(Combo.Items(e.Index), ImageComboBoxItem)
            If it IsNot Nothing Then
                Dim img = Properties.GetImage(it.Value)
                If img IsNot Nothing Then
                    e.Graphics.DrawImage(img, x, e.Bounds.Y + (e.Bounds.Height - Math.Min(img.Height, e.Bounds.Height)) \ 2, Math.Min(img.Width, e.Bounds.Height), Math.Min(img.Height, e.Bounds.Height))
                    x += e.Bounds.Height + 2
                End If
            End If
            TextRenderer.DrawText(e.Graphics, Combo.Items(e.Index).ToString(), e.Font, New Rectangle(x, e.Bounds.Y, e.Bounds.Right - x, e.Bounds.Height), e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
        End Sub
    End Class

    ' Date editor on a DateTimePicker; its check box empties the value (EditValue = Nothing).
    Public Class DateEdit
        Inherits ButtonEdit
        Public Event DateTimeChanged As EventHandler
        Public Event CloseUp As EventHandler(Of CloseUpEventArgs)
        Public Event Closed As EventHandler(Of ClosedEventArgs)

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemDateEdit
        End Function
        Protected Overrides ReadOnly Property ShowsButtons As Boolean
            Get
                Return False
            End Get
        End Property
        Protected Overrides Function CreateInner() As Control
            Dim p As New DateTimePicker With {.ShowCheckBox = True, .Checked = False, .Format = DateTimePickerFormat.Custom}
            ' Mono raises no ValueChanged for the check box, so re-read the picker after user input too.
            AddHandler p.ValueChanged, AddressOf SyncPicker
            AddHandler p.MouseUp, AddressOf SyncPicker
            AddHandler p.KeyUp, AddressOf SyncPicker
            AddHandler p.Leave, AddressOf SyncPicker
            AddHandler p.CloseUp, Sub()
                                      RaiseEvent CloseUp(Me, New CloseUpEventArgs(EditValue))
                                      RaiseEvent Closed(Me, New ClosedEventArgs(PopupCloseMode.Normal))
                                  End Sub
            Return p
        End Function
        Protected ReadOnly Property Picker As DateTimePicker
            Get
                Return CType(inner, DateTimePicker)
            End Get
        End Property
        Private Sub SyncPicker(sender As Object, e As EventArgs)
            If Not settingValue Then SetValueFromUser(PickerValue())
        End Sub
        ' Value shown by the picker; m_value itself when the picker shows it unchanged.
        Protected Overridable Function PickerValue() As Object
            Dim d As Date
            Dim has = TryDate(m_value, d)
            If Not Picker.Checked Then Return If(has, Nothing, m_value)
            Return If(has AndAlso d.Date = Picker.Value.Date, m_value, CObj(Picker.Value.Date))
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property
        Protected Overridable Function PickerFormat() As String
            Dim p = CType(MyBase.Properties, RepositoryItemButtonEdit)
            Dim fs = p.DisplayFormat.FormatString
            If (fs = "" OrElse fs = "d") AndAlso p.Mask.EditMask <> "" Then fs = p.Mask.EditMask
            If fs.StartsWith("{0:") Then fs = fs.Substring(3).TrimEnd("}"c)
            If fs.Length = 1 Then fs = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetAllDateTimePatterns(fs(0))(0)
            Return fs
        End Function
        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = TryCast(MyBase.Properties, RepositoryItemButtonEdit)
            If p Is Nothing Then Return
            settingValue = True
            Try
                Picker.CustomFormat = PickerFormat()
                Picker.Enabled = Not p.ReadOnly
                Dim d = TryCast(p, RepositoryItemDateEdit)
                If d IsNot Nothing Then
                    Picker.MinDate = If(d.MinValue > DateTimePicker.MinimumDateTime, d.MinValue, DateTimePicker.MinimumDateTime)
                    Picker.MaxDate = If(d.MaxValue > Picker.MinDate, d.MaxValue, DateTimePicker.MaximumDateTime)
                End If
                ShowValue()
            Finally
                settingValue = False
            End Try
        End Sub
        Protected Overrides Sub ShowValue()
            Dim d As Date
            If TryDate(m_value, d) Then
                If d < Picker.MinDate Then d = Picker.MinDate
                If d > Picker.MaxDate Then d = Picker.MaxDate
                Picker.Value = d : Picker.Checked = True
            Else
                Picker.Checked = False
            End If
        End Sub
        Friend Shared Function TryDate(v As Object, ByRef d As Date) As Boolean
            If TypeOf v Is Date Then d = CDate(v) : Return True
            If TypeOf v Is String AndAlso IsDate(v) Then d = CDate(v) : Return True
            Return False
        End Function
        Protected Overrides Sub OnEditValueChanged()
            MyBase.OnEditValueChanged()
            RaiseEvent DateTimeChanged(Me, EventArgs.Empty)
        End Sub
        Public Overrides Property EditValue As Object
            Get
                SyncPicker(Nothing, Nothing)
                Return m_value
            End Get
            Set(value As Object)
                If TypeOf value Is String Then value = If(IsDate(value), CObj(CDate(value)), Nothing)
                MyBase.EditValue = value
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Dim d As Date
                Return If(TryDate(EditValue, d), CType(Me, BaseEdit).Properties.DisplayFormat.GetDisplayText(d), "")
            End Get
            Set(value As String)
                EditValue = If(String.IsNullOrEmpty(value), Nothing, CObj(CDate(value)))
            End Set
        End Property
        <Browsable(False)>
        Public Property DateTime As Date
            Get
                Dim d As Date
                Return If(TryDate(EditValue, d), d, Date.MinValue)
            End Get
            Set(value As Date)
                EditValue = If(value = Date.MinValue, Nothing, CObj(value))
            End Set
        End Property
    End Class

    ' Time editor: DateTimePicker with up/down; Time holds the date-time value.
    Public Class TimeEdit
        Inherits DateEdit
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTimeEdit
        End Function
        Protected Overrides Function CreateInner() As Control
            Dim p = CType(MyBase.CreateInner(), DateTimePicker)
            p.ShowCheckBox = False : p.ShowUpDown = True : p.Checked = True
            Return p
        End Function
        Protected Overrides Function PickerValue() As Object
            Dim d As Date
            If Not TryDate(m_value, d) Then Return If(Picker.Focused, CObj(Picker.Value), m_value)
            Return If(d.TimeOfDay = Picker.Value.TimeOfDay, m_value, CObj(d.Date + Picker.Value.TimeOfDay))
        End Function
        Protected Overrides Function PickerFormat() As String
            Dim fs = MyBase.PickerFormat()
            Return If(fs = "" OrElse fs = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern, "T", fs)
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemTimeEdit
            Get
                Return CType(CType(Me, BaseEdit).Properties, RepositoryItemTimeEdit)
            End Get
        End Property
        Protected Overrides Sub ShowValue()
            Dim d As Date
            If TryDate(m_value, d) Then Picker.Value = If(d < DateTimePicker.MinimumDateTime, DateTimePicker.MinimumDateTime.Date + d.TimeOfDay, d)
        End Sub
        <Browsable(False)>
        Public Property Time As Date
            Get
                Dim d As Date
                Return If(TryDate(EditValue, d), d, Date.MinValue)
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return Picker.Text
            End Get
            Set(value As String)
                EditValue = If(IsDate(value), CObj(CDate(value)), Nothing)
            End Set
        End Property
    End Class

    ' Numeric editor on a NumericUpDown; Value/EditValue are Decimal.
    Public Class SpinEdit
        Inherits ButtonEdit
        Public Event ValueChanged As EventHandler

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemSpinEdit
        End Function
        Protected Overrides ReadOnly Property ShowsButtons As Boolean
            Get
                Return False
            End Get
        End Property
        Protected Overrides Function CreateInner() As Control
            Dim n As New NumericUpDown With {.Minimum = -1000000000000D, .Maximum = 1000000000000D}
            m_value = 0D
            AddHandler n.ValueChanged, Sub() SetValueFromUser(n.Value)
            AddHandler n.TextChanged, Sub() OnTextChanged(EventArgs.Empty)
            Return n
        End Function
        Protected ReadOnly Property Spin As NumericUpDown
            Get
                Return CType(inner, NumericUpDown)
            End Get
        End Property
        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemSpinEdit)
            End Get
        End Property
        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = TryCast(MyBase.Properties, RepositoryItemSpinEdit)
            If p Is Nothing Then Return
            settingValue = True
            Try
                If p.MinValue = 0 AndAlso p.MaxValue = 0 Then
                    Spin.Minimum = -1000000000000D : Spin.Maximum = 1000000000000D
                Else
                    Spin.Minimum = p.MinValue : Spin.Maximum = Math.Max(p.MinValue, p.MaxValue)
                End If
                Spin.Increment = p.Increment
                Spin.ReadOnly = p.ReadOnly : Spin.InterceptArrowKeys = Not p.ReadOnly
                Dim m = p.Mask.EditMask
                Dim places As Integer
                If m.Length >= 2 AndAlso Char.IsLetter(m(0)) AndAlso Integer.TryParse(m.Substring(1), places) Then
                    Spin.DecimalPlaces = places
                ElseIf m.Contains(".") Then
                    Spin.DecimalPlaces = m.Length - m.LastIndexOf("."c) - 1
                Else
                    Spin.DecimalPlaces = If(p.Increment <> Decimal.Truncate(p.Increment), 2, 0)
                End If
                Spin.ThousandsSeparator = m.StartsWith("n")
                ShowValue()
            Finally
                settingValue = False
            End Try
        End Sub
        Protected Overrides Sub ShowValue()
            Dim v = ToDec(m_value)
            Spin.Value = Math.Min(Spin.Maximum, Math.Max(Spin.Minimum, v))
        End Sub
        Private Shared Function ToDec(v As Object) As Decimal
            If v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is String AndAlso Not IsNumeric(v)) Then Return 0D
            Return CDec(v)
        End Function
        Public Overrides Property EditValue As Object
            Get
                Return m_value
            End Get
            Set(value As Object)
                If value Is Nothing OrElse IsDBNull(value) Then MyBase.EditValue = value : Return
                Dim d = ToDec(value), p = Properties
                If p.MinValue <> 0 OrElse p.MaxValue <> 0 Then d = Math.Min(Math.Max(p.MinValue, p.MaxValue), Math.Max(p.MinValue, d))
                MyBase.EditValue = d
            End Set
        End Property
        Protected Overrides Sub OnEditValueChanged()
            MyBase.OnEditValueChanged()
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub
        <Browsable(False)>
        Public Property Value As Decimal
            Get
                Return ToDec(m_value)
            End Get
            Set(value As Decimal)
                EditValue = value
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return Spin.Text
            End Get
            Set(value As String)
                EditValue = ToDec(value)
            End Set
        End Property
    End Class

    ' Colour editor: a swatch with the colour name and a "..." button opening a ColorDialog.
    Public Class ColorEdit
        Inherits ButtonEdit
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemColorEdit
        End Function
        Protected Overrides ReadOnly Property ShowsButtons As Boolean
            Get
                Return False
            End Get
        End Property
        Protected Overrides Function CreateInner() As Control
            m_value = Color.Empty
            Dim l As New Label With {.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D, .TextAlign = ContentAlignment.MiddleLeft, .Padding = New Padding(22, 0, 0, 0)}
            AddHandler l.Paint, Sub(s, e)
                                    Using br As New SolidBrush(Color)
                                        e.Graphics.FillRectangle(br, 2, 2, 16, l.ClientSize.Height - 4)
                                    End Using
                                    e.Graphics.DrawRectangle(Pens.Gray, 2, 2, 16, l.ClientSize.Height - 5)
                                End Sub
            pickButton = New SideButton With {.Caption = "...", .Dock = DockStyle.Right, .Width = 18, .TabStop = False}
            AddHandler pickButton.Click, Sub() PickColor()
            AddHandler l.DoubleClick, Sub() PickColor()
            Return l
        End Function
        Private pickButton As SideButton
        Public Sub New()
            Controls.Add(pickButton)
            pickButton.SendToBack()
        End Sub
        Private Sub PickColor()
            If Properties.ReadOnly Then Return
            Using d As New ColorDialog With {.Color = Color, .FullOpen = True}
                If d.ShowDialog(Me) = DialogResult.OK Then SetValueFromUser(d.Color)
            End Using
        End Sub
        Protected Overrides Sub ShowValue()
            inner.Text = If(Color.IsEmpty, "", If(Color.IsNamedColor, Color.Name, ColorTranslator.ToHtml(Color)))
            inner.Invalidate()
        End Sub
        Protected Overrides Sub OnEditValueChanged()
            ShowValue()
            MyBase.OnEditValueChanged()
        End Sub
        <Browsable(False)>
        Public Property Color As Color
            Get
                Return If(TypeOf m_value Is Color, CType(m_value, Color), Color.Empty)
            End Get
            Set(value As Color)
                EditValue = value
            End Set
        End Property
    End Class

    ' Text editor showing a link; click (SingleClick) or double-click/Ctrl+click raises OpenLink, then opens it.
    Public Class HyperLinkEdit
        Inherits ButtonEdit
        Public Event OpenLink As EventHandler(Of OpenLinkEventArgs)
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemHyperLinkEdit
        End Function
        Protected Overrides Function CreateInner() As Control
            Dim tb = CType(MyBase.CreateInner(), TextBox)
            tb.ForeColor = Color.Blue
            tb.Font = New Font(tb.Font, FontStyle.Underline)
            tb.Cursor = Cursors.Hand
            AddHandler tb.MouseUp, Sub(s, e)
                                       If e.Button = MouseButtons.Left AndAlso (Properties.SingleClick OrElse ModifierKeys = Keys.Control) AndAlso tb.SelectionLength = 0 Then ShowBrowser()
                                   End Sub
            AddHandler tb.DoubleClick, Sub() If Not Properties.SingleClick Then ShowBrowser()
            Return tb
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemHyperLinkEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemHyperLinkEdit)
            End Get
        End Property
        Private Sub ShowBrowser()
            Dim e As New OpenLinkEventArgs(EditValue)
            RaiseEvent OpenLink(Me, e)
            Properties.RaiseOpenLink(Me, e)
            If e.Handled OrElse e.EditValue Is Nothing OrElse e.EditValue.ToString().Trim() = "" Then Return
            Try
                Process.Start(e.EditValue.ToString().Trim())
            Catch ex As Exception
            End Try
        End Sub
    End Class

    ' Check box editor: EditValue maps through Properties.ValueChecked/ValueUnchecked and the Query* events.
    Public Class CheckEdit
        Inherits BaseEdit
        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemCheckEdit
        End Function
        Protected Overrides Function CreateInner() As Control
            Dim c As New CheckBox With {.Text = "Check", .UseVisualStyleBackColor = False, .BackColor = Color.Transparent}
            m_value = False
            AddHandler c.CheckedChanged, Sub() RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            AddHandler c.CheckStateChanged, Sub()
                                                RaiseEvent CheckStateChanged(Me, EventArgs.Empty)
                                                If Not settingValue Then SetValueFromUser(Properties.ValueFromCheckState(c.CheckState, Me))
                                            End Sub
            Return c
        End Function
        Protected ReadOnly Property Box As CheckBox
            Get
                Return CType(inner, CheckBox)
            End Get
        End Property
        Public Shadows ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemCheckEdit)
            End Get
        End Property
        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = TryCast(MyBase.Properties, RepositoryItemCheckEdit)
            If p Is Nothing Then Return
            Box.Text = p.Caption
            Box.AutoCheck = Not p.ReadOnly
            Box.TextAlign = p.Appearance.TextOptions.ToContentAlignment(ContentAlignment.MiddleLeft)
        End Sub
        Protected Overrides Sub ShowValue()
            Box.CheckState = Properties.CheckStateFromValue(m_value, Me)
        End Sub
        <Browsable(False)>
        Public Property Checked As Boolean
            Get
                Return Box.CheckState = CheckState.Checked
            End Get
            Set(value As Boolean)
                CheckState = If(value, CheckState.Checked, CheckState.Unchecked)
            End Set
        End Property
        <Browsable(False)>
        Public Property CheckState As CheckState
            Get
                Return Box.CheckState
            End Get
            Set(value As CheckState)
                Box.CheckState = value
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return Properties.Caption
            End Get
            Set(value As String)
                Properties.Caption = value
            End Set
        End Property
        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(75, 19)
            End Get
        End Property
    End Class

    ' Group of radio buttons built from Properties.Items; EditValue is the selected item's Value.
    Public Class RadioGroup
        Inherits BaseEdit
        Private selIndex As Integer = -1
        Private buttons As List(Of RadioButton)
        Public Event SelectedIndexChanged As EventHandler
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemRadioGroup
        End Function
        Protected Overrides Function CreateInner() As Control
            Dim p As New Panel
            buttons = New List(Of RadioButton)
            AddHandler p.Resize, Sub() LayoutButtons()
            Return p
        End Function
        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 96)
            End Get
        End Property
        Public Shadows ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return CType(MyBase.Properties, RepositoryItemRadioGroup)
            End Get
        End Property
        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = TryCast(MyBase.Properties, RepositoryItemRadioGroup)
            If p Is Nothing Then Return
            inner.BackColor = If(p.Appearance.BackColor.IsEmpty, BackColor, p.Appearance.BackColor)
            CType(inner, Panel).BorderStyle = If(p.BorderStyle = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            If buttons.Count <> p.Items.Count Then
                For Each b In buttons : b.Dispose() : Next
                buttons.Clear()
                For i As Integer = 0 To p.Items.Count - 1
                    Dim idx = i
                    Dim b As New RadioButton With {.AutoCheck = False, .UseVisualStyleBackColor = False}
                    AddHandler b.Click, Sub() If Not Properties.ReadOnly Then SelectedIndex = idx
                    Hook(b)
                    buttons.Add(b)
                    inner.Controls.Add(b)
                Next
                If selIndex >= buttons.Count Then selIndex = -1
            End If
            For i As Integer = 0 To buttons.Count - 1
                buttons(i).Text = p.Items(i).Description
                buttons(i).Enabled = p.Items(i).Enabled
                buttons(i).Checked = (i = selIndex)
                buttons(i).TabStop = (i = Math.Max(0, selIndex))
            Next
            LayoutButtons()
        End Sub
        Private Sub LayoutButtons()
            Dim n = buttons.Count
            If n = 0 Then Return
            Dim area = inner.ClientRectangle
            area.Inflate(-2, -1)
            Dim cols = Properties.Columns
            If cols <= 0 Then cols = If(area.Height >= n * 20, 1, n)
            Dim rows = (n + cols - 1) \ cols
            Dim w = area.Width \ cols, h = Math.Max(18, area.Height \ rows)
            For i As Integer = 0 To n - 1
                buttons(i).SetBounds(area.X + (i Mod cols) * w, area.Y + (i \ cols) * h, w, Math.Min(h, Math.Max(20, area.Height)))
            Next
        End Sub
        <Browsable(False)>
        Public Property SelectedIndex As Integer
            Get
                Return selIndex
            End Get
            Set(value As Integer)
                If value >= Properties.Items.Count OrElse value < 0 Then value = -1
                If value = selIndex Then Return
                selIndex = value
                For i As Integer = 0 To buttons.Count - 1
                    buttons(i).Checked = (i = value) : buttons(i).TabStop = (i = Math.Max(0, value))
                Next
                If value >= 0 AndAlso ContainsFocus Then buttons(value).Focus()
                m_value = If(value < 0, Nothing, Properties.Items(value).Value)
                OnEditValueChanged()
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Overrides Property EditValue As Object
            Get
                Return m_value
            End Get
            Set(value As Object)
                Dim items = Properties.Items
                For i As Integer = 0 To items.Count - 1
                    If ImageComboBoxItemCollection.ValuesEqual(items(i).Value, value) Then SelectedIndex = i : Return
                Next
                SelectedIndex = -1
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return If(selIndex < 0, "", Properties.Items(selIndex).Description)
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property
    End Class

    ' Picture editor: shows Image (EditValue may be an Image or image bytes); ShowMenu gives a load/save/clear menu.
    Public Class PictureEdit
        Inherits BaseEdit
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemPictureEdit
        End Function
        Protected Overrides Function CreateInner() As Control
            Dim pb As New PictureBox With {.SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle}
            Dim m As New ContextMenu
            m.MenuItems.Add("Load...", Sub() LoadImage())
            m.MenuItems.Add("Save As...", Sub() SaveImage())
            m.MenuItems.Add("Copy", Sub() If Image IsNot Nothing Then Clipboard.SetImage(Image))
            m.MenuItems.Add("Paste", Sub() If Not Properties.ReadOnly AndAlso Clipboard.ContainsImage() Then SetValueFromUser(Clipboard.GetImage()) : ShowValue())
            m.MenuItems.Add("Delete", Sub() If Not Properties.ReadOnly Then SetValueFromUser(Nothing) : ShowValue())
            AddHandler pb.MouseUp, Sub(s, e) If e.Button = MouseButtons.Right AndAlso Properties.ShowMenu Then m.Show(pb, e.Location)
            Return pb
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPictureEdit)
            End Get
        End Property
        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = TryCast(MyBase.Properties, RepositoryItemPictureEdit)
            If p Is Nothing Then Return
            Dim pb = CType(inner, PictureBox)
            pb.BorderStyle = If(p.BorderStyle = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
        End Sub
        Private Sub LoadImage()
            If Properties.ReadOnly Then Return
            Using d As New OpenFileDialog With {.Filter = "Images|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.ico|All files|*.*"}
                If d.ShowDialog(Me) = DialogResult.OK Then SetValueFromUser(Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(d.FileName)))) : ShowValue()
            End Using
        End Sub
        Private Sub SaveImage()
            If Image Is Nothing Then Return
            Using d As New SaveFileDialog With {.Filter = "PNG|*.png|JPEG|*.jpg|Bitmap|*.bmp"}
                If d.ShowDialog(Me) = DialogResult.OK Then Image.Save(d.FileName)
            End Using
        End Sub
        Protected Overrides Sub ShowValue()
            CType(inner, PictureBox).Image = Image
        End Sub
        <Browsable(False)>
        Public Property Image As Image
            Get
                If TypeOf m_value Is Byte() Then
                    Dim b = CType(m_value, Byte())
                    If b.Length = 0 Then Return Nothing
                    Try
                        m_value = Image.FromStream(New IO.MemoryStream(b))
                    Catch ex As ArgumentException
                        Return Nothing
                    End Try
                End If
                Return TryCast(m_value, Image)
            End Get
            Set(value As Image)
                EditValue = value
            End Set
        End Property
    End Class

    Public Class ProgressBarControl
        Inherits BaseEdit
        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemProgressBar
        End Function
        Protected Overrides Function CreateInner() As Control
            m_value = 0
            Return New ProgressBar
        End Function
        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 18)
            End Get
        End Property
        Public Shadows ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return CType(MyBase.Properties, RepositoryItemProgressBar)
            End Get
        End Property
        Private ReadOnly Property Bar As ProgressBar
            Get
                Return CType(inner, ProgressBar)
            End Get
        End Property
        Protected Overrides Sub ApplyProperties()
            MyBase.ApplyProperties()
            Dim p = TryCast(MyBase.Properties, RepositoryItemProgressBar)
            If p Is Nothing Then Return
            Bar.Minimum = p.Minimum : Bar.Maximum = Math.Max(p.Minimum, p.Maximum)
            ShowValue()
        End Sub
        Protected Overrides Sub ShowValue()
            Dim v As Integer = If(m_value Is Nothing OrElse IsDBNull(m_value), 0, CInt(m_value))
            Bar.Value = Math.Min(Bar.Maximum, Math.Max(Bar.Minimum, v))
        End Sub
        <Browsable(False)>
        Public Property Position As Integer
            Get
                Return Bar.Value
            End Get
            Set(value As Integer)
                EditValue = Math.Min(Bar.Maximum, Math.Max(Bar.Minimum, value))
            End Set
        End Property
        Public Sub Increment(value As Integer)
            Position += value
        End Sub
    End Class

    ' Label; sizes itself to its text unless AutoSizeMode is None/Vertical or the text wraps/ellipsizes.
    Public Class LabelControl
        Inherits Label
        Private asm As LabelAutoSizeMode
        Private tipText As String = ""
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New()
            AutoSize = True
            AddHandler Appearance.Changed, Sub() ApplyAppearance()
        End Sub
        Private Sub ApplyAppearance()
            Appearance.ApplyTo(Me)
            If Appearance.Image IsNot Nothing Then Image = Appearance.Image : ImageAlign = Appearance.ImageAlign
            TextAlign = Appearance.TextOptions.ToContentAlignment(ContentAlignment.TopLeft)
            UpdateAutoSize()
        End Sub
        Private Sub UpdateAutoSize()
            AutoSize = (asm = LabelAutoSizeMode.Default OrElse asm = LabelAutoSizeMode.Horizontal) AndAlso
                Appearance.TextOptions.WordWrap <> WordWrap.Wrap AndAlso Not MyBase.AutoEllipsis
        End Sub
        Public Shadows Property AutoEllipsis As Boolean
            Get
                Return MyBase.AutoEllipsis
            End Get
            Set(value As Boolean)
                MyBase.AutoEllipsis = value : UpdateAutoSize()
            End Set
        End Property
        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return asm
            End Get
            Set(value As LabelAutoSizeMode)
                asm = value : UpdateAutoSize()
            End Set
        End Property
        Public Property ToolTip As String
            Get
                Return tipText
            End Get
            Set(value As String)
                tipText = value : SetTip(Me, value)
            End Set
        End Property
    End Class

    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New()
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Private bs As BorderStyles
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            AddHandler Appearance.Changed, Sub()
                                               Appearance.ApplyTo(Me)
                                               Invalidate()
                                           End Sub
        End Sub
        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return bs
            End Get
            Set(value As BorderStyles)
                bs = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None,
                                        If(value = BorderStyles.Style3D, System.Windows.Forms.BorderStyle.Fixed3D, System.Windows.Forms.BorderStyle.FixedSingle))
            End Set
        End Property
        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            Dim a = Appearance
            If Not a.BackColor2.IsEmpty AndAlso Not a.BackColor.IsEmpty AndAlso ClientSize.Width > 0 AndAlso ClientSize.Height > 0 Then
                Using br As New LinearGradientBrush(ClientRectangle, a.BackColor, a.BackColor2, a.GradientMode)
                    e.Graphics.FillRectangle(br, ClientRectangle)
                End Using
            End If
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Panel with a caption strip on top (Text), styled by AppearanceCaption.
    Public Class GroupControl
        Inherits PanelControl
        Private showCap As Boolean = True
        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public Sub New()
            AddHandler AppearanceCaption.Changed, Sub()
                                                      PerformLayout() : Invalidate()
                                                  End Sub
        End Sub
        Public Property ShowCaption As Boolean
            Get
                Return showCap
            End Get
            Set(value As Boolean)
                showCap = value : PerformLayout() : Invalidate()
            End Set
        End Property
        Private ReadOnly Property CaptionHeight As Integer
            Get
                Return If(showCap, If(AppearanceCaption.HasFont, AppearanceCaption.Font, Font).Height + 6, 0)
            End Get
        End Property
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r = MyBase.DisplayRectangle
                Dim h = CaptionHeight
                Return New Rectangle(r.X, r.Y + h, r.Width, Math.Max(0, r.Height - h))
            End Get
        End Property
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e) : Invalidate()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not showCap Then Return
            Dim r As New Rectangle(0, 0, ClientSize.Width, CaptionHeight)
            Using br As New LinearGradientBrush(New Rectangle(0, 0, Math.Max(1, r.Width), Math.Max(1, r.Height)), SystemColors.ControlLightLight, SystemColors.Control, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(br, r)
            End Using
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, r.Bottom - 1, r.Right, r.Bottom - 1)
            Dim a = AppearanceCaption
            Dim al = a.TextOptions.HAlignment
            Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or
                If(al = HorzAlignment.Center, TextFormatFlags.HorizontalCenter, If(al = HorzAlignment.Far, TextFormatFlags.Right, TextFormatFlags.Left))
            r.Inflate(-4, 0)
            TextRenderer.DrawText(e.Graphics, Text, If(a.HasFont, a.Font, Font), r, If(a.ForeColor.IsEmpty, ForeColor, a.ForeColor), flags)
        End Sub
    End Class

    Public Class SplitContainerControl
        Inherits SplitContainer
        Implements ISupportInitialize
        Public Sub New()
            Orientation = Orientation.Vertical
            FixedPanel = FixedPanel.Panel1
        End Sub
        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(value As Integer)
                Try
                    SplitterDistance = value
                Catch ex As Exception ' outside the current size: keep the old position
                End Try
            End Set
        End Property
        Public Shadows Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Shadows Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Checked list whose Items are CheckedListBoxItem objects; item CheckState and the list stay in step.
    Public Class CheckedListBoxControl
        Inherits CheckedListBox
        Implements ISupportInitialize
        Private syncing As Boolean
        Public Shadows ReadOnly Property Items As New CheckedListBoxItemCollection
        Public Sub New()
            AddHandler Items.Changed, Sub() Rebuild()
            AddHandler Items.ItemChanged, Sub(s, e)
                                              If syncing Then Return
                                              Dim i = Items.IndexOf(CType(s, CheckedListBoxItem))
                                              syncing = True
                                              If i >= 0 AndAlso i < MyBase.Items.Count Then SetItemCheckState(i, CType(s, CheckedListBoxItem).CheckState)
                                              syncing = False
                                          End Sub
        End Sub
        Private Sub Rebuild()
            syncing = True
            BeginUpdate()
            MyBase.Items.Clear()
            For Each it In Items
                MyBase.Items.Add(it, it.CheckState)
            Next
            EndUpdate()
            syncing = False
        End Sub
        Protected Overrides Sub OnItemCheck(ice As ItemCheckEventArgs)
            If Not syncing AndAlso ice.Index < Items.Count Then
                syncing = True
                Items(ice.Index).CheckState = ice.NewValue
                syncing = False
            End If
            MyBase.OnItemCheck(ice)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraForm
        Inherits Form
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub New()
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub
    End Class

    Public Class XtraUserControl
        Inherits UserControl
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Sub New()
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub
    End Class

    Public Class XtraMessageBox
        Public Shared Function Show(text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function
        Public Shared Function Show(text As String, caption As String) As DialogResult
            Return MessageBox.Show(text, caption)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(text, caption, buttons)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon, defaultButton As MessageBoxDefaultButton) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
        End Function
        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons, icon)
        End Function
    End Class
End Namespace
