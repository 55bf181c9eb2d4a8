Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex.Data.Eta.Models

Namespace ObredexCariForms
    ''' <summary>
    ''' A customer's addresses (ADRESLER rows whose ADRKOD1 is the customer code) for one module.
    ''' A double-click, Enter or Seç hands the focused address back in IResult and closes with OK.
    ''' </summary>
    Public Class FrmListCarAdres
        ''' <summary>
        ''' The picked address, set just before the form closes with OK; Nothing until then.
        ''' </summary>
        Public IResult As ModelCariGrup.ADRESLER
        ''' <summary>
        ''' The connection string is read from Islemler.Command when the form is created, so
        ''' Program.Ayarla has to have run by then; Liste opens and closes this one connection on
        ''' each call.
        ''' </summary>
        Private Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
        Private Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
        Private CarKod As String = ""
        Private Modul As ObredexCommon.Obredex.Enums.Moduller

        Public Sub New(ByVal _CarKod As String, ByVal _Modul As ObredexCommon.Obredex.Enums.Moduller)
            InitializeComponent()
            ' A Nothing code becomes an empty string, because a parameter added with AddWithValue
            ' and a Nothing value is treated as not supplied and the query would fail.
            CarKod = If(_CarKod, "")
            Modul = _Modul
        End Sub

        Private Sub FrmListCarAdres_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            Try
                Call Liste()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Sub Liste()
            Try
                ' A connection left open by an earlier call is closed first, so Liste can run
                ' again on the same form.
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim Komut As New SqlCommand
                Komut.Connection = Baglan
                ' The company database name is joined into the text because a database name cannot
                ' be a parameter, while the code and module go in as parameters. NOLOCK reads
                ' without waiting on locks, so rows that are still being written can appear.
                Komut.CommandText = "SELECT * FROM " & Islemler.SirketName & "..ADRESLER WITH(NOLOCK) WHERE ADRKOD1=@CARKOD AND ADRMODUL=@MODUL ORDER BY ADRTIP"
                Komut.Parameters.AddWithValue("@CARKOD", CarKod)
                ' The module is sent as its integer enum value, and that number is what ADRMODUL
                ' is compared with.
                Komut.Parameters.AddWithValue("@MODUL", CInt(Modul))
                Dim Adapter As New SqlDataAdapter(Komut)
                Dim DataTable As New DataTable
                Adapter.Fill(DataTable)
                ' The grid shows the table's columns as they come, and Sec reads the fields it
                ' needs by column name from the focused row.
                GridControl1.DataSource = DataTable
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Catch ex As Exception
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Hata(ex)
            End Try
        End Sub

        ''' <summary>
        ''' ToString on DBNull gives an empty string, so a null column comes back as "" and does not
        ''' throw.
        ''' </summary>
        Private Shared Function Metin(ByVal Row As DataRow, ByVal Alan As String) As String
            Return Row(Alan).ToString.Trim
        End Function

        ''' <summary>
        ''' Does nothing, and leaves the form open, when the handle is below 0 or has no DataRow
        ''' behind it.
        ''' </summary>
        Private Sub Sec()
            ' Negative handles are the auto-filter row and other non-data rows.
            If GridView1.FocusedRowHandle < 0 Then Exit Sub
            Dim Row As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            If Row Is Nothing Then Exit Sub
            ' ADRTIP is tested for DBNull first because CInt would throw on it, so a null type
            ' becomes 0. Columns that are not listed here are not carried into IResult.
            IResult = New ModelCariGrup.ADRESLER With {
                .ADRTIP = If(IsDBNull(Row("ADRTIP")), 0, CInt(Row("ADRTIP"))),
                .ADRADRES1 = Metin(Row, "ADRADRES1"),
                .ADRADRES2 = Metin(Row, "ADRADRES2"),
                .ADRADRES3 = Metin(Row, "ADRADRES3"),
                .ADRULKE = Metin(Row, "ADRULKE"),
                .ADRIL = Metin(Row, "ADRIL"),
                .ADRILCE = Metin(Row, "ADRILCE"),
                .ADRPOSTAKOD = Metin(Row, "ADRPOSTAKOD"),
                .ADRTEL1 = Metin(Row, "ADRTEL1"),
                .ADRYETKILI = Metin(Row, "ADRYETKILI")}
            ' Setting DialogResult on a form shown with ShowDialog closes it, so the caller sees
            ' OK and can then read IResult.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End Sub

        ''' <summary>
        ''' A double-click, the Enter key and the Seç button all go through Sec, so its row checks
        ''' apply to each of them.
        ''' </summary>
        Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
            Try
                Call Sec()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
            Try
                ' Escape closes the form without setting IResult, and a modal form closed this way
                ' returns Cancel.
                If e.KeyCode = Keys.Enter Then Call Sec()
                If e.KeyCode = Keys.Escape Then Me.Close()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
            Try
                Call Sec()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
            Try
                Me.Close()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub
    End Class
End Namespace
