Imports System.Data
Imports System.Data.SqlClient

Namespace Obredex.Params
    ''' <summary>
    ''' The company's parameters (PARAMETRE: PRMGRUP, PRMADI, PRMDEGER), loaded by the start:
    ''' each row sets the field of the same name in the group Depo or Irsaliye.
    ''' </summary>
    Public Class ParamList
        ''' <summary>
        ''' Depo and Irsaliye are shared, so every caller sees the values from the last Yukle. Yukle
        ''' replaces both instances instead of changing them, so a reference kept from before a
        ''' reload still holds the old values.
        ''' </summary>
        Public Shared Depo As New DepoParametre
        Public Shared Irsaliye As New IrsaliyeParametre

        Public Class DepoParametre
            Public KAnaDepoKodu As String = ""
            ''' <summary>
            ''' This default of 1 holds only when no PARAMETRE row names the field. A row with an
            ''' empty PRMDEGER sets it to 0 instead (see the SetValue step).
            ''' </summary>
            Public KAnaDepoKoduBosOlabilir As Integer = 1
        End Class

        Public Class IrsaliyeParametre
            Public KDefaultAlisCari As String = ""
            Public KDefaultSatisCari As String = ""
            Public KFisOzelKodOnDegerOzelKod1 As String = ""
            Public KFisOzelKodOnDegerOzelKod2 As String = ""
            Public KFisOzelKodOnDegerOzelKod3 As String = ""
            Public GFisOzelKodZorunlu1 As Integer
            Public GFisOzelKodZorunlu2 As Integer
            Public GFisOzelKodZorunlu3 As Integer
            Public GAlisIrsaliyeMiktarsizGiriseIzinVer As Integer
            Public GSatisIrsaliyeMiktarsizGiriseIzinVer As Integer
            Public GAlisIrsaliyeBedelsizGiriseIzinVer As Integer = 1
            Public GSatisIrsaliyeBedelsizGiriseIzinVer As Integer = 1
        End Class

        ''' <summary>
        ''' Only Command's connection string is used. The adapter's Fill opens and closes its own
        ''' connection, and Command itself is never executed.
        ''' </summary>
        Public Shared Sub Yukle(Command As SqlCommand)
            Depo = New DepoParametre
            Irsaliye = New IrsaliyeParametre
            Dim dt As New DataTable
            Using con As New SqlConnection(Command.Connection.ConnectionString)
                Dim da As New SqlDataAdapter("SELECT PRMGRUP, PRMADI, PRMDEGER FROM PARAMETRE", con)
                da.Fill(dt)
            End Using
            For Each r As DataRow In dt.Rows
                Dim grup As Object = If(r("PRMGRUP").ToString().Trim() = "Depo", CObj(Depo), If(r("PRMGRUP").ToString().Trim() = "Irsaliye", CObj(Irsaliye), Nothing))
                If grup Is Nothing Then Continue For
                ' GetField with a bare name finds only public fields, and it matches
                ' case-sensitively. PRMADI must spell the field exactly, as in "KAnaDepoKodu".
                ' Unknown names are skipped without notice.
                Dim alan = grup.GetType().GetField(r("PRMADI").ToString().Trim())
                If alan Is Nothing Then Continue For
                Dim deger = r("PRMDEGER").ToString().Trim()
                ' Integer fields take 0 for an empty value and CInt otherwise; for example " 1 "
                ' trims to "1" and becomes 1. Text that is not a number throws and ends the load,
                ' keeping the fields already set while the others keep their defaults. Every other
                ' field gets the trimmed text.
                alan.SetValue(grup, If(alan.FieldType Is GetType(Integer), CObj(If(deger = "", 0, CInt(deger))), CObj(deger)))
            Next
        End Sub
    End Class

    Public Class Controls
        ''' <summary>
        ''' Whether Tarih lies in an open period of the module (DONEM; DONEMMODUL 0 = every module):
        ''' an open period covers it and no closed one does. If not, says so.
        ''' </summary>
        Public Shared Function DonemKontrol(Tarih As Date, Modul As Enums.Moduller) As Boolean
            Dim acik As Boolean
            Using con As New SqlConnection(Islemler.Command.Connection.ConnectionString)
                con.Open()
                ' Both counts come back in one round trip. DONEMMODUL 0 rows count for every
                ' module, and both bounds are inclusive.
                Dim cmd As New SqlCommand("SELECT (SELECT COUNT(*) FROM DONEM WHERE DONEMACIK=1 AND DONEMMODUL IN (0,@MODUL) AND DONEMBASTAR<=@TAR AND DONEMBITTAR>=@TAR) AS ACIK, " &
                                          "(SELECT COUNT(*) FROM DONEM WHERE DONEMACIK=0 AND DONEMMODUL IN (0,@MODUL) AND DONEMBASTAR<=@TAR AND DONEMBITTAR>=@TAR) AS KAPALI", con)
                ' Dropping the time lets a timestamped date match a period that ends on that day.
                ' For example, 15.03 14:30 becomes 15.03 00:00, which satisfies DONEMBITTAR >=
                ' 15.03 00:00.
                cmd.Parameters.Add("@TAR", SqlDbType.DateTime).Value = Tarih.Date
                cmd.Parameters.AddWithValue("@MODUL", CInt(Modul))
                Using dr = cmd.ExecuteReader()
                    ' One matching closed period outweighs any open ones. ACIK=2 with KAPALI=1
                    ' gives False, and no row or ACIK=0 also gives False.
                    acik = dr.Read() AndAlso CInt(dr("ACIK")) > 0 AndAlso CInt(dr("KAPALI")) = 0
                End Using
            End Using
            If Not acik Then
                Dim Msg As New Editors.Messages(Islemler.ApplicationName)
                Msg.Mesaj(Tarih.ToString("dd.MM.yyyy") & " Tarihi Açık Bir Dönem İçinde Değil, Kayıt Yapılamaz ...", True)
            End If
            Return acik
        End Function
    End Class
End Namespace

Namespace Obredex
    Public Class Convert
        ''' <summary>The names and values of an enum as rows of id and name.</summary>
        Public Function EnumToDatatable(Tip As Type) As DataTable
            Dim dt As New DataTable
            dt.Columns.Add("id", GetType(Integer))
            dt.Columns.Add("name", GetType(String))
            For Each ad In [Enum].GetNames(Tip)
                ' GetNames lists names in value order. Two names sharing a value give two rows
                ' with the same id.
                dt.Rows.Add(System.Convert.ToInt32([Enum].Parse(Tip, ad)), ad)
            Next
            Return dt
        End Function
    End Class
End Namespace
