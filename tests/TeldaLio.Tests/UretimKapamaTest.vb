Imports System.Globalization
Imports System.Threading
Imports ObredexCommon
Imports ObredexCommon.Obredex.Data.Eta.Models

''' <summary>
''' Covers the production report screen: opening by tracking number or by stock, the balance list,
''' saving and updating, and empty quantities. It also covers saving the grid layout and
''' culture-independent SQL text.
''' </summary>
Public Class UretimBildirimTest
    Public Sub New()
        Hazirla()
    End Sub

    Private Shared Function Bildirim(Stk As String, Giris As Decimal, Cikis As Decimal, Tarih As Date) As Integer
        ' SCOPE_IDENTITY in the same batch returns the new report's id.
        Return CInt(Sql("INSERT INTO TURTBILDIRIM(URTBILSTKKOD,URTBILGIRIS,URTBILCIKIS,URTBILILKTAR) VALUES(@p0,@p1,@p2,@p3) SELECT SCOPE_IDENTITY()", Stk, Giris, Cikis, Tarih))
    End Function

    <Fact>
    Public Sub TakipNoVeStokIleAcilirKaydederVeGunceller()
        Dim Takip = Kod("T"), Stk = Kod("S")
        Dim RefNo = Siparis(Kod("C"), Takip, 40, StkKod:=Stk)
        ' 40 ordered and 25 left; opening by tracking number is expected to propose the 25.
        Sql("UPDATE SIPHAR SET SIPHARKALMIKTAR=25 WHERE SIPHARREFNO=@p0", RefNo)
        Using frm As New FrmUretimBildirim(Takip, FrmUretimBildirim.BldType.TakipNo)
            frm.Show()
            ' The stock card does not exist yet, so the name and unit come from the order line
            ' that Siparis wrote.
            Assert.Equal({Takip, Stk, Stk & " Cinsi", "AD"}, {frm.txtTakipNo.Text, frm.txtStkKod.Text, frm.txtStkCins.Text, frm.txtBirim.Text})
            Assert.Equal(25D, CDec(frm.txtUrtMiktar.EditValue))
        End Using

        ' The card now exists with its own name and unit, which opening by stock is expected to
        ' show.
        Sql("INSERT INTO STKKART(STKKOD,STKCINSI,STKBIRIM) VALUES(@p0,'Vida','KG')", Stk)
        ' Later id, earlier date: the list runs by date first.
        Dim T = New Date(1950, 1, 1).AddMinutes(New Random().Next(1, 20000000))
        ' A is dated one minute after T, and B is dated at T but inserted second, so B has the
        ' larger id.
        Dim A = Bildirim(Stk, 10, 0, T.AddMinutes(1)), B = Bildirim(Stk, 5, 3, T)
        ' Another product's report, between the two: neither listed nor in the balance.
        Bildirim(Kod("S"), 50, 0, T.AddSeconds(30))
        Using frm As New FrmUretimBildirim(Stk, FrmUretimBildirim.BldType.Stok)
            frm.Show()
            Assert.Equal({"", Stk, "Vida", "KG"}, {frm.txtTakipNo.Text, frm.txtStkKod.Text, frm.txtStkCins.Text, frm.txtBirim.Text})
            Dim V = frm.GridView1
            ' B comes before A because its date is earlier.
            Assert.Equal({B, A}, Enumerable.Range(0, V.DataRowCount).Select(Function(h) CInt(V.GetRowCellValue(h, "URTBILID"))))
            ' The running balance adds input and subtracts output: B gives 5 - 3 = 2, then A gives
            ' 2 + 10 = 12.
            Assert.Equal({2D, 12D}, Enumerable.Range(0, 2).Select(Function(h) CDec(V.GetRowCellValue(h, "SIPHARBAKIYE"))))

            frm.txtUrtMiktar.EditValue = 7.5D
            Cevapla(Tamam)
            frm.SimpleButton1.PerformClick()
            Assert.Equal(0, Kalan)
            Dim Id = CInt(frm.txtId.Text)
            ' The saved row must carry this stock, the card's unit KG and the user code TEST.
            Assert.Equal(7.5D, CDec(Sql("SELECT URTBILGIRIS FROM TURTBILDIRIM WHERE URTBILID=@p0 AND URTBILSTKKOD=@p1 AND URTBILSTKBRM='KG' AND URTBILILKKULKOD='TEST'", Id, Stk)))

            frm.txtUrtMiktar.EditValue = 9D
            Cevapla(Tamam)
            ' The second save must update the same row, not insert a new one.
            frm.SimpleButton1.PerformClick()
            Assert.Equal(0, Kalan)
            Assert.Equal(Id.ToString, frm.txtId.Text)
            ' Three rows: A, B and the one just saved.
            Assert.Equal(3, Sql("SELECT COUNT(*) FROM TURTBILDIRIM WHERE URTBILSTKKOD=@p0", Stk))
            Assert.Equal(9D, CDec(V.GetRowCellValue(Satir(V, "URTBILID", Id), "URTBILGIRIS")))
        End Using
    End Sub

    <Fact>
    Public Sub BosVeSifirMiktarReddedilir()
        Dim Stk = Kod("S")
        ' A stock card without a unit opens all the same.
        Sql("INSERT INTO STKKART(STKKOD,STKCINSI,STKBIRIM) VALUES(@p0,'Vida',NULL)", Stk)
        Using frm As New FrmUretimBildirim(Stk, FrmUretimBildirim.BldType.Stok)
            frm.Show()
            ' The missing unit shows as an empty text.
            Assert.Equal({Stk, ""}, {frm.txtStkKod.Text, frm.txtBirim.Text})
            ' Both an empty value and zero must be refused.
            For Each Deger In {Nothing, CObj(0D)}
                frm.txtUrtMiktar.EditValue = Deger
                ' Cancel: were the save asked instead, nothing would be written either.
                Cevapla(Iptal)
                frm.SimpleButton1.PerformClick()
                Assert.Equal(0, Kalan)
                ' Cevapla clears Mesajlar, so each attempt expects exactly one box.
                Assert.Equal("Lütfen Üretim Miktarı Giriniz ...", Mesajlar.Single)
            Next
            Assert.Equal("", frm.txtId.Text)
        End Using
        ' Nothing was written for this stock.
        Assert.Equal(0, Sql("SELECT COUNT(*) FROM TURTBILDIRIM WHERE URTBILSTKKOD=@p0", Stk))
    End Sub

    <Fact>
    Public Sub IzgaraDuzeniFormYenidenAcilincaGelir()
        Dim Eski = Islemler.KulKod
        ' A fresh user code makes the layout file new for this test. Its path is LayoutPath plus
        ' the user code and the form name.
        Islemler.KulKod = Kod("L")
        Dim Dosya = IO.Path.Combine(Islemler.LayoutPath, Islemler.KulKod & "_FrmSevkEmrList.xml")
        Try
            Using frm As New FrmSevkEmrList(False)
                frm.Show()
                ' The layout is changed and the form closed, so the layout is written on close.
                frm.colSEVKHARSTKCINS.VisibleIndex = 0
                frm.colSEVKHARCARUNVAN.Width = 123
                frm.colSEVKHARMIKTAR.Visible = False
                frm.Close()
            End Using
            Assert.True(IO.File.Exists(Dosya))
            Using frm As New FrmSevkEmrList(False)
                frm.Show()
                ' Moving STKCINS to index 0 shifts FISID to 1. The width is kept, and the hidden
                ' column reports VisibleIndex -1.
                Assert.Equal({0, 1, 123, -1}, {frm.colSEVKHARSTKCINS.VisibleIndex, frm.colSEVKHARFISID.VisibleIndex, frm.colSEVKHARCARUNVAN.Width, frm.colSEVKHARMIKTAR.VisibleIndex})
                Assert.False(frm.colSEVKHARMIKTAR.Visible)
            End Using
        Finally
            ' The user code is restored and the file deleted even when an assertion fails.
            Islemler.KulKod = Eski
            IO.File.Delete(Dosya)
        End Try
    End Sub

    <Fact>
    Public Sub SqlMetniKulturdenBagimsizdir()
        Dim Eski = Thread.CurrentThread.CurrentCulture
        ' tr-TR uses a comma as the decimal separator, so text built from the current culture
        ' would differ from the expected "12.5".
        Thread.CurrentThread.CurrentCulture = New CultureInfo("tr-TR")
        Try
            Dim Donustur As New Obredex.Convert
            Assert.Equal("12.5", Donustur.DecimalToSting(12.5D))
            ' The date becomes yyyyMMdd, and with True it adds HH:mm:ss.
            Assert.Equal("20240305", Donustur.DateToSting(New Date(2024, 3, 5, 14, 7, 9)))
            Assert.Equal("20240305 14:07:09", Donustur.DateToSting(New Date(2024, 3, 5, 14, 7, 9), True))
        Finally
            Thread.CurrentThread.CurrentCulture = Eski
        End Try
    End Sub
End Class

''' <summary>
''' Covers the closing order built from shipment lines, its invoice address lookup, the refusals on
''' save, the total codes, and the balance of delivered and remaining quantities.
''' </summary>
Public Class SevkKapamaTest
    Public Sub New()
        Hazirla()
    End Sub

    ''' <summary>The customer's card (once) and a shipment order line on Takip; returns its SEVKHARID.</summary>
    Private Shared Function Kur(Car As String, Takip As String, Optional Miktar As Decimal = 30) As Integer
        ' The customer card and identity row are written only once per code, because Kur can be
        ' called more than once for the same customer.
        If CInt(Sql("SELECT COUNT(*) FROM CARKART WHERE CARKOD=@p0", Car)) = 0 Then
            Sql("INSERT INTO CARKART(CARKOD,CARUNVAN,CARYAZADRNO,CARVERDAIRE,CARVERHESNO) VALUES(@p0,@p1,1,'Merkez','123')", Car, Car & " AS")
            Sql("INSERT INTO KIMLIKLER(KIMKOD,KIMMERNISNO) VALUES(@p0,'11111111111')", Car)
        End If
        ' The order quantity is fixed at 100, and the customer code also fills SEVKHARCARUNVAN.
        ' The new line's id is returned.
        Return CInt(Sql("INSERT INTO TSEVKEMRHAR(SEVKEMRTAKIPNO,SEVKHARSTKKOD,SEVKHARSTKCINS,SEVKHARMIKTAR,SEVKHARCARKOD,SEVKHARCARUNVAN,SEVKHARSIPMIKTAR) " &
                        "VALUES(@p0,'STK1','STK1 Cinsi',@p1,@p2,@p2,100) SELECT SCOPE_IDENTITY()", Takip, Miktar, Car))
    End Function

    Private Shared Sub Adres(Car As String, Modul As Integer, Konu As Integer, Tip As Integer, Item As Integer, Adr As String)
        ' The city and contact are derived from Adr, so assertions can recognise each address by
        ' its text.
        Sql("INSERT INTO ADRESLER(ADRMODUL,ADRKONU,ADRKOD1,ADRTIP,ADRITEMNO,ADRADRES1,ADRIL,ADRPOSTAKOD,ADRTEL1,ADRYETKILI) VALUES(@p0,@p1,@p2,@p3,@p4,@p5,@p6,'34000','555',@p7)",
            Modul, Konu, Car, Tip, Item, Adr, Adr & " Il", Adr & " Yetkili")
    End Sub

    Private Shared Function SipTip() As Integer
        ' The seed comes from a new GUID's hash, so separate calls draw separate numbers from
        ' 1,000,000 upward.
        Dim No = New Random(Guid.NewGuid.GetHashCode).Next(1000000, Integer.MaxValue)
        Sql("INSERT INTO SIPFISTIP(SIPFTNO,SIPFTKOD,SIPFTONAY) VALUES(@p0,@p1,1)", No, "Kapama" & No)
        ' The same number is registered again in the master database named by Islemler.MasterName.
        Sql("INSERT INTO " & Islemler.MasterName & "..SIPGENFISTIP(SIPGENFTNO,SIPGENFTTIP,SIPGENFTACKAPA) VALUES(@p0,2,2)", No)
        Return No
    End Function

    ''' <summary>Answers the address picker with the row at handle H.</summary>
    Private Shared Function Secim(H As Integer) As Action(Of Form)
        ' The picker's row at handle H is focused and double-clicked.
        Return Sub(f)
                   Dim a = CType(f, ObredexCariForms.FrmListCarAdres)
                   a.GridView1.FocusedRowHandle = H
                   Tetikle(a.GridControl1, "OnDoubleClick", EventArgs.Empty)
               End Sub
    End Function

    <Fact>
    Public Sub SevkSatirlariKapamaSiparisiOlur()
        Dim Car = Kod("C"), T1 = Kod("T"), T2 = Kod("T"), Tip = SipTip()
        Dim A1 = Siparis(Car, T1, 100), A2 = Siparis(Car, T2, 50)
        Sql("UPDATE SIPFIS SET SIPFISADRESNO=5,SIPFISIL='Bursa',SIPFISPOSTAKOD='16000' WHERE SIPFISREFNO=@p0", A1)
        ' S1 takes the default 30 and S2 takes 45.
        Dim S1 = Kur(Car, T1), S2 = Kur(Car, T2, 45)
        ' Two addresses of different ADRTIP. The picker answers below expect "Depo" at row 0 and
        ' "Merkez" at row 1.
        Adres(Car, 2, 1, 2, 1, "Depo")
        Adres(Car, 2, 1, 3, 1, "Merkez")
        Dim Teslim = CInt(Sql("INSERT INTO TTANTESLIMAT(TESLIMATACIKLAMA) VALUES('Kargo') SELECT SCOPE_IDENTITY()"))
        Using frm As New FrmSevkBekleyenGiris(New List(Of Integer) From {S1, S2}, "")
            frm.Show()
            Assert.Equal(2, frm.GridView2.DataRowCount)
            Assert.Equal({30D, 45D}, {CDec(frm.GridView2.GetRowCellValue(0, "SEVKHARMIKTAR")), CDec(frm.GridView2.GetRowCellValue(1, "SEVKHARMIKTAR"))})
            ' The first shipping address comes from A1's header: number 5, the address text
            ' written by Siparis, and the city and postal code set above.
            Assert.Equal({"5", "Sevk Adresi", "Bursa", "16000"}, {frm.txtSevkAdresNo.EditValue.ToString, frm.txtSevkAdres.Text, frm.txtSevkIl.Text, frm.txtSevkPostaKodu.Text})

            Cevapla(Secim(0))
            ' The second button opens the address picker.
            frm.txtSevkAdresNo.PerformClick(frm.txtSevkAdresNo.Properties.Buttons(1))
            Cevapla(Secim(1))
            frm.txtFatAdresNo.PerformClick(frm.txtFatAdresNo.Properties.Buttons(1))
            Assert.Equal(0, Kalan)
            Assert.Equal({"2", "Depo", "Depo Il", "Depo Yetkili", "555"}, {frm.txtSevkAdresNo.EditValue.ToString, frm.txtSevkAdres.Text, frm.txtSevkIl.Text, frm.txtSevkYetkili.Text, frm.txtSevkAdrTelNo.Text})
            Assert.Equal({"3", "Merkez", "Merkez Il", "Merkez Yetkili", "34000"}, {frm.txtFatAdresNo.EditValue.ToString, frm.txtFatAdr1.Text, frm.txtFatAdrIl.Text, frm.txtFatAdrYetkili.Text, frm.txtFatPostaKodu.Text})

            ' The new order type must be among the combo's rows.
            Assert.Single(CType(frm.txtSiparisTipi.Properties.DataSource, DataTable).Select("SIPFTNO=" & Tip))
            frm.txtSiparisTipi.EditValue = Tip
            frm.txtTeslimat.EditValue = Teslim
            ' The second box is the completion notice.
            Cevapla(Tamam, Tamam)
            frm.btnKaydet.PerformClick()
            Assert.Equal(0, Kalan)
            Assert.Equal("Kayıt İşlemi Tamamlandı ...", Mesajlar(1))
        End Using

        Dim Yeni = CInt(Sql("SELECT SEVKHARSIPREFNO FROM TSEVKEMRHAR WHERE SEVKHARID=@p0", S1))
        ' Both shipment lines must now point to the same new order.
        Assert.Equal(Yeni, CInt(Sql("SELECT SEVKHARSIPREFNO FROM TSEVKEMRHAR WHERE SEVKHARID=@p0", S2)))
        Dim F = Tablo("SELECT * FROM SIPFIS WHERE SIPFISREFNO=@p0", Yeni).Rows(0)
        ' The title comes from the customer card, not from the orders. The header holds the picked
        ' address 2, the identity number from KIMLIKLER, and the delivery id in ACIKLAMA2.
        Assert.Equal($"{Car}|{Car} AS|{Tip}|2|2|2|Depo|11111111111|{Teslim}",
                     String.Join("|", F("SIPFISCARKOD"), F("SIPFISCARUNVAN"), F("SIPFISTIPI"), F("SIPFISAKFLAG"), F("SIPFISGCFLAG"), F("SIPFISADRESNO"), F("SIPFISADRES1"), F("SIPFISTCKIMLIKNO"), F("SIPFISACIKLAMA2")))
        Dim H = Tablo("SELECT SIPHARTAKIPNO,SIPHARAKFLAG,SIPHARMIKTAR,SIPHARTUTAR FROM SIPHAR WHERE SIPHARREFNO=@p0 ORDER BY SIPHARMIKTAR", Yeni)
        ' At Siparis's price of 12.5, the amounts are 30 × 12.5 = 375 and 45 × 12.5 = 562.5.
        Assert.Equal($"{T1} 2 30 375|{T2} 2 45 562.5", String.Join("|", H.Rows.Cast(Of DataRow).Select(Function(r) $"{r(0)} {r(1)} {CDec(r(2)):0.##} {CDec(r(3)).ToString("0.##", CultureInfo.InvariantCulture)}")))
        ' Twelve total rows, konu 80 to 91. Konu 80 holds the invoice address number 3, and 85
        ' holds its first address line.
        Assert.Equal(12, Sql("SELECT COUNT(*) FROM SIPFISTOPLAM WHERE SPTREFNO=@p0 AND SPTKONU BETWEEN 80 AND 91", Yeni))
        Assert.Equal(3, Sql("SELECT SPTTAMSAYI1 FROM SIPFISTOPLAM WHERE SPTREFNO=@p0 AND SPTKONU=80", Yeni))
        Assert.Equal("Merkez", Sql("SELECT SPTACIKLAMA1 FROM SIPFISTOPLAM WHERE SPTREFNO=@p0 AND SPTKONU=85", Yeni))
        ' Ordered by ref no: A1 has 30 delivered and 70 left, A2 has 45 delivered and 5 left.
        Assert.Equal({30D, 70D, 45D, 5D}, Tablo("SELECT SIPHARTESMIKTAR,SIPHARKALMIKTAR FROM SIPHAR WHERE SIPHARREFNO IN (@p0,@p1) ORDER BY SIPHARREFNO", A1, A2).Rows.Cast(Of DataRow).SelectMany(Function(r) {CDec(r(0)), CDec(r(1))}))
    End Sub

    <Fact>
    Public Sub FaturaAdresiKayitliAdrestenGelirYoksaTemizlenir()
        Dim Car = Kod("C"), Takip = Kod("T")
        Siparis(Car, Takip, 100)
        Dim Sevk = Kur(Car, Takip)
        ' Each earlier row fails one condition only (the card's CARYAZADRNO is 1).
        Adres(Car, 2, 1, 3, 2, "Baska Item")
        Adres(Car, 43, 1, 3, 1, "Baska Modul")
        Adres(Car, 2, 2, 3, 1, "Baska Konu")
        Adres(Car, 2, 1, 4, 1, "Baska Tip")
        ' This row alone matches on all of module 2, konu 1, tip 3 and item 1.
        Adres(Car, 2, 1, 3, 1, "Dogru")
        Using frm As New FrmSevkBekleyenGiris(New List(Of Integer) From {Sevk}, Car)
            ' The phone is set beforehand and is expected to survive both lookups.
            frm.txtFatAdrTelNo.Text = "444"
            ' The postal code 34000 is the one that Adres writes.
            frm.FaturaAdresGetir(Car, 3, "Kayıtlı")
            Assert.Equal({"Dogru", "Dogru Il", "34000", "444"}, {frm.txtFatAdr1.Text, frm.txtFatAdrIl.Text, frm.txtFatPostaKodu.Text, frm.txtFatAdrTelNo.Text})
            ' No row has tip 5, so the address fields are cleared.
            frm.FaturaAdresGetir(Car, 5, "Kayıtlı")
            Assert.Equal({"", "", "", "444"}, {frm.txtFatAdr1.Text, frm.txtFatAdrIl.Text, frm.txtFatPostaKodu.Text, frm.txtFatAdrTelNo.Text})
        End Using
    End Sub

    <Fact>
    Public Sub TipsizVeGecmisTarihliKapamaReddedilir()
        Dim Car = Kod("C"), Takip = Kod("T")
        Siparis(Car, Takip, 100)
        Dim Sevk = Kur(Car, Takip)
        ' With no due date on the line, the final save fails.
        Sql("UPDATE SIPHAR SET SIPHARTERMINTAR=NULL WHERE SIPHARTAKIPNO=@p0", Takip)
        Using frm As New FrmSevkBekleyenGiris(New List(Of Integer) From {Sevk}, Car)
            frm.Show()
            ' Cancel answers the notice.
            Cevapla(Iptal)
            frm.btnKaydet.PerformClick()
            Assert.Equal(0, Kalan)
            ' Single, because Cevapla clears Mesajlar before each try.
            Assert.Equal("Lütfen Sipariş Tipi Seçiniz ...", Mesajlar.Single)
            frm.txtSiparisTipi.EditValue = SipTip()
            frm.txtSiparisTarihi.EditValue = Date.Today.AddDays(-1)
            Cevapla(Iptal)
            frm.btnKaydet.PerformClick()
            Assert.Equal(0, Kalan)
            Assert.Equal("Sipariş Tarihi Bugünden Küçük Olamaz ...", Mesajlar.Single)
            ' The line has no due date and fails on save: the error is shown and no transaction is
            ' left pending.
            frm.txtSiparisTarihi.EditValue = Date.Today
            ' The first box is answered with OK, and the second box carries the error.
            Cevapla(Tamam, Tamam)
            frm.btnKaydet.PerformClick()
            Assert.Equal(0, Kalan)
            Assert.Contains("Date", Mesajlar(1))
            Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM pg_stat_activity WHERE state='idle in transaction'")))
        End Using
        ' No closing header was written for this customer, and the shipment line still has no
        ' order reference.
        Assert.Equal(0, Sql("SELECT COUNT(*) FROM SIPFIS WHERE SIPFISCARKOD=@p0 AND SIPFISAKFLAG=2", Car))
        Assert.Equal(0, Sql("SELECT SEVKHARSIPREFNO FROM TSEVKEMRHAR WHERE SEVKHARID=@p0", Sevk))
    End Sub

    <Fact>
    Public Sub ToplamKodlariYazilirVeGeriOkunur()
        Dim Car = Kod("C"), Takip = Kod("T")
        ' Each address text holds the number of the total konu it is stored under, 81 to 91.
        ' FATADRNO 7 goes to konu 80.
        Dim Fis As New ModelSiparisGrup.SIPFIS With {.SIPFISCARKOD = Car, .SIPFISAKFLAG = 1, .SIPFISGCFLAG = 2, .SIPFISFATADRNO = 7,
            .SIPFISADRSEVKYETKILI = "81", .SIPFISADRSEVKTELEFON = "82", .SIPFISFATADRYETKILI = "83", .SIPFISFATADRTELEFON = "84",
            .SIPFISFATADR1 = "85", .SIPFISFATADR2 = "86", .SIPFISFATADR3 = "87", .SIPFISFATADRULKE = "88", .SIPFISFATADRIL = "89",
            .SIPFISFATADRILCE = "90", .SIPFISFATADRPOSTA = "91"}
        Fis.SIPHAREKET.Add(New ModelSiparisGrup.SIPHAR With {.SIPHARTAKIPNO = Takip, .SIPHARAKFLAG = 1, .SIPHARGCFLAG = 2, .SIPHARCARKOD = Car, .SIPHARSIRANO = 1, .SIPHARMIKTAR = 100})
        Dim RefNo As Integer
        Using Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
            Baglan.Open()
            ' ManageSiparis writes the order directly, without the screen.
            Dim Yaz As New Obredex.Data.Eta.Manage.ManageSiparis(New SqlCommand With {.Connection = Baglan}, Islemler.MasterName, Islemler.KulKod)
            RefNo = Yaz.CreateSiparis(New List(Of ModelSiparisGrup.SIPFIS) From {Fis})(0).RefNo
        End Using
        Dim Beklenen = String.Join(",", Enumerable.Range(81, 11))
        Dim Dt = Tablo("SELECT SPTKONU,SPTACIKLAMA1,SPTTAMSAYI1 FROM SIPFISTOPLAM WHERE SPTREFNO=@p0 ORDER BY SPTKONU", RefNo)
        ' Rows are ordered by konu. Konu 80 is read from SPTTAMSAYI1 and the rest from
        ' SPTACIKLAMA1, giving "7,81,…,91".
        Assert.Equal("7," & Beklenen, String.Join(",", Dt.Rows.Cast(Of DataRow).Select(Function(r) If(CInt(r(0)) = 80, r(2), r(1)))))

        ' The screen finds the order through the shipment line on the same tracking number and is
        ' expected to read the totals back.
        Using frm As New FrmSevkBekleyenGiris(New List(Of Integer) From {Kur(Car, Takip)}, Car)
            Assert.Equal(7, CInt(frm.txtFatAdresNo.EditValue))
            ' The text boxes are listed in konu order, 81 to 91.
            Assert.Equal(Beklenen, String.Join(",", {frm.txtSevkYetkili, frm.txtSevkAdrTelNo, frm.txtFatAdrYetkili, frm.txtFatAdrTelNo, frm.txtFatAdr1, frm.txtFatAdr2,
                                                     frm.txtFatAdr3, frm.txtFatAdrUlke, frm.txtFatAdrIl, frm.txtFatAdrIlce, frm.txtFatPostaKodu}.Select(Function(t) t.Text)))
        End Using
    End Sub

    <Fact>
    Public Sub MizanTeslimVeKalanMiktariHesaplar()
        Dim Car = Kod("C"), Takip = Kod("T")
        Dim Acilis = Siparis(Car, Takip, 100)
        ' One opening line of 100 and two closing lines of 30 and 45 share the tracking number.
        ' K1's date is later than K2's.
        Dim K1 = Siparis(Car, Takip, 30, AkFlag:=2), K2 = Siparis(Car, Takip, 45, AkFlag:=2)
        Sql("UPDATE SIPHAR SET SIPHARTAR=@p0 WHERE SIPHARREFNO=@p1", New Date(2030, 2, 1), K1)
        Sql("UPDATE SIPHAR SET SIPHARTAR=@p0 WHERE SIPHARREFNO=@p1", New Date(2030, 1, 15), K2)
        Using Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
            Baglan.Open()
            ' The balance is run with only K2's ref no.
            Call New Obredex.Data.Eta.Mizan(New SqlCommand With {.Connection = Baglan}).Siparis(K2)
        End Using
        Dim R = Tablo("SELECT SIPHARTESMIKTAR,SIPHARKALMIKTAR,SIPHARTESSONTAR FROM SIPHAR WHERE SIPHARREFNO=@p0", Acilis).Rows(0)
        ' Delivered is 30 + 45 = 75, and left is 100 - 75 = 25.
        Assert.Equal({75D, 25D}, {CDec(R(0)), CDec(R(1))})
        ' The last delivery date is the later of the two closing dates (K1's), even though the run
        ' was started from K2.
        Assert.Equal(New Date(2030, 2, 1), CDate(R(2)))
        ' K1's own remainder stays at the full 30 that Siparis wrote.
        Assert.Equal(30D, CDec(Sql("SELECT SIPHARKALMIKTAR FROM SIPHAR WHERE SIPHARREFNO=@p0", K1)))
    End Sub
End Class
