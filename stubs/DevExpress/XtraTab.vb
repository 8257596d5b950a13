' Stands in for DevExpress WinForms (DevExpress.XtraTab): a TabControl whose pages can be hidden with PageVisible.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils

Namespace DevExpress.XtraTab
    Public Enum TabHeaderLocation
        Top = 0
        Left = 1
        Right = 2
        Bottom = 3
    End Enum

    Partial Public Class XtraTabPage
        Inherits TabPage
        Friend Owner As XtraTabControl
        Private _visible As Boolean = True
        Public ReadOnly Property ImageOptions As New XtraEditors.ImageOptions
        Public Property PageVisible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                If _visible = v Then Return
                _visible = v
                If Owner IsNot Nothing Then Owner.SyncPages()
            End Set
        End Property
    End Class

    Partial Public Class XtraTabPageCollection
        Inherits Collection(Of XtraTabPage)
        Private ReadOnly _owner As XtraTabControl
        Public Sub New(owner As XtraTabControl)
            _owner = owner
        End Sub
        Public Sub AddRange(pages As XtraTabPage())
            For Each p In pages
                Add(p)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As XtraTabPage)
            item.Owner = _owner
            MyBase.InsertItem(index, item)
            _owner.SyncPages()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            _owner.SyncPages()
        End Sub
    End Class

    Partial Public Class XtraTabControl
        Inherits TabControl
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public Event SelectedPageChanged As EventHandler
        Private _header As DefaultBoolean = DefaultBoolean.Default, _loc As TabHeaderLocation
        Public Shadows ReadOnly Property Appearance As New AppearanceObject
        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
        Public Sub New()
            TabPages = New XtraTabPageCollection(Me)
        End Sub
        ' Shows the pages whose PageVisible is set, in their order.
        Friend Sub SyncPages()
            Dim sel = SelectedTab
            SuspendLayout()
            MyBase.TabPages.Clear()
            For Each p In TabPages
                If p.PageVisible Then MyBase.TabPages.Add(p)
            Next
            If sel IsNot Nothing AndAlso MyBase.TabPages.Contains(sel) Then SelectedTab = sel
            ResumeLayout()
        End Sub
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(v As XtraTabPage)
                If v IsNot Nothing AndAlso MyBase.TabPages.Contains(v) Then SelectedTab = v
            End Set
        End Property
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedPageChanged(Me, e)
        End Sub
        Public Property ShowTabHeader As DefaultBoolean
            Get
                Return _header
            End Get
            Set(v As DefaultBoolean)
                _header = v
                ' Only False changes the look here, so setting True or Default after False leaves
                ' the headers hidden, whereas DevExpress shows them again.
                If v = DefaultBoolean.False Then
                    MyBase.Appearance = TabAppearance.FlatButtons
                    ItemSize = New Size(0, 1)
                    SizeMode = TabSizeMode.Fixed
                End If
            End Set
        End Property
        Public Property HeaderLocation As TabHeaderLocation
            Get
                Return _loc
            End Get
            Set(v As TabHeaderLocation)
                _loc = v
                Alignment = CType(v, TabAlignment)
            End Set
        End Property
    End Class
End Namespace
