' Stands in for DevExpress WinForms (DevExpress.XtraGrid.Views): the grid view - row handles, focus, cell values, editing, selection and the events of what the user does.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid.Views.Base
    Partial Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property GridControl As GridControl
        Public Event DoubleClick As EventHandler
        Public Event KeyDown As KeyEventHandler
        ''' <summary>
        ''' In DevExpress, BeginInit and EndInit suspend and then apply the view's setup during
        ''' initialization; in this stub both do nothing.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Sub Focus()
            If GridControl IsNot Nothing Then GridControl.Izgara.Focus()
        End Sub
        Friend Sub CiftTiklandi(e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub
        Friend Sub TusBasildi(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub
    End Class

    Partial Public MustInherit Class ColumnView
        Inherits BaseView
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    ' Row handles are the indexes of the visible rows (0 = first); GridControl.InvalidRowHandle when no row is focused.
    Partial Public Class GridView
        Inherits ColumnView

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsFind As New GridOptionsFind
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public Property IndicatorWidth As Integer = -1
        Public Property ColumnPanelRowHeight As Integer = -1
        Public Property RowHeight As Integer = -1
        Public Property RowSeparatorHeight As Integer
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property BorderStyle As BorderStyles
        Public Property CustomizationFormBounds As Rectangle

        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event FocusedRowObjectChanged As FocusedRowObjectChangedEventHandler
        Public Event FocusedColumnChanged As FocusedColumnChangedEventHandler
        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event CustomColumnDisplayText As CustomColumnDisplayTextEventHandler
        Public Event RowDeleted As DevExpress.Data.RowDeletedEventHandler
        Public Event RowStyle As RowStyleEventHandler
        Public Event CustomDrawRowIndicator As RowIndicatorCustomDrawEventHandler
        Public Event PopupMenuShowing As PopupMenuShowingEventHandler
        Public Event ShownEditor As EventHandler
        Public Event HiddenEditor As EventHandler

        Private _liste As IList, _bl As IBindingList
        Private _odak As Integer = GridControl.InvalidRowHandle, _odakNesne As Object, _odakKolon As GridColumn
        Private ReadOnly _secili As New HashSet(Of Object)
        Private _senk As Boolean, _kurulacak As Boolean, _listeBekle As Boolean
        Private _ed As BaseEdit, _edKolon As GridColumn, _edNesne As Object
        Private _bagliIzgara As GridIzgara

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Private ReadOnly Property Izgara As GridIzgara
            Get
                Return If(GridControl Is Nothing, Nothing, GridControl.Izgara)
            End Get
        End Property

#Region "Data"
        ' Takes the grid control's DataSource (a DataTable, DataView, DataSet, BindingSource or list) as the rows of the view.
        Friend Sub Bagla()
            Dim ds = If(GridControl Is Nothing, Nothing, GridControl.DataSource)
            If TypeOf ds Is DataSet AndAlso CType(ds, DataSet).Tables.Count > 0 Then ds = CType(ds, DataSet).Tables(0)
            If TypeOf ds Is DataTable Then ds = CType(ds, DataTable).DefaultView
            If TypeOf ds Is IListSource Then ds = CType(ds, IListSource).GetList()
            Dim yeni = TryCast(ds, IList)
            EditorKapat(False)
            Dim ayni = yeni IsNot Nothing AndAlso yeni Is _liste
            If _bl IsNot Nothing Then RemoveHandler _bl.ListChanged, AddressOf ListeDegisti
            _liste = yeni
            _bl = TryCast(yeni, IBindingList)
            If _bl IsNot Nothing Then AddHandler _bl.ListChanged, AddressOf ListeDegisti
            If Not ayni Then _secili.Clear()
            If Columns.Count = 0 AndAlso _liste IsNot Nothing Then
                Dim ozellikler = ListBindingHelper.GetListItemProperties(_liste)
                For i = 0 To ozellikler.Count - 1
                    Columns.Add(New GridColumn With {.FieldName = ozellikler(i).Name, .Name = "col" & ozellikler(i).Name, .VisibleIndex = i})
                Next
            End If
            Kur()
            If Not ayni Then _odak = GridControl.InvalidRowHandle
            OdakDuzelt(True)
        End Sub

        Private Sub ListeDegisti(sender As Object, e As ListChangedEventArgs)
            Select Case e.ListChangedType
                Case ListChangedType.ItemAdded, ListChangedType.ItemDeleted, ListChangedType.Reset
                    If _ed IsNot Nothing AndAlso e.ListChangedType <> ListChangedType.ItemAdded Then EditorKapat(True)
                    Dim g = Izgara
                    If g IsNot Nothing AndAlso g.IsHandleCreated AndAlso Not _listeBekle Then
                        _listeBekle = True
                        g.BeginInvoke(New MethodInvoker(Sub()
                                                             _listeBekle = False
                                                             IzgaraOdakla()
                                                         End Sub))
                    End If
                    OdakDuzelt(e.ListChangedType <> ListChangedType.ItemDeleted)
            End Select
            If GridControl IsNot Nothing Then GridControl.Alt.Invalidate()
        End Sub

        ' Keeps the focused handle inside the rows and raises the focus events when the focused row object changed.
        Private Sub OdakDuzelt(ilkSatir As Boolean)
            Dim n = DataRowCount, h = _odak
            If n = 0 Then
                h = GridControl.InvalidRowHandle
            ElseIf h >= n Then
                h = n - 1
            ElseIf h < 0 AndAlso ilkSatir Then
                h = 0
            End If
            OdakAta(h, False, h <> _odak OrElse GetRow(h) IsNot _odakNesne)
        End Sub

        Private Sub OdakAta(h As Integer, kullanici As Boolean, Optional zorla As Boolean = False)
            Dim eski = _odak
            If h = eski AndAlso Not zorla Then Return
            _odak = h
            If Not kullanici Then IzgaraOdakla()
            Dim nesne = GetRow(h)
            If h <> eski Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(eski, h))
            If h <> eski OrElse nesne IsNot _odakNesne Then
                _odakNesne = nesne
                RaiseEvent FocusedRowObjectChanged(Me, New FocusedRowObjectChangedEventArgs(h, nesne))
            End If
        End Sub

        Public ReadOnly Property DataRowCount As Integer
            Get
                Return If(_liste Is Nothing, 0, _liste.Count)
            End Get
        End Property
        ''' <summary>
        ''' RowCount always equals DataRowCount here, because this stub has no grouping; in
        ''' DevExpress, RowCount also counts group rows.
        ''' </summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Return DataRowCount
            End Get
        End Property
        Public Function GetRow(rowHandle As Integer) As Object
            If _liste Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= _liste.Count Then Return Nothing
            Return _liste(rowHandle)
        End Function
        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Dim r = TryCast(GetRow(rowHandle), DataRowView)
            Return If(r Is Nothing, Nothing, r.Row)
        End Function
        ' The row's index in the bound DataTable, whatever the grid's sort; -1 when the handle is no row.
        Public Function GetDataSourceRowIndex(rowHandle As Integer) As Integer
            ' Here only a row that is a DataRowView gets an index, and rows of any other list give
            ' -1; DevExpress returns the data source index for rows of any bound list.
            Dim r = GetDataRow(rowHandle)
            Return If(r Is Nothing, -1, r.Table.Rows.IndexOf(r))
        End Function
        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim r = GetRow(rowHandle)
            If r Is Nothing OrElse fieldName Is Nothing Then Return Nothing
            Dim drv = TryCast(r, DataRowView)
            If drv IsNot Nothing Then
                Dim i = drv.Row.Table.Columns.IndexOf(fieldName)
                Return If(i < 0, Nothing, drv.Row(i))
            End If
            Dim p = TypeDescriptor.GetProperties(r).Find(fieldName, True)
            Return If(p Is Nothing, Nothing, p.GetValue(r))
        End Function
        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            Return If(column Is Nothing, Nothing, GetRowCellValue(rowHandle, column.FieldName))
        End Function
        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(_odak, fieldName)
        End Function
        Public Function GetFocusedRowCellValue(column As GridColumn) As Object
            Return GetRowCellValue(_odak, column)
        End Function

        ' The text the cell shows: the column's display format, else its editor's text, then CustomColumnDisplayText.
        Public Function GetRowCellDisplayText(rowHandle As Integer, column As GridColumn) As String
            If column Is Nothing Then Return ""
            Dim v = GetRowCellValue(rowHandle, column)
            Dim t As String
            If column.DisplayFormat.FormatString <> "" Then
                t = column.DisplayFormat.GetDisplayText(v)
            ElseIf column.ColumnEdit IsNot Nothing Then
                t = column.ColumnEdit.GetDisplayText(v)
            ElseIf TypeOf v Is Date Then
                t = CDate(v).ToString(If(CDate(v).TimeOfDay.Ticks = 0, "d", "g"))
            Else
                t = If(v Is Nothing OrElse IsDBNull(v), "", v.ToString())
            End If
            Dim a As New CustomColumnDisplayTextEventArgs(column, v, rowHandle, t)
            RaiseEvent CustomColumnDisplayText(Me, a)
            Return If(a.DisplayText, "")
        End Function
        Public Function GetRowCellDisplayText(rowHandle As Integer, fieldName As String) As String
            Return GetRowCellDisplayText(rowHandle, Columns.ColumnByFieldName(fieldName))
        End Function

        ' Writes the value to the row's field and raises CellValueChanged, as an edit in the cell does.
        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            Dim r = GetRow(rowHandle)
            If r Is Nothing OrElse fieldName Is Nothing Then Return
            Dim drv = TryCast(r, DataRowView)
            If drv IsNot Nothing Then
                Dim dc = drv.Row.Table.Columns(fieldName)
                If dc Is Nothing Then Return
                drv.Row(dc) = Cevir(value, dc.DataType)
            Else
                Dim p = TypeDescriptor.GetProperties(r).Find(fieldName, True)
                If p Is Nothing OrElse p.IsReadOnly Then Return
                Dim v = Cevir(value, p.PropertyType)
                p.SetValue(r, If(IsDBNull(v), Nothing, v))
            End If
            Dim kolon = Columns.ColumnByFieldName(fieldName)
            If _ed IsNot Nothing AndAlso _edNesne Is r AndAlso _edKolon Is kolon Then _ed.EditValue = GetRowCellValue(rowHandle, fieldName)
            If Izgara IsNot Nothing AndAlso rowHandle < Izgara.RowCount Then Izgara.InvalidateRow(rowHandle)
            If kolon IsNot Nothing Then RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, kolon, GetRowCellValue(rowHandle, fieldName)))
        End Sub
        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            If column IsNot Nothing Then SetRowCellValue(rowHandle, column.FieldName, value)
        End Sub
        Public Sub SetFocusedRowCellValue(fieldName As String, value As Object)
            SetRowCellValue(_odak, fieldName, value)
        End Sub
        Public Sub SetFocusedRowCellValue(column As GridColumn, value As Object)
            SetRowCellValue(_odak, column, value)
        End Sub

        ' The value in the field's type: empty text is null, numbers are read in the current culture.
        Friend Shared Function Cevir(v As Object, t As Type) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            t = If(Nullable.GetUnderlyingType(t), t)
            If t.IsInstanceOfType(v) Then Return v
            If t Is GetType(String) Then Return v.ToString()
            If TypeOf v Is String AndAlso CStr(v).Trim() = "" Then Return DBNull.Value
            If t Is GetType(Boolean) Then Return CheckEdit.ToBool(v)
            If TypeOf v Is String AndAlso t.IsPrimitive OrElse TypeOf v Is String AndAlso t Is GetType(Decimal) Then
                v = Decimal.Parse(CStr(v), NumberStyles.Any, CultureInfo.CurrentCulture)
            End If
            Return Convert.ChangeType(v, t, CultureInfo.CurrentCulture)
        End Function

        ' The type of the rows' field, Nothing when there is no such field.
        Friend Function AlanTipi(alan As String) As Type
            If _liste Is Nothing Then Return Nothing
            Dim p = ListBindingHelper.GetListItemProperties(_liste).Find(alan, True)
            Return If(p Is Nothing, Nothing, p.PropertyType)
        End Function

        ' Appends an empty row to the data source and focuses it.
        Public Sub AddNewRow()
            ' This stub adds the row to the table at once, or ends the add on an IBindingList, and
            ' then focuses it by its list index. In DevExpress, the new row stays pending under
            ' GridControl.NewItemRowHandle until it is posted.
            CloseEditor()
            If _liste Is Nothing Then Return
            Dim dv = TryCast(_liste, DataView)
            Dim h As Integer
            If dv IsNot Nothing Then
                Dim r = dv.Table.NewRow()
                dv.Table.Rows.Add(r)
                h = -1
                For i = dv.Count - 1 To 0 Step -1
                    If dv(i).Row Is r Then h = i : Exit For
                Next
            ElseIf _bl IsNot Nothing AndAlso _bl.AllowNew Then
                _bl.AddNew()
                If TypeOf _bl Is ICancelAddNew Then CType(_bl, ICancelAddNew).EndNew(_bl.Count - 1)
                h = _bl.Count - 1
            Else
                Return
            End If
            If h >= 0 Then OdakAta(h, False, True)
        End Sub

        ' Deletes the row from the data source and raises RowDeleted.
        Public Sub DeleteRow(rowHandle As Integer)
            Dim r = GetRow(rowHandle)
            If r Is Nothing Then Return
            EditorKapat(False)
            If TypeOf r Is DataRowView Then CType(r, DataRowView).Delete() Else _liste.RemoveAt(rowHandle)
            _secili.Remove(r)
            RaiseEvent RowDeleted(Me, New DevExpress.Data.RowDeletedEventArgs(rowHandle, r))
        End Sub

        ''' <summary>
        ''' This stub clears the bound DataView's own RowFilter, which is set outside the view.
        ''' DevExpress clears only the view's column filter and leaves the data source's filter
        ''' alone.
        ''' </summary>
        Public Sub ClearColumnsFilter()
            Dim dv = TryCast(_liste, DataView)
            If dv IsNot Nothing AndAlso dv.RowFilter <> "" Then dv.RowFilter = ""
        End Sub
        ''' <summary>
        ''' DevExpress clears the find panel's search text here; this stub clears the DataView's
        ''' RowFilter instead, as ClearColumnsFilter does.
        ''' </summary>
        Public Sub ClearFindFilter()
            ClearColumnsFilter()
        End Sub
#End Region

#Region "Focus and selection"
        Public Property FocusedRowHandle As Integer
            Get
                Return _odak
            End Get
            Set(v As Integer)
                If v >= DataRowCount Then Return
                CloseEditor()
                OdakAta(If(v < 0, GridControl.InvalidRowHandle, v), False)
            End Set
        End Property

        Public Property FocusedColumn As GridColumn
            Get
                If _odakKolon Is Nothing OrElse Not _odakKolon.Visible Then Return VisibleColumns.FirstOrDefault()
                Return _odakKolon
            End Get
            Set(v As GridColumn)
                If v Is _odakKolon Then Return
                CloseEditor()
                Dim eski = _odakKolon
                _odakKolon = v
                IzgaraOdakla()
                RaiseEvent FocusedColumnChanged(Me, New FocusedColumnChangedEventArgs(eski, v))
            End Set
        End Property

        Public ReadOnly Property VisibleColumns As List(Of GridColumn)
            Get
                Return Columns.Where(Function(c) c.Visible).Select(Function(c, i) New With {c, i}).OrderBy(Function(x) x.c.VisibleIndex).ThenBy(Function(x) x.i).Select(Function(x) x.c).ToList()
            End Get
        End Property

        Private ReadOnly Property KutuSecim As Boolean
            Get
                Return OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect
            End Get
        End Property

        ' Several rows when MultiSelect is on (the ticked ones in CheckBoxRowSelect mode), else the focused row.
        Public Function IsRowSelected(rowHandle As Integer) As Boolean
            If Not OptionsSelection.MultiSelect Then Return rowHandle >= 0 AndAlso rowHandle = _odak
            Dim r = GetRow(rowHandle)
            Return r IsNot Nothing AndAlso _secili.Contains(r)
        End Function
        Public Function GetSelectedRows() As Integer()
            Return Enumerable.Range(0, DataRowCount).Where(Function(h) IsRowSelected(h)).ToArray()
        End Function
        Public Sub SelectRow(rowHandle As Integer)
            Dim r = GetRow(rowHandle)
            If r Is Nothing Then Return
            _secili.Add(r)
            SecimGoster()
        End Sub
        Public Sub ClearSelection()
            _secili.Clear()
            SecimGoster()
        End Sub

        Private Sub SecimGoster()
            Dim g = Izgara
            If g Is Nothing Then Return
            If Not KutuSecim AndAlso OptionsSelection.MultiSelect Then
                _senk = True
                For Each satir As DataGridViewRow In g.Rows
                    satir.Selected = _secili.Contains(GetRow(satir.Index))
                Next
                _senk = False
            End If
            g.Invalidate()
        End Sub
#End Region

#Region "Editing"
        Private ReadOnly Property Duzenlenir(c As GridColumn) As Boolean
            Get
                Return OptionsBehavior.Editable AndAlso c IsNot Nothing AndAlso c.Duzenlenir
            End Get
        End Property

        ' Opens the focused cell's editor: the column's ColumnEdit (its buttons, list or calendar) over the cell, else the grid's text box.
        Public Sub ShowEditor()
            Dim g = Izgara, c = FocusedColumn
            If g Is Nothing OrElse _odak < 0 OrElse Not Duzenlenir(c) OrElse Not g.IsHandleCreated Then Return
            IzgaraOdakla()
            If TypeOf c.Editor IsNot RepositoryItemCheckEdit Then EditorAc(_odak, c)
        End Sub

        Public Sub CloseEditor()
            EditorKapat(True)
        End Sub

        Private Sub EditorAc(h As Integer, c As GridColumn)
            EditorKapat(True)
            Dim g = Izgara
            If c.IzKolon Is Nothing OrElse c.IzKolon.DataGridView IsNot g OrElse h >= g.RowCount Then Return
            Dim r = g.GetCellDisplayRectangle(c.IzKolon.Index, h, False)
            If r.Height <= 0 Then
                g.FirstDisplayedScrollingRowIndex = h
                r = g.GetCellDisplayRectangle(c.IzKolon.Index, h, False)
            End If
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            Dim ed = If(c.ColumnEdit, c.MetinEditoru).CreateEditor()
            ed.EditValue = GetRowCellValue(h, c)
            ed.Bounds = r
            _ed = ed : _edKolon = c : _edNesne = GetRow(h)
            g.Controls.Add(ed)
            ed.Focus()
            AddHandler ed.Leave, Sub() If _ed Is ed Then g.BeginInvoke(New MethodInvoker(Sub() If _ed Is ed AndAlso Not ed.ContainsFocus Then EditorKapat(True)))
            RaiseEvent ShownEditor(Me, EventArgs.Empty)
        End Sub

        ' Closes the open cell editor; a value the user changed is written to the row (raising CellValueChanged).
        Private Sub EditorKapat(kaydet As Boolean)
            Dim ed = _ed
            If ed Is Nothing Then Return
            _ed = Nothing
            Dim odakta = ed.ContainsFocus
            Dim h = If(_liste Is Nothing, -1, _liste.IndexOf(_edNesne))
            If kaydet AndAlso h >= 0 AndAlso Not AyniDeger(ed.EditValue, GetRowCellValue(h, _edKolon)) Then
                Try
                    SetRowCellValue(h, _edKolon, ed.EditValue)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
            If ed.Parent IsNot Nothing Then ed.Parent.Controls.Remove(ed)
            ed.Dispose()
            If odakta AndAlso Izgara IsNot Nothing Then Izgara.Focus()
            RaiseEvent HiddenEditor(Me, EventArgs.Empty)
        End Sub

        Private Shared Function AyniDeger(a As Object, b As Object) As Boolean
            Dim bosA = a Is Nothing OrElse IsDBNull(a) OrElse TypeOf a Is String AndAlso CStr(a) = ""
            Dim bosB = b Is Nothing OrElse IsDBNull(b) OrElse TypeOf b Is String AndAlso CStr(b) = ""
            If bosA OrElse bosB Then Return bosA = bosB
            Return RepositoryItemLookUpEdit.SameValue(a, b)
        End Function

        ' Keys of the grid and of its editors: KeyDown / EditorKeyDown first; a handled key, or one whose handler moved the focus, goes no further.
        Friend Function TusIsle(tus As Keys) As Boolean
            Dim g = Izgara
            Dim e As New KeyEventArgs(tus)
            Dim onceki = _odak
            If _ed IsNot Nothing Then
                GridControl.EditorTusu(e)
            Else
                TusBasildi(e)
                If Not e.Handled Then GridControl.TusBasildi(e)
            End If
            If e.Handled OrElse e.SuppressKeyPress OrElse _odak <> onceki Then Return True
            If _ed IsNot Nothing Then
                Select Case tus
                    Case Keys.Escape
                        EditorKapat(False) : Return True
                    Case Keys.Enter
                        EditorKapat(True)
                        If OptionsNavigation.EnterMoveNextColumn Then SonrakiHucre()
                        Return True
                    Case Keys.Tab
                        EditorKapat(True) : SonrakiHucre() : Return True
                    Case Keys.Up, Keys.Down
                        If TypeOf _ed Is PopupBaseEdit AndAlso TypeOf _ed IsNot ButtonEdit OrElse TypeOf _ed Is LookUpEdit OrElse TypeOf _ed Is ComboBoxEdit Then Return False
                        EditorKapat(True)
                        Dim h = _odak + If(tus = Keys.Up, -1, 1)
                        If h >= 0 AndAlso h < DataRowCount Then OdakAta(h, False)
                        Return True
                End Select
            ElseIf tus = Keys.Enter Then
                If OptionsNavigation.EnterMoveNextColumn AndAlso OptionsBehavior.Editable Then SonrakiHucre() Else ShowEditor()
                Return True
            ElseIf tus = Keys.F2 Then
                ShowEditor()
                Return True
            End If
            Return False
        End Function

        ' A character typed on a cell opens its editor with that character.
        Friend Sub KarakterGeldi(e As KeyPressEventArgs)
            If _ed IsNot Nothing OrElse Char.IsControl(e.KeyChar) Then Return
            ShowEditor()
            Dim te = TryCast(_ed, TextEdit)
            If te Is Nothing OrElse TypeOf te Is PopupBaseEdit AndAlso TypeOf te IsNot ButtonEdit OrElse TypeOf te Is LookUpEdit OrElse TypeOf te Is ComboBoxEdit Then Return
            te.Text = e.KeyChar.ToString()
            te.SelectionStart = 1
            e.Handled = True
        End Sub

        Private Sub SonrakiHucre()
            Dim kolonlar = VisibleColumns.Where(Function(c) c.OptionsColumn.AllowFocus).ToList()
            If kolonlar.Count = 0 OrElse _odak < 0 Then Return
            Dim i = kolonlar.IndexOf(FocusedColumn) + 1
            If i >= kolonlar.Count Then
                If _odak + 1 >= DataRowCount Then Return
                i = 0
                _odakKolon = kolonlar(0)
                OdakAta(_odak + 1, False)
            Else
                FocusedColumn = kolonlar(i)
            End If
        End Sub
#End Region

#Region "Screen"
        Friend Sub KolonlarDegisti()
            If _kurulacak Then Return
            Dim g = Izgara
            If g Is Nothing OrElse Not g.IsHandleCreated Then Return
            _kurulacak = True
            g.BeginInvoke(New MethodInvoker(Sub()
                                                 _kurulacak = False
                                                 Kur()
                                             End Sub))
        End Sub

        ' Builds the DataGridView's columns and settings from the view and binds its rows.
        Friend Sub Kur()
            Dim g = Izgara
            If g Is Nothing Then Return
            EditorKapat(True)
            If g IsNot _bagliIzgara Then Baglan(g)
            _senk = True
            Try
                g.Columns.Clear()
                g.ReadOnly = True
                g.RowHeadersVisible = OptionsView.ShowIndicator
                If IndicatorWidth > 0 Then g.RowHeadersWidth = Math.Max(IndicatorWidth, 20)
                If ColumnPanelRowHeight > 0 Then g.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing : g.ColumnHeadersHeight = ColumnPanelRowHeight
                If RowHeight > 0 Then g.RowTemplate.Height = RowHeight
                g.EditMode = DataGridViewEditMode.EditProgrammatically
                g.SelectionMode = If(OptionsBehavior.Editable AndAlso FocusRectStyle <> DrawFocusRectStyle.RowFullFocus, DataGridViewSelectionMode.CellSelect, DataGridViewSelectionMode.FullRowSelect)
                g.MultiSelect = OptionsSelection.MultiSelect AndAlso Not KutuSecim
                g.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
                g.AllowUserToResizeColumns = OptionsCustomization.AllowColumnResizing
                g.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving
                If OptionsView.ShowVerticalLines = DefaultBoolean.False Then g.CellBorderStyle = If(OptionsView.ShowHorizontalLines = DefaultBoolean.False, DataGridViewCellBorderStyle.None, DataGridViewCellBorderStyle.SingleHorizontal)
                Dim hp = Appearance.HeaderPanel
                If hp.Font IsNot Nothing Then g.ColumnHeadersDefaultCellStyle.Font = hp.Font
                If Not hp.ForeColor.IsEmpty Then g.ColumnHeadersDefaultCellStyle.ForeColor = hp.ForeColor
                If hp.TextOptions.HAlignment <> HorzAlignment.Default Then g.ColumnHeadersDefaultCellStyle.Alignment = CType(hp.TextOptions.ToContent(), DataGridViewContentAlignment)
                If Not Appearance.FocusedRow.BackColor.IsEmpty Then g.DefaultCellStyle.SelectionBackColor = Appearance.FocusedRow.BackColor
                If Not Appearance.FocusedRow.ForeColor.IsEmpty Then g.DefaultCellStyle.SelectionForeColor = Appearance.FocusedRow.ForeColor
                If KutuSecim Then g.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "SecimKutusu", .HeaderText = "", .Width = 30, .AutoSizeMode = DataGridViewAutoSizeColumnMode.None, .Resizable = DataGridViewTriState.False, .Frozen = True, .SortMode = DataGridViewColumnSortMode.NotSortable})
                For Each c In VisibleColumns
                    g.Columns.Add(c.IzgaraKolonu())
                Next
                If g.DataSource IsNot _liste Then g.DataSource = _liste
                GridControl.Alt.Visible = OptionsView.ShowFooter
            Finally
                _senk = False
            End Try
            IzgaraOdakla()
            SecimGoster()
        End Sub

        Private Sub IzgaraOdakla()
            Dim g = Izgara
            If g Is Nothing OrElse _senk OrElse _listeBekle OrElse g.DataSource IsNot _liste Then Return
            _senk = True
            Try
                If _odak < 0 OrElse _odak >= g.RowCount Then
                    If g.CurrentCell IsNot Nothing Then g.CurrentCell = Nothing
                Else
                    Dim c = FocusedColumn
                    Dim k = If(c IsNot Nothing AndAlso c.IzKolon IsNot Nothing AndAlso c.IzKolon.DataGridView Is g, c.IzKolon.Index, -1)
                    If k < 0 Then k = If(g.CurrentCell IsNot Nothing, g.CurrentCell.ColumnIndex, If(g.ColumnCount > 0, 0, -1))
                    If k >= 0 Then g.CurrentCell = g.Rows(_odak).Cells(k)
                End If
            Catch ex As Exception
            Finally
                _senk = False
            End Try
        End Sub

        ' The DataGridView's events turned into the view's: focus, edits, clicks, styles, row numbers, the popup menu.
        Private Sub Baglan(g As GridIzgara)
            _bagliIzgara = g
            AddHandler g.CurrentCellChanged, Sub()
                                                 If _senk OrElse _listeBekle OrElse g.CurrentCell Is Nothing OrElse g.DataSource IsNot _liste Then Return
                                                 Dim c = TryCast(g.Columns(g.CurrentCell.ColumnIndex).Tag, GridColumn)
                                                 If c IsNot Nothing AndAlso c IsNot _odakKolon Then
                                                     Dim eski = _odakKolon
                                                     EditorKapat(True)
                                                     _odakKolon = c
                                                     RaiseEvent FocusedColumnChanged(Me, New FocusedColumnChangedEventArgs(eski, c))
                                                 End If
                                                 If g.CurrentCell.RowIndex <> _odak Then
                                                     EditorKapat(True)
                                                     OdakAta(g.CurrentCell.RowIndex, True)
                                                 End If
                                             End Sub
            AddHandler g.CellClick, Sub(s, e)
                                        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.RowIndex <> _odak Then Return
                                        Dim c = TryCast(g.Columns(e.ColumnIndex).Tag, GridColumn)
                                        If Duzenlenir(c) AndAlso TypeOf c.Editor IsNot RepositoryItemCheckEdit Then EditorAc(e.RowIndex, c)
                                    End Sub
            AddHandler g.CellContentClick, Sub(s, e) KutuTiklandi(e.RowIndex, e.ColumnIndex)
            AddHandler g.ColumnHeaderMouseClick, Sub(s, e)
                                                     If e.ColumnIndex <> 0 OrElse Not KutuSecim OrElse g.Columns(0).Tag IsNot Nothing Then Return
                                                     If _secili.Count < DataRowCount Then
                                                         For h = 0 To DataRowCount - 1
                                                             _secili.Add(GetRow(h))
                                                         Next
                                                     Else
                                                         _secili.Clear()
                                                     End If
                                                     g.Invalidate()
                                                 End Sub
            AddHandler g.SelectionChanged, Sub()
                                               If _senk OrElse KutuSecim OrElse Not OptionsSelection.MultiSelect OrElse g.DataSource IsNot _liste Then Return
                                               _secili.Clear()
                                               For Each satir As DataGridViewRow In g.SelectedRows
                                                   _secili.Add(GetRow(satir.Index))
                                               Next
                                               For Each hucre As DataGridViewCell In g.SelectedCells
                                                   _secili.Add(GetRow(hucre.RowIndex))
                                               Next
                                           End Sub
            AddHandler g.CellFormatting, AddressOf HucreBicimle
            AddHandler g.RowPostPaint, AddressOf GostergeCiz
            AddHandler g.DataError, Sub(s, e) e.ThrowException = False
            ' Raised after the grid has finished with the click, since a handler may close and dispose the form.
            AddHandler g.DoubleClick, Sub(s, e) g.BeginInvoke(New Action(Sub()
                                                                            CiftTiklandi(e)
                                                                            If Not GridControl.IsDisposed Then GridControl.CiftTiklandi(e)
                                                                        End Sub))
            AddHandler g.MouseUp, Sub(s, e)
                                      If e.Button <> MouseButtons.Right Then Return
                                      Dim p = GridControl.PointToClient(g.PointToScreen(e.Location))
                                      Dim hi = CalcHitInfo(p)
                                      If hi.RowHandle >= 0 Then
                                          If hi.Column IsNot Nothing Then FocusedColumn = hi.Column
                                          FocusedRowHandle = hi.RowHandle
                                      End If
                                      RaiseEvent PopupMenuShowing(Me, New PopupMenuShowingEventArgs(hi, p))
                                  End Sub
            AddHandler g.ColumnWidthChanged, Sub() GridControl.Alt.Invalidate()
            AddHandler g.Scroll, Sub()
                                     GridControl.Alt.Invalidate()
                                     If _ed IsNot Nothing Then EditorKapat(True)
                                 End Sub
            AddHandler g.ColumnDisplayIndexChanged, Sub(s, e)
                                                        If _senk Then Return
                                                        For Each k As DataGridViewColumn In g.Columns
                                                            Dim c = TryCast(k.Tag, GridColumn)
                                                            If c IsNot Nothing Then c.VisibleIndexAta(k.DisplayIndex)
                                                        Next
                                                    End Sub
        End Sub

        Private Sub KutuTiklandi(h As Integer, k As Integer)
            Dim g = Izgara
            If h < 0 OrElse k < 0 Then Return
            Dim c = TryCast(g.Columns(k).Tag, GridColumn)
            If c Is Nothing Then
                If Not KutuSecim Then Return
                Dim r = GetRow(h)
                If Not _secili.Remove(r) Then _secili.Add(r)
                g.InvalidateRow(h)
            ElseIf TypeOf c.Editor Is RepositoryItemCheckEdit AndAlso Duzenlenir(c) Then
                Dim ri = CType(c.Editor, RepositoryItemCheckEdit)
                SetRowCellValue(h, c, If(CheckEdit.ToBool(GetRowCellValue(h, c)), ri.ValueUnchecked, ri.ValueChecked))
            End If
        End Sub

        Private Sub HucreBicimle(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.RowIndex >= DataRowCount Then Return
            Dim g = Izgara
            Dim c = TryCast(g.Columns(e.ColumnIndex).Tag, GridColumn)
            If c Is Nothing Then
                e.Value = _secili.Contains(GetRow(e.RowIndex))
                e.FormattingApplied = True
                Return
            End If
            If TypeOf c.Editor Is RepositoryItemCheckEdit Then
                e.Value = CheckEdit.ToBool(GetRowCellValue(e.RowIndex, c))
            Else
                e.Value = GetRowCellDisplayText(e.RowIndex, c)
            End If
            e.FormattingApplied = True
            If OptionsView.EnableAppearanceOddRow AndAlso e.RowIndex Mod 2 = 1 AndAlso Not Appearance.OddRow.BackColor.IsEmpty Then e.CellStyle.BackColor = Appearance.OddRow.BackColor
            Dim a As New RowStyleEventArgs(e.RowIndex)
            RaiseEvent RowStyle(Me, a)
            If Not a.Appearance.BackColor.IsEmpty Then e.CellStyle.BackColor = a.Appearance.BackColor
            If Not a.Appearance.ForeColor.IsEmpty Then e.CellStyle.ForeColor = a.Appearance.ForeColor
            If a.Appearance.Font IsNot Nothing Then e.CellStyle.Font = a.Appearance.Font
        End Sub

        Private Sub GostergeCiz(sender As Object, e As DataGridViewRowPostPaintEventArgs)
            Dim g = Izgara
            If Not g.RowHeadersVisible Then Return
            Dim r As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, g.RowHeadersWidth, e.RowBounds.Height)
            Dim a As New RowIndicatorCustomDrawEventArgs(e.RowIndex, e.Graphics, r)
            RaiseEvent CustomDrawRowIndicator(Me, a)
            If a.Handled OrElse a.Info.DisplayText = "" Then Return
            Dim hiza = a.Appearance.TextOptions.HAlignment
            Dim f = TextFormatFlags.VerticalCenter Or If(hiza = HorzAlignment.Far, TextFormatFlags.Right, If(hiza = HorzAlignment.Near, TextFormatFlags.Left, TextFormatFlags.HorizontalCenter))
            r.Inflate(-3, 0)
            TextRenderer.DrawText(e.Graphics, a.Info.DisplayText, If(a.Appearance.Font, g.Font), r, If(a.Appearance.ForeColor.IsEmpty, g.RowHeadersDefaultCellStyle.ForeColor, a.Appearance.ForeColor), f)
        End Sub

        ' What lies under a point of the grid control: a cell, a row's indicator, a column header or the empty area.
        Public Function CalcHitInfo(pt As Point) As GridHitInfo
            Dim hi As New GridHitInfo
            Dim g = Izgara
            If g Is Nothing Then Return hi
            Dim p = g.PointToClient(GridControl.PointToScreen(pt))
            If GridControl.Alt.Visible AndAlso GridControl.Alt.Bounds.Contains(pt) Then hi.HitTest = GridHitTest.Footer : Return hi
            Dim ht = g.HitTest(p.X, p.Y)
            If ht.ColumnIndex >= 0 Then hi.Column = TryCast(g.Columns(ht.ColumnIndex).Tag, GridColumn)
            Select Case ht.Type
                Case DataGridViewHitTestType.Cell
                    hi.HitTest = GridHitTest.RowCell : hi.RowHandle = ht.RowIndex
                Case DataGridViewHitTestType.RowHeader
                    hi.HitTest = GridHitTest.RowIndicator : hi.RowHandle = ht.RowIndex
                Case DataGridViewHitTestType.ColumnHeader
                    hi.HitTest = GridHitTest.Column
                Case DataGridViewHitTestType.TopLeftHeader
                    hi.HitTest = GridHitTest.ColumnPanel
                Case Else
                    hi.HitTest = If(g.ClientRectangle.Contains(p), GridHitTest.EmptyArea, GridHitTest.None)
            End Select
            Return hi
        End Function

        ' The footer: each column's summaries under the column.
        Friend Sub AltCiz(gr As Graphics)
            Dim g = Izgara
            For Each k As DataGridViewColumn In g.Columns
                Dim c = TryCast(k.Tag, GridColumn)
                If c Is Nothing OrElse c.Summary.Count = 0 Then Continue For
                Dim r = g.GetColumnDisplayRectangle(k.Index, False)
                If r.Width <= 0 Then Continue For
                Dim metin = String.Join(" ", c.Summary.Select(Function(s) OzetMetni(s, c)))
                TextRenderer.DrawText(gr, metin, g.Font, New Rectangle(r.Left, 0, r.Width - 2, GridControl.Alt.Height), g.ForeColor, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            Next
        End Sub

        Private Function OzetMetni(s As GridSummaryItem, c As GridColumn) As String
            Dim alan = If(s.FieldName = "", c.FieldName, s.FieldName)
            Dim sayilar As New List(Of Decimal)
            For h = 0 To DataRowCount - 1
                Dim v = GetRowCellValue(h, alan)
                ' Only numeric values enter Sum, Min, Max and Average here, and an empty set gives
                ' 0. DevExpress also takes Min and Max of dates and other comparable values.
                If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso IsNumeric(v) Then sayilar.Add(CDec(v))
            Next
            Dim deger As Object
            Select Case s.SummaryType
                Case DevExpress.Data.SummaryItemType.Count : deger = DataRowCount
                Case DevExpress.Data.SummaryItemType.Sum : deger = sayilar.Sum()
                Case DevExpress.Data.SummaryItemType.Min : deger = If(sayilar.Count = 0, 0D, sayilar.Min())
                Case DevExpress.Data.SummaryItemType.Max : deger = If(sayilar.Count = 0, 0D, sayilar.Max())
                Case DevExpress.Data.SummaryItemType.Average : deger = If(sayilar.Count = 0, 0D, sayilar.Average())
                Case Else : Return ""
            End Select
            Return If(s.DisplayFormat = "", deger.ToString(), String.Format(s.DisplayFormat, deger))
        End Function

        Public Sub BestFitColumns()
            Dim g = Izgara
            If g Is Nothing OrElse Not g.IsHandleCreated Then Return
            If g.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill Then Return
            g.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        End Sub

        ' The column chooser: ticks show and hide the columns allowed in it.
        Public Sub ShowCustomization()
            Dim frm As New Form With {.Text = "Kolonlar", .FormBorderStyle = FormBorderStyle.SizableToolWindow, .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual}
            frm.Bounds = If(CustomizationFormBounds.Width > 0, CustomizationFormBounds, New Rectangle(Cursor.Position, New Size(250, 400)))
            Dim liste As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
            Dim kolonlar = Columns.Where(Function(c) c.OptionsColumn.ShowInCustomizationForm).ToList()
            For Each c In kolonlar
                liste.Items.Add(c.GetCaption(), c.Visible)
            Next
            AddHandler liste.ItemCheck, Sub(s, e) kolonlar(e.Index).Visible = e.NewValue = CheckState.Checked
            frm.Controls.Add(liste)
            frm.Show(If(GridControl IsNot Nothing, GridControl.FindForm(), Nothing))
        End Sub

        ''' <summary>
        ''' This stub writes only each column's name, field, visibility, position and width, in its
        ''' own small XML. DevExpress layout files also hold sorting, filtering, grouping and view
        ''' options in a different schema, so neither can read the other's files.
        ''' </summary>
        Public Sub SaveLayoutToXml(xmlFile As String)
            Dim x As New XElement("GridLayout", From c In Columns Select New XElement("Column", New XAttribute("Name", c.Name), New XAttribute("FieldName", c.FieldName),
                New XAttribute("Visible", c.Visible), New XAttribute("VisibleIndex", c.VisibleIndex), New XAttribute("Width", c.Width)))
            x.Save(xmlFile)
        End Sub

        Public Sub RestoreLayoutFromXml(xmlFile As String)
            For Each k In XElement.Load(xmlFile).Elements("Column")
                Dim c = If(Columns.ColumnByName(CStr(k.Attribute("Name"))), Columns.ColumnByFieldName(CStr(k.Attribute("FieldName"))))
                If c Is Nothing Then Continue For
                c.Width = CInt(k.Attribute("Width"))
                c.VisibleIndex = If(CBool(k.Attribute("Visible")), CInt(k.Attribute("VisibleIndex")), -1)
            Next
        End Sub
#End Region
    End Class
End Namespace
