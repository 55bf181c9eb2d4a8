' Prepares a shipment order from open sales lines and saves it as a header row in TSEVKEMR plus
' one TSEVKEMRHAR line per grid row. Yeni fills the grid for new orders from tracking numbers and
' proposes each line's remaining quantity. Eski reloads a saved order under the same column names,
' so both paths share the grid colouring and the save handler. On save, the quantities are checked
' against each row's remainder, and then everything is written in one transaction. The shared
' connection Baglan is opened and closed by each method, and txtId decides whether saving inserts
' a new order or updates the loaded one.
Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex.Views
Imports ObredexCommon.Obredex.Editors
Imports ObredexStokForms
Public Class FrmSevkiyatEmr
    ''' <summary>
    ''' All methods share this one connection. Each method closes it first if it is still open,
    ''' because calling Open on an already open SqlConnection throws.
    ''' </summary>
    Dim Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    ''' <summary>
    ''' Every error, information and confirmation dialog of the form goes through this single
    ''' instance.
    ''' </summary>
    Dim Msg As New Messages(Islemler.ApplicationName)
    Dim Bekle As Boolean = False
    Sub New()
        InitializeComponent()
        Dim Grd As New Grid(GridView1)
        Grd.Indicator(40)
    End Sub

    ''' <summary>
    ''' Returns True when the form has nothing to show, meaning either no pending lines were found
    ''' (the form is closed) or an exception occurred. It returns False when the grid was filled and
    ''' the form can be used.
    ''' </summary>
    Public Function Yeni(ByVal TakipNo As List(Of String)) As Boolean
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            ' One command and one adapter are reused for every tracking number. Each Fill appends
            ' to the same Tablo, so the grid ends up with the rows of all tracking numbers
            ' together.
            Dim Kmt As New SqlCommand
            With Kmt
                .Connection = Baglan
            End With
            Dim Tablo As New DataTable
            Dim Adaptor As New SqlDataAdapter(Kmt)
            For Each s In TakipNo
                ' For each tracking number the inner query takes one matching sales line with its
                ' header. The packaging quantity and unit come from TSIPHARTOPLAM rows with
                ' SHTKONU '2' and '1'. SIPHAREMRMIKTAR is the ordered quantity minus every
                ' existing shipment line of that tracking number. For example, if 100 were ordered
                ' and orders of 30 and 20 exist, the result is 50. A fully ordered line gives 0
                ' and is dropped by the outer WHERE.
                Kmt.CommandText = "SELECT *,SS.SIPHAREMRMIKTAR AS SEVKHARKALMIKTAR,(SELECT TESLIMATACIKLAMA FROM TTANTESLIMAT WHERE TESLIMID=(SELECT TEKFISTESLIMATSEKLI FROM " & Islemler.SirketName & "..TTEKFIS WHERE TEKFISSIPREFNO=SIPFISREFNO))TESLIMATACIKLAMA FROM(
select TOP 1 *,ISNULL((SELECT top 1 SHTTAMSAYI1 FROM TSIPHARTOPLAM WHERE SHTTIPI=SIPHARSIRANO AND SIPHARREFNO=SHTREFNO 
AND SHTKONU='2'),0) SEVKHARAMBALAJMIKTAR ,
ISNULL((SELECT top 1 SHTACIKLAMA1 FROM TSIPHARTOPLAM WHERE SHTTIPI=SIPHARSIRANO AND SIPHARREFNO=SHTREFNO 
AND SHTKONU='1'),'') SEVKHARAMBALAJBRM,
SIPHARMIKTAR-ISNULL((SELECT SUM(SEVKHARMIKTAR) FROM " & Islemler.SirketName & "..TSEVKEMRHAR
WHERE SEVKEMRTAKIPNO=SIPHARTAKIPNO),0) AS SIPHAREMRMIKTAR FROM " & Islemler.SirketName & "..SIPHAR WITH(NOLOCK), " & Islemler.SirketName & "..SIPFIS WITH(NOLOCK) 
WHERE SIPHARTAKIPNO=@TakipNo AND SIPFISREFNO=SIPHARREFNO
AND SIPHARGCFLAG=2  AND SIPHARAKFLAG=1) SS WHERE SS.SIPHAREMRMIKTAR<>0"
                ' The parameter list is cleared on each pass because the command is reused.
                ' Without this, the second AddWithValue would add a duplicate @TakipNo.
                Kmt.Parameters.Clear()
                Kmt.Parameters.AddWithValue("@TakipNo", If(s, ""))
                Adaptor.Fill(Tablo)
            Next

            ' The remaining quantity lands in SIPHAREMRMIKTAR, which the editable "Emir Miktarı"
            ' column is bound to, so the proposed order quantity starts at the full remainder. Its
            ' copy SEVKHARKALMIKTAR feeds the read-only "Kalan" column and the check on save.
            GridControl1.DataSource = Tablo
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Me.txtTarih.EditValue = Now
            ' An empty id makes the save handler take the insert path.
            txtId.Text = ""

            ' If none of the tracking numbers has a remaining quantity, the user is told and the
            ' form closes itself before the caller can show it.
            If Tablo.Rows.Count = 0 Then
                Msg.Mesaj("Bekleyen Sipariş Bulunamadı ...", True)
                Close()
                Return True
            End If

            Bekle = False

            Return False
        Catch ex As Exception
            Msg.Hata(ex)
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Sums incoming minus outgoing quantities in TURTBILDIRIM for one stock code. For example, 120
    ''' in and 80 out give 40. ISNULL turns a stock code with no rows into 0. On an exception the
    ''' error is shown and the function returns the Decimal default of 0.
    ''' </summary>
    Public Function BakiyeKontrol(ByVal _StkKod As String) As Decimal
        Try
            Dim Bakiye As Decimal = 0
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Kmt As New SqlCommand
            Kmt.Connection = Baglan
            Kmt.CommandText = "SELECT ISNULL(SUM(URTBILGIRIS)-SUM(URTBILCIKIS),0) AS BAKIYE FROM " & Islemler.SirketName & "..TURTBILDIRIM WHERE URTBILSTKKOD=@StkKod"
            Kmt.Parameters.AddWithValue("@StkKod", If(_StkKod, ""))
            Dim Oku As SqlDataReader = Kmt.ExecuteReader
            If Oku.Read Then
                ' The value goes through its string form and is converted implicitly to Decimal.
                Bakiye = Oku("BAKIYE").ToString.Trim
                Oku.Close()
            Else
                Oku.Close()
                Bakiye = 0
            End If
            Baglan.Close()
            Return Bakiye
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Function
    Private Sub FrmSevkiyatEmr_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            IconOptions.Image = My.Resources.Resources.hareketler16
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Closes the form without saving anything.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
            Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works in three phases: validate every row, ask for confirmation, then write the header and
    ''' lines in one transaction. A failure in the first two phases leaves the database untouched.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Try
            If txtTarih.EditValue Is Nothing Then txtTarih.EditValue = Now
            For a = 0 To GridView1.DataRowCount - 1
                ' An empty cell counts as 0, and rows with 0 skip the limit check entirely. The limit
                ' is the remainder after the other shipment orders of the tracking number.
                Dim Talep As Decimal = If(GridView1.GetRowCellValue(a, "SIPHAREMRMIKTAR").ToString.Trim = "", 0, CDec(GridView1.GetRowCellValue(a, "SIPHAREMRMIKTAR").ToString.Trim))
                Dim Kalan As Decimal = If(GridView1.GetRowCellValue(a, "SEVKHARKALMIKTAR").ToString.Trim = "", 0, CDec(GridView1.GetRowCellValue(a, "SEVKHARKALMIKTAR").ToString.Trim))
                If Talep <> 0 Then
                    ' For example, with Kalan 50 an order quantity of 60 is rejected. The row gets
                    ' focus and nothing is written, even if earlier rows were valid.
                    If Talep > Kalan Then
                        Msg.Mesaj("Emir Miktarı Kalan Sipariş Miktarından Büyük Olamaz ...", True)
                        GridView1.FocusedRowHandle = a
                        Exit Sub
                    End If
                End If
                ' Each row's stock code goes to BakiyeKontrol, which opens and closes the shared
                ' connection once per row.
                Dim Bakiye As Decimal = BakiyeKontrol(CStr(GridView1.GetRowCellValue(a, "SIPHARSTKKOD")))
            Next

            ' Only an OK answer continues. Any other answer leaves the method before the
            ' connection is opened.
            If Msg.Sor(Msg.AskSave, False) = DialogResult.OK Then

            Else
                Exit Sub
            End If
            Dim Convert As New Obredex.Convert
            ' Id is 0 for an order started by Yeni, which inserts. A number loaded by Eski makes
            ' the save update instead.
            Dim Id As Integer = If(txtId.Text.Trim = "", 0, CInt(txtId.Text.Trim))
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Kmt As New SqlCommand
            Kmt.Connection = Baglan
            Dim Tarih As String = Convert.DateToSting(txtTarih.EditValue)
            ' Kayit is the moment of saving. On insert it fills both the creation and the
            ' last-change fields, while Tarih is the user-chosen order date.
            Dim Kayit As String = Now.ToString("yyyyMMdd HH:mm:ss")
            ' The header and all lines share this transaction, so a failing line rolls back the
            ' header as well and no order is left without its lines.
            Dim Trans = Baglan.BeginTransaction
            Kmt.Transaction = Trans
            Try
                If Id = 0 Then
                    Kmt.CommandText = "INSERT INTO " & Islemler.SirketName & "..TSEVKEMR(SEVKEMRTAR,SEVKEMRILKTAR,SEVKEMRILKKULKOD,SEVKEMRSONTAR,SEVKEMRSONKULKOD) 
VALUES('" & Tarih & "','" & Kayit & "','" & Islemler.KulKod & "','" & Kayit & "','" & Islemler.KulKod & "')
select scope_identity()"
                    ' SCOPE_IDENTITY returns the identity created by this INSERT. It becomes
                    ' SEVKHARFISID for every line below.
                    Id = CInt(Kmt.ExecuteScalar())
                    ' Rows whose quantity is 0 are not skipped here and are stored as lines with
                    ' quantity 0.
                    For a = 0 To GridView1.DataRowCount - 1
                        Dim takip As String = GridView1.GetRowCellValue(a, "SIPHARTAKIPNO").ToString.Trim
                        Dim stkkod As String = GridView1.GetRowCellValue(a, "SIPHARSTKKOD").ToString.Trim
                        Dim stkcins As String = GridView1.GetRowCellValue(a, "SIPHARSTKCINS").ToString.Trim
                        ' Empty cells are stored as 0.
                        Dim Miktar As Decimal = If(GridView1.GetRowCellValue(a, "SIPHAREMRMIKTAR").ToString.Trim = "", 0, CDec(GridView1.GetRowCellValue(a, "SIPHAREMRMIKTAR").ToString.Trim))
                        Dim sipmiktar As Decimal = If(GridView1.GetRowCellValue(a, "SIPHARMIKTAR").ToString.Trim = "", 0, CDec(GridView1.GetRowCellValue(a, "SIPHARMIKTAR").ToString.Trim))
                        Dim carkod As String = GridView1.GetRowCellValue(a, "SIPFISCARKOD").ToString.Trim
                        Dim cartext As String = GridView1.GetRowCellValue(a, "SIPFISCARUNVAN").ToString.Trim
                        Dim ambalajbrm As String = GridView1.GetRowCellValue(a, "SEVKHARAMBALAJBRM").ToString.Trim
                        Dim ambalajmktr As Decimal = If(GridView1.GetRowCellValue(a, "SEVKHARAMBALAJMIKTAR").ToString.Trim = "", 0, CDec(GridView1.GetRowCellValue(a, "SEVKHARAMBALAJMIKTAR").ToString.Trim))
                        Kmt.CommandText = "INSERT INTO " & Islemler.SirketName & "..TSEVKEMRHAR(SEVKHARFISID,SEVKEMRTAKIPNO,SEVKHARSTKKOD,SEVKHARSTKCINS,
SEVKHARMIKTAR,SEVKHARCARKOD,SEVKHARCARUNVAN,SEVKHARSIPMIKTAR,SEVKHARAMBALAJBRM,SEVKHARAMBALAJMIKTAR,SEVKHARSIPREFNO) 
VALUES('" & Id & "',@Takip,@StkKod,@StkCins,
'" & Convert.DecimalToSting(Miktar) & "',@CarKod,@CarUnvan,'" & Convert.DecimalToSting(sipmiktar) & "',
@AmbalajBrm,'" & Convert.DecimalToSting(ambalajmktr) & "','0')"
                        Kmt.Parameters.Clear()
                        Kmt.Parameters.AddWithValue("@Takip", takip)
                        Kmt.Parameters.AddWithValue("@StkKod", stkkod)
                        Kmt.Parameters.AddWithValue("@StkCins", stkcins)
                        Kmt.Parameters.AddWithValue("@CarKod", carkod)
                        Kmt.Parameters.AddWithValue("@CarUnvan", cartext)
                        Kmt.Parameters.AddWithValue("@AmbalajBrm", ambalajbrm)
                        Kmt.ExecuteNonQuery()
                    Next
                Else
                    ' Only the order date and the last-change fields are updated, so the creation
                    ' date and creating user stay as first saved.
                    Kmt.CommandText = "UPDATE " & Islemler.SirketName & "..TSEVKEMR 
SET SEVKEMRTAR='" & Tarih & "',SEVKEMRSONTAR='" & Kayit & "',SEVKEMRSONKULKOD='" & Islemler.KulKod & "'
WHERE SEVKEMRID='" & Id & "'"
                    Kmt.ExecuteNonQuery()
                    For a = 0 To GridView1.DataRowCount - 1
                        Dim takip As String = GridView1.GetRowCellValue(a, "SIPHARTAKIPNO").ToString.Trim
                        Dim stkkod As String = GridView1.GetRowCellValue(a, "SIPHARSTKKOD").ToString.Trim
                        Dim stkcins As String = GridView1.GetRowCellValue(a, "SIPHARSTKCINS").ToString.Trim
                        Dim Miktar As Decimal = If(GridView1.GetRowCellValue(a, "SIPHAREMRMIKTAR").ToString.Trim = "", 0, CDec(GridView1.GetRowCellValue(a, "SIPHAREMRMIKTAR").ToString.Trim))
                        Dim carkod As String = GridView1.GetRowCellValue(a, "SIPFISCARKOD").ToString.Trim
                        Dim cartext As String = GridView1.GetRowCellValue(a, "SIPFISCARUNVAN").ToString.Trim
                        Dim sipmiktar As Decimal = If(GridView1.GetRowCellValue(a, "SIPHARMIKTAR").ToString.Trim = "", 0, CDec(GridView1.GetRowCellValue(a, "SIPHARMIKTAR").ToString.Trim))
                        Dim ambalajbrm As String = GridView1.GetRowCellValue(a, "SEVKHARAMBALAJBRM").ToString.Trim
                        Dim ambalajmktr As Decimal = If(GridView1.GetRowCellValue(a, "SEVKHARAMBALAJMIKTAR").ToString.Trim = "", 0, CDec(GridView1.GetRowCellValue(a, "SEVKHARAMBALAJMIKTAR").ToString.Trim))
                        ' Each line is matched by its SEVKHARID, which only the grid filled by
                        ' Eski carries. Lines of the order that Eski's join did not return are not
                        ' in the grid and stay unchanged.
                        Kmt.CommandText = "update " & Islemler.SirketName & "..TSEVKEMRHAR
set SEVKEMRTAKIPNO=@Takip,SEVKHARSTKKOD=@StkKod,SEVKHARSTKCINS=@StkCins,
SEVKHARMIKTAR='" & Convert.DecimalToSting(Miktar) & "',SEVKHARCARKOD=@CarKod,SEVKHARCARUNVAN=@CarUnvan,
SEVKHARSIPMIKTAR='" & Convert.DecimalToSting(sipmiktar) & "',
SEVKHARAMBALAJBRM=@AmbalajBrm,SEVKHARAMBALAJMIKTAR='" & Convert.DecimalToSting(ambalajmktr) & "',SEVKHARSIPREFNO='0'
where SEVKHARID='" & GridView1.GetRowCellValue(a, "SEVKHARID") & "'"
                        Kmt.Parameters.Clear()
                        Kmt.Parameters.AddWithValue("@Takip", takip)
                        Kmt.Parameters.AddWithValue("@StkKod", stkkod)
                        Kmt.Parameters.AddWithValue("@StkCins", stkcins)
                        Kmt.Parameters.AddWithValue("@CarKod", carkod)
                        Kmt.Parameters.AddWithValue("@CarUnvan", cartext)
                        Kmt.Parameters.AddWithValue("@AmbalajBrm", ambalajbrm)
                        Kmt.ExecuteNonQuery()
                    Next
                End If
                txtId.Text = Id
                ' Committing after txtId is set keeps the new id visible on the form for later
                ' saves.
                Trans.Commit()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Mesaj(Msg.Saved, False)
                ' Signals success to the caller, and when the form is shown modally this also
                ' closes it.
                Me.DialogResult = DialogResult.OK
            Catch ex As Exception
                ' The rollback has its own Try so that a failing rollback cannot replace the
                ' original error shown next.
                Try
                    Trans.Rollback()
                Catch exx As Exception
                End Try
                Msg.Hata(ex)
            End Try
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a saved order. The line columns are aliased to the names Yeni produces, so the grid,
    ''' colouring and save code work unchanged. Lines are joined to open sales lines only, so a line
    ''' whose sales line is no longer open is not shown. A line's remainder leaves out its own
    ''' quantity.
    ''' </summary>
    Public Sub Eski(ByVal EmrId As Integer)
        Try
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Kmt As New SqlCommand
            Kmt.Connection = Baglan
            ' Reads the header. If the id does not exist, the grid is left as it was and only a
            ' message is shown.
            Kmt.CommandText = "select TOP 1 * FROM " & Islemler.SirketName & "..TSEVKEMR WHERE SEVKEMRID='" & EmrId & "'"
            Dim Oku As SqlDataReader = Kmt.ExecuteReader
            If Oku.Read Then
                txtId.Text = EmrId
                ' The stored date is converted through its string form, so CDate parses it with
                ' the current culture.
                txtTarih.EditValue = CDate(Oku("SEVKEMRTAR").ToString.Trim)
                Oku.Close()
                ' Unlike Yeni, the delivery text here comes from SIPFISACIKLAMA2. For example,
                ' with 100 ordered, this line at 30 and another order at 20, SEVKHARKALMIKTAR is
                ' 80. Raising this line to 80 passes the save check, but 81 fails.
                Kmt.CommandText = "SELECT [SEVKHARID], [SEVKHARFISID], [SEVKEMRTAKIPNO] SIPHARTAKIPNO,
[SEVKHARSTKKOD] SIPHARSTKKOD, [SEVKHARSTKCINS] SIPHARSTKCINS,SEVKHARSIPMIKTAR SIPHARMIKTAR,
[SEVKHARMIKTAR] SIPHAREMRMIKTAR, [SEVKHARCARKOD] SIPFISCARKOD, [SEVKHARCARUNVAN] SIPFISCARUNVAN,
ISNULL((SELECT TESLIMATACIKLAMA FROM TTANTESLIMAT WHERE TESLIMID=SIPFISACIKLAMA2),'') AS TESLIMATACIKLAMA,SIPHAR.*,SEVKHARAMBALAJMIKTAR,SEVKHARAMBALAJBRM,
SIPHAR.SIPHARMIKTAR-ISNULL((SELECT SUM(DIGER.SEVKHARMIKTAR) FROM " & Islemler.SirketName & "..TSEVKEMRHAR DIGER WHERE DIGER.SEVKEMRTAKIPNO=SIPHAR.SIPHARTAKIPNO
AND DIGER.SEVKHARID<>TSEVKEMRHAR.SEVKHARID),0) AS SEVKHARKALMIKTAR FROM " & Islemler.SirketName & "..TSEVKEMRHAR,
(SELECT * FROM " & Islemler.SirketName & "..SIPHAR WITH(NOLOCK), " & Islemler.SirketName & "..SIPFIS WITH(NOLOCK) WHERE SIPFISREFNO=SIPHARREFNO AND SIPHARGCFLAG=2 AND SIPHARAKFLAG=1)SIPHAR  WHERE SEVKHARFISID='" & EmrId & "'
AND SIPHAR.SIPHARTAKIPNO=SEVKEMRTAKIPNO"
                Dim Adaptor As New SqlDataAdapter(Kmt)
                Dim Tablo As New DataTable
                Adaptor.Fill(Tablo)
                GridControl1.DataSource = Tablo
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Else
                Oku.Close()
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Mesaj("Belirtilen Sevkiyat Emri Bulunamadı ...", True)
                Exit Sub
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Try
            ' Hands the grid and the form caption to the export dialog.
            Dim export As New ObredexForms.FrmExport(GridView1, Text)
            export.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Colours only the order quantity cell, and compares it with the full ordered quantity
    ''' SIPHARMIKTAR, not with the remainder. With 100 ordered, 120 or an empty cell is Danger, 50
    ''' is Warning and 100 is Primary. Negative row handles are skipped because they are not data
    ''' rows. A non-numeric value raises a conversion error, which is reported through Msg.Hata
    ''' while the grid paints.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            If e.RowHandle >= 0 Then
                If e.Column.FieldName = "SIPHAREMRMIKTAR" Then
                    If e.CellValue Is Nothing Then
                        e.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                    Else
                        If e.CellValue.ToString = "" Then
                            e.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                        Else
                            If CDec(e.CellValue.ToString) > CDec(GridView1.GetRowCellValue(e.RowHandle, "SIPHARMIKTAR")) Then
                                e.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                            ElseIf CDec(e.CellValue.ToString) < CDec(GridView1.GetRowCellValue(e.RowHandle, "SIPHARMIKTAR")) Then
                                e.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Warning
                            ElseIf CDec(e.CellValue.ToString) = CDec(GridView1.GetRowCellValue(e.RowHandle, "SIPHARMIKTAR")) Then
                                e.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Primary
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridView1_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        Try

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub FrmSevkiyatEmr_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try

        Catch ex As Exception
        End Try
    End Sub

    Private Sub secAmbalaj_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles secAmbalaj.ButtonClick
        Try
            ' Opens the stock list dialog, passing True.
            Dim frm As New FrmListStk(True)
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only the first selected item's stock code is written, and it goes to the
                ' packaging unit of the focused row.
                GridView1.SetFocusedRowCellValue("SEVKHARAMBALAJBRM", frm.Result(0).StkKod)
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
