' Declares part of a DevExpress XtraForm class with a component container and two fields typed
' from MdlFisTip.
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Yetki
Imports ObredexCommon.Obredex.Data.Eta.Models
Imports ObredexStokForms.Stok.Detay
Imports DevExpress.XtraEditors
Imports ObredexCommon.Obredex.Base

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Dim at class level makes both fields private, visible to every part of this partial class.
    ''' </summary>
    Dim TipGenel As MdlFisTip.IrsaliyeGenel
    Dim TipFis As MdlFisTip.Irsaliye

End Class
