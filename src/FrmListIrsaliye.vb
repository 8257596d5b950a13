' Declares part of a DevExpress form class, holding grid column fields and per-form state. Its
' connection, messages, layout store and the two Controls objects are built in field initializers
' from values on Islemler, so Islemler must be populated before the form is constructed.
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

    ''' <summary>
    ''' WithEvents lets other parts of this partial class attach handlers to these columns with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents colIRSHARDOVTUR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARTAR As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARIPTALFLAG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARAMBALAJ As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colIRSHARAMBALAJMIK As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' Each form instance gets its own SqlConnection, built from the connection string of
    ''' Islemler.Command's connection rather than sharing that connection object.
    ''' </summary>
    Private Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    Private Msg As New Messages(Islemler.ApplicationName)
    ''' <summary>
    ''' Saved layouts are looked up by Islemler.LayoutPath together with Islemler.KulKod.
    ''' </summary>
    Private Lay As New SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
    ''' <summary>
    ''' In dialog mode the chosen notes are added here for the caller.
    ''' </summary>
    Public IResult As New List(Of Result)
    ''' <summary>
    ''' Stays False unless set.
    ''' </summary>
    Private FormDialog As Boolean

    Private Flag As Gc
    Private FaturalastirmaTipi As Integer
    ''' <summary>
    ''' Both controls are built from the current user's codes and share Islemler.Command.
    ''' </summary>
    Private Yetki As New ObredexCommon.Obredex.Yetki.Controls(Islemler.KulInfo.KULYETKIKOD, Islemler.Command)
    Private Kisit As New ObredexCommon.Obredex.Kisit.Controls(Islemler.KulInfo.KULKISITKOD, Islemler.Command)

End Class
