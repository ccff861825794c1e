Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' For each ticked row of sprList, builds that claim's gi table name from the row's hidden
    ''' fields, reads its rows for the same week, business, inpatient/outpatient flag and two-digit
    ''' type, appends one sprGi row per record and closes each claim's block with a "총 계" row from
    ''' SumDisplay.
    ''' </summary>
    Private Sub giList()

        '해당년도의 물리적 gi 테이블 검색

        Dim SqlText As String
        Dim dtGi As DataTable
        Dim i As Integer
        Dim tclR As chasuListRecord = Nothing
        Dim tblName As String
        Dim giTbl As String

        Dim tailStr As String
        ' Persists across all list rows, so the type, round and visit-type columns are written
        ' again only when the key changes, even when the next claim's block begins.
        Dim beforeGiumKey As String = ""

        Dim giumKey As String
        Dim chkYh As String
        Dim chkWg As String

        Dim GiRow As Integer = 0

        ' These eight totals cover one claim's records only. They are reset after that claim's
        ' total row.
        Dim sum수진자총액 As Double = 0.0
        Dim sum요양비용총액 As Double = 0.0
        Dim sum본인부담금 As Double = 0.0
        Dim sum청구금액 As Double = 0.0
        Dim sum장애인의료비 As Double = 0.0
        Dim sum지원금 As Double = 0.0
        Dim sum상한초과금 As Double = 0.0
        Dim sum보훈청구액 As Double = 0.0

        '--------------------------------------------------------------------
        With sprGi.Sheets(0)
            If .RowCount > 0 Then
                .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
            End If
            .RowCount = 0
        End With
        '---------------------------------------------------------------------
        With sprList.Sheets(0)
            ' Rows whose first cell is False are skipped here, and clRecordSetting also rejects
            ' rows whose first cell holds "0".
            For i = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If CellX(sprList.Sheets(0), i, 0).Value = False Then
                Else
                    If clRecordSetting(tclR, i) = False Then

                    Else
                        ' The database name is wgdata for outpatients or igdata for inpatients,
                        ' prefixed with "h" when YH is "1" and followed by the business code. For
                        ' example, inpatient, YH "1" and business "01" give "higdata01".
                        tblName = "wgdata"
                        If tclR.Weibgu = "1" Then tblName = "igdata"
                        If tclR.YH = "1" Then tblName = "h" & tblName

                        tblName = tblName & tclR.Saup
                        ' The table name joins Sde, Gubun, Chasu and Ym in that order, with no
                        ' separators.
                        giTbl = "gi" & tclR.Sde & tclR.Gubun & tclR.Chasu & tclR.Ym
                        SqlText = " SELECT * FROM " & tblName & "." & giTbl
                        SqlText = SqlText & " WHERE gi_week = '" & tclR.Week & "' "
                        SqlText = SqlText & " AND gi_saup = '" & tclR.Saup & "' "
                        SqlText = SqlText & " AND gi_weibgu = '" & tclR.Weibgu & "' "
                        ' Only the first two characters of the list's type text are compared,
                        ' matching the two-digit codes stored in gi_yuhyung.
                        SqlText = SqlText & " AND gi_yuhyung = '" & Microsoft.VisualBasic.Left(tclR.Yuhyung, 2) & "' "
                        ' When the unsent filter is ticked, already-sent records are left out
                        ' here. Otherwise they are shown and greyed below.
                        If chkNotSend_chunggu.CheckState = CheckState.Checked Then
                            SqlText = SqlText & " AND gi_etc12 <> 'Y' "
                        End If
                        SqlText = SqlText & " ORDER BY gi_week, gi_section, gi_saup, gi_weibgu, gi_chart, gi_yuhyung "

                        dtGi = My_SELECT(myCon, SqlText, "")
                        If dtGi.Rows.Count > 0 Then
                            ' Each claim's block starts just after the last row holding data,
                            ' which is the previous claim's total row.
                            GiRow = sprGi.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                            With sprGi.Sheets(0)
                                ' Rows for all records are added up front. SumDisplay adds one
                                ' more row for the total.
                                .RowCount += dtGi.Rows.Count
                                Bar.Maximum = dtGi.Rows.Count
                                Bar.Value = 0

                                With sprGi.Sheets(0)
                                    For Each Row As DataRow In dtGi.Rows
                                        Application.DoEvents()

                                        CellX(sprGi.Sheets(0), GiRow, "C").Value = True
                                        chkYh = Trim(dtGi.Rows(0).Item("gi_yuhyung") & "")
                                        chkWg = Trim(dtGi.Rows(0).Item("gi_weibgu") & "")

                                        giumKey = chkYh & chkWg

                                        ' Type, round and visit-type labels go only on the first
                                        ' row of a run with the same key, so repeated rows stay
                                        ' blank in those columns.
                                        If beforeGiumKey <> giumKey Then
                                            CellX(sprGi.Sheets(0), GiRow, "유형").Value = yuhyungNameSeek(chkYh)
                                            CellX(sprGi.Sheets(0), GiRow, "차수").Value = tclR.Chasu & " 차"
                                            CellX(sprGi.Sheets(0), GiRow, "외/입").Value = IIf(chkWg = "1", "입원", "외래")
                                        End If

                                        CellX(sprGi.Sheets(0), GiRow, "차트번호").Value = Row.Item("gi_chart")
                                        CellX(sprGi.Sheets(0), GiRow, "수진자명").Value = Row.Item("gi_suname")
                                        CellX(sprGi.Sheets(0), GiRow, "수진자총액").Value = Format(Val(Row.Item("gi_schong")), "#,###")
                                        CellX(sprGi.Sheets(0), GiRow, "요양비용총액").Value = Format(Val(Row.Item("gi_chong")), "#,###")
                                        CellX(sprGi.Sheets(0), GiRow, "본인부담금").Value = Format(Val(Row.Item("gi_bon")), "#,###")
                                        CellX(sprGi.Sheets(0), GiRow, "청구금액").Value = Format(Val(Row.Item("gi_chung")), "#,###")
                                        CellX(sprGi.Sheets(0), GiRow, "장애인의료비").Value = Format(Val(Row.Item("gi_jangkikum")), "#,###")
                                        CellX(sprGi.Sheets(0), GiRow, "지원금").Value = Format(Val(Row.Item("gi_jiwon")), "#,###")
                                        CellX(sprGi.Sheets(0), GiRow, "상한초과금").Value = Format(Val(Row.Item("gi_daebulkum")), "#,###")
                                        CellX(sprGi.Sheets(0), GiRow, "보훈청구액").Value = Format(Val(Row.Item("gi_bchung")), "#,###")
                                        CellX(sprGi.Sheets(0), GiRow, "입원일자").Value = Dtrim(Row.Item("gi_ibymd") & "")

                                        ' Inpatients, and outpatients whose type begins "08", show
                                        ' gi_chymd as the treatment date. All other outpatients
                                        ' show gi_inymd.
                                        If chkWg = "1" Or (chkWg = "2" And Microsoft.VisualBasic.Left(tclR.Yuhyung, 2) = "08") Then
                                            CellX(sprGi.Sheets(0), GiRow, "진료일자").Value = Dtrim(Row.Item("gi_chymd") & "")
                                        Else
                                            CellX(sprGi.Sheets(0), GiRow, "진료일자").Value = Dtrim(Row.Item("gi_inymd") & "")
                                        End If

                                        CellX(sprGi.Sheets(0), GiRow, "퇴원일자").Value = Dtrim(Row.Item("gi_teymd") & "")
                                        CellX(sprGi.Sheets(0), GiRow, "일련번호").Value = Trim(Row.Item("gi_ilyun") & "")
                                        ' For type "07" the business code column takes
                                        ' gi_jabokiho, and for every other type it takes
                                        ' gi_saupkiho.
                                        CellX(sprGi.Sheets(0), GiRow, "사업기호").Value = IIf(Microsoft.VisualBasic.Left(tclR.Yuhyung, 2) = "07", Trim(Row.Item("gi_jabokiho") & ""), Trim(Row.Item("gi_saupkiho") & ""))
                                        ' Keeps the database-qualified table name with the row, so
                                        ' the row's source table stays known.
                                        CellX(sprGi.Sheets(0), GiRow, "tbl").Value = tblName & "." & giTbl
                                        '-------------------------------------------------------------------------------------------------------------------
                                        CellX(sprGi.Sheets(0), GiRow, "week").Value = Trim(Row.Item("gi_week") & "")
                                        CellX(sprGi.Sheets(0), GiRow, "section").Value = Trim(Row.Item("gi_section") & "")
                                        CellX(sprGi.Sheets(0), GiRow, "saup").Value = Trim(Row.Item("gi_saup") & "")
                                        CellX(sprGi.Sheets(0), GiRow, "yuhyung").Value = chkYh
                                        CellX(sprGi.Sheets(0), GiRow, "weibgu").Value = chkWg
                                        CellX(sprGi.Sheets(0), GiRow, "ackgubun").Value = Trim(Row.Item("gi_ackgubun") & "")
                                        CellX(sprGi.Sheets(0), GiRow, "inymd").Value = Trim(Row.Item("gi_inymd") & "")
                                        CellX(sprGi.Sheets(0), GiRow, "dup").Value = Trim(Row.Item("gi_dup") & "")
                                        CellX(sprGi.Sheets(0), GiRow, "청구유형").Value = tclR.Gubun

                                        CellX(sprGi.Sheets(0), GiRow, "공상").Value = Trim(Row.Item("gi_gongsangchk") & "")

                                        ' Grey marks already-sent records and applies only when
                                        ' they were not filtered out by the query.
                                        If chkNotSend_chunggu.CheckState = CheckState.Unchecked And Trim(Row.Item("gi_etc12") & "") = "Y" Then
                                            CellX(sprGi.Sheets(0), GiRow, 0, GiRow, sprGi.Sheets(0).ColumnCount - 1).BackColor = Color.FromArgb(192, 192, 192)
                                        End If

                                        sum수진자총액 = sum수진자총액 + Val(Row.Item("gi_schong"))
                                        sum요양비용총액 = sum요양비용총액 + Val(Row.Item("gi_chong"))
                                        sum본인부담금 = sum본인부담금 + Val(Row.Item("gi_bon"))
                                        sum청구금액 = sum청구금액 + Val(Row.Item("gi_chung"))
                                        sum장애인의료비 = sum장애인의료비 + Val(Row.Item("gi_jangkikum"))
                                        sum지원금 = sum지원금 + Val(Row.Item("gi_jiwon"))
                                        sum상한초과금 = sum상한초과금 + Val(Row.Item("gi_daebulkum"))
                                        sum보훈청구액 = sum보훈청구액 + Val(Row.Item("gi_bchung"))

                                        beforeGiumKey = giumKey
                                        GiRow = GiRow + 1

                                        Bar.Value += 1
                                    Next

                                    ' Column index 0 is passed for the ninth pair, and SumDisplay
                                    ' skips any column not above 0, so only the eight amount
                                    ' columns receive totals.
                                    SumDisplay(sprGi, "총 계", GiRow, .Columns("수진자총액").Index, sum수진자총액,
                                                                     .Columns("요양비용총액").Index, sum요양비용총액,
                                                                     .Columns("본인부담금").Index, sum본인부담금,
                                                                     .Columns("청구금액").Index, sum청구금액,
                                                                     .Columns("장애인의료비").Index, sum장애인의료비,
                                                                     .Columns("지원금").Index, sum지원금,
                                                                     .Columns("상한초과금").Index, sum상한초과금,
                                                                     .Columns("보훈청구액").Index, sum보훈청구액,
                                                                     0, 0)

                                    sum수진자총액 = 0 : sum요양비용총액 = 0 : sum본인부담금 = 0 : sum청구금액 = 0 : sum장애인의료비 = 0 : sum지원금 = 0 : sum상한초과금 = 0 : sum보훈청구액 = 0

                                    ' Moves past the total row so the running row index points
                                    ' below it.
                                    GiRow = GiRow + 1
                                End With
                            End With
                        End If
                        dtGi = Nothing
                    End If
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Returns the day count for an item from the monthly ch table, picked by the Ymd's yyyymm. For
    ''' example, a matching row with ch_ilto 10 and ch_haesu 3 gives 7.
    ''' </summary>
    Private Function JiwonIltoSeek(ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String, ByVal Ymd As String,
                                   ByVal ysCode As String, ByVal jyIlto As Double) As Double

        Dim Tbl As String = "ch" & Microsoft.VisualBasic.Left(Ymd, 6)
        Dim SqlText As String
        Dim DrR As DataTable

        Try
            SqlText = " SELECT ch_ilto, ch_haesu FROM " & Tbl & " "
            SqlText = SqlText & " WHERE ch_saup = '" & Saup & "' "
            SqlText = SqlText & " AND ch_weibgu = '" & Weibgu & "' "
            SqlText = SqlText & " AND ch_chart = '" & Chart & "' "
            SqlText = SqlText & " AND ch_yuhyung = '" & Yuhyung & "' "
            SqlText = SqlText & " AND ch_jinchal = '" & Jinchal & "' "
            SqlText = SqlText & " AND ch_ymd = '" & Ymd & "' "
            SqlText = SqlText & " AND ch_yscode = '" & ysCode & "' "
            SqlText = SqlText & " AND ch_ilto = '" & jyIlto & "' "
            SqlText = SqlText & " AND ch_dc <> '1' "

            DrR = My_SELECT(myCon, SqlText, "")
            ' With no matching row, the caller's own day count is returned unchanged.
            If DrR.Rows.Count = 0 Then
                JiwonIltoSeek = jyIlto
            Else
                Dim ilTo As Double = jyIlto
                Dim haesu As Integer = 0

                ' A non-numeric ch_ilto keeps the caller's value, and a non-numeric ch_haesu
                ' counts as 0. Only the first matching row is used.
                If IsNumeric(Trim((DrR.Rows(0).Item("ch_ilto") & ""))) = True Then
                    ilTo = CDbl(Trim((DrR.Rows(0).Item("ch_ilto") & "")))
                End If

                If IsNumeric(Trim((DrR.Rows(0).Item("ch_haesu") & ""))) = True Then
                    haesu = Trim((DrR.Rows(0).Item("ch_haesu") & ""))
                End If

                JiwonIltoSeek = ilTo - haesu
                Exit Function
            End If

            DrR = Nothing

        Catch ex As Exception
            ' Any failure while querying or converting also falls back to the caller's day count.
            JiwonIltoSeek = jyIlto
        End Try

    End Function

    Private Sub tabsetting_SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs) Handles tabsetting.SelectedTabChanged

        ' Tab changes are ignored until the form has finished loading.
        If FormLoad = False Then Exit Sub

        ' Yesterday's date, used as both the start and end of the receipt and item ranges.
        Dim strDate0 As String = CStr(DateAdd("D", -1, Format(Now, "yyyy-MM-dd")))

        Select Case tabsetting.SelectedTabIndex
            Case 0
                cmbSaup_sunap.SelectedIndex = 0
                ComboSaupSet2(cmbSaup_sunap, False)

                dtpSYmd_sunap.Value = strDate0
                dtpEYmd_sunap.Value = strDate0

                With sprSn.Sheets(0)
                    If .RowCount > 0 Then
                        .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
                    End If
                    .RowCount = 0
                End With

            Case 1

                ComboSaupSet2(cmbsaup_bigup, False)

                dtpSYmd_bigup.Value = strDate0
                dtpEYmd_bigup.Value = strDate0

                With sprBigup.Sheets(0)
                    If .RowCount > 0 Then
                        .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
                    End If
                    .RowCount = 0
                End With

                chkAll.Checked = True

            Case 2

                ComboSaupSet2(cmbsaup_chunggu, False)
                ' The claim tab defaults to the same day one month earlier.
                Dim strDate0_m As Date = DateAdd("m", -1, Format(Now, "yyyy-MM-dd"))
                dtpYmd_chunggu.Value = strDate0_m

                With sprGi.Sheets(0)
                    If .RowCount > 0 Then
                        .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
                    End If
                    .RowCount = 0
                End With

                With sprList.Sheets(0)
                    If .RowCount > 0 Then
                        .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
                    End If
                    .RowCount = 0
                End With


            Case 3

                ComboSaupSet2(cmbSaup_setup, False)

                Dim dicGubun As New Dictionary(Of String, String)
                dicGubun.Add("0", "0 비급여코드등록")
                dicGubun.Add("1", "1 비급여코드")
                dicGubun.Add("2", "2 수납")
                dicGubun.Add("3", "3 청구")
                dicGubun.Add("4", "4 사업장기호")

                ' A BindingSource over a Dictionary lists KeyValuePair items, so the label text is
                ' shown and the code in Key is what SelectedValue returns.
                cmbgubun.DataSource = New System.Windows.Forms.BindingSource(dicGubun, Nothing)
                cmbgubun.DisplayMember = "Value"
                cmbgubun.ValueMember = "Key"
                cmbgubun.SelectedIndex = 0
                ' Called directly so the screen matches the first choice without the user opening
                ' the list.
                cmbgubun_DropDownClosed(cmbgubun, Nothing)
                '-------------------------------------------------------------------------------------
                Dim dicYuhyung As New Dictionary(Of String, String)

                ' Keys are the two-digit type codes, the same form compared elsewhere with
                ' Left(..., 2).
                dicYuhyung.Add("04", "4 보험")             '/1/2/3/
                dicYuhyung.Add("05", "5 의료급여")           '/4/
                dicYuhyung.Add("06", "6 일반")              '/5/6/
                dicYuhyung.Add("07", "7 자보")              '/7/
                dicYuhyung.Add("08", "8 산재")              '/8/
                dicYuhyung.Add("09", "9 보험100")           '/9/

                cmbYuhyung.DataSource = New System.Windows.Forms.BindingSource(dicYuhyung, Nothing)
                cmbYuhyung.DisplayMember = "Value"
                cmbYuhyung.ValueMember = "Key"
                cmbYuhyung.SelectedIndex = 0

        End Select

    End Sub

    ''' <summary>
    ''' Copies one sprList row into tclR by fixed column positions 2 to 27. Returns False without
    ''' filling anything when column 0 holds "0", and True otherwise.
    ''' </summary>
    Private Function clRecordSetting(ByRef tclR As chasuListRecord, ByVal Row As Integer) As Boolean

        With sprList.Sheets(0)
            If .Cells(Row, 0).Value = "0" Then
                clRecordSetting = False
                Exit Function
            End If
            tclR.Chasu = .Cells(Row, 2).Value
            tclR.Yuhyung = .Cells(Row, 3).Value
            tclR.Week = .Cells(Row, 4).Value
            tclR.Chunggu = .Cells(Row, 5).Value
            tclR.Weibgu = .Cells(Row, 6).Value
            ' Only the text "입원" maps to "1". Any other text, including blank, becomes "2".
            If tclR.Weibgu = "입원" Then
                tclR.Weibgu = "1"
            Else
                tclR.Weibgu = "2"
            End If
            ' Hyphens are removed so the dates match yyyymmdd text.
            tclR.Symd = Replace(.Cells(Row, 15).Value, "-", "")
            tclR.Eymd = Replace(.Cells(Row, 16).Value, "-", "")
            tclR.chungNO = Val(.Cells(Row, 17).Value)
            tclR.jupsuNO = .Cells(Row, 18).Value
            tclR.jupsuDate = .Cells(Row, 19).Value
            tclR.inUser = .Cells(Row, 20).Value
            tclR.inDate = .Cells(Row, 21).Value
            tclR.Auto = .Cells(Row, 22).Value
            tclR.YH = .Cells(Row, 23).Value
            tclR.Saup = .Cells(Row, 24).Value
            tclR.Ym = .Cells(Row, 25).Value
            tclR.Sde = .Cells(Row, 26).Value
            tclR.Gubun = .Cells(Row, 27).Value
        End With

        clRecordSetting = True

    End Function

    ''' <summary>
    ''' Returns the unit price in effect on Ymd by taking the newest jk row dated on or before it.
    ''' When no such row exists the result is 0.
    ''' </summary>
    Private Function DangaRead(ByVal ysCode As String, ByVal Ymd As String, ByVal Yuhyung As String, ByVal Gu As String, ByVal JkTbl As String) As Double

        Dim SqlText As String
        Dim DrR As DataTable

        Dim Bodanga As Double
        Dim Jbdanga As Double
        Dim Ildanga As Double

        SqlText = " SELECT jk_bodanga, jk_jbdanga, jk_ildanga FROM  " & JkTbl
        SqlText = SqlText & " WHERE jk_code = '" & ysCode & "' "
        SqlText = SqlText & " AND jk_ymd <= '" & Ymd & "' "
        SqlText = SqlText & " ORDER BY jk_ymd DESC "

        DrR = My_SELECT(myCon, SqlText, "")
        If DrR.Rows.Count = 0 Then
            DangaRead = 0
        Else
            Bodanga = 0
            ' A missing or non-numeric price column counts as 0.
            If IsNumeric(DrR.Rows(0).Item("jk_bodanga") & "") = True Then Bodanga = CDec(DrR.Rows(0).Item("jk_bodanga"))
            Jbdanga = 0
            If IsNumeric(DrR.Rows(0).Item("jk_jbdanga") & "") = True Then Jbdanga = CDec(DrR.Rows(0).Item("jk_jbdanga"))
            Ildanga = 0
            If IsNumeric(DrR.Rows(0).Item("jk_ildanga") & "") = True Then Ildanga = CDec(DrR.Rows(0).Item("jk_ildanga"))

            ' Gu "2" always takes the ildanga price whatever the type. Otherwise types 04, 05, 08
            ' and 09 take bodanga, 07 takes jbdanga and all others take ildanga. For example, Gu
            ' "1" with type "07" returns jk_jbdanga.
            Select Case Trim(Gu)
                Case "2"    '보호자
                    DangaRead = Ildanga
                Case Else
                    Select Case Trim(Yuhyung)
                        Case "04", "05", "08", "09"
                            DangaRead = Bodanga
                        Case "07"
                            DangaRead = Jbdanga
                        Case Else
                            DangaRead = Ildanga
                    End Select
            End Select
        End If

        DrR = Nothing

    End Function
End Class
