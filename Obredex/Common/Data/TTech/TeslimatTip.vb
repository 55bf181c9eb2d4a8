Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Namespace ObredexCommon.Obredex.Data.TTech.Repository
    ''' <summary>
    ''' Fills a lookup with the delivery types of TTANTESLIMAT: value TESLIMID, text
    ''' TESLIMATACIKLAMA. The command's connection must be open; its text is put back afterwards
    ''' and its parameters are left as they were.
    ''' </summary>
    Public Class TeslimatTip
        Public ReadOnly Property Liste As New DataTable

        Public Sub New(ByVal Komut As SqlCommand, ByVal Lookup As LookUpEdit)
            Dim EskiMetin As String = Komut.CommandText
            Try
                Komut.CommandText = "SELECT TESLIMID,TESLIMATACIKLAMA FROM TTANTESLIMAT WITH(NOLOCK) ORDER BY TESLIMID"
                Dim Adaptor As New SqlDataAdapter(Komut)
                Adaptor.Fill(Liste)
            Finally
                Komut.CommandText = EskiMetin
            End Try
            ' Like the order-type lookup: the id is the hidden value, the description is shown.
            If Lookup.Properties.Columns.Count = 0 Then
                Lookup.Properties.Columns.Add(New Controls.LookUpColumnInfo() With {.Visible = False, .FieldName = "TESLIMID"})
                Lookup.Properties.Columns.Add(New Controls.LookUpColumnInfo() With {.Visible = True, .FieldName = "TESLIMATACIKLAMA", .Caption = "Teslimat Şekli"})
            End If
            Lookup.Properties.DataSource = Liste
            Lookup.Properties.ValueMember = "TESLIMID"
            Lookup.Properties.DisplayMember = "TESLIMATACIKLAMA"
        End Sub
    End Class
End Namespace
