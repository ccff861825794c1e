' Starts the accounting-link program and holds the shared state and lookups it uses. Main reads
' setup row 199 from the local database through modCommon.myCon to get the accounting server's
' address, port and database, opens msCon to that SQL Server, and then runs frmAcctInterface. The
' lookup methods (TrCodeSearch, DeptCodeSearch, CoCdSearch, DivCdSearch, KitaCodeSearch) all query
' through msCon, so Main or acctSqlConnect must have opened it first. SetupRead fills the public
' Setup fields from the local setup table. The module also declares record structures and creates
' local tables with MySQL-family DDL.
Imports pelnodexModCommon.modCommon

Module modAcctInterface

    ''' <summary>
    ''' Connection to the accounting SQL Server, passed to MSSQLConnection by Main and
    ''' acctSqlConnect; every za_*_dorritor lookup in this module reads through it.
    ''' </summary>
    Public msCon As SqlClient.SqlConnection

    ''' <summary>
    ''' True only when Main finds setup row 199 and its value starts with "Y"; it stays False when
    ''' the row is missing.
    ''' </summary>
    Public AcctInterFace As Boolean

    ''' <summary>
    ''' Filled only from the comma-separated value of setup 199 in Main; when the link flag is off
    ''' they keep their previous value and are still passed to the connection call.
    ''' </summary>
    Private sIP As String
    Private sDB As String
    Private sPort As String
    ' The accounting server's login, from the config file (AcctUser, AcctPassword).
    Friend ReadOnly sUser As String = System.Configuration.ConfigurationManager.AppSettings("AcctUser")
    Friend ReadOnly sPw As String = System.Configuration.ConfigurationManager.AppSettings("AcctPassword")


    ''' <summary>
    ''' SetupRead fills these in pairs from one setup value: the first character, then the text from
    ''' position 3 on, which skips the first character and its separator.
    ''' </summary>
    Public Setup123 As String
    Public Setup124 As String
    Public Setup202 As String
    Public Setup203 As String
    Public Setup208 As String
    Public Setup209 As String
    ''' <summary>
    ''' Trimmed value of setup row 031 for the business code passed to SetupRead.
    ''' </summary>
    Public KSetup10 As String
    Public sLocal As String                         '현재 지점코드
    Public Setup42 As String                        '연동시에 회계 항목 사용가능 코드
    Public aUsrR As pelnodexVarSetup.clsVarSetup.userRecord

    ''' <summary>
    ''' Either runs the setup path and ends, or connects to the accounting server and blocks in the
    ''' main form's message loop until that form closes.
    ''' </summary>
    Public Sub Main()

        Dim SqlMsg As String
        Dim NoRst As DataTable
        Dim SetString As String()

        ' GetCommandLineArgs counts the executable path as element 0, so Length 2 means exactly
        ' one user argument. That case runs setupShow and returns without opening the main form.
        If Environment.GetCommandLineArgs().Length = 2 Then setupShow() : Exit Sub
        SqlMsg = " SELECT * FROM setup "
        SqlMsg = SqlMsg & " WHERE su_kwamok = '00' "
        SqlMsg = SqlMsg & " AND su_no = '199' "
        NoRst = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, SqlMsg, "")
        If NoRst.Rows.Count > 0 Then
            AcctInterFace = False
            ' Example: "Y,a,host,1433,dbname" splits on commas into 5 parts, so UBound is 4. Parts
            ' 2, 3 and 4 become sIP, sPort and sDB, and parts 0 and 1 are not read here.
            If Left(Trim(NoRst.Rows(0).Item("su_value") & ""), 1) = "Y" Then AcctInterFace = True
            If AcctInterFace = True Then
                SetString = Split(Trim(NoRst.Rows(0).Item("su_value") & ""), ",")
                ' Fewer than five parts shows a message and ends Main before any connection is
                ' tried.
                If UBound(SetString) < 4 Then
                    Call pelnodexModCommon.modCommon.Msg("Server Setup 199번을 확인하세요!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If
                sIP = SetString(2)
                sPort = SetString(3)
                sDB = SetString(4)
            End If
        End If
        NoRst = Nothing

        ' This connection uses the configured sUser and sPw, not the ACCT base-list values
        ' that acctSqlConnect reads. If it fails, the main form is never shown.
        If Not pelnodexModCommon.modCommon.MSSQLConnection(msCon, sIP, sDB, sPort, sUser, sPw) Then
            Call pelnodexModCommon.modCommon.Msg("더존 서버와 연결을 확인하세요!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' The form is placed at the screen's top-left corner, and Application.Run keeps the
        ' program alive until it closes.
        Dim formMain = New frmAcctInterface With {
            .DesktopLocation = New Point(0, 0)
        }
        formMain.Show()
        Application.Run(formMain)


    End Sub

    ''' <summary>
    ''' Makes two passes over the local setup table. The first reads every row of section '00' and
    ''' keeps only the su_no codes listed below; other codes are ignored, a duplicated code leaves
    ''' the last row's value, and a code that is absent leaves its field unchanged. The second reads
    ''' row 031 of the section named by Saup.
    ''' </summary>
    Public Sub SetupRead(Saup As String)

        Dim SqlMsg As String
        Dim NoRst As DataTable

        SqlMsg = " SELECT * FROM setup "
        SqlMsg = SqlMsg & " WHERE su_kwamok = '00' "
        NoRst = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, SqlMsg, "")
        If NoRst.Rows.Count > 0 Then
            For Each sRow As DataRow In NoRst.Rows
                Select Case Trim(sRow("su_no") & "")
                    Case "002"
                        ' Only the first character of the trimmed value is kept.
                        sLocal = Left(Trim(sRow("su_value") & ""), 1)

                    Case "032"
                        ' Keeps the first four characters of the trimmed value.
                        Setup42 = Left(Trim(sRow("su_value") & ""), 4)

                    Case "121"
                        Setup123 = Left(sRow("su_value"), 1)
                        Setup124 = Trim(Mid(sRow("su_value"), 3))

                    Case "150"
                        Setup202 = Left(sRow("su_value"), 1)
                        ' Mid with length 8 takes at most eight characters after the separator.
                        ' Example: "N,ABCDEFGHIJ" gives Setup202 "N" and Setup203 "ABCDEFGH".
                        Setup203 = Trim(Mid(sRow("su_value"), 3, 8))

                    Case "152"
                        Setup208 = Left(sRow("su_value"), 1)
                        Setup209 = Trim(Mid(sRow("su_value"), 3))

                End Select
            Next sRow
        End If
        NoRst = Nothing

        ''setup 031 수진자 사용
        SqlMsg = " SELECT * FROM setup "
        ' Backslashes are doubled before quotes are doubled, so Saup is escaped for a MySQL-style
        ' quoted string literal.
        SqlMsg = SqlMsg & " WHERE su_kwamok  ='" & Replace(Replace(Saup, "\", "\\"), "'", "''") & "' "
        SqlMsg = SqlMsg & " AND su_no ='031' "
        NoRst = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, SqlMsg, "")
        If NoRst.Rows.Count > 0 Then
            For Each sRow As DataRow In NoRst.Rows
                ' The query already limits su_no to 031, so this case matches every returned row;
                ' if there are several, the last one wins.
                Select Case Trim(sRow("su_no") & "")
                    Case "031"
                        KSetup10 = Trim(sRow("su_value") & "")
                End Select
            Next sRow
        End If
        NoRst = Nothing


    End Sub

    ''' <summary>
    ''' Ensures the local account table exists. Its columns line up with the SetRecord structure,
    ''' and each row maps one field, code, visit type and debit/credit combination to accounting
    ''' codes.
    ''' </summary>
    Public Sub ACCTTableCreate()

        Dim SqlMsg As String

        ' The table is created only when it is missing and an existing table is never altered, so
        ' column changes made here do not reach databases that already have it. My_EXECUTE logs and
        ' shows an error from the CREATE.
        If Not TableExist(myCon, "", WSREC.DBDir, "account", False) Then
            Try
                SqlMsg = " CREATE TABLE account ( "
                SqlMsg = SqlMsg & " ac_saup CHAR(2) NOT NULL, "
                SqlMsg = SqlMsg & " ac_gubun VARCHAR(4) NOT NULL, "
                SqlMsg = SqlMsg & " ac_field VARCHAR(11) DEFAULT '' NOT NULL, "
                SqlMsg = SqlMsg & " ac_fieldName VARCHAR(255) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_code VARCHAR(20) DEFAULT '' NOT NULL, "
                SqlMsg = SqlMsg & " ac_myung VARCHAR(255) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_weibgu VARCHAR(3) DEFAULT '' NOT NULL, "
                SqlMsg = SqlMsg & " ac_yuhyung VARCHAR(2) DEFAULT '' NOT NULL, "
                SqlMsg = SqlMsg & " ac_drcr VARCHAR(2) DEFAULT '' NOT NULL, "
                SqlMsg = SqlMsg & " ac_bigup VARCHAR(12) DEFAULT '' NOT NULL, "
                SqlMsg = SqlMsg & " ac_num Int(4) DEFAULT '1' NOT NULL, "
                SqlMsg = SqlMsg & " ac_trcode VARCHAR(20) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_trmyung VARCHAR(255) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_code07 VARCHAR(20) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_dept VARCHAR(20) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_deptmyung VARCHAR(255) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_minus VARCHAR(5) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_comment1 VARCHAR(3) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_comment2 VARCHAR(3) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_comment3 VARCHAR(3) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_comment4 VARCHAR(3) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_comment5 VARCHAR(255) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_comment VARCHAR(255) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_logiccd VARCHAR(2) DEFAULT '1', "
                SqlMsg = SqlMsg & " ac_dc CHAR(1) DEFAULT '0', "
                SqlMsg = SqlMsg & " ac_etc1 VARCHAR(255) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_etc2 VARCHAR(255) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_etc3 VARCHAR(255) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_etc4 VARCHAR(255) DEFAULT '', "
                SqlMsg = SqlMsg & " ac_etc5 VARCHAR(255) DEFAULT '', "
                ' The nine-column key includes ac_num, which defaults to 1, so one combination of
                ' field, code and side can hold several numbered rows.
                SqlMsg = SqlMsg & " PRIMARY KEY (ac_saup, ac_gubun, ac_field, ac_code, ac_weibgu, ac_yuhyung, ac_drcr, ac_num, ac_bigup)) "
                SqlMsg = SqlMsg & " COMMENT = '회계연동관련 필드 매칭' "

                My_EXECUTE(myCon, SqlMsg, "")

            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Creates a table with the caller-supplied name and the jy_ column set that jyRecord mirrors.
    ''' The storage engine follows the base-list InnoDB setting unless isTest is set. Any exception
    ''' from building or running the statement is caught and dropped, and the method returns
    ''' nothing, so callers cannot tell whether the table was created.
    ''' </summary>
    Public Sub TempTblJyCreate(TJYTABLE As String, Optional isTest As Boolean = False)

        Dim SqlMsg As String
        Dim isInnoDB As Boolean = pelnodexModCommon.BaseListData.InnoDB사용.InnoDB사용여부 AndAlso Not isTest

        Try

            SqlMsg = "  CREATE TABLE " & TJYTABLE & " ( "
            ' Under InnoDB, jy_auto gets no AUTO_INCREMENT, so inserts must supply it. Under the
            ' other engine the database numbers it.
            SqlMsg = SqlMsg & " jy_auto BIGINT NOT NULL " & If(isInnoDB, ", ", "AUTO_INCREMENT,")
            SqlMsg = SqlMsg & " jy_jrauto BIGINT NOT NULL, "
            SqlMsg = SqlMsg & " jy_saup VARCHAR(2) NOT NULL, "
            SqlMsg = SqlMsg & " jy_weibgu VARCHAR(1) NOT NULL, "
            SqlMsg = SqlMsg & " jy_chart VARCHAR(8) NOT NULL, "
            SqlMsg = SqlMsg & " jy_yuhyung VARCHAR(2) NOT NULL, "
            SqlMsg = SqlMsg & " jy_jinchal VARCHAR(2) NOT NULL, "
            SqlMsg = SqlMsg & " jy_ymd VARCHAR(8) NOT NULL, "
            SqlMsg = SqlMsg & " jy_dup INTEGER NOT NULL, "
            SqlMsg = SqlMsg & " jy_yscode VARCHAR(8) DEFAULT '', "
            SqlMsg = SqlMsg & " jy_myung VARCHAR(255) DEFAULT '', "
            SqlMsg = SqlMsg & " jy_gu VARCHAR(1) DEFAULT '', "
            SqlMsg = SqlMsg & " jy_wecode VARCHAR(2) DEFAULT '', "
            SqlMsg = SqlMsg & " jy_hcode VARCHAR(2) DEFAULT '', "
            SqlMsg = SqlMsg & " jy_mcode VARCHAR(2) DEFAULT '', "
            SqlMsg = SqlMsg & " jy_danga DOUBLE DEFAULT 0, "
            SqlMsg = SqlMsg & " jy_jumsu DOUBLE DEFAULT 0, "
            SqlMsg = SqlMsg & " jy_ilto DOUBLE DEFAULT 0, "
            SqlMsg = SqlMsg & " jy_haesu INTEGER DEFAULT 0, "
            SqlMsg = SqlMsg & " jy_chongto INTEGER DEFAULT 0, "
            SqlMsg = SqlMsg & " jy_htoyak DOUBLE DEFAULT 0, "
            SqlMsg = SqlMsg & " jy_yongbup VARCHAR(100) DEFAULT '', "
            SqlMsg = SqlMsg & " jy_simya VARCHAR(1) DEFAULT '', "
            SqlMsg = SqlMsg & " jy_kumak DOUBLE DEFAULT 0, "
            SqlMsg = SqlMsg & " jy_gschk VARCHAR(1) DEFAULT '', "
            SqlMsg = SqlMsg & " jy_bcode VARCHAR(2) DEFAULT '', "
            SqlMsg = SqlMsg & " jy_jcode VARCHAR(2) DEFAULT '', "
            SqlMsg = SqlMsg & " jy_yakgu VARCHAR(1) DEFAULT '0', "
            SqlMsg = SqlMsg & " jy_amp VARCHAR(1) DEFAULT '0', "
            SqlMsg = SqlMsg & " jy_notjumsu VARCHAR(1) DEFAULT '0', "
            SqlMsg = SqlMsg & " jy_ysformula VARCHAR(1) DEFAULT '0', "
            SqlMsg = SqlMsg & " jy_etc14 VARCHAR(255) DEFAULT '', "
            SqlMsg = SqlMsg & " jy_dc CHAR(1) DEFAULT '', "
            ' The key begins with the date, and jy_auto comes last, so rows sharing a date and
            ' jy_jrauto are told apart by jy_auto.
            SqlMsg = SqlMsg & " PRIMARY KEY ( jy_ymd, jy_jrauto, jy_auto ), "
            SqlMsg = SqlMsg & " INDEX emrjyindex  ( jy_chart, jy_ymd, jy_jrauto, jy_saup, jy_weibgu, jy_yuhyung, jy_jinchal, jy_auto, jy_dup, jy_yscode ), "
            SqlMsg = SqlMsg & " INDEX emrjyindex1 ( jy_yscode, jy_chart, jy_ymd, jy_jrauto, jy_hcode, jy_mcode, jy_gu, jy_wecode )) "
            ' isTest forces the Aria branch even when the base-list InnoDB setting is on.
            If isInnoDB Then
                SqlMsg = SqlMsg & " ENGINE=InnoDB, ROW_FORMAT=COMPRESSED "
            Else
                SqlMsg = SqlMsg & " ENGINE=Aria, Row_Format=Page, Transactional=0 "
            End If
            My_EXECUTE(myCon, SqlMsg, "")

        Catch ex As Exception

        End Try

    End Sub

    Public Structure jrRecord
        Dim Auto As Double
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Ymd As String
        Dim Chojae As String
        Dim Yewe As String
        Dim Time As String
        Dim Gongsang As String
        Dim Suname As String
        Dim Jumin As String
        Dim Sex As String
        Dim Age As Integer
        Dim Saupkiho As String
        Dim Jungno As String
        Dim Piboname As String
        Dim Jongbl As String
        Dim Kwamok As String
        Dim Toyak As String
    End Structure

    ''' <summary>
    ''' Holds one row of the jy_ table layout built by TempTblJyCreate. Ycode, AcctDept and
    ''' AcctMyung have no column in that table.
    ''' </summary>
    Public Structure jyRecord
        Dim Auto As Double
        Dim jrAuto As Double
        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Ymd As String
        Dim Dup As Long
        Dim ysCode As String
        Dim ysMyung As String
        Dim Gu As String
        Dim Wecode As String
        Dim hCode As String
        Dim mCode As String
        Dim Danga As Double
        Dim Jumsu As Double
        Dim Ilto As Double
        Dim Haesu As Integer
        Dim Chongto As Integer
        Dim hToyak As Double
        Dim Yongbup As String
        Dim Simya As String
        Dim Kumak As Double
        Dim gsChk As String
        Dim bCode As String
        Dim jCode As String
        Dim Yakgu As String
        Dim Amp As String
        Dim notJumsu As String
        Dim ysFormula As String
        Dim Ycode As String
        Dim AcctDept As String
        Dim AcctMyung As String
        Dim Etc14 As String
        Dim DC As String
    End Structure

    ''' <summary>
    ''' Carries four groups of the same fifteen fields, prefixed b_, l_, d_ and k_, followed by ten
    ''' Etc fields and visit data.
    ''' </summary>
    Public Structure blRecord
        Dim Auto As Double
        Dim YH As String
        Dim Saup As String
        Dim Chart As String
        Dim Ymd As String
        Dim Bscode As String
        Dim Suname As String
        Dim Sex As String
        Dim Nai As String
        Dim b_Chk As String
        Dim b_Gubun As String
        Dim b_Name As String
        Dim b_bGubun As String
        Dim b_bName As String
        Dim b_inUser As String
        Dim b_indate As String
        Dim b_upUser As String
        Dim b_upDate As String
        Dim b_User As String
        Dim b_Date As String
        Dim b_Cancel As String
        Dim b_caUser As String
        Dim b_caDate As String
        Dim b_Memo As String
        Dim l_Chk As String
        Dim l_Gubun As String
        Dim l_Name As String
        Dim l_bGubun As String
        Dim l_bName As String
        Dim l_inUser As String
        Dim l_indate As String
        Dim l_upUser As String
        Dim l_upDate As String
        Dim l_User As String
        Dim l_Date As String
        Dim l_Cancel As String
        Dim l_caUser As String
        Dim l_caDate As String
        Dim l_Memo As String
        Dim d_Chk As String
        Dim d_Gubun As String
        Dim d_Name As String
        Dim d_bGubun As String
        Dim d_bName As String
        Dim d_inUser As String
        Dim d_indate As String
        Dim d_upUser As String
        Dim d_upDate As String
        Dim d_User As String
        Dim d_Date As String
        Dim d_Cancel As String
        Dim d_caUser As String
        Dim d_caDate As String
        Dim d_Memo As String
        Dim k_Chk As String
        Dim k_Gubun As String
        Dim k_Name As String
        Dim k_bGubun As String
        Dim k_bName As String
        Dim k_inUser As String
        Dim k_indate As String
        Dim k_upUser As String
        Dim k_upDate As String
        Dim k_User As String
        Dim k_Date As String
        Dim k_Cancel As String
        Dim k_caUser As String
        Dim k_caDate As String
        Dim k_Memo As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim Etc6 As String
        Dim Etc7 As String
        Dim Etc8 As String
        Dim Etc9 As String
        Dim Etc10 As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Ibymd As String
        Dim Startymd As String
        Dim Endymd As String
        Dim Jongbl As String
        Dim dKwamok As String
        Dim Kwamok As String
        Dim Npyn As String
        Dim yCheck As String
    End Structure

    Public Structure SnRecord
        Dim Auto As Long
        Dim Saup As String
        Dim SnYmd As String
        Dim Chart As String
        Dim Suname As String
        Dim Weibgu As String
        Dim Yuh As String
        Dim Sunapgu As String
        Dim Cash As Double
        Dim CashYong As Double
        Dim Card As Double
        Dim DC As Double
        Dim Tongjang As Double
        Dim Jang As Double
        Dim Fymd As String
        Dim Lymd As String
        Dim Document As String
    End Structure

    Public Structure GiRecord
        Dim Week As String
        Dim Section As String
        Dim Saup As String
        Dim Cym As String
        Dim Chart As String
        Dim Suname As String
        Dim Weibgu As String
        Dim Yuh As String
        Dim Ackgubun As String
        Dim Inymd As String
        Dim Dup As Integer
        Dim sChong As Double
        Dim Chong As Double
        Dim Bon As Double
        Dim Chung As Double
        Dim Jangkikum As Double
        Dim Jiwon As Double
        Dim Daebul As Double
        Dim bChung As Double
        Dim Ibymd As String
        Dim Chymd As String
        Dim Teymd As String
        Dim Ilyun As String
        Dim Saupkiho As String
        Dim Myung As String
        Dim Kumak As Double
        Dim Dept As String
        Dim Fymd As String
        Dim Lymd As String
        Dim Tbl As String
        Dim ChungYuhyung As String
        Dim Document As String
        Dim Gongsang As String
    End Structure

    Public Structure chasuListRecord
        Dim Auto As Double
        Dim YH As String
        Dim Saup As String
        Dim Ym As String
        Dim Weibgu As String
        Dim Sde As String
        Dim Gubun As String
        Dim Chasu As String
        Dim Yuhyung As String
        Dim Week As String
        Dim Chunggu As String
        Dim Symd As String
        Dim Eymd As String
        Dim [Check] As String
        Dim [Lock] As String
        Dim chungNO As Integer
        Dim jupsuNO As String
        Dim jupsuDate As String
        Dim DC As String
        Dim inUser As String
        Dim upUser As String
        Dim dcUser As String
        Dim inDate As String
        Dim upDate As String
        Dim dcDate As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
    End Structure

    ''' <summary>
    ''' Its cocd, divCd and Ccode through mCode fields take the same kinds of values that
    ''' CoCdSearch, DivCdSearch and KitaCodeSearch return.
    ''' </summary>
    Public Structure AcctRecord
        Dim cocd As String
        Dim Indt As String
        Dim InSq As Double
        Dim LnSq As Integer
        Dim divCd As String
        Dim drcr As String
        Dim Acctcd As String
        Dim Amount As Double
        Dim CtAm As Double
        Dim Remark1 As String
        Dim Remark2 As String
        Dim Ccode As String
        Dim Dcode As String
        Dim PCode As String
        Dim Lcode As String
        Dim mCode As String
        Dim Docu As String
        Dim Dept As String
        Dim TrNm As String
        Dim TrCd As String
        Dim LogicCd As String
    End Structure

    Public Structure BigupRecord
        Dim Auto As Long
        Dim Saup As String
        Dim Ymd As String
        Dim Chart As String
        Dim Suname As String
        Dim Weibgu As String
        Dim Yuh As String
        Dim Jinchal As String
        Dim Code As String
        Dim Myung As String
        Dim Kumak As Double
        Dim Dept As String
        Dim Document As String
        Dim Gaesan As String
    End Structure

    ''' <summary>
    ''' Mirrors the account table's columns, but drcr is an Integer here while ac_drcr is
    ''' VARCHAR(2), so loading and saving must convert between them.
    ''' </summary>
    Public Structure SetRecord
        Dim Saup As String
        Dim Gubun As String
        Dim Field As String
        Dim Fieldname As String
        Dim Weibgu As String
        Dim Yuh As String
        Dim Code As String
        Dim Myung As String
        Dim drcr As Integer
        Dim Bigup As String
        Dim Num As Integer
        Dim TrCode As String
        Dim trMyung As String
        Dim Code07 As String
        Dim Deptcode As String
        Dim deptmyung As String
        Dim Logiccd As String
        Dim minus As String
        Dim Comment1 As String
        Dim Comment2 As String
        Dim Comment3 As String
        Dim Comment4 As String
        Dim Comment5 As String
        Dim Comment As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
    End Structure

    ''' <summary>
    ''' Eleven string switches followed by ten numeric values.
    ''' </summary>
    Public Structure swRecord
        Dim Sw1 As String
        Dim Sw2 As String
        Dim Sw3 As String
        Dim Sw4 As String
        Dim Sw5 As String
        Dim Sw6 As String
        Dim Sw7 As String
        Dim Sw8 As String
        Dim Sw9 As String
        Dim Sw10 As String
        Dim Sw11 As String
        Dim Sw200 As Double
        Dim Sw201 As Double
        Dim Sw202 As Double
        Dim Sw203 As Double
        Dim Sw204 As Double
        Dim Sw205 As Double
        Dim Sw206 As Double
        Dim Sw207 As Double
        Dim Sw208 As Double
        Dim Sw209 As Double
    End Structure

    ''' <summary>
    ''' Trims the code before matching. Any code outside 04 to 09 returns an empty string; for
    ''' example, "04 " returns the long label for 04. YuhyungMyungSearch gives shorter labels and
    ''' does not trim.
    ''' </summary>
    Public Function yuhyungNameSeek(Yuhyung As String) As String

        Dim RtnStr As String

        RtnStr = ""
        Select Case Trim(Yuhyung)
            Case "04"
                RtnStr = "건강보험"
            Case "05"
                RtnStr = "의료급여"
            Case "06"
                RtnStr = "일반"
            Case "07"
                RtnStr = "자보"
            Case "08"
                RtnStr = "산재"
            Case "09"
                RtnStr = "보험100%"

        End Select
        yuhyungNameSeek = RtnStr

    End Function

    ''' <summary>
    ''' Fills a combo box through late binding, so cmb must expose DataSource, DisplayMember,
    ''' ValueMember and SelectedIndex. The list starts with a blank entry, then a type-wide "A"
    ''' entry when Index is 0, then one entry per trading-partner code. Each label is the code,
    ''' three spaces and the name, for example "00123   Name". A duplicated trimmed code, or a code
    ''' equal to "A" when that entry is added, makes Dictionary.Add throw. When the query returns no
    ''' rows, the combo is left as it was.
    ''' </summary>
    Public Sub TrCodeSearch(cmb As Object, cocd As String, Optional Index As Integer = 0)

        Dim SqlMsg As String
        Dim NoRst As DataTable
        Dim NoData As Dictionary(Of String, String)

        SqlMsg = " SELECT * FROM za_trade_dorritor "
        SqlMsg = SqlMsg & " WHERE co_cd = '" & Replace(cocd, "'", "''") & "' "
        SqlMsg = SqlMsg & " ORDER BY tr_cd "

        NoRst = MSSQL_SELECT(msCon, SqlMsg, "")
        If NoRst.Rows.Count > 0 Then
            NoData = New Dictionary(Of String, String)
            NoData.Add(" ", " ")
            If Index = 0 Then NoData.Add("A", "A      유형별거래처")
            For Each sRow As DataRow In NoRst.Rows
                NoData.Add(Trim(sRow("tr_cd") & ""), Trim(sRow("tr_cd") & "") & Space(3) & Trim(sRow("tr_nm") & ""))
            Next sRow
            cmb.DataSource = New BindingSource(NoData, Nothing)
            cmb.DisplayMember = "Value"
            cmb.ValueMember = "Key"
            cmb.SelectedIndex = 0
        End If
        NoRst = Nothing

    End Sub

    ''' <summary>
    ''' Works the same way as TrCodeSearch for departments, but Index is required, and 0 adds the
    ''' type-wide "A" department entry.
    ''' </summary>
    Public Sub DeptCodeSearch(cmb As Object, cocd As String, Index As Integer)

        Dim SqlMsg As String
        Dim NoRst As DataTable
        Dim NoData As Dictionary(Of String, String)

        SqlMsg = " SELECT * FROM za_dept_dorritor "
        SqlMsg = SqlMsg & " WHERE co_cd = '" & Replace(cocd, "'", "''") & "' "
        SqlMsg = SqlMsg & " ORDER BY dept_cd "

        NoRst = MSSQL_SELECT(msCon, SqlMsg, "")
        If NoRst.Rows.Count > 0 Then
            NoData = New Dictionary(Of String, String)
            NoData.Add(" ", " ")
            If Index = 0 Then NoData.Add("A", "A      유형별부서")
            For Each sRow As DataRow In NoRst.Rows
                NoData.Add(Trim(sRow("dept_cd") & ""), Trim(sRow("dept_cd") & "") & Space(3) & Trim(sRow("dept_nm") & ""))
            Next sRow
            cmb.DataSource = New BindingSource(NoData, Nothing)
            cmb.DisplayMember = "Value"
            cmb.ValueMember = "Key"
            cmb.SelectedIndex = 0
        End If
        NoRst = Nothing

    End Sub

    ''' <summary>
    ''' Strips hyphens from the registration number before matching, so "123-45-67890" is searched
    ''' as "1234567890". With several matches, the latest fr_dt wins, and ties go to the highest
    ''' co_cd. Returns an empty string when nothing matches.
    ''' </summary>
    Public Function CoCdSearch(saupNo As String) As String

        Dim SqlMsg As String
        Dim NoRst As DataTable
        Dim sCocd As String

        CoCdSearch = ""
        sCocd = ""

        SqlMsg = " SELECT * FROM za_company_dorritor "
        SqlMsg = SqlMsg & " WHERE reg_nb = '" & Replace(Replace(saupNo, "-", ""), "'", "''") & "' "
        SqlMsg = SqlMsg & " ORDER BY fr_dt DESC, co_cd DESC "

        NoRst = MSSQL_SELECT(msCon, SqlMsg, "")
        If NoRst.Rows.Count > 0 Then
            sCocd = Trim(NoRst.Rows(0).Item("co_cd") & "")
        End If
        NoRst = Nothing

        CoCdSearch = sCocd

    End Function

    ''' <summary>
    ''' Unlike CoCdSearch, this keeps hyphens, so saupNo must be in the same form as the stored
    ''' reg_nb. With several matches, the one with the lowest co_cd is used; with none, the result
    ''' is an empty string.
    ''' </summary>
    Public Function DivCdSearch(saupNo As String) As String

        Dim SqlMsg As String
        Dim NoRst As DataTable
        Dim sDivcd As String

        DivCdSearch = ""
        sDivcd = ""

        SqlMsg = " SELECT * FROM za_div_dorritor "
        SqlMsg = SqlMsg & " WHERE reg_nb = '" & Replace(saupNo, "'", "''") & "' "
        SqlMsg = SqlMsg & " ORDER BY co_cd ASC "

        NoRst = MSSQL_SELECT(msCon, SqlMsg, "")
        If NoRst.Rows.Count > 0 Then
            sDivcd = Trim(NoRst.Rows(0).Item("div_cd") & "")
        End If
        NoRst = Nothing

        DivCdSearch = sDivcd

    End Function

    Public Function YuhyungMyungSearch(Yuh As String) As String

        Dim RtnStr As String

        RtnStr = ""
        Select Case Yuh
            Case "04"
                RtnStr = "보험"
            Case "05"
                RtnStr = "의급"
            Case "06"
                RtnStr = "일반"
            Case "07"
                RtnStr = "자보"
            Case "08"
                RtnStr = "산재"
            Case "09"
                RtnStr = "보험100"

        End Select
        YuhyungMyungSearch = RtnStr

    End Function

    ''' <summary>
    ''' Reads the code-type settings for one account of one company. The ByRef outputs are written
    ''' only when a row is found, and otherwise keep the caller's values. On a match, PCode is
    ''' always cleared, and the other four take deptcd_ty, pjtcd_ty, user1_ty and user2_ty.
    ''' </summary>
    Public Sub KitaCodeSearch(cocd As String, Acode As String, ByRef Ccode As String, ByRef Dcode As String, ByRef PCode As String, ByRef Lcode As String, ByRef mCode As String)

        Dim SqlMsg As String
        Dim NoRst As DataTable

        SqlMsg = " SELECT * FROM za_acct_dorritor "
        SqlMsg = SqlMsg & " WHERE co_cd = '" & Replace(cocd, "'", "''") & "' "
        SqlMsg = SqlMsg & " AND acct_cd = '" & Replace(Acode, "'", "''") & "' "

        NoRst = MSSQL_SELECT(msCon, SqlMsg, "")
        If NoRst.Rows.Count > 0 Then
            Ccode = Trim(NoRst.Rows(0).Item("deptcd_ty") & "")
            Dcode = Trim(NoRst.Rows(0).Item("pjtcd_ty") & "")
            PCode = ""
            Lcode = Trim(NoRst.Rows(0).Item("user1_ty") & "")
            mCode = Trim(NoRst.Rows(0).Item("user2_ty") & "")
        End If
        NoRst = Nothing

    End Sub

    ''' <summary>
    ''' Chooses the h-prefixed table names and the MisDir database only when the business's kSetup11
    ''' is exactly "Y". Any other value, including lowercase, selects the plain names and JinryoDir.
    ''' </summary>
    Public Sub SaupDBNameSearch(Saup As String, ByRef ysTbl As String, ByRef jkTbl As String, ByRef JrDB As String)

        If WKSREC(Saup).kSetup11 = "Y" Then
            ysTbl = "hys"
            jkTbl = "hjk"
            JrDB = WSREC.MisDir
        Else
            ysTbl = "ys"
            jkTbl = "jk"
            JrDB = WSREC.JinryoDir

        End If

    End Sub


    ''' <summary>
    ''' Shows the setup dialog only when firstSetting returns True, then tries the accounting
    ''' connection either way and returns whether it opened. Main ignores this result and ends.
    ''' </summary>
    Public Function setupShow() As Boolean

        Dim formFirstSetup = New frmAcctSetup()
        If formFirstSetup.firstSetting() Then
            formFirstSetup.ShowDialog()
        End If
        formFirstSetup = Nothing

        setupShow = acctSqlConnect()

    End Function

    ''' <summary>
    ''' Reads the "ACCT" base list and copies each recognised code into its ByRef argument. Codes
    ''' are trimmed and compared case-insensitively, and unrecognised codes are skipped. Arguments
    ''' whose code is absent keep their incoming value, so callers can pass in defaults. Returns
    ''' False only when the list has no rows; it returns True even if none of the five codes were
    ''' found.
    ''' </summary>
    Public Function acctBaseListCheck(Optional ByRef acctIP As String = "",
        Optional ByRef acctPort As String = "",
        Optional ByRef acctDbName As String = "",
        Optional ByRef acctID As String = "",
        Optional ByRef acctPassword As String = "") As Boolean


        Dim dTbl As DataTable = pelnodexModCommon.clsBaseList.Get_DataTable("ACCT", Nothing, New String() {"bl_code", "bl_myung"})

        If dTbl.Rows.Count < 1 Then
            dTbl.Dispose()
            dTbl = Nothing

            Return False

        End If

        For Each dRow As DataRow In dTbl.Rows

            Select Case UCase(Trim(dRow.Item("bl_code") & ""))
                Case "IP"
                    acctIP = Trim(dRow.Item("bl_myung") & "")
                Case "PORT"
                    acctPort = Trim(dRow.Item("bl_myung") & "")
                Case "DBNAME"
                    acctDbName = Trim(dRow.Item("bl_myung") & "")
                Case "ID"
                    acctID = Trim(dRow.Item("bl_myung") & "")
                Case "PASSWORD"
                    acctPassword = Trim(dRow.Item("bl_myung") & "")
            End Select

        Next dRow

        dTbl.Dispose()
        dTbl = Nothing

        Return True

    End Function

    Public Function acctSqlConnect() As Boolean

        ' Built-in server defaults and the configured login, which the base list overrides value
        ' by value.
        Dim IP = "203.0.113.10"
        Dim Port = "1433"
        Dim DbNm = "DZICUBE"
        Dim ID = sUser
        Dim acctPw = sPw

        ' The Boolean result is not checked; when the list is empty, every default above is used
        ' unchanged.
        acctBaseListCheck(IP, Port, DbNm, ID, acctPw)

        Return MSSQLConnection(msCon, IP, DbNm, Port, ID, acctPw)

    End Function

End Module
