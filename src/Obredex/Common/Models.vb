
Namespace ObredexCommon.Obredex.Data.Eta.Models

    ''' <summary>Rows of the account tables, as the screens hand them to ManageCari.</summary>
    Public Class ModelCariGrup

        ''' <summary>
        ''' Account card row. Every String property starts as "" and both lists start empty, so a
        ''' newly built card has no Nothing text or list. CARCALFLAG holds its enum's zero value
        ''' until it is set.
        ''' </summary>
        Public Class CARKART
            Public Property CARKOD As String = ""
            Public Property CARUNVAN As String = ""
            Public Property CARUNVAN2 As String = ""
            Public Property CARUNVAN3 As String = ""
            Public Property CARYETKILI As String = ""
            Public Property CARYETKILI2 As String = ""
            Public Property CARYETKILI3 As String = ""
            Public Property CARCALFLAG As Global.ObredexCommon.Obredex.Enums.Eta.CalFlag
            Public Property CARACIK1 As String = ""
            Public Property CARACIK2 As String = ""
            Public Property CARACIK3 As String = ""
            Public Property CARACIK4 As String = ""
            Public Property CARACIK5 As String = ""
            Public Property CAROZKOD1 As String = ""
            Public Property CAROZKOD2 As String = ""
            Public Property CAROZKOD3 As String = ""
            Public Property CAROZKOD4 As String = ""
            Public Property CAROZKOD5 As String = ""
            Public Property CARVERDAIRE As String = ""
            Public Property CARVERHESNO As String = ""
            ''' <summary>
            ''' The initializers are the only thing that gives these properties a list; one that is
            ''' set to Nothing stays Nothing.
            ''' </summary>
            Public Property LISTADRESLER As New List(Of ADRESLER)
            Public Property LISTKIMLIKLER As New List(Of KIMLIKLER)
        End Class

        ''' <summary>
        ''' Address row. The prospect-card delete in ManegeSatinalma removes a card's addresses by
        ''' ADRMODUL together with ADRKOD1, so those two fields tie a row to its card.
        ''' </summary>
        Public Class ADRESLER
            ''' <summary>
            ''' The four Integer keys are 0 when not set. Nothing in this class keeps them positive
            ''' or different between rows.
            ''' </summary>
            Public Property ADRMODUL As Integer
            Public Property ADRKONU As Integer
            Public Property ADRTIP As Integer
            Public Property ADRITEMNO As Integer
            Public Property ADRKOD1 As String = ""
            Public Property ADRKOD2 As String = ""
            Public Property ADRYETKILI As String = ""
            Public Property ADRADRES1 As String = ""
            Public Property ADRADRES2 As String = ""
            Public Property ADRADRES3 As String = ""
            Public Property ADRPOSTAKOD As String = ""
            Public Property ADRULKE As String = ""
            Public Property ADRIL As String = ""
            Public Property ADRILCE As String = ""
            ''' <summary>
            ''' There are three slots each for telephone, fax, e-mail and URL; a slot left unused
            ''' stays "".
            ''' </summary>
            Public Property ADRTEL1 As String = ""
            Public Property ADRTEL2 As String = ""
            Public Property ADRTEL3 As String = ""
            Public Property ADRFAX1 As String = ""
            Public Property ADRFAX2 As String = ""
            Public Property ADRFAX3 As String = ""
            Public Property ADREMAIL1 As String = ""
            Public Property ADREMAIL2 As String = ""
            Public Property ADREMAIL3 As String = ""
            Public Property ADRURL1 As String = ""
            Public Property ADRURL2 As String = ""
            Public Property ADRURL3 As String = ""
        End Class

        ''' <summary>
        ''' Identity row. Like the addresses, the prospect-card delete picks these rows by KIMMODUL
        ''' and KIMKOD, so those two fields decide which card a row belongs to.
        ''' </summary>
        Public Class KIMLIKLER
            Public Property KIMMODUL As Integer
            Public Property KIMKONU As Integer
            ''' <summary>
            ''' KIMITEMNO starts at 0, and nothing in the class numbers the rows, so a card with
            ''' several rows gets its numbers from whoever builds them.
            ''' </summary>
            Public Property KIMITEMNO As Integer
            Public Property KIMKOD As String = ""
            Public Property KIMMERNISNO As String = ""
        End Class

        ''' <summary>A general setting of an account (GENKONU 1: first-sample check).</summary>
        Public Class TCARGENEL
            Public Property GENCARKOD As String = ""
            Public Property GENKONU As Integer
            Public Property GENINT As Integer
        End Class

        ''' <summary>An account voucher header with its lines.</summary>
        Public Class CARFIS
            ''' <summary>
            ''' The reference numbers are Integer and read 0 until they are set.
            ''' </summary>
            Public Property CARFISREFNO As Integer
            Public Property CARFISTIPI As Integer
            Public Property CARFISKAYNAK As Integer
            Public Property CARFISSEVNO As String = ""
            ''' <summary>
            ''' Every Date on the voucher starts at 1 January 1900 rather than at Date.MinValue, the
            ''' value type's own default. An unset date therefore reads as 1900-01-01, never as
            ''' Nothing.
            ''' </summary>
            Public Property CARFISTAR As Date = New Date(1900, 1, 1)
            Public Property CARFISEVRAKNO1 As String = ""
            Public Property CARFISEVRAKNO2 As String = ""
            Public Property CARFISEVRAKNO3 As String = ""
            Public Property CARFISCARKOD As String = ""
            Public Property CARFISCARUNVAN As String = ""
            Public Property CARFISCARKARSIKOD As String = ""
            Public Property CARFISCARKARSIUNVAN As String = ""
            Public Property CARFISHAZKOD As String = ""
            Public Property CARFISHAZNOT As String = ""
            Public Property CARFISHAZTAR As Date = New Date(1900, 1, 1)
            Public Property CARFISKONTKOD As String = ""
            Public Property CARFISKONTNOT As String = ""
            Public Property CARFISKONTTAR As Date = New Date(1900, 1, 1)
            Public Property CARFISONAYKOD As String = ""
            Public Property CARFISONAYNOT As String = ""
            Public Property CARFISONAYTAR As Date = New Date(1900, 1, 1)
            Public Property CARFISMASMER As String = ""
            Public Property CARFISISYKOD As String = ""
            Public Property CARFISDOVKOD As String = ""
            Public Property CARFISDOVTUR As String = ""
            ''' <summary>
            ''' CARFISDOVKUR is 0 until it is set, and a rate of 0 is not refused here.
            ''' </summary>
            Public Property CARFISDOVKUR As Decimal
            Public Property CARFISDOVTAR As Date = New Date(1900, 1, 1)
            Public Property CARFISOZKOD1 As String = ""
            Public Property CARFISOZKOD2 As String = ""
            Public Property CARFISOZKOD3 As String = ""
            Public Property CARFISACIKLAMA1 As String = ""
            Public Property CARFISACIKLAMA2 As String = ""
            Public Property CARFISACIKLAMA3 As String = ""
            ''' <summary>
            ''' These four Integer links start at 0 when not set.
            ''' </summary>
            Public Property CARFISKARREFNO As Integer
            Public Property CARFISMUHREFNO As Integer
            Public Property CARFISTOPREFNO As Integer
            Public Property CARFISTRNREFNO As Integer
            Public Property CARFISKARTDOVTOP As Decimal
            ''' <summary>
            ''' The voucher's lines are kept in this list, which starts empty; lines are added to
            ''' it.
            ''' </summary>
            Public Property CARHARLIST As New List(Of CARHAR)
        End Class

        ''' <summary>An account voucher line (GCFLAG 1 debit, 2 credit).</summary>
        Public Class CARHAR
            ''' <summary>
            ''' Each line carries its own account code and title next to the header's CARFISCARKOD
            ''' and CARFISCARUNVAN, and nothing in the class keeps the two in step.
            ''' </summary>
            Public Property CARHARCARKOD As String = ""
            Public Property CARHARCARUNVAN As String = ""
            Public Property CARHARCARKARSIKOD As String = ""
            Public Property CARHARCARKARSIUNVAN As String = ""
            Public Property CARHARISTIPNO As Integer
            Public Property CARHARISTIPKOD As String = ""
            Public Property CARHAREVRAKNO As String = ""
            Public Property CARHARACIKLAMA As String = ""
            Public Property CARHARACIKLAMA1 As String = ""
            Public Property CARHARACIKLAMA2 As String = ""
            Public Property CARHARACIKLAMA3 As String = ""
            ''' <summary>
            ''' This is 0 when not set, and 0 is neither of the two sides named in the class
            ''' summary, so every line needs 1 or 2 set explicitly.
            ''' </summary>
            Public Property CARHARGCFLAG As Integer
            ''' <summary>
            ''' The amounts are Decimal and start at 0. The class does not tie CARHARKALAN to
            ''' CARHARTUTAR and CARHARODENEN, so each one is set on its own.
            ''' </summary>
            Public Property CARHARTUTAR As Decimal
            Public Property CARHARKDVTUTAR As Decimal
            ''' <summary>
            ''' The line dates default to 1900-01-01, the same as the header's dates.
            ''' </summary>
            Public Property CARHARKDVVADESI As Date = New Date(1900, 1, 1)
            Public Property CARHARVADETAR As Date = New Date(1900, 1, 1)
            Public Property CARHARVALORTAR As Date = New Date(1900, 1, 1)
            Public Property CARHARDOVKOD As String = ""
            Public Property CARHARDOVTUR As String = ""
            Public Property CARHARDOVKUR As Decimal
            Public Property CARHARDOVTUTAR As Decimal
            Public Property CARHARODENEN As Decimal
            Public Property CARHARKALAN As Decimal
            ''' <summary>
            ''' These three Integer flags start at 0 when not set.
            ''' </summary>
            Public Property CARHARODENDI As Integer
            Public Property CARHARCSKENDI As Integer
            Public Property CARHARIADEFLAG As Integer
            Public Property CARHAROZKOD As String = ""
            Public Property CARHARMUHKOD As String = ""
            Public Property CARHARMASMER As String = ""
            Public Property CARHARTOPREFNO As Integer
        End Class
    End Class

    ''' <summary>A voucher type's settings (one CARFISTIP row).</summary>
    Public Class MdlFisTip
        ''' <summary>
        ''' One voucher type's account settings: each Integer is 0 and each String is "" until set.
        ''' </summary>
        Public Class Cari
            Public Property CARFTNO As Integer
            Public Property CARFTKOD As String = ""
            Public Property CARFTKARFTNO As Integer
            Public Property CARFTMUHGRUP As String = ""
            Public Property CARFTMUHFTNO As Integer
        End Class

        ''' <summary>
        ''' A voucher type's general settings; all four Integers start at 0 when not set.
        ''' </summary>
        Public Class CariGenel
            Public Property CARGENFTNO As Integer
            Public Property CARGENFTKARSI As Integer
            Public Property CARGENFTKAYONC As Integer
            Public Property CARGENFTMUH As Integer
        End Class
    End Class

End Namespace
