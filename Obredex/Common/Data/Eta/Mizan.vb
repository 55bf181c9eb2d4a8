Imports System.Data.SqlClient

Namespace ObredexCommon.Obredex.Data.Eta
    ''' <summary>
    ''' Brings the delivery columns of order lines up to date, through the command it is given, so
    ''' inside the caller's transaction.
    ''' </summary>
    Public Class Mizan
        Private Komut As SqlCommand

        Public Sub New(ByVal _Komut As SqlCommand)
            Komut = _Komut
        End Sub

        ''' <summary>
        ''' For every tracking number on order RefNo, the opening lines (SIPHARAKFLAG 1) get:
        ''' SIPHARTESMIKTAR = the sum of the closing lines (SIPHARAKFLAG 2) with that number,
        ''' SIPHARKALMIKTAR = SIPHARMIKTAR less that sum, SIPHARTESSONTAR = the latest closing
        ''' date (1900-01-01 when none). For example 100 ordered with closings of 30 and 45 leaves 25.
        ''' </summary>
        Public Sub Siparis(ByVal RefNo As Integer)
            Try
                Komut.Parameters.Clear()
                Komut.Parameters.AddWithValue("@REFNO", RefNo)
                Komut.Parameters.AddWithValue("@BOSTARIH", New Date(1900, 1, 1))
                Komut.CommandText = "UPDATE SIPHAR SET
SIPHARTESMIKTAR=ISNULL((SELECT SUM(K.SIPHARMIKTAR) FROM SIPHAR K WHERE K.SIPHARTAKIPNO=SIPHAR.SIPHARTAKIPNO AND K.SIPHARAKFLAG=2),0),
SIPHARKALMIKTAR=SIPHARMIKTAR-ISNULL((SELECT SUM(K.SIPHARMIKTAR) FROM SIPHAR K WHERE K.SIPHARTAKIPNO=SIPHAR.SIPHARTAKIPNO AND K.SIPHARAKFLAG=2),0),
SIPHARTESSONTAR=ISNULL((SELECT MAX(K.SIPHARTAR) FROM SIPHAR K WHERE K.SIPHARTAKIPNO=SIPHAR.SIPHARTAKIPNO AND K.SIPHARAKFLAG=2),@BOSTARIH)
WHERE SIPHARAKFLAG=1 AND SIPHARTAKIPNO IN (SELECT T.SIPHARTAKIPNO FROM SIPHAR T WHERE T.SIPHARREFNO=@REFNO)"
                Komut.ExecuteNonQuery()
            Finally
                Komut.Parameters.Clear()
            End Try
        End Sub
    End Class
End Namespace
