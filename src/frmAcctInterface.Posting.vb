' Turns billing records into double-entry voucher lines for an accounting database and sets a Y
' flag on the source rows as posted. Posting rules come from the MySQL account table. Its rows are
' keyed by business unit, category, field, in/outpatient code and patient type. SetupCheck decides
' whether a type has rules of its own or falls back to type "04". For each record, MaxSeqSeek
' supplies one voucher number, and each matching template row becomes a line inserted into
' autodocu_simple over the SQL Server connection, with remarks assembled by the RemarkMake
' helpers. MySqlText and MsSqlText escape text for the two databases.
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports GrapeCity.Spreadsheet.Data
Imports DevComponents.DotNetBar
Imports System.Drawing.Color
Imports pelnodexModCommon
Imports MySql.Data.MySqlClient
Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Posts one record under category 1, field 1. Each matching template row becomes a line
    ''' carrying the full Kumak amount. All lines share one InSq taken before the loop, so they form
    ''' a single voucher dated biR.Ymd. Nothing is inserted when no template row matches.
    ''' </summary>
    Private Sub biRSend(ByVal biR As modAcctInterface.BigupRecord)
        Dim Acct As modAcctInterface.AcctRecord = New modAcctInterface.AcctRecord

        ' Dashes are stripped from the unit's business number, so the company and division lookups
        ' both use the same digits-only key.
        Dim tCoCd As String = CoCdSearch(Replace(WKSREC(biR.Saup).SaupNo, "-", ""))
        Dim tDivCd As String = DivCdSearch(Replace(WKSREC(biR.Saup).SaupNo, "-", ""))
        ' Weibgu "1" gives the inpatient label and any other value the outpatient label; the label
        ' starts the Docu text.
        Dim tWeib As String = IIf(biR.Weibgu = "1", "입원", "외래")
        Dim TYuh As String

        Dim Query As String
        Dim dt As DataTable
        Dim dr As DataRow
        Dim mSeq As Double

        ' A type with no template rows of its own uses the type "04" rules. For example, Yuh "07"
        ' with no category 1 rows for this unit and in/outpatient code queries with "04". The
        ' department lookup still receives the original Yuh.
        If SetupCheck(biR.Saup, "1", "1", biR.Weibgu, biR.Yuh) = True Then
            TYuh = biR.Yuh
        Else
            TYuh = "04"
        End If


        Query = " SELECT * FROM account "
        Query = Query & " WHERE ac_saup = '" & MySqlText(biR.Saup) & "' "
        Query = Query & " AND ac_gubun = '1' "
        Query = Query & " AND ac_field = '1' "
        Query = Query & " AND ac_weibgu = '" & MySqlText(biR.Weibgu) & "' "
        Query = Query & " AND ac_yuhyung = '" & MySqlText(TYuh) & "' "
        Query = Query & " AND ac_dc <> '1' "
        ' Ordering by ac_num keeps the lines in template order, since each line's LnSq is its
        ' ac_num.
        Query = Query & " ORDER BY ac_num "

        dt = modCommon.My_SELECT(myCon, Query, "")

        If dt.Rows.Count > 0 Then
            ' Taken once per record, so every line of this voucher gets the same InSq. The next
            ' record asks again and gets a higher number once these lines are stored.
            mSeq = MaxSeqSeek(tCoCd, biR.Ymd)

            For Each dr In dt.Rows
                ' Lets the form process pending window messages between inserts.
                Application.DoEvents()

                ' The same record object is reused for every row, so clearing it stops codes or
                ' remarks from the previous line carrying over.
                acRecordClear(Acct)
                Acct.cocd = tCoCd
                Acct.Indt = biR.Ymd
                Acct.InSq = mSeq
                Acct.LnSq = dr("ac_num")
                Acct.divCd = tDivCd

                Acct.drcr = Trim(dr("ac_drcr") & "")
                Acct.Acctcd = Trim(dr("ac_code") & "")
                Acct.Amount = biR.Kumak
                Acct.CtAm = biR.Kumak
                ' A template without a partner code books against the patient, using the chart
                ' number as the code and the patient name as the name. A fixed partner code gets
                ' an empty name.
                If Trim(dr("ac_trcode") & "") = "" Then
                    Acct.TrCd = biR.Chart
                    Acct.TrNm = biR.Suname
                Else
                    Acct.TrCd = Trim(dr("ac_trcode") & "")
                    Acct.TrNm = ""
                End If

                ' Fixed text in ac_comment5 starts the remark. Codes in ac_comment1 to 4 then
                ' append record fields in that order, and a blank code appends nothing.
                If Trim(dr("ac_comment5") & "") <> "" Then Acct.Remark1 = Trim(dr("ac_comment5") & "")
                biRemarkMake(Trim(dr("ac_comment1") & ""), Acct.Remark1, biR)
                biRemarkMake(Trim(dr("ac_comment2") & ""), Acct.Remark1, biR)
                biRemarkMake(Trim(dr("ac_comment3") & ""), Acct.Remark1, biR)
                biRemarkMake(Trim(dr("ac_comment4") & ""), Acct.Remark1, biR)

                Acct.Remark2 = ""

                KitaCodeSearch(tCoCd, Acct.Acctcd, Acct.Ccode, Acct.Dcode, Acct.PCode, Acct.Lcode, Acct.mCode)
                Acct.Docu = tWeib & " 비급여(발생일 기준)"

                ' A template department of "A" resolves the department from the type settings. Any
                ' other value, blank included, takes the department stored on the record.
                Acct.Dept = IIf(Trim(dr("ac_dept") & "") = "A", YuhyungDeptSearch(biR.Saup, 2, "", biR.Weibgu, biR.Yuh, Acct.drcr, Acct.LnSq), biR.Dept)
                Acct.LogicCd = "1"
                AccountInsert(Acct)

            Next

        End If

        dt = Nothing

    End Sub

    ''' <summary>
    ''' Splits one claim record into its amount components. Each non-zero component is posted
    ''' through giRSendSub under its own field code, so one record can yield up to six vouchers.
    ''' </summary>
    Private Sub giRSend(ByVal giR As modAcctInterface.GiRecord)
        Dim tField As String = ""
        Dim tAmt As Double, mRemark As String = ""

        Dim tCoCd As String = CoCdSearch(Replace(WKSREC(giR.Saup).SaupNo, "-", ""))
        Dim tDivCd As String = DivCdSearch(Replace(WKSREC(giR.Saup).SaupNo, "-", ""))
        Dim tWeib As String = IIf(giR.Weibgu = "1", "입원", "외래")
        ' The Hanbang marker is set only when the unit's kSetup11 is Y; in Docu it is placed
        ' before the component name.
        Dim tHanbang As String = IIf(WKSREC(giR.Saup).kSetup11 = "Y", "한방", "")
        Dim tYuhm As String
        ' Type "05" uses a fixed label; any other type looks its label up by code.
        If giR.Yuh = "05" Then
            tYuhm = "보호"
        Else
            tYuhm = YuhyungMyungSearch(giR.Yuh)
        End If

        ' Step 5 has no case. The field 5 amount comes from step 4 when Gongsang is H, and the
        ' guard at the end skips step 5 so it does not post step 4's values a second time.
        For i As Integer = 1 To 7
            Select Case i
                Case 1
                    If giR.Bon <> 0 Then
                        tField = "1"
                        ' The patient share is posted net of support and the over-cap amount,
                        ' which have their own steps. For example, Bon 100000, Jiwon 20000 and
                        ' Daebul 10000 post 70000 under field 1. The non-zero test is on Bon, so a
                        ' net of zero or below is still posted.
                        tAmt = giR.Bon - giR.Jiwon - giR.Daebul
                        mRemark = "본인부담"
                    Else
                        Continue For
                    End If

                Case 2
                    If giR.Chung <> 0 Then
                        tField = "2"
                        tAmt = giR.Chung
                        mRemark = "청구"
                    Else
                        Continue For
                    End If

                Case 3
                    If giR.Jangkikum <> 0 Then
                        tField = "3"
                        tAmt = giR.Jangkikum
                        mRemark = "장애인"
                    Else
                        Continue For
                    End If

                Case 4
                    If giR.Jiwon <> 0 Then
                        ' Gongsang H sends the support amount to field 5 instead of 4, with its
                        ' own remark, so it uses field 5 template rows.
                        If giR.Gongsang = "H" Then
                            tField = "5"
                            tAmt = giR.Jiwon
                            mRemark = "지원금(희귀)"
                        Else
                            tField = "4"
                            tAmt = giR.Jiwon
                            mRemark = "지원금"
                        End If
                    Else
                        Continue For
                    End If

                Case 6
                    If giR.Daebul <> 0 Then
                        tField = "6"
                        tAmt = giR.Daebul
                        mRemark = "상한초과금"
                    Else
                        Continue For
                    End If

                Case 7
                    If giR.bChung <> 0 Then
                        tField = "7"
                        tAmt = giR.bChung
                        mRemark = "보훈청구액"
                    Else
                        Continue For
                    End If

            End Select

            If i <> 5 Then giRSendSub(giR, tCoCd, tDivCd, tField, tWeib, tYuhm, tHanbang, tAmt, mRemark)
        Next

    End Sub

    ''' <summary>
    ''' Posts one component amount of a claim record as a voucher under category 3 and the given
    ''' field. The voucher is dated the first of the claim month, for example Cym yyyymm gives in_dt
    ''' yyyymm01. Lines come in ac_drcr order, while LnSq still comes from ac_num.
    ''' </summary>
    Private Sub giRSendSub(ByVal tgiR As modAcctInterface.GiRecord, ByVal cocd As String, ByVal divCd As String, ByVal Field As String, ByVal Weib As String, ByVal YuhM As String, ByVal Hanbang As String, ByVal Amt As Double, ByVal Doc As String)
        Dim Acct As modAcctInterface.AcctRecord = New modAcctInterface.AcctRecord
        Dim TYuh As String
        Dim Query As String
        Dim dt As DataTable
        Dim dr As DataRow
        Dim mSeq As Double

        ' Same fallback as biRSend: a type without category 3 rows for this field uses the type
        ' "04" templates.
        If SetupCheck(tgiR.Saup, "3", Field, tgiR.Weibgu, tgiR.Yuh) = True Then
            TYuh = tgiR.Yuh
        Else
            TYuh = "04"
        End If

        Query = " SELECT * FROM account "
        Query = Query & " WHERE ac_saup = '" & MySqlText(tgiR.Saup) & "' "
        Query = Query & " AND ac_gubun = '3' "
        Query = Query & " AND ac_field = '" & MySqlText(Field) & "' "
        Query = Query & " AND ac_weibgu = '" & MySqlText(tgiR.Weibgu) & "' "
        Query = Query & " AND ac_yuhyung = '" & MySqlText(TYuh) & "' "
        Query = Query & " AND ac_dc <> '1' "
        Query = Query & " ORDER BY ac_drcr "

        dt = modCommon.My_SELECT(myCon, Query, "")

        If dt.Rows.Count > 0 Then
            mSeq = MaxSeqSeek(cocd, tgiR.Cym & "01")

            For Each dr In dt.Rows
                Application.DoEvents()

                acRecordClear(Acct)
                Acct.cocd = cocd
                Acct.Indt = tgiR.Cym & "01"
                Acct.InSq = mSeq
                Acct.LnSq = dr("ac_num")
                Acct.divCd = divCd

                Acct.drcr = Trim(dr("ac_drcr") & "")
                Acct.Acctcd = Trim(dr("ac_code") & "")
                Acct.Amount = Amt
                Acct.CtAm = Amt
                ' Types 07 and 08 always book against the partner code stored in jh_etc2 for the
                ' record's Saupkiho, whatever the template says. Other types follow the same
                ' template-or-patient rule as biRSend.
                If tgiR.Yuh = "07" Or tgiR.Yuh = "08" Then
                    Acct.TrCd = AcctSaupkihoSearch(tgiR.Saupkiho)
                    Acct.TrNm = ""
                Else
                    If Trim(dr("ac_trcode") & "") = "" Then
                        Acct.TrCd = tgiR.Chart
                        Acct.TrNm = tgiR.Suname
                    Else
                        Acct.TrCd = Trim(dr("ac_trcode") & "")
                        Acct.TrNm = ""
                    End If

                End If

                If Trim(dr("ac_comment5") & "") <> "" Then Acct.Remark1 = Trim(dr("ac_comment5") & "")
                giRemarkMake(Trim(dr("ac_comment1") & ""), Acct.Remark1, tgiR)
                giRemarkMake(Trim(dr("ac_comment2") & ""), Acct.Remark1, tgiR)
                giRemarkMake(Trim(dr("ac_comment3") & ""), Acct.Remark1, tgiR)
                giRemarkMake(Trim(dr("ac_comment4") & ""), Acct.Remark1, tgiR)

                Acct.Remark2 = ""

                KitaCodeSearch(cocd, Acct.Acctcd, Acct.Ccode, Acct.Dcode, Acct.PCode, Acct.Lcode, Acct.mCode)
                ' Docu reads: in/outpatient label, then in parentheses the type label, a dash, the
                ' optional Hanbang marker and the component name, then the 14th character of the
                ' source table name followed by 차. For example, labels X, Y and Z give "X(Y-Z)
                ' n차".
                Acct.Docu = Weib & "(" & YuhM & "-" & Hanbang & Doc & ") " & Mid(tgiR.Tbl, 14, 1) & "차"

                ' A non-"A" department comes from the template itself, not from the record as in
                ' biRSend. When that value is blank, or the lookup finds nothing, the claim-month
                ' department from ChungguDept is used.
                Acct.Dept = IIf(Trim(dr("ac_dept") & "") = "A", YuhyungDeptSearch(tgiR.Saup, 2, Field, tgiR.Weibgu, tgiR.Yuh, Acct.drcr, Acct.LnSq), Trim(dr("ac_dept") & ""))
                If Acct.Dept = "" Then Acct.Dept = ChungguDept(cocd, tgiR.Cym)
                Acct.LogicCd = "1"
                AccountInsert(Acct)

            Next

        End If

        dt = Nothing

    End Sub

    ''' <summary>
    ''' Returns True when at least one active template row (ac_dc not 1) exists for the exact
    ''' combination. Callers use it only to choose between the record's type and "04".
    ''' </summary>
    Private Function SetupCheck(ByVal Saup As String, ByVal Gubun As String, ByVal Field As String, ByVal Weibgu As String, ByVal Yuh As String) As Boolean
        Dim Query As String = " SELECT * FROM account "
        Query = Query & " WHERE ac_saup = '" & MySqlText(Saup) & "' "
        Query = Query & " AND ac_gubun = '" & MySqlText(Gubun) & "' "
        Query = Query & " AND ac_field = '" & MySqlText(Field) & "' "
        Query = Query & " AND ac_weibgu = '" & MySqlText(Weibgu) & "' "
        Query = Query & " AND ac_yuhyung = '" & MySqlText(Yuh) & "' "
        Query = Query & " AND ac_dc <> '1' "
        Query = Query & " ORDER BY ac_drcr "

        Dim dt As DataTable = modCommon.My_SELECT(myCon, Query, "")
        If dt.Rows.Count > 0 Then
            SetupCheck = True
        Else
            SetupCheck = False
        End If

    End Function

    ''' <summary>
    ''' Returns ab_dept from the first active acctbase row for the unit, in/outpatient code and
    ''' type, or an empty string when none exists.
    ''' </summary>
    Private Function YuhyungDeptSearch(ByVal Saup As String, ByVal Gubun As String, ByVal Field As String, ByVal Weibgu As String, ByVal Yuh As String, ByVal drcr As String, ByVal Num As Integer) As String
        Dim Query As String = " SELECT * FROM acctbase "
        Query = Query & " WHERE ab_saup = '" & MySqlText(Saup) & "' "
        Query = Query & " AND ab_weibgu = '" & MySqlText(Weibgu) & "' "
        Query = Query & " AND ab_yuhyung = '" & MySqlText(Yuh) & "' "
        Query = Query & " AND ab_dc <> '1' "

        Dim dt As DataTable = modCommon.My_SELECT(myCon, Query, "")
        If dt.Rows.Count > 0 Then
            YuhyungDeptSearch = Trim(dt.Rows(0)("ab_dept") & "")
        Else
            YuhyungDeptSearch = ""
        End If
        dt = Nothing

    End Function

    ''' <summary>
    ''' Returns jh_etc2 for the matching Saupkiho. With no match the function returns Nothing, which
    ''' MsSqlText later turns into an empty string.
    ''' </summary>
    Private Function AcctSaupkihoSearch(ByVal Saupkiho As String) As String
        Dim Query As String = " SELECT * FROM jh "
        Query = Query & " WHERE jh_saupkiho = '" & MySqlText(Saupkiho) & "' "

        Dim dt As DataTable = modCommon.My_SELECT(myCon, Query, "")
        If dt.Rows.Count > 0 Then
            AcctSaupkihoSearch = Trim(dt.Rows(0)("jh_etc2") & "")
        End If
        dt = Nothing

    End Function

    ''' <summary>
    ''' Finds an open department (to_dt null or empty) whose name is the claim month written
    ''' yyyy.mm; for example, Ym yyyymm becomes yyyy.mm. The lowest dept_cd wins when several match,
    ''' and no match returns Nothing.
    ''' </summary>
    Private Function ChungguDept(ByVal cocd As String, ByVal Ym As String) As String
        Dim Query As String = " SELECT * FROM za_dept_daikin "
        Query = Query & " WHERE co_cd = '" & MsSqlText(cocd) & "' "
        Query = Query & " AND dept_nm = '" & MsSqlText(Microsoft.VisualBasic.Left(Ym, 4) & "." & Mid(Ym, 5, 2)) & "' "
        Query = Query & " AND ISNULL(to_dt,'') = '' "
        Query = Query & " ORDER BY dept_cd "

        Dim dt As DataTable = modCommon.MSSQL_SELECT(msCon, Query, "")
        If dt.Rows.Count > 0 Then
            ChungguDept = Trim(dt.Rows(0)("dept_cd") & "")
        End If

        dt = Nothing
    End Function

    ''' <summary>
    ''' Returns one more than the highest in_sq already stored for the company and date, so the
    ''' first voucher of a day gets 1. For example, stored 1 to 3 gives 4. ISNULL makes the
    ''' aggregate give 0 on an empty day.
    ''' </summary>
    Private Function MaxSeqSeek(ByVal cocd As String, ByVal Indt As String) As Double
        Dim Query As String = " SELECT ISNULL(MAX(in_sq), 0) as maxSeq FROM autodocu_simple "
        Query = Query & " WHERE co_cd = '" & MsSqlText(cocd) & "' "
        Query = Query & " AND in_dt = '" & MsSqlText(Indt) & "' "

        Dim dt As DataTable = modCommon.MSSQL_SELECT(msCon, Query, "")
        If dt.Rows.Count > 0 Then
            MaxSeqSeek = dt.Rows(0)("maxseq") + 1
        Else
            MaxSeqSeek = 1
        End If

        dt = Nothing
    End Function

    ''' <summary>
    ''' Appends a field of a SnRecord to the remark by code: 1 chart, 2 name, 3 Fymd, 4 Lymd. A
    ''' space separates items, except before Lymd, where a dash makes a range such as "Fymd-Lymd".
    ''' Nothing is put before the first item. Any other code, including blank (Val gives 0), changes
    ''' nothing.
    ''' </summary>
    Private Sub snRemarkMake(ByVal Comment As String, ByRef Remark As String, ByVal tsnR As modAcctInterface.SnRecord)
        Select Case Val(Comment)
            Case 1
                If Trim(Remark) <> "" Then Remark = Remark & Space(1)
                Remark = Remark & tsnR.Chart

            Case 2
                If Trim(Remark) <> "" Then Remark = Remark & Space(1)
                Remark = Remark & tsnR.Suname

            Case 3
                If Trim(Remark) <> "" Then Remark = Remark & Space(1)
                Remark = Remark & tsnR.Fymd

            Case 4
                If Trim(Remark) <> "" Then Remark = Remark & "-"
                Remark = Remark & tsnR.Lymd

        End Select

    End Sub

    Private Sub biRemarkMake(ByVal Comment As String, ByRef Remark As String, ByVal tbiR As modAcctInterface.BigupRecord)
        ' The separator is added before the select, and only for codes 1 to 4. Unlike the other
        ' remark builders, every item is space-separated, including the fourth.
        If Trim(Remark) <> "" And Val(Comment) >= 1 And Val(Comment) <= 4 Then Remark = Remark & Space(1)
        Select Case Val(Comment)
            Case 1
                Remark = Remark & tbiR.Chart

            Case 2
                Remark = Remark & tbiR.Jinchal

            Case 3
                Remark = Remark & tbiR.Ymd

            Case 4
                Remark = Remark & tbiR.Myung

        End Select

    End Sub

    ''' <summary>
    ''' Uses the same codes 1 to 4 as snRemarkMake, with the claim and end dates, plus code 5, which
    ''' appends a label for the patient type. Under code 5, a type not listed still gets the
    ''' separating space but no text.
    ''' </summary>
    Private Sub giRemarkMake(ByVal Comment As String, ByRef Remark As String, ByVal tgiR As modAcctInterface.GiRecord)
        Select Case Val(Comment)
            Case 1
                If Trim(Remark) <> "" Then Remark = Remark & Space(1)
                Remark = Remark & tgiR.Chart

            Case 2
                If Trim(Remark) <> "" Then Remark = Remark & Space(1)
                Remark = Remark & tgiR.Suname

            Case 3
                If Trim(Remark) <> "" Then Remark = Remark & Space(1)
                Remark = Remark & tgiR.Chymd

            Case 4
                If Trim(Remark) <> "" Then Remark = Remark & "-"
                Remark = Remark & tgiR.Teymd

            Case 5
                If Trim(Remark) <> "" Then Remark = Remark & Space(1)
                Select Case tgiR.Yuh
                    Case "04" '보험(산정특례 제외)
                        ' A ChungYuhyung of L, in either case, switches to the long-term care form
                        ' of the label.
                        If UCase(tgiR.ChungYuhyung) = "L" Then
                            Remark = Remark & "장기요양(보험)"
                        Else
                            Remark = Remark & "보험"
                        End If

                    Case "05" '보호(산정특례 제외)
                        If UCase(tgiR.ChungYuhyung) = "L" Then
                            Remark = Remark & "장기요양(보호)"
                        Else
                            Remark = Remark & "보호"
                        End If

                    Case "06" '일반
                        Remark = Remark & "일반"

                    Case "07" '자보
                        Remark = Remark & "자보"
                    Case "08" '산재
                        Remark = Remark & "산재"
                    Case "09"
                        Remark = Remark & "보험100"
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Flags the source row as posted by its auto key, in the yearly table named from the first
    ''' four characters of SnYmd.
    ''' </summary>
    Private Sub snUpdate(ByVal tsnR As modAcctInterface.SnRecord)
        Dim Query As String = " UPDATE sn" & Microsoft.VisualBasic.Left(tsnR.SnYmd, 4)
        Query = Query & " SET sn_etc12 = 'Y' "
        Query = Query & " WHERE sn_auto = " & tsnR.Auto & " "
        modCommon.My_EXECUTE(myCon, Query, "")

    End Sub

    Private Sub bigupUpdate(ByVal tbiR As modAcctInterface.BigupRecord)
        Dim Query As String
        ' The target database comes from the unit chosen in the combo box, not from the record.
        Dim tsaup As String = CType(cmbsaup_bigup.SelectedValue, String)
        Dim DbPrefix As String
        Dim ysTbl As String = ""
        Dim jkTbl As String = ""

        SaupDBNameSearch(tsaup, ysTbl, jkTbl, DbPrefix)
        ' Records with Gaesan G are in the yearly acctjy table. Others are in the monthly jy table
        ' of the unit's own database, named DbPrefix plus the unit code.
        If tbiR.Gaesan = "G" Then
            Query = " UPDATE acctjy" & Microsoft.VisualBasic.Left(tbiR.Ymd, 4)
        Else
            Query = " UPDATE " & DbPrefix & tsaup & ".jy" & Microsoft.VisualBasic.Left(tbiR.Ymd, 6)
        End If
        Query = Query & " SET jy_etc14 = 'Y' "
        Query = Query & " WHERE jy_auto = " & tbiR.Auto & " "
        Query = Query & " AND jy_ymd = '" & MySqlText(tbiR.Ymd) & "' "
        Query = Query & " AND jy_chart = '" & MySqlText(tbiR.Chart) & "' "
        Query = Query & " AND jy_yscode = '" & MySqlText(tbiR.Code) & "' "
        ' Line numbers restart with each visit, so the visit's type and route keep a second visit of
        ' the chart on that day (e.g. on a type change) from being flagged too.
        Query = Query & " AND jy_yuhyung = @p0 AND jy_jinchal = @p1 "

        ' Yuh and Jinchal are passed with the query text for the @p0 and @p1 placeholders.
        modCommon.Execute(myCon, Query, "", tbiR.Yuh, tbiR.Jinchal)

    End Sub

    ''' <summary>
    ''' Flags the claim row as posted in the table named by Tbl, matching it on every key column the
    ''' record carries.
    ''' </summary>
    Private Sub giUpdate(ByVal tgiR As modAcctInterface.GiRecord)
        Dim Query As String = " UPDATE " & tgiR.Tbl
        Query = Query & " SET gi_etc12 = 'Y' "
        Query = Query & " WHERE gi_week = '" & MySqlText(tgiR.Week) & "' "
        Query = Query & " AND gi_section = '" & MySqlText(tgiR.Section) & "' "
        Query = Query & " AND gi_saup = '" & MySqlText(tgiR.Saup) & "' "
        Query = Query & " AND gi_weibgu = '" & MySqlText(tgiR.Weibgu) & "' "
        Query = Query & " AND gi_chart = '" & MySqlText(tgiR.Chart) & "' "
        Query = Query & " AND gi_yuhyung = '" & MySqlText(tgiR.Yuh) & "' "
        Query = Query & " AND gi_ackgubun = '" & MySqlText(tgiR.Ackgubun) & "' "
        Query = Query & " AND gi_inymd = '" & MySqlText(tgiR.Inymd) & "' "
        Query = Query & " AND gi_dup = '" & MySqlText(tgiR.Dup) & "' "

        modCommon.My_EXECUTE(myCon, Query, "")
    End Sub

    ''' <summary>
    ''' Writes one voucher line to SQL Server. Numeric fields are appended unquoted, and every text
    ''' field passes through MsSqlText. Remark1 goes to rmk_dc, Dept to ct_dept, PCode to pjt_cd,
    ''' Docu to isu_doc, and Lcode and mCode to user1_ty and user2_ty.
    ''' </summary>
    Private Sub AccountInsert(ByVal tacR As modAcctInterface.AcctRecord)
        Dim Query As String = " INSERT INTO autodocu_simple (co_cd, in_dt, in_sq, ln_sq, div_cd, drcr_fg, acct_cd, acct_am, rmk_dc, "
        Query = Query & " rmk_dck, ccode_ty, ct_dept, dcode_ty, pjt_cd, ct_am, isu_doc, tr_nm, tr_cd, user1_ty, user2_ty, "
        Query = Query & " logic_cd )  VALUES ( "
        Query = Query & " '" & MsSqlText(tacR.cocd) & "', '" & MsSqlText(tacR.Indt) & "', " & tacR.InSq & ",  " & tacR.LnSq & ", '" & MsSqlText(tacR.divCd) & "', "
        Query = Query & " '" & MsSqlText(tacR.drcr) & "', '" & MsSqlText(tacR.Acctcd) & "', " & tacR.Amount & ", '" & MsSqlText(tacR.Remark1) & "', '" & MsSqlText(tacR.Remark2) & "', '" & MsSqlText(tacR.Ccode) & "', "
        Query = Query & " '" & MsSqlText(tacR.Dept) & "', '" & MsSqlText(tacR.Dcode) & "', '" & MsSqlText(tacR.PCode) & "', " & tacR.CtAm & ", '" & MsSqlText(tacR.Docu) & "','" & MsSqlText(tacR.TrNm) & "', "
        Query = Query & " '" & MsSqlText(tacR.TrCd) & "', '" & MsSqlText(tacR.Lcode) & "', '" & MsSqlText(tacR.mCode) & "', '" & MsSqlText(tacR.LogicCd) & "' ) "
        modCommon.MSSQL_EXECUTE(msCon, Query, "")

    End Sub

    ''' <summary>
    ''' Doubles single quotes for SQL Server string literals, so a'b becomes a''b. Appending ""
    ''' first turns Nothing into an empty string.
    ''' </summary>
    Private Function MsSqlText(ByVal Value As String) As String
        Return Replace(Value & "", "'", "''")
    End Function

    ''' <summary>
    ''' Appending "" turns Nothing into an empty string before MySqlHelper.EscapeString escapes the
    ''' text for MySQL literals.
    ''' </summary>
    Private Function MySqlText(ByVal Value As String) As String
        Return MySqlHelper.EscapeString(Value & "")
    End Function

End Class
