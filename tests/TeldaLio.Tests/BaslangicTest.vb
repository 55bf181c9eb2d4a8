Imports ObredexCommon

Public Class BaslangicTest
    Public Sub New()
        Hazirla()
    End Sub

    <Fact>
    Public Sub AyarlarIslemlereGirerVeGirislerEkranlariAcar()
        Assert.Equal("TEST", Islemler.KulKod)
        Assert.Equal("TELDATEST", Islemler.SirketName)
        Assert.Contains("14331", Islemler.Command.Connection.ConnectionString)
        Assert.Equal(1, Obredex.Params.ParamList.Depo.KAnaDepoKodu)
        Using frm As New FrmAna
            frm.Show()
            frm.btnKalemListe.PerformClick()
            frm.btnSevkEmirleri.PerformClick()
            Dim Acik = Application.OpenForms.Cast(Of Form).ToList
            Assert.Contains(Acik, Function(f) TypeOf f Is FrmSiparisKalemList)
            Assert.Contains(Acik, Function(f) TypeOf f Is FrmSevkEmrList)
            For Each f In Acik.Where(Function(x) x IsNot frm)
                f.Close()
            Next
        End Using
    End Sub
End Class
