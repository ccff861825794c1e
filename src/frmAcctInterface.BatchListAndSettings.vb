' Loads the chasulist rows for one site and month into sprList and handles the buttons of the
' settings tab. ListLoad queries chasulist and turns each row into a record with clReadFromRs,
' which starts from the values clRecordClear sets. From that record it builds a database name and
' a table name, and when that table exists it puts the table's money totals in the same grid row.
' The settings Save and Delete handlers branch on cmbgubun. The "4" case updates jh, the "0" case
' updates the ys table named by SaupDBNameSearch, and every other value works on the account table
' through a record filled by SetRecordClear and then setRecordSetting. Each handler then reloads
' the matching list, and Save resets its inputs through init. String values are escaped with
' SqlValue before they are put between quotes in the SQL.
Imports pelnodexModCommon

Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "청구차수확정 Method"
    Private Function ListLoad() As Boolean
        Dim strSQL As String
        Dim dtList As DataTable
        Dim R As modAcctInterface.chasuListRecord
        Dim Row As Integer
        Dim saup As String = cmbsaup_chunggu.SelectedValue
        ' Removes the dashes from the picker text and keeps the first six characters, so a
        ' yyyy-MM-dd text becomes yyyyMM, the form cl_ym is matched against.
        Dim ym As String = Microsoft.VisualBasic.Left(Replace(dtpYmd_chunggu.Text, "-", ""), 6)

        With sprList.Sheets(0)
            ' Cell contents are cleared first and the row count is set to zero after, so nothing
            ' from the previous site or month is left in the grid.
            If .RowCount > 0 Then .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
            .RowCount = 0
        End With

        strSQL = " SELECT cl_yh, cl_saup, cl_ym, cl_weibgu, cl_sde, cl_gubun, cl_chasu, cl_yuhyung, cl_week, cl_chunggu, "
        strSQL = strSQL & " cl_auto, cl_symd, cl_eymd, cl_lock, cl_chungno, cl_jupsuno, cl_jupsudate, cl_inuser, cl_indate "
        strSQL = strSQL & " FROM chasulist "
        strSQL = strSQL & " WHERE cl_saup = '" & SqlValue(saup) & "' "
        strSQL = strSQL & " AND cl_ym = '" & SqlValue(ym) & "' "
        ' The ORDER BY fixes the display order, because rows are written to the grid in the order
        ' they come back.
        strSQL = strSQL & " ORDER BY cl_yh, cl_yuhyung, cl_gubun, cl_chasu, cl_week "

        dtList = pelnodexModCommon.modCommon.My_SELECT(myCon, strSQL, "")

        ' When the month has no rows, the user gets a message and the method returns False with
        ' the grid already emptied.
        If dtList.Rows.Count = 0 Then
            dtList = Nothing
            Msg("청구차수리스트가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        With sprList.Sheets(0)
            ' Column 4 is hidden but is still filled with the week value below.
            .Columns(4).Visible = False
            ' The row count is set once for all rows, and Row starts at the Integer default of 0
            ' and goes up by one for each DataRow.
            .RowCount = dtList.Rows.Count
            For Each dr As DataRow In dtList.Rows
                ' Lets the form repaint during a long loop, since each row may run a second query.
                Application.DoEvents()
                R = clReadFromRs(dr)

                ' Every loaded row starts with its column 0 cell set to True.
                .Cells(Row, 0).Value = True
                If Trim(R.Lock) = "1" Then .Cells(Row, 1).Value = "완료"
                .Cells(Row, 2).Value = Trim(R.Chasu)
                .Cells(Row, 3).Value = Trim(R.Yuhyung) & " " & yuhyungNameSeek(R.Yuhyung)
                .Cells(Row, 4).Value = R.Week
                ' Only the codes "0", "1" and "2" get a label, and any other value leaves column 5
                ' blank.
                If R.Chunggu = "0" Then
                    .Cells(Row, 5).Value = "원청구"
                ElseIf R.Chunggu = "1" Then
                    .Cells(Row, 5).Value = "보완"
                ElseIf R.Chunggu = "2" Then
                    .Cells(Row, 5).Value = "누락"
                End If

                ' Only "1" shows as 입원, and anything else, including an empty value, shows as 외래.
                .Cells(Row, 6).Value = IIf(R.Weibgu = "1", "입원", "외래")
                If UCase(R.Gubun) = "L" Then .Cells(Row, 7).Value = "O"
                .Cells(Row, 15).Value = Dtrim(R.Symd)
                .Cells(Row, 16).Value = Dtrim(R.Eymd)
                ' The number is padded to four digits, so 7 is shown as "0007".
                .Cells(Row, 17).Value = Format(R.chungNO, "0000")
                .Cells(Row, 18).Value = Trim(R.jupsuNO)
                .Cells(Row, 19).Value = Dtrim(R.jupsuDate)
                .Cells(Row, 20).Value = Trim(R.inUser)
                ' Val reads the leading digits and the mask puts in the separators, so the 14
                ' digits 12345678901234 become "1234-56-78 90:12:34". Text that is not numeric
                ' gives 0, which shows as "0000-00-00 00:00:00".
                .Cells(Row, 21).Value = Format(Val(R.inDate), "0000-00-00 00:00:00")
                .Cells(Row, 22).Value = R.Auto

                '2021-11-11 추가
                .Cells(Row, 23).Value = R.YH
                .Cells(Row, 24).Value = R.Saup
                .Cells(Row, 25).Value = R.Ym
                .Cells(Row, 26).Value = R.Sde
                .Cells(Row, 27).Value = R.Gubun

                ' Columns 23 to 27 above hold the record's raw key fields, and those same fields
                ' build the name of the table summed here.
                Dim sDbName As String
                Dim sTbName As String
                Dim dtSum As DataTable
                sDbName = "wgdata"
                If R.Weibgu = "1" Then sDbName = "igdata"
                If R.YH = "1" Then sDbName = "h" & sDbName
                ' The database name comes from the record. Weibgu "1" with YH "1" and Saup "01"
                ' gives "higdata01", and any other Weibgu with a YH other than "1" gives
                ' "wgdata01".
                sDbName &= R.Saup

                sTbName = "gi"
                ' The table name joins "gi", Sde, Gubun, Chasu and Ym. For example Sde "s", Gubun
                ' "L", Chasu "1" and Ym "yyyyMM" give "gisL1yyyyMM".
                sTbName &= R.Sde & R.Gubun & R.Chasu & R.Ym
                '2021-11-11 추가

                If TableExist(myCon, "", sDbName, sTbName, False) = True Then
                    ' This runs only when the table exists, and otherwise columns 8 to 14 stay
                    ' empty. Because it is an aggregate with no GROUP BY, it returns one row, and
                    ' IFNULL turns an empty table into zeros instead of NULLs.
                    strSQL = " SELECT IFNULL(SUM(gi_schong), 0) as schong,IFNULL( SUM(gi_chong),0) as chong, IFNULL(SUM(gi_bon), 0) as bon,IFNULL( SUM(gi_chung), 0) as chung,"
                    strSQL = strSQL & " IFNULL(SUM(gi_jangkikum), 0) as jang, IFNULL(SUM(gi_jiwon), 0) as jiwon, IFNULL(SUM(gi_daebulkum), 0) as daebul "
                    strSQL = strSQL & " FROM " & sDbName & "." & sTbName
                    ' For Gubun B, L or W the sum covers only rows of this record's yuhyung, so
                    ' rows that share a table get separate totals. Other Gubun values sum the
                    ' whole table.
                    If UCase(R.Gubun) = "B" Or UCase(R.Gubun) = "L" Or UCase(R.Gubun) = "W" Then
                        strSQL = strSQL & " WHERE gi_yuhyung = '" & SqlValue(R.Yuhyung) & "' "
                    End If

                    dtSum = pelnodexModCommon.modCommon.My_SELECT(myCon, strSQL, "")
                    If dtSum.Rows.Count > 0 Then
                        ' The lookup by sChong finds the lower-case alias because DataRow column
                        ' names match without regard to case. With "#,###", 1234567 shows as
                        ' "1,234,567" and a zero total shows as an empty cell.
                        .Cells(Row, 8).Value = Format(Val(dtSum.Rows(0)!sChong), "#,###")
                        .Cells(Row, 9).Value = Format(Val(dtSum.Rows(0)!Chong), "#,###")
                        .Cells(Row, 10).Value = Format(Val(dtSum.Rows(0)!Bon), "#,###")
                        .Cells(Row, 11).Value = Format(Val(dtSum.Rows(0)!Chung), "#,###")
                        .Cells(Row, 12).Value = Format(Val(dtSum.Rows(0)!Jang), "#,###")
                        .Cells(Row, 13).Value = Format(Val(dtSum.Rows(0)!Jiwon), "#,###")
                        .Cells(Row, 14).Value = Format(Val(dtSum.Rows(0)!Daebul), "#,###")
                    End If
                    dtSum = Nothing
                End If

                If Trim(R.Lock) = "1" Then
                    ' A locked row is tinted across every column, on top of the 완료 mark put in
                    ' column 1.
                    .Cells(Row, 0, Row, .ColumnCount - 1).BackColor = Color.FromArgb(252, 194, 252)
                End If

                Row = Row + 1
            Next

        End With

        dtList = Nothing

        Return True
    End Function

    ''' <summary>
    ''' Resets every field to empty or zero so that fields a reader does not fill still have known
    ''' values. Auto and chungNO are the only fields set to a number.
    ''' </summary>
    Private Sub clRecordClear(ByRef clR As modAcctInterface.chasuListRecord)

        clR.Auto = 0
        clR.YH = ""
        clR.Saup = ""
        clR.Ym = ""
        clR.Weibgu = ""
        clR.Sde = ""
        clR.Gubun = ""
        clR.Chasu = ""
        clR.Yuhyung = ""
        clR.Week = ""
        clR.Chunggu = ""
        clR.Symd = ""
        clR.Eymd = ""
        clR.Check = ""
        clR.Lock = ""
        clR.chungNO = 0
        clR.jupsuNO = ""
        clR.jupsuDate = ""
        clR.DC = ""
        clR.inUser = ""
        clR.upUser = ""
        clR.dcUser = ""
        clR.inDate = ""
        clR.upDate = ""
        clR.dcDate = ""
        clR.Etc1 = ""
        clR.Etc2 = ""
        clR.Etc3 = ""
        clR.Etc4 = ""
        clR.Etc5 = ""

    End Sub

    ''' <summary>
    ''' Reads the columns ListLoad selects; every other field keeps the value set by clRecordClear.
    ''' </summary>
    Private Function clReadFromRs(ByVal dR As DataRow) As modAcctInterface.chasuListRecord

        Dim R As modAcctInterface.chasuListRecord

        ' R is a local structure, so it is reset here before any column is read.
        clRecordClear(R)

        '각 칼럼을 구조체변수에 대입
        R.YH = Trim(dR!cl_yh & "")
        R.Saup = Trim(dR!cl_saup & "")
        R.Ym = Trim(dR!cl_ym & "")
        R.Weibgu = Trim(dR!cl_weibgu & "")
        R.Sde = Trim(dR!cl_sde & "")
        R.Gubun = Trim(dR!cl_gubun & "")
        R.Chasu = Trim(dR!cl_chasu & "")
        R.Yuhyung = Trim(dR!cl_yuhyung & "")
        R.Week = Trim(dR!cl_week & "")
        R.Chunggu = Trim(dR!cl_chunggu & "")
        ' Val returns 0 for empty or non-numeric text, so Auto and chungNO are never left unset.
        R.Auto = Val(dR!cl_auto & "")
        R.Symd = Trim(dR!cl_symd & "")
        R.Eymd = Trim(dR!cl_eymd & "")
        R.Lock = Trim(dR!cl_lock & "")
        R.chungNO = Val(dR!cl_chungno & "")
        R.jupsuNO = Trim(dR!cl_jupsuno & "")
        R.jupsuDate = Trim(dR!cl_jupsudate & "")
        R.inUser = Trim(dR!cl_inuser & "")
        R.inDate = Trim(dR!cl_indate & "")
        '읽어낸 DB의 값을 반환
        clReadFromRs = R

    End Function
#End Region

#Region "설정 Method"

    ''' <summary>
    ''' Which table is changed depends on cmbgubun. "0" clears the department fields of one ys row.
    ''' Any other value marks the matching account row with ac_dc = '1' rather than removing it.
    ''' </summary>
    Private Sub btnDel_setup_Click(sender As Object, e As EventArgs) Handles btnDel_setup.Click
        Dim R As modAcctInterface.SetRecord
        Dim strSQL As String

        If cmbgubun.SelectedValue = "0" Then '비급여
            Dim ysTbl As String = ""
            Call SaupDBNameSearch(cmbSaup_setup.SelectedValue, ysTbl, "", "")
            strSQL = " UPDATE " & ysTbl & " SET ys_acctdept = '' "
            strSQL = strSQL & " ,ys_acctmyung = '' "
            ' The ys code is the first 20 characters of lblys with the spaces trimmed off, the
            ' same key btnSave_setup uses.
            strSQL = strSQL & " WHERE ys_code = '" & SqlValue(Trim(Microsoft.VisualBasic.Left(lblys.Text, 20))) & "' "
            Call pelnodexModCommon.modCommon.My_EXECUTE(myCon, strSQL, "")
            lblys.Text = ""
            Call BigupListLoad()
        Else
            ' The record is cleared first, so any field setRecordSetting leaves alone keeps its
            ' default, for example Num 1 and drcr 0.
            Call SetRecordClear(R)
            Call setRecordSetting(R)

            strSQL = " UPDATE account SET ac_dc = '1' "
            strSQL = strSQL & " WHERE ac_saup = '" & SqlValue(R.Saup) & "' "
            strSQL = strSQL & " AND ac_gubun = '" & SqlValue(R.Gubun) & "' "
            strSQL = strSQL & " AND ac_field = '" & SqlValue(R.Field) & "' "
            strSQL = strSQL & " AND ac_code = '" & SqlValue(R.Code) & "' "
            strSQL = strSQL & " AND ac_weibgu = '" & SqlValue(R.Weibgu) & "' "
            strSQL = strSQL & " AND ac_yuhyung = '" & SqlValue(R.Yuh) & "' "
            strSQL = strSQL & " AND ac_drcr = '" & R.drcr & "' "
            strSQL = strSQL & " AND ac_num = '" & R.Num & "' "
            ' The row is found by all eight key values, so a change to any of them in the inputs
            ' before deleting will match a different row or none.
            Call pelnodexModCommon.modCommon.My_EXECUTE(myCon, strSQL, "")
            Call AccountList()
        End If
    End Sub

    Private Sub btnEnd_Click(sender As Object, e As EventArgs) Handles btnEnd.Click
        pnlChasu.Visible = False
        ButtonEnabled(2, True)
    End Sub

    ''' <summary>
    ''' The button's tag picks the grid to export. Tags 0 to 2 add the shown date range to the file
    ''' name, and tag 3 keeps the default "회계연동".
    ''' </summary>
    Private Sub cmdExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click, btnExcel_bigup.Click, btnExcel_sunap.Click, btnExcel_chunggu.Click
        Dim sp As FarPoint.Win.Spread.FpSpread = Nothing
        Dim FileName As String = "회계연동"

        Select Case sender.tag
            Case 0 '수납
                ' Exits without exporting when the grid has no row with data, which is when
                ' GetLastNonEmptyRow returns a negative value.
                If sprSn.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) < 0 Then Exit Sub
                sp = sprSn
                FileName = "수납데이터"
                FileName = FileName & "(" & dtpSYmd_sunap.Text & " ~ " & dtpEYmd_sunap.Text & ")"
            Case 1 '비급여
                If sprBigup.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) < 0 Then Exit Sub
                sp = sprBigup
                FileName = "비급여데이터"
                FileName = FileName & "(" & dtpSYmd_bigup.Text & " ~ " & dtpEYmd_bigup.Text & ")"
            Case 2 '청구
                If sprGi.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) < 0 Then Exit Sub
                sp = sprGi
                ' The first seven characters of a yyyy-MM-dd text are the year, the dash and the
                ' month.
                FileName = "청구데이터(" & Microsoft.VisualBasic.Left(dtpYmd_chunggu.Text, 7) & ")"
            Case 3 '비급여 테이블 목록
                If sprBigupList.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) < 0 Then Exit Sub
                sp = sprBigupList
        End Select
        Call pelnodexModComSpread.modComSpread.SaveExcel(FileName, sp, True)
        sp = Nothing
    End Sub

    Private Sub btnSave_setup_Click(sender As Object, e As EventArgs) Handles btnSave_setup.Click
        Dim R As modAcctInterface.SetRecord

        R = New modAcctInterface.SetRecord

        Dim ysTbl As String
        Call SaupDBNameSearch(cmbSaup_setup.SelectedValue, ysTbl, "", "")
        Dim strSQL As String
        Dim Gubun As String

        'Fill 기능을 사용하면 콤보가 변경되어 이벤트가 동작하기 때문에 Gubun 변수와 선택된 ComboValue 수정
        Gubun = cmbgubun.SelectedValue '1:급여 2:비급여 3:청구 0:비급여 설정

        ' Writes cmbCode2's value into jh_etc2 for the jh rows whose jh_saupkiho is cmbCode1's
        ' value, then reloads that list.
        If Gubun = "4" Then
            Dim saupkiho As String = cmbCode1.SelectedValue
            Dim setting As String = cmbCode2.SelectedValue
            strSQL = " UPDATE jh SET jh_etc2 ='" & SqlValue(setting) & "' "
            strSQL = strSQL & " WHERE jh_saupkiho = '" & SqlValue(saupkiho) & "' "
            Call pelnodexModCommon.modCommon.My_EXECUTE(myCon, strSQL, "")
            Call SaupkihoSetting()
        ElseIf Gubun = "0" Then
            Dim ysCode As String = Trim(Microsoft.VisualBasic.Left(lblys.Text, 20))
            ' cmbdept1's text is split on exactly three spaces, so "D01   Name" gives the code
            ' "D01" and the name "Name". With fewer than two parts nothing is updated, but the
            ' list is still reloaded.
            Dim Tarr = Split(cmbdept1.Text, Space(3))
            If UBound(Tarr) >= 1 Then
                Dim acctdept As String = Tarr(0)
                Dim acctmyung As String = Tarr(1)
                strSQL = " UPDATE " & ysTbl & " SET ys_acctdept = '" & SqlValue(acctdept) & "' "
                strSQL = strSQL & " ,ys_acctmyung = '" & SqlValue(acctmyung) & "' "
                strSQL = strSQL & " WHERE ys_code = '" & SqlValue(ysCode) & "' "
                Call pelnodexModCommon.modCommon.My_EXECUTE(myCon, strSQL, "")
            End If
            Call BigupListLoad()
        Else
            ' SaveChk must pass before the record is built, and otherwise nothing is written and
            ' init is not called.
            If SaveChk() = False Then Exit Sub

            Call SetRecordClear(R)
            Call setRecordSetting(R)

            'account 삽입
            strSQL = " REPLACE INTO account (ac_saup, ac_gubun, ac_field, ac_fieldname, ac_code, ac_myung, ac_weibgu, ac_yuhyung, ac_drcr, ac_bigup, "
            ' In MySQL, REPLACE INTO deletes an existing row that clashes on a primary or unique
            ' key and inserts this one. Since ac_dc is written as '0', a clashing row that was
            ' marked deleted comes back as active.
            strSQL = strSQL & " ac_num,  ac_trcode, ac_trmyung, ac_code07, ac_dept, ac_deptmyung, ac_minus, ac_comment1, ac_comment2, ac_comment3,  "
            strSQL = strSQL & " ac_comment4, ac_comment5, ac_logiccd, ac_dc, ac_etc1, ac_etc2, ac_etc3, ac_etc4, ac_etc5) VALUES ( "
            strSQL = strSQL & " '" & SqlValue(R.Saup) & "', '" & SqlValue(R.Gubun) & "', '" & SqlValue(R.Field) & "', '" & SqlValue(R.Fieldname) & "', '" & SqlValue(R.Code) & "', '" & SqlValue(R.Myung) & "', '" & SqlValue(R.Weibgu) & "', "
            strSQL = strSQL & " '" & SqlValue(R.Yuh) & "', '" & R.drcr & "', '" & SqlValue(R.Bigup) & "', " & R.Num & ", '" & SqlValue(R.TrCode) & "', '" & SqlValue(R.trMyung) & "', '" & SqlValue(R.Code07) & "',  "
            strSQL = strSQL & " '" & SqlValue(R.Deptcode) & "', '" & SqlValue(R.deptmyung) & "', '" & SqlValue(R.minus) & "', '" & SqlValue(R.Comment1) & "', '" & SqlValue(R.Comment2) & "', '" & SqlValue(R.Comment3) & "', "
            strSQL = strSQL & " '" & SqlValue(R.Comment4) & "', '" & SqlValue(R.Comment5) & "', '" & SqlValue(R.Logiccd) & "', '0', '" & SqlValue(R.Etc1) & "', '" & SqlValue(R.Etc2) & "', '" & SqlValue(R.Etc3) & "', "
            strSQL = strSQL & " '" & SqlValue(R.Etc4) & "', '" & SqlValue(R.Etc5) & "' )"
            Call pelnodexModCommon.modCommon.My_EXECUTE(myCon, strSQL, "")

            ' For Gubun "1" the department is also copied to the ys row whose code is R.Bigup, so
            ' the same data seen from the ys side matches the account row.
            If R.Gubun = "1" Then
                strSQL = " UPDATE " & ysTbl & " SET ys_acctdept ='" & SqlValue(R.Deptcode) & "' "
                strSQL = strSQL & " ,ys_acctmyung = '" & SqlValue(R.deptmyung) & "' "
                strSQL = strSQL & " WHERE ys_code = '" & SqlValue(R.Bigup) & "' "
                Call pelnodexModCommon.modCommon.My_EXECUTE(myCon, strSQL, "")
            End If
            Call AccountList()
        End If
        ' Runs after every branch, including the "0" branch when no update was made, so the inputs
        ' for the chosen Gubun are always reset.
        Call init(Gubun)
    End Sub

    ''' <summary>
    ''' The fields are checked in order and only the first empty one is reported.
    ''' </summary>
    Private Function SaveChk() As Boolean
        Dim rtnVal As Boolean = True

        If cmbfield.Text = "" Then
            Msg("항목이 선택되지 않았습니다!", MessageBoxButtons.OK, 1, "")
            rtnVal = False
        ElseIf cmbcode.Text = "" Then
            Msg("계정코드가 선택되지 않았습니다!", MessageBoxButtons.OK, 1, "")
            rtnVal = False
        ElseIf txtnum.Text = "" Then
            Msg("순번이 입력되지 않았습니다!", MessageBoxButtons.OK, 1, "")
            rtnVal = False
        End If

        Return rtnVal
    End Function

    Private Sub init(ByVal Gubun As String)

        Select Case Gubun
            Case "4" '코드 매칭
                cmbCode1.SelectedIndex = 0
                cmbCode2.SelectedIndex = 0
            Case "0" '비급여
                lblys.Text = ""
                cmbdept1.SelectedIndex = 0
            Case Else
                cmbfield.SelectedIndex = 0
                cmbweibgu.SelectedIndex = 0
                cmbYuhyung.SelectedIndex = 0
                cmbcode.SelectedIndex = 0
                cmbdrcr.SelectedIndex = 0
                txtnum.Text = ""
                ' The trade code combo is reset only while it is enabled.
                If cmbtrcode.Enabled = True Then cmbtrcode.SelectedIndex = 0
                cmbdept0.SelectedIndex = 0
                cmblogic.SelectedIndex = 0
                cmbBigup.Text = ""
                txtminus.Text = ""
                cmbcomment1.SelectedIndex = 0
                cmbcomment2.SelectedIndex = 0
                cmbcomment3.SelectedIndex = 0
                cmbcomment4.SelectedIndex = 0
                txtcomment5.Text = ""
        End Select

    End Sub

    ''' <summary>
    ''' Num defaults to 1, not 0, and this default is what btnDel_setup matches on when
    ''' setRecordSetting does not set it.
    ''' </summary>
    Private Sub SetRecordClear(ByRef setR As modAcctInterface.SetRecord)
        setR.Saup = ""
        setR.Gubun = ""
        setR.Field = ""
        setR.Fieldname = ""
        setR.Weibgu = ""
        setR.Yuh = ""
        setR.Code = ""
        setR.Myung = ""
        setR.drcr = 0
        setR.Bigup = ""
        setR.Num = 1
        setR.TrCode = ""
        setR.trMyung = ""
        setR.Code07 = ""
        setR.Deptcode = ""
        setR.deptmyung = ""
        setR.Logiccd = ""
        setR.minus = ""
        setR.Comment1 = ""
        setR.Comment2 = ""
        setR.Comment3 = ""
        setR.Comment4 = ""
        setR.Comment5 = ""
        setR.Comment = ""
        setR.Etc1 = ""
        setR.Etc2 = ""
        setR.Etc3 = ""
        setR.Etc4 = ""
        setR.Etc5 = ""
    End Sub

#End Region

    ''' <summary>
    ''' Nothing becomes an empty string first, and MySqlHelper.EscapeString then escapes characters
    ''' such as quotes so the value can sit inside a single-quoted SQL literal.
    ''' </summary>
    Private Function SqlValue(ByVal value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

End Class
