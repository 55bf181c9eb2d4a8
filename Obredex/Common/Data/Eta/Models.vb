Namespace ObredexCommon.Obredex.Data.Eta.Models
    ''' <summary>
    ''' An order: the SIPFIS header with its SIPHAR lines. Property names are the column names.
    ''' </summary>
    Public Class ModelSiparisGrup
        ''' <summary>
        ''' Each public property, except SIPHAREKET and the twelve SIPFISTOPLAM subjects, is found
        ''' through reflection and written to the SIPFIS column of the same name, so a new property
        ''' needs a matching column. The insert returns SCOPE_IDENTITY, which becomes the RefNo
        ''' given to every line and SIPFISTOPLAM row.
        ''' </summary>
        Public Class SIPFIS
            ''' <summary>
            ''' This is never a column. Its lines are inserted after the header, and a Nothing list
            ''' counts as no lines.
            ''' </summary>
            Public Property SIPHAREKET As New List(Of SIPHAR)
            ''' <summary>
            ''' Dates before the year 1753 go to SQL as NULL. So Date.MinValue stores NULL, while
            ''' the default Now stores the moment the model was built.
            ''' </summary>
            Public Property SIPFISTAR As Date = Now
            Public Property SIPFISTIPI As Integer = 0
            Public Property SIPFISAKFLAG As Integer = 0
            Public Property SIPFISGCFLAG As Integer = 0
            Public Property SIPFISKAYNAK As Integer = 0
            Public Property SIPFISKARSILAFLAG As Integer = 0
            Public Property SIPFISKESINFLAG As Integer = 0
            Public Property SIPFISBASFLAG As Integer = 0
            ''' <summary>
            ''' A string set to Nothing is sent as "" rather than NULL, for this and every other
            ''' string column in both classes.
            ''' </summary>
            Public Property SIPFISCARKOD As String = ""
            Public Property SIPFISCARUNVAN As String = ""
            Public Property SIPFISVERDAIRE As String = ""
            Public Property SIPFISVERHESNO As String = ""
            Public Property SIPFISTCKIMLIKNO As String = ""
            Public Property SIPFISANADEPO As Integer = 0
            Public Property SIPFISHAZKOD As String = ""
            Public Property SIPFISSEVNO As Integer = 0
            Public Property SIPFISISYKOD As Integer = 0
            ''' <summary>Delivery type: the TESLIMID chosen in the TTANTESLIMAT lookup.</summary>
            Public Property SIPFISACIKLAMA2 As String = ""
            Public Property SIPFISYETKILI As String = ""
            ' Delivery address.
            Public Property SIPFISADRESNO As Integer = 0
            Public Property SIPFISADRES1 As String = ""
            Public Property SIPFISADRES2 As String = ""
            Public Property SIPFISADRES3 As String = ""
            Public Property SIPFISULKE As String = ""
            Public Property SIPFISIL As String = ""
            Public Property SIPFISILCE As String = ""
            Public Property SIPFISPOSTAKOD As String = ""
            ' Not SIPFIS columns: written to SIPFISTOPLAM, one row each under SPTKONU 80 to 91.
            Public Property SIPFISFATADRNO As Integer = 0
            Public Property SIPFISADRSEVKYETKILI As String = ""
            Public Property SIPFISADRSEVKTELEFON As String = ""
            Public Property SIPFISFATADRYETKILI As String = ""
            Public Property SIPFISFATADRTELEFON As String = ""
            Public Property SIPFISFATADR1 As String = ""
            Public Property SIPFISFATADR2 As String = ""
            Public Property SIPFISFATADR3 As String = ""
            Public Property SIPFISFATADRULKE As String = ""
            Public Property SIPFISFATADRIL As String = ""
            Public Property SIPFISFATADRILCE As String = ""
            Public Property SIPFISFATADRPOSTA As String = ""
        End Class

        ''' <summary>
        ''' Every public property becomes a SIPHAR column. They follow SIPHARREFNO, which is set to
        ''' the new header's RefNo, and SIPHARKALMIKTAR, so neither of those may be added here as a
        ''' property, or the column would be named twice.
        ''' </summary>
        Public Class SIPHAR
            ''' <summary>
            ''' For closing lines, Mizan.Siparis copies the latest of these dates into
            ''' SIPHARTESSONTAR of the opening lines.
            ''' </summary>
            Public Property SIPHARTAR As Date = Now
            Public Property SIPHARTIPI As Integer = 0
            ''' <summary>
            ''' Mizan.Siparis updates lines with 1 as opening lines and sums lines with 2 as closing
            ''' lines. The default 0 is neither.
            ''' </summary>
            Public Property SIPHARAKFLAG As Integer = 0
            Public Property SIPHARGCFLAG As Integer = 0
            Public Property SIPHARKODTIP As Integer = 0
            Public Property SIPHARKARSILAFLAG As Integer = 0
            Public Property SIPHARSIRANO As Integer = 0
            ''' <summary>
            ''' Closing lines are matched to opening lines by this number alone, across all orders.
            ''' A closing line with the same number on any order therefore counts against the
            ''' opening line.
            ''' </summary>
            Public Property SIPHARTAKIPNO As String = ""
            Public Property SIPHARCARKOD As String = ""
            Public Property SIPHARSTKKOD As String = ""
            Public Property SIPHARSTKCINS As String = ""
            Public Property SIPHARSTKBRM As String = ""
            Public Property SIPHARDEPOKOD As Integer = 0
            ''' <summary>
            ''' This is also written as SIPHARKALMIKTAR, so a new line of 40 starts with 40
            ''' remaining. Mizan.Siparis later subtracts the closing quantities from it.
            ''' </summary>
            Public Property SIPHARMIKTAR As Decimal = 0
            Public Property SIPHARFIYTIP As String = ""
            Public Property SIPHARFIYAT As Decimal = 0
            Public Property SIPHARTUTAR As Decimal = 0
            Public Property SIPHARKDVYUZ As Decimal = 0
            Public Property SIPHARKDVTUTAR As Decimal = 0
            Public Property SIPHARISKYUZ1 As Decimal = 0
            Public Property SIPHARISKYUZ2 As Decimal = 0
            Public Property SIPHARISKYUZ3 As Decimal = 0
            Public Property SIPHARDOVKOD As String = ""
            Public Property SIPHARDOVKUR As Decimal = 0
            Public Property SIPHARDOVFIYAT As Decimal = 0
            Public Property SIPHARDOVTUTAR As Decimal = 0
            Public Property SIPHARTERMINTAR As Date = Now
            Public Property SIPHARACIKLAMA As String = ""
        End Class
    End Class

    ''' <summary>
    ''' Customer records. ADRESLER is one address of a customer.
    ''' </summary>
    Public Class ModelCariGrup
        Public Class ADRESLER
            ''' <summary>Address number (ADRTIP), the value of the address-number lookups.</summary>
            Public Property ADRTIP As Integer = 0
            Public Property ADRADRES1 As String = ""
            Public Property ADRADRES2 As String = ""
            Public Property ADRADRES3 As String = ""
            Public Property ADRULKE As String = ""
            Public Property ADRIL As String = ""
            Public Property ADRILCE As String = ""
            Public Property ADRPOSTAKOD As String = ""
            Public Property ADRTEL1 As String = ""
            Public Property ADRYETKILI As String = ""
        End Class
    End Class
End Namespace
