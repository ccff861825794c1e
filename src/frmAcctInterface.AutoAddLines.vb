' Copies per-record food lines into the yearly account table, flags repeated food codes, and
' builds single lines from a fee code's dated price entry. The yearly table is named "acctjy" plus
' the first four characters of the record's Ymd, and all SQL is built by joining strings, with
' text values passed through EscapeSqlText. FoodAdd numbers new rows from getAcctMaxAuto, writes
' each food row from the temp table with REPLACE, and then runs FoodDuplicateCheck over the same
' record's food rows. ysCodeAutoAdd fills a jyRecord, asks ysAutoAddinfo for the code's names,
' category and price, and stops without writing if no price entry applies.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports GrapeCity.Spreadsheet
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
Partial Public Class frmAcctInterface
	Inherits DevComponents.DotNetBar.OfficeForm
#Region "회계데이타생성"
	''' <summary>
	''' Appending "" turns Nothing into an empty string before MySqlHelper.EscapeString escapes
	''' quotes and backslashes; the caller still supplies the surrounding single quotes.
	''' </summary>
	Private Function EscapeSqlText(ByVal value As String) As String
        Return MySqlHelper.EscapeString(value & "")
    End Function

	''' <summary>
	''' Marks repeated food codes in the record's food rows (hcode '02', mcode starting with '9', gu
	''' 1 to 3) through jy_dc, and leaves the first row of each code unmarked.
	''' </summary>
	Private Sub FoodDuplicateCheck(ByVal jr As jrRecord)
        Dim Sql As String = ""
        Dim dt As DataTable = Nothing

        Dim PreYmdYscode As String = ""
        Dim preIlto As Double = 0
        Dim preAuto As Double = 0
        Dim jyAuto As Double = 0
        Dim cmdTxt As String = ""

        Sql = " SELECT * FROM acctjy" & Strings.Left(jr.Ymd, 4)
        Sql = Sql & " WHERE jy_jrauto = " & jr.Auto & " "
        Sql = Sql & " AND jy_ymd = '" & EscapeSqlText(jr.Ymd) & "' "
        Sql = Sql & " AND jy_chart = '" & EscapeSqlText(jr.Chart) & "' "
        Sql = Sql & " AND jy_yuhyung = '" & EscapeSqlText(jr.Yuhyung) & "' "
        Sql = Sql & " AND jy_jinchal = '" & EscapeSqlText(jr.Jinchal) & "' "
        Sql = Sql & " AND jy_gu in ('1','2','3')"
        Sql = Sql & " AND jy_hcode = '02' "
        Sql = Sql & " AND jy_mcode like '9%' "
        ' Sorting by yscode first places all rows for one code next to each other, so comparing
        ' each row only with the one before it is enough to find repeats.
        Sql = Sql & " ORDER BY jy_yscode, jy_ymd, jy_auto  "
        dt = My_SELECT(myCon, Sql, "")

        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                ' Ymd is fixed by the WHERE clause, so this key changes only when yscode changes.
                Dim jyYmdYscode As String = Trim(dr.Item("jy_ymd") & "") & Trim(dr.Item("jy_yscode") & "")
                Dim jyIlto As Double = dr.Item("jy_ilto")
                jyAuto = dr.Item("jy_auto")

                ' The empty-key test skips the first row, which has no row before it.
                If PreYmdYscode <> "" And (PreYmdYscode = jyYmdYscode) Then
                    ' Example: rows auto 5 (ilto 1), auto 6 (ilto 2) and auto 7 (ilto 2) share one
                    ' yscode. Row 6 differs from row 5, so 5 gets dc '1' and 6 gets dc '2'. Row 7
                    ' matches row 6, so only 7 gets dc '1'.
                    If jyIlto <> preIlto Then
                        '첫번째 자료 1 
                        cmdTxt = " UPDATE acctjy" & Strings.Left(jr.Ymd, 4)
                        cmdTxt = cmdTxt & " SET jy_dc = '1' "
                        ' preAuto picks the previous row. The other conditions repeat the SELECT
                        ' filters plus the current yscode, so only a row of the same record and
                        ' code can change.
                        cmdTxt = cmdTxt & " WHERE jy_auto =" & preAuto & " "
                        cmdTxt = cmdTxt & " AND jy_jrauto = " & jr.Auto & " "
                        cmdTxt = cmdTxt & " AND jy_ymd ='" & EscapeSqlText(jr.Ymd) & "' "
                        cmdTxt = cmdTxt & " AND jy_chart ='" & EscapeSqlText(jr.Chart) & "' "
                        cmdTxt = cmdTxt & " AND jy_yuhyung ='" & EscapeSqlText(jr.Yuhyung) & "' "
                        cmdTxt = cmdTxt & " AND jy_jinchal = '" & EscapeSqlText(jr.Jinchal) & "' "
                        cmdTxt = cmdTxt & " AND jy_gu in ('1','2','3')"
                        cmdTxt = cmdTxt & " AND jy_hcode = '02' "
                        cmdTxt = cmdTxt & " AND jy_yscode = '" & EscapeSqlText(Trim(dr.Item("jy_yscode") & "")) & "' "
                        My_EXECUTE(myCon, cmdTxt, "")

                        cmdTxt = " UPDATE acctjy" & Strings.Left(jr.Ymd, 4)
                        cmdTxt = cmdTxt & " SET jy_dc = '2' "
                        cmdTxt = cmdTxt & " WHERE jy_auto =" & jyAuto & " "
                        cmdTxt = cmdTxt & " AND jy_jrauto = " & jr.Auto & " "
                        cmdTxt = cmdTxt & " AND jy_ymd ='" & EscapeSqlText(jr.Ymd) & "' "
                        cmdTxt = cmdTxt & " AND jy_chart ='" & EscapeSqlText(jr.Chart) & "' "
                        cmdTxt = cmdTxt & " AND jy_yuhyung ='" & EscapeSqlText(jr.Yuhyung) & "' "
                        cmdTxt = cmdTxt & " AND jy_jinchal = '" & EscapeSqlText(jr.Jinchal) & "' "
                        cmdTxt = cmdTxt & " AND jy_gu in ('1','2','3')"
                        cmdTxt = cmdTxt & " AND jy_hcode = '02' "
                        cmdTxt = cmdTxt & " AND jy_yscode = '" & EscapeSqlText(Trim(dr.Item("jy_yscode") & "")) & "' "
                        My_EXECUTE(myCon, cmdTxt, "")
                    Else
                        ' When the amounts are equal, only the later row is marked '1' and the
                        ' earlier row keeps its dc.
                        cmdTxt = " UPDATE acctjy" & Strings.Left(jr.Ymd, 4)
                        cmdTxt = cmdTxt & " SET jy_dc = '1' "
                        cmdTxt = cmdTxt & " WHERE jy_auto =" & jyAuto & " "
                        cmdTxt = cmdTxt & " AND jy_jrauto = " & jr.Auto & " "
                        cmdTxt = cmdTxt & " AND jy_ymd ='" & EscapeSqlText(jr.Ymd) & "' "
                        cmdTxt = cmdTxt & " AND jy_chart ='" & EscapeSqlText(jr.Chart) & "' "
                        cmdTxt = cmdTxt & " AND jy_yuhyung ='" & EscapeSqlText(jr.Yuhyung) & "' "
                        cmdTxt = cmdTxt & " AND jy_jinchal = '" & EscapeSqlText(jr.Jinchal) & "' "
                        cmdTxt = cmdTxt & " AND jy_gu in ('1','2','3')"
                        cmdTxt = cmdTxt & " AND jy_hcode = '02' "
                        cmdTxt = cmdTxt & " AND jy_yscode = '" & EscapeSqlText(Trim(dr.Item("jy_yscode") & "")) & "' "
                        My_EXECUTE(myCon, cmdTxt, "")
                    End If
                End If

                ' The previous key, amount and auto move forward after every row, so each row is
                ' compared with the one just before it, whether or not that row was updated.
                PreYmdYscode = jyYmdYscode
                preIlto = jyIlto
                preAuto = jyAuto
            Next dr
        End If

        dt = Nothing
    End Sub


    ''' <summary>
    ''' Gives the highest jy_auto for the date and record, leaving out rows whose jy_dc is '1'.
    ''' IFNULL returns 0 when no row matches, so numbering then starts at 1.
    ''' </summary>
    Private Function getAcctMaxAuto(acctjyTbl As String, Ymd As String, jrAuto As Double) As Double
        Dim Sql As String = String.Format(" SELECT IFNULL(MAX(jy_auto), 0) AS jyauto FROM {0}
      WHERE jy_ymd = '{1}'
      AND jy_jrauto = {2} 
      AND jy_dc <> '1' ", acctjyTbl, EscapeSqlText(Ymd), jrAuto)
        Dim dt As DataTable = My_SELECT(myCon, Sql, "")
        ' The MAX aggregate always returns one row, so this branch only guards against an empty
        ' result from My_SELECT.
        If dt.Rows.Count = 0 Then
            getAcctMaxAuto = 0
        Else
            getAcctMaxAuto = dt.Rows(0)("jyauto")
        End If
    End Function

    ''' <summary>
    ''' Copies the record's food rows from tmptable into the yearly table and then marks repeats.
    ''' This selection filters on jrauto, chart and ymd but not on yuhyung or jinchal. The duplicate
    ''' check filters on all of them.
    ''' </summary>
    Private Sub FoodAdd(ByVal jr As jrRecord, ByVal tmptable As String)
        Dim Sql As String
        Dim dt As DataTable
        Dim Cmd As String
        Dim cJyTbl As String = "acctjy" & Strings.Left(jr.Ymd, 4)
        ' Example: if the current maximum is 12 and three food rows are found, they are written as
        ' 13, 14 and 15, because jyAuto is incremented before each insert.
        Dim jyAuto As Double = getAcctMaxAuto(cJyTbl, jr.Ymd, jr.Auto)

        Sql = " SELECT * FROM " & tmptable
        Sql = Sql & " WHERE jy_jrauto = " & jr.Auto & " "
        Sql = Sql & " And jy_chart = '" & EscapeSqlText(jr.Chart) & "' "
        Sql = Sql & " AND jy_ymd = '" & EscapeSqlText(jr.Ymd) & "' "
        Sql = Sql & " AND jy_gu in ('1','2','3')  "
        Sql = Sql & " AND jy_hcode = '02' "
        Sql = Sql & " AND jy_mcode like '9%' "
        dt = My_SELECT(myCon, Sql, "")

        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                jyAuto += 1
                ' The VALUES list has no column names, so its 33 values must follow the table's
                ' column order exactly. REPLACE overwrites any existing row that shares a primary
                ' or unique key with the new row.
                Cmd =  " REPLACE INTO " & cJyTbl & " VALUES ( "
                ' The new auto number replaces the temp row's own jy_auto. All other columns,
                ' including jy_dc, are copied as they are.
                Cmd = Cmd & " " & jyAuto & ", "
                Cmd = Cmd & dr.Item("jy_jrauto") & ", '"
                Cmd = Cmd & EscapeSqlText(Trim(dr.Item("jy_saup") & "")) & "', '"
                Cmd = Cmd & EscapeSqlText(Trim(dr.Item("jy_weibgu") & "")) & "', '"
                Cmd = Cmd & EscapeSqlText(Trim(dr.Item("jy_chart") & "")) & "', '"
                Cmd = Cmd & EscapeSqlText(Trim(dr.Item("jy_yuhyung") & "")) & "', "
                Cmd = Cmd & " '" & EscapeSqlText(Trim(dr.Item("jy_jinchal") & "")) & "', '"
                Cmd = Cmd & EscapeSqlText(Trim(dr.Item("jy_ymd") & "")) & "', "
                ' Numeric columns such as dup, danga, jumsu, ilto and kumak are joined without
                ' quotes, so they must hold numbers in the temp table.
                Cmd = Cmd & Trim(dr.Item("jy_dup") & "") & ", "
                Cmd = Cmd & " '" & EscapeSqlText(Trim(dr.Item("jy_yscode") & "")) & "', '"
                Cmd = Cmd & EscapeSqlText(Trim(dr.Item("jy_myung") & "")) & "', '"
                Cmd = Cmd & EscapeSqlText(Trim(dr.Item("jy_gu") & "")) & "', '"
                Cmd = Cmd & EscapeSqlText(Trim(dr.Item("jy_wecode") & "")) & "', '"
                Cmd = Cmd & EscapeSqlText(Trim(dr.Item("jy_hcode") & "")) & "',  "
                Cmd = Cmd & " '" & EscapeSqlText(Trim(dr.Item("jy_mcode") & "")) & "', "
                Cmd = Cmd & dr.Item("jy_danga") & ", "
                Cmd = Cmd & dr.Item("jy_jumsu") & ", "
                Cmd = Cmd & dr.Item("jy_ilto") & ", "
                Cmd = Cmd & " " & dr.Item("jy_haesu") & ", "
                Cmd = Cmd & dr.Item("jy_chongto") & ", "
                Cmd = Cmd & dr.Item("jy_htoyak") & ", '"
                ' Unlike the other text columns, yongbup is escaped but not trimmed, so its
                ' surrounding spaces are kept.
                Cmd = Cmd & EscapeSqlText(dr.Item("jy_yongbup") & "") & "', '"
                Cmd = Cmd & EscapeSqlText(Trim(dr.Item("jy_simya") & "")) & "', "
                Cmd = Cmd & dr.Item("jy_kumak") & ", '"
                Cmd = Cmd & EscapeSqlText(Trim(dr.Item("jy_gsChk") & "")) & "', "
                Cmd = Cmd & " '" & EscapeSqlText(Trim(dr.Item("jy_bCode") & "")) & "', '" & EscapeSqlText(Trim(dr.Item("jy_jCode") & "")) & "', "
                Cmd = Cmd & " '" & EscapeSqlText(Trim(dr.Item("jy_yakgu") & "")) & "', '" & EscapeSqlText(Trim(dr.Item("jy_amp") & "")) & "', '" & EscapeSqlText(Trim(dr.Item("jy_notJumsu") & "")) & "', '" & EscapeSqlText(Trim(dr.Item("jy_ysFormula") & "")) & "','" & EscapeSqlText(Trim(dr.Item("jy_etc14") & "")) & "', "
                Cmd = Cmd & " '" & EscapeSqlText(Trim(dr.Item("jy_dc") & "")) & "'  ) "
                My_EXECUTE(myCon, Cmd, "")
            Next dr
        End If
        dt = Nothing

        ' This runs after all inserts, so the rows just copied are included in the repeat marking.
        FoodDuplicateCheck(jr)
    End Sub

    ''' <summary>
    ''' Returns False without writing anything when ysAutoAddinfo finds no price entry for the code
    ''' on or before Ymd. Otherwise it writes one line and returns True.
    ''' </summary>
    Private Function ysCodeAutoAdd(Gubun As Integer, jrR As jrRecord, ysCode As String, ByRef jyR As jyRecord, TblNM As String) As Boolean
        jyRecordClear(jyR)

        ' The auto number and Etc14 come from tJyAutoSeek. The Ilto passed here is later
        ' overwritten with 1 by ysAutoAddinfo.
        jyR.Auto = tJyAutoSeek(jrR, ysCode, jyR.Ilto, jyR.Etc14, TblNM)
        jyR.jrAuto = jrR.Auto
        jyR.Weibgu = ""
        jyR.Saup = Trim(jrR.Saup)
        jyR.Weibgu = "1"
        jyR.Chart = Trim(jrR.Chart)
        jyR.Yuhyung = Trim(jrR.Yuhyung)
        jyR.Jinchal = Trim(jrR.Jinchal)
        jyR.Ymd = Trim(jrR.Ymd)
        jyR.Dup = 0
        jyR.ysCode = Trim(ysCode)

        ' Fills the names, category codes, price and quantities. This must run before the food
        ' test below, because that test reads hCode and mCode from it.
        If ysAutoAddinfo(jyR) = False Then
            Return False
        End If

        Dim Ilto As Double

        ' The food test matches FoodAdd's filter: hCode '02' and an mCode starting with '9'. It
        ' only applies when Gubun is 2.
        If Gubun = 2 And jyR.hCode = "02" And Strings.Left(jyR.mCode, 1) = "9" Then
            '음식은 건건이 한행에 저장
            tJyAutoSeek(jrR, ysCode, Ilto, jyR.Etc14, TblNM)
            ' Ilto goes through tJyAutoSeek again and is incremented by one, and a resulting zero
            ' becomes 1. Lines of other kinds keep the Ilto of 1 that ysAutoAddinfo set.
            Ilto = Ilto + 1

            If Ilto = 0 Then
                Ilto = 1
            End If
        Else
            Ilto = jyR.Ilto
        End If


        Dim cmdtxt As String

        cmdtxt = " REPLACE INTO " & TblNM & " VALUES ( "
        cmdtxt = cmdtxt & " " & jyR.Auto & ", "
        cmdtxt = cmdtxt & jyR.jrAuto & ", '"
        cmdtxt = cmdtxt & EscapeSqlText(jyR.Saup) & "', '"
        cmdtxt = cmdtxt & EscapeSqlText(jyR.Weibgu) & "', '"
        cmdtxt = cmdtxt & EscapeSqlText(jyR.Chart) & "', '" & EscapeSqlText(jyR.Yuhyung) & "', "
        cmdtxt = cmdtxt & "'" & EscapeSqlText(jyR.Jinchal) & "', '"
        cmdtxt = cmdtxt & EscapeSqlText(jyR.Ymd) & "', "
        cmdtxt = cmdtxt & jyR.Dup & ", "
        cmdtxt = cmdtxt & " '" & EscapeSqlText(jyR.ysCode) & "', '"
        cmdtxt = cmdtxt & EscapeSqlText(jyR.ysMyung) & "', '"
        cmdtxt = cmdtxt & EscapeSqlText(jyR.Gu) & "', '"
        cmdtxt = cmdtxt & EscapeSqlText(jyR.Wecode) & "', '"
        cmdtxt = cmdtxt & EscapeSqlText(jyR.hCode) & "', "
        cmdtxt = cmdtxt & "'" & EscapeSqlText(jyR.mCode) & "', "
        cmdtxt = cmdtxt & jyR.Danga & ", "
        cmdtxt = cmdtxt & jyR.Jumsu & ", "
        ' This statement writes the local Ilto, not jyR.Ilto, so jyR.Kumak was computed with the
        ' unit amount of 1.
        cmdtxt = cmdtxt & Ilto & ", "
        cmdtxt = cmdtxt & " " & jyR.Haesu & ", "
        cmdtxt = cmdtxt & jyR.Chongto & ", "
        cmdtxt = cmdtxt & jyR.hToyak & ", '"
        cmdtxt = cmdtxt & EscapeSqlText(jyR.Yongbup) & "', '"
        cmdtxt = cmdtxt & EscapeSqlText(jyR.Simya) & "', "
        cmdtxt = cmdtxt & jyR.Kumak & ", '"
        cmdtxt = cmdtxt & EscapeSqlText(jyR.gsChk) & "', '"
        cmdtxt = cmdtxt & EscapeSqlText(jyR.bCode) & "', '" & EscapeSqlText(jyR.jCode) & "', "
        ' The last column, jy_dc, is written empty, so a new line starts unmarked until
        ' FoodDuplicateCheck runs.
        cmdtxt = cmdtxt & " '" & EscapeSqlText(jyR.Yakgu) & "', '" & EscapeSqlText(jyR.Amp) & "', '" & EscapeSqlText(jyR.notJumsu) & "', '" & EscapeSqlText(jyR.ysFormula) & "','" & EscapeSqlText(jyR.Etc14) & "', '' ) "

        My_EXECUTE(myCon, cmdtxt, "")


        ysCodeAutoAdd = True
    End Function


    ''' <summary>
    ''' Looks up the fee code's most recent price entry on or before jyR.Ymd and fills jyR from it.
    ''' It returns False when no such entry exists.
    ''' </summary>
    Private Function ysAutoAddinfo(ByRef jyR As jyRecord) As Boolean
        Dim jkGu As String

        Dim Sql As String = " SELECT * FROM ys, jk "
        Sql = Sql & " WHERE ys_code = jk_code "
        Sql = Sql & " AND ys_code = '" & EscapeSqlText(jyR.ysCode) & "' "
        Sql = Sql & " AND jk_ymd <= '" & EscapeSqlText(jyR.Ymd) & "' "
        ' Sorting by date descending makes row 0 the latest entry that applies on Ymd.
        Sql = Sql & " ORDER BY jk_ymd DESC "

        Dim dt As DataTable = My_SELECT(myCon, Sql, "")

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Return False
        End If
        jyR.Ycode = Trim(dt.Rows(0)("jk_ycode") & "")
        jyR.ysMyung = GetStr(Trim(dt.Rows(0)("jk_kormyung") & ""), 0)
        jyR.Wecode = "*"
        ' ys_hmcode carries two codes. Example: "0291" gives hCode "02" and mCode "91", and this
        ' combination counts as food in the checks above.
        jyR.hCode = Strings.Left(Trim(dt.Rows(0)("ys_hmcode") & ""), 2)
        jyR.mCode = Mid(Trim(dt.Rows(0)("ys_hmcode") & ""), 3, 2)
        ' Yuhyung selects the price column and the category column. '06' uses jk_ildanga with
        ' jk_bogu, '07' uses jk_jbdanga with jk_jbgu, '08' uses jk_bodanga with jk_sjgu, and all
        ' other values use jk_bodanga with jk_bogu. A price that is not numeric leaves Danga at 0.
        Select Case Trim(jyR.Yuhyung)
            Case "06"
                jkGu = Trim(dt.Rows(0)("jk_bogu") & "")
                jyR.Danga = 0
                If IsNumeric(Trim(dt.Rows(0)("jk_ildanga") & "")) Then
                    jyR.Danga = CDec(Trim(dt.Rows(0)("jk_ildanga") & ""))
                End If
            Case "07" '입원만 수가중 조제 수가가 다 틀림
                jkGu = Trim(dt.Rows(0)("jk_jbgu") & "")
                jyR.Danga = 0
                If IsNumeric(Trim(dt.Rows(0)("jk_jbdanga") & "")) Then
                    jyR.Danga = CDec(Trim(dt.Rows(0)("jk_jbdanga") & ""))
                End If
            Case "08" '제1수령
                jkGu = Trim(dt.Rows(0)("jk_sjgu") & "")
                jyR.Danga = 0
                If IsNumeric(Trim(dt.Rows(0)("jk_bodanga") & "")) Then
                    jyR.Danga = CDec(Trim(dt.Rows(0)("jk_bodanga") & "")) '수가중 단순 보험수가
                End If
            Case Else
                jkGu = Trim(dt.Rows(0)("jk_bogu") & "")
                jyR.Danga = 0
                If IsNumeric(Trim(dt.Rows(0)("jk_bodanga") & "")) Then
                    jyR.Danga = CDec(Trim(dt.Rows(0)("jk_bodanga") & "")) '수가중 단순 보험수가
                End If
        End Select
        jyR.Gu = ""
        ' Remaps the fee category: 1→1, 3→2, 4→3, 5→5, 6→6. Any other value leaves Gu empty.
        Select Case Trim(jkGu)
            Case "1"
                jyR.Gu = "1"
            Case "3"
                jyR.Gu = "2"
            Case "4"
                jyR.Gu = "3"
            Case "5"
                jyR.Gu = "5"
            Case "6"
                jyR.Gu = "6"
        End Select

        jyR.Jumsu = jyR.Danga
        jyR.Ilto = 1
        jyR.Haesu = 1
        jyR.Chongto = 1
        jyR.hToyak = 1
        jyR.Yongbup = ""
        jyR.Simya = ""
        ' All quantities are set to 1, so Kumak equals Danga. Example: Danga 1500 gives Kumak
        ' 1500.
        jyR.Kumak = (jyR.Ilto * jyR.Chongto) * jyR.Danga
        jyR.gsChk = ""
        jyR.bCode = ""
        jyR.jCode = ""
        jyR.Yakgu = Trim(dt.Rows(0)("ys_yakgu") & "")
        jyR.Amp = Trim(dt.Rows(0)("ys_amp") & "")
        ' Any Amp other than "1" or "2", including an empty one, is stored as "0".
        If Trim(jyR.Amp) <> "1" And Trim(jyR.Amp) <> "2" Then
            jyR.Amp = "0"
        End If
        jyR.notJumsu = Trim(dt.Rows(0)("ys_etc4") & "")
        ' Only the fifth character of ys_etc3 is kept. For example, "12345" gives "5", and a
        ' shorter value gives an empty string.
        jyR.ysFormula = Mid(Trim(dt.Rows(0)("ys_etc3") & ""), 5, 1)


        dt = Nothing

        Return True
    End Function
#End Region

End Class
