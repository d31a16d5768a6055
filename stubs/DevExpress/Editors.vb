' Stand-in for the text, memo, combo box, check and pop-up editors, built on the Windows Forms ones.
Namespace DevExpress.XtraEditors
    Friend Module EditorKeys
        ' Enter moves on to the next control of the form, as EnterMoveNextControl asks.
        Friend Sub MoveOnEnter(c As Control, moveNext As Boolean, e As KeyEventArgs)
            If moveNext AndAlso e.KeyCode = Keys.Enter AndAlso Not e.Handled AndAlso c.FindForm() IsNot Nothing Then
                e.SuppressKeyPress = True
                c.FindForm().SelectNextControl(c, True, True, True, True)
            End If
        End Sub
    End Module

    ' A text box whose EditValue is its text, or the number it holds under a Numeric mask.
    Public Class TextEdit
        Inherits TextBox
        Friend ReadOnly Item As RepositoryItemTextEdit
        Private _editValue As Object
        Private showing As Boolean
        Private textOnEnter As String = ""
        Public Event EditValueChanged As EventHandler
        Public Property EnterMoveNextControl As Boolean

        Public Sub New()
            Item = CreateItem()
            AddHandler Item.Changed, Sub() ApplyProperties()
        End Sub

        Friend Overridable Function CreateItem() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit
        End Function

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return Item
            End Get
        End Property

        Private Sub ApplyProperties()
            Item.Appearance.ApplyTo(Me)
            [ReadOnly] = Item.ReadOnly
            PasswordChar = Item.PasswordChar
            BorderStyle = ToBorderStyle(Item.BorderStyle)
        End Sub

        Private ReadOnly Property NumericMask As Boolean
            Get
                Return Item.Mask.MaskType = MaskType.Numeric
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                If NumericMask AndAlso TypeOf value Is String Then value = ToNumber(CStr(value), value)
                SetEditValue(value, True)
            End Set
        End Property

        Private Sub SetEditValue(value As Object, showText As Boolean)
            Dim changed = Not Object.Equals(_editValue, value)
            _editValue = value
            If showText Then
                showing = True
                MyBase.Text = DisplayText(value)
                showing = False
            End If
            If changed Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Private Shared Function ToNumber(s As String, fallback As Object) As Object
            Dim d As Decimal
            If Decimal.TryParse(s, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, d) Then Return d
            Return fallback
        End Function

        ' The text shown for a value: a number in the mask's format, else by DisplayFormat.
        Private Function DisplayText(value As Object) As String
            If NumericMask AndAlso value IsNot Nothing AndAlso Not TypeOf value Is String AndAlso value IsNot DBNull.Value Then
                Dim m = Item.Mask.EditMask
                Try
                    If m.StartsWith("d", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt64(value).ToString(m)
                    Return Convert.ToDecimal(value).ToString(m)
                Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
                End Try
            End If
            Return FormatInfo.FormatValue(Item.DisplayFormat.FormatString, value)
        End Function

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not showing Then SetEditValue(If(NumericMask, ToNumber(Text, Nothing), CObj(Text)), False)
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            ' Any digit, '-', '.' or ',' may be typed anywhere and any number of times, so text
            ' such as "1-2..3" gets in. It then fails to parse and EditValue turns to Nothing,
            ' whereas the library's numeric mask keeps the text a well-formed number.
            If NumericMask AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso "-.,".IndexOf(e.KeyChar) < 0 Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            MoveOnEnter(Me, EnterMoveNextControl, e)
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            textOnEnter = Text
            MyBase.OnEnter(e)
        End Sub

        ' On leaving, a number is shown in its format again and text that a RegEx mask refuses is undone.
        Protected Overrides Sub OnLeave(e As EventArgs)
            ' The RegEx mask is only checked here, once the focus leaves, so any text can be typed
            ' meanwhile; the library's RegEx mask refuses a character as it is typed.
            Dim m = Item.Mask
            If m.MaskType = MaskType.Numeric Then
                SetEditValue(_editValue, True)
            ElseIf m.MaskType = MaskType.RegEx AndAlso Not Text.Equals(textOnEnter) AndAlso
                    Not System.Text.RegularExpressions.Regex.IsMatch(Text, "^(?:" & m.EditMask & ")$") Then
                Text = textOnEnter
            End If
            MyBase.OnLeave(e)
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit

        Public Sub New()
            Multiline = True
            AcceptsReturn = True
            ScrollBars = ScrollBars.Vertical
        End Sub
    End Class

    ' A combo box whose Properties.Items are its drop-down list.
    Public Class ComboBoxEdit
        Inherits ComboBox
        Public ReadOnly Property Properties As New RepositoryItemComboBox
        Public Property EnterMoveNextControl As Boolean

        Public Sub New()
            Properties.Owner = Me
            AddHandler Properties.Changed, Sub() Properties.Appearance.ApplyTo(Me)
        End Sub

        ''' <summary>
        ''' EditValue is always the shown text, a String; the library's combo box gives back the
        ''' picked item object itself, which need not be a String.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = Convert.ToString(value)
            End Set
        End Property

        ' With the text editor hidden, a value can only be picked from the list.
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Properties.TextEditStyle = TextEditStyles.HideTextEditor OrElse Properties.ReadOnly Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            MoveOnEnter(Me, EnterMoveNextControl, e)
        End Sub
    End Class

    ' A check box; those sharing a RadioGroupIndex in one container act as one radio group.
    Public Class CheckEdit
        Inherits CheckBox
        Public ReadOnly Property Properties As New RepositoryItemCheckEdit

        Public Sub New()
            AddHandler Properties.Changed, Sub()
                                               Properties.Appearance.ApplyTo(Me)
                                               If Properties.Caption IsNot Nothing Then Text = Properties.Caption
                                               AutoCheck = Not Properties.ReadOnly
                                           End Sub
        End Sub

        ''' <summary>
        ''' EditValue reads back the Boolean Checked state even where ValueChecked is set to another
        ''' value, such as a string; the library's check editor gives back ValueChecked or
        ''' ValueUnchecked instead.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = Object.Equals(value, True) OrElse Object.Equals(value, Properties.ValueChecked)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            ' A checked member of a radio group stays checked when clicked again.
            Dim keep = AutoCheck
            If Checked AndAlso Properties.RadioGroupIndex >= 0 Then AutoCheck = False
            MyBase.OnClick(e)
            AutoCheck = keep
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso Properties.RadioGroupIndex >= 0 AndAlso Parent IsNot Nothing Then
                For Each other In Parent.Controls.OfType(Of CheckEdit)()
                    If other IsNot Me AndAlso other.Properties.RadioGroupIndex = Properties.RadioGroupIndex Then other.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    ' A text edit with a button that drops down its PopupControl below it.
    Public Class PopupContainerEdit
        Inherits TextEdit
        Private ReadOnly button As New Button With {.Dock = DockStyle.Right, .Width = 26, .TabStop = False, .Cursor = Cursors.Default}
        Private dropDown As Form
        Public Event Popup As EventHandler

        Public Sub New()
            Me.Controls.Add(button)
            AddHandler button.Click, Sub() ShowPopup()
        End Sub

        Friend Overrides Function CreateItem() As RepositoryItemTextEdit
            Return New RepositoryItemPopupContainerEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupContainerEdit
            Get
                Return CType(Item, RepositoryItemPopupContainerEdit)
            End Get
        End Property

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Dim b = Properties.Buttons.FirstOrDefault()
            If b IsNot Nothing Then
                button.Image = b.Image
                button.Visible = b.Visible
                If b.Image Is Nothing Then button.Text = If(b.Caption = "", "...", b.Caption)
            End If
        End Sub

        Private ReadOnly Property IsPopupOpen As Boolean
            Get
                Return dropDown IsNot Nothing AndAlso dropDown.Visible
            End Get
        End Property

        Private Sub ShowPopup()
            Dim pc = Properties.PopupControl
            If pc Is Nothing OrElse IsPopupOpen Then Return
            If dropDown Is Nothing Then
                dropDown = New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False,
                                          .StartPosition = FormStartPosition.Manual}
                AddHandler dropDown.Deactivate, Sub() ClosePopup()
            End If
            dropDown.ClientSize = New Size(Math.Max(Width, pc.Width), pc.Height)
            pc.Dock = DockStyle.Fill
            pc.Visible = True
            dropDown.Controls.Add(pc)
            dropDown.Location = PointToScreen(New Point(0, Height))
            dropDown.Show(FindForm())
            RaiseEvent Popup(Me, EventArgs.Empty)
        End Sub

        Public Sub ClosePopup()
            If Not IsPopupOpen Then Return
            dropDown.Hide()
            Focus()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso dropDown IsNot Nothing Then dropDown.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
