' Stands in for DevExpress WinForms (DevExpress.XtraEditors): the data editors, built on Windows Forms controls.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    ' An editor: holds EditValue, shows it in an inner Windows Forms control and raises the events of what the user does there.
    Partial Public Class BaseEdit
        Inherits Control
        Implements ISupportInitialize

        Public Event EditValueChanged As EventHandler
        Protected _props As RepositoryItem
        Protected _value As Object
        Protected Inner As Control
        Protected Updating As Boolean
        Public Property MenuManager As Object
        ''' <summary>
        ''' Stored only: nothing in this stub reads it, so Enter never moves focus, whereas in
        ''' DevExpress a true value makes Enter move to the next control.
        ''' </summary>
        Public Property EnterMoveNextControl As Boolean
        Public Property IsModified As Boolean

        Public Sub New()
            Inner = CreateInner()
            Inner.Dock = DockStyle.Fill
            Controls.Add(Inner)
            AddHandler Inner.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler Inner.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler Inner.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler Inner.Click, Sub(s, e) OnClick(e)
            AddHandler Inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler Inner.MouseDown, Sub(s, e) OnMouseDown(e)
            Size = New Size(100, 20)
            SetProperties(CreateRepositoryItem())
        End Sub
        Protected Overridable Function CreateInner() As Control
            Return New TextBox
        End Function
        Protected Overridable Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItem
        End Function
        Public ReadOnly Property Properties As RepositoryItem
            Get
                Return _props
            End Get
        End Property
        ' Makes this editor show and edit with the given settings (a grid column's editor shares its column's item).
        Public Sub SetProperties(item As RepositoryItem)
            If _props IsNot Nothing Then RemoveHandler _props.PropertiesChanged, AddressOf PropsChanged
            _props = item
            AddHandler _props.PropertiesChanged, AddressOf PropsChanged
            OnPropertiesChanged()
        End Sub
        Private Sub PropsChanged(sender As Object, e As EventArgs)
            OnPropertiesChanged()
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _props IsNot Nothing Then RemoveHandler _props.PropertiesChanged, AddressOf PropsChanged
            MyBase.Dispose(disposing)
        End Sub
        Protected Overridable Sub OnPropertiesChanged()
            _props.Appearance.ApplyTo(Inner)
            If _props.ReadOnly AndAlso Not _props.AppearanceReadOnly.BackColor.IsEmpty Then Inner.BackColor = _props.AppearanceReadOnly.BackColor
            If _props.ReadOnly AndAlso Not _props.AppearanceReadOnly.ForeColor.IsEmpty Then Inner.ForeColor = _props.AppearanceReadOnly.ForeColor
            UpdateDisplay()
        End Sub

        Public Overridable Property EditValue As Object
            Get
                Return _value
            End Get
            Set(v As Object)
                SetEditValue(v, True)
            End Set
        End Property
        Protected Sub SetEditValue(v As Object, updateDisplay As Boolean)
            If Object.Equals(_value, v) Then
                If updateDisplay Then Me.UpdateDisplay()
                Return
            End If
            _value = v
            If updateDisplay Then Me.UpdateDisplay()
            OnEditValueChanged()
        End Sub
        Protected Overridable Sub OnEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            _props.RaiseEditValueChanged(Me, EventArgs.Empty)
        End Sub
        ' Shows EditValue in the inner control.
        Protected Overridable Sub UpdateDisplay()
            Updating = True
            Try
                Inner.Text = _props.GetDisplayText(_value)
            Finally
                Updating = False
            End Try
        End Sub
        Public Overrides Property Text As String
            Get
                Return Inner.Text
            End Get
            Set(v As String)
                Inner.Text = v
            End Set
        End Property
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not e.Handled Then _props.RaiseKeyDown(Me, e)
        End Sub
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If Inner.CanFocus Then Inner.Focus()
        End Sub
        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub, so value and property changes made
        ''' between them take effect at once; DevExpress defers the editor's updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Partial Public Class TextEdit
        Inherits BaseEdit
        Public Sub New()
            AddHandler Inner.TextChanged, AddressOf InnerTextChanged
            AddHandler Inner.Leave, Sub() If Props.NumericMask OrElse Props.ValueFormat <> "" Then UpdateDisplay()
        End Sub
        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemTextEdit
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return CType(_props, RepositoryItemTextEdit)
            End Get
        End Property
        Private ReadOnly Property Props As RepositoryItemTextEdit
            Get
                Return TryCast(_props, RepositoryItemTextEdit)
            End Get
        End Property
        Protected Overrides Sub OnPropertiesChanged()
            Dim tb = TryCast(Inner, TextBox)
            If tb IsNot Nothing AndAlso Props IsNot Nothing Then
                tb.ReadOnly = _props.ReadOnly
                ' A MaxLength of 0 or less caps the text at 32767 characters here (the TextBox
                ' limit), while DevExpress treats 0 as no length limit.
                tb.MaxLength = If(Props.MaxLength > 0, Props.MaxLength, 32767)
                tb.CharacterCasing = Props.CharacterCasing
                tb.TextAlign = If(_props.Appearance.TextOptions.HAlignment = HorzAlignment.Far, HorizontalAlignment.Right,
                                  If(_props.Appearance.TextOptions.HAlignment = HorzAlignment.Center, HorizontalAlignment.Center, HorizontalAlignment.Left))
            End If
            MyBase.OnPropertiesChanged()
        End Sub
        ' The value the typed text stands for: a Decimal under a numeric mask, else the text.
        Protected Overridable Function ParseText(t As String) As Object
            If Props IsNot Nothing AndAlso Props.NumericMask Then
                If t.Trim() = "" Then Return Nothing
                Dim d As Decimal
                If Decimal.TryParse(t, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then Return d
                Return _value
            End If
            Return t
        End Function
        ' Text set under a numeric mask becomes the value, shown through the mask's format.
        Public Overrides Property Text As String
            Get
                Return Inner.Text
            End Get
            Set(v As String)
                If Props IsNot Nothing AndAlso Props.NumericMask AndAlso Not Inner.Focused Then
                    IsModified = True
                    SetEditValue(ParseText(If(v, "")), True)
                Else
                    Inner.Text = v
                End If
            End Set
        End Property
        Private Sub InnerTextChanged(sender As Object, e As EventArgs)
            If Not Updating Then
                IsModified = True
                SetEditValue(ParseText(Inner.Text), False)
            End If
            OnTextChanged(EventArgs.Empty)
        End Sub
        Public Property SelectionStart As Integer
            Get
                Dim tb = TryCast(Inner, TextBox)
                Return If(tb Is Nothing, 0, tb.SelectionStart)
            End Get
            Set(v As Integer)
                Dim tb = TryCast(Inner, TextBox)
                If tb IsNot Nothing Then tb.SelectionStart = v
            End Set
        End Property
    End Class

    Partial Public Class MemoEdit
        Inherits TextEdit
        Protected Overrides Function CreateInner() As Control
            Return New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True}
        End Function
        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemMemoEdit
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemMemoEdit
            Get
                Return CType(_props, RepositoryItemMemoEdit)
            End Get
        End Property
    End Class

    ' A text editor with buttons beside the text; a click on one (or its shortcut key) raises ButtonClick.
    Partial Public Class ButtonEdit
        Inherits TextEdit
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler
        Private ReadOnly _btnPanel As New Panel With {.Dock = DockStyle.Right, .Width = 0}
        Public Sub New()
            Controls.Add(_btnPanel)
            _btnPanel.SendToBack()
            Inner.BringToFront()
            AddHandler Inner.KeyDown, AddressOf InnerKeyDown
            RebuildButtons()
        End Sub
        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemButtonEdit
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(_props, RepositoryItemButtonEdit)
            End Get
        End Property
        ' Buttons the inner control already draws itself (a drop-down arrow) are not added again.
        Protected Overridable Function ShowsButton(b As EditorButton) As Boolean
            Return b.Visible
        End Function
        Protected Overrides Sub OnPropertiesChanged()
            Dim tb = TryCast(Inner, TextBox)
            MyBase.OnPropertiesChanged()
            If tb IsNot Nothing AndAlso TypeOf _props Is RepositoryItemButtonEdit AndAlso CType(_props, RepositoryItemButtonEdit).TextEditStyle <> TextEditStyles.Standard Then tb.ReadOnly = True
            RebuildButtons()
        End Sub
        Private Sub RebuildButtons()
            If _btnPanel Is Nothing OrElse TypeOf _props IsNot RepositoryItemButtonEdit Then Return
            _btnPanel.Controls.Clear()
            Dim w = 0
            For Each b In CType(_props, RepositoryItemButtonEdit).Buttons
                If Not ShowsButton(b) Then Continue For
                Dim eb = b
                Dim img = b.ImageOptions.Image
                If IsBlank(img) Then img = Nothing
                Dim btn As New GlyphButton With {.Dock = DockStyle.Left, .Width = If(b.Width > 0, b.Width, If(img IsNot Nothing, img.Width + 8, Math.Max(22, TextRenderer.MeasureText(b.GlyphText(), Font).Width + 6))), .Enabled = b.Enabled,
                    .Glyph = If(img Is Nothing, b.GlyphText(), ""), .Image = img, .TabStop = False, .Tag = b}
                AddHandler btn.Click, Sub() PerformClick(eb)
                _btnPanel.Controls.Add(btn)
                btn.BringToFront()
                w += btn.Width
            Next
            _btnPanel.Width = w
        End Sub
        Private Shared Function IsBlank(img As Image) As Boolean
            Dim bmp = TryCast(img, Bitmap)
            If bmp Is Nothing Then Return img Is Nothing
            For x = 0 To Math.Min(bmp.Width, 32) - 1
                For y = 0 To Math.Min(bmp.Height, 32) - 1
                    If bmp.GetPixel(x, y).A > 0 Then Return False
                Next
            Next
            Return True
        End Function
        Public Sub PerformClick(button As EditorButton)
            If button Is Nothing OrElse Not Enabled Then Return
            Dim e As New ButtonPressedEventArgs(button)
            RaiseEvent ButtonPressed(Me, e)
            RaiseEvent ButtonClick(Me, e)
            CType(_props, RepositoryItemButtonEdit).RaiseButtonClick(Me, e)
        End Sub
        Private Sub InnerKeyDown(sender As Object, e As KeyEventArgs)
            For Each b In CType(_props, RepositoryItemButtonEdit).Buttons
                If b.Visible AndAlso b.Enabled AndAlso b.Shortcut IsNot Nothing AndAlso b.Shortcut.IsExist AndAlso b.Shortcut.Key = e.KeyData Then
                    e.Handled = True : e.SuppressKeyPress = True
                    PerformClick(b)
                    Return
                End If
            Next
        End Sub
    End Class

    ' An editor button; draws its glyph text itself so it shows at editor height.
    Friend Class GlyphButton
        Inherits Button
        Public Glyph As String = ""
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Glyph, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText),
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
        End Sub
    End Class

    Partial Public Class PopupBaseEdit
        Inherits ButtonEdit
        Protected Overrides Function ShowsButton(b As EditorButton) As Boolean
            Return b.Visible AndAlso b.Kind <> ButtonPredefines.Combo AndAlso b.Kind <> ButtonPredefines.DropDown
        End Function
        Public Overridable Sub ShowPopup()
            Dim cb = TryCast(Inner, ComboBox)
            If cb IsNot Nothing Then cb.DroppedDown = True
        End Sub
    End Class

    ' Shows DisplayMember of the rows of Properties.DataSource in a drop-down list; EditValue is the ValueMember of the picked row.
    Partial Public Class LookUpEdit
        Inherits PopupBaseEdit
        Private Class Entry
            Public Value As Object, Display As String
            Public Overrides Function ToString() As String
                Return Display
            End Function
        End Class
        Protected Overrides Function CreateInner() As Control
            Dim cb As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
            AddHandler cb.SelectionChangeCommitted, Sub()
                                                        Dim en = TryCast(cb.SelectedItem, Entry)
                                                        IsModified = True
                                                        SetEditValue(If(en Is Nothing, Nothing, en.Value), False)
                                                    End Sub
            Return cb
        End Function
        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemLookUpEdit
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return CType(_props, RepositoryItemLookUpEdit)
            End Get
        End Property
        Protected Overrides Sub OnPropertiesChanged()
            Dim cb = CType(Inner, ComboBox)
            Dim p = TryCast(_props, RepositoryItemLookUpEdit)
            If p Is Nothing Then Return
            Updating = True
            Try
                cb.Items.Clear()
                For Each r In p.GetRows()
                    cb.Items.Add(New Entry With {.Value = p.GetField(r, p.ValueMember),
                                 .Display = Convert.ToString(p.GetField(r, If(p.DisplayMember = "", p.ValueMember, p.DisplayMember)))})
                Next
            Finally
                Updating = False
            End Try
            cb.Enabled = Not p.ReadOnly
            MyBase.OnPropertiesChanged()
        End Sub
        Protected Overrides Sub UpdateDisplay()
            Dim cb = CType(Inner, ComboBox)
            Dim Onceki = cb.Text
            Updating = True
            Try
                cb.SelectedIndex = -1
                For i = 0 To cb.Items.Count - 1
                    If RepositoryItemLookUpEdit.SameValue(CType(cb.Items(i), Entry).Value, _value) Then cb.SelectedIndex = i : Exit For
                Next
            Finally
                Updating = False
            End Try
            ' Only a change of the shown text is a TextChanged (a refilled list with no value is none).
            If cb.Text <> Onceki Then OnTextChanged(EventArgs.Empty)
        End Sub
        Public Overrides Property Text As String
            Get
                Return Inner.Text
            End Get
            Set(v As String)
                EditValue = Properties.GetKeyValueByDisplayText(v)
            End Set
        End Property
    End Class

    ' Items from Properties.Items; EditValue is the picked item or the typed text.
    Partial Public Class ComboBoxEdit
        Inherits PopupBaseEdit
        Public Event SelectedIndexChanged As EventHandler
        Protected Overrides Function CreateInner() As Control
            Dim cb As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown}
            AddHandler cb.SelectedIndexChanged, Sub()
                                                    If Not Updating Then RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
                                                End Sub
            Return cb
        End Function
        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemComboBox
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return CType(_props, RepositoryItemComboBox)
            End Get
        End Property
        Protected Overrides Sub OnPropertiesChanged()
            Dim cb = CType(Inner, ComboBox)
            Dim p = TryCast(_props, RepositoryItemComboBox)
            If p Is Nothing Then Return
            Updating = True
            Try
                cb.Items.Clear()
                For Each i In p.Items
                    cb.Items.Add(i)
                Next
                cb.DropDownStyle = If(p.TextEditStyle = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            Finally
                Updating = False
            End Try
            cb.Enabled = Not p.ReadOnly
            MyBase.OnPropertiesChanged()
        End Sub
        Protected Overrides Sub UpdateDisplay()
            Dim cb = CType(Inner, ComboBox)
            Updating = True
            Try
                Dim i = If(_value Is Nothing, -1, cb.Items.IndexOf(_value))
                If i < 0 AndAlso _value IsNot Nothing Then
                    For k = 0 To cb.Items.Count - 1
                        If Convert.ToString(cb.Items(k)) = Convert.ToString(_value) Then i = k
                    Next
                End If
                cb.SelectedIndex = i
                If i < 0 AndAlso cb.DropDownStyle = ComboBoxStyle.DropDown Then cb.Text = _props.GetDisplayText(_value)
            Finally
                Updating = False
            End Try
            OnTextChanged(EventArgs.Empty)
        End Sub
        Public Property SelectedIndex As Integer
            Get
                Return CType(Inner, ComboBox).SelectedIndex
            End Get
            Set(v As Integer)
                EditValue = If(v >= 0 AndAlso v < Properties.Items.Count, Properties.Items(v), Nothing)
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property SelectedItem As Object
            Get
                Return CType(Inner, ComboBox).SelectedItem
            End Get
            Set(v As Object)
                EditValue = v
            End Set
        End Property
        Protected Overrides Function ParseText(t As String) As Object
            Dim cb = CType(Inner, ComboBox)
            Return If(cb.SelectedIndex >= 0 AndAlso cb.Text = Convert.ToString(cb.SelectedItem), cb.SelectedItem, t)
        End Function
    End Class

    ' A date picker; EditValue is a DateTime, or Nothing when empty.
    Partial Public Class DateEdit
        Inherits PopupBaseEdit
        Protected Overrides Function CreateInner() As Control
            Dim d As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = " "}
            AddHandler d.ValueChanged, Sub()
                                           If Not Updating Then UserPicked()
                                       End Sub
            AddHandler d.CloseUp, Sub()
                                      If _value Is Nothing OrElse IsDBNull(_value) Then UserPicked()
                                  End Sub
            AddHandler d.KeyDown, Sub(s, e)
                                      If (e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back) AndAlso Not _props.ReadOnly Then EditValue = Nothing
                                  End Sub
            Return d
        End Function
        Private Sub UserPicked()
            IsModified = True
            SetEditValue(CType(Inner, DateTimePicker).Value.Date, True)
        End Sub
        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemDateEdit
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return CType(_props, RepositoryItemDateEdit)
            End Get
        End Property
        Protected Overrides Sub OnPropertiesChanged()
            Inner.Enabled = Not _props.ReadOnly
            MyBase.OnPropertiesChanged()
        End Sub
        Protected Overrides Sub UpdateDisplay()
            Dim d = CType(Inner, DateTimePicker)
            Updating = True
            Try
                Dim v = _value
                If TypeOf v Is String AndAlso IsDate(v) Then v = CDate(v)
                If TypeOf v Is DateTime Then
                    Dim dt = CDate(v)
                    If dt < d.MinDate Then dt = d.MinDate
                    If dt > d.MaxDate Then dt = d.MaxDate
                    d.Value = dt
                    d.CustomFormat = TryCast(_props, RepositoryItemTextEdit)?.ValueFormat
                Else
                    d.CustomFormat = " "
                End If
            Finally
                Updating = False
            End Try
            OnTextChanged(EventArgs.Empty)
        End Sub
        Public Overrides Property EditValue As Object
            Get
                Return _value
            End Get
            Set(v As Object)
                If TypeOf v Is String Then v = If(IsDate(v), CType(CDate(v), Object), Nothing)
                If IsDBNull(v) Then v = Nothing
                SetEditValue(v, True)
            End Set
        End Property
        Public Property DateTime As DateTime
            Get
                Return If(TypeOf _value Is DateTime, CDate(_value), DateTime.MinValue)
            End Get
            Set(v As DateTime)
                EditValue = v
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return If(TypeOf _value Is DateTime, CDate(_value).ToString(Properties.ValueFormat), "")
            End Get
            Set(v As String)
                EditValue = v
            End Set
        End Property
    End Class

    Partial Public Class TimeEdit
        Inherits ButtonEdit
        Protected Overrides Function CreateInner() As Control
            Dim d As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "HH:mm:ss", .ShowUpDown = True}
            AddHandler d.ValueChanged, Sub()
                                           If Not Updating Then IsModified = True : SetEditValue(d.Value, False) : OnTextChanged(EventArgs.Empty)
                                       End Sub
            Return d
        End Function
        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemTimeEdit
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemTimeEdit
            Get
                Return CType(_props, RepositoryItemTimeEdit)
            End Get
        End Property
        Protected Overrides Function ShowsButton(b As EditorButton) As Boolean
            Return False
        End Function
        Protected Overrides Sub UpdateDisplay()
            Updating = True
            Try
                Inner.Enabled = Not _props.ReadOnly
                ' A time alone (CDate("13:25")) is on 01.01.0001, before the picker's first date;
                ' a time given as text ("13:25") is shown as that time.
                If TypeOf _value Is DateTime OrElse (TypeOf _value Is String AndAlso IsDate(_value)) Then CType(Inner, DateTimePicker).Value = If(CDate(_value) < DateTimePicker.MinimumDateTime, DateTime.Today.Add(CDate(_value).TimeOfDay), CDate(_value))
            Finally
                Updating = False
            End Try
        End Sub
        Public Overrides Property Text As String
            Get
                Return If(TypeOf _value Is DateTime OrElse (TypeOf _value Is String AndAlso IsDate(_value)), CDate(_value).ToString("HH:mm:ss"), "")
            End Get
            Set(v As String)
                EditValue = If(IsDate(v), CType(CDate(v), Object), Nothing)
            End Set
        End Property
    End Class

    ' A numeric editor; EditValue and Value are Decimal.
    Partial Public Class CalcEdit
        Inherits PopupBaseEdit
        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemCalcEdit
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemCalcEdit
            Get
                Return CType(_props, RepositoryItemCalcEdit)
            End Get
        End Property
        Protected Overrides Function ParseText(t As String) As Object
            Dim d As Decimal
            Decimal.TryParse(t, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d)
            Return d
        End Function
        Public Overrides Property EditValue As Object
            Get
                Return _value
            End Get
            Set(v As Object)
                SetEditValue(If(v Is Nothing OrElse IsDBNull(v) OrElse Not IsNumeric(v), 0D, CDec(v)), True)
            End Set
        End Property
        Public Property Value As Decimal
            Get
                Return If(_value Is Nothing, 0D, CDec(_value))
            End Get
            Set(v As Decimal)
                EditValue = v
            End Set
        End Property
    End Class

    Partial Public Class CheckEdit
        Inherits BaseEdit
        Public Event CheckedChanged As EventHandler
        Protected Overrides Function CreateInner() As Control
            Dim c As New CheckBox
            AddHandler c.CheckedChanged, Sub()
                                             If Updating Then Return
                                             IsModified = True
                                             SetEditValue(c.Checked, False)
                                             RaiseEvent CheckedChanged(Me, EventArgs.Empty)
                                         End Sub
            Return c
        End Function
        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemCheckEdit
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return CType(_props, RepositoryItemCheckEdit)
            End Get
        End Property
        Friend Shared Function ToBool(v As Object) As Boolean
            If v Is Nothing OrElse IsDBNull(v) Then Return False
            If TypeOf v Is Boolean Then Return CBool(v)
            If IsNumeric(v) Then Return CDec(v) <> 0
            Dim b As Boolean
            Return Boolean.TryParse(Convert.ToString(v), b) AndAlso b
        End Function
        Protected Overrides Sub OnPropertiesChanged()
            Dim c = CType(Inner, CheckBox)
            Dim p = TryCast(_props, RepositoryItemCheckEdit)
            If p IsNot Nothing Then
                c.Text = p.Caption
                c.AutoCheck = Not p.ReadOnly
                If p.GlyphAlignment = HorzAlignment.Far Then c.CheckAlign = ContentAlignment.MiddleRight : c.TextAlign = ContentAlignment.MiddleRight
            End If
            MyBase.OnPropertiesChanged()
        End Sub
        Protected Overrides Sub UpdateDisplay()
            Updating = True
            Try
                CType(Inner, CheckBox).Checked = ToBool(_value)
            Finally
                Updating = False
            End Try
        End Sub
        Public Overrides Property EditValue As Object
            Get
                ' An unset value reads back as False here; DevExpress returns the stored value
                ' itself, null included.
                Return If(_value, CObj(False))
            End Get
            Set(v As Object)
                Dim was = Checked
                SetEditValue(v, True)
                If was <> Checked Then RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Checked As Boolean
            Get
                Return ToBool(_value)
            End Get
            Set(v As Boolean)
                EditValue = v
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                Return Properties.Caption
            End Get
            Set(v As String)
                Properties.Caption = v
            End Set
        End Property
    End Class

    ' Shows an image; EditValue is the Image or its bytes.
    Partial Public Class PictureEdit
        Inherits BaseEdit
        Protected Overrides Function CreateInner() As Control
            Return New PictureBox With {.SizeMode = PictureBoxSizeMode.Zoom}
        End Function
        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemPictureEdit
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return CType(_props, RepositoryItemPictureEdit)
            End Get
        End Property
        Protected Overrides Sub UpdateDisplay()
            Dim pb = CType(Inner, PictureBox)
            If TypeOf _value Is Image Then
                pb.Image = CType(_value, Image)
            ElseIf TypeOf _value Is Byte() Then
                pb.Image = Image.FromStream(New IO.MemoryStream(CType(_value, Byte())))
            Else
                pb.Image = Nothing
            End If
        End Sub
        Public Property Image As Image
            Get
                Return CType(Inner, PictureBox).Image
            End Get
            Set(v As Image)
                EditValue = v
            End Set
        End Property
    End Class

    Partial Public Class XtraForm
        Inherits Form
        Public ReadOnly Property IconOptions As New FormIconOptions(Me)
    End Class

    Partial Public Class FormIconOptions
        Private ReadOnly _form As Form
        Private _image As Image
        Public Sub New(form As Form)
            _form = form
        End Sub
        Public Property Icon As Icon
            Get
                Return _form.Icon
            End Get
            Set(v As Icon)
                _form.Icon = v
            End Set
        End Property
        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(v As Image)
                _image = v
                Try
                    If TypeOf v Is Bitmap Then _form.Icon = Icon.FromHandle(CType(v, Bitmap).GetHicon())
                Catch
                End Try
            End Set
        End Property
    End Class

    Partial Public Class SimpleButton
        Inherits Button
        ''' <summary>
        ''' Both are kept but never applied to the button, so image and appearance settings have no
        ''' visible effect in this stub, unlike the DevExpress SimpleButton, which paints with them.
        ''' </summary>
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Partial Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New()
            AutoSize = True
            AddHandler Appearance.Changed, Sub()
                                               Appearance.ApplyTo(Me)
                                               TextAlign = Appearance.TextOptions.ToContent()
                                           End Sub
        End Sub
    End Class

    ' A bordered panel with a caption; its header buttons raise CustomButtonClick.
    Partial Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Event CustomButtonClick As DevExpress.XtraBars.Docking2010.BaseButtonClickEventHandler
        Public ReadOnly Property CaptionImageOptions As New ImageOptions
        Public ReadOnly Property CustomHeaderButtons As New ButtonsPanelControl.BaseButtonCollection
        ''' <summary>
        ''' These settings and CaptionImageOptions are stored but never read in this stub, so they
        ''' change nothing on screen; DevExpress uses them to place the header buttons and caption
        ''' and to draw the border.
        ''' </summary>
        Public Property CustomHeaderButtonsLocation As GroupElementLocation
        Public Property GroupStyle As GroupStyle
        Public Property CaptionLocation As Locations
        Public Property BorderStyle As BorderStyles
        Private _showCaption As Boolean = True, _text As String = "", _strip As ToolStrip
        Public Sub New()
            AddHandler CustomHeaderButtons.CollectionChanged, Sub() BuildHeaderButtons()
        End Sub
        Public Property ShowCaption As Boolean
            Get
                Return _showCaption
            End Get
            Set(v As Boolean)
                _showCaption = v
                MyBase.Text = If(v, _text, "")
            End Set
        End Property
        Public Overrides Property Text As String
            Get
                ' While the caption is hidden, Text reads back as an empty string here even though
                ' the set text is kept in _text and returns when ShowCaption is set again;
                ' DevExpress keeps returning the set text.
                Return If(_showCaption, _text, "")
            End Get
            Set(v As String)
                _text = v
                MyBase.Text = If(_showCaption, v, "")
            End Set
        End Property
        Private Sub BuildHeaderButtons()
            If _strip Is Nothing Then
                _strip = New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden, .RenderMode = ToolStripRenderMode.System}
                Controls.Add(_strip)
            End If
            _strip.Items.Clear()
            For Each b In CustomHeaderButtons
                Dim bb = b
                Dim it As New ToolStripButton(b.Caption, b.ImageOptions.Image) With {.Visible = b.Visible}
                AddHandler it.Click, Sub() RaiseEvent CustomButtonClick(Me, New DevExpress.XtraBars.Docking2010.BaseButtonEventArgs(bb))
                _strip.Items.Add(it)
            Next
        End Sub
    End Class

    Partial Public Class SplitGroupPanel
        Inherits Panel
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Panel1 and Panel2 are panels filling the two sides of a SplitContainer.
    Partial Public Class SplitContainerControl
        Inherits SplitContainer
        Public Shadows ReadOnly Property Panel1 As New SplitGroupPanel With {.Dock = DockStyle.Fill}
        Public Shadows ReadOnly Property Panel2 As New SplitGroupPanel With {.Dock = DockStyle.Fill}
        Public Sub New()
            MyBase.Panel1.Controls.Add(Panel1)
            MyBase.Panel2.Controls.Add(Panel2)
        End Sub
        Public Property Horizontal As Boolean
            Get
                Return Orientation = Orientation.Vertical
            End Get
            Set(v As Boolean)
                Orientation = If(v, Orientation.Vertical, Orientation.Horizontal)
            End Set
        End Property
        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(v As Integer)
                Try
                    SplitterDistance = v
                Catch
                End Try
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraEditors.ButtonPanel
    Public Interface IBaseButton
        Property Caption As String
        Property Visible As Boolean
    End Interface
End Namespace

Namespace DevExpress.XtraEditors.ButtonsPanelControl
    Partial Public Class ButtonImageOptions
        Inherits ImageOptions
    End Class

    Partial Public Class GroupBoxButton
        Implements ButtonPanel.IBaseButton
        Public Property Caption As String Implements ButtonPanel.IBaseButton.Caption
        Public Property Visible As Boolean = True Implements ButtonPanel.IBaseButton.Visible
        Public Property ImageOptions As New ButtonImageOptions
        Public Property Tag As Object
        ''' <summary>
        ''' Only caption, visibility, tag and image options are kept; the button style, tool tip,
        ''' width, enabled and checked state, group index and the use-caption and use-image flags
        ''' are ignored here, while DevExpress applies them to the button.
        ''' </summary>
        Public Sub New(caption As String, useCaption As Boolean, imageOptions As ButtonImageOptions, style As DevExpress.XtraBars.Docking2010.ButtonStyle,
                       toolTip As String, width As Integer, enabled As Boolean, superTip As Object, visible As Boolean, checked As Boolean,
                       useImage As Boolean, tag As Object, groupIndex As Integer)
            Me.Caption = caption : Me.Visible = visible : Me.Tag = tag
            If imageOptions IsNot Nothing Then Me.ImageOptions = imageOptions
        End Sub
    End Class

    Partial Public Class BaseButtonCollection
        Inherits ObjectModel.Collection(Of GroupBoxButton)
        Public Event CollectionChanged As EventHandler
        ''' <summary>
        ''' CollectionChanged is raised only from AddRange, so GroupControl rebuilds its header
        ''' strip only then; buttons added, removed or replaced one by one through the Collection
        ''' methods raise nothing here, whereas the DevExpress collection reports every change.
        ''' </summary>
        Public Sub AddRange(buttons As ButtonPanel.IBaseButton())
            For Each b In buttons
                Add(CType(b, GroupBoxButton))
            Next
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
