' Stand-in for SQL Server Express: reading requests and writing response tokens of the TDS protocol
' (TDS 7.4 as System.Data.SqlClient speaks it), with the encodings of the SQL Server data types.

''' <summary>Reads the payload of one request message.</summary>
Public Class TdsReader
    Public Data As Byte()
    Public Pos As Integer

    Sub New(ByVal data As Byte())
        Me.Data = data
    End Sub

    ReadOnly Property AtEnd As Boolean
        Get
            Return Pos >= Data.Length
        End Get
    End Property

    Function B() As Byte
        Pos += 1
        Return Data(Pos - 1)
    End Function

    Function U16() As Integer
        Pos += 2
        Return Data(Pos - 2) Or (CInt(Data(Pos - 1)) << 8)
    End Function

    Function I32() As Integer
        Pos += 4
        Return BitConverter.ToInt32(Data, Pos - 4)
    End Function

    Function I64() As Long
        Pos += 8
        Return BitConverter.ToInt64(Data, Pos - 8)
    End Function

    Function Bytes(ByVal n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(Data, Pos, r, 0, n)
        Pos += n
        Return r
    End Function

    Function Unicode(ByVal chars As Integer) As String
        Pos += chars * 2
        Return Text.Encoding.Unicode.GetString(Data, Pos - chars * 2, chars * 2)
    End Function

    ''' <summary>A PLP value (varchar(max), nvarchar(max), varbinary(max)): Nothing for NULL.</summary>
    Function Plp() As Byte()
        Dim total As Long = I64()
        If total = -1 Then Return Nothing
        Dim ms As New IO.MemoryStream
        Do
            Dim n As Integer = I32()
            If n = 0 Then Exit Do
            ms.Write(Data, Pos, n)
            Pos += n
        Loop
        Return ms.ToArray()
    End Function

    ''' <summary>One RPC parameter: name, status, TYPE_INFO and value.</summary>
    Function Param() As SqlParam
        Dim p As New SqlParam
        p.Name = Unicode(B())
        B()   ' status flags (by reference, default value)
        Dim t As Byte = B()
        Dim raw As Byte() = Nothing
        Select Case t
            Case &H26, &H68, &H6D, &H6E, &H6F   ' INTN, BITN, FLTN, MONEYN, DATETIMN
                Dim size As Integer = B()
                Dim n As Integer = B()
                p.SqlType = FixedTypeName(t, size)
                If n > 0 Then raw = Bytes(n)
                p.Value = If(raw Is Nothing, DBNull.Value, DecodeFixed(t, raw))
            Case &H6A, &H6C                     ' DECIMALN, NUMERICN (both given as decimal)
                B()
                B()   ' precision
                Dim scale As Integer = B()
                Dim n As Integer = B()
                p.SqlType = "decimal"
                If n > 0 Then raw = Bytes(n)
                p.Value = If(raw Is Nothing, DBNull.Value, DecodeDecimal(raw, scale))
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD   ' NVARCHAR, NCHAR, BIGVARCHAR, BIGCHAR, BIGVARBINARY, BIGBINARY
                Dim size As Integer = U16()
                If t <> &HA5 AndAlso t <> &HAD Then Bytes(5)   ' collation
                If size = &HFFFF Then
                    raw = Plp()
                Else
                    Dim n As Integer = U16()
                    If n <> &HFFFF Then raw = Bytes(n)
                End If
                p.SqlType = VarTypeName(t)
                p.Value = If(raw Is Nothing, DBNull.Value, DecodeVar(t, raw))
            Case &H22, &H23, &H63               ' IMAGE, TEXT, NTEXT
                I32()
                If t <> &H22 Then Bytes(5)
                Dim n As Integer = I32()
                If n <> -1 Then raw = Bytes(n)
                p.SqlType = VarTypeName(t)
                p.Value = If(raw Is Nothing, DBNull.Value, DecodeVar(t, raw))
            Case Else
                Throw New SqlServerException(8016, "The incoming tabular data stream (TDS) remote procedure call (RPC) protocol stream is incorrect. Parameter " & p.Name & ": data type 0x" & Hex(t) & " is unknown.")
        End Select
        Return p
    End Function

    Private Shared Function FixedTypeName(ByVal t As Byte, ByVal size As Integer) As String
        Select Case t
            Case &H26 : Return If(size = 1, "tinyint", If(size = 2, "smallint", If(size = 8, "bigint", "int")))
            Case &H68 : Return "bit"
            Case &H6D : Return If(size = 4, "real", "float")
            Case &H6E : Return If(size = 4, "smallmoney", "money")
            Case Else : Return If(size = 4, "smalldatetime", "datetime")
        End Select
    End Function

    Private Shared Function VarTypeName(ByVal t As Byte) As String
        Select Case t
            Case &HE7 : Return "nvarchar"
            Case &HEF : Return "nchar"
            Case &HA7 : Return "varchar"
            Case &HAF : Return "char"
            Case &HA5 : Return "varbinary"
            Case &HAD : Return "binary"
            Case &H22 : Return "image"
            Case &H23 : Return "text"
            Case Else : Return "ntext"
        End Select
    End Function

    Private Shared Function DecodeFixed(ByVal t As Byte, ByVal raw As Byte()) As Object
        Select Case t
            Case &H26
                Select Case raw.Length
                    Case 1 : Return raw(0)
                    Case 2 : Return BitConverter.ToInt16(raw, 0)
                    Case 8 : Return BitConverter.ToInt64(raw, 0)
                    Case Else : Return BitConverter.ToInt32(raw, 0)
                End Select
            Case &H68 : Return raw(0) <> 0
            Case &H6D : Return If(raw.Length = 4, CObj(BitConverter.ToSingle(raw, 0)), BitConverter.ToDouble(raw, 0))
            Case &H6E
                If raw.Length = 4 Then Return BitConverter.ToInt32(raw, 0) / 10000D
                Return ((CLng(BitConverter.ToInt32(raw, 0)) << 32) Or BitConverter.ToUInt32(raw, 4)) / 10000D
            Case Else
                If raw.Length = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(raw, 0)).AddMinutes(BitConverter.ToUInt16(raw, 2))
                Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(raw, 0)).AddMilliseconds(Math.Floor(BitConverter.ToUInt32(raw, 4) / 0.3 + 0.5))
        End Select
    End Function

    Private Shared Function DecodeDecimal(ByVal raw As Byte(), ByVal scale As Integer) As Decimal
        Dim mag(raw.Length - 1) As Byte   ' magnitude little endian, with a zero byte on top so it stays positive
        Array.Copy(raw, 1, mag, 0, raw.Length - 1)
        Dim v As Decimal = CDec(New Numerics.BigInteger(mag))
        For i As Integer = 1 To scale
            v /= 10D
        Next
        Return If(raw(0) = 0, -v, v)
    End Function

    Private Shared Function DecodeVar(ByVal t As Byte, ByVal raw As Byte()) As Object
        Select Case t
            Case &HE7, &HEF, &H63 : Return Text.Encoding.Unicode.GetString(raw)
            Case &HA7, &HAF, &H23 : Return Text.Encoding.GetEncoding(1252).GetString(raw)
            Case Else : Return raw
        End Select
    End Function
End Class

''' <summary>Builds the token stream of one response message.</summary>
Public Class TdsWriter
    Public ReadOnly Buf As New IO.MemoryStream
    ''' <summary>Collation SQL_Latin1_General_CP1_CI_AS (LCID 1033, code page 1252).</summary>
    Public Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    Sub B(ByVal v As Integer)
        Buf.WriteByte(CByte(v And &HFF))
    End Sub

    Sub U16(ByVal v As Integer)
        B(v) : B(v >> 8)
    End Sub

    Sub I32(ByVal v As Integer)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    Sub I64(ByVal v As Long)
        Bytes(BitConverter.GetBytes(v))
    End Sub

    Sub Bytes(ByVal v As Byte())
        Buf.Write(v, 0, v.Length)
    End Sub

    Sub BVarChar(ByVal s As String)
        B(s.Length) : Bytes(Text.Encoding.Unicode.GetBytes(s))
    End Sub

    Sub UsVarChar(ByVal s As String)
        U16(s.Length) : Bytes(Text.Encoding.Unicode.GetBytes(s))
    End Sub

    Sub EnvChange(ByVal type As Integer, ByVal newValue As String, ByVal oldValue As String)
        B(&HE3) : U16(3 + 2 * (newValue.Length + oldValue.Length))
        B(type) : BVarChar(newValue) : BVarChar(oldValue)
    End Sub

    Sub EnvChangeBinary(ByVal type As Integer, ByVal newValue As Byte(), ByVal oldValue As Byte())
        B(&HE3) : U16(3 + newValue.Length + oldValue.Length)
        B(type) : B(newValue.Length) : Bytes(newValue) : B(oldValue.Length) : Bytes(oldValue)
    End Sub

    ''' <summary>LOGINACK: TDS 7.4, server version 10.50.1600 (SQL Server 2008 R2 Express).</summary>
    Sub LoginAck()
        Dim name As String = "Microsoft SQL Server"
        B(&HAD) : U16(1 + 4 + 1 + 2 * name.Length + 4)
        B(1) : Bytes({&H74, 0, 0, 4}) : BVarChar(name) : Bytes({10, 50, 6, &H40})
    End Sub

    ''' <summary>ERROR (&amp;HAA) or INFO (&amp;HAB) token.</summary>
    Sub Message(ByVal token As Integer, ByVal number As Integer, ByVal state As Byte, ByVal severity As Byte, ByVal text As String)
        Dim server As String = Environment.MachineName & "\SQLEXPRESS"
        B(token) : U16(4 + 1 + 1 + 2 + 2 * text.Length + 1 + 2 * server.Length + 1 + 4)
        I32(number) : B(state) : B(severity) : UsVarChar(text) : BVarChar(server) : B(0) : I32(1)
    End Sub

    ''' <summary>DONE (&amp;HFD), DONEPROC (&amp;HFE) or DONEINPROC (&amp;HFF).</summary>
    Sub Done(ByVal token As Integer, ByVal status As Integer, ByVal curCmd As Integer, ByVal count As Long)
        B(token) : U16(status) : U16(curCmd) : I64(count)
    End Sub

    Sub ReturnStatus(ByVal value As Integer)
        B(&H79) : I32(value)
    End Sub

    ''' <summary>COLMETADATA and one ROW per row. Each column gets the TDS type of its SqlType; decimal
    ''' columns get precision 38 and the largest scale of their values.</summary>
    Sub ResultSet(ByVal cols As List(Of ResultColumn), ByVal rows As List(Of Object()))
        Dim kinds(cols.Count - 1) As String
        Dim scales(cols.Count - 1) As Integer
        B(&H81) : U16(cols.Count)
        For i As Integer = 0 To cols.Count - 1
            kinds(i) = Kind(cols(i).SqlType)
            I32(0)                                       ' user type
            U16(&H8 Or If(cols(i).Nullable, 1, 0))       ' flags: updatable unknown, nullable
            Select Case kinds(i)
                Case "tinyint" : B(&H26) : B(1)
                Case "smallint" : B(&H26) : B(2)
                Case "int" : B(&H26) : B(4)
                Case "bigint" : B(&H26) : B(8)
                Case "real" : B(&H6D) : B(4)
                Case "float" : B(&H6D) : B(8)
                Case "bit" : B(&H68) : B(1)
                Case "smallmoney" : B(&H6E) : B(4)
                Case "money" : B(&H6E) : B(8)
                Case "smalldatetime" : B(&H6F) : B(4)
                Case "datetime" : B(&H6F) : B(8)
                Case "decimal"
                    For Each r As Object() In rows
                        If Not IsDBNull(r(i)) Then scales(i) = Math.Max(scales(i), (Decimal.GetBits(CDec(r(i)))(3) >> 16) And &HFF)
                    Next
                    B(&H6A) : B(17) : B(38) : B(scales(i))
                Case "varbinary" : B(&HA5) : U16(&HFFFF)
                Case Else : B(&HE7) : U16(&HFFFF) : Bytes(Collation)
            End Select
            BVarChar(If(cols(i).Name, ""))
        Next
        For Each r As Object() In rows
            B(&HD1)
            For i As Integer = 0 To cols.Count - 1
                Value(kinds(i), scales(i), r(i))
            Next
        Next
    End Sub

    ''' <summary>The TDS type family of a SqlType as the engine names it ("nvarchar(50)", "numeric" ...).</summary>
    Shared Function Kind(ByVal sqlType As String) As String
        Dim t As String = LCase(Trim(If(sqlType, "")))
        If t.Contains("(") Then t = Trim(t.Substring(0, t.IndexOf("(")))
        Select Case t
            Case "tinyint", "smallint", "int", "bigint", "real", "float", "bit", "smallmoney", "money", "smalldatetime", "datetime", "decimal"
                Return t
            Case "numeric" : Return "decimal"
            Case "date", "datetime2" : Return "datetime"
            Case "varbinary", "binary", "image", "timestamp", "rowversion" : Return "varbinary"
            Case Else : Return "nvarchar"
        End Select
    End Function

    Private Sub Value(ByVal kind As String, ByVal scale As Integer, ByVal v As Object)
        If v Is Nothing OrElse IsDBNull(v) Then
            If kind = "varbinary" OrElse kind = "nvarchar" Then I64(-1) Else B(0)
            Return
        End If
        Select Case kind
            Case "tinyint" : B(1) : B(Convert.ToByte(v))
            Case "smallint" : B(2) : Bytes(BitConverter.GetBytes(Convert.ToInt16(v)))
            Case "int" : B(4) : I32(Convert.ToInt32(v))
            Case "bigint" : B(8) : I64(Convert.ToInt64(v))
            Case "real" : B(4) : Bytes(BitConverter.GetBytes(Convert.ToSingle(v)))
            Case "float" : B(8) : Bytes(BitConverter.GetBytes(Convert.ToDouble(v)))
            Case "bit" : B(1) : B(If(Convert.ToBoolean(v), 1, 0))
            Case "smallmoney" : B(4) : I32(CInt(Decimal.Round(Convert.ToDecimal(v) * 10000D)))
            Case "money"
                Dim m As Long = CLng(Decimal.Round(Convert.ToDecimal(v) * 10000D))
                B(8) : I32(CInt(m >> 32)) : Bytes(BitConverter.GetBytes(CUInt(m And &HFFFFFFFFL)))
            Case "smalldatetime"
                Dim d As DateTime = Convert.ToDateTime(v)
                B(4) : U16((d.Date - New DateTime(1900, 1, 1)).Days) : U16(CInt(d.TimeOfDay.TotalMinutes))
            Case "datetime"
                Dim d As DateTime = Convert.ToDateTime(v)
                Dim days As Integer = (d.Date - New DateTime(1900, 1, 1)).Days
                Dim ticks As Long = CLng(Math.Floor(d.TimeOfDay.Ticks / TimeSpan.TicksPerMillisecond * 0.3 + 0.5))
                If ticks >= 300L * 86400 Then days += 1 : ticks = 0
                B(8) : I32(days) : Bytes(BitConverter.GetBytes(CUInt(ticks)))
            Case "decimal"
                Dim d As Decimal = Convert.ToDecimal(v)
                Dim bits As Integer() = Decimal.GetBits(d)
                Dim mag As Numerics.BigInteger = (New Numerics.BigInteger(CLng(bits(2)) And &HFFFFFFFFL) << 64) +
                    (New Numerics.BigInteger(CLng(bits(1)) And &HFFFFFFFFL) << 32) + New Numerics.BigInteger(CLng(bits(0)) And &HFFFFFFFFL)
                mag *= Numerics.BigInteger.Pow(10, scale - ((bits(3) >> 16) And &HFF))
                Dim m As Byte() = mag.ToByteArray()
                Dim fixed(15) As Byte
                Array.Copy(m, fixed, Math.Min(16, m.Length))
                B(17) : B(If(d < 0, 0, 1)) : Bytes(fixed)
            Case "varbinary"
                Plp(If(TypeOf v Is Byte(), DirectCast(v, Byte()), Text.Encoding.Unicode.GetBytes(v.ToString())))
            Case Else
                Dim s As String
                If TypeOf v Is DateTime Then
                    s = CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture)
                ElseIf TypeOf v Is IConvertible Then
                    s = Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
                Else
                    s = v.ToString()
                End If
                Plp(Text.Encoding.Unicode.GetBytes(s))
        End Select
    End Sub

    Private Sub Plp(ByVal data As Byte())
        I64(data.Length)
        If data.Length > 0 Then I32(data.Length) : Bytes(data)
        I32(0)
    End Sub
End Class
