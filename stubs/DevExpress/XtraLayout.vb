' Stands in for DevExpress WinForms (DevExpress.XtraLayout): layout items the designers keep (their controls sit in their own containers).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils

Namespace DevExpress.XtraLayout
    Partial Public Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property TextVisible As Boolean = True
        Public Property TextSize As Size
        Public Property Size As Size
        Public Property Location As Point
        Public Property Padding As Utils.Padding
        Public Property AllowHotTrack As Boolean = True
        ''' <summary>
        ''' Both init methods are empty in this stub, so nothing is deferred between them, unlike
        ''' DevExpress, where layout items hold back updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Partial Public Class LayoutControlItem
        Inherits BaseLayoutItem
        Public Property Control As Control
    End Class

    Partial Public Class EmptySpaceItem
        Inherits BaseLayoutItem
    End Class

    Partial Public Class LayoutControlGroup
        Inherits BaseLayoutItem
        Public ReadOnly Property Items As New List(Of BaseLayoutItem)
        Public Property GroupStyle As GroupStyle
        Public Property GroupBordersVisible As Boolean = True
        Public Property EnableIndentsWithoutBorders As DefaultBoolean
    End Class
End Namespace

Namespace DevExpress.XtraLayout.Utils
    Public Structure Padding
        Public Left, Right, Top, Bottom As Integer
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer)
            Me.Left = left : Me.Right = right : Me.Top = top : Me.Bottom = bottom
        End Sub
    End Structure
End Namespace
