' Stands in for the accounting server (SQL Server): the TDS 7.4 tokens the stand-in sends
' (MS-TDS 2.2.7). All integers are little-endian unless a comment says otherwise.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports MySql.Data.MySqlClient

Friend Module Tds
    ' SQL_Latin1_General_CP1_CI_AS; NVARCHAR data is UTF-16 whatever the collation says.
    Private ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    ''' <summary>PRELOGIN reply: VERSION, ENCRYPTION = NOT_SUP (2), INSTOPT, THREADID, MARS off.</summary>
    Function PreloginReply() As Byte()
        ' Option table: token, offset (big-endian), length (big-endian); data starts at 26.
        Return New Byte() {
            &H0, 0, 26, 0, 6,
            &H1, 0, 32, 0, 1,
            &H2, 0, 33, 0, 1,
            &H3, 0, 34, 0, 0,
            &H4, 0, 34, 0, 1,
            &HFF,
            16, 0, 0, 0, 0, 0,   ' version 16.0.0.0
            2,                   ' ENCRYPT_NOT_SUP
            0,                   ' instance ok
            0}                   ' MARS off
    End Function

    Private Sub BVarChar(w As BinaryWriter, s As String)
        w.Write(CByte(s.Length))
        w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    Private Function Token(type As Byte, fill As Action(Of BinaryWriter)) As Byte()
        Dim body As New MemoryStream()
        fill(New BinaryWriter(body, Encoding.Unicode))
        Dim ms As New MemoryStream()
        ms.WriteByte(type)
        ms.WriteByte(CByte(body.Length And &HFF)) : ms.WriteByte(CByte(body.Length >> 8))
        body.WriteTo(ms)
        Return ms.ToArray()
    End Function

    Sub EnvChange(w As BinaryWriter, type As Byte, newValue As String, oldValue As String)
        w.Write(Token(&HE3, Sub(b)
                                b.Write(type)
                                BVarChar(b, newValue)
                                BVarChar(b, oldValue)
                            End Sub))
    End Sub

    Sub LoginAck(w As BinaryWriter)
        w.Write(Token(&HAD, Sub(b)
                                b.Write(CByte(1))                                  ' interface: SQL
                                b.Write(New Byte() {&H74, &H0, &H0, &H4})          ' TDS 7.4 (big-endian)
                                BVarChar(b, "Microsoft SQL Server")
                                b.Write(New Byte() {16, 0, 0, 0})                  ' server version
                            End Sub))
    End Sub

    Sub WriteError(w As BinaryWriter, number As Integer, state As Byte, severity As Byte, message As String)
        If message.Length > 4000 Then message = message.Substring(0, 4000)
        w.Write(Token(&HAA, Sub(b)
                                b.Write(number) : b.Write(state) : b.Write(severity)
                                b.Write(CUShort(message.Length)) : b.Write(Encoding.Unicode.GetBytes(message))
                                BVarChar(b, "AcctServer")
                                BVarChar(b, "")
                                b.Write(1)                                        ' line number
                            End Sub))
    End Sub

    Sub WriteDone(w As BinaryWriter, status As Integer, curCmd As Integer, count As Long, Optional token As Byte = &HFD)
        w.Write(token) : w.Write(CUShort(status)) : w.Write(CUShort(curCmd)) : w.Write(count)
    End Sub

    Function Done(status As Integer, curCmd As Integer, count As Long) As Byte()
        Dim w As New BinaryWriter(New MemoryStream())
        WriteDone(w, status, curCmd, count)
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    ''' <summary>Any RPC: return status 0 and a final DONEPROC.</summary>
    Function RpcDone() As Byte()
        Dim w As New BinaryWriter(New MemoryStream())
        w.Write(CByte(&H79)) : w.Write(0)
        WriteDone(w, 0, &HE0, 0, &HFE)
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    ''' <summary>ERROR token followed by a DONE with the error bit.</summary>
    Function ErrorReply(number As Integer, state As Byte, severity As Byte, message As String) As Byte()
        Dim w As New BinaryWriter(New MemoryStream(), Encoding.Unicode)
        WriteError(w, number, state, severity, message)
        WriteDone(w, 2, 0, 0)
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    ''' <summary>DONE's CurCmd for a statement that returns no rows.</summary>
    Function CommandCode(sql As String) As Integer
        Select Case sql.TrimStart().Split(" "c, ChrW(9), ChrW(13), ChrW(10))(0).ToUpperInvariant()
            Case "INSERT" : Return &HC3
            Case "DELETE" : Return &HC4
            Case "UPDATE" : Return &HC5
            Case Else : Return &HC1
        End Select
    End Function

    ' Column kinds sent: integers and booleans as INTN(8), floating point as FLTN(8), decimals as
    ' DECIMALN(38, scale), everything else as NVARCHAR(4000) text.
    Private Enum Kind
        Int
        Float
        Dec
        Text
    End Enum

    Private Function KindOf(t As Type) As Kind
        Select Case Type.GetTypeCode(t)
            Case TypeCode.Boolean, TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16,
                 TypeCode.Int32, TypeCode.UInt32, TypeCode.Int64, TypeCode.UInt64
                Return Kind.Int
            Case TypeCode.Single, TypeCode.Double : Return Kind.Float
            Case TypeCode.Decimal : Return Kind.Dec
            Case Else : Return Kind.Text
        End Select
    End Function

    ''' <summary>Writes COLMETADATA and one ROW per record; returns the row count.</summary>
    Function WriteResultSet(w As BinaryWriter, rd As MySqlDataReader) As Long
        Dim n As Integer = rd.FieldCount
        Dim kinds(n - 1) As Kind, scales(n - 1) As Byte
        Dim schema As DataTable = rd.GetSchemaTable()
        w.Write(CByte(&H81)) : w.Write(CUShort(n))
        For i As Integer = 0 To n - 1
            kinds(i) = KindOf(rd.GetFieldType(i))
            w.Write(0) : w.Write(CUShort(1))                               ' user type, flags: nullable
            Select Case kinds(i)
                Case Kind.Int : w.Write(New Byte() {&H26, 8})
                Case Kind.Float : w.Write(New Byte() {&H6D, 8})
                Case Kind.Dec
                    Dim s As Object = schema.Rows(i)("NumericScale")
                    ' Scale is held to 28, the most a .NET Decimal keeps, although a SQL Server
                    ' DECIMAL allows up to 38. A MySQL DECIMAL(40,30) column is therefore
                    ' announced as DECIMAL(38,28), and WriteValue rounds its values to 28 places.
                    scales(i) = CByte(If(IsDBNull(s), 0, Math.Min(CInt(s), 28)))
                    w.Write(New Byte() {&H6A, 17, 38, scales(i)})
                Case Else
                    w.Write(CByte(&HE7)) : w.Write(CUShort(8000)) : w.Write(Collation)
            End Select
            BVarChar(w, rd.GetName(i))
        Next
        Dim rows As Long = 0
        While rd.Read()
            w.Write(CByte(&HD1))
            For i As Integer = 0 To n - 1
                WriteValue(w, kinds(i), scales(i), rd.GetValue(i))
            Next
            rows += 1
        End While
        Return rows
    End Function

    Private Sub WriteValue(w As BinaryWriter, k As Kind, scale As Byte, v As Object)
        If v Is Nothing OrElse IsDBNull(v) Then
            If k = Kind.Text Then w.Write(CUShort(&HFFFF)) Else w.Write(CByte(0))
            Return
        End If
        Select Case k
            Case Kind.Int : w.Write(CByte(8)) : w.Write(Convert.ToInt64(v))
            Case Kind.Float : w.Write(CByte(8)) : w.Write(Convert.ToDouble(v))
            Case Kind.Dec
                Dim d As Decimal = Convert.ToDecimal(v)
                Dim whole As Decimal = Decimal.Truncate(Decimal.Round(Math.Abs(d) * CDec(Math.Pow(10, scale)), 0))
                Dim bits As Integer() = Decimal.GetBits(whole)
                w.Write(CByte(17)) : w.Write(CByte(If(d < 0, 0, 1)))
                w.Write(bits(0)) : w.Write(bits(1)) : w.Write(bits(2)) : w.Write(0)
            Case Else
                Dim s As String
                If TypeOf v Is Byte() Then
                    s = Encoding.UTF8.GetString(DirectCast(v, Byte()))
                ElseIf TypeOf v Is DateTime Then
                    s = DirectCast(v, DateTime).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                Else
                    s = Convert.ToString(v, CultureInfo.InvariantCulture)
                End If
                If s.Length > 4000 Then s = s.Substring(0, 4000)
                w.Write(CUShort(s.Length * 2)) : w.Write(Encoding.Unicode.GetBytes(s))
        End Select
    End Sub
End Module
