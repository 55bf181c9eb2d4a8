Imports System.Reflection
Imports ObredexCommon

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the settings put into Islemler as the start does, rows inserted on the
''' test database, and answers to the modal windows that a handler opens.
''' </summary>
Public Module Ortak
    Private Hazir As Boolean

    Public Sub Hazirla()
        If Hazir Then Exit Sub
        Program.Ayarla()
        Hazir = True
    End Sub

    ''' <summary>Runs one statement with @p0, @p1 … and returns the first column of the first row.</summary>
    Public Function Sql(Metin As String, ParamArray Degerler() As Object) As Object
        Using Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
            Baglan.Open()
            Dim Komut As New SqlCommand(Metin, Baglan)
            For i = 0 To Degerler.Length - 1
                Komut.Parameters.AddWithValue("@p" & i, If(Degerler(i), DBNull.Value))
            Next
            Return Komut.ExecuteScalar()
        End Using
    End Function

    Public Function Tablo(Metin As String, ParamArray Degerler() As Object) As DataTable
        Using Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
            Dim Komut As New SqlCommand(Metin, Baglan)
            For i = 0 To Degerler.Length - 1
                Komut.Parameters.AddWithValue("@p" & i, If(Degerler(i), DBNull.Value))
            Next
            Dim Dt As New DataTable
            Dim Adp As New SqlDataAdapter(Komut)
            Adp.Fill(Dt)
            Return Dt
        End Using
    End Function

    ''' <summary>The first row whose field shows the value; -1 when there is none.</summary>
    Public Function Satir(V As DevExpress.XtraGrid.Views.Grid.GridView, Alan As String, Deger As Object) As Integer
        For h = 0 To V.DataRowCount - 1
            If String.Equals(V.GetRowCellValue(h, Alan)?.ToString, Deger.ToString) Then Return h
        Next
        Return -1
    End Function

    ''' <summary>A code of its own for each test's rows.</summary>
    Public Function Kod(Onek As String) As String
        Return Onek & Guid.NewGuid.ToString("N").Substring(0, 8).ToUpper
    End Function

    ''' <summary>
    ''' Inserts an order header and one line; returns the order's SIPFISREFNO. The remaining
    ''' quantity starts at the whole quantity, as the ERP writes a new line.
    ''' </summary>
    Public Function Siparis(CarKod As String, TakipNo As String, Miktar As Decimal, Optional GcFlag As Integer = 2,
                            Optional AkFlag As Integer = 1, Optional StkKod As String = "STK1",
                            Optional RefNo As Integer = 0, Optional SiraNo As Integer = 1) As Integer
        If RefNo = 0 Then
            RefNo = CInt(Sql("INSERT INTO SIPFIS(SIPFISCARKOD,SIPFISCARUNVAN,SIPFISTAR,SIPFISTIPI,SIPFISGCFLAG,SIPFISAKFLAG,SIPFISKESINFLAG,SIPFISADRESNO,SIPFISADRES1,SIPFISACIKLAMA2) " &
                             "VALUES(@p0,@p1,@p2,1,@p3,@p4,1,1,'Sevk Adresi',NULL) SELECT SCOPE_IDENTITY()",
                             CarKod, CarKod & " Ltd", Date.Today, GcFlag, AkFlag))
        End If
        Sql("INSERT INTO SIPHAR(SIPHARREFNO,SIPHARSIRANO,SIPHARTAR,SIPHARTERMINTAR,SIPHARCARKOD,SIPHARSTKKOD,SIPHARSTKCINS,SIPHARSTKBRM,SIPHARMIKTAR,SIPHARKALMIKTAR," &
            "SIPHARFIYAT,SIPHARTUTAR,SIPHARTAKIPNO,SIPHARGCFLAG,SIPHARAKFLAG,SIPHARKODTIP,SIPHARKDVYUZ,SIPHARDOVKUR) " &
            "VALUES(@p0,@p1,@p2,@p2,@p3,@p4,@p5,'AD',@p6,@p6,12.5,@p7,@p8,@p9,@p10,1,20,1)",
            RefNo, SiraNo, Date.Today, CarKod, StkKod, StkKod & " Cinsi", Miktar, Miktar * 12.5D, TakipNo, GcFlag, AkFlag)
        Return RefNo
    End Function

    Private Cevaplar As New Queue(Of Action(Of Form))
    Private WithEvents Saat As New Timer With {.Interval = 50}
    Public Mesajlar As New List(Of String)

    ''' <summary>
    ''' Queues answers for the modal windows that the next call opens, in order: each answer gets
    ''' the newest modal window once it is shown.
    ''' </summary>
    Public Sub Cevapla(ParamArray Eylemler() As Action(Of Form))
        Mesajlar.Clear()
        For Each e In Eylemler
            Cevaplar.Enqueue(e)
        Next
        Saat.Start()
    End Sub

    Public Function Kalan() As Integer
        Return Cevaplar.Count
    End Function

    Private Sub Saat_Tick(sender As Object, e As EventArgs) Handles Saat.Tick
        If Cevaplar.Count = 0 Then Saat.Stop() : Exit Sub
        Dim Modal = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If Modal Is Nothing OrElse Modal.Tag Is Saat Then Exit Sub
        Modal.Tag = Saat
        ' Mono's message box paints its text: it is read from the box itself.
        Dim Alan = Modal.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Mesajlar.Add(If(Alan Is Nothing, Modal.Text, CStr(Alan.GetValue(Modal))))
        Cevaplar.Dequeue()(Modal)
    End Sub

    ''' <summary>Presses OK on a message box or closes a form with OK.</summary>
    Public ReadOnly Tamam As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK
    Public ReadOnly Iptal As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Cancel

    ''' <summary>Raises a protected event method of a control, as a user's double-click or key would.</summary>
    Public Sub Tetikle(Kontrol As Object, Olay As String, ParamArray Args() As Object)
        Kontrol.GetType.GetMethod(Olay, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).Invoke(Kontrol, Args)
    End Sub
End Module
