' Builds a sales order from a set of shipment-order lines passed in by ID. The constructor loads
' those lines into DtList and shows them in GridControl2. It fills the shipping and invoice
' address editors from the order header (SIPFIS) and totals rows (SIPFISTOPLAM) of the first
' line's source order, and binds the order-type and address-number lookups. The two address
' buttons let the user replace either address from the customer's saved addresses. btnKaydet then,
' in one transaction, creates a single order holding one line per DtList row and writes the new
' reference number back to every source shipment line. The form opens and closes its own
' connection, Baglan, around each operation.
Imports System.Data.SqlClient
Imports System.Text
Imports ObredexCommon

Public Class FrmSevkBekleyenGiris
    ''' <summary>
    ''' A separate connection built from the shared command's connection string, so this form's
    ''' transaction does not share the application's open connection.
    ''' </summary>
    Private Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    Private Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
    ''' <summary>
    ''' Starts as the constructor argument, but the constructor replaces it with SIPFISCARKOD when
    ''' the source order header is found; the address pickers and the save use the resulting value.
    ''' </summary>
    Private CarKod As String = ""
    ''' <summary>
    ''' Accumulates one row per shipment-line ID across repeated Fill calls; the save builds order
    ''' lines from it and writes back to each row's SEVKHARID.
    ''' </summary>
    Private DtList As New DataTable
    Private MusteriTip As String = ""
    ''' <summary>
    ''' Set to True only around code-driven EditValue assignments to txtSevkAdresNo and
    ''' txtFatAdresNo, and reset right after each one.
    ''' </summary>
    Private AdrBekle As Boolean = False
    Public Sub New(_List As List(Of Integer), _CarKod As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CarKod = _CarKod
        ' Closing first keeps Open from throwing if the connection was left open.
        If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Baglan.Open()
        Dim Komut As New SqlCommand
        Komut.Connection = Baglan
        ' Lists only order types with SIPFTONAY=1 that also have a matching row in the master
        ' database's SIPGENFISTIP; the lookup hides SIPFTNO and shows SIPFTKOD, so EditValue holds
        ' the number.
        Komut.CommandText = "select SIPFTNO,SIPFTKOD from SIPFISTIP," & Islemler.MasterName & "..SIPGENFISTIP WITH(NOLOCK) WHERE SIPFTONAY=1 AND SIPGENFTNO=SIPFTNO AND SIPGENFTTIP=2
AND SIPGENFTACKAPA=2 ORDER BY SIPFTNO"
        Dim da = New SqlDataAdapter(Komut)
        Dim dt As New DataTable
        da.Fill(dt)
        Dim clm_sipFTNO = New DevExpress.XtraEditors.Controls.LookUpColumnInfo() With {.Visible = False, .FieldName = "SIPFTNO"}
        Dim clm_sipFTKOD = New DevExpress.XtraEditors.Controls.LookUpColumnInfo() With {.Visible = True, .FieldName = "SIPFTKOD", .Caption = "Lütfen Seçim Yapınız .."}
        txtSiparisTipi.Properties.Columns.Add(clm_sipFTNO)
        txtSiparisTipi.Properties.Columns.Add(clm_sipFTKOD)
        txtSiparisTipi.Properties.DataSource = dt
        txtSiparisTipi.Properties.ValueMember = "SIPFTNO"
        txtSiparisTipi.Properties.DisplayMember = "SIPFTKOD"
        ' Built with the same command while Baglan is still open, and given txtTeslimat, whose
        ' EditValue the save later stores as SIPFISACIKLAMA2.
        Dim TeslimatTip = New ObredexCommon.Obredex.Data.TTech.Repository.TeslimatTip(Komut, txtTeslimat)
        txtSiparisTarihi.EditValue = Now
        For Each SevkHarId In _List
            ' The WHERE conditions on SIPHAR columns drop any shipment line that has no matching
            ' order line, so an ID adds at most one row (TOP 1) and possibly none.
            Komut.CommandText = "SELECT TOP 1 *
            FROM " & Islemler.SirketName & "..TSEVKEMRHAR WITH(NOLOCK)
            LEFT JOIN " & Islemler.SirketName & "..SIPHAR WITH(NOLOCK)
            ON TSEVKEMRHAR.SEVKEMRTAKIPNO = SIPHAR.SIPHARTAKIPNO  where SEVKHARID='" & SevkHarId & "'
           AND SIPHAR.SIPHARAKFLAG=1 AND SIPHARGCFLAG=2"

            ' The adapter wraps Komut, so each Fill runs the CommandText current at that moment
            ' and appends its rows to DtList rather than replacing them.
            da.Fill(DtList)
        Next
        GridControl2.DataSource = DtList
        Dim SevkID As String = ""
        Dim AdresNo As Integer = 0

        ' Reads DtList(0), so at least one of the passed IDs must have produced a row; with none,
        ' this throws and the constructor fails. All header data comes from the first line's order
        ' only.
        Komut.CommandText = "SELECT TOP 1 * FROM " & Islemler.SirketName & "..SIPFIS   WITH(NOLOCK) WHERE SIPFISREFNO='" & DtList(0)("SIPHARREFNO") & "'"
        Dim dr As SqlDataReader = Komut.ExecuteReader
        If dr.Read = True Then
            AdrBekle = True
            txtSevkAdresNo.EditValue = dr("SIPFISADRESNO").ToString.Trim
            AdrBekle = False
            txtSevkAdres.Text = dr("SIPFISADRES1").ToString.Trim
            txtSevkAdres2.Text = dr("SIPFISADRES2").ToString.Trim
            txtSevkAdres3.Text = dr("SIPFISADRES3").ToString.Trim
            txtSevkIl.Text = dr("SIPFISIL").ToString.Trim
            txtSevkIlce.Text = dr("SIPFISILCE").ToString.Trim
            txtSevkUlke.Text = dr("SIPFISULKE").ToString.Trim
            txtSevkPostaKodu.Text = dr("SIPFISPOSTAKOD").ToString.Trim
            ' The string is implicitly converted to Integer; it is reapplied to the editor after
            ' the reader closes.
            AdresNo = dr("SIPFISADRESNO").ToString
            CarKod = dr("SIPFISCARKOD").ToString.Trim
            SevkID = dr("SIPFISREFNO").ToString
            dr.Close()
        Else
            dr.Close()
        End If
        ' Resets the invoice address number to 0 and reapplies the shipping number, which is 0
        ' when no header was found. Totals rows with code 80 below may then overwrite the invoice
        ' number.
        AdrBekle = True
        txtFatAdresNo.EditValue = 0
        txtSevkAdresNo.EditValue = AdresNo
        AdrBekle = False
        ' Uses the same first-line SIPHARREFNO as the header query, so both address sets come from
        ' one source order.
        Komut.CommandText = "SELECT * FROM " & Islemler.SirketName & "..SIPFISTOPLAM  WITH(NOLOCK) " &
          "WHERE SPTREFNO ='" & DtList(0)("SIPHARREFNO") & "'"
        Dim dt3 As New DataTable
        Dim da3 = New SqlDataAdapter(Komut)
        da3.Fill(dt3)
        For P = 0 To dt3.Rows.Count - 1
            Dim Tip As Integer = CInt(dt3(P)("SPTKONU").ToString)
            Dim Aciklama As String = dt3(P)("SPTACIKLAMA1").ToString
            Dim TanimliSayi As String = dt3(P)("SPTTAMSAYI1").ToString
            ' A DBNull column turns into "" through ToString, so a missing amount or rate becomes
            ' 0 and is not passed to CDec.
            Dim TanimTutar As Decimal = If(dt3(P)("SPTTUTAR").ToString = "", 0, CDec(dt3(P)("SPTTUTAR").ToString))
            Dim TanimOran As Decimal = If(dt3(P)("SPTORAN").ToString = "", 0, CDec(dt3(P)("SPTORAN").ToString))
            ' Each SPTKONU code sends SPTACIKLAMA1 to one editor; for example, a row with SPTKONU
            ' 89 fills txtFatAdrIl. Only code 80 uses SPTTAMSAYI1, as the invoice address number.
            ' Rows with any other code are ignored.
            Select Case Tip
                Case 85
                    txtFatAdr1.Text = Aciklama
                Case 86
                    txtFatAdr2.Text = Aciklama
                Case 87
                    txtFatAdr3.Text = Aciklama
                Case 89
                    txtFatAdrIl.Text = Aciklama
                Case 90
                    txtFatAdrIlce.Text = Aciklama
                Case 91
                    txtFatPostaKodu.Text = Aciklama
                Case 84
                    txtFatAdrTelNo.Text = Aciklama
                Case 83
                    txtFatAdrYetkili.Text = Aciklama
                Case 88
                    txtFatAdrUlke.Text = Aciklama
                Case 80
                    AdrBekle = True
                    txtFatAdresNo.EditValue = CInt(TanimliSayi)
                    AdrBekle = False
                Case 82
                    txtSevkAdrTelNo.Text = Aciklama
                Case 81
                    txtSevkYetkili.Text = Aciklama
            End Select
        Next
        ' Builds display text as number plus code, for example "3-" followed by BASKOD for item 3,
        ' while the value stays BASITEMNO.
        Komut.CommandText = "select BASITEMNO,cast(BASITEMNO as varchar) + '-' + BASKOD as BASKOD from " & Islemler.SirketName & "..BASLIKTAN WITH(NOLOCK) 
WHERE BASMODUL=2 AND BASKONU=41 ORDER BY BASITEMNO"
        Dim dt2 As New DataTable
        ' Reuses the first adapter, which now runs this newest CommandText.
        da.Fill(dt2)
        ' Both address-number lookups share one DataTable. The data sources are set after the
        ' EditValues above were assigned.
        txtSevkAdresNo.Properties.DataSource = dt2
        txtSevkAdresNo.Properties.ValueMember = "BASITEMNO"
        txtSevkAdresNo.Properties.DisplayMember = "BASKOD"
        txtFatAdresNo.Properties.DataSource = dt2
        txtFatAdresNo.Properties.ValueMember = "BASITEMNO"
        txtFatAdresNo.Properties.DisplayMember = "BASKOD"
        Baglan.Close()

    End Sub

    ''' <summary>
    ''' Button index 1 opens the customer's address list for CarKod. On OK it copies the chosen
    ''' address into the shipping editors, with ADRTIP as the address number.
    ''' </summary>
    Private Sub txtSevkAdresNo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSevkAdresNo.ButtonClick
        Try
            If e.Button.Index = 1 Then
                Dim frm As New ObredexCariForms.FrmListCarAdres(CarKod, ObredexCommon.Obredex.Enums.Moduller.Siparis)
                If frm.ShowDialog = DialogResult.OK Then
                    AdrBekle = True
                    txtSevkAdresNo.EditValue = frm.IResult.ADRTIP
                    AdrBekle = False
                    txtSevkAdres.Text = frm.IResult.ADRADRES1
                    txtSevkAdres2.Text = frm.IResult.ADRADRES2
                    txtSevkAdres3.Text = frm.IResult.ADRADRES3
                    txtSevkUlke.Text = frm.IResult.ADRULKE
                    txtSevkIl.Text = frm.IResult.ADRIL
                    txtSevkIlce.Text = frm.IResult.ADRILCE
                    txtSevkPostaKodu.Text = frm.IResult.ADRPOSTAKOD
                    txtSevkAdrTelNo.Text = frm.IResult.ADRTEL1
                    txtSevkYetkili.Text = frm.IResult.ADRYETKILI
                End If
            End If


        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the shipping picker, but the chosen address fills the invoice editors.
    ''' </summary>
    Private Sub txtFatAdresNo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFatAdresNo.ButtonClick
        Try
            If e.Button.Index = 1 Then
                Dim frm As New ObredexCariForms.FrmListCarAdres(CarKod, ObredexCommon.Obredex.Enums.Moduller.Siparis)
                If frm.ShowDialog = DialogResult.OK Then
                    AdrBekle = True
                    txtFatAdresNo.EditValue = frm.IResult.ADRTIP
                    AdrBekle = False
                    txtFatAdr1.Text = frm.IResult.ADRADRES1
                    txtFatAdr2.Text = frm.IResult.ADRADRES2
                    txtFatAdr3.Text = frm.IResult.ADRADRES3
                    txtFatAdrUlke.Text = frm.IResult.ADRULKE
                    txtFatAdrIl.Text = frm.IResult.ADRIL
                    txtFatAdrIlce.Text = frm.IResult.ADRILCE
                    txtFatPostaKodu.Text = frm.IResult.ADRPOSTAKOD
                    txtFatAdrTelNo.Text = frm.IResult.ADRTEL1
                    txtFatAdrYetkili.Text = frm.IResult.ADRYETKILI
                End If
            End If


        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the order type and date and asks for confirmation. It then reads the customer's
    ''' card, its registered address and identity number, and builds one order header with one line
    ''' per DtList row. Everything runs on one transaction-bound command, and the result is
    ''' committed only if every step succeeds.
    ''' </summary>
    Private Sub btnKaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnKaydet.ItemClick
        Try

            If txtSiparisTipi.EditValue Is Nothing Then
                Msg.Mesaj("Lütfen Sipariş Tipi Seçiniz ...", True)
                txtSiparisTipi.Focus()
                Exit Sub
            End If
            ' An empty date is replaced with the current time instead of being rejected.
            If txtSiparisTarihi.EditValue Is Nothing Then
                txtSiparisTarihi.EditValue = Now
            ElseIf txtSiparisTarihi.EditValue.ToString = "" Then
                txtSiparisTarihi.EditValue = Now
            Else

                ' Fixed-width yyyyMMdd strings sort the same way as the dates they encode, so any
                ' earlier day gives a smaller string. Today gives an equal string and passes.
                If CDate(txtSiparisTarihi.EditValue).ToString("yyyyMMdd") < Now.ToString("yyyyMMdd") Then
                    Msg.Mesaj("Sipariş Tarihi Bugünden Küçük Olamaz ...", True)
                    txtSiparisTarihi.Focus()
                    Exit Sub
                End If
            End If


            ' Only an OK answer continues; any other answer leaves the form untouched.
            If Msg.Sor("Ekrandaki Siparişi Kapatmak İstediğinizden Emin misiniz ...", False) = DialogResult.OK Then
            Else
                Exit Sub
            End If
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim komut As New SqlCommand
            komut.Connection = Baglan
            Dim trn As SqlClient.SqlTransaction
            ' The command is tied to this transaction, so every later query, and the helpers that
            ' receive komut, run on the same command and transaction.
            trn = Baglan.BeginTransaction
            komut.Transaction = trn
            Try
                Dim kayitAd As String = ""
                Dim vdaire As String = ""
                Dim vhesap As String = ""
                Dim kayitAdres1 As String = ""
                Dim kayitAdres2 As String = ""
                Dim kayitAdres3 As String = ""
                Dim kayitUlke As String = ""
                Dim kayitIl As String = ""
                Dim kayitIlce As String = ""
                Dim kayitTel As String = ""
                Dim kayitEmail As String = ""
                Dim kayitPostaKod As String = ""
                Dim adrNo As Integer = 0
                Dim TcNo As String = ""
                Dim convert As New ObredexCommon.Obredex.Convert
                komut.CommandText = "SELECT TOP 1 * FROM " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE CARKOD=@CARKOD"
                ' @CARKOD is added once and reused by the CARKART, ADRESLER and KIMLIKLER queries
                ' below. If(CarKod, "") sends an empty code instead of Nothing.
                komut.Parameters.AddWithValue("@CARKOD", If(CarKod, ""))
                Dim dr As SqlDataReader = komut.ExecuteReader
                If dr.Read = True Then
                    kayitAd = dr("CARUNVAN").ToString.Trim
                    ' CARYAZADRNO selects which of the customer's addresses (ADRTIP) the next
                    ' query reads.
                    adrNo = dr("CARYAZADRNO").ToString.Trim
                    vdaire = dr("CARVERDAIRE").ToString.Trim
                    vhesap = dr("CARVERHESNO").ToString.Trim
                    dr.Close()
                    komut.CommandText = "SELECT TOP 1 * FROM " & Islemler.SirketName & "..ADRESLER WHERE ADRKOD1=@CARKOD AND ADRTIP='" & adrNo & "' AND ADRMODUL=2"
                    dr = komut.ExecuteReader
                    If dr.Read = True Then
                        kayitAdres1 = dr("ADRADRES1").ToString.Trim
                        kayitAdres2 = dr("ADRADRES2").ToString.Trim
                        kayitAdres3 = dr("ADRADRES3").ToString.Trim
                        kayitUlke = dr("ADRULKE").ToString.Trim
                        kayitIl = dr("ADRIL").ToString.Trim
                        kayitIlce = dr("ADRILCE").ToString.Trim
                        kayitTel = dr("ADRTEL1").ToString.Trim
                        kayitEmail = dr("ADREMAIL1").ToString.Trim
                        kayitPostaKod = dr("ADRPOSTAKOD").ToString.Trim
                        dr.Close()
                    Else
                        dr.Close()
                    End If
                Else
                    dr.Close()
                End If
                ' Runs whether or not the card was found; TcNo stays "" when there is no identity
                ' row.
                komut.CommandText = "SELECT KIMMERNISNO FROM " & Islemler.SirketName & "..KIMLIKLER WHERE KIMKOD=@CARKOD"
                dr = komut.ExecuteReader
                If dr.Read = True Then
                    TcNo = dr("KIMMERNISNO").ToString.Trim
                    dr.Close()
                Else
                    dr.Close()
                End If
                ' Clears the parameters so the command passed to ManageSiparis and Mizan carries
                ' no leftover @CARKOD.
                komut.Parameters.Clear()
                Dim ManageSip As New ObredexCommon.Obredex.Data.Eta.Manage.ManageSiparis(komut, Islemler.MasterName, Islemler.KulKod)

                Dim ListSip = New List(Of ObredexCommon.Obredex.Data.Eta.Models.ModelSiparisGrup.SIPFIS)
                Dim ListHar As New List(Of ObredexCommon.Obredex.Data.Eta.Models.ModelSiparisGrup.SIPHAR)
                Dim sipMizan = New ObredexCommon.Obredex.Data.Eta.Mizan(komut)
                ' Amount is price times the shipped quantity SEVKHARMIKTAR, not the original order
                ' quantity; for example, price 12.50 and quantity 4 give 50.00. Every line gets
                ' the form's date and order type.
                For I = 0 To DtList.Rows.Count - 1
                    Dim Fiyat As Decimal = 0
                    Dim Miktar As Decimal = 0
                    Dim Tutar As Decimal = 0
                    Dim Row As DataRow = DtList(I)
                    Fiyat = CDec(Row("SIPHARFIYAT").ToString)
                    Miktar = CDec(Row("SEVKHARMIKTAR").ToString)
                    Tutar = Fiyat * Miktar
                    ListHar.Add(New ObredexCommon.Obredex.Data.Eta.Models.ModelSiparisGrup.SIPHAR With {
                        .SIPHARTAR = txtSiparisTarihi.EditValue,
                        .SIPHARSTKCINS = Row("SEVKHARSTKCINS").ToString,
                        .SIPHARSTKKOD = Row("SEVKHARSTKKOD").ToString,
                        .SIPHARCARKOD = Row("SEVKHARCARKOD").ToString.Trim,
                        .SIPHARDOVFIYAT = CDec(Row("SIPHARDOVFIYAT").ToString),
                        .SIPHARAKFLAG = 2,
                        .SIPHARGCFLAG = 2,
                        .SIPHARKODTIP = 1,
                        .SIPHARDEPOKOD = ObredexCommon.Obredex.Params.ParamList.Depo.KAnaDepoKodu,
                        .SIPHARKARSILAFLAG = 1,
                        .SIPHARKDVYUZ = CDec(Row("SIPHARKDVYUZ").ToString),
                        .SIPHARKDVTUTAR = CDec(Row("SIPHARKDVTUTAR").ToString),
                        .SIPHARDOVKOD = Row("SIPHARDOVKOD").ToString,
                        .SIPHARDOVKUR = CDec(Row("SIPHARDOVKUR").ToString),
                        .SIPHARDOVTUTAR = CDec(Row("SIPHARDOVTUTAR").ToString),
                        .SIPHARISKYUZ1 = CDec(Row("SIPHARISKYUZ1").ToString),
                        .SIPHARISKYUZ2 = CDec(Row("SIPHARISKYUZ2").ToString),
                        .SIPHARISKYUZ3 = CDec(Row("SIPHARISKYUZ3").ToString),
                        .SIPHARSIRANO = CInt(Row("SIPHARSIRANO").ToString),
                        .SIPHARTERMINTAR = CDate(Row("SIPHARTERMINTAR").ToString),
                        .SIPHARFIYTIP = Row("SIPHARFIYTIP").ToString,
                        .SIPHARMIKTAR = Miktar,
                        .SIPHARACIKLAMA = Row("SIPHARACIKLAMA").ToString,
                        .SIPHARTUTAR = Tutar,
                        .SIPHARFIYAT = Fiyat,
                        .SIPHARSTKBRM = Row("SIPHARSTKBRM").ToString,
                        .SIPHARTAKIPNO = Row("SIPHARTAKIPNO").ToString.Trim,
                        .SIPHARTIPI = CInt(txtSiparisTipi.EditValue)
                        })
                Next
                ' One header collects every line. A blank address-number editor becomes 0, and the
                ' header's address text comes from the editors rather than the kayitAdres values
                ' read above.
                ListSip.Add(New ObredexCommon.Obredex.Data.Eta.Models.ModelSiparisGrup.SIPFIS With {
                            .SIPHAREKET = ListHar,
                            .SIPFISADRESNO = If(txtSevkAdresNo.EditValue Is Nothing OrElse txtSevkAdresNo.EditValue.ToString.Trim = "", 0, CInt(txtSevkAdresNo.EditValue)),
                            .SIPFISFATADRNO = If(txtFatAdresNo.EditValue Is Nothing OrElse txtFatAdresNo.EditValue.ToString.Trim = "", 0, CInt(txtFatAdresNo.EditValue)),
                            .SIPFISADRES1 = txtSevkAdres.Text.Trim,
                            .SIPFISADRES2 = txtSevkAdres2.Text.Trim,
                            .SIPFISADRES3 = txtSevkAdres3.Text.Trim,
                            .SIPFISULKE = txtSevkUlke.Text.Trim,
                            .SIPFISIL = txtSevkIl.Text.Trim,
                            .SIPFISPOSTAKOD = txtSevkPostaKodu.Text.Trim,
                            .SIPFISILCE = txtSevkIlce.Text.Trim,
                            .SIPFISCARKOD = CarKod,
                            .SIPFISCARUNVAN = kayitAd,
                            .SIPFISTAR = convert.StringToDate(txtSiparisTarihi.EditValue),
                            .SIPFISANADEPO = ObredexCommon.Obredex.Params.ParamList.Depo.KAnaDepoKodu,
                            .SIPFISHAZKOD = Islemler.KulKod,
                            .SIPFISSEVNO = Islemler.KulSevNo,
                            .SIPFISISYKOD = Islemler.Ozellikler.IsyeriKodu,
                            .SIPFISKAYNAK = 17,
                            .SIPFISTIPI = CInt(txtSiparisTipi.EditValue),
                            .SIPFISKARSILAFLAG = 1,
                            .SIPFISKESINFLAG = 1,
                            .SIPFISBASFLAG = 0,
                            .SIPFISVERDAIRE = vdaire,
                            .SIPFISVERHESNO = vhesap,
                            .SIPFISTCKIMLIKNO = TcNo,
                            .SIPFISACIKLAMA2 = txtTeslimat.EditValue,
                            .SIPFISADRSEVKTELEFON = txtSevkAdrTelNo.Text.Trim,
                            .SIPFISADRSEVKYETKILI = txtSevkYetkili.Text.Trim,
                            .SIPFISFATADR1 = txtFatAdr1.Text.Trim,
                            .SIPFISFATADR2 = txtFatAdr2.Text.Trim,
                            .SIPFISFATADR3 = txtFatAdr3.Text.Trim,
                            .SIPFISFATADRIL = txtFatAdrIl.Text.Trim,
                            .SIPFISYETKILI = txtFatAdrYetkili.Text.Trim,
                            .SIPFISFATADRILCE = txtFatAdrIlce.Text.Trim,
                            .SIPFISFATADRPOSTA = txtFatPostaKodu.Text.Trim,
                            .SIPFISFATADRTELEFON = txtFatAdrTelNo.Text.Trim,
                            .SIPFISFATADRULKE = txtFatAdrUlke.Text.Trim,
                            .SIPFISFATADRYETKILI = txtFatAdrYetkili.Text.Trim,
                            .SIPFISAKFLAG = 2,
                            .SIPFISGCFLAG = 2
                })
                ' Only the first result's RefNo is used, which matches the single header added to
                ' ListSip.
                Dim result = ManageSip.CreateSiparis(ListSip)
                Dim refno As Integer = result(0).RefNo
                ' Runs on the same command, and so inside the same transaction, as the order
                ' creation.
                sipMizan.Siparis(refno)
                For I = 0 To DtList.Rows.Count - 1
                    Dim Row As DataRow = DtList(I)
                    ' Links each source shipment line to the new order through SEVKHARSIPREFNO,
                    ' using the SEVKHARID loaded in the constructor.
                    komut.CommandText = "update  " & Islemler.SirketName & "..TSEVKEMRHAR SET SEVKHARSIPREFNO='" & refno & "'WHERE SEVKHARID='" & Row("SEVKHARID") & "'"
                    komut.ExecuteNonQuery()
                Next
                ' Committing before Close keeps the work; closing an uncommitted connection would
                ' discard it.
                trn.Commit()
                Baglan.Close()
                Msg.Mesaj(Msg.Saved, False)
            Catch ex As Exception
                ' The rollback has its own Try so that a failure there does not replace the
                ' original exception reported below.
                Try
                    trn.Rollback()
                Catch exx As Exception
                End Try
                Baglan.Close()
                Msg.Hata(ex)
                ' Leaves before DialogResult is set, so after a failure the form stays open with
                ' its data for another attempt.
                Exit Sub
            End Try
            ' Setting DialogResult on a modal form closes it and returns OK to the caller.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the invoice address editors from one ADRESLER row. The row must have address type
    ''' _adrNo, ADRKONU=1, and an item number equal to the customer's CARYAZADRNO, looked up inside
    ''' the same batch. When no row matches, the editors are cleared. The CarKod parameter hides the
    ''' form field of that name.
    ''' </summary>
    Public Sub FaturaAdresGetir(CarKod As String, _adrNo As Integer, Tip As String)

        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlCommand
            Komut.Connection = Baglan
            Komut.Parameters.AddWithValue("@CARKOD", If(CarKod, ""))
            ' Tip "Kayıtlı" queries ADRESLER without a database prefix and uses the Siparis module
            ' value. Any other Tip reads the company database's table with ADRMODUL '43'.
            If Tip = "Kayıtlı" Then
                Komut.CommandText = "DECLARE @ADRNO INT SET @ADRNO=(SELECT TOP 1 CARYAZADRNO FROM CARKART WITH(NOLOCK) WHERE CARKOD=@CARKOD)
SELECT TOP 1 * FROM ADRESLER WHERE ADRMODUL='" & ObredexCommon.Obredex.Enums.Moduller.Siparis & "' AND ADRKONU=1 AND ADRTIP='" & _adrNo & "' AND ADRKOD1=@CARKOD AND ADRITEMNO=@ADRNO"
            Else
                Komut.CommandText = "DECLARE @ADRNO INT SET @ADRNO=(SELECT TOP 1 CARYAZADRNO FROM CARKART WITH(NOLOCK) WHERE CARKOD=@CARKOD)
SELECT TOP 1 * FROM " & Islemler.SirketName & "..ADRESLER WHERE ADRMODUL='43' AND ADRKONU=1 AND ADRTIP='" & _adrNo & "' AND ADRKOD1=@CARKOD AND ADRITEMNO=@ADRNO"
            End If

            Dim dr As SqlDataReader = Komut.ExecuteReader
            If dr.Read = True Then
                txtFatAdr1.Text = dr("ADRADRES1").ToString
                txtFatAdr2.Text = dr("ADRADRES2").ToString
                txtFatAdr3.Text = dr("ADRADRES3").ToString
                txtFatAdrUlke.Text = dr("ADRULKE").ToString
                txtFatAdrIl.Text = dr("ADRIL").ToString
                txtFatAdrIlce.Text = dr("ADRILCE").ToString
                txtFatPostaKodu.Text = dr("ADRPOSTAKOD").ToString.Trim
                dr.Close()
            Else
                txtFatAdr1.Text = ""
                txtFatAdr2.Text = ""
                txtFatAdr3.Text = ""
                txtFatAdrUlke.Text = ""
                txtFatAdrIl.Text = ""
                txtFatAdrIlce.Text = ""
                txtFatPostaKodu.Text = ""
                dr.Close()
            End If


        Catch ex As Exception
            ' Closes the connection before reporting, so a failed lookup does not leave Baglan
            ' open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Msg.Hata(ex)
        End Try

    End Sub


End Class
