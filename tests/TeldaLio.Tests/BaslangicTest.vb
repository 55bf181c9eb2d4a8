Imports ObredexCommon

''' <summary>
''' Each test class calls Hazirla from its constructor; Hazirla runs Program.Ayarla on the first
''' call only, so the settings are loaded once per run.
''' </summary>
Public Class BaslangicTest
    Public Sub New()
        Hazirla()
    End Sub

    ''' <summary>Answers a picker: focuses the row whose field holds the value and presses Enter.</summary>
    Private Shared Function Sec(Alan As String, Deger As String) As Action(Of Form)
        ' The lambda is meant as a Cevapla answer. It takes the first grid on the modal window,
        ' focuses the row that Satir finds, and sends Enter through the grid's protected
        ' OnKeyDown. When nothing matches, Satir returns -1.
        Return Sub(f)
                   Dim Grid = f.Controls.OfType(Of DevExpress.XtraGrid.GridControl).First
                   Dim V = CType(Grid.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                   V.FocusedRowHandle = Satir(V, Alan, Deger)
                   Tetikle(Grid, "OnKeyDown", New KeyEventArgs(Keys.Enter))
               End Sub
    End Function

    <Fact>
    Public Sub AyarlarIslemlereGirerVeGirislerEkranlariAcar()
        Assert.Equal("TEST", Islemler.KulKod)
        Assert.Equal("TELDATEST", Islemler.SirketName)
        Assert.Contains("14331", Islemler.Command.Connection.ConnectionString)
        Assert.Equal(1, Obredex.Params.ParamList.Depo.KAnaDepoKodu)
        ' Fresh codes keep this test's rows apart from rows that other tests or runs leave behind.
        Dim Car = Kod("C"), Takip = Kod("T"), Stk = Kod("S")
        Siparis(Car, Takip, 10, StkKod:=Stk)
        Sql("INSERT INTO STKKART VALUES(@p0,'Cins','AD')", Stk)
        Sql("INSERT INTO TSEVKEMRHAR(SEVKEMRTAKIPNO,SEVKHARSTKKOD,SEVKHARMIKTAR) VALUES(@p0,@p1,4)", Takip, Stk)
        Dim Kapama As FrmSevkBekleyenGiris = Nothing
        Using frm As New FrmAna
            frm.Show()
            ' These two buttons open lists without a modal picker, so no answers are queued for
            ' them. Both forms are checked among the open forms at the end.
            frm.btnKalemListe.PerformClick()
            frm.btnSevkEmirleri.PerformClick()
            ' Answers for the next button, btnSevkBekleyen. The picker chooses the shipment line
            ' by tracking number. The window that opens after it is kept as Kapama and closed.
            Cevapla(Sec("SEVKEMRTAKIPNO", Takip), Sub(f)
                                                      Kapama = f
                                                      f.Close()
                                                  End Sub)
            frm.btnSevkBekleyen.PerformClick()
            ' Queued for btnUretimTakip: its picker chooses the order line by tracking number.
            Cevapla(Sec("SIPHARTAKIPNO", Takip))
            frm.btnUretimTakip.PerformClick()
            ' Queued for btnUretimStok: its picker chooses by stock code, so that screen gets the
            ' stock and an empty tracking number.
            Cevapla(Sec("STKKOD", Stk))
            frm.btnUretimStok.PerformClick()
            ' Zero means every queued answer met its window.
            Assert.Equal(0, Kalan)
            Assert.Equal(Takip, Kapama.GridView2.GetRowCellValue(0, "SEVKEMRTAKIPNO"))
            ' Using disposes only the main form, so the other open forms are collected here and
            ' closed at the end.
            Dim Acik = Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot frm).ToList
            Assert.Contains(Acik, Function(f) TypeOf f Is FrmSiparisKalemList)
            Assert.Contains(Acik, Function(f) TypeOf f Is FrmSevkEmrList)
            Dim Uretim = Acik.OfType(Of FrmUretimBildirim).ToList
            ' The two production screens are expected in the order their buttons were pressed.
            Assert.Equal({Takip, ""}, Uretim.Select(Function(f) f.txtTakipNo.Text))
            Assert.Equal({Stk, Stk}, Uretim.Select(Function(f) f.txtStkKod.Text))
            For Each f In Acik
                f.Close()
            Next
        End Using
    End Sub
End Class
