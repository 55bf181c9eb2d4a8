Imports ObredexCommon
Imports ObredexOrderForms
Imports L = TeldaLio.FrmSiparisKalemList

''' <summary>
''' Covers the order line list: its filters by direction, delivery state, customer and shipment
''' orders, the picker result, deletion, opening an order, and proposing a shipment order.
''' </summary>
Public Class SiparisKalemTest
    Public Sub New()
        Hazirla()
    End Sub

    ''' <summary>The first letters of those of the given tracking numbers that the list shows.</summary>
    Private Function Gorunen(frm As L, ParamArray Takipler() As String) As String
        ' Kod puts its prefix first, so the first letter names each tracking number. The result
        ' keeps argument order, so if only A and H are shown it is "AH".
        Return String.Concat(Takipler.Where(Function(t) Satir(frm.GridView2, "SIPHARTAKIPNO", t) >= 0).Select(Function(t) t(0)))
    End Function

    Private Function Ac(Gc As L.GC, Tes As L.TeslimTipi, Car As String) As L
        Dim frm As New L(Gc, Tes, Car, False)
        frm.Show()
        Return frm
    End Function

    Private Sub Emir(Takip As String, Miktar As Decimal)
        ' A shipment line with only the tracking number and quantity. The list's EMRMIKTAR is
        ' expected to add these up per tracking number.
        Sql("INSERT INTO TSEVKEMRHAR(SEVKEMRTAKIPNO,SEVKHARMIKTAR) VALUES(@p0,@p1)", Takip, Miktar)
    End Sub

    <Fact>
    Public Sub ListeYonTeslimVeCariSecimineGoreListeler()
        Dim Car = Kod("C"), A = Kod("A"), B = Kod("B"), O = Kod("O")
        ' A is a sale (Siparis defaults to GcFlag 2), B is a purchase, and O belongs to another
        ' customer.
        Siparis(Car, A, 10)
        Siparis(Car, B, 10, GcFlag:=1)
        Siparis(Kod("C"), O, 10)
        Using ana As New FrmAna
            ana.Show()
            ' The enum values are used as combo indexes, so they must match the item order of the
            ' combos.
            ana.cmbGC.SelectedIndex = L.GC.Satis
            ana.cmbTeslim.SelectedIndex = L.TeslimTipi.Bekliyor
            ana.txtCarKod.Text = Car
            ana.btnKalemListe.PerformClick()
            Using frm = Application.OpenForms.OfType(Of L).Last
                Assert.Equal("Satış Açma - Bekleyen Sipariş Kalem Listesi", frm.Text)
                ' B is excluded by direction and O by customer.
                Assert.Equal("A", Gorunen(frm, A, B, O))
                Assert.Equal(10D, CDec(frm.GridView2.GetRowCellValue(Satir(frm.GridView2, "SIPHARTAKIPNO", A), "SIPHARKALMIKTAR")))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub TeslimDurumuYonCariVeSevkEmriSuzgecleri()
        Dim Car = Kod("C"), A = Kod("A"), B = Kod("B"), C = Kod("C"), D = Kod("D"), E = Kod("E"), G = Kod("G"), H = Kod("H"), O = Kod("O")
        Siparis(Car, A, 10)
        Siparis(Car, B, 10, GcFlag:=1)
        Siparis(Car, C, 10)
        ' C is fully delivered: 0 left, 10 delivered.
        Sql("UPDATE SIPHAR SET SIPHARKALMIKTAR=0,SIPHARTESMIKTAR=10 WHERE SIPHARTAKIPNO=@p0", C)
        ' D is a closing line (AkFlag 2).
        Siparis(Car, D, 10, AkFlag:=2)
        Dim RefE = Siparis(Car, E, 10)
        ' E's header is not marked firm, and the list names it Teklif below.
        Sql("UPDATE SIPFIS SET SIPFISKESINFLAG=0 WHERE SIPFISREFNO=@p0", RefE)
        ' G's two shipment lines, 6 + 4, cover its whole 10.
        Siparis(Car, G, 10) : Emir(G, 6) : Emir(G, 4)
        Siparis(Car, H, 10) : Emir(H, 4)
        Siparis(Kod("C"), O, 10)
        Dim Hepsi = {A, B, C, D, E, G, H, O}
        ' Bekliyor: firm opening lines with something left; G is fully on shipment orders.
        Using frm = Ac(L.GC.Satis, L.TeslimTipi.Bekliyor, Car)
            ' B fails on direction, C has nothing left, D is closing, E is not firm, and O is
            ' another customer.
            Assert.Equal("AH", Gorunen(frm, Hepsi))
            ' H's single shipment line holds 4.
            Assert.Equal(4D, CDec(frm.GridView2.GetRowCellValue(Satir(frm.GridView2, "SIPHARTAKIPNO", H), "EMRMIKTAR")))
        End Using
        Using frm = Ac(L.GC.Satis, L.TeslimTipi.TeslimEdildi, Car)
            Assert.Equal("Satış Açma - Teslim Edilen Sipariş Kalem Listesi", frm.Text)
            ' Only C qualifies, because its remainder is 0.
            Assert.Equal("C", Gorunen(frm, Hepsi))
        End Using
        Using frm = Ac(L.GC.Satis, L.TeslimTipi.Tumu, Car)
            ' Tumu drops the delivery filter, so C, D and E join A and H. G is still expected to
            ' stay out.
            Assert.Equal("ACDEH", Gorunen(frm, Hepsi))
            Dim v = frm.GridView2
            ' The TIP text follows the line's kind: opening, closing, or a header that is not
            ' firm.
            Assert.Equal("Satış Açma", CStr(v.GetRowCellValue(Satir(v, "SIPHARTAKIPNO", A), "TIP")))
            Assert.Equal("Satış Kapama", CStr(v.GetRowCellValue(Satir(v, "SIPHARTAKIPNO", D), "TIP")))
            Assert.Equal("Teklif", CStr(v.GetRowCellValue(Satir(v, "SIPHARTAKIPNO", E), "TIP")))
        End Using
        Using frm = Ac(L.GC.Alis, L.TeslimTipi.Tumu, Car)
            Assert.StartsWith("Alış", frm.Text)
            Assert.Equal("B", Gorunen(frm, Hepsi))
        End Using
        Using frm = Ac(L.GC.Tumu, L.TeslimTipi.Tumu, Car)
            ' Tumu for direction adds the purchase B.
            Assert.Equal("ABCDEH", Gorunen(frm, Hepsi))
        End Using
        ' This constructor applies no customer filter, so O from the other customer appears too.
        Using frm As New L(False)
            frm.Show()
            Assert.Equal("ABCDEHO", Gorunen(frm, Hepsi))
        End Using
    End Sub

    <Fact>
    Public Sub SeciciOdaklananYaDaIsaretlenenKalemleriDondurur()
        Dim Car = Kod("C"), A = Kod("A"), B = Kod("B"), K = Kod("K")
        Dim RefA = Siparis(Car, A, 10)
        Siparis(Car, B, 7) : Siparis(Car, K, 3)
        ' A gets 8 left and 2 delivered, values that the picker result must carry over.
        Sql("UPDATE SIPHAR SET SIPHARKALMIKTAR=8,SIPHARTESMIKTAR=2 WHERE SIPHARTAKIPNO=@p0", A)
        ' Nothing checked: the focused line is handed back (double-click).
        Using frm As New L(L.GC.Satis, L.TeslimTipi.Bekliyor, True)
            Cevapla(Sub(f)
                        frm.GridView2.FocusedRowHandle = Satir(frm.GridView2, "SIPHARTAKIPNO", A)
                        Tetikle(frm.GridControl2, "OnDoubleClick", EventArgs.Empty)
                    End Sub)
            Assert.Equal(DialogResult.OK, frm.ShowDialog())
            Assert.Equal(0, Kalan)
            Dim r = Assert.Single(frm.IResult)
            Assert.Equal({RefA.ToString, A, "STK1", Car, Car & " Ltd"}, {r.RefNo.ToString, r.TakipNo, r.StkKod, r.CarKod, r.CarUnvan})
            ' 10 ordered, 8 left, 2 delivered.
            Assert.Equal({10D, 8D, 2D}, {r.Miktar, r.KalMiktar, r.TesMiktar})
        End Using
        ' Lines checked: only they are handed back, not the focused one (Enter).
        Using frm As New L(L.GC.Satis, L.TeslimTipi.Bekliyor, True)
            Cevapla(Sub(f)
                        Dim v = frm.GridView2
                        ' A and B are marked, while K gets focus without being marked.
                        v.SelectRow(Satir(v, "SIPHARTAKIPNO", A)) : v.SelectRow(Satir(v, "SIPHARTAKIPNO", B))
                        v.FocusedRowHandle = Satir(v, "SIPHARTAKIPNO", K)
                        Tetikle(frm.GridControl2, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                    End Sub)
            Assert.Equal(DialogResult.OK, frm.ShowDialog())
            Assert.Equal(0, Kalan)
            ' Sorted by first letter, because the order of the result is not what is tested.
            Assert.Equal({A, B}, frm.IResult.Select(Function(r) r.TakipNo).OrderBy(Function(t) t(0)))
            ' B keeps the remainder of 7 that Siparis wrote.
            Assert.Equal(7D, frm.IResult.First(Function(r) r.TakipNo = B).KalMiktar)
        End Using
    End Sub

    <Fact>
    Public Sub SilSonKalemleBirlikteBasligiSiler()
        Dim Car = Kod("C"), Takip = Kod("T")
        Dim RefNo = Siparis(Car, Takip, 10)
        Using frm As New FrmSiparisKalemList(FrmSiparisKalemList.GC.Satis, FrmSiparisKalemList.TeslimTipi.Tumu, Car, False)
            frm.Show()
            Assert.Equal(1, frm.GridView2.DataRowCount)
            frm.GridView2.FocusedRowHandle = 0
            ' The two boxes are the question and the notice after the delete.
            Cevapla(Tamam, Tamam)
            frm.btnSil.PerformClick()
            Assert.Equal(0, Kalan)
            Assert.Equal(0, frm.GridView2.DataRowCount)
        End Using
        ' The last line is gone, so its header goes too.
        Assert.Equal(0, Sql("SELECT COUNT(*) FROM SIPHAR WHERE SIPHARREFNO=@p0", RefNo))
        Assert.Equal(0, Sql("SELECT COUNT(*) FROM SIPFIS WHERE SIPFISREFNO=@p0", RefNo))
    End Sub

    <Fact>
    Public Sub SilTeslimEdilmisiReddederDigerKalemlerleBaslikKalir()
        Dim Car = Kod("C"), T = Kod("T"), A = Kod("A"), B = Kod("B")
        ' The same tracking number T is used twice: an opening line under Ref1 and a closing line
        ' (AkFlag 2) under its own header.
        Dim Ref1 = Siparis(Car, T, 10)
        Siparis(Car, T, 10, AkFlag:=2)
        Dim Ref2 = Siparis(Car, A, 5)
        Siparis(Car, B, 6, RefNo:=Ref2, SiraNo:=2)
        Using frm = Ac(L.GC.Satis, L.TeslimTipi.Tumu, Car)
            Dim v = frm.GridView2
            ' A closing line with the same tracking number: refused, nothing deleted.
            v.FocusedRowHandle = Satir(v, "SIPHARTAKIPNO", T)
            ' The single box is the refusal notice.
            Cevapla(Tamam)
            frm.btnSil.PerformClick()
            Assert.Equal(0, Kalan)
            Assert.Contains("Teslim Edilmiş Sipariş Kalemi Silenemez", Mesajlar(0))
            ' Both of T's lines remain, opening and closing.
            Assert.Equal(2, CInt(Sql("SELECT COUNT(*) FROM SIPHAR WHERE SIPHARTAKIPNO=@p0", T)))
            Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM SIPFIS WHERE SIPFISREFNO=@p0", Ref1)))
            ' The question answered with Cancel deletes nothing.
            v.FocusedRowHandle = Satir(v, "SIPHARTAKIPNO", A)
            ' Cancel answers the confirmation question.
            Cevapla(Iptal)
            frm.btnSil.PerformClick()
            Assert.Equal(0, Kalan)
            Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM SIPHAR WHERE SIPHARTAKIPNO=@p0", A)))
            ' Another line remains on the order: only the line goes, the header stays.
            v.FocusedRowHandle = Satir(v, "SIPHARTAKIPNO", A)
            ' Question and notice, both answered with OK.
            Cevapla(Tamam, Tamam)
            frm.btnSil.PerformClick()
            Assert.Equal(0, Kalan)
            ' T's rows and B still show, and A is gone.
            Assert.Equal("TB", Gorunen(frm, T, A, B))
        End Using
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM SIPHAR WHERE SIPHARTAKIPNO=@p0", A)))
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM SIPHAR WHERE SIPHARTAKIPNO=@p0", B)))
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM SIPFIS WHERE SIPFISREFNO=@p0", Ref2)))
    End Sub

    <Fact>
    Public Sub CiftTiklamaKaleminSiparisiniAcar()
        Dim Car = Kod("C"), A = Kod("A"), B = Kod("B")
        Dim RefNo = Siparis(Car, A, 5)
        Siparis(Car, B, 6, RefNo:=RefNo, SiraNo:=2)
        Dim Goster As String = Nothing
        Using frm = Ac(L.GC.Satis, L.TeslimTipi.Tumu, Car)
            ' B is the second line of its order.
            frm.GridView2.FocusedRowHandle = Satir(frm.GridView2, "SIPHARTAKIPNO", B)
            ' The order window is expected to load the whole order, with both lines in SiraNo
            ' order.
            Cevapla(Sub(f)
                        Dim s = CType(f, FrmSiparis)
                        Goster = String.Join("|", s.txtRefNo.Text, s.txtCarKod.Text, s.txtCarUnvan.Text, s.txtTarih.Text,
                                             s.GridView1.DataRowCount, s.GridView1.GetRowCellValue(0, "SIPHARTAKIPNO"), s.GridView1.GetRowCellValue(1, "SIPHARTAKIPNO"))
                        f.Close()
                    End Sub)
            Tetikle(frm.GridControl2, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(0, Kalan)
        End Using
        ' The date is expected in the dd.MM.yyyy form.
        Assert.Equal(String.Join("|", RefNo, Car, Car & " Ltd", Date.Today.ToString("dd.MM.yyyy"), 2, A, B), Goster)
    End Sub

    <Fact>
    Public Sub SevkiyatEmriIsaretliKalemlerinKalaniniOnerir()
        Dim Car = Kod("C"), A = Kod("A"), B = Kod("B"), K = Kod("K")
        ' A has 10 ordered and 4 already on a shipment line, so 6 is expected as the proposal.
        Siparis(Car, A, 10) : Emir(A, 4)
        ' K is never marked, so it must not appear among the proposals.
        Siparis(Car, B, 5) : Siparis(Car, K, 7)
        Dim Oneri As New Dictionary(Of String, Decimal)
        Using frm = Ac(L.GC.Satis, L.TeslimTipi.Bekliyor, Car)
            Dim v = frm.GridView2
            v.SelectRow(Satir(v, "SIPHARTAKIPNO", A)) : v.SelectRow(Satir(v, "SIPHARTAKIPNO", B))
            Cevapla(Sub(f)
                        Dim g = CType(f, FrmSevkiyatEmr).GridView1
                        For i = 0 To g.DataRowCount - 1
                            Oneri(g.GetRowCellValue(i, "SIPHARTAKIPNO").ToString) = CDec(g.GetRowCellValue(i, "SIPHAREMRMIKTAR"))
                        Next
                        ' The window closes without saving, so no shipment line is written; the
                        ' last assertion checks this for B.
                        f.Close()
                    End Sub)
            ' This button opens the shipment order screen for the marked lines.
            frm.BarButtonItem6.PerformClick()
            Assert.Equal(0, Kalan)
        End Using
        Assert.Equal(2, Oneri.Count)
        Assert.Equal(6D, Oneri(A))
        Assert.Equal(5D, Oneri(B))
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM TSEVKEMRHAR WHERE SEVKEMRTAKIPNO=@p0", B)))
    End Sub
End Class
