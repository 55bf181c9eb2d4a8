Namespace ObredexCommon.Obredex.Params
    ''' <summary>
    ''' Parameters read from the settings at start.
    ''' </summary>
    Public Class ParamList
        Public Class Depo
            ''' <summary>Main warehouse code, used for new orders and their lines.</summary>
            Public Shared Property KAnaDepoKodu As Integer = 0
        End Class
    End Class
End Namespace
