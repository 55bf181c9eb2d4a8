Imports ObredexCommon

''' <summary>
''' The start: puts the settings into Islemler and runs the main window.
''' </summary>
Public Module Program
    Public Sub Main()
        Application.EnableVisualStyles()
        ' Ayarla must run before New FrmAna, because the form's fields build Messages from
        ' Islemler.ApplicationName and the lists build connections from the connection string set
        ' there.
        Ayarla()
        Application.Run(New FrmAna)
    End Sub

    Public Sub Ayarla()
        With My.Settings
            Islemler.Command.Connection.ConnectionString = .ConnectionString
            Islemler.SirketName = .SirketName
            Islemler.MasterName = .MasterName
            Islemler.KulKod = .KulKod
            Islemler.KulSevNo = .KulSevNo
            Islemler.Ozellikler.IsyeriKodu = .IsyeriKodu
            Islemler.LayoutPath = .LayoutPath
            Islemler.ApplicationName = .ApplicationName
            ' Enum.Parse is case-sensitive and throws when the setting names no Uygulama member.
            Islemler.Uygulama = [Enum].Parse(GetType(Obredex.Enums.Uygulama), .Uygulama)
            Obredex.Params.ParamList.Depo.KAnaDepoKodu = .KAnaDepoKodu
        End With
    End Sub
End Module
