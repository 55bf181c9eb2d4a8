Imports System.Data.SqlClient
Imports ObredexCommon

Namespace ObredexStokForms
    ''' <summary>
    ''' Stock card list. The cards come from STKKART, or from TBLSTSABIT when the program runs on
    ''' UTS; TBLSTSABIT's columns are aliased to the STKKART names so one grid serves both.
    ''' </summary>
    Public Class FrmListStk
        Public Class IResult
            Public Property StkKod As String = ""
            Public Property StkCinsi As String = ""
            Public Property StkBirim As String = ""
        End Class
        ''' <summary>
        ''' The picked card, filled in picker mode just before the form closes with OK.
        ''' </summary>
        Public Result As New List(Of IResult)
        Private Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
        Private Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
        Private FormDialog As Boolean = False

        ''' <summary>
        ''' True puts the form in picker mode: a double-click, Enter or Seç hands the focused card
        ''' back in Result and closes the form with OK.
        ''' </summary>
        Public Sub New(ByVal _FormDialog As Boolean)
            InitializeComponent()
            FormDialog = _FormDialog
        End Sub

        Private Sub FrmListStk_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            Try
                Call Liste()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Sub Liste()
            Try
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim Komut As New SqlCommand
                Komut.Connection = Baglan
                If Islemler.Uygulama = ObredexCommon.Obredex.Enums.Uygulama.UTS Then
                    Komut.CommandText = "SELECT STOK_KODU AS STKKOD, STOK_ADI AS STKCINSI, OLCU_BR1 AS STKBIRIM FROM " & Islemler.SirketName & "..TBLSTSABIT WITH(NOLOCK) ORDER BY STOK_KODU"
                Else
                    Komut.CommandText = "SELECT STKKOD, STKCINSI, STKBIRIM FROM " & Islemler.SirketName & "..STKKART WITH(NOLOCK) ORDER BY STKKOD"
                End If
                Dim Adapter As New SqlDataAdapter(Komut)
                Dim DataTable As New DataTable
                Adapter.Fill(DataTable)
                GridControl1.DataSource = DataTable
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Catch ex As Exception
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Hata(ex)
            End Try
        End Sub

        Private Sub Sec()
            ' Negative handles are the auto-filter row and other non-data rows.
            If FormDialog = False Then Exit Sub
            If GridView1.FocusedRowHandle < 0 Then Exit Sub
            Dim Row As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            If Row Is Nothing Then Exit Sub
            Result.Clear()
            Result.Add(New IResult With {.StkKod = Row("STKKOD").ToString.Trim,
                                         .StkCinsi = Row("STKCINSI").ToString.Trim,
                                         .StkBirim = Row("STKBIRIM").ToString.Trim})
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End Sub

        Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
            Try
                Call Sec()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
            Try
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
