' Stand-in for Microsoft SQL Server (TDS listener handing on to MariaDB): one TDS column/parameter type
' (TYPE_INFO) - reads it and its values from a client's RPC, writes it and its values in results and output
' parameters. Only the types the program sends or reads: int/bigint, bit, decimal, float, datetime, time,
' nvarchar (also max), varbinary (also max), the table-valued parameter, and ntext (the text of a long
' parameterized statement).
Imports System.IO
Imports System.Numerics
Imports System.Text

Public Class cls_tds_TYPE

    Public Const INTN As Byte = &H26
    Public Const BITN As Byte = &H68
    Public Const DECIMALN As Byte = &H6A
    Public Const NUMERICN As Byte = &H6C
    Public Const FLTN As Byte = &H6D
    Public Const MONEYN As Byte = &H6E
    Public Const DATETIMN As Byte = &H6F
    Public Const TIMEN As Byte = &H29
    Public Const NVARCHAR As Byte = &HE7
    Public Const NCHAR As Byte = &HEF
    Public Const BIGVARBIN As Byte = &HA5
    Public Const TVP As Byte = &HF3
    Public Const NTEXT As Byte = &H63

    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Public TdsType As Byte
    ''' <summary>Length byte of fixed-size types (INTN 1/2/4/8, FLTN 4/8 ...) or max byte length of
    ''' nvarchar/varbinary; &amp;HFFFF = (max), sent as PLP.</summary>
    Public MaxLen As Integer
    Public Precision As Byte
    Public Scale As Byte
    Public Name As String = ""
    ''' <summary>TVP only: its columns.</summary>
    Public Columns As List(Of cls_tds_TYPE)
    ''' <summary>TVP column only: flag fDefault, the column is not sent in rows.</summary>
    Public IsDefault As Boolean

    Public ReadOnly Property IsPlp As Boolean
        Get
            Return (TdsType = NVARCHAR Or TdsType = NCHAR Or TdsType = BIGVARBIN) And MaxLen = &HFFFF
        End Get
    End Property

    Public Shared Function Make(t As Byte, len As Integer, Optional prec As Integer = 0, Optional sc As Integer = 0) As cls_tds_TYPE
        Return New cls_tds_TYPE With {.TdsType = t, .MaxLen = len, .Precision = CByte(prec), .Scale = CByte(sc)}
    End Function

    '******************************************************************************
    ' reading (RPC parameters, TVP columns and rows)

    Public Shared Function ReadTypeInfo(r As BinaryReader) As cls_tds_TYPE
        Dim t As New cls_tds_TYPE
        t.TdsType = r.ReadByte()
        Select Case t.TdsType
            Case INTN, BITN, FLTN, MONEYN, DATETIMN
                t.MaxLen = r.ReadByte()
            Case DECIMALN, NUMERICN
                t.MaxLen = r.ReadByte()
                t.Precision = r.ReadByte()
                t.Scale = r.ReadByte()
            Case TIMEN
                t.Scale = r.ReadByte()
            Case NVARCHAR, NCHAR
                t.MaxLen = r.ReadUInt16()
                r.ReadBytes(5)
            Case BIGVARBIN
                t.MaxLen = r.ReadUInt16()
            Case NTEXT
                t.MaxLen = r.ReadInt32()
                r.ReadBytes(5)
            Case TVP
                ReadBVarChar(r) : ReadBVarChar(r) : t.Name = ReadBVarChar(r)
                t.Columns = New List(Of cls_tds_TYPE)
                Dim count As Integer = r.ReadUInt16()
                If count = &HFFFF Then count = 0
                For i = 1 To count
                    r.ReadUInt32()
                    Dim flags As Integer = r.ReadUInt16()
                    Dim c = ReadTypeInfo(r)
                    c.Name = ReadBVarChar(r)
                    c.IsDefault = (flags And &H200) <> 0
                    t.Columns.Add(c)
                Next
                ' optional ORDER_UNIQUE (0x10) / COLUMN_ORDERING (0x11) tokens, then TVP_END (0)
                Do
                    Dim tok = r.ReadByte()
                    If tok = 0 Then Exit Do
                    Dim n As Integer = r.ReadUInt16()
                    r.ReadBytes(n * If(tok = &H10, 3, 2))
                Loop
            ' Any other type, such as varchar, datetime2 or uniqueidentifier, is refused with
            ' error 206. SQL Server accepts all of its types as RPC parameters.
            Case Else
                Throw New cls_tds_ERROR(206, "The SQL Server stand-in does not take parameters of TDS type 0x" & t.TdsType.ToString("X2") & ".")
        End Select
        Return t
    End Function

    ''' <summary>One value of this type; DBNull for NULL; a TVP gives List(Of Object()) (its rows).</summary>
    Public Function ReadValue(r As BinaryReader) As Object
        Select Case TdsType
            Case INTN
                Select Case r.ReadByte()
                    Case 0 : Return DBNull.Value
                    Case 1 : Return CInt(r.ReadByte())
                    Case 2 : Return CInt(r.ReadInt16())
                    Case 4 : Return r.ReadInt32()
                    Case Else : Return r.ReadInt64()
                End Select
            Case BITN
                If r.ReadByte() = 0 Then Return DBNull.Value
                Return r.ReadByte() <> 0
            Case DECIMALN, NUMERICN
                Dim len As Integer = r.ReadByte()
                If len = 0 Then Return DBNull.Value
                Dim positive = r.ReadByte() = 1
                Dim mag = New BigInteger(r.ReadBytes(len - 1).Concat({CByte(0)}).ToArray())
                Dim d = CDec(mag) / CDec(BigInteger.Pow(10, Scale))
                Return If(positive, d, -d)
            Case FLTN
                Select Case r.ReadByte()
                    Case 0 : Return DBNull.Value
                    Case 4 : Return CDbl(r.ReadSingle())
                    Case Else : Return r.ReadDouble()
                End Select
            Case MONEYN
                Select Case r.ReadByte()
                    Case 0 : Return DBNull.Value
                    Case 4 : Return r.ReadInt32() / 10000D
                    Case Else
                        Dim hi As Long = r.ReadInt32()
                        Dim lo As Long = r.ReadUInt32()
                        Return ((hi << 32) Or lo) / 10000D
                End Select
            Case DATETIMN
                Select Case r.ReadByte()
                    Case 0 : Return DBNull.Value
                    Case 4
                        Dim days As Integer = r.ReadUInt16(), mins As Integer = r.ReadUInt16()
                        Return New DateTime(1900, 1, 1).AddDays(days).AddMinutes(mins)
                    Case Else
                        Dim days = r.ReadInt32(), ticks As Long = r.ReadUInt32()
                        Return New DateTime(1900, 1, 1).AddDays(days).AddTicks((ticks * 10000000L + 150) \ 300)
                End Select
            Case NVARCHAR, NCHAR
                Dim b = If(IsPlp, ReadPlp(r), ReadShortBytes(r))
                If b Is Nothing Then Return DBNull.Value
                Return Encoding.Unicode.GetString(b)
            Case BIGVARBIN
                Dim b = If(IsPlp, ReadPlp(r), ReadShortBytes(r))
                If b Is Nothing Then Return DBNull.Value
                Return b
            Case NTEXT
                Dim len = r.ReadInt32()
                If len = -1 Then Return DBNull.Value
                Return Encoding.Unicode.GetString(r.ReadBytes(len))
            Case TVP
                Dim rows As New List(Of Object())
                Do While r.ReadByte() = 1
                    Dim row(Columns.Count - 1) As Object
                    For i = 0 To Columns.Count - 1
                        row(i) = If(Columns(i).IsDefault, DBNull.Value, Columns(i).ReadValue(r))
                    Next
                    rows.Add(row)
                Loop
                Return rows
        End Select
        Throw New cls_tds_ERROR(206, "The SQL Server stand-in does not read values of TDS type 0x" & TdsType.ToString("X2") & ".")
    End Function

    Private Shared Function ReadShortBytes(r As BinaryReader) As Byte()
        Dim len As Integer = r.ReadUInt16()
        If len = &HFFFF Then Return Nothing
        Return r.ReadBytes(len)
    End Function

    Private Shared Function ReadPlp(r As BinaryReader) As Byte()
        Dim total = r.ReadUInt64()
        If total = &HFFFFFFFFFFFFFFFFUL Then Return Nothing
        Dim ms As New MemoryStream
        Do
            Dim chunk = r.ReadInt32()
            If chunk = 0 Then Exit Do
            ms.Write(r.ReadBytes(chunk), 0, chunk)
        Loop
        Return ms.ToArray()
    End Function

    Public Shared Function ReadBVarChar(r As BinaryReader) As String
        Dim n As Integer = r.ReadByte()
        Return Encoding.Unicode.GetString(r.ReadBytes(n * 2))
    End Function

    '******************************************************************************
    ' writing (COLMETADATA, ROW, RETURNVALUE)

    Public Sub WriteTypeInfo(w As BinaryWriter)
        w.Write(TdsType)
        Select Case TdsType
            Case INTN, BITN, FLTN, MONEYN, DATETIMN
                w.Write(CByte(MaxLen))
            Case DECIMALN, NUMERICN
                ' Decimal and numeric are always described with length 17, and with precision 38
                ' when none was set. SQL Server sends a length of 5, 9, 13 or 17 bytes to match
                ' the precision.
                w.Write(CByte(17)) : w.Write(If(Precision = 0, CByte(38), Precision)) : w.Write(Scale)
            Case TIMEN
                w.Write(Scale)
            Case NVARCHAR, NCHAR
                w.Write(CUShort(MaxLen)) : w.Write(Collation)
            Case BIGVARBIN
                w.Write(CUShort(MaxLen))
        End Select
    End Sub

    Public Sub WriteValue(w As BinaryWriter, v As Object)
        Dim isNull = v Is Nothing OrElse TypeOf v Is DBNull
        Select Case TdsType
            Case INTN
                If isNull Then w.Write(CByte(0)) : Return
                w.Write(CByte(MaxLen))
                Select Case MaxLen
                    Case 1 : w.Write(Convert.ToByte(v))
                    Case 2 : w.Write(Convert.ToInt16(v))
                    Case 4 : w.Write(Convert.ToInt32(v))
                    Case Else : w.Write(Convert.ToInt64(v))
                End Select
            Case BITN
                If isNull Then w.Write(CByte(0)) : Return
                w.Write(CByte(1)) : w.Write(If(Convert.ToBoolean(v), CByte(1), CByte(0)))
            Case DECIMALN, NUMERICN
                If isNull Then w.Write(CByte(0)) : Return
                Dim d As Decimal = Convert.ToDecimal(v)
                Dim bits = Decimal.GetBits(d)
                Dim vscale = (bits(3) >> 16) And &HFF
                Dim raw(12) As Byte
                For i = 0 To 2
                    Array.Copy(BitConverter.GetBytes(bits(i)), 0, raw, i * 4, 4)
                Next
                Dim mag = New BigInteger(raw)
                If vscale < Scale Then
                    mag *= BigInteger.Pow(10, Scale - vscale)
                ElseIf vscale > Scale Then
                    Dim div = BigInteger.Pow(10, vscale - Scale)
                    mag = (mag + div / 2) / div
                End If
                Dim bytes(15) As Byte
                Dim mb = mag.ToByteArray()
                Array.Copy(mb, bytes, Math.Min(mb.Length, 16))
                ' Every non-null decimal value is likewise written in 17 bytes whatever its
                ' precision, where SQL Server uses the length that matches the column's precision.
                w.Write(CByte(17)) : w.Write(If(d < 0, CByte(0), CByte(1))) : w.Write(bytes)
            Case FLTN
                If isNull Then w.Write(CByte(0)) : Return
                w.Write(CByte(MaxLen))
                If MaxLen = 4 Then w.Write(Convert.ToSingle(v)) Else w.Write(Convert.ToDouble(v))
            Case DATETIMN
                Dim dt As DateTime
                If Not isNull Then dt = Convert.ToDateTime(v)
                ' SQL Server's datetime starts at 1753; MariaDB's zero date comes as DateTime.MinValue
                If isNull OrElse dt.Year < 1753 Then w.Write(CByte(0)) : Return
                Dim days = CInt((dt.Date - New DateTime(1900, 1, 1)).TotalDays)
                Dim ticks = ((dt.TimeOfDay.Ticks \ 10000) * 3 + 5) \ 10
                If ticks >= 25920000 Then days += 1 : ticks = 0
                w.Write(CByte(8)) : w.Write(days) : w.Write(CUInt(ticks))
            Case TIMEN
                If isNull Then w.Write(CByte(0)) : Return
                Dim ts As TimeSpan = CType(v, TimeSpan)
                Dim t = ts.Ticks Mod TimeSpan.TicksPerDay
                If t < 0 Then t += TimeSpan.TicksPerDay
                ' A time value is always written as five bytes counting 100-nanosecond units,
                ' whatever Scale says. SQL Server does this only for time(7) and uses fewer bytes
                ' and coarser units for smaller scales.
                w.Write(CByte(5)) : w.Write(BitConverter.GetBytes(t), 0, 5)
            Case NVARCHAR, NCHAR, BIGVARBIN
                Dim b As Byte() = Nothing
                If Not isNull Then
                    If TdsType = BIGVARBIN Then
                        b = If(TypeOf v Is Byte(), CType(v, Byte()), Encoding.UTF8.GetBytes(Convert.ToString(v)))
                    ElseIf TypeOf v Is Byte() Then
                        b = Encoding.Unicode.GetBytes(Encoding.UTF8.GetString(CType(v, Byte())))
                    Else
                        b = Encoding.Unicode.GetBytes(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
                    End If
                End If
                If IsPlp Then
                    If b Is Nothing Then w.Write(&HFFFFFFFFFFFFFFFFUL) : Return
                    w.Write(CULng(b.Length))
                    If b.Length > 0 Then w.Write(b.Length) : w.Write(b)
                    w.Write(0)
                Else
                    If b Is Nothing Then w.Write(CUShort(&HFFFF)) : Return
                    w.Write(CUShort(b.Length)) : w.Write(b)
                End If
        End Select
    End Sub

End Class

''' <summary>An error to be sent to the client as a SQL Server error (number, class 16 unless given).</summary>
Public Class cls_tds_ERROR
    Inherits Exception
    Public Number As Integer
    Public ErrClass As Byte
    Public Sub New(number As Integer, message As String, Optional errClass As Byte = 16)
        MyBase.New(message)
        Me.Number = number
        Me.ErrClass = errClass
    End Sub
End Class
