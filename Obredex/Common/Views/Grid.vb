Imports DevExpress.XtraGrid.Views.Grid

Namespace ObredexCommon.Obredex.Views
    ''' <summary>
    ''' Display helpers for a grid view.
    ''' </summary>
    Public Class Grid
        Private View As GridView

        Public Sub New(ByVal _View As GridView)
            View = _View
        End Sub

        ''' <summary>
        ''' Shows the row indicator with the given width and writes 1, 2, 3 … in it for the data
        ''' rows.
        ''' </summary>
        Public Sub Indicator(ByVal Genislik As Integer)
            View.IndicatorWidth = Genislik
            View.OptionsView.ShowIndicator = True
            RemoveHandler View.CustomDrawRowIndicator, AddressOf SatirNumarasi
            AddHandler View.CustomDrawRowIndicator, AddressOf SatirNumarasi
        End Sub

        Private Sub SatirNumarasi(ByVal sender As Object, ByVal e As RowIndicatorCustomDrawEventArgs)
            Try
                If e.RowHandle >= 0 Then e.Info.DisplayText = (e.RowHandle + 1).ToString
            Catch ex As Exception
            End Try
        End Sub
    End Class
End Namespace
