' Tab 청구 (claims): 차수리스트, 조회, 전송 and 엑셀 on the fixture of tests/fixture/20-claims.sql.
Public Class ClaimTests
    Inherits ReceiptAndClaimSteps

    ''' <summary>Opens the claims tab on month and presses 차수리스트.</summary>
    Private Shared Sub Batches(f As frmAcctInterface, month As Date)
        ' Tab 2 is 청구; the month set here is the one the batch list keeps, and 조회 refuses any
        ' other.
        f.tabsetting.SelectedTabIndex = 2
        f.dtpYmd_chunggu.Value = month
        ' btnChasu fills sprList and shows pnlChasu, unless the month has no batch.
        f.btnChasu.PerformClick()
    End Sub

    ''' <summary>Lists the batches of 2024-01, keeps only the ticked ones given, presses 확인 and 조회.</summary>
    Private Shared Sub List(f As frmAcctInterface, ParamArray ticked() As Integer)
        Batches(f, #2024-01-01#)
        For r = 0 To f.sprList.Sheets(0).RowCount - 1
            ' Every row is set, ticked or not, so rows not given lose the tick they start with.
            f.sprList.Sheets(0).Cells(r, 0).Value = ticked.Contains(r)
        Next
        ' btnSelect confirms the batch list and closes the panel.
        f.btnSelect.PerformClick()
        Press(f.btnOk_chunggu)
    End Sub

    <Fact>
    Public Sub BatchListShowsTheMonthsBatchesWithTheirSumsAndConfirmCloses()
        LoadFixture()
        Dim lines As New List(Of String), shown = False, closed = True, enabled = False, title = "", done = ""
        RunMain(Sub(f)
                    Batches(f, #2024-01-01#)
                    shown = f.pnlChasu.Visible
                    title = f.lblTitle.Text
                    For r = 0 To f.sprList.Sheets(0).RowCount - 1
                        ' Line joins columns 0 through 14 of row r, the 15 fields of each expected
                        ' line.
                        lines.Add(Line(f.sprList, r, 0, 14))
                    Next
                    ' Row 1 is the 완료 batch; columns 15 to 21 hold its completion details.
                    done = Line(f.sprList, 1, 15, 21)
                    f.btnSelect.PerformClick()
                    closed = Not f.pnlChasu.Visible
                    enabled = f.btnOk_chunggu.Enabled AndAlso f.btnSend_chunggu.Enabled AndAlso f.btnExcel_chunggu.Enabled
                End Sub)
        Assert.True(shown)
        Assert.Equal("2024년 01월 청구리스트", title)
        ' tick, done, batch, type, week, kind, in/out, long-term care, patient total, total, patient
        ' share, claim, disability, support, over-ceiling: each batch's own table and type
        Assert.Equal({
            "True||1|04 건강보험|01|원청구|외래||70,000|70,000|21,000|49,000||1,000|",
            "True|완료|2|04 건강보험|01|보완|입원||300,000|300,000|60,000|240,000||10,000|5,000",
            "True||1|05 의료급여|01|원청구|외래||10,000|10,000||10,000|||"}, lines)
        ' the completed batch's dates, claim and receipt numbers, user and time
        Assert.Equal("2024-01-01|2024-01-31|0007|J123|2024-02-10|kim|2024-02-05 09:30:00", done)
        Assert.True(closed)
        Assert.True(enabled)
    End Sub

    <Fact>
    Public Sub BatchListOfAnEmptyMonthSaysSoAndEndKeepsTheTicksForTheNextOpening()
        LoadFixture()
        Dim emptyShown = True, rows = -1, closed = False, reopened = False, tick As Object = Nothing
        Dim said = RunMain(Sub(f)
                               ' February has no batch: the message is shown, the panel stays
                               ' hidden and the list is empty.
                               Batches(f, #2024-02-01#)
                               emptyShown = f.pnlChasu.Visible
                               rows = f.sprList.Sheets(0).RowCount
                               Batches(f, #2024-01-01#)
                               f.sprList.Sheets(0).Cells(2, 0).Value = False
                               ' The untick of row 2 must survive btnEnd and the reopening by
                               ' btnChasu, as the tick read at the end checks.
                               f.btnEnd.PerformClick()
                               closed = Not f.pnlChasu.Visible AndAlso f.btnOk_chunggu.Enabled
                               f.btnChasu.PerformClick()
                               reopened = f.pnlChasu.Visible
                               tick = f.sprList.Sheets(0).Cells(2, 0).Value
                           End Sub)
        Assert.Equal({"청구차수리스트가 없습니다.!!"}, said)
        Assert.False(emptyShown)
        Assert.Equal(0, rows)
        Assert.True(closed)
        Assert.True(reopened)
        Assert.Equal(False, tick)
    End Sub

    <Fact>
    Public Sub ListShowsTheUnsentClaimsOfTheTickedBatchesWithTotals()
        LoadFixture()
        Dim lines As New List(Of String)
        RunMain(Sub(f)
                    ' Batch 0 summed 70,000, but only chart 00000002's 50,000 is listed: the
                    ' 20,000 claim of 00000003 is already sent, as the next test shows in grey.
                    ' The 의료급여 batch, row 2, is left out.
                    List(f, 0, 1)
                    For r = 0 To f.sprGi.Sheets(0).RowCount - 1
                        lines.Add(Line(f.sprGi, r, 1, 17))
                    Next
                End Sub)
        ' type, batch, in/out, chart, name, patient total, total, patient share, claim, disability,
        ' support, over-ceiling, veterans, admitted, treated (outpatients: visit date), discharged, serial
        Assert.Equal({
            "건강보험|1 차|외래|00000002|이외래|50,000|50,000|15,000|35,000||||||2024-01-05||0001",
            "총 계|||||50,000|50,000|15,000|35,000||||||||",
            "건강보험|2 차|입원|00000001|김입원|300,000|300,000|60,000|240,000||10,000|5,000||2024-01-01|2024-01-01|2024-01-10|0004",
            "총 계|||||300,000|300,000|60,000|240,000||10,000|5,000|||||"}, lines)
    End Sub

    <Fact>
    Public Sub ListRefusesAMonthOtherThanTheBatchListsAndWithoutTheFilterGreysSentClaims()
        LoadFixture()
        Dim refusedRows = -1, enabled = False, charts As New List(Of String), grey As New List(Of Integer)
        Dim said = RunMain(Sub(f)
                               Batches(f, #2024-01-01#)
                               f.btnSelect.PerformClick()
                               ' The picker is moved off the month of the confirmed batch list, so
                               ' 조회 refuses and lists nothing, yet stays enabled.
                               f.dtpYmd_chunggu.Value = #2023-12-01#
                               Press(f.btnOk_chunggu)
                               refusedRows = f.sprGi.Sheets(0).RowCount
                               enabled = f.btnOk_chunggu.Enabled
                               f.dtpYmd_chunggu.Value = #2024-01-01#
                               ' With 미전송 and batches 1 and 2 unticked, batch 0 lists both its
                               ' claims, 50,000 + 20,000 = 70,000, its sum in the batch list.
                               f.chkNotSend_chunggu.Checked = False
                               f.sprList.Sheets(0).Cells(1, 0).Value = False
                               f.sprList.Sheets(0).Cells(2, 0).Value = False
                               Press(f.btnOk_chunggu)
                               With f.sprGi.Sheets(0)
                                   For r = 0 To .RowCount - 1
                                       charts.Add(.Cells(r, 4).Value & "/" & .Cells(r, 6).Value)
                                       ' ToArgb compares the colour values alone; Color equality
                                       ' also weighs whether a colour is a named one, so = could
                                       ' fail on the same shade.
                                       If .Cells(r, 4).BackColor.ToArgb() = Color.FromArgb(192, 192, 192).ToArgb() Then grey.Add(r)
                                   Next
                               End With
                           End Sub)
        Assert.Equal({"차수리스트와 현재 선택된 청구월이 일치 하지 않습니다." & vbCrLf & "확인하세요!"}, said)
        Assert.Equal(0, refusedRows)
        Assert.True(enabled)
        Assert.Equal({"00000002/50,000", "00000003/20,000", "/70,000"}, charts)
        Assert.Equal({1}, grey)
    End Sub

    <Fact>
    Public Sub SendPostsOneVoucherPerAmountOnTheFirstOfTheMonthAndMarksTheClaimsSent()
        LoadFixture()
        Dim left = -1
        Dim said = RunMain(Sub(f)
                               List(f, 0)
                               Press(f.btnSend_chunggu)
                               left = f.sprGi.Sheets(0).RowCount
                           End Sub)
        ' the patient share and the claim, each its own voucher; no department of its own: the claim
        ' month's open one (1401)
        Assert.Equal({
            "20240101/1/1/3/1031/15000/00000002 이외래/00000002/이외래/외래(보험-본인부담) 1차/1401/",
            "20240101/1/1/4/1039/15000/본부 보험/1001//외래(보험-본인부담) 1차/1100/",
            "20240101/2/1/3/1032/35000/20240105/00000002/이외래/외래(보험-청구) 1차/1401/",
            "20240101/2/1/4/1039/35000//1001//외래(보험-청구) 1차/1100/"}, Journal())
        ' Afterwards both claims of batch 0 carry gi_etc12 = 'Y', including 00000003, sent before.
        Assert.Equal({"00000002/04", "00000003/04"},
                     Rows("SELECT gi_chart, gi_yuhyung FROM wgdata01.gi1B1202401 WHERE gi_etc12 = 'Y' ORDER BY gi_section").Cast(Of DataRow).Select(Function(r) r(0) & "/" & r(1)))
        ' With 미전송 ticked, the reloaded list has no rows left.
        Assert.Equal(0, left)
        Assert.Empty(said)
    End Sub

    <Fact>
    Public Sub SendNetsThePatientShareAndPostsRareDiseaseSupportAndOverCeilingApart()
        LoadFixture()
        Dim said = RunMain(Sub(f)
                               ' Batch 1 alone: the inpatient 2차 claim of 00000001.
                               List(f, 1)
                               Press(f.btnSend_chunggu)
                           End Sub)
        ' share 60,000 less support 10,000 and over-ceiling 5,000; support of a gongsang H claim under
        ' field 5; the claim has no inpatient mapping and posts nothing
        Assert.Equal({
            "20240101/1/1/3/1031/45000//00000001/김입원/입원(보험-본인부담) 2차/1401/",
            "20240101/1/1/4/1039/45000//1001//입원(보험-본인부담) 2차/1401/",
            "20240101/2/1/3/1035/10000//00000001/김입원/입원(보험-지원금(희귀)) 2차/1401/",
            "20240101/2/1/4/1039/10000//1001//입원(보험-지원금(희귀)) 2차/1401/",
            "20240101/3/1/3/1036/5000//00000001/김입원/입원(보험-상한초과금) 2차/1401/",
            "20240101/3/1/4/1039/5000//1001//입원(보험-상한초과금) 2차/1401/"}, Journal())
        Assert.Empty(said)
    End Sub

    <Fact>
    Public Sub ExcelWritesTheListedClaims()
        LoadFixture()
        Dim title As String = Nothing, sheet As List(Of String) = Nothing
        RunMain(Sub(f)
                    List(f, 0)
                    sheet = Export(Sub() Press(f.btnExcel_chunggu), title)
                End Sub)
        ' The title names the claim month only.
        Assert.Equal("청구데이터(2024-01)", title)
        ' The header, the one unsent claim of batch 0 and its total.
        Assert.Equal(3, sheet.Count)
        Assert.StartsWith("C|유형|차수|외/입|차트번호|수진자명|수진자총액|요양비용총액|본인부담금|청구금액|장애인의료비|지원금|상한초과금|보훈청구액|입원일자|진료일자     시작일자|퇴원일자|일련번호|사업기호|week|", sheet(0))
        ' Fields past 일련번호 (사업기호, week and more) are written too, though the list tests read only
        ' columns 1 to 17 of sprGi.
        Assert.StartsWith("True|건강보험|1 차|외래|00000002|이외래|50,000|50,000|15,000|35,000||||||2024-01-05||0001||01|01|01|04|2|0|20240105|0|B|", sheet(1))
        Assert.StartsWith("|총 계|||||50,000|50,000|15,000|35,000|", sheet(2))
    End Sub

End Class
