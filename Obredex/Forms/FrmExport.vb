Imports System.IO
Imports System.Text
Imports ObredexCommon

Namespace ObredexForms
    ''' <summary>
    ''' Writes a grid as it is shown: the visible columns in their on-screen order, with their
    ''' captions as the header, and every data row (after filtering and sorting) as display text.
    ''' The file is CSV with ';' as separator, UTF-8 with a byte order mark and CRLF line ends, so
    ''' spreadsheet programs with a Turkish locale open it directly.
    ''' </summary>
    Public Class FrmExport
        Private View As DevExpress.XtraGrid.Views.Grid.GridView
        Private Baslik As String = ""
        Private Msg As New ObredexCommon.Obredex.Editors.Messages(Islemler.ApplicationName)
        Private Const Ayirac As String = ";"

        Public Sub New(ByVal _View As DevExpress.XtraGrid.Views.Grid.GridView, ByVal _Baslik As String)
            InitializeComponent()
            View = _View
            Baslik = If(_Baslik, "")
            If Baslik <> "" Then Me.Text = Baslik & " - Dışa Ver"
        End Sub

        ''' <summary>
        ''' A file name made from the title, without the characters that a path cannot hold.
        ''' </summary>
        Private Function VarsayilanAd() As String
            Dim Ad As String = Baslik.Trim
            For Each c As Char In Path.GetInvalidFileNameChars()
                Ad = Ad.Replace(c, "_"c)
            Next
            If Ad = "" Then Ad = "Liste"
            Return Ad & ".csv"
        End Function

        Private Sub btnGozat_Click(sender As Object, e As EventArgs) Handles btnGozat.Click
            Try
                Using Dlg As New SaveFileDialog
                    Dlg.Filter = "CSV (*.csv)|*.csv|Tüm Dosyalar (*.*)|*.*"
                    Dlg.DefaultExt = "csv"
                    Dlg.AddExtension = True
                    Dlg.OverwritePrompt = True
                    If txtDosya.Text.Trim <> "" Then
                        Dlg.FileName = txtDosya.Text.Trim
                    Else
                        Dlg.FileName = VarsayilanAd()
                    End If
                    If Dlg.ShowDialog(Me) = DialogResult.OK Then
                        txtDosya.Text = Dlg.FileName
                    End If
                End Using
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Private Sub btnKaydet_Click(sender As Object, e As EventArgs) Handles btnKaydet.Click
            Try
                Dim Dosya As String = txtDosya.Text.Trim
                If Dosya = "" Then
                    Msg.Mesaj("Dosya adını giriniz.", True)
                    txtDosya.Focus()
                    Exit Sub
                End If
                If Path.GetExtension(Dosya) = "" Then Dosya &= ".csv"
                Yaz(Dosya)
                Me.DialogResult = DialogResult.OK
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Private Sub Yaz(ByVal Dosya As String)
            ' VisibleColumns already follows the on-screen order; sorting by VisibleIndex keeps the
            ' header and the cells in that order whatever the collection returns.
            Dim Kolonlar As New List(Of DevExpress.XtraGrid.Columns.GridColumn)
            For Each Kolon As DevExpress.XtraGrid.Columns.GridColumn In View.VisibleColumns
                Kolonlar.Add(Kolon)
            Next
            Kolonlar.Sort(Function(a, b) a.VisibleIndex.CompareTo(b.VisibleIndex))

            Dim Sb As New StringBuilder
            Dim Alanlar As New List(Of String)
            For Each Kolon In Kolonlar
                Alanlar.Add(Hucre(If(String.IsNullOrEmpty(Kolon.Caption), Kolon.FieldName, Kolon.Caption)))
            Next
            Sb.Append(String.Join(Ayirac, Alanlar)).Append(vbCrLf)
            For RowHandle As Integer = 0 To View.DataRowCount - 1
                Alanlar.Clear()
                For Each Kolon In Kolonlar
                    Alanlar.Add(Hucre(View.GetRowCellDisplayText(RowHandle, Kolon)))
                Next
                Sb.Append(String.Join(Ayirac, Alanlar)).Append(vbCrLf)
            Next
            File.WriteAllText(Dosya, Sb.ToString, New UTF8Encoding(True))
        End Sub

        ''' <summary>
        ''' Quotes a cell only when it holds the separator, a quote or a line break.
        ''' </summary>
        Private Shared Function Hucre(ByVal Deger As String) As String
            If Deger Is Nothing Then Return ""
            If Deger.Contains(Ayirac) OrElse Deger.Contains("""") OrElse Deger.Contains(vbCr) OrElse Deger.Contains(vbLf) Then
                Return """" & Deger.Replace("""", """""") & """"
            End If
            Return Deger
        End Function

        Private Sub FrmExport_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
            Try
                If e.KeyCode = Keys.Escape Then Me.Close()
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        Private Sub txtDosya_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDosya.KeyDown
            Try
                ' Handled keeps the key from reaching the box a second time.
                If e.KeyCode = Keys.Enter Then
                    e.Handled = True
                    Call btnKaydet_Click(sender, e)
                ElseIf e.KeyCode = Keys.Escape Then
                    e.Handled = True
                    Me.Close()
                End If
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub
    End Class
End Namespace
