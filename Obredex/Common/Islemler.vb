Imports System.Data.SqlClient

Namespace ObredexCommon
    ''' <summary>
    ''' Program-wide values. The start fills them from the settings before any form opens; the
    ''' forms open their own connections with Command.Connection.ConnectionString.
    ''' </summary>
    Public Class Islemler
        Public Shared Command As New SqlCommand With {.Connection = New SqlConnection()}
        Public Shared ApplicationName As String = ""
        ''' <summary>Folder that holds the users' saved grid layouts.</summary>
        Public Shared LayoutPath As String = ""
        Public Shared KulKod As String = ""
        Public Shared KulSevNo As Integer = 0
        ''' <summary>Company database name, written before ".." in the forms' queries.</summary>
        Public Shared SirketName As String = ""
        ''' <summary>Master database name, which holds the shared tables such as SIPGENFISTIP.</summary>
        Public Shared MasterName As String = ""
        Public Shared Uygulama As Obredex.Enums.Uygulama = Obredex.Enums.Uygulama.Eta

        Public Class Ozellikler
            Public Shared IsyeriKodu As Integer = 0
        End Class
    End Class
End Namespace
