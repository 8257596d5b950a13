' Stands in for DevExpress WinForms (DevExpress.XtraEditors.Repository): the settings objects behind each editor (an editor's Properties) and grid column editors.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Mask
    Public Enum MaskType
        None = 0
        Numeric = 1
        DateTime = 2
        RegEx = 3
        Simple = 4
    End Enum

    Partial Public Class MaskProperties
        Public Property MaskType As MaskType
        Public Property EditMask As String = ""
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    Partial Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        ' Raised when a setting that an editor shows changes; every editor using this item refreshes.
        Public Event PropertiesChanged As EventHandler
        Public Event EditValueChanged As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Property Name As String = ""
        Private _ro As Boolean
        Public Property [ReadOnly] As Boolean
            Get
                Return _ro
            End Get
            Set(v As Boolean)
                _ro = v : OnPropertiesChanged()
            End Set
        End Property
        ''' <summary>
        ''' Unlike the ReadOnly setter, these plain properties raise no PropertiesChanged when set,
        ''' so editors using the item are not told to refresh. DevExpress raises it for such
        ''' settings.
        ''' </summary>
        Public Property AutoHeight As Boolean = True
        Public Property AllowFocused As Boolean = True
        Public Property AllowNullInput As DefaultBoolean
        Public Property BorderStyle As BorderStyles
        Public Property EditValueChangedFiringMode As EditValueChangedFiringMode
        Public Property NullText As String = ""
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo

        Public Sub New()
            AddHandler Appearance.Changed, Sub() OnPropertiesChanged()
        End Sub
        ''' <summary>
        ''' This stub's BeginInit is empty, so each setting changed before EndInit still raises
        ''' PropertiesChanged at once. DevExpress holds those notifications until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            OnPropertiesChanged()
        End Sub
        Public Sub OnPropertiesChanged()
            RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub
        Friend Sub RaiseEditValueChanged(sender As Object, e As EventArgs)
            RaiseEvent EditValueChanged(sender, e)
        End Sub
        Friend Sub RaiseKeyDown(sender As Object, e As KeyEventArgs)
            RaiseEvent KeyDown(sender, e)
        End Sub
        ' A new editor control that shows and edits values with this item's settings; its events are raised by this item too.
        Public Overridable Function CreateEditor() As BaseEdit
            Dim ed As New TextEdit
            ed.SetProperties(Me)
            Return ed
        End Function
        Public Overridable Function GetDisplayText(editValue As Object) As String
            If editValue Is Nothing OrElse IsDBNull(editValue) Then Return NullText
            Return DisplayFormat.GetDisplayText(editValue)
        End Function
    End Class

    Partial Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public Property MaxLength As Integer
        Public Property CharacterCasing As CharacterCasing
        Public Property NullValuePrompt As String = ""
        Public Property UseMaskAsDisplayFormat As Boolean
        Public ReadOnly Property Mask As New Mask.MaskProperties
        Public ReadOnly Property MaskSettings As New DevExpress.Data.Mask.Internal.MaskSettings(Of Mask.MaskType)
        ' Numeric when the mask manager is the numeric one.
        Public ReadOnly Property NumericMask As Boolean
            Get
                Return Mask.MaskType = XtraEditors.Mask.MaskType.Numeric OrElse
                    Object.Equals(MaskSettings.Get("MaskManagerType"), GetType(DevExpress.Data.Mask.NumericMaskManager))
            End Get
        End Property
        Public Overridable ReadOnly Property ValueFormat As String
            Get
                Dim m = TryCast(MaskSettings.Get("mask"), String)
                If String.IsNullOrEmpty(m) Then m = Mask.EditMask
                If Not String.IsNullOrEmpty(m) Then Return m
                Return DisplayFormat.FormatString
            End Get
        End Property
        Public Overrides Function CreateEditor() As BaseEdit
            Dim ed As New TextEdit
            ed.SetProperties(Me)
            Return ed
        End Function
        Public Overrides Function GetDisplayText(editValue As Object) As String
            If editValue Is Nothing OrElse IsDBNull(editValue) Then Return NullText
            Dim f = ValueFormat
            If f <> "" AndAlso TypeOf editValue Is IFormattable AndAlso Not TypeOf editValue Is String Then
                Try
                    Return CType(editValue, IFormattable).ToString(f, Nothing)
                Catch
                End Try
            End If
            Return MyBase.GetDisplayText(editValue)
        End Function
    End Class

    Partial Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
        Public Overrides Function CreateEditor() As BaseEdit
            Dim ed As New MemoEdit
            ed.SetProperties(Me)
            Return ed
        End Function
    End Class

    Partial Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Private _style As TextEditStyles
        Public Property TextEditStyle As TextEditStyles
            Get
                Return _style
            End Get
            Set(v As TextEditStyles)
                _style = v : OnPropertiesChanged()
            End Set
        End Property
        Public Sub New()
            AddHandler Buttons.CollectionChanged, Sub() OnPropertiesChanged()
        End Sub
        Public Sub RaiseButtonClick(e As ButtonPressedEventArgs)
            RaiseButtonClick(Me, e)
        End Sub
        ''' <summary>
        ''' This stub raises ButtonPressed and then ButtonClick from one call. DevExpress raises
        ''' them separately, ButtonPressed when the button is pressed and ButtonClick when it is
        ''' clicked.
        ''' </summary>
        Public Sub RaiseButtonClick(sender As Object, e As ButtonPressedEventArgs)
            RaiseEvent ButtonPressed(sender, e)
            RaiseEvent ButtonClick(sender, e)
        End Sub
        Public Overrides Function CreateEditor() As BaseEdit
            Dim ed As New ButtonEdit
            ed.SetProperties(Me)
            Return ed
        End Function
    End Class

    Partial Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit
        Public Property PopupSizeable As Boolean = True
    End Class

    Partial Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemPopupBase
        Private _ds As Object, _dm As String = "", _vm As String = ""
        Public ReadOnly Property Columns As New LookUpColumnInfoCollection
        Public Property ShowHeader As Boolean = True
        Public Property ShowFooter As Boolean = True
        Public Property DataSource As Object
            Get
                Return _ds
            End Get
            Set(v As Object)
                _ds = v : OnPropertiesChanged()
            End Set
        End Property
        Public Property DisplayMember As String
            Get
                Return _dm
            End Get
            Set(v As String)
                _dm = If(v, "") : OnPropertiesChanged()
            End Set
        End Property
        Public Property ValueMember As String
            Get
                Return _vm
            End Get
            Set(v As String)
                _vm = If(v, "") : OnPropertiesChanged()
            End Set
        End Property
        ' The rows of DataSource (DataRowView for a table or view, the objects of a list).
        Public Function GetRows() As IList
            Dim ds = _ds
            If TypeOf ds Is DataSet AndAlso CType(ds, DataSet).Tables.Count > 0 Then ds = CType(ds, DataSet).Tables(0)
            If TypeOf ds Is DataTable Then ds = CType(ds, DataTable).DefaultView
            If TypeOf ds Is IListSource Then ds = CType(ds, IListSource).GetList()
            Dim l As New ArrayList
            If TypeOf ds Is IEnumerable Then
                For Each r In CType(ds, IEnumerable)
                    l.Add(r)
                Next
            End If
            Return l
        End Function
        Public Function GetField(row As Object, field As String) As Object
            If row Is Nothing Then Return Nothing
            If String.IsNullOrEmpty(field) Then Return row
            Dim p = TypeDescriptor.GetProperties(row).Find(field, True)
            Return If(p Is Nothing, Nothing, p.GetValue(row))
        End Function
        Public Function GetRowByKeyValue(keyValue As Object) As Object
            If keyValue Is Nothing OrElse IsDBNull(keyValue) Then Return Nothing
            For Each r In GetRows()
                If SameValue(GetField(r, _vm), keyValue) Then Return r
            Next
            Return Nothing
        End Function
        Public Function GetKeyValueByDisplayText(text As String) As Object
            For Each r In GetRows()
                If Convert.ToString(GetField(r, If(_dm = "", _vm, _dm))) = text Then Return GetField(r, _vm)
            Next
            Return Nothing
        End Function
        Public Function GetDisplayTextByKeyValue(keyValue As Object) As String
            Dim r = GetRowByKeyValue(keyValue)
            If r Is Nothing Then Return If(keyValue Is Nothing OrElse IsDBNull(keyValue), NullText, Convert.ToString(keyValue))
            Return Convert.ToString(GetField(r, If(_dm = "", _vm, _dm)))
        End Function
        Friend Shared Function SameValue(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse b Is Nothing OrElse IsDBNull(a) OrElse IsDBNull(b) Then Return False
            If Object.Equals(a, b) Then Return True
            If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDec(a) = CDec(b)
            Return Convert.ToString(a).Trim() = Convert.ToString(b).Trim()
        End Function
        Public Overrides Function GetDisplayText(editValue As Object) As String
            Return GetDisplayTextByKeyValue(editValue)
        End Function
        Public Overrides Function CreateEditor() As BaseEdit
            Dim ed As New LookUpEdit
            ed.SetProperties(Me)
            Return ed
        End Function
    End Class

    Partial Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit
        Public Property CalendarTimeEditing As DefaultBoolean
        Public Overrides ReadOnly Property ValueFormat As String
            Get
                Dim f = MyBase.ValueFormat
                ' An empty or "d" format becomes the fixed pattern dd.MM.yyyy here, whatever the
                ' culture. DevExpress shows dates with the current culture's short date pattern.
                Return If(f = "" OrElse f = "d", "dd.MM.yyyy", f)
            End Get
        End Property
        Public Overrides Function CreateEditor() As BaseEdit
            Dim ed As New DateEdit
            ed.SetProperties(Me)
            Return ed
        End Function
    End Class

    Partial Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
        Public Property TouchUIMaxValue As DateTime
        Public Overrides ReadOnly Property ValueFormat As String
            Get
                Dim f = MyBase.ValueFormat
                ' An empty format becomes the fixed pattern HH:mm:ss here, whatever the culture.
                ' DevExpress uses the current culture's long time pattern.
                Return If(f = "", "HH:mm:ss", f)
            End Get
        End Property
        Public Overrides Function CreateEditor() As BaseEdit
            Dim ed As New TimeEdit
            ed.SetProperties(Me)
            Return ed
        End Function
    End Class

    Partial Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemPopupBase
        Public Overrides Function CreateEditor() As BaseEdit
            Dim ed As New CalcEdit
            ed.SetProperties(Me)
            Return ed
        End Function
    End Class

    Partial Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase
        Public ReadOnly Property Items As New ComboBoxItemCollection
        Public Sub New()
            AddHandler Items.CollectionChanged, Sub() OnPropertiesChanged()
        End Sub
        Public Overrides Function CreateEditor() As BaseEdit
            Dim ed As New ComboBoxEdit
            ed.SetProperties(Me)
            Return ed
        End Function
    End Class

    Partial Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private _caption As String = ""
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(v As String)
                _caption = v : OnPropertiesChanged()
            End Set
        End Property
        Public Property GlyphAlignment As HorzAlignment
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
        Public Overrides Function GetDisplayText(editValue As Object) As String
            Return If(CheckEdit.ToBool(editValue), "√", "")
        End Function
        Public Overrides Function CreateEditor() As BaseEdit
            Dim ed As New CheckEdit
            ed.SetProperties(Me)
            Return ed
        End Function
    End Class

    Partial Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Public Property SizeMode As PictureSizeMode
        Public Property ShowMenu As Boolean = True
        Public Property ShowCameraMenuItem As CameraMenuItemVisibility
        Public Overrides Function CreateEditor() As BaseEdit
            Dim ed As New PictureEdit
            ed.SetProperties(Me)
            Return ed
        End Function
    End Class
End Namespace
