Namespace Obredex.Data.Eta.Models

    ''' <summary>
    ''' A delivery note as ManageIrsaliye.CreateIrsaliye writes it: the header (IRSFIS) with its lines
    ''' (IRSHAREKET) and extra header values (IRSTOPLAM). The names are the columns they go to; the
    ''' header's address, carrier, driver and e-mail values also go to IRSFISTOPLAM under their codes.
    ''' </summary>
    Public Class ModelIrsaliyeGrup

        ''' <summary>
        ''' The header's fields, one per IRSFIS column. Each String starts as an empty string, each
        ''' Date as 1 January 1900, each number as 0 and the Boolean as False. So a new header has a
        ''' value for every column before any field is set.
        ''' </summary>
        Public Class IRSFIS
            Public Property IRSFISACIKLAMA1 As String = ""
            Public Property IRSFISACIKLAMA2 As String = ""
            Public Property IRSFISACIKLAMA3 As String = ""
            Public Property IRSFISADRES1 As String = ""
            Public Property IRSFISADRES2 As String = ""
            Public Property IRSFISADRES3 As String = ""
            Public Property IRSFISADRESNO As Integer
            Public Property IRSFISADRSEVKTELEFON As String = ""
            Public Property IRSFISADRSEVKYETKILI As String = ""
            Public Property IRSFISADRTAKIPNO As String = ""
            ''' <summary>
            ''' A VB date literal is always read as month/day/year, whatever the machine's culture,
            ''' so this is 1 January 1900 on every system.
            ''' </summary>
            Public Property IRSFISADRTARIH As Date = #1/1/1900#
            Public Property IRSFISADRTASKOD As String = ""
            Public Property IRSFISADRTASYETKILI As String = ""
            Public Property IRSFISADRVERHESNO As String = ""
            Public Property IRSFISANADEPO As String = ""
            Public Property IRSFISARACPLAKA As String = ""
            ''' <summary>
            ''' Amounts, rates and totals are Decimal, which keeps base-10 values exact: 0.1 + 0.2
            ''' gives exactly 0.3, unlike Double.
            ''' </summary>
            Public Property IRSFISARATOPLAM As Decimal
            ''' <summary>
            ''' Flag fields are plain Integers with no range check here, so any value, negative ones
            ''' included, is kept as set.
            ''' </summary>
            Public Property IRSFISBASFLAG As Integer
            Public Property IRSFISBRUTTOPLAM As Decimal
            Public Property IRSFISCARKOD As String = ""
            Public Property IRSFISCARUNVAN As String = ""
            Public Property IRSFISDEPOFLAG As Integer
            Public Property IRSFISDISKOD As String = ""
            Public Property IRSFISDISTIP As String = ""
            Public Property IRSFISDOVKOD As String = ""
            Public Property IRSFISDOVKUR As Decimal
            Public Property IRSFISDOVTAR As Date = #1/1/1900#
            Public Property IRSFISDOVTUR As String = ""
            Public Property IRSFISEFATFLAG As Integer
            Public Property IRSFISEKVERGIILVTOP As Decimal
            Public Property IRSFISEKVERGIINDTOP As Decimal
            Public Property IRSFISEKVERGITOP As Decimal
            Public Property IRSFISEPOSTA As String = ""
            Public Property IRSFISEVRAKNO1 As String = ""
            Public Property IRSFISEVRAKNO2 As String = ""
            Public Property IRSFISEVRAKNO3 As String = ""
            Public Property IRSFISFATADR1 As String = ""
            Public Property IRSFISFATADR2 As String = ""
            Public Property IRSFISFATADR3 As String = ""
            Public Property IRSFISFATADRIL As String = ""
            Public Property IRSFISFATADRILCE As String = ""
            Public Property IRSFISFATADRNO As Integer
            Public Property IRSFISFATADRPOSTA As String = ""
            Public Property IRSFISFATADRTELEFON As String = ""
            Public Property IRSFISFATADRULKE As String = ""
            Public Property IRSFISFATADRYETKILI As String = ""
            Public Property IRSFISFATFLAG As Integer
            Public Property IRSFISFATKONT As Integer
            Public Property IRSFISFATREFNO As Integer
            Public Property IRSFISFATTAR As Date = #1/1/1900#
            Public Property IRSFISFATURANO As String = ""
            Public Property IRSFISFATURATAR As Date = #1/1/1900#
            Public Property IRSFISGCFLAG As Integer
            Public Property IRSFISGENDOVTOP As Decimal
            Public Property IRSFISGENINDTOP As Decimal
            Public Property IRSFISGENMASTOP As Decimal
            Public Property IRSFISGENTOPLAM As Decimal
            Public Property IRSFISGONDERIMSEKLI As Integer
            Public Property IRSFISHAZKOD As String = ""
            Public Property IRSFISHAZNOT As String = ""
            Public Property IRSFISHAZTAR As Date = #1/1/1900#
            Public Property IRSFISIADEFLAG As Integer
            Public Property IRSFISIL As String = ""
            Public Property IRSFISILCE As String = ""
            Public Property IRSFISIPTALFLAG As Integer
            Public Property IRSFISISYKOD As String = ""
            Public Property IRSFISKALINDTTOP As Decimal
            Public Property IRSFISKALINDYTOP As Decimal
            Public Property IRSFISKAPFLAG As Integer
            Public Property IRSFISKAYNAK As Integer
            Public Property IRSFISKAYONC As Integer
            Public Property IRSFISKDVALTIEKTOP As Decimal
            Public Property IRSFISKDVALTIINDTOP As Decimal
            ''' <summary>
            ''' The header's only Boolean field; unlike the Integer flags it can hold just True or
            ''' False.
            ''' </summary>
            Public Property IRSFISKDVDAHILFLAG As Boolean
            Public Property IRSFISKDVMATRAHI As Decimal
            Public Property IRSFISKDVORANI As Decimal
            Public Property IRSFISKDVTUTARI As Decimal
            Public Property IRSFISKDVVADETAR As Date = #1/1/1900#
            Public Property IRSFISKONTKOD As String = ""
            Public Property IRSFISKONTNOT As String = ""
            Public Property IRSFISKONTTAR As Date = #1/1/1900#
            ''' <summary>
            ''' Header totals such as IRSFISMALTOP and IRSFISGENTOPLAM are stored values. Nothing in
            ''' this class sums them from the lines in IRSHAREKET, so whoever fills the header has
            ''' to keep them matching.
            ''' </summary>
            Public Property IRSFISMALTOP As Decimal
            Public Property IRSFISMASMER As String = ""
            Public Property IRSFISODEMEKOD As String = ""
            Public Property IRSFISONAYKOD As String = ""
            Public Property IRSFISONAYNOT As String = ""
            Public Property IRSFISONAYTAR As Date = #1/1/1900#
            Public Property IRSFISOTVFLAG As Integer
            Public Property IRSFISOTVKDVBLOKAJ As Integer
            Public Property IRSFISOZELFIS As Integer
            Public Property IRSFISOZKOD1 As String = ""
            Public Property IRSFISOZKOD2 As String = ""
            Public Property IRSFISOZKOD3 As String = ""
            Public Property IRSFISPARTIKOD As String = ""
            Public Property IRSFISPOSTAKOD As String = ""
            Public Property IRSFISREFNO As Integer
            ''' <summary>
            ''' IRSFISSAAT is text, not a Date, so its format is whatever the caller writes into it.
            ''' </summary>
            Public Property IRSFISSAAT As String = ""
            Public Property IRSFISSATINDTOP As Decimal
            Public Property IRSFISSATKOD As String = ""
            Public Property IRSFISSATMASTOP As Decimal
            Public Property IRSFISSEVNO As Integer
            Public Property IRSFISSTKREFNO As Integer
            Public Property IRSFISSURUCUADI As String = ""
            Public Property IRSFISSURUCUKODU As String = ""
            Public Property IRSFISSURUCUSOYADI As String = ""
            Public Property IRSFISSURUCUTCNO As String = ""
            ''' <summary>
            ''' IRSFISTAR, like the other Date fields, stays at 1 January 1900 unless the caller
            ''' sets it.
            ''' </summary>
            Public Property IRSFISTAR As Date = #1/1/1900#
            Public Property IRSFISTASKOD As String = ""
            Public Property IRSFISTASUNVAN As String = ""
            Public Property IRSFISTCKIMLIKNO As String = ""
            Public Property IRSFISTESLIMEDEN As String = ""
            Public Property IRSFISTEVKIFATFLAG As Integer
            Public Property IRSFISTEVNO As String = ""
            Public Property IRSFISTEVORAN As Decimal
            Public Property IRSFISTEVTUTAR As Decimal
            Public Property IRSFISTIPI As Integer
            Public Property IRSFISTOPOTUT As Decimal
            Public Property IRSFISTOPOTV As Decimal
            Public Property IRSFISTRNREFNO As Integer
            Public Property IRSFISTRNTAR As Date = #1/1/1900#
            Public Property IRSFISTRNTIPI As Integer
            Public Property IRSFISULKE As String = ""
            Public Property IRSFISVADETAR As Date = #1/1/1900#
            Public Property IRSFISVERDAIRE As String = ""
            Public Property IRSFISVERHESNO As String = ""
            Public Property IRSFISVERKIMNO As String = ""
            Public Property IRSFISVERKIMTIP As Integer
            ''' <summary>
            ''' The New initializer runs for each instance, so every header gets its own empty list
            ''' of lines. The list is Nothing only if a caller assigns Nothing to it.
            ''' </summary>
            Public Property IRSHAREKET As New List(Of IRSHAR)
            ''' <summary>
            ''' Same per-instance initialization for the extra header values; each header owns a
            ''' separate list.
            ''' </summary>
            Public Property IRSTOPLAM As New List(Of IRSFISTOPLAM)
        End Class

        ''' <summary>
        ''' One line of the note, one field per IRSHAR column, with the same defaults as the header:
        ''' empty strings, 1 January 1900 dates and zero numbers.
        ''' </summary>
        Public Class IRSHAR
            Public Property IRSHARACIKLAMA As String = ""
            Public Property IRSHARACIKLAMA1 As String = ""
            Public Property IRSHARACIKLAMA2 As String = ""
            Public Property IRSHARACIKLAMA3 As String = ""
            Public Property IRSHARAMBALAJ As String = ""
            Public Property IRSHARAMBALAJMIK As Decimal
            Public Property IRSHARBARKOD As String = ""
            Public Property IRSHARBENZERKOD As String = ""
            Public Property IRSHARCARKOD As String = ""
            Public Property IRSHARDEPOKOD As String = ""
            Public Property IRSHARDIGERIND As Decimal
            Public Property IRSHARDISKOD As String = ""
            Public Property IRSHARDISTIP As String = ""
            Public Property IRSHARDOVFIYAT As Decimal
            Public Property IRSHARDOVKOD As String = ""
            Public Property IRSHARDOVKUR As Decimal
            Public Property IRSHARDOVTUR As String = ""
            Public Property IRSHARDOVTUTAR As Decimal
            ''' <summary>
            ''' The five IRSHAREBT fields are Integers, so they hold whole numbers only.
            ''' </summary>
            Public Property IRSHAREBTAGR As Integer
            Public Property IRSHAREBTBOY As Integer
            Public Property IRSHAREBTEN As Integer
            Public Property IRSHAREBTHCM As Integer
            Public Property IRSHAREBTYUK As Integer
            Public Property IRSHAREFATFLAG As Integer
            ''' <summary>
            ''' The numbered pairs (EKCHAR, EKDATE, EKDOVTUT, EKINT, EKMIK, EKORAN and EKTUT, 1 and
            ''' 2) are separate properties, one per column, not arrays. A third slot would need new
            ''' properties.
            ''' </summary>
            Public Property IRSHAREKCHAR1 As String = ""
            Public Property IRSHAREKCHAR2 As String = ""
            Public Property IRSHAREKDATE1 As Date = #1/1/1900#
            Public Property IRSHAREKDATE2 As Date = #1/1/1900#
            Public Property IRSHAREKDOVTUT1 As Decimal
            Public Property IRSHAREKDOVTUT2 As Decimal
            Public Property IRSHAREKINT1 As Integer
            Public Property IRSHAREKINT2 As Integer
            Public Property IRSHAREKMIK1 As Decimal
            Public Property IRSHAREKMIK2 As Decimal
            Public Property IRSHAREKORAN1 As Decimal
            Public Property IRSHAREKORAN2 As Decimal
            Public Property IRSHAREKTUT1 As Decimal
            Public Property IRSHAREKTUT2 As Decimal
            Public Property IRSHAREKVERGI As Decimal
            Public Property IRSHARFIYAT As Decimal
            Public Property IRSHARFIYTIP As String = ""
            Public Property IRSHARGCFLAG As Integer
            Public Property IRSHARIADE As Integer
            Public Property IRSHARIPTALFLAG As Integer
            ''' <summary>
            ''' The ISKGTUT, ISKYTUT and ISKYUZ groups each have five numbered slots, 1 to 5, all
            ''' Decimal and all starting at 0.
            ''' </summary>
            Public Property IRSHARISKGTUT1 As Decimal
            Public Property IRSHARISKGTUT2 As Decimal
            Public Property IRSHARISKGTUT3 As Decimal
            Public Property IRSHARISKGTUT4 As Decimal
            Public Property IRSHARISKGTUT5 As Decimal
            Public Property IRSHARISKYTUT1 As Decimal
            Public Property IRSHARISKYTUT2 As Decimal
            Public Property IRSHARISKYTUT3 As Decimal
            Public Property IRSHARISKYTUT4 As Decimal
            Public Property IRSHARISKYTUT5 As Decimal
            Public Property IRSHARISKYUZ1 As Decimal
            Public Property IRSHARISKYUZ2 As Decimal
            Public Property IRSHARISKYUZ3 As Decimal
            Public Property IRSHARISKYUZ4 As Decimal
            Public Property IRSHARISKYUZ5 As Decimal
            Public Property IRSHARKAYNAK As Integer
            Public Property IRSHARKAYONC As Integer
            Public Property IRSHARKDVMATRAH As Decimal
            Public Property IRSHARKDVTUTAR As Decimal
            Public Property IRSHARKDVYUZ As Decimal
            Public Property IRSHARKODTIP As Integer
            Public Property IRSHARMALIYET As Decimal
            Public Property IRSHARMASMER As String = ""
            ''' <summary>
            ''' IRSHARMIKTAR through IRSHARMIKTAR5 are Decimal, so fractional quantities such as 2.5
            ''' are kept exactly.
            ''' </summary>
            Public Property IRSHARMIKTAR As Decimal
            Public Property IRSHARMIKTAR2 As Decimal
            Public Property IRSHARMIKTAR3 As Decimal
            Public Property IRSHARMIKTAR4 As Decimal
            Public Property IRSHARMIKTAR5 As Decimal
            Public Property IRSHARMUHKOD As String = ""
            Public Property IRSHARMUHYANIND As Decimal
            Public Property IRSHARMUHYANMAS As Decimal
            Public Property IRSHARNETFIYAT As Decimal
            Public Property IRSHARNETTUTAR As Decimal
            Public Property IRSHARODEMEKOD As String = ""
            Public Property IRSHAROTVFIYAT As Decimal
            Public Property IRSHAROTVMATRAH As Decimal
            Public Property IRSHAROTVORAN As Decimal
            Public Property IRSHAROTVTUTAR As Decimal
            Public Property IRSHAROTVVERKOD As String = ""
            Public Property IRSHAROZDESKOD As String = ""
            Public Property IRSHAROZKOD As String = ""
            Public Property IRSHARPARTINO As String = ""
            Public Property IRSHARRB1 As Integer
            Public Property IRSHARRB2 As Integer
            Public Property IRSHARRB3 As Integer
            Public Property IRSHARRB4 As Integer
            Public Property IRSHARRB5 As Integer
            Public Property IRSHARREFNO As Integer
            Public Property IRSHARSATKOD As String = ""
            Public Property IRSHARSERINO1 As String = ""
            Public Property IRSHARSERINO2 As String = ""
            ''' <summary>
            ''' IRSHARSIRANO is set by the caller. This class neither numbers the lines nor keeps
            ''' the values unique within IRSHAREKET.
            ''' </summary>
            Public Property IRSHARSIRANO As Integer
            Public Property IRSHARSTKBRM As String = ""
            Public Property IRSHARSTKCINS As String = ""
            Public Property IRSHARSTKKOD As String = ""
            Public Property IRSHARTAR As Date = #1/1/1900#
            Public Property IRSHARTIPI As Integer
            Public Property IRSHARTOPLAMIND As Decimal
            Public Property IRSHARTOPLAMMAS As Decimal
            ''' <summary>
            ''' Line totals are stored as given. Nothing here derives IRSHARTOPLAMTUT or IRSHARTUTAR
            ''' from quantity and price, so a caller that changes IRSHARMIKTAR or IRSHARFIYAT must
            ''' update them too.
            ''' </summary>
            Public Property IRSHARTOPLAMTUT As Decimal
            Public Property IRSHARTOPOTV As Decimal
            Public Property IRSHARTUTAR As Decimal
            Public Property IRSHARVADETAR As Date = #1/1/1900#
        End Class

        ''' <summary>One extra header value of IRSFISTOPLAM, by its code (IFTKONU).</summary>
        Public Class IRSFISTOPLAM
            ''' <summary>
            ''' IFTKONU is the code that tells entries apart. Nothing in the class stops two entries
            ''' in one list from having the same code.
            ''' </summary>
            Public Property IFTKONU As Integer
            ''' <summary>
            ''' Each entry has one slot each for text, a whole number, an amount, a rate and a date.
            ''' Fields left unset keep their defaults: empty text, 0 and 1 January 1900.
            ''' </summary>
            Public Property IFTACIKLAMA1 As String = ""
            Public Property IFTTAMSAYI1 As Integer
            Public Property IFTTUTAR As Decimal
            Public Property IFTORAN As Decimal
            ''' <summary>
            ''' Same 1 January 1900 default as the dates of the header and lines.
            ''' </summary>
            Public Property IFTVADETAR As Date = #1/1/1900#
        End Class
    End Class

    ''' <summary>The settings of a note type: IRSFISTIP (company) and IRSGENFISTIP (master).</summary>
    Public Class MdlFisTip
        ''' <summary>
        ''' Unlike the note models, these settings are public fields, not properties. Reflection
        ''' over properties or data binding will not see them.
        ''' </summary>
        Public Class Irsaliye
            ''' <summary>
            ''' The Integer fields start at 0 and IRSFTACIKLAMA at an empty string, so an instance
            ''' that is never filled still has a value in every field.
            ''' </summary>
            Public IRSFTNO As Integer
            Public IRSFTACIKLAMA As String = ""
            Public IRSFTEVRAKNO As Integer
            Public IRSFTSTKFTNO As Integer
        End Class

        ''' <summary>
        ''' The master-level settings: four Integer fields, all 0 until set, and no text field.
        ''' </summary>
        Public Class IrsaliyeGenel
            Public IRSGENFTNO As Integer
            Public IRSGENFTTIP As Integer
            Public IRSGENFTIADE As Integer
            Public IRSGENFTSTK As Integer
        End Class
    End Class

End Namespace
