' Builds the meal-allowance charge rows that the accounting interface form stages in a per-company
' temporary table. foodToTmp is the entry point: it adds the base charge through ysCodeAutoAdd,
' then handles qualifying records in one of two ways. Records dated from 20151001 get fixed
' Z-codes chosen by the sikdaeCheck functions. Older records are rewritten by foodGasanCheck into
' a surcharge row, which is then written with REPLACE INTO. The Fsf switch values, KSetup10,
' sLocal and CityYn decide which items and amounts apply, while jyReadFromRs, jyRecordClear,
' tJyAutoSeek and JongblGasan map rows, look up staged rows and apply date-effective percentage
' rates.
Option Strict Off
Option Explicit On
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Spreadsheet
Imports GrapeCity.Spreadsheet.Data
Imports GrapeCity.Win.Spread.InputMan
Imports FarPoint.Win
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon

Partial Public Class frmAcctInterface
    Inherits OfficeForm
    ''' <summary>
    ''' Looks up a staged row by the record's jrauto, date and chart plus the given code, and reads
    ''' only the first match. On a match, the ByRef Ilto and Etc14 receive its values and jy_auto is
    ''' returned. With no match all three come back as 0, 0 and an empty string, so a return of 0
    ''' means the code is not staged.
    ''' </summary>
    Private Function tJyAutoSeek(ByVal jrR As jrRecord, ByVal ysCode As String, ByRef Ilto As Double, _
                               ByRef Etc14 As String, ByVal TmpTbl As String) As Double
        Dim iQry As String, iRs As DataTable
        Dim jyAuto As Double

        iQry = " SELECT jy_auto, jy_ilto, jy_etc14 FROM " & TmpTbl
        iQry = iQry + " WHERE jy_jrauto = " & jrR.Auto & " "
        ' Each text value has an empty string appended before escaping, so a Nothing field becomes
        ' an empty literal instead of failing.
        iQry = iQry + " AND jy_ymd = '" & MySqlHelper.EscapeString(jrR.Ymd & "") & "' "
        iQry = iQry + " AND jy_chart = '" & MySqlHelper.EscapeString(jrR.Chart & "") & "' "
        iQry = iQry + " AND jy_yscode  = '" & MySqlHelper.EscapeString(ysCode & "") & "' "

        iRs = modCommon.My_SELECT(myCon, iQry, "")
        If iRs.Rows.Count > 0 Then
            jyAuto = iRs.Rows(0).Item("jy_auto")
            Ilto = iRs.Rows(0).Item("jy_ilto")
            Etc14 = Trim(iRs.Rows(0).Item("jy_etc14") & "")
        Else
            jyAuto = 0
            Ilto = 0
            Etc14 = ""
        End If
        iRs = Nothing
        Return jyAuto
    End Function
    ''' <summary>
    ''' Returns False only when the first ysCodeAutoAdd call fails; the later ysCodeAutoAdd calls
    ''' have their results ignored and the function returns True. bSelect is passed through to
    ''' foodGasanCheck, and onChiryo set to True suppresses the mCode 92 item.
    ''' </summary>
    Private Function foodToTmp(ByVal blr As blRecord, ByVal Fsf As swRecord, ByVal ysCode As String, ByVal jrR As jrRecord, _
                              Optional ByVal bSelect As String = "", Optional ByVal onChiryo As Boolean = False _
                              ) As Boolean
        '       bSelect : 선택메뉴 추가지급(Modal일때 넘어온 것)
        Dim jyR As New jyRecord
        Dim jyTmpTable As String
        Dim cmdtxt As String
        Dim esc As Func(Of String, String) = Function(s As String) MySqlHelper.EscapeString(s & "")

        ' The staging table name is the test schema plus the company name, so each company writes
        ' to its own table.
        jyTmpTable = "test.acctjy" + modCommon.COMNAME

        '       급식보조사업학교 답안지(TXT) : 요양사 > 증(감) 있음
        '       ----------------------------------------------------------------------------------------------------
        If ysCodeAutoAdd(2, jrR, ysCode, jyR, jyTmpTable) = False Then
            ' When the base code cannot be added, nothing further is staged for this record.
            Return False
        End If

        '****   요양사 식대 지급 (07/07/04)
        '       한예총(97) 은 업무지원비 제외
        '       현재(08/07부터) 식대,조리사지급은 바우처대상사업, 요양사지급은 사고구분 끝번호가 짝수일 경우만 일단 지원
        If Trim(jyR.Yuhyung) <> "05" And Trim(jyR.hCode) = "02" And Microsoft.VisualBasic.Left(jyR.mCode, 1) = "9" And _
            Trim(jyR.Ymd) >= "20060601" And Trim(jyR.mCode) <> "95" Then
            '       바우처대상사업(처음사용 20060101~, 유류표,가족요양제외) 조리사. 영양사에게 04 식대 지급, 급식단가 증가
            If Trim(jrR.Ymd) >= "20151001" Then
                ' Dates are yyyymmdd strings, so the text comparisons above order them correctly.
                ' The outer test also excludes mCode 95, the code foodGasanCheck stamps on the
                ' rows it builds.
                Select Case Trim(jyR.mCode)
                    Case "91"
                        ' Cleared first so that after the check ysCode holds either the check's
                        ' own code or nothing, never the base code passed in.
                        ysCode = ""
                        If sikdaeCheckYongyang(jrR, Fsf, ysCode) Then
                            Call ysCodeAutoAdd(2, jrR, ysCode, jyR, jyTmpTable)
                        End If
                        ysCode = ""
                        If sikdaeCheckJori(jrR, Fsf, ysCode) Then
                            Call ysCodeAutoAdd(2, jrR, ysCode, jyR, jyTmpTable)
                        End If
                    Case "92"
                        ' The mCode 92 item needs three things: onChiryo False, blr.yCheck of 1
                        ' and Fsf.Sw11 of 1.
                        If onChiryo = False Then
                            If Trim(blr.yCheck) = "1" Then
                                ysCode = ""
                                If sikdaeCheckChiryo(jrR, Fsf, ysCode) Then
                                    Call ysCodeAutoAdd(2, jrR, ysCode, jyR, jyTmpTable)
                                End If
                            End If
                        End If
                End Select
            Else
                '       가감산정관련
                '       지원처별 반환금여부 확인
                If foodGasanCheck(jyR, Fsf, bSelect) = True Then
                    ' By this point foodGasanCheck has already turned jyR into the surcharge row
                    ' (Auto 0, mCode 95, Danga from the summed switch amounts). It is written only
                    ' when at least one item applied.
                    cmdtxt = " REPLACE INTO " & jyTmpTable & " VALUES ( "
                    ' The 33 values are positional and end with an empty last column, so they must
                    ' match the staging table's column order. Text goes through esc, while numbers
                    ' are concatenated as they stand.
                    cmdtxt = cmdtxt & " " & jyR.Auto & ", " & jyR.jrAuto & ", '" & esc(jyR.Saup) & "', '" & esc(jyR.Weibgu) & "', '" & esc(jyR.Chart) & "', '" & esc(jyR.Yuhyung) & "', '" & esc(jyR.Jinchal) & "', '" & esc(jyR.Ymd) & "', " & jyR.Dup & ", "
                    cmdtxt = cmdtxt & " '" & esc(jyR.ysCode) & "', '" & esc(jyR.ysMyung) & "', '" & esc(jyR.Gu) & "', '" & esc(jyR.Wecode) & "', '" & esc(jyR.hCode) & "', '" & esc(jyR.mCode) & "', " & jyR.Danga & ", " & jyR.Jumsu & ", " & jyR.Ilto & ", "
                    cmdtxt = cmdtxt & " " & jyR.Haesu & ", " & jyR.Chongto & ", " & jyR.hToyak & ", '" & esc(jyR.Yongbup) & "', '" & esc(jyR.Simya) & "', " & jyR.Kumak & ", '" & esc(jyR.gsChk) & "', '" & esc(jyR.bCode) & "', '" & esc(jyR.jCode) & "', "
                    cmdtxt = cmdtxt & " '" & esc(jyR.Yakgu) & "', '" & esc(jyR.Amp) & "', '" & esc(jyR.notJumsu) & "', '" & esc(jyR.ysFormula) & "', '" & esc(jyR.Etc14) & "', '" & "" & "' ) "
                    modCommon.My_EXECUTE(myCon, cmdtxt, "")
                End If

            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' VB evaluates And before Or, so the test reads (Sw1 &gt;= 2 with KSetup10 M) or (Sw1 &gt;= 1
    ''' otherwise): with Sw1 = 1 the item applies only when KSetup10 is not M. On success ysCode
    ''' becomes Z0010; otherwise ysCode is untouched and False is returned.
    ''' </summary>
    Private Function sikdaeCheckYongyang(ByVal jrR As jrRecord, ByVal Fsf As swRecord, ByRef ysCode As String) As Boolean
        sikdaeCheckYongyang = False

        If Fsf.Sw1 >= 2 And UCase(KSetup10) = "M" Or _
           Fsf.Sw1 >= 1 And UCase(KSetup10) <> "M" Then
            ysCode = "Z0010" : sikdaeCheckYongyang = True
        End If
    End Function
    ''' <summary>
    ''' Same threshold rule as sikdaeCheckYongyang, but it tests Sw4 and is keyed on sLocal instead
    ''' of KSetup10, yielding Z0011.
    ''' </summary>
    Private Function sikdaeCheckJori(ByVal jrR As jrRecord, ByVal Fsf As swRecord, ByRef ysCode As String) As Boolean
        sikdaeCheckJori = False

        If Fsf.Sw4 >= 2 And UCase(sLocal) = "M" Or _
           Fsf.Sw4 >= 1 And UCase(sLocal) <> "M" Then
            ysCode = "Z0011" : sikdaeCheckJori = True
        End If
    End Function
    ''' <summary>
    ''' Succeeds only when Sw11 trims to 1, yielding Z0020; no region setting is consulted.
    ''' </summary>
    Private Function sikdaeCheckChiryo(ByVal jrR As jrRecord, ByVal Fsf As swRecord, ByRef ysCode As String) As Boolean
        sikdaeCheckChiryo = False

        If Trim(Fsf.Sw11) = "1" Then
            ysCode = "Z0020" : sikdaeCheckChiryo = True
        End If
    End Function
    ''' <summary>
    ''' Marks each applicable food item by setting a digit at a fixed position of jyR.Ycode and adds
    ''' that item's amount into jyJong. The record is then rewritten in place as a surcharge row
    ''' whether or not anything matched, and the return value says whether any item did. Records of
    ''' Yuhyung 05, or dated before 20060101, match nothing but are still rewritten with a zero
    ''' amount.
    ''' </summary>
    Private Function foodGasanCheck(ByRef jyR As jyRecord, ByVal Fsf As swRecord, Optional ByVal bSelect As String = "") As Boolean
        Dim bFound As Boolean, jyJong As Double
        bFound = False : jyJong = 0
        '       바우처사업 한예총,장기요양기관 제외(05) (처음사용 20060101~, 유류표,가족요양제외)
        If Trim(jyR.Yuhyung) <> "05" And Trim(jyR.Ymd) >= "20060101" Then
            '       바우처사업 영양사2~4등급,조리사2등급,선택메뉴
            Select Case Trim(jyR.mCode)
                Case "91" '종일요양
                    '       조리사 1등급,영양사 1등급(서울+500,타지역+0),선택메뉴(현재사용여부확인필요),직영(None)
                    If UCase(KSetup10) = "M" Then
                        '       영양사는 지자체
                        If Fsf.Sw1 >= 2 Then
                            ' Left 1 plus Mid from 3 replaces the second character, so Ycode 00000
                            ' becomes 01000. Later items use the third, fourth and fifth
                            ' characters the same way. If Ycode is shorter than the position, the
                            ' digit lands at the end of the shorter code instead.
                            bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 1) & "1" & Mid(jyR.Ycode, 3) : jyJong = jyJong + Fsf.Sw200
                            jyR.ysMyung = jyR.ysMyung + ",영양사"
                        End If
                        If Fsf.Sw4 >= 2 Then
                            bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 2) & "1" & Mid(jyR.Ycode, 4) : jyJong = jyJong + Fsf.Sw201
                            jyR.ysMyung = jyR.ysMyung + ",조리사"
                        End If
                    Else
                        '       영양사는 시군구
                        If Fsf.Sw1 >= 1 Then
                            ' Outside KSetup10 M a value of 1 already qualifies, so Sw1 = 1 sets
                            ' the second character here but not in the M branch above.
                            bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 1) & "1" & Mid(jyR.Ycode, 3) : jyJong = jyJong + Fsf.Sw200
                            jyR.ysMyung = jyR.ysMyung + ",영양사"
                        End If
                        If Fsf.Sw4 >= 1 Then
                            bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 2) & "1" & Mid(jyR.Ycode, 4) : jyJong = jyJong + Fsf.Sw201
                            jyR.ysMyung = jyR.ysMyung + ",조리사"
                        End If
                    End If
                    ' The selection-menu item needs Sw1 of at least 1, plus either Sw7 of 1 or a
                    ' caller-passed bSelect of 1, so a modal choice can enable it without the
                    ' switch.
                    If Fsf.Sw1 >= 1 And (Trim(Fsf.Sw7) = 1 Or Trim(bSelect) = "1") Then
                        bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 3) & "1" & Mid(jyR.Ycode, 5) : jyJong = jyJong + Fsf.Sw202
                        jyR.ysMyung = jyR.ysMyung + ",선택메뉴"
                    End If
                    ' The direct-operation item is allowed unless KSetup10 is M with Sw1 below 1,
                    ' and Sw9 must also be 1.
                    If Not (UCase(KSetup10) = "M" And Fsf.Sw1 < 1) And Trim(Fsf.Sw9) = "1" Then
                        bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 4) & "1" & Mid(jyR.Ycode, 6) : jyJong = jyJong + Fsf.Sw203
                        jyR.ysMyung = jyR.ysMyung + ",직영"
                    End If
                Case "92"    '       방문요양,목욕
                    '       요양사(1,2,3,4등급), 조리사(1,2등급, 지자체는 항목에 조리사 적용됨), 영양사(지자체지원시 조리사로 대체)
                    Select Case Fsf.Sw2
                        ' For mCode 92 the grade itself becomes the digit, so Sw2 = 3 puts 3 in
                        ' the second character and adds Sw206. Values outside 1 to 4 add nothing.
                        Case 1
                            bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 1) & "1" & Mid(jyR.Ycode, 3) : jyJong = jyJong + Fsf.Sw204
                            jyR.ysMyung = jyR.ysMyung + ",영양사1등급"
                        Case 2
                            bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 1) & "2" & Mid(jyR.Ycode, 3) : jyJong = jyJong + Fsf.Sw205
                            jyR.ysMyung = jyR.ysMyung + ",영양사2등급"
                        Case 3
                            bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 1) & "3" & Mid(jyR.Ycode, 3) : jyJong = jyJong + Fsf.Sw206
                            jyR.ysMyung = jyR.ysMyung + ",영양사3등급"
                        Case 4
                            bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 1) & "4" & Mid(jyR.Ycode, 3) : jyJong = jyJong + Fsf.Sw207
                            jyR.ysMyung = jyR.ysMyung + ",영양사4등급"
                    End Select
                    ' Cook grades 1 and 2 go into the third character the same way; any other Sw5
                    ' adds nothing.
                    Select Case Fsf.Sw5
                        Case 1
                            bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 2) & "1" & Mid(jyR.Ycode, 4) : jyJong = jyJong + Fsf.Sw208
                            jyR.ysMyung = jyR.ysMyung + ",조리사1등급"
                        Case 2
                            bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 2) & "2" & Mid(jyR.Ycode, 4) : jyJong = jyJong + Fsf.Sw209
                            jyR.ysMyung = jyR.ysMyung + ",조리사2등급"
                    End Select
                    ' Same direct-operation rule as for mCode 91, sharing the fifth character and
                    ' Sw203.
                    If Not (UCase(KSetup10) = "M" And Fsf.Sw1 < 1) And Trim(Fsf.Sw9) = "1" Then
                        bFound = True : jyR.Ycode = Microsoft.VisualBasic.Left(jyR.Ycode, 4) & "1" & Mid(jyR.Ycode, 6) : jyJong = jyJong + Fsf.Sw203
                        jyR.ysMyung = jyR.ysMyung + ",직영"
                    End If
            End Select
        End If

        ' Auto 0 and mCode 95 mark the row as a new derived row, and ysCode takes the assembled
        ' Ycode.
        jyR.Auto = 0 : jyR.ysCode = jyR.Ycode
        jyR.mCode = "95" : jyR.Danga = jyJong : jyR.Jumsu = jyR.Danga
        ' Example: Sw200 = 500 and Sw201 = 300 give Danga 800; with Ilto 1 and Chongto 3, Kumak is
        ' 2400.
        jyR.Kumak = jyR.Ilto * jyR.Chongto * jyR.Danga

        foodGasanCheck = bFound

    End Function
    ''' <summary>
    ''' Resets every field to 0 or an empty string so jyReadFromRs starts from a known state. Fields
    ''' the query does not supply, such as Ycode, stay empty.
    ''' </summary>
    Private Sub jyRecordClear(ByRef jyR As jyRecord)
        jyR.Auto = 0 : jyR.jrAuto = 0 : jyR.Saup = "" : jyR.Weibgu = "" : jyR.Chart = "" : jyR.Yuhyung = "" : jyR.Jinchal = "" : jyR.Ymd = ""
        jyR.Dup = 0 : jyR.ysCode = "" : jyR.ysMyung = "" : jyR.Gu = "" : jyR.Wecode = "" : jyR.hCode = "" : jyR.mCode = ""
        jyR.Danga = 0 : jyR.Jumsu = 0 : jyR.Ilto = 0 : jyR.Haesu = 0 : jyR.Chongto = 0 : jyR.hToyak = 0 : jyR.Yongbup = ""
        jyR.Simya = "" : jyR.Kumak = 0 : jyR.gsChk = "" : jyR.bCode = "" : jyR.jCode = "" : jyR.Yakgu = "" : jyR.Amp = "" : jyR.notJumsu = "" : jyR.ysFormula = "" : jyR.Ycode = ""
        jyR.AcctDept = "" : jyR.AcctMyung = ""
        jyR.Etc14 = ""
        jyR.DC = ""
    End Sub

    ''' <summary>
    ''' Expects a row that joins staged jy_ columns with ys_ code columns and a Formula column; a
    ''' missing column makes Item throw. Text fields get an empty string appended so DBNull reads as
    ''' empty. Numeric fields are assigned directly and so need non-null values.
    ''' </summary>
    Private Function jyReadFromRs(ByVal dR As DataRow) As jyRecord

        Dim jyR As New jyRecord
        jyRecordClear(jyR)
        jyR.Auto = dR.Item("jy_auto")
        jyR.jrAuto = dR.Item("jy_jrauto")
        jyR.Saup = Trim(dR.Item("jy_saup") & "")
        jyR.Weibgu = Trim(dR.Item("jy_weibgu") & "")
        jyR.Chart = Trim(dR.Item("jy_chart") & "")
        jyR.Yuhyung = Trim(dR.Item("jy_yuhyung") & "")
        jyR.Jinchal = Trim(dR.Item("jy_jinchal") & "")
        jyR.Ymd = Trim(dR.Item("jy_ymd") & "")
        jyR.Dup = dR.Item("jy_dup")
        jyR.ysCode = Trim(dR.Item("jy_yscode") & "")
        ' The name is cut to 50 characters before GetStr.
        jyR.ysMyung = GetStr(Microsoft.VisualBasic.Left(Trim(dR.Item("jy_myung") & ""), 50), 0)
        jyR.Gu = Trim(dR.Item("jy_gu") & "")
        jyR.Wecode = Trim(dR.Item("jy_wecode") & "")
        ' ys_hmcode holds both codes: 0291 gives hCode 02 and mCode 91.
        jyR.hCode = Microsoft.VisualBasic.Left(Trim(dR.Item("ys_hmcode") & ""), 2)
        jyR.mCode = Mid(Trim(dR.Item("ys_hmcode") & ""), 3)
        jyR.Danga = dR.Item("jy_danga")
        jyR.Jumsu = dR.Item("jy_jumsu")
        jyR.Ilto = dR.Item("jy_ilto")

        jyR.Haesu = dR.Item("jy_haesu")
        jyR.Chongto = dR.Item("jy_chongto")
        jyR.hToyak = dR.Item("jy_htoyak")
        jyR.Yongbup = Trim(dR.Item("jy_yongbup") & "")
        jyR.Simya = Trim(dR.Item("jy_simya") & "")
        jyR.Kumak = dR.Item("jy_kumak")
        jyR.gsChk = Trim(dR.Item("jy_gsChk") & "")
        jyR.bCode = Trim(dR.Item("jy_bCode") & "")
        jyR.jCode = Trim(dR.Item("jy_jCode") & "")
        jyR.Yakgu = Trim(dR.Item("ys_yakgu") & "")
        jyR.Amp = Trim(dR.Item("ys_amp") & "")
        jyR.notJumsu = Trim(dR.Item("ys_etc4") & "")
        jyR.ysFormula = Trim(dR.Item("Formula") & "")
        '　2012.08 액팅연동을 위해서
        jyR.AcctDept = Trim(dR.Item("ys_acctdept") & "")
        jyR.AcctMyung = Trim(dR.Item("ys_acctmyung") & "")
        jyR.Etc14 = Trim(dR.Item("jy_etc14") & "")

        jyR.DC = Trim(dR.Item("jy_dc") & "")

        Return jyR
    End Function
    ''' <summary>
    ''' Applies a percentage surcharge to Kumak using the rate row in effect on Ymd. The rate code
    ''' depends on KSetup10 and, under M, on CityYn. The rate table comes from SaupDBNameSearch for
    ''' the given Saup.
    ''' </summary>
    Private Function JongblGasan(ByVal Saup As String, ByVal Ymd As String, ByVal yuhyung As String, ByVal Kumak As Double) As Double
        Dim iQry As String, iRs As DataTable, iCode As String
        Dim jkTbl As String, ysTbl As String
        ysTbl = "" : SaupDBNameSearch(Saup, ysTbl, jkTbl, "")

        If UCase(KSetup10) = "M" Then
            If modCommon.WSREC.CityYn = True Then
                iCode = "ZZZ92001"
            Else
                iCode = "ZZZ93001"
            End If
        Else
            iCode = "ZZZ91001"
        End If
        Try
            iQry = " SELECT a.jk_code, a.jk_ymd, a.jk_bodanga, a.jk_jbdanga, a.jk_ildanga FROM " & jkTbl & " a "
            iQry = iQry & " WHERE a.jk_code = '" & iCode & "' "
            ' The correlated subquery picks the latest jk_ymd not after Ymd, so a rate stays in
            ' effect for later dates until a newer row for the same code appears.
            iQry = iQry & " AND a.jk_ymd = ( SELECT b.jk_ymd FROM " & jkTbl & " b WHERE a.jk_code = b.jk_code AND b.jk_ymd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' ORDER BY b.jk_ymd DESC LIMIT 1 ) "
            iQry = iQry & " ORDER BY  a.jk_code ASC, a.jk_ymd DESC  "
            iRs = My_SELECT(myCon, iQry, modCommon.WSREC.DBDir)
            ' With no rate on or before Ymd, the amount is returned unchanged.
            If iRs.Rows.Count = 0 Then
                iRs = Nothing
                Return Kumak
            End If

            ' Every branch returns, so only the first row is used. yuhyung 06 uses jk_ildanga, 07
            ' uses jk_jbdanga and anything else uses jk_bodanga. For example, Kumak 10000 at rate
            ' 5 gives 10500 before RoundD.
            For Each row As DataRow In iRs.Rows
                '               요양유형에 따라 다른 단가적용(구분161.1항참조)
                Select Case Trim(yuhyung)
                    Case "06"
                        ' A blank or non-numeric rate makes CDec throw, which ends in the Catch
                        ' below.
                        Return RoundD(Kumak + ((Kumak * CDec(Trim(row.Item("jk_ildanga") & "")) / 100)), 0, True, "")
                    Case "07"
                        Return RoundD(Kumak + ((Kumak * CDec(Trim(row.Item("jk_jbdanga") & "")) / 100)), 0, True, "")
                    Case Else
                        Return RoundD(Kumak + ((Kumak * CDec(Trim(row.Item("jk_bodanga") & "")) / 100)), 0, True, "")
                End Select

            Next

            iRs = Nothing

        Catch ex As Exception
            ' After logging, the amount is returned unchanged.
            ErrLog2(ex.Message, False)
        End Try
        Return Kumak

    End Function
End Class
