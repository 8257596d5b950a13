' Stands in for DevExpress WinForms (DevExpress.XtraBars): bars and menus as Windows Forms tool strips, dock panels.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils

Namespace DevExpress.XtraBars
    Public Enum BarItemVisibility
        Always = 0
        Never = 1
        OnlyInCustomizing = 2
        OnlyInRuntime = 3
    End Enum
    Public Enum BarItemPaintStyle
        Standard = 0
        Caption = 1
        CaptionInMenu = 2
        CaptionGlyph = 3
    End Enum
    <Flags> Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        Width = 2
        PaintStyle = 4
    End Enum
    Public Enum BarItemCaptionAlignment
        [Default] = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
    End Enum
    Public Enum BarDockStyle
        None = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
        Standalone = 5
    End Enum

    Partial Public Class BarShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
    End Class

    Partial Public Class BarItemImageOptions
        Public Property Image As Image
        Public Property LargeImage As Image
        Public Property ImageIndex As Integer = -1
    End Class

    Partial Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As LinkPersistInfo
        Public Sub New(item As BarItem, link As LinkPersistInfo)
            Me.Item = item : Me.Link = link
        End Sub
    End Class
    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    ' A command; every tool strip item made for it follows its Caption, Enabled and Visibility.
    Partial Public Class BarItem
        Inherits Component
        Public Event ItemClick As ItemClickEventHandler
        Private _caption As String = "", _enabled As Boolean = True, _vis As BarItemVisibility
        Protected ReadOnly Shown As New List(Of ToolStripItem)
        Public Property Name As String = ""
        Public Property Id As Integer
        Public Property Manager As BarManager
        Public Property Tag As Object
        Public Property VisibleInSearchMenu As Boolean = True
        Public Property ItemShortcut As BarShortcut
        Public ReadOnly Property ImageOptions As New BarItemImageOptions
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(v As String)
                _caption = v : Refresh()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(v As Boolean)
                _enabled = v : Refresh()
            End Set
        End Property
        Public Property Visibility As BarItemVisibility
            Get
                Return _vis
            End Get
            Set(v As BarItemVisibility)
                _vis = v : Refresh()
            End Set
        End Property
        Public ReadOnly Property IsVisible As Boolean
            Get
                Return _vis = BarItemVisibility.Always OrElse _vis = BarItemVisibility.OnlyInRuntime
            End Get
        End Property
        Public Sub PerformClick()
            If Not _enabled OrElse Not IsVisible Then Return
            Dim e As New ItemClickEventArgs(Me, Nothing)
            RaiseEvent ItemClick(Me, e)
            If Manager IsNot Nothing Then Manager.RaiseItemClick(Me, e)
        End Sub
        Protected Overridable Sub Refresh()
            For Each t In Shown
                t.Text = _caption : t.Enabled = _enabled : t.Visible = IsVisible
            Next
        End Sub
        ' The tool strip item that shows this command in a bar (inMenu False) or in a menu.
        Public Overridable Function CreateStripItem(link As LinkPersistInfo, inMenu As Boolean) As ToolStripItem
            Dim t As ToolStripItem
            If inMenu Then
                t = New ToolStripMenuItem
            Else
                t = New ToolStripButton
            End If
            t.Text = _caption
            t.Image = ImageOptions.Image
            ' A bar shows every item's caption beside its image.
            If Not inMenu AndAlso t.Image IsNot Nothing Then
                t.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                t.ToolTipText = _caption
            End If
            If ItemShortcut IsNot Nothing AndAlso TypeOf t Is ToolStripMenuItem Then CType(t, ToolStripMenuItem).ShortcutKeyDisplayString = New KeysConverter().ConvertToString(ItemShortcut.Key)
            AddHandler t.Click, Sub()
                                    Dim e As New ItemClickEventArgs(Me, link)
                                    RaiseEvent ItemClick(Me, e)
                                    If Manager IsNot Nothing Then Manager.RaiseItemClick(Me, e)
                                End Sub
            t.Enabled = _enabled : t.Visible = IsVisible
            Shown.Add(t)
            Return t
        End Function
    End Class

    Partial Public Class BarButtonItem
        Inherits BarItem
    End Class

    Partial Public Class BarLargeButtonItem
        Inherits BarButtonItem
        Public Property CaptionAlignment As BarItemCaptionAlignment
    End Class

    Partial Public Class BarHeaderItem
        Inherits BarItem
        Public Overrides Function CreateStripItem(link As LinkPersistInfo, inMenu As Boolean) As ToolStripItem
            Dim t As New ToolStripLabel(Caption) With {.Font = New Font(Control.DefaultFont, FontStyle.Bold), .BackColor = SystemColors.ControlLight, .Visible = IsVisible}
            Shown.Add(t)
            Return t
        End Function
    End Class

    ' A drop-down holding its own links.
    Partial Public Class BarSubItem
        Inherits BarItem
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public Sub AddItem(item As BarItem)
            LinksPersistInfo.Add(New LinkPersistInfo(item))
        End Sub
        Public Overrides Function CreateStripItem(link As LinkPersistInfo, inMenu As Boolean) As ToolStripItem
            Dim t As ToolStripDropDownItem
            If inMenu Then
                t = New ToolStripMenuItem(Caption, ImageOptions.Image)
            Else
                t = New ToolStripDropDownButton(Caption, ImageOptions.Image) With {.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText}
            End If
            t.DropDownItems.AddRange(LinksPersistInfo.CreateStripItems(True).ToArray())
            t.Enabled = Enabled : t.Visible = IsVisible
            Shown.Add(t)
            Return t
        End Function
    End Class

    Partial Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        Public Property BeginGroup As Boolean
        Public Property PaintStyle As BarItemPaintStyle
        Public Sub New()
        End Sub
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item : Me.BeginGroup = beginGroup
        End Sub
        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item : Me.PaintStyle = paintStyle
        End Sub
        ''' <summary>
        ''' Only item and paintStyle are kept. Caption, visible, beginGroup and width are dropped,
        ''' so a link made this way never starts a group and never overrides the item's caption. In
        ''' DevExpress these arguments take effect as userDefines marks them.
        ''' </summary>
        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, caption As String, visible As Boolean, beginGroup As Boolean,
                       mostRecentlyUsed As Boolean, width As Integer, keyTip As String, paintStyle As BarItemPaintStyle)
            Me.Item = item : Me.PaintStyle = paintStyle
        End Sub
    End Class

    Partial Public Class LinksInfo
        Inherits List(Of LinkPersistInfo)
        Public Function CreateStripItems(inMenu As Boolean) As List(Of ToolStripItem)
            Dim l As New List(Of ToolStripItem)
            For Each li In Me
                If li.Item Is Nothing Then Continue For
                If li.BeginGroup AndAlso l.Count > 0 Then l.Add(New ToolStripSeparator)
                l.Add(li.Item.CreateStripItem(li, inMenu))
            Next
            Return l
        End Function
    End Class

    Partial Public Class OptionsBar
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawBorder As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
        Public Property RotateWhenVertical As Boolean = True
    End Class

    ' A tool bar: a ToolStrip put into the BarDockControl of its dock side (or its StandaloneBarDockControl).
    Partial Public Class Bar
        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public Property DockRow As Integer
        Public Property DockCol As Integer
        Public Property FloatLocation As Point
        Public Property HideWhenMerging As DefaultBoolean
        Public Property StandaloneBarDockControl As StandaloneBarDockControl
        Public Property Manager As BarManager
        Public ReadOnly Property OptionsBar As New OptionsBar
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public ReadOnly Property Strip As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = Windows.Forms.DockStyle.Fill, .RenderMode = ToolStripRenderMode.System}
        Private _visible As Boolean = True
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v : Strip.Visible = v
                FitHost()
            End Set
        End Property
        ' The dock area holding this bar is as high as its shown bars.
        Friend Sub FitHost()
            Dim host = Strip.Parent
            If host Is Nothing OrElse Not (host.Dock = Windows.Forms.DockStyle.Top OrElse host.Dock = Windows.Forms.DockStyle.Bottom) Then Return
            Dim h = 0
            For Each c As Control In host.Controls
                Dim b = TryCast(c.Tag, Bar)
                If b Is Nothing OrElse b.Visible Then h += c.Height
            Next
            host.Height = h
        End Sub
        Public Sub AddItem(item As BarItem)
            LinksPersistInfo.Add(New LinkPersistInfo(item))
            If Manager IsNot Nothing AndAlso Manager.Built Then Build()
        End Sub
        Friend Sub Build()
            Strip.Tag = Me
            Strip.Items.Clear()
            Strip.Items.AddRange(LinksPersistInfo.CreateStripItems(False).ToArray())
            Strip.LayoutStyle = If(OptionsBar.MultiLine, ToolStripLayoutStyle.Flow, ToolStripLayoutStyle.HorizontalStackWithOverflow)
        End Sub
    End Class

    ' Places its bars in the form and runs the items' ItemShortcut keys.
    Partial Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Public Event ItemClick As ItemClickEventHandler
        Public ReadOnly Property Bars As New BarsCollection(Me)
        Public ReadOnly Property Items As New BarItemsCollection(Me)
        Public ReadOnly Property DockControls As New List(Of Control)
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer
        Public Property DockManager As Docking.DockManager
        Friend Built As Boolean
        Private _form As Control
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(v As Control)
                _form = v
                Dim f = TryCast(v, Form)
                If f IsNot Nothing Then
                    f.KeyPreview = True
                    AddHandler f.KeyDown, AddressOf FormKeyDown
                End If
            End Set
        End Property
        Friend Sub RaiseItemClick(item As BarItem, e As ItemClickEventArgs)
            RaiseEvent ItemClick(item, e)
        End Sub
        Private Sub FormKeyDown(sender As Object, e As KeyEventArgs)
            For Each it In Items
                If it.ItemShortcut IsNot Nothing AndAlso it.ItemShortcut.Key = e.KeyData AndAlso it.Enabled AndAlso it.IsVisible Then
                    e.Handled = True : e.SuppressKeyPress = True
                    it.PerformClick()
                    Return
                End If
            Next
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Dim menu = CustomizeMenu()
            For Each b In Bars
                b.Build()
                b.Strip.ContextMenuStrip = menu
                Dim host As Control = b.StandaloneBarDockControl
                If host Is Nothing OrElse b.DockStyle <> BarDockStyle.Standalone Then
                    ' DockRow, DockCol and FloatLocation are ignored. A bar with DockStyle None
                    ' goes into the top dock area here, while DevExpress floats it at
                    ' FloatLocation.
                    Dim side = If(b.DockStyle = BarDockStyle.Bottom, Windows.Forms.DockStyle.Bottom, If(b.DockStyle = BarDockStyle.Left, Windows.Forms.DockStyle.Left,
                               If(b.DockStyle = BarDockStyle.Right, Windows.Forms.DockStyle.Right, Windows.Forms.DockStyle.Top)))
                    host = DockControls.FirstOrDefault(Function(c) TypeOf c Is BarDockControl AndAlso Not TypeOf c Is StandaloneBarDockControl AndAlso c.Dock = side)
                End If
                If host IsNot Nothing Then
                    b.Strip.Dock = Windows.Forms.DockStyle.Top
                    host.Controls.Add(b.Strip)
                    b.Strip.BringToFront()
                    b.FitHost()
                End If
            Next
            Built = True
        End Sub
        ' The right-click menu of a bar: every bar and dock panel, checked when shown; a click shows or hides it.
        Private Function CustomizeMenu() As ContextMenuStrip
            Dim m As New ContextMenuStrip
            AddHandler m.Opening, Sub()
                                      m.Items.Clear()
                                      For Each b In Bars
                                          Dim bb = b
                                          Dim it As New ToolStripMenuItem(If(b.Text <> "", b.Text, b.BarName)) With {.Checked = b.Visible}
                                          AddHandler it.Click, Sub() bb.Visible = Not bb.Visible
                                          m.Items.Add(it)
                                      Next
                                      If DockManager IsNot Nothing Then
                                          For Each p In DockManager.HiddenPanels
                                              Dim pp = p
                                              Dim it As New ToolStripMenuItem(p.Text) With {.Checked = p.Visibility <> Docking.DockVisibility.Hidden}
                                              AddHandler it.Click, Sub() pp.Visibility = If(pp.Visibility = Docking.DockVisibility.Hidden, Docking.DockVisibility.Visible, Docking.DockVisibility.Hidden)
                                              m.Items.Add(it)
                                          Next
                                      End If
                                  End Sub
            Return m
        End Function
    End Class

    Partial Public Class BarsCollection
        Inherits List(Of Bar)
        Private ReadOnly _m As BarManager
        Public Sub New(m As BarManager)
            _m = m
        End Sub
        ''' <summary>
        ''' Only this AddRange sets Manager, and BarItemsCollection.AddRange does the same for
        ''' items. A bar or item added with Add keeps no manager here, so it never reaches the
        ''' manager's ItemClick or Built rebuild. In DevExpress the collections attach the manager
        ''' on every add.
        ''' </summary>
        Public Shadows Sub AddRange(bars As Bar())
            For Each b In bars
                b.Manager = _m
                Add(b)
            Next
        End Sub
    End Class

    Partial Public Class BarItemsCollection
        Inherits List(Of BarItem)
        Private ReadOnly _m As BarManager
        Public Sub New(m As BarManager)
            _m = m
        End Sub
        Public Shadows Sub AddRange(items As BarItem())
            For Each i In items
                i.Manager = _m
                Add(i)
            Next
        End Sub
    End Class

    ' The strip area on one side of the form; its height follows the bars in it (none: 0).
    Partial Public Class BarDockControl
        Inherits Panel
        Public Property Manager As BarManager
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If Controls.Count = 0 AndAlso Not TypeOf Me Is StandaloneBarDockControl Then Size = New Size(0, 0)
        End Sub
    End Class

    Partial Public Class StandaloneBarDockControl
        Inherits BarDockControl
    End Class

    ' A context menu of its links, opened at a screen point.
    Partial Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize
        Public Event BeforePopup As CancelEventHandler
        Public Event CloseUp As EventHandler
        Public Property Name As String = ""
        Public Property Manager As BarManager
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Sub AddItem(item As BarItem)
            LinksPersistInfo.Add(New LinkPersistInfo(item))
        End Sub
        Public Sub ShowPopup(p As Point)
            Dim c As New CancelEventArgs
            RaiseEvent BeforePopup(Me, c)
            If c.Cancel Then Return
            Dim m As New ContextMenuStrip
            m.Items.AddRange(LinksPersistInfo.CreateStripItems(True).ToArray())
            AddHandler m.Closed, Sub() RaiseEvent CloseUp(Me, EventArgs.Empty)
            m.Show(p)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars.Docking
    Public Enum DockingStyle
        Float = 0
        Top = 1
        Bottom = 2
        Left = 3
        Right = 4
        Fill = 5
    End Enum
    Public Enum DockVisibility
        Visible = 0
        Hidden = 1
        AutoHide = 2
    End Enum

    Partial Public Class DockManager
        Inherits Component
        Implements ISupportInitialize
        Public Property Form As Control
        Public Property MenuManager As Object
        Public ReadOnly Property TopZIndexControls As New List(Of String)
        ''' <summary>
        ''' Every panel, shown or hidden, is kept in this one list, and EndInit places only these
        ''' panels in the form. In DevExpress HiddenPanels holds only the panels whose Visibility is
        ''' Hidden.
        ''' </summary>
        Public ReadOnly Property HiddenPanels As New List(Of DockPanel)
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        ' Puts the panels into the form, inside the controls named in TopZIndexControls (the bars).
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If Form Is Nothing Then Return
            For Each p In HiddenPanels
                If p.Parent Is Nothing Then Form.Controls.Add(p)
                Form.Controls.SetChildIndex(p, Form.Controls.Count - 1)
            Next
            Dim tops = Form.Controls.Cast(Of Control)().Where(Function(c) TopZIndexControls.Contains(c.GetType().FullName) OrElse TopZIndexControls.Contains(c.GetType().BaseType.FullName)).ToList()
            For Each c In tops
                Form.Controls.SetChildIndex(c, Form.Controls.Count - 1)
            Next
        End Sub
    End Class

    ' A panel docked to a side of the form with its caption on top; Visibility hides and shows it.
    Partial Public Class DockPanel
        Inherits Panel
        Private ReadOnly _caption As New Label With {.Dock = Windows.Forms.DockStyle.Top, .Height = 20, .BackColor = SystemColors.ActiveCaption, .ForeColor = SystemColors.ActiveCaptionText, .TextAlign = ContentAlignment.MiddleLeft}
        Private _vis As DockVisibility
        Public Property ID As Guid
        Public Property OriginalSize As Size
        Public Property SavedDock As DockingStyle
        Public Property SavedIndex As Integer
        Public Sub New()
            Dim close As New Label With {.Text = "x", .Dock = Windows.Forms.DockStyle.Right, .Width = 18, .TextAlign = ContentAlignment.MiddleCenter, .Cursor = Cursors.Hand}
            AddHandler close.Click, Sub() Hide()
            _caption.Controls.Add(close)
            Controls.Add(_caption)
        End Sub
        Public Overrides Property Text As String
            Get
                Return _caption.Text
            End Get
            Set(v As String)
                _caption.Text = v
            End Set
        End Property
        Public Shadows Property Dock As DockingStyle
            Get
                Select Case MyBase.Dock
                    Case Windows.Forms.DockStyle.Top : Return DockingStyle.Top
                    Case Windows.Forms.DockStyle.Bottom : Return DockingStyle.Bottom
                    Case Windows.Forms.DockStyle.Left : Return DockingStyle.Left
                    Case Windows.Forms.DockStyle.Right : Return DockingStyle.Right
                    Case Windows.Forms.DockStyle.Fill : Return DockingStyle.Fill
                    Case Else : Return DockingStyle.Float
                End Select
            End Get
            Set(v As DockingStyle)
                Select Case v
                    Case DockingStyle.Top : MyBase.Dock = Windows.Forms.DockStyle.Top
                    Case DockingStyle.Bottom : MyBase.Dock = Windows.Forms.DockStyle.Bottom
                    Case DockingStyle.Left : MyBase.Dock = Windows.Forms.DockStyle.Left
                    Case DockingStyle.Right : MyBase.Dock = Windows.Forms.DockStyle.Right
                    Case DockingStyle.Fill : MyBase.Dock = Windows.Forms.DockStyle.Fill
                    Case Else : MyBase.Dock = Windows.Forms.DockStyle.None
                End Select
            End Set
        End Property
        Public Property Visibility As DockVisibility
            Get
                Return _vis
            End Get
            Set(v As DockVisibility)
                _vis = v
                ' AutoHide simply shows the panel in full here. In DevExpress it collapses the
                ' panel to a tab at the form's edge.
                MyBase.Visible = v <> DockVisibility.Hidden
            End Set
        End Property
        Public Shadows Sub Show()
            Visibility = DockVisibility.Visible
        End Sub
        Public Shadows Sub Hide()
            Visibility = DockVisibility.Hidden
        End Sub
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If e.Control IsNot _caption Then _caption.SendToBack()
        End Sub
    End Class

    Partial Public Class ControlContainer
        Inherits Panel
        Public Sub New()
            Dock = Windows.Forms.DockStyle.Fill
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraBars.Docking2010
    Public Enum ButtonStyle
        PushButton = 0
        CheckButton = 1
    End Enum

    Partial Public Class BaseButtonEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As XtraEditors.ButtonPanel.IBaseButton
        Public Sub New(button As XtraEditors.ButtonPanel.IBaseButton)
            Me.Button = button
        End Sub
    End Class
    Public Delegate Sub BaseButtonClickEventHandler(sender As Object, e As BaseButtonEventArgs)
End Namespace
