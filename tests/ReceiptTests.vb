' Tab 수납 (receipts): 조회, 전송 and 엑셀 on the fixture of tests/fixture/10-receipts.sql.

''' <summary>Steps shared by the receipt and claim tests.</summary>
Public MustInherit Class ReceiptAndClaimSteps

    ''' <summary>The texts of columns first to last of a grid row, joined by "|".</summary>
    Protected Shared Function Line(spr As FarPoint.Win.Spread.FpSpread, row As Integer, first As Integer, last As Integer) As String
        ' Enumerable.Range(first, last - first + 1) yields the columns first to last inclusive, so
        ' Line(spr, r, 1, 14) reads 14 cells. Appending "" turns an empty cell's Nothing into an
        ' empty field, so blank cells still leave their place between the bars. With last = first
        ' - 1 the result is an empty string.
        Return String.Join("|", Enumerable.Range(first, last - first + 1).Select(Function(c) spr.Sheets(0).Cells(row, c).Value & ""))
    End Function

    ''' <summary>The posted journal lines in order: date/voucher/line/drcr/account/amount/remark/partner
    ''' code/partner name/document/department/management items.</summary>
    Protected Shared Function Journal() As List(Of String)
        ' Every posted journal row is read in id order, so the expected list is also the posting
        ' order. CLng drops the decimal part of acct_am, so 5000 prints as 5000. The last field
        ' joins the four management-item columns with no separator, which gives texts such as
        ' D1P1U1M1.
        Return Rows("SELECT * FROM dzicube.autodocu_simple ORDER BY id").Cast(Of DataRow).Select(
            Function(r) String.Join("/", r("in_dt"), r("in_sq"), r("ln_sq"), r("drcr_fg"), r("acct_cd"), CLng(r("acct_am")),
                                    r("rmk_dc"), r("tr_cd"), r("tr_nm"), r("isu_doc"), r("ct_dept"),
                                    r("ccode_ty") & r("dcode_ty") & r("user1_ty") & r("user2_ty"))).ToList()
    End Function

End Class

''' <summary>
''' Each test loads the fixture and drives the receipts tab inside RunMain. It then compares grid
''' texts, the journal rows, the sn_etc12 sent flags and the messages the form showed.
''' </summary>
Public Class ReceiptTests
    Inherits ReceiptAndClaimSteps

    ''' <summary>
    ''' Sets the date range and the not-sent filter, then presses the query button. The filter
    ''' defaults to True, so only unsent receipts are listed unless a test passes notSent:=False.
    ''' </summary>
    Private Shared Sub List(f As frmAcctInterface, fromDay As Date, toDay As Date, Optional notSent As Boolean = True)
        f.dtpSYmd_sunap.Value = fromDay
        f.dtpEYmd_sunap.Value = toDay
        f.chkNotSend_sunap.Checked = notSent
        Press(f.btnOk_sunap)
    End Sub

    <Fact>
    Public Sub ListShowsTheSitesUnsentReceiptsAcrossTheYearEndWithDailySubtotals()
        LoadFixture()
        Dim lines As New List(Of String)
        RunMain(Sub(f)
                    ' The range crosses the year end, so the listed rows come from both sn2023 and
                    ' sn2024. Each day ends with a 일 계 row that sums its columns: 15,000 cash on
                    ' 2023-12-30 is 5,000 + 10,000.
                    List(f, #2023-12-30#, #2024-01-02#)
                    For r = 0 To f.sprSn.Sheets(0).RowCount - 1
                        ' Column 0 is the tick column, which the send test unticks, so the
                        ' compared texts start at column 1.
                        lines.Add(Line(f.sprSn, r, 1, 14))
                    Next
                End Sub)
        ' date, number, chart, type, name, 수납구분, 마감구분, cash, cash receipt, card, discount,
        ' unpaid, bank transfer, living allowance; ordered by chart within a day
        Assert.Equal({
            "2023-12-30|0001|00000002|05|이외래|수납|퇴원|5,000||||2,500|5,000|3,000",
            "2023-12-30|0002|00000003|04|박수납|수납|중간|10,000||20,000|1,000|||",
            "일 계|||||||15,000||20,000|1,000|2,500|5,000|3,000",
            "2024-01-02|0001|00000001|04|김입원|수납|중간|||8,000|-500|||",
            "2024-01-02|0002|00000003|04|박수납|수납|중간||1,200|||||",
            "일 계||||||||1,200|8,000|-500|||"}, lines)
    End Sub

    <Fact>
    Public Sub ListWithoutTheNotSentFilterGreysSentReceiptsAndReadsEveryYearOfTheRange()
        LoadFixture()
        Dim days As New List(Of String), grey As New List(Of Integer)
        RunMain(Sub(f)
                    List(f, #2022-12-31#, #2024-01-02#, notSent:=False)
                    With f.sprSn.Sheets(0)
                        For r = 0 To .RowCount - 1
                            days.Add(.Cells(r, 1).Value & "")
                            ' ARGB integers are compared because Color equality also compares
                            ' names, so a named grey and FromArgb(192, 192, 192) would not be
                            ' equal.
                            If .Cells(r, 5).BackColor.ToArgb() = Color.FromArgb(192, 192, 192).ToArgb() Then grey.Add(r)
                        Next
                    End With
                End Sub)
        Assert.Equal({"2022-12-31", "일 계", "2023-06-15", "일 계", "2023-12-29", "일 계", "2023-12-30", "2023-12-30", "일 계",
                      "2023-12-31", "일 계", "2024-01-02", "2024-01-02", "일 계"}, days)
        ' Row 9 is the 2023-12-31 receipt, the only grey one. Counting from 0: 2022-12-31, 일 계,
        ' 2023-06-15, 일 계, 2023-12-29, 일 계, two 2023-12-30 rows, 일 계, then 2023-12-31.
        Assert.Equal({9}, grey)
    End Sub

    <Fact>
    Public Sub SendPostsEachPaymentAsItsOwnVoucherFromTheMappingsAndMarksTheReceiptsSent()
        LoadFixture()
        ' The value starts at -1 so that a callback that never ran cannot satisfy the later check
        ' for zero rows.
        Dim left = -1
        Dim said = RunMain(Sub(f)
                               List(f, #2023-12-30#, #2023-12-30#)
                               Press(f.btnSend_sunap)
                               ' Read after sending: with the not-sent filter on, sent receipts
                               ' drop out of the list, subtotal rows included.
                               left = f.sprSn.Sheets(0).RowCount
                           End Sub)
        ' 이외래: cash by bank transfer (field 5), type 05 taking the type 04 mappings; 박수납: cash
        ' (the deleted line 3 mapping left out), card (lines in ac_num order), discount (signed by ac_minus)
        Assert.Equal({
            "20231230/1/1/3/1012/5000/이외래/00000002/이외래/외래 수납(통장)/1100/",
            "20231230/1/2/4/1019/5000//1001//외래 수납(통장)/1100/",
            "20231230/2/1/3/1011/10000/현금수납 00000003 박수납/00000003/박수납/외래 수납(현금)/1100/D1P1U1M1",
            "20231230/2/2/4/1019/10000/20231230-20231230/1001//외래 수납(현금)/1100/",
            "20231230/3/1/4/1019/20000//1001//외래 수납(카드)/1100/",
            "20231230/3/2/3/1013/20000/박수납/00000003/박수납/외래 수납(카드)/1100/",
            "20231230/4/1/3/1014/1000//00000003/박수납/외래 수납(할인)/1100/",
            "20231230/4/1/4/1019/-1000//1001//외래 수납(할인)/1100/"}, Journal())
        ' The query reads the whole table, so any row flagged earlier counts too. The two receipts
        ' sent here have snAuto 2 and 1, as the Excel test shows.
        Assert.Equal({1L, 2L, 3L}, Rows("SELECT sn_auto FROM sn2023 WHERE sn_etc12 = 'Y' ORDER BY sn_auto").Cast(Of DataRow).Select(Function(r) CLng(r(0))))
        Assert.Equal(0, left)
        Assert.Empty(said)
    End Sub

    <Fact>
    Public Sub SendRefusesANegativeDiscountWholeFlipsARefundAndSendsNoUntickedReceipt()
        LoadFixture()
        Dim charts As New List(Of String)
        Dim said = RunMain(Sub(f)
                               List(f, #2024-01-02#, #2024-01-03#)
                               ' Unticks row 1, 박수납 on 2024-01-02, so that receipt must be neither
                               ' posted nor flagged.
                               f.sprSn.Sheets(0).Cells(1, 0).Value = False
                               Press(f.btnSend_sunap)
                               For r = 0 To f.sprSn.Sheets(0).RowCount - 1
                                   charts.Add(f.sprSn.Sheets(0).Cells(r, 3).Value & "")
                               Next
                           End Sub)
        ' The message comes from 김입원's -500 discount on 2024-01-02, and it appears once even
        ' though two receipts are ticked.
        Assert.Equal({"할인금액을 '-'로 저장하셨습니다!" & vbCrLf & "수납내역을 수정하신후 다시 전송 하시기 바랍니다!"}, said)
        ' 김입원's card is not posted either; 이외래's refund (수납구분 5) posts its cash negated, and
        ' ac_minus negates it once more
        Assert.Equal({
            "20240103/1/1/3/1011/9000/이외래/00000002/이외래/입원 수납(현금)/1100/D1P1U1M1",
            "20240103/1/2/4/1019/-9000//1001//입원 수납(현금)/1100/"}, Journal())
        ' Only 이외래's refund on 2024-01-03 is marked sent in sn2024.
        Assert.Equal({3L}, Rows("SELECT sn_auto FROM sn2024 WHERE sn_etc12 = 'Y'").Cast(Of DataRow).Select(Function(r) CLng(r(0))))
        ' The refused and the unticked receipt stay listed, followed by one 일 계 row with an empty
        ' chart. The 2024-01-03 day and its subtotal leave the list.
        Assert.Equal({"00000001", "00000003", ""}, charts)
    End Sub

    <Fact>
    Public Sub ExcelWritesTheListedReceipts()
        LoadFixture()
        Dim title As String = Nothing, sheet As List(Of String) = Nothing
        RunMain(Sub(f)
                    List(f, #2023-12-30#, #2023-12-30#)
                    ' Export runs the press and returns the written rows. The file carries more
                    ' than the 14 compared grid columns: the tick state, start and end dates,
                    ' site, in/out and snAuto. The subtotal row has an empty tick cell.
                    sheet = Export(Sub() Press(f.btnExcel_sunap), title)
                End Sub)
        Assert.Equal("수납데이터(2023-12-30 ~ 2023-12-30)", title)
        Assert.Equal({
            "C|수납일자|영수번호|차트번호|유형|성명|수납구분|마감구분|현금|현금영수증|카드|할인|미수금|통장입금|생활유지비|시작일자|종료일자|사업|외/입|snAuto",
            "True|2023-12-30|0001|00000002|05|이외래|수납|퇴원|5,000||||2,500|5,000|3,000|2023-12-01|2023-12-30|01|2|2",
            "True|2023-12-30|0002|00000003|04|박수납|수납|중간|10,000||20,000|1,000||||2023-12-30|2023-12-30|01|2|1",
            "|일 계|||||||15,000||20,000|1,000|2,500|5,000|3,000|||||"}, sheet)
    End Sub

End Class
