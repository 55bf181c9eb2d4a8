' Shows every row of TSEVKEMRHAR from the company database named by Islemler.SirketName in a grid,
' after restoring the grid's saved layout for the user. Picking a row by double-click or Enter
' does one of two things, fixed at construction. In dialog mode it adds the row's values to Result
' and closes with OK. Otherwise it opens FrmSevkiyatEmr, loaded through Eski with the row's
' SEVKHARFISID. Liste reuses the single Baglan connection for the first load and for every
' refresh.
Imports ObredexCommon

Public Class FrmSevkEmrList
    Public Class IResult
        Public Property SEVKHARID As Integer = 0
        Public Property SEVKHARFISID As Integer = 0
        Public Property SEVKEMRTAKIPNO As String = ""
        Public Property SEVKHARSTKKOD As String = ""
    End Class
    ''' <summary>
    ''' Entries are only added, never removed, so callers read what was picked after the dialog
    ''' returns OK.
    ''' </summary>
    Public Result As List(Of IResult) = New List(Of IResult)
    Dim Baglan As SqlClient.SqlConnection = New SqlClient.SqlConnection(Islemler.Command.Connection.ConnectionString)
    Dim Msg As Obredex.Editors.Messages = New Obredex.Editors.Messages(Islemler.ApplicationName)
    Dim FormDialog As Boolean
    ''' <summary>
    ''' True makes a row pick return data to the caller; False opens FrmSevkiyatEmr instead.
    ''' </summary>
    Public Sub New(_FormDialog)
        InitializeComponent()
        FormDialog = _FormDialog
    End Sub
    Private Sub FrmSevkEmrList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim tRestore As Obredex.Editors.SaveRestore = New Obredex.Editors.SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
            Call tRestore.EventObject(GridView1, Me.Name)
            Call Liste()
        Catch ex As Exception

        End Try
    End Sub
    Sub Liste()
        Try
            ' Closing first means a refresh still works if an earlier failure skipped the close
            ' below.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim Komut As SqlClient.SqlCommand = New SqlClient.SqlCommand
            Komut.Connection = Baglan
            ' The database name is spliced into a three-part name; NOLOCK reads without waiting on
            ' locks, so uncommitted rows can appear.
            Komut.CommandText = "SELECT * FROM " & Islemler.SirketName & "..TSEVKEMRHAR WITH(NOLOCK) ORDER BY SEVKHARFISID DESC"
            Dim Adapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(Komut)
            Dim DataTable As DataTable = New DataTable()
            Adapter.Fill(DataTable)
            ' Each refresh binds a new table in place of the old one.
            GridControl1.DataSource = DataTable
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridControl1_DoubleClick(sender As Object, e As EventArgs) Handles GridControl1.DoubleClick
        Try
            ' A negative handle means no data row is focused, so nothing is picked.
            If GridView1.FocusedRowHandle >= 0 Then
                Dim Row As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
                ' A NULL tracking number or stock code reads as empty. A NULL id still fails its
                ' conversion, and the error is shown.
                Dim SEVKEMRTAKIPNO As String = Row("SEVKEMRTAKIPNO").ToString
                Dim SEVKHARSTKKOD As String = Row("SEVKHARSTKKOD").ToString
                Dim SEVKHARID As Integer = Row("SEVKHARID")
                Dim SEVKHARFISID As Integer = Row("SEVKHARFISID")
                If FormDialog = True Then
                    Result.Add(New IResult With {.SEVKEMRTAKIPNO = SEVKEMRTAKIPNO, .SEVKHARFISID = SEVKHARFISID, .SEVKHARID = SEVKHARID, .SEVKHARSTKKOD = SEVKHARSTKKOD})
                    ' On a form opened with ShowDialog, this closes it and returns OK to the
                    ' caller.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Else
                    Dim FrmSevk = New FrmSevkiyatEmr()
                    FrmSevk.Eski(SEVKHARFISID)
                    FrmSevk.ShowDialog()
                End If

            End If

        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter reuses the double-click handler, so both gestures pick the focused row the
                ' same way.
                Call GridControl1_DoubleClick(sender, e)
            End If
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            Call Liste()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            Dim Frm = New ObredexForms.FrmExport(GridView1, Me.Text)
            Frm.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub
End Class
