' Stands in for the accounting server (SQL Server) that the program posts journal lines to.
' It speaks enough TDS for System.Data.SqlClient (Mono 6.8) on 127.0.0.1 and runs each statement
' on a MariaDB database of its own (schema.sql beside this file).
'
' Command line:
'   mono AcctServer.exe <port> <login user> <login password> "<MariaDB connection string>"
' e.g.
'   mono AcctServer.exe 14330 dzicube YOUR_DB_PASSWORD "Server=127.0.0.1;Port=3306;Uid=fenvaza;Pwd=fenvaza;Database=dzicube;CharSet=utf8mb4"
' It prints one line "AcctServer listening on 127.0.0.1:<port>" once it accepts connections, and
' runs until killed.
'
' - Only the given user (case-insensitive) and password (exact) may log in; others get error 18456.
' - The database named at login is echoed back; statements always run in the connection string's
'   database.
' - Every client gets its own thread and its own MariaDB connection, whose sql_mode adds
'   NO_BACKSLASH_ESCAPES (the program escapes text only by doubling quotes).
' - The only rewrite: the two-argument ISNULL(x, y) outside string literals becomes IFNULL(x, y).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports MySql.Data.MySqlClient

Module Program
    Friend LoginUser As String
    Friend LoginPassword As String
    Friend MariaDbConnection As String

    Function Main(args As String()) As Integer
        If args.Length < 4 Then
            Console.Error.WriteLine("usage: AcctServer.exe <port> <login user> <login password> ""<MariaDB connection string>""")
            Return 2
        End If
        LoginUser = args(1)
        LoginPassword = args(2)
        MariaDbConnection = args(3)
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("AcctServer listening on 127.0.0.1:" & args(0))
        Console.Out.Flush()
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim session As New TdsSession(client)
            Dim t As New Thread(AddressOf session.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Function

    ''' <summary>Turns every ISNULL( that has exactly two arguments, outside '…' literals, into IFNULL(.</summary>
    Function RewriteSql(sql As String) As String
        Dim sb As New StringBuilder(sql)
        Dim inText As Boolean = False
        For i As Integer = 0 To sql.Length - 1
            If sql(i) = "'"c Then inText = Not inText : Continue For
            If inText OrElse i + 6 > sql.Length Then Continue For
            If String.Compare(sql, i, "ISNULL", 0, 6, StringComparison.OrdinalIgnoreCase) <> 0 Then Continue For
            If i > 0 AndAlso (Char.IsLetterOrDigit(sql(i - 1)) OrElse sql(i - 1) = "_"c OrElse sql(i - 1) = "."c) Then Continue For
            If ArgumentCount(sql, i + 6) = 2 Then sb(i + 1) = If(sql(i + 1) = "s"c, "f"c, "F"c)
        Next
        Return sb.ToString()
    End Function

    ''' <summary>Number of top-level arguments of the call whose "(" follows position p (after blanks); -1 if none.</summary>
    Private Function ArgumentCount(sql As String, p As Integer) As Integer
        While p < sql.Length AndAlso Char.IsWhiteSpace(sql(p))
            p += 1
        End While
        If p >= sql.Length OrElse sql(p) <> "("c Then Return -1
        Dim depth As Integer = 0, commas As Integer = 0, inText As Boolean = False
        For j As Integer = p To sql.Length - 1
            Dim c As Char = sql(j)
            If c = "'"c Then inText = Not inText
            If inText Then Continue For
            If c = "("c Then depth += 1
            If c = ","c AndAlso depth = 1 Then commas += 1
            If c = ")"c Then
                depth -= 1
                If depth = 0 Then Return commas + 1
            End If
        Next
        Return -1
    End Function
End Module

''' <summary>One client connection of the stand-in accounting server.</summary>
Friend Class TdsSession
    Private ReadOnly client As TcpClient
    Private ReadOnly net As NetworkStream
    Private db As MySqlConnection
    Private packetSize As Integer = 4096
    Private packetId As Byte = 1

    Sub New(c As TcpClient)
        client = c
        client.NoDelay = True
        net = c.GetStream()
    End Sub

    Sub Run()
        Try
            Do
                Dim type As Byte
                Dim msg As Byte() = ReadMessage(type)
                If msg Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : Send(Tds.PreloginReply())                 ' PRELOGIN
                    Case &H10 : If Not Login(msg) Then Exit Do             ' LOGIN7
                    Case &H1 : Send(RunBatch(msg))                         ' SQL batch
                    Case &H6 : Send(Tds.Done(&H20, 0, 0))                  ' attention: acknowledge
                    Case &H3 : Send(Tds.RpcDone())                         ' RPC (e.g. sp_reset_connection)
                    Case Else : Send(Tds.Done(0, 0, 0))                    ' transaction manager and others
                End Select
            Loop
        Catch ex As IOException
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        Catch ex As Exception
            Console.Error.WriteLine("AcctServer: " & ex.ToString())
        Finally
            If db IsNot Nothing Then db.Dispose()
            client.Close()
        End Try
    End Sub

    ''' <summary>Reads the packets of one message (until the end-of-message bit); Nothing when the client closed.</summary>
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim body As New MemoryStream()
        Dim header(7) As Byte
        Do
            If Not ReadExact(header, 8) Then Return Nothing
            type = header(0)
            Dim length As Integer = (CInt(header(2)) << 8) Or header(3)
            If length < 8 Then Return Nothing
            Dim payload(length - 9) As Byte
            If Not ReadExact(payload, length - 8) Then Return Nothing
            body.Write(payload, 0, payload.Length)
            If (header(1) And 1) <> 0 Then Return body.ToArray()
        Loop
    End Function

    Private Function ReadExact(buf As Byte(), count As Integer) As Boolean
        Dim got As Integer = 0
        While got < count
            Dim n As Integer = net.Read(buf, got, count - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ''' <summary>Sends a reply message (type 4), cut into packets of the agreed size.</summary>
    Private Sub Send(data As Byte())
        Dim chunk As Integer = packetSize - 8, pos As Integer = 0
        Do
            Dim n As Integer = Math.Min(chunk, data.Length - pos)
            Dim last As Boolean = pos + n >= data.Length
            Dim pkt(n + 7) As Byte
            pkt(0) = 4 : pkt(1) = CByte(If(last, 1, 0))
            pkt(2) = CByte((n + 8) >> 8) : pkt(3) = CByte((n + 8) And &HFF)
            pkt(4) = 0 : pkt(5) = &H35 : pkt(6) = packetId : pkt(7) = 0
            packetId = CByte((packetId + 1) And &HFF)
            Buffer.BlockCopy(data, pos, pkt, 8, n)
            net.Write(pkt, 0, pkt.Length)
            pos += n
            If last Then Exit Do
        Loop
        net.Flush()
    End Sub

    ''' <summary>Checks the LOGIN7 user and password, opens the MariaDB connection and acknowledges.</summary>
    Private Function Login(msg As Byte()) As Boolean
        Dim requested As Integer = BitConverter.ToInt32(msg, 8)
        Dim user As String = LoginField(msg, 40)
        Dim pwBytes As Byte() = LoginBytes(msg, 44)
        For i As Integer = 0 To pwBytes.Length - 1
            Dim b As Integer = pwBytes(i) Xor &HA5
            pwBytes(i) = CByte(((b << 4) Or (b >> 4)) And &HFF)
        Next
        Dim password As String = Encoding.Unicode.GetString(pwBytes)
        Dim database As String = LoginField(msg, 68)

        If Not String.Equals(user, LoginUser, StringComparison.OrdinalIgnoreCase) OrElse password <> LoginPassword Then
            Send(Tds.ErrorReply(18456, 1, 14, "Login failed for user '" & user & "'."))
            Return False
        End If
        Try
            db = New MySqlConnection(MariaDbConnection)
            db.Open()
            Using cmd As New MySqlCommand("SET SESSION sql_mode = CONCAT_WS(',', NULLIF(@@SESSION.sql_mode, ''), 'NO_BACKSLASH_ESCAPES')", db)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Send(Tds.ErrorReply(4060, 1, 14, "Cannot open database """ & database & """ requested by the login. " & ex.Message))
            Return False
        End Try

        If requested >= 512 AndAlso requested <= 32767 Then packetSize = requested
        If database = "" Then database = db.Database
        Dim w As New BinaryWriter(New MemoryStream(), Encoding.Unicode)
        Tds.EnvChange(w, 1, database, "master")
        Tds.EnvChange(w, 4, CStr(packetSize), CStr(packetSize))
        Tds.LoginAck(w)
        Tds.WriteDone(w, 0, 0, 0)
        Send(CType(w.BaseStream, MemoryStream).ToArray())
        Return True
    End Function

    Private Shared Function LoginBytes(msg As Byte(), at As Integer) As Byte()
        Dim offset As Integer = BitConverter.ToUInt16(msg, at)
        Dim chars As Integer = BitConverter.ToUInt16(msg, at + 2)
        Dim result(chars * 2 - 1) As Byte
        If chars > 0 Then Buffer.BlockCopy(msg, offset, result, 0, chars * 2)
        Return result
    End Function

    Private Shared Function LoginField(msg As Byte(), at As Integer) As String
        Return Encoding.Unicode.GetString(LoginBytes(msg, at))
    End Function

    ''' <summary>Runs one SQL batch on MariaDB and builds the reply: result sets and DONE, or ERROR and DONE.</summary>
    Private Function RunBatch(msg As Byte()) As Byte()
        Dim start As Integer = 0
        If msg.Length >= 4 Then
            Dim headers As Integer = BitConverter.ToInt32(msg, 0)
            If headers >= 4 AndAlso headers <= msg.Length Then start = headers
        End If
        Dim sql As String = RewriteSql(Encoding.Unicode.GetString(msg, start, msg.Length - start))
        Dim w As New BinaryWriter(New MemoryStream(), Encoding.Unicode)
        Try
            Using cmd As New MySqlCommand(sql, db)
                Using rd As MySqlDataReader = cmd.ExecuteReader()
                    Dim hadRows As Boolean = False, pendingMore As Boolean = False
                    Do
                        Dim hasMore As Boolean
                        If rd.FieldCount > 0 Then
                            Dim count As Long = Tds.WriteResultSet(w, rd)
                            hasMore = rd.NextResult()
                            Tds.WriteDone(w, If(hasMore, &H11, &H10), &HC1, count)
                            hadRows = True : pendingMore = hasMore
                        Else
                            hasMore = rd.NextResult()
                        End If
                        If Not hasMore Then Exit Do
                    Loop
                    rd.Close()
                    If Not hadRows Then
                        Tds.WriteDone(w, &H10, Tds.CommandCode(sql), Math.Max(rd.RecordsAffected, 0))
                    ElseIf pendingMore Then
                        Tds.WriteDone(w, 0, 0, 0)
                    End If
                End Using
            End Using
        Catch ex As MySqlException
            Return FailureReply(ex.Number, ex.Message)
        Catch ex As Exception When Not TypeOf ex Is IOException
            Return FailureReply(50000, ex.Message)
        End Try
        Return CType(w.BaseStream, MemoryStream).ToArray()
    End Function

    Private Shared Function FailureReply(number As Integer, message As String) As Byte()
        Console.Error.WriteLine("AcctServer: statement failed: " & message)
        Return Tds.ErrorReply(If(number = 0, 50000, number), 1, 16, message)
    End Function
End Class
