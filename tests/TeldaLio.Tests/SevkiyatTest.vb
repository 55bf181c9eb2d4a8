Imports System.Drawing
Imports System.IO
Imports System.Text
Imports DevExpress.LookAndFeel.DXSkinColors
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Covers the shipment order screens: a new order proposed from order lines, an order edited from
''' the list, the picker, packaging, cell colours, export and the save checks.
''' </summary>
Public Class SevkiyatTest
    Public Sub New()
        Hazirla()
    End Sub

    ''' <summary>Inserts a shipment order line (and its header when FisId is 0); returns the header id.</summary>
    Private Shared Function Emir(Car As String, Takip As String, Miktar As Decimal, SipMiktar As Decimal, Optional FisId As Integer = 0) As Integer
        ' A FisId of 0 writes a header first; SCOPE_IDENTITY in the same batch returns its id, and
        ' the line references that id. Passing an existing id appends another line to that header.
        If FisId = 0 Then FisId = CInt(Sql("INSERT INTO TSEVKEMR(SEVKEMRTAR,SEVKEMRILKKULKOD) VALUES(@p0,'TEST') SELECT SCOPE_IDENTITY()", Date.Today))
        ' The stock is fixed to STK1, the same default stock that Siparis writes, so the shipment
        ' lines match those order lines.
        Sql("INSERT INTO TSEVKEMRHAR(SEVKHARFISID,SEVKEMRTAKIPNO,SEVKHARSTKKOD,SEVKHARSTKCINS,SEVKHARMIKTAR,SEVKHARCARKOD,SEVKHARCARUNVAN,SEVKHARSIPMIKTAR) " &
            "VALUES(@p0,@p1,'STK1','STK1 Cinsi',@p2,@p3,@p4,@p5)", FisId, Takip, Miktar, Car, Car & " Ltd", SipMiktar)
        Return FisId
    End Function

    ''' <summary>
    ''' The rows come back in insert order, so row indexes follow the order of the Emir calls.
    ''' </summary>
    Private Shared Function Hat(FisId As Integer) As DataTable
        Return Tablo("SELECT * FROM TSEVKEMRHAR WHERE SEVKHARFISID=@p0 ORDER BY SEVKHARID", FisId)
    End Function

    <Fact>
    Public Sub YeniKalanlariOnerirKaydetBaslikVeKalemleriYazar()
        Dim Car = Kod("C"), T1 = Kod("T"), T2 = Kod("T")
        Dim RefNo = Siparis(Car, T1, 10)
        Siparis(Car, T2, 5, RefNo:=RefNo, SiraNo:=2)
        ' Both rows carry SHTTIPI 2. The assertions below expect them only on the second line
        ' (SiraNo 2): package unit KOLI and amount 12. The first line gets 0.
        Sql("INSERT INTO TSIPHARTOPLAM(SHTREFNO,SHTTIPI,SHTKONU,SHTACIKLAMA1,SHTTAMSAYI1) VALUES(@p0,2,1,'KOLI',0),(@p0,2,2,'',12)", RefNo)
        ' An earlier shipment order already holds 3 of T1's 10, so the screen is expected to
        ' propose 10 - 3 = 7.
        Emir(Car, T1, 3, 10)
        Using frm As New FrmSevkiyatEmr
            ' Yeni returns False when it found lines to show. It returns True when nothing is
            ' pending, as YeniBekleyenKalemYoksaReddeder shows.
            Assert.False(frm.Yeni(New List(Of String) From {T1, T2}))
            frm.Show()
            Dim V = frm.GridView1
            Assert.Equal(2, V.DataRowCount)
            Assert.Equal(7D, CDec(V.GetRowCellValue(Satir(V, "SIPHARTAKIPNO", T1), "SIPHAREMRMIKTAR")))
            ' The value is lowered to 4, which stays within the 7 left, so the save is expected to
            ' pass the quantity check.
            V.SetRowCellValue(Satir(V, "SIPHARTAKIPNO", T1), "SIPHAREMRMIKTAR", 4D)
            ' The save opens two modal boxes, and both are answered with OK.
            Cevapla(Tamam, Tamam)
            frm.SimpleButton2.PerformClick()
            Assert.Equal(0, Kalan)
            Dim Id = CInt(frm.txtId.Text)
            Assert.Equal("TEST", Sql("SELECT SEVKEMRILKKULKOD FROM TSEVKEMR WHERE SEVKEMRID=@p0", Id))
            Dim H = Hat(Id)
            Assert.Equal({T1, T2}, H.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("SEVKEMRTAKIPNO"))).ToArray)
            ' T1's line holds the edited 4, the order quantity 10 and no package amount. T2's line
            ' keeps its full proposal of 5, because no earlier shipment order holds any of it.
            Assert.Equal({4D, 10D, 0D}, {CDec(H.Rows(0)("SEVKHARMIKTAR")), CDec(H.Rows(0)("SEVKHARSIPMIKTAR")), CDec(H.Rows(0)("SEVKHARAMBALAJMIKTAR"))})
            Assert.Equal({5D, 5D, 12D}, {CDec(H.Rows(1)("SEVKHARMIKTAR")), CDec(H.Rows(1)("SEVKHARSIPMIKTAR")), CDec(H.Rows(1)("SEVKHARAMBALAJMIKTAR"))})
            Assert.Equal({"KOLI", Car, Car & " Ltd", "STK1"}, {CStr(H.Rows(1)("SEVKHARAMBALAJBRM")), CStr(H.Rows(1)("SEVKHARCARKOD")), CStr(H.Rows(1)("SEVKHARCARUNVAN")), CStr(H.Rows(1)("SEVKHARSTKKOD"))})
        End Using
    End Sub

    <Fact>
    Public Sub ListedenAcilanEmirDegisiklikleriKendiKalemlerineYazarTeslimatiGosterir()
        Dim Car = Kod("C"), T1 = Kod("T"), T2 = Kod("T"), T3 = Kod("T"), Teslim = Kod("Kargo ")
        Dim RefNo = Siparis(Car, T1, 10)
        Siparis(Car, T2, 8, RefNo:=RefNo, SiraNo:=2)
        Siparis(Car, T3, 5)
        ' The delivery row's id is stored as text in the order header's SIPFISACIKLAMA2. The edit
        ' screen is expected to show that row's description in GridColumn12.
        Dim TeslimId = CInt(Sql("INSERT INTO TTANTESLIMAT(TESLIMATACIKLAMA) VALUES(@p0) SELECT SCOPE_IDENTITY()", Teslim))
        Sql("UPDATE SIPFIS SET SIPFISACIKLAMA2=@p0 WHERE SIPFISREFNO=@p1", TeslimId.ToString, RefNo)
        ' Baska is written before this header, so its lines are another order's lines that the
        ' save must leave alone.
        Dim Baska = Emir(Car, T3, 5, 5)
        Dim Id = Emir(Car, T1, 10, 10)
        Emir(Car, T2, 8, 8, Id)
        ' Other orders' lines: order Baska's, and the one whose SEVKHARID happens to equal this header's id.
        Dim Digerleri = Function() String.Join("/", Tablo("SELECT SEVKHARID,SEVKEMRTAKIPNO,SEVKHARMIKTAR FROM TSEVKEMRHAR WHERE SEVKHARFISID<>@p0 AND (SEVKHARID=@p0 OR SEVKHARFISID=@p1) ORDER BY SEVKHARID", Id, Baska).
                                           Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
        ' Snapshot taken before the edit. Equality afterwards shows that the save touched only
        ' this header's lines.
        Dim Once = Digerleri()
        ' These are filled inside the answer, because the edit window is gone by the time the
        ' double-click returns. A value of -1 would mean the answer never ran.
        Dim Gorulen As String = Nothing, Satirlar = -1
        Using lst As New FrmSevkEmrList(False)
            lst.Show()
            lst.GridView1.FocusedRowHandle = Satir(lst.GridView1, "SEVKEMRTAKIPNO", T1)
            ' Three answers: the first works in the edit window that the double-click opens, and
            ' the two OKs answer the boxes its save raises.
            Cevapla(Sub(f)
                        Dim e = CType(f, FrmSevkiyatEmr), V = e.GridView1
                        ' Only this header's two lines are expected, not T3's line from Baska.
                        Satirlar = V.DataRowCount
                        Gorulen = V.GetRowCellDisplayText(Satir(V, "SIPHARTAKIPNO", T1), e.GridColumn12)
                        V.SetRowCellValue(Satir(V, "SIPHARTAKIPNO", T1), "SIPHAREMRMIKTAR", 6D)
                        ' Mono's timer does not tick again inside its own Tick: Kaydet's boxes must open after it.
                        f.BeginInvoke(Sub()
                                          e.SimpleButton2.PerformClick()
                                          ' If the save left the window open, it is closed so the
                                          ' modal loop ends and the double-click call returns.
                                          If f.DialogResult = DialogResult.None Then f.Close()
                                      End Sub)
                    End Sub, Tamam, Tamam)
            ' A double-click on the list opens the focused order for editing as a modal window.
            Tetikle(lst.GridControl1, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(0, Kalan)
        End Using
        Assert.Equal(2, Satirlar)
        Assert.Equal(Teslim, Gorulen)
        Dim H = Hat(Id)
        Assert.Equal({T1, T2}, H.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("SEVKEMRTAKIPNO"))).ToArray)
        ' The edited 6 replaces T1's 10; T2 keeps its 8.
        Assert.Equal({6D, 8D}, H.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("SEVKHARMIKTAR"))).ToArray)
        ' This proves the snapshot really holds Baska's line, so the equality below does not pass
        ' on two empty strings.
        Assert.Contains(T3, Once)
        Assert.Equal(Once, Digerleri())
    End Sub

    <Fact>
    Public Sub SeciciListeEnterIleSecilenKalemiVerir()
        Dim Car = Kod("C"), T1 = Kod("T")
        Dim Id = Emir(Car, T1, 4, 10)
        ' The header has a single line, so ExecuteScalar returns that line's id.
        Dim SatirId = CInt(Sql("SELECT SEVKHARID FROM TSEVKEMRHAR WHERE SEVKHARFISID=@p0", Id))
        Using lst As New FrmSevkEmrList(True)
            ' In picker mode lst itself is the modal window that ShowDialog shows, so the answer
            ' works on lst directly.
            Cevapla(Sub(f)
                        lst.GridView1.FocusedRowHandle = Satir(lst.GridView1, "SEVKHARID", SatirId)
                        Tetikle(lst.GridControl1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                        ' If Enter set no result, the window is closed so ShowDialog returns and
                        ' the assertion below reports the failure.
                        If f.DialogResult = DialogResult.None Then f.Close()
                    End Sub)
            Assert.Equal(DialogResult.OK, lst.ShowDialog())
            Assert.Equal(0, Kalan)
            ' Result is expected to hold exactly the focused line.
            Dim R = Assert.Single(lst.Result)
            Assert.Equal({SatirId.ToString, Id.ToString, T1, "STK1"}, {R.SEVKHARID.ToString, R.SEVKHARFISID.ToString, R.SEVKEMRTAKIPNO, R.SEVKHARSTKKOD})
        End Using
    End Sub

    <Fact>
    Public Sub AmbalajButonuSecilenStokKodunuYazar()
        Dim Car = Kod("C"), T1 = Kod("T"), Stk = Kod("AMB")
        Siparis(Car, T1, 10)
        Sql("INSERT INTO STKKART(STKKOD,STKCINSI,STKBIRIM) VALUES(@p0,'Koli','AD')", Stk)
        Using frm As New FrmSevkiyatEmr
            Assert.False(frm.Yeni(New List(Of String) From {T1}))
            frm.Show()
            Dim V = frm.GridView1
            ' The editor for the first line's packaging cell is opened, so a ButtonEdit exists
            ' whose button can be clicked.
            V.FocusedRowHandle = 0
            V.FocusedColumn = frm.GridColumn11
            V.ShowEditor()
            Dim Ed = CType(V.ActiveEditor, DevExpress.XtraEditors.ButtonEdit)
            Cevapla(Sub(f)
                        Dim s = CType(f, ObredexStokForms.FrmListStk)
                        s.GridView1.FocusedRowHandle = Satir(s.GridView1, "STKKOD", Stk)
                        Tetikle(s.GridControl1, "OnDoubleClick", EventArgs.Empty)
                        If f.DialogResult = DialogResult.None Then f.Close()
                    End Sub)
            ' The first button opens the stock picker answered above.
            Ed.PerformClick(Ed.Properties.Buttons(0))
            Assert.Equal(0, Kalan)
            ' The picked stock code is written into the line's SEVKHARAMBALAJBRM.
            Assert.Equal(Stk, V.GetRowCellValue(0, "SEVKHARAMBALAJBRM"))
        End Using
    End Sub

    <Fact>
    Public Sub EmirMiktariSiparisMiktarinaGoreRenklenir()
        Dim Car = Kod("C"), T1 = Kod("T")
        Siparis(Car, T1, 10)
        Using frm As New FrmSevkiyatEmr
            Assert.False(frm.Yeni(New List(Of String) From {T1}))
            frm.Show()
            Dim Tbl = frm.GridControl1.Controls.OfType(Of DataGridView).Single
            ' The grid control hosts a DataGridView. The table column whose Tag is the grid column
            ' links the two.
            Dim Kolon = Tbl.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.Tag Is frm.colSIPHAREMRMIKTAR).Index
            ' The painted style of the cell: the table's first row is the auto-filter row.
            Dim Renk = Function(Deger As Object) As Color
                           frm.GridView1.SetRowCellValue(0, "SIPHAREMRMIKTAR", Deger)
                           Dim Stil As New DataGridViewCellStyle
                           ' CellFormatting is raised on table row 1, the first data row, with a
                           ' fresh style, so the colour the screen picks can be read back from
                           ' Stil.
                           Tetikle(Tbl, "OnCellFormatting", New DataGridViewCellFormattingEventArgs(Kolon, 1, Nothing, GetType(String), Stil))
                           Return Stil.BackColor
                       End Function
            ' These are compared with the order quantity of 10, with nothing on earlier orders.
            ' Above it (12) or empty gives Danger, below it (6) gives Warning, and equal (10)
            ' gives Primary.
            Assert.Equal(FillColors.Danger, Renk(12D))
            Assert.Equal(FillColors.Danger, Renk(DBNull.Value))
            Assert.Equal(FillColors.Warning, Renk(6D))
            Assert.Equal(FillColors.Primary, Renk(10D))
        End Using
    End Sub

    <Fact>
    Public Sub DisaVerGorunenSatirlariDosyayaYazar()
        Dim Car = Kod("C"), T1 = Kod("T")
        Dim Id = Emir(Car, T1, 4, 10)
        ' The file name is unique per run, inside the temp folder.
        Dim Dosya = Path.Combine(Path.GetTempPath, Kod("Sevk") & ".csv")
        Try
            Using lst As New FrmSevkEmrList(False)
                lst.Show()
                ' The export dialog is answered by filling its txtDosya and pressing its
                ' btnKaydet, both found by name at any depth.
                Cevapla(Sub(f)
                            f.Controls.Find("txtDosya", True)(0).Text = Dosya
                            CType(f.Controls.Find("btnKaydet", True)(0), Button).PerformClick()
                        End Sub)
                lst.BarButtonItem3.PerformClick()
                Assert.Equal(0, Kalan)
            End Using
            ' The file must begin with the UTF-8 byte order mark.
            Assert.Equal({&HEF, &HBB, &HBF}, File.ReadAllBytes(Dosya).Take(3).Select(Function(b) CInt(b)).ToArray)
            Dim Satirlar = File.ReadAllLines(Dosya, Encoding.UTF8)
            Assert.Equal("Emir Fiş No;Takip No;Ürün Kodu;Ürün Cinsi;Müşteri Ünvanı;Emir Miktarı;Toplam Sipariş Miktarı", Satirlar(0))
            ' Fields are joined by ';' with quantities in the current culture's n2 format. Exactly
            ' one line is expected to hold T1.
            Assert.Equal(String.Join(";", Id, T1, "STK1", "STK1 Cinsi", Car & " Ltd", 4D.ToString("n2"), 10D.ToString("n2")), Assert.Single(Satirlar, Function(s) s.Contains(T1)))
        Finally
            ' The file is deleted even when an assertion fails.
            File.Delete(Dosya)
        End Try
    End Sub

    <Fact>
    Public Sub YeniBekleyenKalemYoksaReddeder()
        ' Neither line is pending: T1 is fully on a shipment order (10 of 10), and T2 is in the
        ' other direction (GcFlag 1).
        Dim Car = Kod("C"), T1 = Kod("T"), T2 = Kod("T")
        Siparis(Car, T1, 10)
        Emir(Car, T1, 10, 10)
        Siparis(Car, T2, 10, GcFlag:=1)
        Using frm As New FrmSevkiyatEmr
            ' The single box is the notice, answered with OK.
            Cevapla(Tamam)
            Assert.True(frm.Yeni(New List(Of String) From {T1, T2}))
            Assert.Equal(0, Kalan)
            Assert.Equal("Bekleyen Sipariş Bulunamadı ...", Assert.Single(Mesajlar))
        End Using
    End Sub

    <Fact>
    Public Sub KaydetKalandanFazlaEmriReddederHatadaHepsiniGeriAlir()
        Dim Car = Kod("C"), T1 = Kod("T"), T2 = Kod("T")
        Dim RefNo = Siparis(Car, T1, 10)
        Siparis(Car, T2, 5, RefNo:=RefNo, SiraNo:=2)
        ' 120 characters fit SIPHAR.SIPHARSTKCINS (150) but not TSEVKEMRHAR.SEVKHARSTKCINS (100).
        Sql("UPDATE SIPHAR SET SIPHARSTKCINS=@p0 WHERE SIPHARTAKIPNO=@p1", New String("X"c, 120), T2)
        ' An earlier shipment order holds 6 of T1's 10: 4 are left, while the ERP's own remainder is still 10.
        Dim Son = Emir(Car, T1, 6, 10)
        ' Counts what the screen writes: lines for T1 or T2 under headers newer than Son, plus
        ' headers newer than Son. Ids grow with each insert, so 0 means nothing new was written.
        Dim Yazilan = Function() CInt(Sql("SELECT COUNT(*) FROM TSEVKEMRHAR WHERE SEVKEMRTAKIPNO IN (@p0,@p1) AND SEVKHARFISID>@p2", T1, T2, Son)) +
                                 CInt(Sql("SELECT COUNT(*) FROM TSEVKEMR WHERE SEVKEMRID>@p0", Son))
        Using frm As New FrmSevkiyatEmr
            Assert.False(frm.Yeni(New List(Of String) From {T1, T2}))
            frm.Show()
            Dim V = frm.GridView1
            Dim H1 = Satir(V, "SIPHARTAKIPNO", T1)
            ' 10 ordered minus 6 already on Son leaves 4.
            Assert.Equal(4D, CDec(V.GetRowCellValue(H1, "SIPHAREMRMIKTAR")))
            ' 10 is more than the 4 left, so the save is expected to refuse.
            V.SetRowCellValue(H1, "SIPHAREMRMIKTAR", 10D)
            ' GridColumn6 is expected to show the 4 left, formatted as n2.
            Assert.Equal(4D.ToString("n2"), V.GetRowCellDisplayText(H1, frm.GridColumn6))
            ' Cancel: were the save asked instead, nothing would be written either.
            Cevapla(Iptal)
            frm.SimpleButton2.PerformClick()
            Assert.Equal(0, Kalan)
            Assert.Equal("Emir Miktarı Kalan Sipariş Miktarından Büyük Olamaz ...", Assert.Single(Mesajlar))
            Assert.Equal(0, Yazilan())

            ' Back to 4, which passes the quantity check, so the save goes on until T2's
            ' 120-character name does not fit.
            V.SetRowCellValue(H1, "SIPHAREMRMIKTAR", 4D)
            ' The first box is the question and the second is the error.
            Cevapla(Tamam, Tamam)
            frm.SimpleButton2.PerformClick()
            Assert.Equal(0, Kalan)
            ' The second box carries the database error text.
            Assert.Contains("too long", Mesajlar(1))
            ' No id is kept after the failure.
            Assert.Equal("", frm.txtId.Text)
        End Using
        ' Checked again after the form is gone: T1's line was rolled back together with the
        ' header.
        Assert.Equal(0, Yazilan())
    End Sub
End Class
