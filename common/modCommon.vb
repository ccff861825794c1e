Imports System.Configuration
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient

Namespace pelnodexModCommon

    ''' <summary>
    ''' The shared connection, settings and helpers of the hospital programs. The connection to the
    ''' hospital database opens on first use from the appSettings of the program's config file;
    ''' WSREC and WKSREC are read once, on first use, from that config and the site master.
    ''' </summary>
    Public Module modCommon

        Public Structure WSRecord
            Public DBDir As String, JinryoDir As String, MisDir As String
            Public CityYn As Boolean
        End Structure

        Public Structure WKSRecord
            Public SaupNo As String, kSetup11 As String
        End Structure

        ''' <summary>This workstation's name, made safe for the unquoted scratch-table names it ends up in.</summary>
        Public ReadOnly COMNAME As String = Regex.Replace(Environment.MachineName, "[^A-Za-z0-9_]", "_")

        Private _con As MySqlConnection
        Private _ws As WSRecord
        Private _wks As Dictionary(Of Integer, WKSRecord)
        Private ReadOnly _codeNames As New Dictionary(Of String, Dictionary(Of String, String))

        Private Function Cfg(key As String) As String
            Return Trim(ConfigurationManager.AppSettings(key) & "")
        End Function

        ''' <summary>The hospital database (default database WSREC.DBDir), opened again whenever it is found closed.</summary>
        Public ReadOnly Property myCon As MySqlConnection
            Get
                Try
                    If _con Is Nothing Then
                        _con = New MySqlConnection(New MySqlConnectionStringBuilder With {
                            .Server = Cfg("MySqlServer"), .Port = CUInt(Cfg("MySqlPort")), .UserID = Cfg("MySqlUser"),
                            .Password = Cfg("MySqlPassword"), .Database = Cfg("DBDir"), .CharacterSet = "utf8mb4",
                            .SslMode = MySqlSslMode.Disabled, .ConnectionTimeout = 5}.ConnectionString)
                    End If
                    If _con.State <> ConnectionState.Open Then _con.Close() : _con.Open()
                Catch ex As Exception
                    ErrLog2("myCon: " & ex.Message)
                End Try
                Return _con
            End Get
        End Property

        Public ReadOnly Property WSREC As WSRecord
            Get
                LoadSetup()
                Return _ws
            End Get
        End Property

        ''' <summary>The record of one site; "01" and 1 give the same one, an unknown site an empty one.</summary>
        Public ReadOnly Property WKSREC(site As Object) As WKSRecord
            Get
                LoadSetup()
                Dim n As Integer, r As WKSRecord = Nothing
                If Integer.TryParse(Trim(Convert.ToString(site)), n) AndAlso _wks.TryGetValue(n, r) Then Return r
                Return New WKSRecord With {.SaupNo = "", .kSetup11 = ""}
            End Get
        End Property

        ' The settings of the config file and the site master.
        Private Sub LoadSetup()
            If _wks IsNot Nothing Then Return
            _wks = New Dictionary(Of Integer, WKSRecord)
            _ws = New WSRecord With {.DBDir = Cfg("DBDir"), .JinryoDir = Cfg("JinryoDir"), .MisDir = Cfg("MisDir"), .CityYn = UCase(Cfg("CityYn")) = "Y"}
            For Each r As DataRow In Query(myCon, "SELECT sa_code, sa_no, sa_hanbang FROM saupinfo", "").Rows
                Dim n As Integer
                If Integer.TryParse(r("sa_code") & "", n) Then _wks(n) = New WKSRecord With {.SaupNo = Trim(r("sa_no") & ""), .kSetup11 = Trim(r("sa_hanbang") & "")}
            Next
        End Sub

        ' Runs sql on con (in database dbName when given, switching back afterwards) with args as @p0, @p1…
        ' A failure is logged and shown, except a CREATE of a table that exists, which callers expect.
        Private Function Run(Of T)(con As DbConnection, sql As String, dbName As String, work As Func(Of DbCommand, T), failed As T, args() As Object) As T
            Dim prev As String = Nothing
            Try
                If con Is Nothing Then Throw New InvalidOperationException("연결이 없습니다.")
                If con.State <> ConnectionState.Open Then con.Close() : con.Open()
                If dbName <> "" AndAlso dbName <> con.Database Then prev = con.Database : con.ChangeDatabase(dbName)
                Using cmd = con.CreateCommand()
                    cmd.CommandText = sql
                    For i = 0 To args.Length - 1
                        Dim p = cmd.CreateParameter()
                        p.ParameterName = "@p" & i : p.Value = args(i)
                        cmd.Parameters.Add(p)
                    Next
                    Return work(cmd)
                End Using
            Catch ex As Exception
                ErrLog2(ex.Message & " : " & sql)
                If Not (TypeOf ex Is MySqlException AndAlso DirectCast(ex, MySqlException).Number = MySqlErrorCode.TableExists) Then Msg(ex.Message)
                Return failed
            Finally
                If prev IsNot Nothing Then
                    Try : con.ChangeDatabase(prev) : Catch : End Try
                End If
            End Try
        End Function

        Public Function Query(con As MySqlConnection, sql As String, dbName As String, ParamArray args() As Object) As DataTable
            Return Run(con, sql, dbName, Function(c) Fill(New MySqlDataAdapter(DirectCast(c, MySqlCommand))), New DataTable, args)
        End Function

        Public Function Execute(con As MySqlConnection, sql As String, dbName As String, ParamArray args() As Object) As Integer
            Return Run(con, sql, dbName, AddressOf NonQuery, -1, args)
        End Function

        Private Function NonQuery(c As DbCommand) As Integer
            Return c.ExecuteNonQuery()
        End Function

        Private Function Fill(da As DbDataAdapter) As DataTable
            Dim t As New DataTable
            da.Fill(t)
            Return t
        End Function

        ''' <summary>The rows of sql; an empty table, never Nothing, when it fails.</summary>
        Public Function My_SELECT(con As MySqlConnection, sql As String, Optional dbName As String = "") As DataTable
            Return Query(con, sql, dbName)
        End Function

        ''' <summary>Rows affected, or -1 when it fails.</summary>
        Public Function My_EXECUTE(con As MySqlConnection, sql As String, Optional dbName As String = "") As Integer
            Return Execute(con, sql, dbName)
        End Function

        ''' <summary>Whether dbName.tableName exists (dbKind is only a label).</summary>
        Public Function TableExist(con As MySqlConnection, dbKind As String, dbName As String, tableName As String, Optional flag As Boolean = False) As Boolean
            Return Run(con, "SELECT COUNT(*) FROM information_schema.TABLES WHERE TABLE_SCHEMA = @p0 AND TABLE_NAME = @p1", "",
                       Function(c) CInt(c.ExecuteScalar()) > 0, False, {dbName, tableName})
        End Function

        ''' <summary>Opens con to the SQL Server at ip,port (replacing what con held); False when it cannot.</summary>
        Public Function MSSQLConnection(ByRef con As SqlConnection, ip As String, dbName As String, port As String, userId As String, password As String) As Boolean
            If con IsNot Nothing Then con.Dispose() : con = Nothing
            Try
                If Trim(ip & "") = "" Then Throw New ArgumentException("IP가 없습니다.")
                Dim c As New SqlConnection(New SqlConnectionStringBuilder With {
                    .DataSource = Trim(ip) & "," & Trim(port & ""), .InitialCatalog = dbName & "", .UserID = userId & "",
                    .Password = password & "", .Encrypt = False, .ConnectTimeout = 5}.ConnectionString)
                c.Open()
                con = c
                Return True
            Catch ex As Exception
                ErrLog2("MSSQLConnection " & ip & "," & port & ": " & ex.Message)
                Return False
            End Try
        End Function

        Public Function MSSQL_SELECT(con As SqlConnection, sql As String, Optional dbName As String = "") As DataTable
            Return Run(con, sql, dbName, Function(c) Fill(New SqlDataAdapter(DirectCast(c, SqlCommand))), New DataTable, {})
        End Function

        Public Function MSSQL_EXECUTE(con As SqlConnection, sql As String, Optional dbName As String = "") As Integer
            Return Run(con, sql, dbName, AddressOf NonQuery, -1, {})
        End Function

        ''' <summary>Binds the sites (doctor_saup = code, saup = code and name) and selects the first.</summary>
        Public Sub ComboSaupSet2(cmb As ComboBox, Optional withAll As Boolean = False)
            cmb.DisplayMember = "saup"
            cmb.ValueMember = "doctor_saup"
            Dim sites = Query(myCon, "SELECT sa_code AS doctor_saup, CONCAT(sa_code, ' ', sa_name) AS saup FROM saupinfo ORDER BY sa_code", "")
            If sites.Columns.Count = 0 Then Return
            cmb.DataSource = sites
            If cmb.Items.Count > 0 Then cmb.SelectedIndex = 0
        End Sub

        ''' <summary>The base-list name of code in group, or defaultText when there is none.</summary>
        Public Function CodeMyungSeek(group As String, code As String, Optional withCode As Boolean = False,
                                      Optional defaultText As String = "", Optional flag As Boolean = False) As String
            Dim names As Dictionary(Of String, String) = Nothing
            If Not _codeNames.TryGetValue(group, names) Then
                names = New Dictionary(Of String, String)
                For Each r As DataRow In clsBaseList.Get_DataTable(group).Rows
                    names(Trim(r("bl_code") & "")) = Trim(r("bl_myung") & "")
                Next
                _codeNames(group) = names
            End If
            Dim name As String = Nothing
            Return If(names.TryGetValue(Trim(code & ""), name), name, defaultText)
        End Function

        ''' <summary>"yyyyMMdd" as "yyyy-MM-dd"; anything else trimmed and unchanged.</summary>
        Public Function Dtrim(ymd As String) As String
            Dim s As String = Trim(ymd & "")
            If s.Length = 8 AndAlso IsNumeric(s) Then Return s.Substring(0, 4) & "-" & s.Substring(4, 2) & "-" & s.Substring(6, 2)
            Return s
        End Function

        ''' <summary>The text without control characters (never Nothing).</summary>
        Public Function GetStr(text As String, Optional mode As Integer = 0) As String
            Return Regex.Replace(text & "", "[\x00-\x1F\x7F]", "")
        End Function

        ''' <summary>An item code in its stored form: trimmed, upper case.</summary>
        Public Function NumFormat(code As String) As String
            Return UCase(Trim(code & ""))
        End Function

        ''' <summary>value rounded to digits decimals, halves away from zero (or to even).</summary>
        Public Function RoundD(value As Double, digits As Integer, Optional halfUp As Boolean = True, Optional mode As String = "") As Double
            Return CDbl(Math.Round(CDec(value), digits, If(halfUp, MidpointRounding.AwayFromZero, MidpointRounding.ToEven)))
        End Function

        ''' <summary>Appends a line to ErrLog.txt next to the program (or in %TEMP%); never throws.</summary>
        Public Sub ErrLog2(message As String, Optional showMsg As Boolean = False)
            Dim line = Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine
            For Each folder As String In {AppDomain.CurrentDomain.BaseDirectory, IO.Path.GetTempPath()}
                Try
                    IO.File.AppendAllText(IO.Path.Combine(folder, "ErrLog.txt"), line)
                    Exit For
                Catch
                End Try
            Next
            If showMsg Then Msg(message)
        End Sub

        ''' <summary>A modal message box; never throws.</summary>
        Public Function Msg(text As String, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK,
                            Optional kind As Integer = 1, Optional caption As String = "") As DialogResult
            Try
                Return MessageBox.Show(text, If(caption = "", "알림", caption), buttons,
                                       If(kind = 1, MessageBoxIcon.Information, MessageBoxIcon.Warning))
            Catch
                Return DialogResult.None
            End Try
        End Function

    End Module

End Namespace
