Imports System.Globalization

Namespace ObredexCommon.Obredex
    ''' <summary>
    ''' Conversions between values and the texts written into SQL. The texts do not depend on the
    ''' current culture, so SQL Server reads them the same way under any language setting.
    ''' </summary>
    Public Class Convert
        Private Shared ReadOnly Bicimler As String() = {"yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm",
            "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff"}

        ''' <summary>12.5 gives "12.5": a point, no thousands separator.</summary>
        Public Function DecimalToSting(ByVal Deger As Decimal) As String
            Return Deger.ToString(CultureInfo.InvariantCulture)
        End Function

        ''' <summary>"yyyyMMdd", or "yyyyMMdd HH:mm:ss" when Saatli is True.</summary>
        Public Function DateToSting(ByVal Deger As Date, Optional ByVal Saatli As Boolean = False) As String
            Return Deger.ToString(If(Saatli, "yyyyMMdd HH:mm:ss", "yyyyMMdd"), CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' A date is returned as it is. A text is read in the forms DateToSting writes or as ISO,
        ''' then in the current culture. Nothing, DBNull and empty text give Date.MinValue.
        ''' </summary>
        Public Function StringToDate(ByVal Deger As Object) As Date
            If Deger Is Nothing OrElse IsDBNull(Deger) Then Return Date.MinValue
            If TypeOf Deger Is Date Then Return CDate(Deger)
            Dim Metin As String = Deger.ToString.Trim
            If Metin = "" Then Return Date.MinValue
            Dim Sonuc As Date
            If Date.TryParseExact(Metin, Bicimler, CultureInfo.InvariantCulture, DateTimeStyles.None, Sonuc) Then Return Sonuc
            If Date.TryParse(Metin, CultureInfo.CurrentCulture, DateTimeStyles.None, Sonuc) Then Return Sonuc
            Return Date.Parse(Metin, CultureInfo.InvariantCulture)
        End Function
    End Class
End Namespace
