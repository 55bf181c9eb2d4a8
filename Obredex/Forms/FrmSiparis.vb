Imports System.Data.SqlClient
Imports ObredexCommon

Namespace ObredexOrderForms
    ''' <summary>
    ''' Shows one order: its header from SIPFIS (number, date, type, customer) and its lines from
    ''' SIPHAR in line order. The form only shows the order; nothing typed into it is saved.
    ''' </summary>
    Public Class FrmSiparis
        Private Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
        Private Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
        Private RefNo As Integer = 0

        ''' <summary>
        ''' Nothing is loaded here: the header fields and the grid stay empty until Eski runs.
        ''' </summary>
        Public Sub New()
            InitializeComponent()
        End Sub

        ''' <summary>
        ''' Loads the order whose SIPFISREFNO is _RefNo. Returns False, leaving the header empty,
        ''' when there is no such order; the lines are listed in either case.
        ''' </summary>
        Public Function Eski(ByVal _RefNo As Integer) As Boolean
            ' Becomes True only when the header row is read. An exception caught below therefore
            ' also makes Eski return False.
            Dim Bulundu As Boolean = False
            Try
                RefNo = _RefNo
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Baglan.Open()
                Dim Komut As New SqlCommand
                Komut.Connection = Baglan
                ' One parameter serves both queries, because the SIPHAR query reuses Komut with
                ' only its text changed.
                Komut.Parameters.AddWithValue("@REFNO", RefNo)
                Komut.CommandText = "SELECT TOP 1 * FROM " & Islemler.SirketName & "..SIPFIS WITH(NOLOCK) WHERE SIPFISREFNO=@REFNO"
                ' The reader is closed (Dr.Close) before the line query runs on the same
                ' connection, since a connection without multiple active result sets allows only
                ' one open reader.
                Dim Dr As SqlDataReader = Komut.ExecuteReader
                txtRefNo.Text = RefNo.ToString
                If Dr.Read = True Then
                    txtCarKod.Text = Dr("SIPFISCARKOD").ToString.Trim
                    txtCarUnvan.Text = Dr("SIPFISCARUNVAN").ToString.Trim
                    ' A null date shows as empty text; any other date is shown as dd.MM.yyyy, with
                    ' a two-digit day and month.
                    txtTarih.Text = If(IsDBNull(Dr("SIPFISTAR")), "", CDate(Dr("SIPFISTAR")).ToString("dd.MM.yyyy"))
                    txtTipi.Text = Dr("SIPFISTIPI").ToString.Trim
                    Bulundu = True
                Else
                    ' Clears the header so that values from an earlier Eski call on the same form
                    ' do not remain.
                    txtCarKod.Text = ""
                    txtCarUnvan.Text = ""
                    txtTarih.Text = ""
                    txtTipi.Text = ""
                End If
                Dr.Close()
                Komut.CommandText = "SELECT * FROM " & Islemler.SirketName & "..SIPHAR WITH(NOLOCK) WHERE SIPHARREFNO=@REFNO ORDER BY SIPHARSIRANO"
                ' The adapter runs Komut as it now stands, with the SIPHAR text and the same
                ' @REFNO. An order with no lines gives an empty grid.
                Dim Adapter As New SqlDataAdapter(Komut)
                Dim DataTable As New DataTable
                Adapter.Fill(DataTable)
                GridControl1.DataSource = DataTable
                Me.Text = "Sipariş - " & RefNo.ToString
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Catch ex As Exception
                ' On an error the connection is closed and the message is shown. Any header fields
                ' filled before the failure keep their values.
                If Baglan.State = ConnectionState.Open Then Baglan.Close()
                Msg.Hata(ex)
            End Try
            Return Bulundu
        End Function

        Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
            Try
                If e.KeyCode = Keys.Escape Then Me.Close()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
            Try
                ' The caption handed over is the one Eski set, "Sipariş - " followed by the order
                ' number.
                Dim Frm As New ObredexForms.FrmExport(GridView1, Me.Text)
                Frm.ShowDialog()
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
