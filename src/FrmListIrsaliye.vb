Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports ObredexCommon
Imports ObredexCommon.Obredex.Bases
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon.Obredex.Views

Imports ObredexComponents
Imports ObredexForms
Imports ObredexCariForms
Imports ObredexFaturaForms
Imports ObredexStokForms

Imports System.Data.SqlClient
Imports DevExpress.Utils.MVVM
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmListIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents colIRSHARDOVTUR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARTAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARIPTALFLAG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARAMBALAJ As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARAMBALAJMIK As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' This connection is Nothing until assigned. SqlConnection is IDisposable, so while it is open
    ''' it holds a connection that must be closed or disposed to be released.
    ''' </summary>
    Private Baglan As SqlConnection
    Private Msg As Messages
    Private Lay As SaveRestore
    ''' <summary>
    ''' This list is Public and starts as Nothing, so readers must check for Nothing before use.
    ''' Code outside the form can also replace the list outright.
    ''' </summary>
    Public IResult As List(Of Result)
    ''' <summary>
    ''' This flag starts as False until code sets it.
    ''' </summary>
    Private FormDialog As Boolean

    Private Flag As Gc
    ''' <summary>
    ''' This starts at 0, so any code that reads it before assignment treats 0 as the chosen value.
    ''' </summary>
    Private FaturalastirmaTipi As Integer
    Private Yetki As ObredexCommon.Obredex.Yetki.Controls
    Private Kisit As ObredexCommon.Obredex.Kisit.Controls

End Class
