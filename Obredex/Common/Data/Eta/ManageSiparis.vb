Imports System.Data.SqlClient
Imports System.Reflection
Imports ObredexCommon.Obredex.Data.Eta.Models

Namespace ObredexCommon.Obredex.Data.Eta.Manage
    ''' <summary>One created order.</summary>
    Public Class SiparisSonuc
        ''' <summary>SIPFISREFNO of the new header.</summary>
        Public Property RefNo As Integer
    End Class

    ''' <summary>
    ''' Writes orders through the command it is given, so inside the caller's transaction. The
    ''' command's connection is on the company database.
    ''' </summary>
    Public Class ManageSiparis
        Private Komut As SqlCommand
        Private MasterName As String
        Private KulKod As String

        ''' <summary>
        ''' SIPFISTOPLAM subjects of the header values that are not SIPFIS columns. 80 keeps a
        ''' number in SPTTAMSAYI1; the others keep a text in SPTACIKLAMA1.
        ''' </summary>
        Private Shared ReadOnly ToplamKonu As New Dictionary(Of String, Integer) From {
            {"SIPFISFATADRNO", 80}, {"SIPFISADRSEVKYETKILI", 81}, {"SIPFISADRSEVKTELEFON", 82},
            {"SIPFISFATADRYETKILI", 83}, {"SIPFISFATADRTELEFON", 84}, {"SIPFISFATADR1", 85},
            {"SIPFISFATADR2", 86}, {"SIPFISFATADR3", 87}, {"SIPFISFATADRULKE", 88},
            {"SIPFISFATADRIL", 89}, {"SIPFISFATADRILCE", 90}, {"SIPFISFATADRPOSTA", 91}}

        Public Sub New(ByVal _Komut As SqlCommand, ByVal _MasterName As String, ByVal _KulKod As String)
            Komut = _Komut
            MasterName = _MasterName
            KulKod = _KulKod
        End Sub

        ''' <summary>
        ''' Writes each header to SIPFIS, its lines to SIPHAR and its invoice-address and contact
        ''' values to SIPFISTOPLAM. Returns one result per header, in the same order.
        ''' </summary>
        Public Function CreateSiparis(ByVal Liste As List(Of ModelSiparisGrup.SIPFIS)) As List(Of SiparisSonuc)
            Dim Sonuclar As New List(Of SiparisSonuc)
            Try
                For Each Fis In Liste
                    Dim Alanlar As New List(Of KeyValuePair(Of String, Object))
                    For Each Prop In GetType(ModelSiparisGrup.SIPFIS).GetProperties()
                        If Prop.Name = "SIPHAREKET" OrElse ToplamKonu.ContainsKey(Prop.Name) Then Continue For
                        Alanlar.Add(Alan(Prop, Fis))
                    Next
                    Dim RefNo As Integer = CInt(Ekle("SIPFIS", Alanlar, True))

                    For Each Har In If(Fis.SIPHAREKET, New List(Of ModelSiparisGrup.SIPHAR))
                        Alanlar = New List(Of KeyValuePair(Of String, Object)) From {
                            New KeyValuePair(Of String, Object)("SIPHARREFNO", RefNo),
                            New KeyValuePair(Of String, Object)("SIPHARKALMIKTAR", Har.SIPHARMIKTAR)}
                        For Each Prop In GetType(ModelSiparisGrup.SIPHAR).GetProperties()
                            Alanlar.Add(Alan(Prop, Har))
                        Next
                        Ekle("SIPHAR", Alanlar)
                    Next

                    For Each Konu In ToplamKonu
                        Dim Deger = GetType(ModelSiparisGrup.SIPFIS).GetProperty(Konu.Key).GetValue(Fis)
                        Dim Sayi As Boolean = (Konu.Value = 80)
                        Ekle("SIPFISTOPLAM", New List(Of KeyValuePair(Of String, Object)) From {
                            New KeyValuePair(Of String, Object)("SPTREFNO", RefNo),
                            New KeyValuePair(Of String, Object)("SPTKONU", Konu.Value),
                            New KeyValuePair(Of String, Object)("SPTACIKLAMA1", If(Sayi, "", If(Deger, ""))),
                            New KeyValuePair(Of String, Object)("SPTTAMSAYI1", If(Sayi, Deger, 0))})
                    Next
                    Sonuclar.Add(New SiparisSonuc With {.RefNo = RefNo})
                Next
            Finally
                Komut.Parameters.Clear()
            End Try
            Return Sonuclar
        End Function

        Private Shared Function Alan(ByVal Prop As PropertyInfo, ByVal Kayit As Object) As KeyValuePair(Of String, Object)
            Dim Deger = Prop.GetValue(Kayit)
            If Deger Is Nothing AndAlso Prop.PropertyType Is GetType(String) Then Deger = ""
            Return New KeyValuePair(Of String, Object)(Prop.Name, Deger)
        End Function

        ''' <summary>
        ''' INSERT INTO Tablo with one parameter per column; with Kimlik the new identity value is
        ''' returned.
        ''' </summary>
        Private Function Ekle(ByVal Tablo As String, ByVal Alanlar As List(Of KeyValuePair(Of String, Object)), Optional ByVal Kimlik As Boolean = False) As Object
            Komut.Parameters.Clear()
            Dim Adlar As New List(Of String)
            For Each a In Alanlar
                Adlar.Add(a.Key)
                Dim Deger As Object = a.Value
                ' Dates outside the SQL Server datetime range (an unset Date) go as NULL.
                If Deger Is Nothing OrElse (TypeOf Deger Is Date AndAlso CDate(Deger).Year < 1753) Then Deger = DBNull.Value
                Komut.Parameters.AddWithValue("@" & a.Key, Deger)
            Next
            Komut.CommandText = "INSERT INTO " & Tablo & "(" & String.Join(",", Adlar) & ")" & vbNewLine &
                "VALUES(@" & String.Join(",@", Adlar) & ")"
            If Kimlik Then
                Komut.CommandText &= vbNewLine & "SELECT SCOPE_IDENTITY()"
                Return Komut.ExecuteScalar()
            End If
            Komut.ExecuteNonQuery()
            Return Nothing
        End Function
    End Class
End Namespace
