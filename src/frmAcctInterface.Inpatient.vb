' Maps a database row into a blRecord and then completes it from the ich and bsh tables.
' blReadFromRs clears the record, copies the bl_ columns into it and leaves the admission fields
' blank. ibwonSeek fills those fields from the ich period that covers the record's date. It then
' calls ibwonJinchalSeek for the route value from bsh. Both queries go through My_SELECT on the
' shared myCon connection and pass every value through EscapeSqlValue before it is put in a quoted
' literal. jrRecordClear resets a separate jrRecord.
Imports MySql.Data.MySqlClient

Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread

Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Takes the record ByRef so the caller's own variable is reset. Every string becomes empty and
    ''' both numeric fields become 0.
    ''' </summary>
    Private Sub jrRecordClear(ByRef jrR As jrRecord)
        With jrR
            .Auto = 0 'AutoIncrement 변수
            .Saup = ""  '시설기호
            .Weibgu = ""  '위탁시설기호
            .Chart = ""  '등록번호
            .Yuhyung = ""  '유형
            .Jinchal = ""  '입소경로
            .Ymd = ""  '입소일자
            .Chojae = ""  '조제예정일
            .Yewe = ""  '예외사항
            .Time = ""  '조제예정시간
            .Gongsang = ""  '공상여부
            .Suname = ""  '수급자명
            .Jumin = ""  '주민번호
            .Sex = ""  '성별
            .Age = 0  '나이
            .Saupkiho = ""  '사업장기호
            .Jungno = ""  '정보공개번호
            .Piboname = ""  '피보험자명
            .Jongbl = ""  '인정대상 79
            .Kwamok = ""  '비급여란 와 동일 N1
            .Toyak = ""
        End With
    End Sub

    ''' <summary>
    ''' Resets every blRecord field before reuse. The four groups with the b_, l_, d_ and k_
    ''' prefixes have the same fifteen fields each and are cleared the same way.
    ''' </summary>
    Private Sub blRecordClear(ByRef blr As blRecord)
        With blr
            .Auto = 0

            .YH = ""    '날짜로 조회할때 사용
            .Saup = ""
            .Chart = ""
            .Ymd = ""
            .Bscode = ""
            .Suname = ""
            .Sex = ""
            .Nai = ""

            .b_Chk = ""  '급여구분(2820) 성인간병(여), 전담간병인(남)
            .b_Gubun = ""  '1A.1B.2.3.4A.4B.4C.4D.4E.5
            .b_Name = ""
            .b_bGubun = ""  '2000
            .b_bName = ""
            .b_inUser = ""
            .b_indate = ""
            .b_upUser = ""
            .b_upDate = ""
            .b_User = ""
            .b_Date = ""
            .b_Cancel = ""
            .b_caUser = ""
            .b_caDate = ""
            .b_Memo = ""

            .l_Chk = ""  '급여구분(2820) 성인간병(여), 전담간병인(남)
            .l_Gubun = ""  '1A.1B.2.3.4A.4B.4C.4D.4E.5
            .l_Name = ""
            .l_bGubun = ""  '2000
            .l_bName = ""
            .l_inUser = ""
            .l_indate = ""
            .l_upUser = ""
            .l_upDate = ""
            .l_User = ""
            .l_Date = ""
            .l_Cancel = ""
            .l_caUser = ""
            .l_caDate = ""
            .l_Memo = ""

            .d_Chk = ""  '급여구분(2820) 성인간병(여), 전담간병인(남)
            .d_Gubun = ""  '1A.1B.2.3.4A.4B.4C.4D.4E.5
            .d_Name = ""
            .d_bGubun = ""  '2000
            .d_bName = ""
            .d_inUser = ""
            .d_indate = ""
            .d_upUser = ""
            .d_upDate = ""
            .d_User = ""
            .d_Date = ""
            .d_Cancel = ""
            .d_caUser = ""
            .d_caDate = ""
            .d_Memo = ""

            .k_Chk = ""  '급여구분(2820) 성인간병(여), 전담간병인(남)
            .k_Gubun = ""  '1A.1B.2.3.4A.4B.4C.4D.4E.5
            .k_Name = ""
            .k_bGubun = ""  '2000
            .k_bName = ""
            .k_inUser = ""
            .k_indate = ""
            .k_upUser = ""
            .k_upDate = ""
            .k_User = ""
            .k_Date = ""
            .k_Cancel = ""
            .k_caUser = ""
            .k_caDate = ""
            .k_Memo = ""

            .Etc1 = ""
            .Etc2 = ""
            .Etc3 = ""
            .Etc4 = ""
            .Etc5 = ""
            .Etc6 = ""
            .Etc7 = ""
            .Etc8 = ""
            .Etc9 = ""
            .Etc10 = ""

            .Yuhyung = ""
            .Jinchal = ""
            .Ibymd = ""
            .Startymd = ""
            .Endymd = ""
            .Jongbl = ""
            .dKwamok = ""
            .Kwamok = ""
            .Npyn = ""
            ' yCheck alone starts as "0" and not as an empty string.
            .yCheck = "0"
        End With
    End Sub

    ''' <summary>
    ''' Builds a new blRecord from one row. Any column name that is missing from the row's table
    ''' makes DataRow.Item throw, so the query that feeds this must return every bl_ column used
    ''' here.
    ''' </summary>
    Private Function blReadFromRs(ByVal dR As DataRow) As blRecord
        Dim blR As New blRecord
        ' Clearing first keeps the fields not read from the row blank: Yuhyung, Jinchal, Ibymd,
        ' Startymd, Endymd, Jongbl, dKwamok, Kwamok and Npyn. ibwonSeek fills some of these later.
        Call blRecordClear(blR)
        With blR
            ' CDbl has no null guard, so a DBNull in bl_auto throws here.
            .Auto = CDbl(dR.Item("bl_auto"))
            ' Appending "" turns a DBNull into an empty string before Trim. A null column
            ' therefore reads as "" and does not raise an error.
            .YH = Trim(dR.Item("bl_yh") & "")
            .Saup = Trim(dR.Item("bl_saup") & "")
            .Chart = Trim(dR.Item("bl_chart") & "")
            .Ymd = Trim(dR.Item("bl_ymd") & "")
            .Bscode = Trim(dR.Item("bl_bscode") & "")
            .Suname = Trim(dR.Item("bl_suname") & "")
            .Sex = Trim(dR.Item("bl_sex") & "")
            .Nai = Trim(dR.Item("bl_nai") & "")

            .b_Chk = Trim(dR.Item("bl_b_chk") & "")
            .b_Gubun = Trim(dR.Item("bl_b_gubun") & "")
            .b_Name = Trim(dR.Item("bl_b_name") & "")
            .b_bGubun = Trim(dR.Item("bl_b_bgubun") & "")
            .b_bName = Trim(dR.Item("bl_b_bname") & "")
            .b_inUser = Trim(dR.Item("bl_b_inuser") & "")
            .b_indate = Trim(dR.Item("bl_b_indate") & "")
            .b_upUser = Trim(dR.Item("bl_b_upuser") & "")
            .b_upDate = Trim(dR.Item("bl_b_update") & "")
            .b_User = Trim(dR.Item("bl_b_user") & "")
            .b_Date = Trim(dR.Item("bl_b_date") & "")
            .b_Cancel = Trim(dR.Item("bl_b_cancel") & "")
            .b_caUser = Trim(dR.Item("bl_b_causer") & "")
            .b_caDate = Trim(dR.Item("bl_b_cadate") & "")
            .b_Memo = Trim(dR.Item("bl_b_memo") & "")

            .l_Chk = Trim(dR.Item("bl_l_chk") & "")
            .l_Gubun = Trim(dR.Item("bl_l_gubun") & "")
            .l_Name = Trim(dR.Item("bl_l_name") & "")
            .l_bGubun = Trim(dR.Item("bl_l_bgubun") & "")
            .l_bName = Trim(dR.Item("bl_l_bname") & "")
            .l_inUser = Trim(dR.Item("bl_l_inuser") & "")
            .l_indate = Trim(dR.Item("bl_l_indate") & "")
            .l_upUser = Trim(dR.Item("bl_l_upuser") & "")
            .l_upDate = Trim(dR.Item("bl_l_update") & "")
            .l_User = Trim(dR.Item("bl_l_user") & "")
            .l_Date = Trim(dR.Item("bl_l_date") & "")
            .l_Cancel = Trim(dR.Item("bl_l_cancel") & "")
            .l_caUser = Trim(dR.Item("bl_l_causer") & "")
            .l_caDate = Trim(dR.Item("bl_l_cadate") & "")
            .l_Memo = Trim(dR.Item("bl_l_memo") & "")

            .d_Chk = Trim(dR.Item("bl_d_chk") & "")
            .d_Gubun = Trim(dR.Item("bl_d_gubun") & "")
            .d_Name = Trim(dR.Item("bl_d_name") & "")
            .d_bGubun = Trim(dR.Item("bl_d_bgubun") & "")
            .d_bName = Trim(dR.Item("bl_d_bname") & "")
            .d_inUser = Trim(dR.Item("bl_d_inuser") & "")
            .d_indate = Trim(dR.Item("bl_d_indate") & "")
            .d_upUser = Trim(dR.Item("bl_d_upuser") & "")
            .d_upDate = Trim(dR.Item("bl_d_update") & "")
            .d_User = Trim(dR.Item("bl_d_user") & "")
            .d_Date = Trim(dR.Item("bl_d_date") & "")
            .d_Cancel = Trim(dR.Item("bl_d_cancel") & "")
            .d_caUser = Trim(dR.Item("bl_d_causer") & "")
            .d_caDate = Trim(dR.Item("bl_d_cadate") & "")
            .d_Memo = Trim(dR.Item("bl_d_memo") & "")

            .k_Chk = Trim(dR.Item("bl_k_chk") & "")
            .k_Gubun = Trim(dR.Item("bl_k_gubun") & "")
            .k_Name = Trim(dR.Item("bl_k_name") & "")
            .k_bGubun = Trim(dR.Item("bl_k_bgubun") & "")
            .k_bName = Trim(dR.Item("bl_k_bname") & "")
            .k_inUser = Trim(dR.Item("bl_k_inuser") & "")
            .k_indate = Trim(dR.Item("bl_k_indate") & "")
            .k_upUser = Trim(dR.Item("bl_k_upuser") & "")
            .k_upDate = Trim(dR.Item("bl_k_update") & "")
            .k_User = Trim(dR.Item("bl_k_user") & "")
            .k_Date = Trim(dR.Item("bl_k_date") & "")
            .k_Cancel = Trim(dR.Item("bl_k_cancel") & "")
            .k_caUser = Trim(dR.Item("bl_k_causer") & "")
            .k_caDate = Trim(dR.Item("bl_k_cadate") & "")
            .k_Memo = Trim(dR.Item("bl_k_memo") & "")

            ' This overwrites the "0" default from blRecordClear. A null bl_ycheck gives yCheck =
            ' "" and not "0".
            .yCheck = Trim(dR.Item("bl_ycheck") & "")

            .Etc1 = Trim(dR.Item("bl_etc1") & "")
            .Etc2 = Trim(dR.Item("bl_etc2") & "")
            .Etc3 = Trim(dR.Item("bl_etc3") & "")
            .Etc4 = Trim(dR.Item("bl_etc4") & "")
            .Etc5 = Trim(dR.Item("bl_etc5") & "")
            .Etc6 = Trim(dR.Item("bl_etc6") & "")
            .Etc7 = Trim(dR.Item("bl_etc7") & "")
            .Etc8 = Trim(dR.Item("bl_etc8") & "")
            .Etc9 = Trim(dR.Item("bl_etc9") & "")
            .Etc10 = Trim(dR.Item("bl_etc10") & "")

        End With

        blReadFromRs = blR
    End Function

    ''' <summary>
    ''' Returns True when an ich period matches, and also writes that period's values into blr. The
    ''' record is changed even when the route check below turns the result back to False. The value
    ''' "99" in sYuhyung or sJinchal turns that filter off.
    ''' </summary>
    Private Function ibwonSeek(ByRef blr As blRecord, ByVal sJinchal As String, ByVal sYuhyung As String) As Boolean
        ibwonSeek = False

        Dim sQuery As String = " SELECT * FROM ich "
        sQuery = sQuery & " WHERE ch_saup = '" & EscapeSqlValue(blr.Saup) & "' "
        sQuery = sQuery & " AND ch_chart = '" & EscapeSqlValue(blr.Chart) & "' "
        ' A period qualifies if it is open (empty end date) and started on or before Ymd, or if it
        ' is closed and Ymd lies inside it. For example, Ymd "20240315" matches a start of
        ' "20240101" with an empty end. These are string comparisons, so they order correctly only
        ' when all the dates share one fixed-width format.
        sQuery = sQuery & " AND (( ch_endymd = '' AND ch_startymd <= '" & EscapeSqlValue(blr.Ymd) & "' ) "
        sQuery = sQuery & " OR ( ch_endymd <> '' AND ch_startymd <= '" & EscapeSqlValue(blr.Ymd) & "' AND ch_endymd >= '" & EscapeSqlValue(blr.Ymd) & "' )) "
        If Trim(sYuhyung) <> "99" Then
            sQuery = sQuery & " AND ch_yuhyung = '" & EscapeSqlValue(sYuhyung) & "' "
        End If

        ' This is a string comparison, so it keeps rows whose ch_jabo sorts before "1", such as
        ' "0".
        sQuery = sQuery & " AND ch_jabo < '1' "
        '주보호자 조건 없으면1 있으면 0

        sQuery = sQuery & " ORDER BY ch_startymd DESC "
        Dim mRs As DataTable = My_SELECT(myCon, sQuery, "")
        If mRs.Rows.Count = 0 Then
            Exit Function
        End If
        ibwonSeek = True

        ' Because of ORDER BY ch_startymd DESC, row 0 is the matching period with the latest
        ' start. Jongbl is taken from ch_etc2.
        blr.Yuhyung = Trim(mRs.Rows(0).Item("ch_yuhyung") & "")
        blr.Ibymd = Trim(mRs.Rows(0).Item("ch_ibymd") & "")
        blr.Startymd = Trim(mRs.Rows(0).Item("ch_startymd") & "")
        blr.Endymd = Trim(mRs.Rows(0).Item("ch_endymd") & "")
        blr.Jongbl = Trim(mRs.Rows(0).Item("ch_etc2") & "")
        blr.Kwamok = Trim(mRs.Rows(0).Item("ch_kwamok") & "")

        ' Uses the admission date just read from ich, so this call must come after Ibymd is set.
        blr.Jinchal = ibwonJinchalSeek(blr.Chart, blr.Ibymd, blr.Ymd)

        '11월청구부터 자립지원 본인부담제외 
        If Trim(blr.Yuhyung) = "05" And Trim(blr.Kwamok) = "03" And Trim(blr.dKwamok) = "03" Then
            ' Neither this function nor blReadFromRs sets dKwamok. Unless the caller assigns it
            ' beforehand, it keeps its cleared value of "" and Npyn is not set to "Y". Nothing
            ' here ever resets Npyn to another value.
            blr.Npyn = "Y"
        End If

        ' The route filter runs only after all the fields above are written, so a mismatch returns
        ' False but leaves blr filled.
        If Trim(sJinchal) <> "99" Then
            If Trim(blr.Jinchal) <> Trim(sJinchal) Then
                ibwonSeek = False
            End If
        End If

        mRs = Nothing
    End Function


    ''' <summary>
    ''' Returns bsh_jinchal from the latest bsh row for this chart and admission date that is dated
    ''' on or before Ymd. It returns "" when no row matches. Unlike ibwonSeek, this query does not
    ''' filter on the facility code.
    ''' </summary>
    Private Function ibwonJinchalSeek(ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String) As String
        ibwonJinchalSeek = ""

        Dim sQuery As String = ""
        sQuery = " SELECT bsh_jinchal FROM bsh "
        sQuery = sQuery & " WHERE bsh_chart = '" & EscapeSqlValue(Chart) & "' "
        sQuery = sQuery & " AND bsh_ibymd = '" & EscapeSqlValue(Ibymd) & "' "
        sQuery = sQuery & " AND bsh_ymd <= '" & EscapeSqlValue(Ymd) & "' "
        sQuery = sQuery & " ORDER BY bsh_ymd DESC "
        Dim mRs As DataTable = My_SELECT(myCon, sQuery, "")
        If mRs.Rows.Count = 0 Then
            Exit Function
        End If

        ibwonJinchalSeek = Trim(mRs.Rows(0).Item("bsh_jinchal") & "")

        mRs = Nothing
    End Function

    ''' <summary>
    ''' Appending "" turns Nothing into an empty string. MySqlHelper.EscapeString then escapes quote
    ''' and backslash characters so the value can sit inside a single-quoted SQL literal.
    ''' </summary>
    Private Function EscapeSqlValue(ByVal sValue As String) As String
        EscapeSqlValue = MySqlHelper.EscapeString(sValue & "")
    End Function

End Class
