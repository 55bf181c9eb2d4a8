Imports ObredexCommon

''' <summary>
''' The main window: one bar button a screen. Direction, delivery state and customer code chosen
''' here go to the order-line list.
''' </summary>
Public Class FrmAna
    Private Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)

    Private Sub FrmAna_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The enum values are used as item indexes, so the item order of cmbGC and cmbTeslim has
        ' to match the GC and TeslimTipi enums. The selected indexes are passed on to
        ' FrmSiparisKalemList below.
        cmbGC.SelectedIndex = FrmSiparisKalemList.GC.Tumu
        cmbTeslim.SelectedIndex = FrmSiparisKalemList.TeslimTipi.Bekliyor
    End Sub

    Private Sub btnKalemListe_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKalemListe.ItemClick
        Try
            Dim frm As New FrmSiparisKalemList(cmbGC.SelectedIndex, cmbTeslim.SelectedIndex, txtCarKod.Text.Trim, False)
            frm.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSevkEmirleri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSevkEmirleri.ItemClick
        Try
            Dim frm As New FrmSevkEmrList(False)
            frm.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnSevkBekleyen_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSevkBekleyen.ItemClick
        Try
            Dim Secim As New FrmSevkEmrList(True)
            ' The code continues only on OK. The picked rows' SEVKHARID values are then passed on
            ' together with the customer code typed in this window.
            If Secim.ShowDialog <> DialogResult.OK Then Exit Sub
            Dim Liste As List(Of Integer) = Secim.Result.Select(Function(r) r.SEVKHARID).ToList
            Dim frm As New FrmSevkBekleyenGiris(Liste, txtCarKod.Text.Trim)
            frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnUretimTakip_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUretimTakip.ItemClick
        Try
            ' The direction and delivery state are fixed to Satis and Bekliyor here, and the combo
            ' choices are not used.
            Dim Secim As New FrmSiparisKalemList(FrmSiparisKalemList.GC.Satis, FrmSiparisKalemList.TeslimTipi.Bekliyor, True)
            If Secim.ShowDialog <> DialogResult.OK Then Exit Sub
            ' Only the TakipNo of the first picked row is passed on.
            Dim frm As New FrmUretimBildirim(Secim.IResult(0).TakipNo, FrmUretimBildirim.BldType.TakipNo)
            frm.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnUretimStok_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUretimStok.ItemClick
        Try
            ' In picker mode FrmListStk clears Result and adds exactly one card before closing
            ' with OK, so Result(0) is that card.
            Dim Secim As New ObredexStokForms.FrmListStk(True)
            If Secim.ShowDialog <> DialogResult.OK Then Exit Sub
            Dim frm As New FrmUretimBildirim(Secim.Result(0).StkKod, FrmUretimBildirim.BldType.Stok)
            frm.Show()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub btnKapat_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKapat.ItemClick
        Close()
    End Sub
End Class
