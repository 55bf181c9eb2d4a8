Namespace ObredexCommon.Obredex.Editors
    ''' <summary>
    ''' Message boxes titled with the application name.
    ''' </summary>
    Public Class Messages
        Private Baslik As String

        Public Sub New(ByVal ApplicationName As String)
            Baslik = If(ApplicationName, "")
        End Sub

        Public ReadOnly Property AskSave As String = "Kaydetmek İstediğinizden Emin misiniz ..."
        Public ReadOnly Property AskDelete As String = "Silmek İstediğinizden Emin misiniz ..."
        Public ReadOnly Property Saved As String = "Kayıt İşlemi Tamamlandı ..."
        Public ReadOnly Property Deleted As String = "Silme İşlemi Tamamlandı ..."

        ''' <summary>Uyari True shows a warning, False an information.</summary>
        Public Sub Mesaj(ByVal Metin As String, ByVal Uyari As Boolean)
            MessageBox.Show(Metin, Baslik, MessageBoxButtons.OK, If(Uyari, MessageBoxIcon.Warning, MessageBoxIcon.Information))
        End Sub

        Public Sub Hata(ByVal ex As Exception)
            MessageBox.Show(If(ex Is Nothing, "", ex.Message), Baslik, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>
        ''' Asks with OK and Cancel and returns the answer; Uyari True shows a warning icon.
        ''' </summary>
        Public Function Sor(ByVal Soru As String, ByVal Uyari As Boolean) As DialogResult
            Return MessageBox.Show(Soru, Baslik, MessageBoxButtons.OKCancel, If(Uyari, MessageBoxIcon.Warning, MessageBoxIcon.Question))
        End Function
    End Class
End Namespace
