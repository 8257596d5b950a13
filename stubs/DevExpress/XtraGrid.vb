' Stands in for DevExpress WinForms (DevExpress.XtraGrid): the grid control, its columns, summaries and event arguments, on a DataGridView.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid
    ' Shows its MainView: the rows of DataSource in a DataGridView, with a footer for the column summaries.
    Partial Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = -2147483648
        Public Event EditorKeyDown As KeyEventHandler
        Friend ReadOnly Izgara As GridIzgara
        Friend ReadOnly Alt As New Panel With {.Dock = DockStyle.Bottom, .Height = 22, .Visible = False}
        Private _view As GridView, _ds As Object
        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public Property MenuManager As Object

        Public Sub New()
            Izgara = New GridIzgara(Me)
            Controls.Add(Izgara)
            Controls.Add(Alt)
            Size = New Size(400, 200)
            AddHandler Alt.Paint, Sub(s, e) If _view IsNot Nothing Then _view.AltCiz(e.Graphics)
        End Sub

        Public Property MainView As BaseView
            Get
                Return _view
            End Get
            Set(v As BaseView)
                ' A view that is not a GridView leaves MainView as Nothing in this stub, while
                ' DevExpress accepts any BaseView as the main view.
                _view = TryCast(v, GridView)
                If _view Is Nothing Then Return
                _view.GridControl = Me
                If Not ViewCollection.Contains(_view) Then ViewCollection.Add(_view)
                _view.Bagla()
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return _ds
            End Get
            Set(v As Object)
                _ds = v
                If _view IsNot Nothing Then _view.Bagla()
            End Set
        End Property

        ''' <summary>
        ''' This does nothing in this stub, while DevExpress holds off initializing the control
        ''' until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _view IsNot Nothing Then _view.Kur()
        End Sub

        Friend Sub TusBasildi(e As KeyEventArgs)
            OnKeyDown(e)
        End Sub
        Friend Sub EditorTusu(e As KeyEventArgs)
            RaiseEvent EditorKeyDown(Me, e)
        End Sub
        Friend Sub CiftTiklandi(e As EventArgs)
            OnDoubleClick(e)
        End Sub
    End Class

    ' The DataGridView inside a GridControl; hands every key to the view first, as the grid's own handling does.
    Friend Class GridIzgara
        Inherits DataGridView
        Private ReadOnly Sahip As GridControl
        Public Sub New(sahip As GridControl)
            Me.Sahip = sahip
            Dock = DockStyle.Fill
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AutoGenerateColumns = False
            BackgroundColor = SystemColors.Window
            DoubleBuffered = True
        End Sub
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            Dim v = TryCast(Sahip.MainView, GridView)
            If v IsNot Nothing AndAlso (msg.Msg = &H100 OrElse msg.Msg = &H104) AndAlso v.TusIsle(keyData) Then Return True
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            Dim v = TryCast(Sahip.MainView, GridView)
            If v IsNot Nothing Then v.KarakterGeldi(e)
            If Not e.Handled Then MyBase.OnKeyPress(e)
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Dim v = TryCast(Sahip.MainView, GridView)
            If v IsNot Nothing Then BeginInvoke(New MethodInvoker(AddressOf v.Kur))
        End Sub
        ' Mono's grid can keep showing and hiding its scroll bars on every paint when the rows and
        ' columns just fit (filled columns follow the client width the bars change); when they
        ' change that often, the columns keep their widths and the last one is widened so that the
        ' horizontal bar stays and the vertical one follows from it.
        Private _kaydirma As Integer = -1, _degisim As Integer, _ilkDegisim As Date
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim s = If(HorizontalScrollBar.Visible, 1, 0) + If(VerticalScrollBar.Visible, 2, 0)
            If _kaydirma >= 0 AndAlso s <> _kaydirma Then
                If (Date.Now - _ilkDegisim).TotalSeconds > 1 Then _ilkDegisim = Date.Now : _degisim = 0
                _degisim += 1
                If _degisim > 8 Then
                    _degisim = 0
                    If AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill Then AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                    Dim c = Columns.GetLastColumn(DataGridViewElementStates.Visible, DataGridViewElementStates.None)
                    If c IsNot Nothing Then c.Width += VerticalScrollBar.Width + 1
                End If
            End If
            _kaydirma = s
        End Sub
    End Class

    Partial Public Class GridSummaryItem
        Public Property SummaryType As DevExpress.Data.SummaryItemType
        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = ""
        Public Property Tag As Object
    End Class

    Partial Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
        Public Sub New()
        End Sub
        Public Sub New(summaryType As DevExpress.Data.SummaryItemType, fieldName As String, displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.DisplayFormat = displayFormat
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Enum FixedStyle
        None = 0
        Left = 1
        Right = 2
    End Enum

    Partial Public Class OptionsColumn
        Friend Kolon As GridColumn
        Private _edit As Boolean = True, _ro As Boolean
        Public Property AllowFocus As Boolean = True
        Public Property FixedWidth As Boolean
        Public Property ShowInCustomizationForm As Boolean = True
        Public Property AllowEdit As Boolean
            Get
                Return _edit
            End Get
            Set(v As Boolean)
                _edit = v : Kolon.Degisti()
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return _ro
            End Get
            Set(v As Boolean)
                _ro = v : Kolon.Degisti()
            End Set
        End Property
    End Class

    ' A column of a GridView: the field it shows, its caption, place, width and editor.
    Partial Public Class GridColumn
        Inherits Component
        Friend Gorunum As GridView
        Friend IzKolon As DataGridViewColumn
        Private _caption As String = "", _field As String = "", _vis As Boolean, _vi As Integer = -1, _width As Integer = 75
        Private _edit As RepositoryItem, _fixed As FixedStyle
        Public Property Name As String = ""
        Public Property Tag As Object
        Public ReadOnly Property OptionsColumn As New OptionsColumn With {.Kolon = Me}
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property GroupFormat As New FormatInfo
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property Summary As New List(Of GridSummaryItem)

        Public ReadOnly Property View As ColumnView
            Get
                Return Gorunum
            End Get
        End Property
        Public Property FieldName As String
            Get
                Return _field
            End Get
            Set(v As String)
                _field = If(v, "") : Degisti()
            End Set
        End Property
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(v As String)
                _caption = If(v, "")
                If IzKolon IsNot Nothing Then IzKolon.HeaderText = GetCaption()
            End Set
        End Property
        Public Function GetCaption() As String
            Return If(_caption = "", _field, _caption)
        End Function
        Public Property Visible As Boolean
            Get
                Return _vis
            End Get
            Set(v As Boolean)
                If v = _vis Then Return
                _vis = v
                If Not v Then
                    _vi = -1
                ElseIf _vi < 0 Then
                    _vi = If(Gorunum Is Nothing, 0, Gorunum.Columns.Where(Function(c) c IsNot Me AndAlso c._vis).Count())
                End If
                Degisti()
            End Set
        End Property
        Public Property VisibleIndex As Integer
            Get
                Return _vi
            End Get
            Set(v As Integer)
                _vi = v : _vis = v >= 0 : Degisti()
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return If(IzKolon IsNot Nothing AndAlso IzKolon.DataGridView IsNot Nothing, IzKolon.Width, _width)
            End Get
            Set(v As Integer)
                _width = v
                If IzKolon IsNot Nothing Then IzKolon.Width = Math.Max(v, 5)
            End Set
        End Property
        Public Property ColumnEdit As RepositoryItem
            Get
                Return _edit
            End Get
            Set(v As RepositoryItem)
                _edit = v : Degisti()
            End Set
        End Property
        Public Property Fixed As FixedStyle
            Get
                Return _fixed
            End Get
            Set(v As FixedStyle)
                _fixed = v : Degisti()
            End Set
        End Property

        Private _metin As RepositoryItemTextEdit
        ' The editor that shows and edits the column: its ColumnEdit, else a check box where the
        ' field's values are Boolean (read when the grid column is made), as DevExpress picks one.
        Private Shared ReadOnly Kutu As New RepositoryItemCheckEdit
        Private _mantiksal As Boolean
        Friend ReadOnly Property Editor As RepositoryItem
            Get
                Return If(_edit Is Nothing AndAlso _mantiksal, Kutu, _edit)
            End Get
        End Property

        ' The editor of a column without ColumnEdit.
        Friend ReadOnly Property MetinEditoru As RepositoryItemTextEdit
            Get
                If _metin Is Nothing Then _metin = New RepositoryItemTextEdit
                Return _metin
            End Get
        End Property
        Friend Sub VisibleIndexAta(i As Integer)
            If _vis Then _vi = i
        End Sub
        Friend Sub Degisti()
            If Gorunum IsNot Nothing Then Gorunum.KolonlarDegisti()
        End Sub
        Friend ReadOnly Property Duzenlenir As Boolean
            Get
                Return OptionsColumn.AllowEdit AndAlso Not OptionsColumn.ReadOnly AndAlso OptionsColumn.AllowFocus
            End Get
        End Property

        ' The DataGridView column that shows this column: a check box for a check editor, else text.
        Friend Function IzgaraKolonu() As DataGridViewColumn
            _mantiksal = Gorunum.AlanTipi(_field) Is GetType(Boolean)
            Dim k As DataGridViewColumn = If(TypeOf Editor Is RepositoryItemCheckEdit, New DataGridViewCheckBoxColumn, CType(New DataGridViewTextBoxColumn, DataGridViewColumn))
            k.DataPropertyName = _field
            k.Name = If(Name = "", _field, Name)
            k.HeaderText = GetCaption()
            k.Width = Math.Max(_width, 5)
            k.FillWeight = Math.Max(_width, 1)
            k.Tag = Me
            ' Only FixedStyle.Left freezes the column in this stub, so a Right-fixed column
            ' scrolls like any other, while DevExpress keeps it at the right edge.
            k.Frozen = _fixed = FixedStyle.Left
            k.SortMode = If(Gorunum.OptionsCustomization.AllowSort, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
            If Not AppearanceHeader.ForeColor.IsEmpty Then k.HeaderCell.Style.ForeColor = AppearanceHeader.ForeColor
            If Not AppearanceCell.BackColor.IsEmpty Then k.DefaultCellStyle.BackColor = AppearanceCell.BackColor
            If AppearanceCell.TextOptions.HAlignment <> HorzAlignment.Default Then k.DefaultCellStyle.Alignment = CType(AppearanceCell.TextOptions.ToContent(), DataGridViewContentAlignment)
            IzKolon = k
            Return k
        End Function
    End Class

    ' The columns of a view; Item(fieldName) finds a column by its field.
    Partial Public Class GridColumnCollection
        Inherits ObjectModel.Collection(Of GridColumn)
        Private ReadOnly Gorunum As GridView
        Friend Sub New(view As GridView)
            Gorunum = view
        End Sub
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property
        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            Return Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Function ColumnByName(name As String) As GridColumn
            Return Me.FirstOrDefault(Function(c) c.Name = name)
        End Function
        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            item.Gorunum = Gorunum
            MyBase.InsertItem(index, item)
            Gorunum.KolonlarDegisti()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Gorunum = Nothing
            MyBase.RemoveItem(index)
            Gorunum.KolonlarDegisti()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Partial Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
        Public Sub New(prev As Integer, focused As Integer)
            PrevFocusedRowHandle = prev : FocusedRowHandle = focused
        End Sub
    End Class
    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)

    Partial Public Class FocusedRowObjectChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property FocusedRowHandle As Integer
        Public ReadOnly Property Row As Object
        Public Sub New(focused As Integer, row As Object)
            FocusedRowHandle = focused : Me.Row = row
        End Sub
    End Class
    Public Delegate Sub FocusedRowObjectChangedEventHandler(sender As Object, e As FocusedRowObjectChangedEventArgs)

    Partial Public Class FocusedColumnChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedColumn As GridColumn
        Public ReadOnly Property FocusedColumn As GridColumn
        Public Sub New(prev As GridColumn, focused As GridColumn)
            PrevFocusedColumn = prev : FocusedColumn = focused
        End Sub
    End Class
    Public Delegate Sub FocusedColumnChangedEventHandler(sender As Object, e As FocusedColumnChangedEventArgs)

    Partial Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle : Me.Column = column : Me.Value = value
        End Sub
    End Class
    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    Partial Public Class CustomColumnDisplayTextEventArgs
        Inherits EventArgs
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public ReadOnly Property ListSourceRowIndex As Integer
        Public Property DisplayText As String
        Public Sub New(column As GridColumn, value As Object, listSourceRowIndex As Integer, displayText As String)
            Me.Column = column : Me.Value = value : Me.ListSourceRowIndex = listSourceRowIndex : Me.DisplayText = displayText
        End Sub
    End Class
    Public Delegate Sub CustomColumnDisplayTextEventHandler(sender As Object, e As CustomColumnDisplayTextEventArgs)
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum DrawFocusRectStyle
        None = 0
        CellFocus = 1
        RowFocus = 2
        RowFullFocus = 3
    End Enum
    Public Enum NewItemRowPosition
        None = 0
        Top = 1
        Bottom = 2
    End Enum
    Public Enum GridMultiSelectMode
        RowSelect = 0
        CellSelect = 1
        CheckBoxRowSelect = 2
    End Enum

    Partial Public Class GridOptionsView
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property ShowFooter As Boolean
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ColumnHeaderAutoHeight As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowVerticalLines As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowHorizontalLines As DefaultBoolean = DefaultBoolean.Default
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property NewItemRowPosition As NewItemRowPosition
    End Class
    Partial Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
        Public Property AllowAddRows As DefaultBoolean = DefaultBoolean.Default
    End Class
    Partial Public Class GridOptionsSelection
        Public Property MultiSelect As Boolean
        Public Property MultiSelectMode As GridMultiSelectMode
        Public Property EnableAppearanceFocusedCell As Boolean = True
    End Class
    Partial Public Class GridOptionsCustomization
        Public Property AllowSort As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowQuickHideColumns As Boolean = True
        Public Property AllowMergedGrouping As DefaultBoolean = DefaultBoolean.Default
    End Class
    Partial Public Class GridOptionsNavigation
        Public Property EnterMoveNextColumn As Boolean
    End Class
    Partial Public Class GridOptionsMenu
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableFooterMenu As Boolean = True
        Public Property EnableGroupPanelMenu As Boolean = True
    End Class
    Partial Public Class GridOptionsFind
        Public Property AllowFindPanel As Boolean = True
    End Class
    Partial Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
    End Class

    Partial Public Class RowStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class
    Public Delegate Sub RowStyleEventHandler(sender As Object, e As RowStyleEventArgs)

    Partial Public Class IndicatorObjectInfoArgs
        Public Property IsRowIndicator As Boolean = True
        Public Property DisplayText As String = ""
        Public Property ImageIndex As Integer = -1
    End Class
    Partial Public Class RowIndicatorCustomDrawEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Info As New IndicatorObjectInfoArgs
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Bounds As Rectangle
        Public Property Handled As Boolean
        Public Sub New(rowHandle As Integer, graphics As Graphics, bounds As Rectangle)
            Me.RowHandle = rowHandle : Me.Graphics = graphics : Me.Bounds = bounds
        End Sub
    End Class
    Public Delegate Sub RowIndicatorCustomDrawEventHandler(sender As Object, e As RowIndicatorCustomDrawEventArgs)

    Partial Public Class PopupMenuShowingEventArgs
        Inherits EventArgs
        Public ReadOnly Property HitInfo As ViewInfo.GridHitInfo
        Public ReadOnly Property Point As Point
        Public Property Allow As Boolean = True
        Public Sub New(hitInfo As ViewInfo.GridHitInfo, point As Point)
            Me.HitInfo = hitInfo : Me.Point = point
        End Sub
    End Class
    Public Delegate Sub PopupMenuShowingEventHandler(sender As Object, e As PopupMenuShowingEventArgs)
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
    Public Enum GridHitTest
        None = 0
        Column = 1
        ColumnPanel = 2
        RowCell = 3
        RowIndicator = 4
        Row = 5
        EmptyRow = 6
        EmptyArea = 7
        Footer = 8
    End Enum

    Partial Public Class GridHitInfo
        Public Property HitTest As GridHitTest
        Public Property RowHandle As Integer = GridControl.InvalidRowHandle
        Public Property Column As GridColumn
        Public ReadOnly Property InRow As Boolean
            Get
                Return HitTest = GridHitTest.Row OrElse HitTest = GridHitTest.RowCell OrElse HitTest = GridHitTest.RowIndicator
            End Get
        End Property
    End Class
End Namespace
