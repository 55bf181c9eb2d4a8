' Stand-in for SQL Server: the TDS wire format, i.e. the answer tokens it writes and the
' sp_executesql parameters it reads.
Imports System.IO
Imports System.Text

Public Class Column
    Public Name As String
    Public Type As Integer ' TDS type: &H26 INTN, &H68 BITN, &H6D FLTN, &H6A DECIMALN, &H6F DATETIMEN, &HE7 NVARCHAR
    Public Size As Integer
    Public Scale As Integer
End Class

''' <summary>Builds the tokens of one answer in memory.</summary>
Public Class TdsWriter
    Public ReadOnly Buf As New MemoryStream()
    Private LastDone As Integer = -1
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly BaseDate As New DateTime(1900, 1, 1)

    Public Sub B(v As Integer)
        Buf.WriteByte(CByte(v And &HFF))
    End Sub

    Public Sub U16(v As Integer)
        B(v) : B(v >> 8)
    End Sub

    Public Sub I32(v As Integer)
        Raw(BitConverter.GetBytes(v))
    End Sub

    Public Sub Raw(bytes As Byte())
        Buf.Write(bytes, 0, bytes.Length)
    End Sub

    Public Sub BStr(s As String)
        B(s.Length) : Raw(Encoding.Unicode.GetBytes(s))
    End Sub

    ''' <summary>Starts a token whose body is preceded by its two-byte length; EndToken fills it in.</summary>
    Public Function Token(type As Integer) As Integer
        B(type) : U16(0)
        Return CInt(Buf.Length)
    End Function

    Public Sub EndToken(start As Integer)
        Dim n = CInt(Buf.Length) - start
        Buf.GetBuffer()(start - 2) = CByte(n And &HFF)
        Buf.GetBuffer()(start - 1) = CByte(n >> 8)
    End Sub

    ''' <summary>ENVCHANGE; unit 2 for B_VARCHAR values (UTF-16 text), 1 for B_VARBYTE values.</summary>
    Public Sub Env(type As Integer, newValue As Byte(), oldValue As Byte(), Optional unit As Integer = 1)
        Dim t = Token(&HE3)
        B(type) : B(newValue.Length \ unit) : Raw(newValue) : B(oldValue.Length \ unit) : Raw(oldValue)
        EndToken(t)
    End Sub

    Public Sub Env(type As Integer, newValue As String, oldValue As String)
        Env(type, Encoding.Unicode.GetBytes(newValue), Encoding.Unicode.GetBytes(oldValue), 2)
    End Sub

    Public Sub LoginAck()
        Dim t = Token(&HAD)
        B(1) : Raw(New Byte() {&H74, 0, 0, 4}) : BStr("SQL Server") : Raw(New Byte() {15, 0, 7, &HD0})
        EndToken(t)
    End Sub

    Public Sub ErrorToken(message As String)
        Dim t = Token(&HAA)
        I32(50000) : B(1) : B(16) : U16(message.Length) : Raw(Encoding.Unicode.GetBytes(message)) : BStr("") : BStr("") : I32(1)
        EndToken(t)
    End Sub

    Public ReadOnly Property HasDone As Boolean
        Get
            Return LastDone >= 0
        End Get
    End Property

    ''' <summary>DONE, DONEPROC or DONEINPROC; the DONE written before it gets the MORE bit.</summary>
    Public Sub Done(token As Integer, status As Integer, command As Integer, count As Long)
        If LastDone >= 0 Then Buf.GetBuffer()(LastDone) = CByte(Buf.GetBuffer()(LastDone) Or 1)
        B(token)
        LastDone = CInt(Buf.Length)
        U16(status) : U16(command) : Raw(BitConverter.GetBytes(count))
    End Sub

    Public Sub Columns(cols As List(Of Column))
        B(&H81) : U16(cols.Count)
        For Each c In cols
            I32(0) : U16(9) : B(c.Type)
            Select Case c.Type
                Case &H6A : B(17) : B(38) : B(c.Scale)
                Case &HE7 : U16(8000) : Raw(Collation)
                Case Else : B(c.Size)
            End Select
            BStr(c.Name)
        Next
    End Sub

    Public Sub Row(cols As List(Of Column), values As Object())
        B(&HD1)
        For i = 0 To cols.Count - 1
            Dim c = cols(i), v = values(i)
            If v Is DBNull.Value Then
                If c.Type = &HE7 Then U16(&HFFFF) Else B(0)
                Continue For
            End If
            Select Case c.Type
                Case &H26
                    B(c.Size)
                    If c.Size = 4 Then I32(Convert.ToInt32(v)) Else Raw(BitConverter.GetBytes(Convert.ToInt64(v)))
                Case &H68 : B(1) : B(If(CBool(v), 1, 0))
                Case &H6D : B(8) : Raw(BitConverter.GetBytes(Convert.ToDouble(v)))
                Case &H6A
                    ' Adding a zero of the column's scale gives the value exactly that scale.
                    Dim bits = Decimal.GetBits(CDec(v) + New Decimal(0, 0, 0, False, CByte(c.Scale)))
                    B(17) : B(If(bits(3) < 0, 0, 1)) : I32(bits(0)) : I32(bits(1)) : I32(bits(2)) : I32(0)
                Case &H6F
                    ' Days since 1900 and the time of day in 1/300 seconds.
                    Dim d = CDate(v), days = (d.Date - BaseDate).Days, t = CLng(Math.Round(d.TimeOfDay.Ticks * 0.00003))
                    If t >= 25920000 Then days += 1 : t = 0
                    B(8) : I32(days) : I32(CInt(t))
                Case Else
                    Dim bytes = Encoding.Unicode.GetBytes(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
                    U16(bytes.Length) : Raw(bytes)
            End Select
        Next
    End Sub
End Class

''' <summary>Reads a request payload.</summary>
Public Class TdsReader
    Public ReadOnly Data As Byte()
    Public Pos As Integer

    ''' <summary>Starts after ALL_HEADERS, whose first four bytes hold its length.</summary>
    Public Sub New(data As Byte())
        Me.Data = data
        Pos = BitConverter.ToInt32(data, 0)
    End Sub

    Public Function U8() As Integer
        Pos += 1
        Return Data(Pos - 1)
    End Function

    Public Function U16() As Integer
        Pos += 2
        Return BitConverter.ToUInt16(Data, Pos - 2)
    End Function

    Public Function Bytes(n As Integer) As Byte()
        Pos += n
        Return New ArraySegment(Of Byte)(Data, Pos - n, n).ToArray()
    End Function

    Public Function Str(chars As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(chars * 2))
    End Function

    ''' <summary>TYPE_INFO and value of an RPC parameter, as AddWithValue sends them.</summary>
    Public Function Value() As Object
        Dim type = U8(), scale = 0
        If type = &HE7 Then
            Pos += 7 ' maximum length, collation
            Dim n = U16()
            Return If(n = &HFFFF, DBNull.Value, CObj(Encoding.Unicode.GetString(Bytes(n))))
        End If
        If type = &H6A OrElse type = &H6C Then
            Pos += 2 : scale = U8() ' maximum length, precision, scale
        Else
            Pos += 1 ' maximum length
        End If
        Dim length = U8()
        If length = 0 Then Return DBNull.Value
        Dim v = Bytes(length)
        Select Case type
            Case &H26 : Return If(length = 4, CObj(BitConverter.ToInt32(v, 0)), BitConverter.ToInt64(v, 0))
            Case &H68 : Return v(0) <> 0
            Case &H6D : Return BitConverter.ToDouble(v, 0)
            Case &H6F : Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(v, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(v, 4) / 0.3))
            Case &H6A, &H6C
                Array.Resize(v, 17)
                Return New Decimal(BitConverter.ToInt32(v, 1), BitConverter.ToInt32(v, 5), BitConverter.ToInt32(v, 9), v(0) = 0, CByte(scale))
        End Select
        Throw New NotSupportedException("Parameter type " & type & " is not supported.")
    End Function
End Class
