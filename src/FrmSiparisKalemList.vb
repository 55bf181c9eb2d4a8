' Lists order lines (SIPHAR rows joined to their SIPFIS header) in a DevExpress grid, filtered by
' direction, delivery state and an optional account code. A constructor sets the filter flags,
' then Load builds the title, calls Liste to fill the grid and ties the grid layout to a
' per-direction key. Double-click or Enter either hands the chosen lines back through IResult with
' DialogResult OK when the form is used as a picker, or opens the order form for the focused line.
' Toolbar buttons refresh, export, delete one line inside a transaction, or pass the selected
' lines' tracking numbers to a shipment form. Liste and btnSil_ItemClick share the Baglan
' connection, and each closes it first if it is open before reopening it.
Imports ObredexCommon
Imports ObredexCommon.Obredex
Imports System.Data.SqlClient

Public Class FrmSiparisKalemList

    ''' <summary>
    ''' Shows every direction and delivery state. CarKod stays Nothing, which VB compares equal to
    ''' "", so Liste adds no account filter.
    ''' </summary>
    Sub New(ByVal _formdialog As Boolean)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        FormDialog = _formdialog
        GcFlag = GC.Tumu
        TesFlag = TeslimTipi.Tumu
    End Sub
    Sub New(ByVal _Gcflag As GC, ByVal _TesFlag As TeslimTipi, ByVal _formdialog As Boolean)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        GcFlag = _Gcflag
        TesFlag = _TesFlag
        FormDialog = _formdialog
    End Sub
    ''' <summary>
    ''' Same as the three-argument overload, but a non-empty _CarKod also limits the list to that
    ''' account code.
    ''' </summary>
    Sub New(ByVal _Gcflag As GC, ByVal _TesFlag As TeslimTipi, ByVal _CarKod As String, ByVal _formdialog As Boolean)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        GcFlag = _Gcflag
        TesFlag = _TesFlag
        FormDialog = _formdialog
        CarKod = _CarKod
    End Sub
    ''' <summary>
    ''' Liste writes the GcFlag value straight into the SQL, compared against SIPFISGCFLAG. Tumu
    ''' instead compares the column to itself, so no direction filter applies.
    ''' </summary>
    Public Enum GC
        Tumu = 0
        Alis = 1
        Satis = 2
    End Enum
    ''' <summary>
    ''' These values are only compared in code. Liste turns each one into a WHERE fragment.
    ''' </summary>
    Public Enum TeslimTipi
        Bekliyor = 0
        TeslimEdildi = 1
        Tumu = 2
    End Enum
    Private Msg As New Editors.Messages(Islemler.ApplicationName)
    ''' <summary>
    ''' The connection is built from the connection string of Islemler.Command, so it is a separate
    ''' object from that command's connection.
    ''' </summary>
    Private Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
    Private GcFlag As GC
    Private TesFlag As TeslimTipi
    Private FormDialog As Boolean = False
    Private CarKod As String
    ''' <summary>
    ''' The title prefix is "Alış " only for Alis. Satis and Tumu both get "Satış ".
    ''' </summary>
    Private Sub FrmSiparisKalemList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If GcFlag = GC.Alis Then
                Me.Text = "Alış "
            Else
                Me.Text = "Satış "
            End If
            If TesFlag = TeslimTipi.Bekliyor Then
                Me.Text += "Açma - Bekleyen Sipariş Kalem Listesi"
            ElseIf TesFlag = TeslimTipi.TeslimEdildi Then
                Me.Text += "Açma - Teslim Edilen Sipariş Kalem Listesi"
            Else
                Me.Text += " Kalem Listesi"
            End If
            Call Liste()
            ' Layouts are stored under the form name plus GcFlag's text, for example
            ' FrmSiparisKalemListAlis, so each direction keeps its own column setup.
            Dim mylist As New Editors.SaveRestore(Islemler.LayoutPath, Islemler.KulKod)
            mylist.EventObject(GridView2, Me.Name & GcFlag.ToString.Trim)
            Me.IconOptions.Image = My.Resources.Resources.siparis16
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Public Sub Liste()
        Try
            ' The connection is shared with btnSil_ItemClick, so it is closed first in case an
            ' earlier call left it open.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            ' Picks the remaining-quantity filter. TeslimEdildi keeps lines with SIPHARKALMIKTAR
            ' at or below 0, Bekliyor keeps those above 0, and Tumu keeps all lines.
            Dim MuhSttFlag As String = If(TesFlag = TeslimTipi.Tumu, "1=1", If(TesFlag = TeslimTipi.TeslimEdildi, "SIPHARKALMIKTAR<=0", "SIPHARKALMIKTAR>0"))
            Dim cari As String = "and SIPFISCARKOD=@CARKOD"
            ' The parameter is added only when the account clause below is also added, because
            ' both depend on the same CarKod test.
            If CarKod <> "" Then cmd.Parameters.AddWithValue("@CARKOD", CarKod)
            ' EMRMIKTAR sums the shipment-order quantities that share the line's tracking number.
            ' HAZIR is net production (entries minus exits) for the stock code. TIP yields Teklif
            ' unless SIPFISKESINFLAG is 1. For Bekliyor, the query also requires SIPHARAKFLAG=1
            ' and SIPFISKESINFLAG=1, so only Açma lines of non-Teklif orders appear. The outer
            ' filter hides lines whose full quantity is already on shipment orders. For example,
            ' SIPHARMIKTAR 10 with EMRMIKTAR 10 is hidden, while 10 with 4 is shown.
            cmd.CommandText = "Select * from (" & vbNewLine _
                & "select *,ISNULL((SELECT SUM(SEVKHARMIKTAR) FROM " & Islemler.SirketName & "..TSEVKEMRHAR WHERE SEVKEMRTAKIPNO=SIPHARTAKIPNO),0) AS EMRMIKTAR," & vbNewLine _
                & "CASE SIPHARKODTIP " & vbNewLine _
                & "WHEN 1 THEN 'Stok Kartı'" & vbNewLine _
                & "WHEN 2 THEN 'Hizmet Kartı'" & vbNewLine _
                & "WHEN 3 THEN 'Açıklama' else 'Diğer' end SIPHARKODTIPI," & vbNewLine _
                & "ISNULL((SELECT SUM(URTBILGIRIS)-SUM(URTBILCIKIS) FROM TURTBILDIRIM WHERE URTBILSTKKOD=SIPHARSTKKOD GROUP BY URTBILSTKKOD),0) AS HAZIR," & vbNewLine _
                & "CASE WHEN SIPFISKESINFLAG=1 THEN CASE WHEN SIPHARGCFLAG=1 THEN 'Alış' ELSE 'Satış' END + CASE WHEN SIPHARAKFLAG=1 THEN ' Açma' ELSE ' Kapama' END ELSE 'Teklif' END  TIP" & vbNewLine _
                & "from " & Islemler.SirketName & "..SIPFIS WITH(NOLOCK), " & Islemler.SirketName & "..SIPHAR WITH(NOLOCK) WHERE SIPHARREFNO=SIPFISREFNO AND " & vbNewLine _
                & "SIPFISGCFLAG=" & If(GcFlag = GC.Tumu, "SIPFISGCFLAG", GcFlag) & " " & If(CarKod = "", "", cari) & vbNewLine _
                & "and " & MuhSttFlag & vbNewLine _
                & "and " & If(TesFlag = TeslimTipi.Bekliyor, "SIPHARAKFLAG=1", "1=1") & vbNewLine _
                & "and " & If(TesFlag = TeslimTipi.Bekliyor, "SIPFISKESINFLAG=1", "1=1") & vbNewLine _
                & ")mm where mm.SIPHARMIKTAR-EMRMIKTAR<>0 ORDER BY SIPHARTAR DESC,SIPHARREFNO DESC,SIPHARSIRANO"
            Dim adp As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            adp.Fill(dt)
            ' The grid binds to a new DataTable on every call, so a refresh replaces all rows.
            GridControl2.DataSource = dt
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem4_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick
        Try
            GridControl2_DoubleClick(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridControl2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl2.DoubleClick

        Try
            ' A negative handle means no data row is focused, so nothing happens.
            If GridView2.FocusedRowHandle < 0 Then Exit Sub
            ' Each cell is read as trimmed text and implicitly converted to Integer or Decimal. An
            ' empty cell makes the conversion throw, and the Catch below reports it.
            Dim SipRefNo As Integer = GridView2.GetFocusedRowCellValue("SIPFISREFNO").ToString.Trim
            Dim TakipNo As String = GridView2.GetFocusedRowCellValue("SIPHARTAKIPNO").ToString.Trim
            Dim StkKod As String = GridView2.GetFocusedRowCellValue("SIPHARSTKKOD").ToString.Trim
            Dim StkCinsi As String = GridView2.GetFocusedRowCellValue("SIPHARSTKCINS").ToString.Trim
            Dim Miktar As Decimal = GridView2.GetFocusedRowCellValue("SIPHARMIKTAR").ToString.Trim
            Dim Miktar2 As Decimal = GridView2.GetFocusedRowCellValue("SIPHARMIKTAR2").ToString.Trim
            Dim Miktar3 As Decimal = GridView2.GetFocusedRowCellValue("SIPHARMIKTAR3").ToString.Trim
            Dim Miktar4 As Decimal = GridView2.GetFocusedRowCellValue("SIPHARMIKTAR4").ToString.Trim
            Dim Miktar5 As Decimal = GridView2.GetFocusedRowCellValue("SIPHARMIKTAR5").ToString.Trim

            Dim KalMiktar As Decimal = GridView2.GetFocusedRowCellValue("SIPHARKALMIKTAR").ToString.Trim
            Dim TesMiktar As Decimal = GridView2.GetFocusedRowCellValue("SIPHARTESMIKTAR").ToString.Trim
            Dim CarKod As String = GridView2.GetFocusedRowCellValue("SIPFISCARKOD").ToString.Trim
            Dim CarUnvan As String = GridView2.GetFocusedRowCellValue("SIPFISCARUNVAN").ToString.Trim
            ' In picker mode, results go into IResult. If no rows are selected, the focused row is
            ' used. Otherwise every selected row is used, and the focused-row values read above
            ' are overwritten.
            If FormDialog Then
                If GridView2.SelectedRowsCount = 0 Then
                    IResult.Add(New Result With {.RefNo = SipRefNo, .KalMiktar = KalMiktar, .Miktar = Miktar, .StkCinsi = StkCinsi, .StkKod = StkKod, .TakipNo = TakipNo,
                                                 .TesMiktar = TesMiktar, .CarKod = CarKod, .CarUnvan = CarUnvan, .Miktar2 = Miktar2, .Miktar3 = Miktar3, .Miktar4 = Miktar4, .Miktar5 = Miktar5})
                Else
                    ' Row handles from 0 to DataRowCount - 1 cover the visible data rows in their
                    ' current sort order.
                    For i As Integer = 0 To GridView2.DataRowCount - 1
                        If Not GridView2.IsRowSelected(i) Then Continue For
                        SipRefNo = GridView2.GetRowCellValue(i, "SIPFISREFNO").ToString.Trim
                        TakipNo = GridView2.GetRowCellValue(i, "SIPHARTAKIPNO").ToString.Trim
                        StkKod = GridView2.GetRowCellValue(i, "SIPHARSTKKOD").ToString.Trim
                        StkCinsi = GridView2.GetRowCellValue(i, "SIPHARSTKCINS").ToString.Trim
                        Miktar = GridView2.GetRowCellValue(i, "SIPHARMIKTAR").ToString.Trim
                        Miktar2 = GridView2.GetRowCellValue(i, "SIPHARMIKTAR2").ToString.Trim
                        Miktar3 = GridView2.GetRowCellValue(i, "SIPHARMIKTAR3").ToString.Trim
                        Miktar4 = GridView2.GetRowCellValue(i, "SIPHARMIKTAR4").ToString.Trim
                        Miktar5 = GridView2.GetRowCellValue(i, "SIPHARMIKTAR5").ToString.Trim

                        KalMiktar = GridView2.GetRowCellValue(i, "SIPHARKALMIKTAR").ToString.Trim
                        TesMiktar = GridView2.GetRowCellValue(i, "SIPHARTESMIKTAR").ToString.Trim
                        CarKod = GridView2.GetRowCellValue(i, "SIPFISCARKOD").ToString.Trim
                        CarUnvan = GridView2.GetRowCellValue(i, "SIPFISCARUNVAN").ToString.Trim
                        IResult.Add(New Result With {.RefNo = SipRefNo, .KalMiktar = KalMiktar, .Miktar = Miktar, .StkCinsi = StkCinsi, .StkKod = StkKod, .TakipNo = TakipNo,
                                                     .TesMiktar = TesMiktar, .CarKod = CarKod, .CarUnvan = CarUnvan, .Miktar2 = Miktar2, .Miktar3 = Miktar3, .Miktar4 = Miktar4, .Miktar5 = Miktar5})
                    Next

                End If
                ' Setting DialogResult closes a modally shown form. The caller then reads IResult.
                Me.DialogResult = DialogResult.OK
            Else
                ' Outside picker mode, the order form opens for the focused line's header
                ' reference, and this list is not refreshed afterwards.
                Dim frm As New ObredexOrderForms.FrmSiparis()
                frm.Eski(SipRefNo)
                frm.ShowDialog()
            End If
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            Call Liste()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the export dialog on the current grid view, using the form title as its caption.
    ''' </summary>
    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Try
            Dim frm As New ObredexForms.FrmExport(GridView2, Me.Text)
            frm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridControl2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl2.KeyDown
        Try
            ' Enter behaves like a double-click and Escape closes the form.
            If e.KeyCode = Keys.Enter Then GridControl2_DoubleClick(sender, e)
            If e.KeyCode = Keys.Escape Then Me.Close()
        Catch ex As Exception
            Msg.Hata(ex)
        End Try

    End Sub

    Private Sub GridView2_CustomColumnDisplayText(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView2.CustomColumnDisplayText
        Try
            ' For the two date columns, null values and dates in year 1900 are shown as blank.
            ' Other dates keep their default text.
            If e.Column.FieldName = "SIPHARTERMINTAR" Or e.Column.FieldName = "SIPHARTESSONTAR" Then
                e.DisplayText = If(IsDBNull(e.Value) Or e.Value Is Nothing, "", If(CDate(e.Value).Year = 1900, "", e.Value))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes only the focused line, whatever rows are checked.
    ''' </summary>
    Private Sub btnSil_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSil.ItemClick
        Try
            If GridView2.FocusedRowHandle < 0 Then Exit Sub
            ' The line key is SIPHARREFNO plus SIPHARTAKIPNO. SIPHARREFNO equals SIPFISREFNO
            ' through the join in Liste.
            Dim SipRefNo As Integer = GridView2.GetFocusedRowCellValue("SIPHARREFNO").ToString.Trim
            Dim TakipNo As String = GridView2.GetFocusedRowCellValue("SIPHARTAKIPNO").ToString.Trim
            Dim SipSirano As Integer = GridView2.GetFocusedRowCellValue("SIPHARSIRANO").ToString.Trim
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan
            cmd.Parameters.AddWithValue("@TAKIPNO", TakipNo)

            ' If any row with this tracking number has SIPHARAKFLAG=2, the delete is refused
            ' before the user is asked to confirm.
            cmd.CommandText = "SELECT TOP 1 * FROM " & Islemler.SirketName & "..SIPHAR WITH(NOLOCK) WHERE SIPHARTAKIPNO=@TAKIPNO and SIPHARAKFLAG=2"
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                Msg.Mesaj("Teslim Edilmiş Sipariş Kalemi Silenemez ...", True)
                dr.Close() : Baglan.Close() : Exit Sub
            Else
                dr.Close()
                ' Only an OK answer continues. Any other answer closes the connection and leaves.
                If Msg.Sor(Msg.AskDelete, True) = DialogResult.OK Then
                Else : Baglan.Close() : Exit Sub
                End If
            End If
            ' Counts the other lines on the same order. This runs before the transaction starts,
            ' so the count is not part of it.
            cmd.CommandText = "SELECT COUNT(*) FROM " & Islemler.SirketName & "..SIPHAR WHERE SIPHARREFNO='" & SipRefNo & "' AND SIPHARTAKIPNO<>@TAKIPNO"
            Dim Say As Integer = cmd.ExecuteScalar
            Dim TRS = Baglan.BeginTransaction
            cmd.Transaction = TRS
            Try
                ' If no other lines remain, the header and its totals are deleted too. For
                ' example, an order with three lines gives Say = 2, so only the SIPHAR row goes.
                ' When its last line is deleted, Say is 0 and SIPFIS and SIPFISTOPLAM rows go as
                ' well.
                If Say = 0 Then
                    cmd.CommandText = "delete from " & Islemler.SirketName & "..SIPFIS WHERE SIPFISREFNO='" & SipRefNo & "'"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "DELETE FROM " & Islemler.SirketName & "..SIPFISTOPLAM WHERE SPTREFNO='" & SipRefNo & "'"
                    cmd.ExecuteNonQuery()
                End If
                cmd.CommandText = "DELETE FROM " & Islemler.SirketName & "..SIPHAR WHERE SIPHARREFNO='" & SipRefNo & "' AND SIPHARTAKIPNO=@TAKIPNO"
                cmd.ExecuteNonQuery()
                ' All deletes commit together. Liste then reloads the grid, closing and reopening
                ' the shared connection.
                TRS.Commit()
                Call Liste()
                Msg.Mesaj(Msg.Deleted, True)
            Catch ex As Exception
                Try
                    ' A failed rollback is ignored so that the original error is still reported.
                    TRS.Rollback()
                Catch : End Try
                Msg.Hata(ex)
            End Try
        Catch ex As Exception
            Msg.Hata(ex)
        End Try
    End Sub

    Private Sub BarButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Try
            Try
                Dim takiplist As New List(Of String)
                ' Only selected rows are collected. The focused row is not added unless it is
                ' selected.
                For i As Integer = 0 To GridView2.DataRowCount - 1
                    If GridView2.IsRowSelected(i) Then takiplist.Add(GridView2.GetRowCellValue(i, "SIPHARTAKIPNO").ToString)
                Next
                Dim frm As FrmSevkiyatEmr = New FrmSevkiyatEmr
                ' When Yeni returns True, the form is disposed without being shown. Otherwise it
                ' is shown modally.
                If frm.Yeni(takiplist) Then
                    frm.Dispose()
                    Exit Sub
                End If
                frm.ShowDialog()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Holds one chosen order line: header reference, tracking number, stock code and kind, the
    ''' five quantity fields, remaining and delivered quantities, and account code and title.
    ''' </summary>
    Public Class Result
        Public Property RefNo As Integer
        Public Property TakipNo As String
        Public Property StkKod As String
        Public Property StkCinsi As String
        Public Property Miktar As Decimal
        Public Property Miktar2 As Decimal
        Public Property Miktar3 As Decimal
        Public Property Miktar4 As Decimal
        Public Property Miktar5 As Decimal
        Public Property KalMiktar As Decimal
        Public Property TesMiktar As Decimal
        Public Property CarKod As String
        Public Property CarUnvan As String
    End Class
    ''' <summary>
    ''' Filled only by GridControl2_DoubleClick in picker mode and never cleared here. Each
    ''' confirming action appends to any rows already in it.
    ''' </summary>
    Public IResult As New List(Of Result)
End Class
