Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread

' The 설정 tab on site 02 (company 2000), the base-department dialog, the grid header toggle and the
' chart lookup of the 비급여 tab. Data: tests/fixture/40-settings.sql.
Public Class SettingsTests

    ' Opens the settings tab on site 02 and picks a category; the form acts when its drop-down closes.
    Private Shared Sub Category(f As frmAcctInterface, gubun As String)
        ' Tab 3 is the settings tab. The site is set before the category's event is fired, so the
        ' site box already holds 02 when the category loads.
        f.tabsetting.SelectedTabIndex = 3
        f.cmbSaup_setup.SelectedValue = "02"
        f.cmbgubun.SelectedValue = gubun
        Fire(f.cmbgubun, "OnDropDownClosed", EventArgs.Empty)
    End Sub

    Private Shared Sub DoubleClick(spr As FpSpread, row As Integer)
        ' The event carries the grid as sender, and column 0 of the given row. The fourth
        ' argument, False, marks a body cell rather than a header, as the header-click test shows.
        Raise(spr, "CellDoubleClick", spr, New CellClickEventArgs(MouseButtons.Left, row, 0, False, False))
    End Sub

    ' The texts of the columns of each grid row, joined by "|".
    Private Shared Function Lines(spr As FpSpread, ParamArray cols() As Integer) As String()
        ' Uses the displayed Text, trimmed, rather than Value. Codes therefore appear as their
        ' shown names, and padding is cut while inner spaces stay, as in "00303   한방손해보험".
        Return Enumerable.Range(0, spr.Sheets(0).RowCount).Select(Function(r) String.Join("|", cols.Select(Function(c) spr.Sheets(0).Cells(r, c).Text.Trim()))).ToArray()
    End Function

    ' The mapping editor: field, in/out, type, account, debit/credit, number, partner, department,
    ' minus, comments 1 to 5 and slip kind.
    Private Shared Function Editing(f As frmAcctInterface) As String
        ' Combos give SelectedValue, so the result holds codes such as 4 for credit, not the shown
        ' texts. Convert.ToString turns an unset value into an empty field.
        Return String.Join("|", New Object() {f.cmbfield.SelectedValue, f.cmbweibgu.SelectedValue, f.cmbYuhyung.SelectedValue, f.cmbcode.SelectedValue,
            f.cmbdrcr.SelectedValue, f.txtnum.Text, f.cmbtrcode.SelectedValue, f.cmbdept0.SelectedValue, f.txtminus.Text, f.cmbcomment1.SelectedValue,
            f.cmbcomment2.SelectedValue, f.cmbcomment3.SelectedValue, f.cmbcomment4.SelectedValue, f.txtcomment5.Text, f.cmblogic.SelectedValue}.
            Select(Function(v) Convert.ToString(v).Trim()))
    End Function

    Private Shared Function Texts(ParamArray controls() As Control) As String
        Return String.Join("|", controls.Select(Function(c) c.Text))
    End Function

    Private Shared Function Account(where As String) As String()
        ' MySQL CONCAT_WS skips NULL arguments, so a NULL column removes its field instead of
        ' leaving an empty one, and the expected texts would shift. Rows come ordered by ac_field,
        ' and where is spliced into the SQL as given.
        Return Rows("SELECT CONCAT_WS('|', ac_field, ac_fieldname, ac_code, ac_weibgu, ac_yuhyung, ac_drcr, ac_num, ac_trcode, ac_trmyung, ac_dept, ac_deptmyung, ac_minus, " &
                    "ac_comment1, ac_comment2, ac_comment3, ac_comment4, ac_comment5, ac_logiccd, ac_dc) FROM account WHERE ac_saup = '02' AND " & where &
                    " ORDER BY ac_field").Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray()
    End Function

    <Fact>
    Public Sub SavingAReceiptMappingStoresItListsItAndClearsTheEditor()
        LoadFixture()
        Dim list As String() = Nothing, editor = ""
        Dim said = RunMain(Sub(f)
                               Category(f, "2")
                               f.cmbfield.SelectedValue = "3" : f.cmbweibgu.SelectedValue = "2" : f.cmbYuhyung.SelectedValue = "06"
                               f.cmbcode.SelectedValue = "40100" : f.cmbdrcr.SelectedValue = "4" : f.txtnum.Text = "2"
                               f.cmbtrcode.SelectedValue = "00301" : f.cmbdept0.SelectedValue = "D302" : f.cmblogic.SelectedValue = "3"
                               f.txtminus.Text = "-" : f.cmbcomment1.SelectedValue = "1" : f.cmbcomment2.SelectedValue = "3" : f.txtcomment5.Text = "카드수납"
                               Press(f.btnSave_setup)
                               list = Lines(f.sprAcct, Enumerable.Range(0, 18).ToArray())
                               editor = Editing(f)
                           End Sub)
        Assert.Empty(said)
        ' The new field-3 row sorts between fields 1 and 5. The partner and department names were
        ' stored from their codes. Field 5 has ac_dc 1 and is absent from the grid list below, so
        ' the list shows only rows with ac_dc 0.
        Assert.Equal({"1|sn_cash|10300|2|04|3|1|||D301|원무과||1|0|0|0||1|0",
                      "3|sn_card|40100|2|06|4|2|00301|한방카드사|D302|한방내과|-|1|3|0|0|카드수납|3|0",
                      "5|sn_tongjang|10300|2|04|3|1||||||0|0|0|0||1|1"}, Account("ac_gubun = '2'"))
        ' The grid shows names for the stored codes: field 3 as 카드, in/out 2 as 외래, debit/credit 4
        ' as 대변, comment 1 as 차트번호 and 3 as 시작일자. Comments coded 0 are blank.
        Assert.Equal({"현금|외래|보험|10300|차변||1|||D301|원무과||차트번호|||||1",
                      "카드|외래|일반|40100|대변||2|00301|한방카드사|D302|한방내과|-|차트번호|시작일자|||카드수납|3"}, list)
        ' After the save the field, account, number, partner, department and text boxes are empty.
        ' In/out 1, type 04, debit/credit 3, comments 0 and slip kind 1 remain in the editor.
        Assert.Equal("|1|04||3|||||0|0|0|0||1", editor)
    End Sub

    <Fact>
    Public Sub DoubleClickingAClaimMappingFillsTheEditor()
        LoadFixture()
        Dim editor = ""
        RunMain(Sub(f)
                    Category(f, "3")
                    ' Row 1 of the claim list is gi_chung; every value of its account row,
                    ' including department A with no department name, lands in the editor.
                    DoubleClick(f.sprAcct, 1)
                    editor = Editing(f)
                End Sub)
        Assert.Equal("2|2|08|40100|4|2|00302|A|-|5|2|0|0|청구|4", editor)
    End Sub

    <Fact>
    Public Sub DeletingAMappingMarksItAndTheListDropsIt()
        LoadFixture()
        Dim list As String() = Nothing
        RunMain(Sub(f)
                    Category(f, "3")
                    DoubleClick(f.sprAcct, 0)
                    ' Row 0 is gi_bon. The delete keeps the row and sets its ac_dc to 1, so the
                    ' account query still returns it while the grid drops it.
                    Press(f.btnDel_setup)
                    list = Lines(f.sprAcct, 0, 1, 2, 3)
                End Sub)
        Assert.Equal({"1|gi_bon|10300|1|07|3|1||||||1|0|0|0||1|1",
                      "2|gi_chung|40100|2|08|4|2|00302|근로복지공단|A||-|5|2|0|0|청구|4|0"}, Account("ac_gubun = '3'"))
        Assert.Equal({"청구금액|외래|산재|40100"}, list)
    End Sub

    <Fact>
    Public Sub NonCoveredMappingIsItsOneFieldWithoutPartnerWhateverTheLastCategoryChose()
        LoadFixture()
        Dim list As String() = Nothing
        RunMain(Sub(f)
                    Category(f, "2")
                    f.cmbtrcode.SelectedValue = "00301"
                    ' The partner 00301 chosen under category 2 is not stored: the saved
                    ' non-covered row has an empty partner code.
                    Category(f, "1")
                    f.cmbcode.SelectedValue = "40100" : f.cmbdrcr.SelectedValue = "4" : f.txtnum.Text = "1" : f.cmbdept0.SelectedValue = "D301"
                    Press(f.btnSave_setup)
                    list = Lines(f.sprAcct, 0, 1, 2, 3, 4, 7, 9, 12)
                End Sub)
        ' No field was picked, yet the row is stored as field 1, jy_yscode. In/out 1 and type 04
        ' come from the editor's post-save state, debit/credit 4 from this test, and comment 1 is
        ' stored as 4.
        Assert.Equal({"1|jy_yscode|40100|1|04|4|1|||D301|원무과||4|0|0|0||1|0"}, Account("ac_gubun = '1'"))
        Assert.Equal({"비급여|입원|보험|40100|대변||D301|비급여코드"}, list)
    End Sub

    <Fact>
    Public Sub SavesRefuseAMappingWithoutFieldAccountOrNumberAndABaseRowWithoutType()
        LoadFixture()
        Dim dialog As List(Of String) = Nothing
        Dim said = RunMain(Sub(f)
                               Category(f, "3")
                               f.cmbfield.Text = ""
                               Press(f.btnSave_setup)
                               f.cmbfield.SelectedValue = "1" : f.cmbcode.Text = ""
                               Press(f.btnSave_setup)
                               f.cmbcode.SelectedValue = "10300" : f.txtnum.Text = ""
                               Press(f.btnSave_setup)
                               ' Messages shown inside the base dialog come back from Run,
                               ' separate from the form's own messages.
                               dialog = Run(Sub() Press(f.btnBase),
                                            Sub(d)
                                                Dim k = DirectCast(d, frmAcctKicho)
                                                k.cmbSaup.SelectedValue = "02"
                                                k.cmbYuhyung.Text = ""
                                                k.btnSave.PerformClick()
                                                k.btnExit.PerformClick()
                                            End Sub)
                           End Sub)
        Assert.Equal({"항목이 선택되지 않았습니다!", "계정코드가 선택되지 않았습니다!", "순번이 입력되지 않았습니다!"}, said)
        Assert.Equal({"유형을 확인하세요!"}, dialog)
        ' Both counts equal the fixture's rows for site 02, so no refused save wrote anything.
        Assert.Equal(4, Rows("SELECT * FROM account WHERE ac_saup = '02'").Count)
        Assert.Equal(3, Rows("SELECT * FROM acctbase WHERE ab_saup = '02'").Count)
    End Sub

    <Fact>
    Public Sub MatchingABusinessPlaceToAPartnerShowsThePartnerInTheList()
        LoadFixture()
        Dim opened As String() = Nothing, list As String() = Nothing, picked = ""
        RunMain(Sub(f)
                    Category(f, "4")
                    ' Category 4 lists business places with their partner in column 3; 2345678
                    ' starts with none.
                    opened = Lines(f.sprSaupKiho, 0, 3)
                    f.cmbCode1.SelectedValue = "2345678" : f.cmbCode2.SelectedValue = "00302"
                    Press(f.btnSave_setup)
                    list = Lines(f.sprSaupKiho, 0, 1, 2, 3, 4)
                    ' Double-clicking row 0 loads that place's number and partner code back into
                    ' the two combos.
                    DoubleClick(f.sprSaupKiho, 0)
                    picked = f.cmbCode1.SelectedValue & "|" & f.cmbCode2.SelectedValue
                End Sub)
        Assert.Equal({"1234567|00303   한방손해보험", "2345678|"}, opened)
        Assert.Equal({"1234567|한방손보|00303|00303   한방손해보험|07", "2345678|산재사업장|00302|00302   근로복지공단|08"}, list)
        ' The match is stored as the partner code in jh_etc2 of the business place's row.
        Assert.Equal("00302", Rows("SELECT jh_etc2 FROM jh WHERE jh_saupkiho = '2345678'")(0)(0))
        Assert.Equal("1234567|00303", picked)
    End Sub

    <Fact>
    Public Sub ExcelOfTheCodeListWritesTheListedCodes()
        LoadFixture()
        Dim grid As String() = Nothing, file As List(Of String) = Nothing
        RunMain(Sub(f)
                    Category(f, "0")
                    grid = Lines(f.sprBigupList, 0, 1, 2, 3, 4)
                    file = Export(AddressOf f.btnExcel.PerformClick, Nothing)
                End Sub)
        Assert.Equal("비급여코드|명칭|부서코드|부서명칭|비고", file(0))
        ' Both sides are compared item by item, so the file must keep the grid's order as well as
        ' its rows.
        Assert.Equal(grid, file.Skip(1))
        Assert.Contains("SET001|약침|D301|원무과|", grid)
        Assert.Contains("SET002|추나|D302|한방내과|", grid)
        ' SET003 is in neither the grid nor the file, so whatever the list leaves out the export
        ' leaves out too.
        Assert.DoesNotContain(grid, Function(l) l.StartsWith("SET003"))
    End Sub

    <Fact>
    Public Sub BaseDialogListsTheSiteAndSavesATypeAndCase()
        LoadFixture()
        Dim before As String() = Nothing, after As String() = Nothing
        RunMain(Sub(f)
                    f.tabsetting.SelectedTabIndex = 3
                    Run(Sub() Press(f.btnBase),
                        Sub(d)
                            Dim k = DirectCast(d, frmAcctKicho)
                            k.cmbSaup.SelectedValue = "02"
                            ' Firing the drop-down event loads site 02's base rows. Each row holds
                            ' type name, in/out name, partner, department, site, type code, in/out
                            ' code and the ab_dc flag.
                            Fire(k.cmbSaup, "OnDropDownClosed", EventArgs.Empty)
                            before = Lines(k.sprAcctbase, Enumerable.Range(0, 10).ToArray())
                            k.cmbYuhyung.SelectedValue = "05" : k.cmbweibgu.SelectedValue = "2" : k.cmbdept.SelectedValue = "S301"
                            k.cmbtrcode.SelectedValue = "00101"
                            ' Type 05 with in/out 2 is saved with the partner and department names
                            ' looked up from their codes. The refreshed list shows it first, ahead
                            ' of the rows it already had.
                            k.btnSave.PerformClick()
                            after = Lines(k.sprAcctbase, 0, 1, 4, 5)
                            k.btnExit.PerformClick()
                        End Sub)
                End Sub)
        Assert.Equal({"자보|입원|||S301|기초총무|02|07|1|0", "산재|외래|||S301|기초총무|02|08|2|0"}, before)
        Assert.Equal({"의료급여|외래|S301|기초총무", "자보|입원|S301|기초총무", "산재|외래|S301|기초총무"}, after)
        Assert.Equal("00101|기초거래처|S301|기초총무|0", Rows("SELECT CONCAT_WS('|', ab_trcode, ab_trmyung, ab_dept, ab_deptmyung, ab_dc) FROM acctbase WHERE ab_saup = '02' AND ab_weibgu = '2' AND ab_yuhyung = '05'")(0)(0))
    End Sub

    <Fact>
    Public Sub BaseDialogDoubleClickFillsTheEditorAndDeleteRemovesThatTypeAndCase()
        LoadFixture()
        Dim editor = "", after As String() = Nothing
        RunMain(Sub(f)
                    f.tabsetting.SelectedTabIndex = 3
                    Run(Sub() Press(f.btnBase),
                        Sub(d)
                            Dim k = DirectCast(d, frmAcctKicho)
                            k.cmbSaup.SelectedValue = "02"
                            Fire(k.cmbSaup, "OnDropDownClosed", EventArgs.Empty)
                            ' The site box is moved off 02 before the double-click, so the 02 in
                            ' the editor can only come from the clicked row.
                            k.cmbSaup.SelectedIndex = 0
                            DoubleClick(k.sprAcctbase, 1)
                            editor = String.Join("|", k.cmbSaup.SelectedValue, k.cmbYuhyung.SelectedValue, k.cmbweibgu.SelectedValue, k.cmbdept.SelectedValue)
                            ' This delete removes the row: the site's count drops from the
                            ' fixture's three to two, unlike a mapping delete, which only sets
                            ' ac_dc.
                            k.btnDel.PerformClick()
                            after = Lines(k.sprAcctbase, 6, 7, 8)
                            k.btnExit.PerformClick()
                        End Sub)
                End Sub)
        Assert.Equal("02|08|2|S301", editor)
        Assert.Equal({"02|07|1"}, after)
        Assert.Equal(2, Rows("SELECT * FROM acctbase WHERE ab_saup = '02'").Count)
    End Sub

    <Fact>
    Public Sub HeaderOfTheCheckColumnTicksThenUnticksEveryRowUpToTheLastWithData()
        LoadFixture()
        Dim ticked = "", unticked = "", ignored = ""
        RunMain(Sub(f)
                    f.tabsetting.SelectedTabIndex = 1
                    Dim s = f.sprBigup.Sheets(0)
                    ' Only rows 0 and 1 get a chart number, so row 2 tells whether the header tick
                    ' stops at the last row with data.
                    s.RowCount = 3
                    s.Cells(0, 2).Value = "00000001" : s.Cells(1, 2).Value = "00000002"
                    ' Convert.ToString shows a never-ticked cell as empty, and the column 0 label
                    ' is appended to show the header state.
                    Dim ticks = Function() String.Join("|", Enumerable.Range(0, 3).Select(Function(r) Convert.ToString(s.Cells(r, 0).Value))) & "|" & s.Columns(0).Label
                    Dim click = Sub(row As Integer, col As Integer, header As Boolean) Raise(f.sprBigup, "CellClick", f.sprBigup, New CellClickEventArgs(MouseButtons.Left, row, col, header, False))
                    click(0, 0, True)
                    ticked = ticks()
                    ' A header click on another column and a click on a body cell leave the ticks
                    ' and the label as they were.
                    click(0, 2, True) : click(1, 0, False)
                    ignored = ticks()
                    click(0, 0, True)
                    unticked = ticks()
                End Sub)
        Assert.Equal("True|True||U", ticked)
        Assert.Equal(ticked, ignored)
        Assert.Equal("False|False||C", unticked)
    End Sub

    <Fact>
    Public Sub ChartLookupPadsTheNumberClearsAnUnknownChartAndAllDisablesIt()
        LoadFixture()
        Dim found = "", unknown = "", all = ""
        RunMain(Sub(f)
                    f.tabsetting.SelectedTabIndex = 1
                    ' The chart box is usable only with chkAll off.
                    f.chkAll.Checked = False
                    Dim enter = Sub(text As String)
                                    f.txtChart.Text = text
                                    Fire(f.txtChart, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                End Sub
                    ' Enter pads 2 to the eight digits 00000002 and shows that chart's name; the
                    ' unknown chart 99 clears the box.
                    enter("2")
                    found = Texts(f.txtChart, f.lblSuname) & "|" & f.pnlChart.Enabled
                    enter("99")
                    unknown = f.txtChart.Text
                    ' Ticking chkAll clears the chart and name and disables the chart panel.
                    f.chkAll.Checked = True
                    all = Texts(f.txtChart, f.lblSuname) & "|" & f.pnlChart.Enabled
                End Sub)
        Assert.Equal("00000002|이외래|True", found)
        Assert.Equal("", unknown)
        Assert.Equal("||False", all)
    End Sub

End Class
