' Builds a waybill on this form from an incoming IRSFIS header and its IRSHAREKET line list. It
' first calls yeni_irsaliye with the document type, then irsaliye_carigetir with the code returned
' by VknTcToCarKod for the header's IRSFISVERHESNO. Next it copies every line into the kalem grid,
' one row per line, through SetRowCellValue, with the shared YanBekle flag set to False around
' each row's writes. It then calls irsaliye_alttoplam once, copies the shipping address into the
' sevk text boxes and finally sets the Gib flag. Any exception stops the sequence at that point
' and goes to Msg.Hata.
Option Strict Off
Option Explicit On
Imports ObredexCommon.Obredex.Editors

Partial Public Class FrmIrsaliye
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The caller receives no result and no exception, because the catch block absorbs every
    ''' failure. Gib becomes True only when all steps finish, so a caller can test it to see whether
    ''' the import completed. The fistip value is only passed on to yeni_irsaliye.
    ''' </summary>
    Public Sub GibToObredex(fistip As Integer, irsaliye As ObredexCommon.Obredex.Data.Eta.Models.ModelIrsaliyeGrup.IRSFIS)
        Try
            'yeni bir irsaliye yarat
            Call yeni_irsaliye(fistip)
            'carileri getir
            Call irsaliye_carigetir(VknTcToCarKod(irsaliye.IRSFISVERHESNO))
            Dim i As Integer
            ' The loop runs from 0 to Count - 1, so an empty line list gives zero passes. For
            ' example, 3 lines write rows 0, 1 and 2. If IRSHAREKET is Nothing, reading Count
            ' throws, and control goes straight to the catch without creating rows or totals.
            For i = 0 To irsaliye.IRSHAREKET.Count - 1
                ' YanBekle is a form-level flag shared with other code on the form. It stays False
                ' for the whole time this row's cells are written and is set back to True at the
                ' end of the row. Any code that reads YanBekle during these SetRowCellValue calls
                ' sees False.
                YanBekle = False
                ' Line i of the input is written to grid row handle i, so input order becomes grid
                ' order. Each column name matches the model property of the same name. The code
                ' type and stock code are written first, so anything reacting to later cell
                ' changes already sees them set.
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARKODTIP", irsaliye.IRSHAREKET(i).IRSHARKODTIP)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARSTKKOD", irsaliye.IRSHAREKET(i).IRSHARSTKKOD)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARSTKCINS", irsaliye.IRSHAREKET(i).IRSHARSTKCINS)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARSTKBRM", irsaliye.IRSHAREKET(i).IRSHARSTKBRM)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARDEPOKOD", irsaliye.IRSHAREKET(i).IRSHARDEPOKOD)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARBARKOD", irsaliye.IRSHAREKET(i).IRSHARBARKOD)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAROZDESKOD", irsaliye.IRSHAREKET(i).IRSHAROZDESKOD)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARBENZERKOD", irsaliye.IRSHAREKET(i).IRSHARBENZERKOD)
                ' All five quantity columns are copied as they stand, with no conversion or
                ' recalculation in this method.
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARMIKTAR", irsaliye.IRSHAREKET(i).IRSHARMIKTAR)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARMIKTAR2", irsaliye.IRSHAREKET(i).IRSHARMIKTAR2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARMIKTAR3", irsaliye.IRSHAREKET(i).IRSHARMIKTAR3)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARMIKTAR4", irsaliye.IRSHAREKET(i).IRSHARMIKTAR4)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARMIKTAR5", irsaliye.IRSHAREKET(i).IRSHARMIKTAR5)
                ' Price, amount and currency values are copied from the source line and not
                ' computed here. The recomputation happens in irsaliye_alttoplam after the loop.
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARFIYTIP", irsaliye.IRSHAREKET(i).IRSHARFIYTIP)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARFIYAT", irsaliye.IRSHAREKET(i).IRSHARFIYAT)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARTUTAR", irsaliye.IRSHAREKET(i).IRSHARTUTAR)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARDOVKOD", irsaliye.IRSHAREKET(i).IRSHARDOVKOD)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARDOVTUR", irsaliye.IRSHAREKET(i).IRSHARDOVTUR)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARDOVTUTAR", irsaliye.IRSHAREKET(i).IRSHARDOVTUTAR)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAROZKOD", irsaliye.IRSHAREKET(i).IRSHAROZKOD)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARACIKLAMA", irsaliye.IRSHAREKET(i).IRSHARACIKLAMA)
                ' The VAT rate and the five sets of discount columns (ISKYUZ, ISKYTUT, ISKGTUT)
                ' are copied slot by slot, each index n going to the column with the same n.
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARKDVYUZ", irsaliye.IRSHAREKET(i).IRSHARKDVYUZ)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYUZ1", irsaliye.IRSHAREKET(i).IRSHARISKYUZ1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYUZ2", irsaliye.IRSHAREKET(i).IRSHARISKYUZ2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYUZ3", irsaliye.IRSHAREKET(i).IRSHARISKYUZ3)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYUZ4", irsaliye.IRSHAREKET(i).IRSHARISKYUZ4)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYUZ5", irsaliye.IRSHAREKET(i).IRSHARISKYUZ5)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYTUT1", irsaliye.IRSHAREKET(i).IRSHARISKYTUT1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYTUT2", irsaliye.IRSHAREKET(i).IRSHARISKYTUT2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYTUT3", irsaliye.IRSHAREKET(i).IRSHARISKYTUT3)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYTUT4", irsaliye.IRSHAREKET(i).IRSHARISKYTUT4)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKYTUT5", irsaliye.IRSHAREKET(i).IRSHARISKYTUT5)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKGTUT1", irsaliye.IRSHAREKET(i).IRSHARISKGTUT1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKGTUT2", irsaliye.IRSHAREKET(i).IRSHARISKGTUT2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKGTUT3", irsaliye.IRSHAREKET(i).IRSHARISKGTUT3)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKGTUT4", irsaliye.IRSHAREKET(i).IRSHARISKGTUT4)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARISKGTUT5", irsaliye.IRSHAREKET(i).IRSHARISKGTUT5)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARDIGERIND", irsaliye.IRSHAREKET(i).IRSHARDIGERIND)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARTOPLAMIND", irsaliye.IRSHAREKET(i).IRSHARTOPLAMIND)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARKDVMATRAH", irsaliye.IRSHAREKET(i).IRSHARKDVMATRAH)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARKDVTUTAR", irsaliye.IRSHAREKET(i).IRSHARKDVTUTAR)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARTOPLAMTUT", irsaliye.IRSHAREKET(i).IRSHARTOPLAMTUT)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARVADETAR", irsaliye.IRSHAREKET(i).IRSHARVADETAR)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARACIKLAMA1", irsaliye.IRSHAREKET(i).IRSHARACIKLAMA1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARACIKLAMA2", irsaliye.IRSHAREKET(i).IRSHARACIKLAMA2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARACIKLAMA3", irsaliye.IRSHAREKET(i).IRSHARACIKLAMA3)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARPARTINO", irsaliye.IRSHAREKET(i).IRSHARPARTINO)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARMASMER", irsaliye.IRSHAREKET(i).IRSHARMASMER)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARSERINO1", irsaliye.IRSHAREKET(i).IRSHARSERINO1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARSERINO2", irsaliye.IRSHAREKET(i).IRSHARSERINO2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARRB1", irsaliye.IRSHAREKET(i).IRSHARRB1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARRB2", irsaliye.IRSHAREKET(i).IRSHARRB2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARRB3", irsaliye.IRSHAREKET(i).IRSHARRB3)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARRB4", irsaliye.IRSHAREKET(i).IRSHARRB4)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARRB5", irsaliye.IRSHAREKET(i).IRSHARRB5)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARSATKOD", irsaliye.IRSHAREKET(i).IRSHARSATKOD)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARODEMEKOD", irsaliye.IRSHAREKET(i).IRSHARODEMEKOD)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARTOPLAMMAS", irsaliye.IRSHAREKET(i).IRSHARTOPLAMMAS)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARNETTUTAR", irsaliye.IRSHAREKET(i).IRSHARNETTUTAR)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARNETFIYAT", irsaliye.IRSHAREKET(i).IRSHARNETFIYAT)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARMALIYET", irsaliye.IRSHAREKET(i).IRSHARMALIYET)
                ' The OTV columns are copied one to one like the others. No rate is applied to a
                ' base here, so the values must already be consistent in the source.
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAROTVMATRAH", irsaliye.IRSHAREKET(i).IRSHAROTVMATRAH)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAROTVORAN", irsaliye.IRSHAREKET(i).IRSHAROTVORAN)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAROTVFIYAT", irsaliye.IRSHAREKET(i).IRSHAROTVFIYAT)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARTOPOTV", irsaliye.IRSHAREKET(i).IRSHARTOPOTV)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAROTVTUTAR", irsaliye.IRSHAREKET(i).IRSHAROTVTUTAR)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARMUHKOD", irsaliye.IRSHAREKET(i).IRSHARMUHKOD)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARMUHYANIND", irsaliye.IRSHAREKET(i).IRSHARMUHYANIND)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARMUHYANMAS", irsaliye.IRSHAREKET(i).IRSHARMUHYANMAS)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARDOVFIYAT", irsaliye.IRSHAREKET(i).IRSHARDOVFIYAT)
                ' The remaining blocks (EBT, EKCHAR, EKINT, EKDATE, EKTUT, EKMIK, EKDOVTUT,
                ' EKORAN) are copied in pairs or groups by index. Option Strict Off lets each
                ' value reach the Object parameter without explicit conversion.
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREBTEN", irsaliye.IRSHAREKET(i).IRSHAREBTEN)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREBTBOY", irsaliye.IRSHAREKET(i).IRSHAREBTBOY)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREBTYUK", irsaliye.IRSHAREKET(i).IRSHAREBTYUK)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREBTHCM", irsaliye.IRSHAREKET(i).IRSHAREBTHCM)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREBTAGR", irsaliye.IRSHAREKET(i).IRSHAREBTAGR)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKCHAR1", irsaliye.IRSHAREKET(i).IRSHAREKCHAR1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKCHAR2", irsaliye.IRSHAREKET(i).IRSHAREKCHAR2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKINT1", irsaliye.IRSHAREKET(i).IRSHAREKINT1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKINT2", irsaliye.IRSHAREKET(i).IRSHAREKINT2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKDATE1", irsaliye.IRSHAREKET(i).IRSHAREKDATE1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKDATE2", irsaliye.IRSHAREKET(i).IRSHAREKDATE2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKTUT1", irsaliye.IRSHAREKET(i).IRSHAREKTUT1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKTUT2", irsaliye.IRSHAREKET(i).IRSHAREKTUT2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKMIK1", irsaliye.IRSHAREKET(i).IRSHAREKMIK1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKMIK2", irsaliye.IRSHAREKET(i).IRSHAREKMIK2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKDOVTUT1", irsaliye.IRSHAREKET(i).IRSHAREKDOVTUT1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKDOVTUT2", irsaliye.IRSHAREKET(i).IRSHAREKDOVTUT2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKORAN1", irsaliye.IRSHAREKET(i).IRSHAREKORAN1)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKORAN2", irsaliye.IRSHAREKET(i).IRSHAREKORAN2)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARDOVKUR", irsaliye.IRSHAREKET(i).IRSHARDOVKUR)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREFATFLAG", irsaliye.IRSHAREKET(i).IRSHAREFATFLAG)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAROTVVERKOD", irsaliye.IRSHAREKET(i).IRSHAROTVVERKOD)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHAREKVERGI", irsaliye.IRSHAREKET(i).IRSHAREKVERGI)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARDISTIP", irsaliye.IRSHAREKET(i).IRSHARDISTIP)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARDISKOD", irsaliye.IRSHAREKET(i).IRSHARDISKOD)
                ' The packaging columns are the last cells written for the row. Once they are set,
                ' the flag is restored below.
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARAMBALAJ", irsaliye.IRSHAREKET(i).IRSHARAMBALAJ)
                GridViewIrsaliyeKalem.SetRowCellValue(i, "IRSHARAMBALAJMIK", irsaliye.IRSHAREKET(i).IRSHARAMBALAJMIK)
                ' If any SetRowCellValue call above throws, this line is skipped and the catch
                ' leaves YanBekle False.
                YanBekle = True
            Next
            ' Totals are computed once, after every row has been filled, and not once per row. A
            ' failure partway through the loop skips this call, so the totals stay unrecomputed.
            irsaliye_alttoplam()
            ' The shipping address, postal code, country, province and district text boxes are
            ' filled only after the totals. These fields come from the header and not from the
            ' lines.
            txtSevkAdres.Text = irsaliye.IRSFISADRES1
            txtSevkPostaKodu.Text = irsaliye.IRSFISPOSTAKOD
            txtSevkUlke.Text = irsaliye.IRSFISULKE
            txtSevkIl.Text = irsaliye.IRSFISIL
            txtSevkIlce.Text = irsaliye.IRSFISILCE
            ' Gib is set only on this success path. On any earlier exception it keeps whatever
            ' value it had before the call.
            Gib = True
        Catch ex As Exception
            ' The exception is handed to Msg.Hata and not rethrown. Work already done before the
            ' failure, such as the new document and any rows written, stays on the form.
            Msg.Hata(ex)
        End Try
    End Sub

End Class
