' The 비급여 tab (list, send, Excel) and category 0 of the 설정 tab (a department per non-covered code),
' on the data of fixture/30-bigup.sql.
Public Class BigupTests

    ' Grid rows as 일자|차트|성명|외/입|유형|코드|금액|부서코드|gaesan. Ward fee AB220 and meals F1 (two a
    ' day, the cancelled dinner of 01-31 left out) with their subsidy Z0010 are added by the program
    ' ("G"); AB220 carries the 10 % surcharge (55,000, from 02-01 at the new price 66,000); outpatient
    ' type 06 is priced from jk_ildanga (X100 30,000, X200 10,000 a unit).
    Private Shared ReadOnly Full As String() = {
        "2024-01-30|00000001|김입원|입원|보험|F1|8,000||G", "||||보험|Z0010|1,000||G", "||||보험|AB220|55,000|4100|G",
        "일 계||||||64,000||",
        "2024-01-31|00000001|김입원|입원|보험|F1|8,000||G", "||||보험|Z0010|1,000||G", "||||보험|AB220|55,000|4100|G",
        "2024-01-31|00000002|이외래|외래|일반|X100|30,000|4200|", "||||일반|X200|20,000||",
        "일 계||||||114,000||",
        "2024-02-01|00000001|김입원|입원|보험|AB220|66,000|4100|G", "2024-02-01|00000002|이외래|외래|일반|X200|10,000||",
        "일 계||||||76,000||"}

    ''' <summary>
    ''' Reads every grid row as the nine fields of Full, in its order, from grid columns 1, 2, 3, 5,
    ''' 6, 7, 9, 10 and 20; Convert.ToString turns an empty cell into an empty field, so rows with
    ''' no date or chart still compare field for field.
    ''' </summary>
    Private Shared Function Grid(f As frmAcctInterface) As String()
        Dim s = f.sprBigup.Sheets(0)
        Return Enumerable.Range(0, s.RowCount).Select(
            Function(r) String.Join("|", {1, 2, 3, 5, 6, 7, 9, 10, 20}.Select(Function(c) Convert.ToString(s.Cells(r, c).Value)))).ToArray()
    End Function

    ''' <summary>
    ''' Opens the 비급여 tab on 2024-01-30 ~ 02-01 (all charts unless prepare says otherwise; the start
    ''' keeps a time of day, as a picker may) and presses 조회.
    ''' </summary>
    Private Shared Sub List(f As frmAcctInterface, Optional prepare As Action = Nothing)
        f.tabsetting.SelectedTabIndex = 1
        ' The 09:30 start must still take in the charges of 01-30: Full begins with that day, so a
        ' listing that compared the time of day would fail the first test.
        f.dtpSYmd_bigup.Value = #2024-01-30 09:30#
        f.dtpEYmd_bigup.Value = #2024-02-01#
        ' prepare runs after the default dates are set, so a test can narrow the dates or the
        ' chart before 조회 is pressed.
        If prepare IsNot Nothing Then prepare()
        ' Every test reads the grid right after this returns, so the listing must be complete when
        ' the Click handler ends.
        Raise(f.btnOk_bigup, "Click", f.btnOk_bigup, EventArgs.Empty)
    End Sub

    Private Shared Sub Enter(box As TextBox, text As String)
        box.Text = text
        ' The search boxes act on the Enter key, so setting Text alone would search nothing.
        Fire(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Opens the code dialog with open and drives it with work once its list is there (its Load pumps
    ''' messages before it lists, so the dialog can be handed over before that).
    ''' </summary>
    Private Shared Sub Pick(open As Action, work As Action(Of frmAcctBigup))
        ' An exception from work is thrown inside the dialog's message loop; it is kept here and
        ' rethrown only after Support.Run returns.
        Dim failure As Exception = Nothing
        Support.Run(open, Sub(d)
                              Dim dlg = DirectCast(d, frmAcctBigup)
                              ' Polls every 20 ms; a row count of 0 means the list is not there
                              ' yet, and the tick just waits for the next one.
                              Dim t As New Timer With {.Interval = 20}
                              AddHandler t.Tick, Sub()
                                                     If dlg.sprBigup.Sheets(0).RowCount = 0 Then Exit Sub
                                                     ' Disposed before work runs, so a later tick cannot
                                                     ' start work a second time while work is still
                                                     ' pumping messages.
                                                     t.Dispose()
                                                     Try
                                                         work(dlg)
                                                     Catch ex As Exception
                                                         failure = ex
                                                         ' Closing the dialog ends the wait in Support.Run;
                                                         ' otherwise a failed step would leave the dialog
                                                         ' open and the test waiting.
                                                         dlg.Close()
                                                     End Try
                                                 End Sub
                              t.Start()
                          End Sub)
        ' Rethrown with the same message and the original as inner exception, so the test fails
        ' with what went wrong inside the dialog.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    <Fact>
    Public Sub ListShowsTheChargesWithTheWardAndMealLinesTheProgramAddsAndDailyTotals()
        LoadFixture()
        Dim shown As String() = Nothing
        Dim said = RunMain(Sub(f)
                               List(f)
                               shown = Grid(f)
                           End Sub)
        ' said holds what the program told the user (ClaimTests checks its messages this way);
        ' empty means listing raised no message.
        Assert.Empty(said)
        ' Day totals add that day's amounts: 8,000 + 1,000 + 55,000 = 64,000 on 01-30, 64,000 +
        ' 30,000 + 20,000 = 114,000 on 01-31 and 66,000 + 10,000 = 76,000 on 02-01.
        Assert.Equal(Full, shown)
    End Sub

    <Fact>
    Public Sub ListKeepsToOneChartAndTakesTheSupportedDaysFromTheClaimLines()
        LoadFixture()
        ' A claim line for X200 of chart 00000002 on 01-31; with it that day's X200 lists at
        ' 10,000 instead of Full's 20,000, so the day total becomes 30,000 + 10,000 = 40,000.
        Support.Rows("INSERT INTO ch202401 VALUES ('01', '2', '00000002', '06', '01', '20240131', 'X200', 2, 1, '')")
        Dim shown As String() = Nothing
        RunMain(Sub(f)
                    List(f, Sub()
                                ' chkAll is unticked so that the chart typed in txtChart applies;
                                ' every line of chart 00000001 then drops out.
                                f.chkAll.Checked = False
                                f.txtChart.Text = "00000002"
                            End Sub)
                    shown = Grid(f)
                End Sub)
        Assert.Equal({"2024-01-31|00000002|이외래|외래|일반|X100|30,000|4200|", "||||일반|X200|10,000||", "일 계||||||40,000||",
                      "2024-02-01|00000002|이외래|외래|일반|X200|10,000||", "일 계||||||10,000||"}, shown)
    End Sub

    <Fact>
    Public Sub NoWardFeeOnAToyakVisitNorAnyAddedLineInACarInsuranceStay()
        LoadFixture()
        ' Marks visit 2 as toyak; compared with Full, only the AB220 line of 01-31 disappears
        ' while its meal and subsidy stay, and the day total falls to 8,000 + 1,000 + 30,000 +
        ' 20,000 = 59,000.
        Support.Rows("UPDATE jinryo01.jr202401 SET jr_toyak = '1' WHERE jr_auto = 2")
        ' Stay 1 now ends on 01-31 and stay 2, inserted next, covers 02-01 alone; the expected
        ' rows lose the AB220 of 02-01, leaving only the outpatient 10,000 that day.
        Support.Rows("UPDATE ich SET ch_endymd = '20240131' WHERE ch_auto = 1")
        Support.Rows("INSERT INTO ich VALUES (2, '01', '00000001', '04', '20240201', '20240201', '', '1', '', '')")
        Dim shown As String() = Nothing
        RunMain(Sub(f)
                    List(f)
                    shown = Grid(f)
                End Sub)
        Assert.Equal(Full.Take(4).Concat({Full(4), Full(5), Full(7), Full(8), "일 계||||||59,000||", Full(11), "일 계||||||10,000||"}), shown)
    End Sub

    <Fact>
    Public Sub SendPostsTheTickedLinesAndTheNextListGreysThemOrLeavesThemOut()
        LoadFixture()
        Dim notSent As String() = Nothing, shown As String() = Nothing, grey As Integer() = Nothing
        Dim said = RunMain(Sub(f)
                               List(f)
                               ' Sent with every line ticked as listed; notSent is the list that
                               ' 전송 reloads afterwards.
                               Raise(f.btnSend_bigup, "Click", f.btnSend_bigup, EventArgs.Empty)
                               notSent = Grid(f)
                               ' Unticking 미전송 lists sent and unsent lines alike, so the grey ones
                               ' can be found.
                               f.chkNotSend_bigup.Checked = False
                               Raise(f.btnOk_bigup, "Click", f.btnOk_bigup, EventArgs.Empty)
                               shown = Grid(f)
                               ' A sent line is recognised by the 192,192,192 background of its
                               ' grid column 8.
                               grey = Enumerable.Range(0, f.sprBigup.Sheets(0).RowCount).Where(
                                   Function(r) f.sprBigup.Sheets(0).Cells(r, 8).BackColor = Color.FromArgb(192, 192, 192)).ToArray()
                           End Sub)
        Assert.Empty(said)
        ' one voucher per line and day; outpatient type 06 has only a deleted rule, so the 04 rules apply
        Dim posted = Support.Rows("SELECT * FROM dzicube.autodocu_simple ORDER BY in_dt, in_sq, drcr_fg").Cast(Of DataRow).Select(
            Function(r) String.Join("|", {"in_dt", "in_sq", "ln_sq", "drcr_fg", "acct_cd", "acct_am", "ct_dept", "tr_cd", "tr_nm", "rmk_dc", "isu_doc",
                                          "div_cd", "co_cd", "ccode_ty", "user2_ty", "logic_cd"}.Select(
                Function(c) If(c = "acct_am", CLng(r(c)).ToString(), Convert.ToString(r(c)))))).ToArray()
        ' inp and outp fill isu_doc, div_cd and co_cd; with the credit account, 4120 for 입원 and
        ' 4130 for 외래, they tell the two kinds of voucher apart.
        Dim inp = "입원 비급여(발생일 기준)|1000|1000", outp = "외래 비급여(발생일 기준)|1000|1000"
        ' The posted lines are exactly those with a department in Full: the three AB220 lines
        ' (4100) and X100 (4200); F1, Z0010 and X200 have none and post nothing. Each posts a pair
        ' for the line's full amount, drcr_fg 3 with chart, name and remark and drcr_fg 4 against
        ' 4T01, and in_sq numbers the vouchers of a day (1 inpatient, 2 outpatient on 01-31).
        Assert.Equal(String.Join(vbLf, {$"20240130|1|1|3|4110|55000|4100|00000001|김입원|비급여 00000001 01 20240130 병실료(2인실)|{inp}|A1|D1|1",
                      $"20240130|1|1|4|4120|55000|4100|4T01|||{inp}|||1",
                      $"20240131|1|1|3|4110|55000|4100|00000001|김입원|비급여 00000001 01 20240131 병실료(2인실)|{inp}|A1|D1|1",
                      $"20240131|1|1|4|4120|55000|4100|4T01|||{inp}|||1",
                      $"20240131|2|1|3|4110|30000|4200|00000002|이외래|비급여 00000002 01 20240131 초음파|{outp}|A1|D1|1",
                      $"20240131|2|1|4|4130|30000|4200|4T01|||{outp}|||1",
                      $"20240201|1|1|3|4110|66000|4100|00000001|김입원|비급여 00000001 01 20240201 병실료(2인실)|{inp}|A1|D1|1",
                      $"20240201|1|1|4|4120|66000|4100|4T01|||{inp}|||1"}), String.Join(vbLf, posted))
        ' Inpatient lines are flagged as sent in acctjy2024, one row per AB220 day, while the
        ' outpatient X100 is flagged in jinryo01.jy202401 instead.
        Assert.Equal({"20240130 AB220", "20240131 AB220", "20240201 AB220"},
                     Support.Rows("SELECT CONCAT(jy_ymd, ' ', jy_yscode) x FROM acctjy2024 WHERE jy_etc14 = 'Y' ORDER BY 1").Cast(Of DataRow).Select(Function(r) r(0).ToString()))
        Assert.Equal("X100", Support.Rows("SELECT jy_yscode FROM jinryo01.jy202401 WHERE jy_etc14 = 'Y'")(0)(0))
        ' the list that 전송 reloads (미전송 ticked, as it starts) leaves the sent lines out; unticked, the
        ' same lines as before (no meal line doubled) come back with the sent ones grey
        Assert.Equal({Full(0), Full(1), "일 계||||||9,000||", Full(4), Full(5), "2024-01-31|00000002|이외래|외래|일반|X200|20,000||",
                      "일 계||||||29,000||", Full(11), "일 계||||||10,000||"}, notSent)
        ' In notSent above, the X200 line of 01-31 takes the date, chart and name that X100 held,
        ' and the day totals drop to 1,000 + 8,000 = 9,000, 9,000 + 20,000 = 29,000 and 10,000.
        Assert.Equal(Full, shown)
        ' Rows 2, 6, 7 and 10 of Full are exactly the four posted lines: AB220 on each day and
        ' X100 on 01-31.
        Assert.Equal({2, 6, 7, 10}, grey)
    End Sub

    <Fact>
    Public Sub OnATypeChangeDaySendingOneVisitsLineLeavesTheOtherVisitsLineUnsent()
        LoadFixture()
        ' Stay 1 ends on 01-31, a type 06 stay of 01-30 ~ 01-31 is added and visit 6 of type 06
        ' falls on 01-31, so chart 00000001 has two visits that day.
        Support.Rows("UPDATE ich SET ch_endymd = '20240131' WHERE ch_auto = 1")
        Support.Rows("INSERT INTO ich VALUES (2, '01', '00000001', '06', '20240130', '20240131', '', '0', '', '')")
        Support.Rows("INSERT INTO jinryo01.jr202401 (jr_auto, jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_ymd) VALUES (6, '01', '1', '00000001', '06', '01', '20240131')")
        ' F1 gets department 4100, so the row sent below, the type 04 F1, is a line that can post.
        Support.Rows("UPDATE ys SET ys_acctdept = '4100' WHERE ys_code = 'F1'")
        Dim codes As String() = Nothing, grey As Integer() = Nothing
        RunMain(Sub(f)
                    List(f, Sub()
                                ' Only 01-31 is listed, with 미전송 unticked so the sent line stays
                                ' in view to be checked for grey.
                                f.dtpSYmd_bigup.Value = #2024-01-31#
                                f.dtpEYmd_bigup.Value = #2024-01-31#
                                f.chkNotSend_bigup.Checked = False
                            End Sub)
                    Dim s = f.sprBigup.Sheets(0)
                    ' Column 18 holds the visit's type; the day total row has neither type nor
                    ' code, hence the last entry " ".
                    codes = Enumerable.Range(0, s.RowCount).Select(Function(r) Convert.ToString(s.Cells(r, 18).Value) & " " & Convert.ToString(s.Cells(r, 7).Value)).ToArray()
                    For r = 1 To s.RowCount - 1
                        ' Unticks every row but row 0, so only the type 04 F1 line is sent.
                        s.Cells(r, 0).Value = False
                    Next
                    Raise(f.btnSend_bigup, "Click", f.btnSend_bigup, EventArgs.Empty)
                    grey = Enumerable.Range(0, s.RowCount).Where(Function(r) s.Cells(r, 8).BackColor = Color.FromArgb(192, 192, 192)).ToArray()
                End Sub)
        ' both visits of the day have F1 as their line 1; only the ticked one (type 04) is flagged
        Assert.Equal({"04 F1", "04 Z0010", "04 AB220", "06 F1", "06 Z0010", "06 X100", "06 X200", " "}, codes)
        Assert.Equal({0}, grey)
        ' The single flagged row belongs to visit 2, the type 04 one; the 06 visit's F1 stays
        ' unsent although it has the same code on the same day.
        Assert.Equal(2L, Support.Rows("SELECT jy_jrauto FROM acctjy2024 WHERE jy_etc14 = 'Y'").Cast(Of DataRow).Single()(0))
    End Sub

    <Fact>
    Public Sub ExcelWritesTheListedGrid()
        LoadFixture()
        Dim title As String = Nothing, file As List(Of String) = Nothing
        RunMain(Sub(f)
                    List(f)
                    ' Export hands back the written lines, whose fields are split on '|' below,
                    ' and the title the file was offered under.
                    file = Export(Sub() Press(f.btnExcel_bigup), title)
                End Sub)
        Assert.Equal("비급여데이터(2024-01-30 ~ 2024-02-01)", title)
        ' Fields 1, 2, 7 and 9 are 일자, 차트번호, 코드 and 금액, the same indexes as in the grid.
        Dim line = Function(r As Integer) String.Join("|", {1, 2, 7, 9}.Select(Function(c) file(r).Split("|"c)(c)))
        Assert.Equal("일자|차트번호|코드|금액", line(0))
        Assert.Equal("2024-01-30|00000001|F1|8,000", line(1))
        Assert.Equal("일 계|||76,000", line(13))
        ' One header line plus the 13 grid rows of Full; index 13 is the last day total, 76,000.
        Assert.Equal(14, file.Count)
    End Sub

    <Fact>
    Public Sub ACodePickedInTheDialogGetsADepartmentOnSaveAndLosesItOnDelete()
        LoadFixture()
        Dim list As Func(Of frmAcctInterface, String) =
            Function(f) String.Join(",", Enumerable.Range(0, f.sprBigupList.Sheets(0).RowCount).Select(
                Function(r) String.Join(" ", Enumerable.Range(0, 4).Select(Function(c) Convert.ToString(f.sprBigupList.Sheets(0).Cells(r, c).Value)))))
        Dim seen As New List(Of String)
        Dim said = RunMain(Sub(f)
                               ' Tab 3 holds sprBigupList, the codes that already have a
                               ' department.
                               f.tabsetting.SelectedTabIndex = 3
                               seen.Add(list(f))
                               Pick(Sub() f.btnBigup.PerformClick(),
                                    Sub(dlg)
                                        ' 5 is the dialog's list before any search.
                                        seen.Add(dlg.sprBigup.Sheets(0).RowCount.ToString())
                                        ' Lower-case x200 still finds X200 as the only row, so the
                                        ' code search ignores case.
                                        Enter(dlg.txtCode, "x200")
                                        seen.Add(dlg.sprBigup.Sheets(0).RowCount & " " & Convert.ToString(dlg.sprBigup.Sheets(0).Cells(0, 0).Value))
                                        ' The double-click hands X200 to the main form and must
                                        ' close the dialog, or Pick would not return.
                                        Raise(dlg.sprBigup, "CellDoubleClick", dlg.sprBigup, New FarPoint.Win.Spread.CellClickEventArgs(MouseButtons.Left, 0, 0, False, False))
                                    End Sub)
                               ' lblys holds the code padded with spaces to 20 characters, then
                               ' the name.
                               seen.Add(f.lblys.Text)
                               ' without a department nothing is written
                               Raise(f.btnSave_setup, "Click", f.btnSave_setup, EventArgs.Empty)
                               seen.Add(Support.Rows("SELECT ys_acctdept FROM ys WHERE ys_code = 'X200'")(0)(0).ToString())
                               Pick(Sub() f.btnBigup.PerformClick(),
                                    Sub(dlg)
                                        Enter(dlg.txtCode, "X200")
                                        Raise(dlg.sprBigup, "CellDoubleClick", dlg.sprBigup, New FarPoint.Win.Spread.CellClickEventArgs(MouseButtons.Left, 0, 0, False, False))
                                    End Sub)
                               ' 4300 appears in the list as 검사 once saved.
                               f.cmbdept1.SelectedValue = "4300"
                               Raise(f.btnSave_setup, "Click", f.btnSave_setup, EventArgs.Empty)
                               seen.Add(list(f))
                               ' After a save the editor is cleared: an empty label and the
                               ' department combo back at index 0.
                               seen.Add(f.lblys.Text & "/" & f.cmbdept1.SelectedIndex)
                               ' Row 2 is X200, listed after AB220 and X100 once the save added
                               ' it.
                               Raise(f.sprBigupList, "CellDoubleClick", f.sprBigupList, New FarPoint.Win.Spread.CellClickEventArgs(MouseButtons.Left, 2, 0, False, False))
                               Raise(f.btnDel_setup, "Click", f.btnDel_setup, EventArgs.Empty)
                               seen.Add(list(f))
                           End Sub)
        Assert.Empty(said)
        Assert.Equal({"AB220 병실료(2인실) 4100 병동,X100 초음파 4200 외래", "5", "1 X200", "X200" & Space(16) & "도수치료", "",
                      "AB220 병실료(2인실) 4100 병동,X100 초음파 4200 외래,X200 도수치료 4300 검사", "/0",
                      "AB220 병실료(2인실) 4100 병동,X100 초음파 4200 외래"}, seen)
        ' Delete clears both the department and the name stored with it in ys_acctmyung, leaving
        ' nothing around the '|'.
        Assert.Equal("|", Support.Rows("SELECT CONCAT(ys_acctdept, '|', ys_acctmyung) FROM ys WHERE ys_code = 'X200'")(0)(0))
    End Sub

    <Fact>
    Public Sub TheDialogFromTheLabelSearchesByNameAfterARightClickOnTheNameHeader()
        LoadFixture()
        Dim seen As New List(Of String)
        RunMain(Sub(f)
                    f.tabsetting.SelectedTabIndex = 3
                    ' Clicking the label opens the same dialog as btnBigup.
                    Pick(Sub() Fire(f.lblBigup, "OnClick", EventArgs.Empty),
                         Sub(dlg)
                             ' A right click on header column 2 swaps the code box for the name
                             ' box.
                             Raise(dlg.sprBigup, "CellClick", dlg.sprBigup, New FarPoint.Win.Spread.CellClickEventArgs(MouseButtons.Right, 0, 2, True, False))
                             seen.Add(dlg.txtMyung.Visible & " " & dlg.txtCode.Visible)
                             ' 치료 matches only X200, 도수치료, so the name search matches on part of
                             ' the name.
                             Enter(dlg.txtMyung, "치료")
                             seen.Add(dlg.sprBigup.Sheets(0).RowCount & " " & Convert.ToString(dlg.sprBigup.Sheets(0).Cells(0, 0).Value))
                             Raise(dlg.sprBigup, "CellDoubleClick", dlg.sprBigup, New FarPoint.Win.Spread.CellClickEventArgs(MouseButtons.Left, 0, 0, False, False))
                         End Sub)
                    seen.Add(f.lblys.Text)
                End Sub)
        Assert.Equal({"True False", "1 X200", "X200" & Space(16) & "도수치료"}, seen)
    End Sub

    <Fact>
    Public Sub TheListsSearchBoxesFindByCodeAndNameAndADoubleClickFillsTheEditor()
        LoadFixture()
        Dim seen As New List(Of String)
        RunMain(Sub(f)
                    f.tabsetting.SelectedTabIndex = 3
                    Dim s = f.sprBigupList.Sheets(0)
                    ' A right click on header column 0 shows the code box; on column 1, below, the
                    ' name box instead.
                    Raise(f.sprBigupList, "CellClick", f.sprBigupList, New FarPoint.Win.Spread.CellClickEventArgs(MouseButtons.Right, 0, 0, True, False))
                    seen.Add(f.txtCode.Visible & " " & f.txtMyung.Visible)
                    ' x1 moves the active row to X100, row 1, rather than filtering the list.
                    Enter(f.txtCode, "x1")
                    seen.Add(s.ActiveRowIndex.ToString())
                    Raise(f.sprBigupList, "CellClick", f.sprBigupList, New FarPoint.Win.Spread.CellClickEventArgs(MouseButtons.Right, 0, 1, True, False))
                    seen.Add(f.txtCode.Visible & " " & f.txtMyung.Visible)
                    ' 병실 goes to AB220, 병실료(2인실), at row 0.
                    Enter(f.txtMyung, "병실")
                    seen.Add(s.ActiveRowIndex.ToString())
                    ' Double-clicking row 1 loads X100 and its department 4200 into the editor and
                    ' hides the search box again.
                    Raise(f.sprBigupList, "CellDoubleClick", f.sprBigupList, New FarPoint.Win.Spread.CellClickEventArgs(MouseButtons.Left, 1, 0, False, False))
                    seen.Add(f.lblys.Text & "/" & Convert.ToString(f.cmbdept1.SelectedValue) & "/" & f.txtMyung.Visible)
                End Sub)
        Assert.Equal({"True False", "1", "False True", "0", "X100" & Space(16) & "초음파/4200/False"}, seen)
    End Sub

End Class
