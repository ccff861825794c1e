' Builds a grid listing of billed items per patient visit over a chosen date range, month by
' month, with a green daily subtotal row after each day's items. BigupList drives the flow: it
' clears the grid and rebuilds a temp table named with COMNAME, then for each month reads visits
' from that month's jr table. It runs the inpatient and auto-add steps on each visit, then reads
' the visit's items from the matching jy table joined to the code table. JyDisplay writes one row
' per item and adds its amount to a running day total, which SumDisplay prints when the date
' changes. SunameSearch and SaupkihoMyungSearch return one name looked up by code.
Imports pelnodexModCommon.modCommon
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Appends one row and writes a label in column 1, plus up to nine amounts at the given
    ''' columns; a column left at 0 is skipped. The caller must pass Row equal to the sheet's row
    ''' count before the call, since the row is added at the end but written at Row. With the
    ''' "#,###" format a zero amount shows as an empty cell.
    ''' </summary>
    Private Sub SumDisplay(sprObj As Object, Ment As String, Row As Integer, Optional Col1 As Integer = 0, Optional Value1 As Double = 0, Optional Col2 As Integer = 0, Optional Value2 As Double = 0, Optional Col3 As Integer = 0, Optional Value3 As Double = 0, _
                           Optional Col4 As Integer = 0, Optional Value4 As Double = 0, Optional Col5 As Integer = 0, Optional Value5 As Double = 0, Optional Col6 As Integer = 0, Optional Value6 As Double = 0, _
                           Optional Col7 As Integer = 0, Optional Value7 As Double = 0, Optional Col8 As Integer = 0, Optional Value8 As Double = 0, Optional Col9 As Integer = 0, Optional Value9 As Double = 0)
        With sprObj.Sheets(0)
            .RowCount += 1
            .Cells(Row, 1).Value = Ment
            If Col1 > 0 Then .Cells(Row, Col1).Value = Format(Val(Value1), "#,###")
            If Col2 > 0 Then .Cells(Row, Col2).Value = Format(Val(Value2), "#,###")
            If Col3 > 0 Then .Cells(Row, Col3).Value = Format(Val(Value3), "#,###")
            If Col4 > 0 Then .Cells(Row, Col4).Value = Format(Val(Value4), "#,###")
            If Col5 > 0 Then .Cells(Row, Col5).Value = Format(Val(Value5), "#,###")
            If Col6 > 0 Then .Cells(Row, Col6).Value = Format(Val(Value6), "#,###")
            If Col7 > 0 Then .Cells(Row, Col7).Value = Format(Val(Value7), "#,###")
            If Col8 > 0 Then .Cells(Row, Col8).Value = Format(Val(Value8), "#,###")
            If Col9 > 0 Then .Cells(Row, Col9).Value = Format(Val(Value9), "#,###")
            ' The row is made 10% taller than its content needs and shaded light green across
            ' every column, so subtotal rows stand out from item rows.
            .Rows(Row).Height = .GetPreferredRowHeight(Row) * 1.1
            .Cells(Row, 0, Row, .ColumnCount - 1).BackColor = Color.FromArgb(209, 250, 209)
        End With
    End Sub

    ''' <summary>
    ''' Fills sprBigup for the selected business unit and date range. TopRow and InKumak carry the
    ''' next grid row and the current day's running total from visit to visit, and are shared with
    ''' JyDisplay and SumDisplay through ByRef.
    ''' </summary>
    Private Sub BigupList()
        Dim SQL As String
        Dim DbPrefix As String = "", ysTbl As String = "", Saup As String, bKey As String = "", FromYmd As String, ToYmd As String
        Dim StartMonth As Double, ThisMonth As Double
        Dim RS, RS2 As DataTable
        Dim TempDBTbl As String
        '----------------------------------
        Dim Bscode As String = ""
        '
        Dim jrR As jrRecord
        '-------------------------
        Dim jyR As jyRecord

        Dim aYmd As String, bYmd As String, LastKey As String = "", ItYuhyung As String = ""
        Dim ItJinchal As String = "", ItGaehyungYmd As String = "", ItChkYmd As String = "", ItJabo As String = ""
        Dim aKey As String = "", TopRow As Integer, InKumak As Double
        '--
        Saup = cmbsaup_bigup.SelectedValue
        Call SetupRead(Saup)
        Call SaupDBNameSearch(Saup, ysTbl, "", DbPrefix)
        ' When the unit's kSetup11 is "Y", the item query reads ys_notjumsu in place of ys_etc4
        ' but keeps the alias ys_etc4, so later reads see the same column name either way.
        Dim isNotJumsu As Boolean = UCase(WKSREC(Saup).kSetup11) = "Y"
        ' The dates alone, without a time of day, as 8-digit yyyymmdd that sorts and compares as
        ' text.
        aYmd = Format(dtpSYmd_bigup.Value, "yyyyMMdd")
        bYmd = Format(dtpEYmd_bigup.Value, "yyyyMMdd")
        '
        StartMonth = Strings.Left(aYmd, 6)
        FromYmd = aYmd
        ToYmd = bYmd
        '
        With sprBigup.Sheets(0)
            ' The sheet is cleared and its row count set to zero, so every run starts from row 0
            ' and earlier results never mix in.
            If .RowCount > 0 Then
                .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
            End If
            .RowCount = 0
        End With
        ' Any leftover temp table from an earlier run is dropped first, so the recreated table
        ' starts empty.
        TempDBTbl = "acctjy" & COMNAME
        If TableExist(myCon, "", "test", TempDBTbl) Then
            SQL = " DROP TABLE test." & TempDBTbl & ""
            Call My_EXECUTE(myCon, SQL, "test")
        End If
        '
        Call TempTblJyCreate("test." & TempDBTbl, True)
        '
        For ThisMonth = StartMonth To Strings.Left(bYmd, 6)
            ' ThisMonth steps by 1 through yyyymm numbers. A range that crosses a year passes
            ' values ending 13 to 99 and then 00, and these are skipped here. For example, from
            ' month 11 to month 02 of the next year, only months 11, 12, 01 and 02 are read.
            If Val(Strings.Right(ThisMonth, 2)) < 1 Or Val(Strings.Right(ThisMonth, 2)) > 12 Then Continue For
            ' The yearly acctjy table is created when missing, before any visit of that year is
            ' processed.
            If Not TableExist(myCon, "", WSREC.DBDir, "acctjy" & Strings.Left(ThisMonth, 4)) Then
                Call TempTblJyCreate("acctjy" & Strings.Left(ThisMonth, 4), False)
            End If


            ' With a single-month range, FromYmd and ToYmd keep the chosen start and end days.
            ' Otherwise the first month runs from the start day to day 31, each middle month runs
            ' from 01 to 31, and the last month runs from 01 to the end day. Day 31 is used for
            ' every month; the dates compare as text, so this still covers shorter months.
            If StartMonth <> Strings.Left(bYmd, 6) Then
                FromYmd = If(ThisMonth = StartMonth, aYmd, ThisMonth & "01")
                ToYmd = ThisMonth & "31"
                '
                If ThisMonth = Strings.Left(bYmd, 6) Then
                    FromYmd = Strings.Left(bYmd, 6) & "01"
                    ToYmd = bYmd
                End If
            End If
            '-------------------------
            aKey = ""
            ' Visits and items live in one table per month, and both table names come from
            ' FromYmd.
            SQL = " SELECT * FROM " & DbPrefix & Saup & ".jr" & Strings.Left(FromYmd, 6)
            SQL = SQL & " WHERE jr_ymd >= '" & FromYmd & "' "
            SQL = SQL & " AND jr_ymd <= '" & ToYmd & "' "
            ' With chkAll unchecked, only the chart typed in txtChart is read; with it checked,
            ' every chart is read.
            If chkAll.CheckState = CheckState.Unchecked Then
                SQL = SQL & " AND jr_chart = '" & MySqlHelper.EscapeString(txtChart.Text) & "' "
            End If
            SQL = SQL & " AND jr_dc <> '1' "
            SQL = SQL & " ORDER BY jr_ymd, jr_chart "
            RS = My_SELECT(myCon, SQL)
            '------------------------

            If RS.Rows.Count > 0 Then
                ' Each month continues below the last row that holds data, so the months follow
                ' one another in a single list.
                TopRow = sprBigup.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                Bar.Maximum = RS.Rows.Count
                Bar.Value = 0
                InKumak = 0
                '----------------------------------------
                For Each R As DataRow In RS.Rows
                    Application.DoEvents()

                    jrR = jrReadFromRs(R)
                    '------------------ 원장에서 -> 원내소득자집계표
                    If Trim(jrR.Weibgu) = "1" Then
                        Call Itread(jrR.Chart, jrR.Yuhyung, jrR.Ymd, ItJinchal, ItYuhyung, Bscode, ItChkYmd, ItGaehyungYmd, ItJabo)
                        ' This is a text comparison, so an empty ItJabo also passes.
                        If Trim(ItJabo) < "1" Then
                            If UCase(Setup202) = "Y" And Trim(jrR.Ymd) >= Trim(Setup203) Then Call eatToTmp(jrR)
                            If UCase(Setup208) = "Y" And Trim(jrR.Ymd) >= Trim(Setup209) And jrR.Jinchal = ItJinchal Then
                                ' The auto-add is skipped when the visit falls on ItChkYmd and
                                ' ItGaehyungYmd is set.
                                If Not (Trim(jrR.Ymd) = Trim(ItChkYmd) And Trim(ItGaehyungYmd) <> "") Then
                                    Call bigupIbwonAutoAdd(jrR, Bscode)
                                End If
                            End If
                        End If
                    End If
                    '------------------
                    Call JyAutoaddsearch(jrR, aKey, bKey, LastKey, TopRow, InKumak, ysTbl)
                    ' A non-empty LastKey that differs replaces the previous key, so the next item
                    ' is compared against it.
                    If LastKey <> aKey And LastKey <> "" Then
                        aKey = LastKey
                    End If
                    '--
                    SQL = " SELECT a.*, b.ys_hmcode, b.ys_acctdept, b.ys_acctmyung, " &
                        " b.ys_yakgu, b.ys_amp, " & If(isNotJumsu, "b.ys_notjumsu AS ys_etc4", "b.ys_etc4") & ", Mid(b.ys_etc3, 5, 1) as formula  "
                    SQL = SQL & " FROM " & DbPrefix & Saup & ".jy" & Strings.Left(FromYmd, 6) & " a, " & ysTbl & " b "
                    SQL = SQL & " WHERE a.jy_yscode = b.ys_code "
                    ' Items are tied to their visit through the visit's jr_auto number, as well as
                    ' by unit, date and chart.
                    SQL = SQL & " And a.jy_jrauto = " & R("jr_auto") & " "
                    SQL = SQL & " And a.jy_saup = '" & MySqlHelper.EscapeString(jrR.Saup) & "' "
                    SQL = SQL & " AND a.jy_ymd = '" & MySqlHelper.EscapeString(jrR.Ymd) & "' "
                    SQL = SQL & " AND a.jy_chart = '" & MySqlHelper.EscapeString(jrR.Chart) & "' "
                    SQL = SQL & " AND a.jy_gu in (1,2,3) "
                    ' Items whose code starts with 03 or 04, whose ys_yakgu is above 2 and whose
                    ' jy_wecode is empty are left out of the list.
                    SQL = SQL & " AND NOT(Left(b.ys_hmcode,2) in ('03','04') AND b.ys_yakgu > 2 AND a.jy_wecode = '') "
                    ' With chkNotSend_bigup checked, items already marked jy_etc14 = 'Y' are left
                    ' out. With it unchecked they stay in and JyDisplay shades them gray.
                    If chkNotSend_bigup.CheckState = CheckState.Checked Then
                        SQL = SQL & " AND a.jy_etc14 <> 'Y' "
                    End If
                    SQL = SQL & " AND a.jy_dc <> '1' "
                    RS2 = My_SELECT(myCon, SQL)
                    '--------------------------

                    If RS2.Rows.Count > 0 Then
                        For Each r2 As DataRow In RS2.Rows
                            Application.DoEvents()
                            jyR = jyReadFromRs(r2)
                            bKey = jyR.Ymd & jyR.Chart
                            ' The first 8 characters of a key are the yyyymmdd date. When that
                            ' date changes, the previous day's total is written, and the item then
                            ' goes on the next row. For example, with items of 10,000 and 5,000 on
                            ' one day, a row reading 15,000 is inserted before the next day's
                            ' first item.
                            If aKey <> "" And Strings.Left(aKey, 8) <> Strings.Left(bKey, 8) Then
                                Call SumDisplay(sprBigup, "일 계", TopRow, 9, InKumak)
                                TopRow += 1 : InKumak = 0
                                Call JyDisplay(jyR, aKey, bKey, TopRow, InKumak)
                            Else
                                Call JyDisplay(jyR, aKey, bKey, TopRow, InKumak)
                            End If
                            ' The key of the item just shown becomes the one the next item is
                            ' compared with. JyDisplay fills the date and patient columns only
                            ' when the two keys differ.
                            aKey = bKey
                            bKey = ""
                            TopRow += 1
                        Next r2
                    End If
                    RS2 = Nothing

                    Bar.Value += 1
                Next
                '----------------------------------------
                If TopRow > 0 And InKumak > 0 Then
                    Call SumDisplay(sprBigup, "일 계", TopRow, 9, InKumak)
                End If
            End If
            '--
            RS = Nothing
        Next

    End Sub
    ''' <summary>
    ''' Adds one item row at Row and adds the item's amount to Kumak, which is the caller's running
    ''' day total. Columns 12 to 20 hold the raw record values alongside the formatted display
    ''' columns.
    ''' </summary>
    Private Sub JyDisplay(jyR As jyRecord, aKey As String, bKey As String, Row As Integer, ByRef Kumak As Double, Optional Gaesan As String = "")
        Dim SName As String = SunameSearch(jyR.Chart)
        With sprBigup.Sheets(0)
            .RowCount += 1
            If jyR.AcctDept <> "" Then
                ' Column 0 is ticked only when the item has an account department.
                .Cells(Row, 0).Value = True
            End If
            If aKey <> bKey Then
                .Cells(Row, 1).Value = Dtrim(jyR.Ymd)
                .Cells(Row, 2).Value = jyR.Chart
                .Cells(Row, 3).Value = SName : .Cells(Row, 4).Value = jyR.Jinchal
                .Cells(Row, 5).Value = IIf(jyR.Weibgu = "1", "입원", "외래")
            End If
            ' The visit type, item code and item name are written on every row, even when the date
            ' and patient columns are left blank.
            .Cells(Row, 6).Value = YuhyungMyungSearch(jyR.Yuhyung)
            .Cells(Row, 7).Value = jyR.ysCode
            .Cells(Row, 8).Value = jyR.ysMyung
            '
            Call KumakGaesan(jyR)
            .Cells(Row, 9).Value = Format(Val(jyR.Kumak), "#,###")
            Kumak += jyR.Kumak
            .Cells(Row, 10).Value = jyR.AcctDept
            .Cells(Row, 11).Value = jyR.AcctMyung
            .Cells(Row, 12).Value = jyR.Auto
            .Cells(Row, 13).Value = jyR.Saup
            .Cells(Row, 14).Value = jyR.Ymd
            .Cells(Row, 15).Value = jyR.Chart
            .Cells(Row, 16).Value = SName
            .Cells(Row, 17).Value = jyR.Weibgu
            .Cells(Row, 18).Value = jyR.Yuhyung
            .Cells(Row, 19).Value = jyR.Jinchal
            .Cells(Row, 20).Value = Gaesan
            ' Already-marked items are shaded gray only when they are listed rather than filtered
            ' out. Items with DC "2" have their code, name and amount cells shown in red.
            If chkNotSend_bigup.CheckState = CheckState.Unchecked And jyR.Etc14 = "Y" Then
                .Cells(Row, 0, Row, .ColumnCount - 1).BackColor = Color.FromArgb(192, 192, 192)
            End If
            If jyR.DC = "2" Then
                .Cells(Row, 7, Row, 9).BackColor = Color.Red
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns the trimmed wj_suname of the first row matching the chart, or an empty string when
    ''' no row matches.
    ''' </summary>
    Private Function SunameSearch(Chart As String) As String
        Dim RtnStr As String = ""
        Dim SQL As String
        SQL = " SELECT wj_suname  FROM wj "
        SQL = SQL & " WHERE wj_chart = '" & MySqlHelper.EscapeString(Chart) & "' "
        Dim RS As DataTable = My_SELECT(myCon, SQL)
        If RS.Rows.Count > 0 Then
            RtnStr = Trim(RS.Rows(0).Item("wj_suname") & "")
        End If
        RS = Nothing
        '--
        SunameSearch = RtnStr
    End Function
    ''' <summary>
    ''' Looks up br codes that start with 09 and whose remaining characters equal Kiho, then returns
    ''' the trimmed br_myung of the first match, or an empty string when none matches.
    ''' </summary>
    Private Function SaupkihoMyungSearch(Kiho As String) As String
        Dim RtnStr As String = ""
        Dim RS As DataTable, SQL As String
        '----------------------------------
        '--
        SQL = " SELECT * FROM br "
        SQL = SQL & " WHERE Left(br_code, 2) = '09' "
        SQL = SQL & " AND mid(br_code, 3) = '" & MySqlHelper.EscapeString(Kiho) & "' "
        RS = My_SELECT(myCon, SQL)

        If RS.Rows.Count > 0 Then
            RtnStr = Trim(RS.Rows(0).Item("br_myung") & "")
        End If
        RS = Nothing
        '--
        SaupkihoMyungSearch = RtnStr
    End Function
End Class
