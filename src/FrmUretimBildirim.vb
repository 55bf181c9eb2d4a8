' Loads one product into a production-report dialog, lets the user save a report quantity for it,
' and lists earlier reports. The constructor fills the fields either from an order line found by
' tracking number or from a stock card. Only the stock-card path lists earlier reports, with a
' running balance. Saving inserts a new report or updates the one whose Id is in txtId, then
' refreshes the list and sets DialogResult to OK. The constructor and the save handler share the
' Baglan connection: each closes it if open, reopens it, and closes it again.
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports ObredexCommon
Public Class FrmUretimBildirim
    Dim Kod As String
    ''' <summary>
    ''' Chooses which lookup the constructor runs.
    ''' </summary>
    Dim KodTipi As BldType
    Public Enum BldType
        TakipNo
        Stok
    End Enum
    ''' <summary>
    ''' Built from the shared command's connection string, but it is a separate connection held by
    ''' this form.
    ''' </summary>
    Dim Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As New Obredex.Editors.Messages(Islemler.ApplicationName)
    Public Sub New(_Kod As String, _KodTipi As BldType)
        ' Bu çağrı Windows Form Tasarımcısı için gereklidir.
        InitializeComponent()
        Kod = _Kod
        KodTipi = _KodTipi
        ' Opening an SqlConnection that is already open throws, so it is closed first.
        If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Baglan.Open()
        Dim Komut As New SqlCommand
        Komut.Connection = Baglan
        ' A null Kod is sent as an empty string, so the parameter always has a value.
        Komut.Parameters.AddWithValue("@Kod", If(Kod, ""))
        Dim Dr As SqlDataReader = Nothing
        If KodTipi = BldType.TakipNo Then
            Komut.CommandText = "SELECT TOP 1 * FROM SIPHAR WITH(NOLOCK) WHERE SIPHARTAKIPNO=@Kod
AND SIPHARGCFLAG=2 AND SIPHARAKFLAG=1"
            Dr = Komut.ExecuteReader
            If Dr.Read = True Then
                txtTakipNo.Text = Dr("SIPHARTAKIPNO").ToString.Trim
                txtStkKod.Text = Dr("SIPHARSTKKOD").ToString.Trim
                txtStkCins.Text = Dr("SIPHARSTKCINS").ToString.Trim
                txtBirim.Text = Dr("SIPHARSTKBRM").ToString.Trim
                ' The order line's remaining quantity is proposed as the production quantity.
                txtUrtMiktar.EditValue = CDec(Dr("SIPHARKALMIKTAR").ToString)
                Dr.Close()
            Else
                Dr.Close()
            End If
        Else
            If Islemler.Uygulama = Obredex.Enums.Uygulama.UTS Then
                ' Aliases give this table the same column names as STKKART, so the reading code
                ' below serves both schemas.
                Komut.CommandText = "select TOP 1 STOK_KODU AS STKKOD, STOK_ADI AS STKCINSI,
OLCU_BR1 AS STKBIRIM FROM TBLSTSABIT WITH(NOLOCK)
WHERE STOK_KODU=@Kod"
            Else
                Komut.CommandText = "select TOP 1 * FROM STKKART WITH(NOLOCK) WHERE STKKOD=@Kod"
            End If
            Dr = Komut.ExecuteReader
            If Dr.Read = True Then
                txtTakipNo.Text = ""
                txtStkKod.Text = Dr("STKKOD").ToString.Trim
                txtStkCins.Text = Dr("STKCINSI").ToString.Trim
                txtBirim.Text = Dr("STKBIRIM").ToString.Trim
                ' Starts at zero, so the save handler refuses until the user enters a quantity.
                txtUrtMiktar.EditValue = 0D
                ' The reader must be closed before Liste runs another command on the same
                ' connection.
                Dr.Close()
                Liste(Komut)
            Else
                Dr.Close()
            End If
        End If
        Baglan.Close()
    End Sub
    Private Sub Liste(Komut As SqlCommand)
        ' Only the loaded product's reports are listed. The command keeps its earlier parameters,
        ' so this one has a name of its own.
        Komut.CommandText = "SELECT * FROM TURTBILDIRIM WHERE URTBILSTKKOD=@ListeStkKod ORDER BY URTBILILKTAR,URTBILID"
        Komut.Parameters.AddWithValue("@ListeStkKod", txtStkKod.Text.Trim)
        Dim Adp As New SqlDataAdapter(Komut)
        Dim Dt As New DataTable
        Adp.Fill(Dt)
        ' The balance is computed here and is not read from the table. With rows giris 10/cikis 0
        ' and giris 5/cikis 3, the column reads 10 and then 12.
        Dt.Columns.Add("SIPHARBAKIYE", GetType(Decimal))
        For i As Integer = 0 To Dt.Rows.Count - 1
            Dim Toplam As Decimal = CDec(Dt(i).Item("URTBILGIRIS")) - CDec(Dt(i).Item("URTBILCIKIS"))
            If i = 0 Then
                Dt(i)("SIPHARBAKIYE") = Toplam
            Else
                Dt(i)("SIPHARBAKIYE") = Dt(i - 1)("SIPHARBAKIYE") + Toplam
            End If
        Next
        ' Marks the computed values as unchanged, so they do not appear as pending edits.
        Dt.AcceptChanges()
        GridControl1.DataSource = Dt
    End Sub
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
            If txtUrtMiktar.EditValue Is Nothing Then
                Msg.Mesaj("Lütfen Üretim Miktarı Giriniz ...", True)
                Exit Sub
            End If
            If CDec(txtUrtMiktar.EditValue) <= 0 Then
                Msg.Mesaj("Lütfen Üretim Miktarı Giriniz ...", True)
                Exit Sub
            End If
            If Msg.Sor(Msg.AskSave, False) <> DialogResult.OK Then Exit Sub
            ' An empty txtId means a new report, and a number means the row saved earlier.
            Dim Id As Integer = If(txtId.Text.Trim = "", 0, txtId.Text.Trim)
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As New SqlCommand
            Komut.Connection = Baglan
            Dim Donustur As New Obredex.Convert
            Komut.Parameters.AddWithValue("@StkKod", txtStkKod.Text.Trim)
            Komut.Parameters.AddWithValue("@StkCins", txtStkCins.Text.Trim)
            Komut.Parameters.AddWithValue("@Birim", txtBirim.Text.Trim)
            Komut.Parameters.AddWithValue("@Giris", Donustur.DecimalToSting(txtUrtMiktar.EditValue))
            If Id = 0 Then
                Komut.Parameters.AddWithValue("@KulKod", Islemler.KulKod & "")
                Komut.Parameters.AddWithValue("@Tarih", Donustur.DateToSting(Now, True))
                ' The creating user and time are written only on insert. ExecuteScalar reads the
                ' new identity returned by SCOPE_IDENTITY.
                Komut.CommandText = "INSERT INTO TURTBILDIRIM(URTBILSTKKOD,
URTBILSTKCINS,URTBILSTKBRM,URTBILGIRIS,URTBILILKKULKOD,URTBILILKTAR) 
VALUES(@StkKod,@StkCins,
@Birim,@Giris,
@KulKod,@Tarih)
SELECT SCOPE_IDENTITY()"

                Id = Komut.ExecuteScalar()
            Else
                Komut.Parameters.AddWithValue("@Id", Id)
                ' The update leaves the creating user and date as they were.
                Komut.CommandText = "UPDATE TURTBILDIRIM set 
URTBILSTKKOD=@StkKod,
URTBILSTKCINS=@StkCins,
URTBILSTKBRM=@Birim,
URTBILGIRIS=@Giris where URTBILID=@Id"
                Komut.ExecuteNonQuery()
            End If
            ' Keeping the Id makes a later save update this row instead of inserting it again.
            txtId.Text = Id
            Liste(Komut)
            Baglan.Close()
            ' On a form shown with ShowDialog, this closes it and reports the save to the caller.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub GroupControl2_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles GroupControl2.CustomButtonClick
        Try
            ' Passes the grid view and this form's caption to the export dialog.
            Dim Frm As New ObredexForms.FrmExport(GridView1, Text)
            Frm.ShowDialog()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
End Class
