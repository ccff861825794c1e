' Drives the settings view of the accounting-interface form. Choosing a category in cmbgubun swaps
' which panel is shown and binds that category's option combos. It then loads trading-partner or
' department codes for the company found from the selected business place, and refills sprAcct
' from the account table. On load, stored codes in ac_field and ac_comment1–4 are turned into
' labels. CommentConv holds the same code-to-label tables that bigupSetting and snSetting offer in
' their combos, so the two sides must change together. Clicking the first column header of any of
' the four list spreads toggles every check box in column 0.
Option Strict Off
Option Explicit On

Imports pelnodexModCommon
Imports MySql.Data.MySqlClient

Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    '진료과토글버튼   및 모두선택 선택시 
    Private Sub sprSn_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSn.CellClick, sprBigup.CellClick, sprGi.CellClick, sprList.CellClick
        Dim tmpVal As String

        ' Only a header click on the first column (index 0 or less) acts. The header label doubles
        ' as the toggle state: "U" flips to "C" and clears every check, while any other label,
        ' including the initial one, flips to "U" and sets every check. Option Strict Off lets
        ' sender be used late-bound, so one handler serves all four spreads.
        If e.ColumnHeader Then
            If e.Column <= 0 Then
                With sender.Sheets(0)
                    tmpVal = .Columns(0).Label
                    .Columns(0).Label = IIf(tmpVal = "U", "C", "U")
                    If tmpVal = "U" Then
                        SpreadCheck(sender.Sheets(0), False, e.Column, e.Row)
                    Else
                        SpreadCheck(sender.Sheets(0), True, e.Column, e.Row)
                    End If
                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes Check into column 0 of each row from 0 through the last row holding data, and rows
    ''' below that are left untouched. A last-row result below zero gives the For loop no
    ''' iterations, so nothing is written.
    ''' </summary>
    Private Sub SpreadCheck(ByVal Spr As FarPoint.Win.Spread.SheetView, ByVal Check As Boolean, ByVal rCol As Integer, ByVal rRow As Integer)
        Dim i As Integer
        With Spr
            For i = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                .Cells(i, 0).Value = Check
            Next i
        End With
    End Sub

    Private Sub chkAll_CheckValueChanged(sender As Object, e As EventArgs) Handles chkAll.CheckValueChanged
        ' Checking chkAll means no single chart is targeted: the chart number and patient name are
        ' blanked and the chart panel is locked so they can't be refilled. Unchecking only unlocks
        ' the panel and leaves both fields empty.
        If chkAll.CheckState = CheckState.Checked Then
            txtChart.Text = ""
            lblSuname.Text = ""
            pnlChart.Enabled = False
        Else
            pnlChart.Enabled = True
        End If
    End Sub

#Region "구분선택 후"
    Private Sub cmbgubun_DropDownClosed(sender As Object, e As EventArgs) Handles cmbgubun.DropDownClosed
        Dim strGubun As String = cmbgubun.SelectedValue
        Dim strCoCd As String

        ' An empty selection leaves every panel, combo and list as it was.
        If strGubun = "" Then Exit Sub

        ' Val reads the category code as a number. 0 loads and shows the pnlBigup list, and 1–3
        ' share pnlSn and sprAcct after binding their own combo options. 4 shows the
        ' business-place panel with cmbweibgu and cmbdept0 locked. Each branch hides the other
        ' panels, so only one is visible afterwards.
        Select Case Val(strGubun)
            Case 0
                '빅업리스트
                BigupListLoad()
                lblys.Text = ""
                pnlSn.Visible = False
                pnlSaupkiho.Visible = False
                pnlBigup.Dock = DockStyle.Fill
                sprBigupList.Dock = DockStyle.Fill
                pnlBigup.Visible = True
            Case 1
                '비급여
                Call bigupSetting()
                cmbweibgu.Enabled = True
                cmbdept0.Enabled = True
                cmbYuhyung.SelectedIndex = 0
                pnlSn.Dock = DockStyle.Fill
                sprAcct.Dock = DockStyle.Fill
                pnlSn.Visible = True
                pnlSaupkiho.Visible = False
                pnlBigup.Visible = False

            Case 2
                '수납
                Call snSetting()
                cmbweibgu.Enabled = True
                cmbdept0.Enabled = True
                pnlSn.Dock = DockStyle.Fill
                sprAcct.Dock = DockStyle.Fill
                pnlSn.Visible = True
                pnlBigup.Visible = False
                pnlSaupkiho.Visible = False

            Case 3
                '기이월
                Call giSetting()
                cmbweibgu.Enabled = True
                cmbdept0.Enabled = True
                pnlSn.Dock = DockStyle.Fill
                sprAcct.Dock = DockStyle.Fill
                pnlSn.Visible = True
                pnlBigup.Visible = False
                pnlSaupkiho.Visible = False

            Case 4
                '사업기호
                cmbYuhyung.SelectedIndex = 0
                cmbweibgu.Enabled = False
                cmbdept0.Enabled = False
                pnlSn.Visible = False
                pnlBigup.Visible = False
                pnlSaupkiho.Dock = DockStyle.Fill
                sprSaupKiho.Dock = DockStyle.Fill
                pnlSaupkiho.Visible = True
        End Select

        '회사코드
        strCoCd = fenvaZa.modAcctInterface.CoCdSearch(Replace(WKSREC(cmbSaup_setup.SelectedValue).SaupNo, "-", ""))

        ' The company code comes from SaupNo with dashes removed, so "123-45-67890" becomes
        ' "1234567890". strGubun stays a string; with Option Strict Off the comparisons with 4 and
        ' 0 convert it to a number. Category 1 loads no trading-partner list, and category 4 fills
        ' cmbCode2 instead of cmbtrcode; the business places are listed after it, so their partner
        ' names can be found there.
        If Val(strGubun) > 1 Then
            If strGubun = 4 Then
                fenvaZa.modAcctInterface.TrCodeSearch(cmbCode2, strCoCd, 0)
                Call SaupkihoSetting()
            Else
                fenvaZa.modAcctInterface.TrCodeSearch(cmbtrcode, strCoCd, 0)
            End If
        ElseIf strGubun = 0 Then
            ' Category 0 loads department codes into cmbdept1 instead of a trading-partner list.
            fenvaZa.modAcctInterface.DeptCodeSearch(cmbdept1, strCoCd, 1)
        End If

        '계정과목
        If strGubun > 0 Then
            ' Category 0 shows no account rows, so only 1–4 refill sprAcct, and this runs after
            ' the combos above have been rebound.
            AccountList()
        End If
    End Sub
#End Region

#Region "계정과목리스트"
    ''' <summary>
    ''' Rebuilds sprAcct from the account rows of the selected business place and category, skipping
    ''' rows whose ac_dc is '1'. Rows are ordered by ac_field, then ac_weibgu, ac_yuhyung, ac_bigup,
    ''' ac_num and ac_drcr, so related entries sit together.
    ''' </summary>
    Private Sub AccountList()
        Dim strSQL As String
        Dim dt As DataTable
        Dim strSaup As String
        Dim i As Integer
        Dim strGubun As String

        strSaup = cmbSaup_setup.SelectedValue
        strGubun = cmbgubun.SelectedValue

        With sprAcct.Sheets(0)
            ' The sheet is emptied first, so a query that returns no rows leaves it blank instead
            ' of still showing the previous category.
            If .RowCount > 0 Then
                .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
            End If

            .RowCount = 0
        End With

        strSQL = " SELECT * FROM account "
        ' Both values are escaped with MySqlHelper.EscapeString and then quoted. Appending ""
        ' turns a Nothing SelectedValue into an empty string before escaping.
        strSQL = strSQL & " WHERE ac_saup = '" & MySqlHelper.EscapeString(strSaup & "") & "' "
        strSQL = strSQL & " AND ac_gubun = '" & MySqlHelper.EscapeString(strGubun & "") & "'"
        strSQL = strSQL & " AND ac_dc <> '1' "
        strSQL = strSQL & " ORDER BY ac_field, ac_weibgu, ac_yuhyung, ac_bigup, ac_num, ac_drcr "

        dt = My_SELECT(myCon, strSQL, "")

        If dt.Rows.Count > 0 Then

            With sprAcct.Sheets(0)
                i = 0
                ' Rows are written by position i, so the sheet keeps the query's ORDER BY.
                .RowCount = dt.Rows.Count

                For Each dtrow As DataRow In dt.Rows
                    ' DoEvents lets the form repaint and take input between rows while a long list
                    ' fills.
                    System.Windows.Forms.Application.DoEvents()
                    ' Column 0 gets a category-specific label. Category 1 writes fixed text, and 2
                    ' and 3 look up the ac_field code in their own table, where a code outside the
                    ' table leaves the cell blank. Category 4 asks SaupkihoMyungSearch for the
                    ' name. Column 5, which holds ac_bigup, is hidden only for category 1.
                    Select Case Val(strGubun)
                        Case 1      '비급여
                            .Cells(i, 0).Value = "비급여"
                            .Columns(5).Visible = False
                        Case 2

                            Select Case Val(Trim(dtrow("ac_field") & ""))
                                Case 1
                                    .Cells(i, 0).Value = "현금"
                                Case 2
                                    .Cells(i, 0).Value = "현금영수증"
                                Case 3
                                    .Cells(i, 0).Value = "카드"
                                Case 4
                                    .Cells(i, 0).Value = "할인금액"
                                Case 5
                                    .Cells(i, 0).Value = "통장입금"

                            End Select

                            .Columns(5).Visible = True
                        Case 3
                            Select Case Val(Trim(dtrow("ac_field") & ""))
                                Case 1
                                    .Cells(i, 0).Value = "본인부담금"
                                Case 2
                                    .Cells(i, 0).Value = "청구금액"
                                Case 3
                                    .Cells(i, 0).Value = "장애인의료비"
                                Case 4
                                    .Cells(i, 0).Value = "지원금"
                                Case 5
                                    .Cells(i, 0).Value = "지원금(희귀)"
                                Case 6
                                    .Cells(i, 0).Value = "상한초과금"
                                Case 7
                                    .Cells(i, 0).Value = "보훈청구액"
                            End Select

                            .Columns(5).Visible = True

                        Case 4
                            ' Category 4 stores a business-place code in ac_field, and the label
                            ' comes from SaupkihoMyungSearch.
                            .Cells(i, 0).Value = SaupkihoMyungSearch(Trim(dtrow("ac_field") & ""))
                            .Columns(5).Visible = True
                    End Select

                    ' Only ac_weibgu "1" shows as "입원"; every other value, blank included, shows
                    ' "외래". Likewise only ac_drcr "3" shows "차변", and anything else shows "대변".
                    .Cells(i, 1).Value = IIf(Trim(dtrow("ac_weibgu") & "") = "1", "입원", "외래")
                    .Cells(i, 2).Value = fenvaZa.modAcctInterface.YuhyungMyungSearch(Trim(dtrow("ac_yuhyung") & ""))
                    .Cells(i, 3).Value = Trim(dtrow("ac_code") & "")
                    .Cells(i, 4).Value = IIf(Trim(dtrow("ac_drcr") & "") = "3", "차변", "대변")
                    .Cells(i, 5).Value = Trim(dtrow("ac_bigup") & "")
                    .Cells(i, 6).Value = Trim(dtrow("ac_num") & "")
                    .Cells(i, 7).Value = Trim(dtrow("ac_trcode") & "")
                    .Cells(i, 8).Value = Trim(dtrow("ac_trmyung") & "")
                    .Cells(i, 9).Value = Trim(dtrow("ac_dept") & "")
                    .Cells(i, 10).Value = Trim(dtrow("ac_deptmyung") & "")
                    .Cells(i, 11).Value = Trim(dtrow("ac_minus") & "")
                    ' Columns 12–15 show the comment codes as labels through CommentConv, while
                    ' columns 18–21 keep the raw codes from the same fields. In category 2, for
                    ' example, an ac_comment1 of "3" shows "시작일자" in column 12 and "3" in column
                    ' 18. ac_comment5 in column 16 is shown as stored.
                    .Cells(i, 12).Value = CommentConv(Val(strGubun), Trim(dtrow("ac_comment1") & ""))
                    .Cells(i, 13).Value = CommentConv(Val(strGubun), Trim(dtrow("ac_comment2") & ""))
                    .Cells(i, 14).Value = CommentConv(Val(strGubun), Trim(dtrow("ac_comment3") & ""))
                    .Cells(i, 15).Value = CommentConv(Val(strGubun), Trim(dtrow("ac_comment4") & ""))
                    .Cells(i, 16).Value = Trim(dtrow("ac_comment5") & "")
                    .Cells(i, 17).Value = Trim(dtrow("ac_logiccd") & "")
                    .Cells(i, 18).Value = Trim(dtrow("ac_comment1") & "")
                    .Cells(i, 19).Value = Trim(dtrow("ac_comment2") & "")
                    .Cells(i, 20).Value = Trim(dtrow("ac_comment3") & "")
                    .Cells(i, 21).Value = Trim(dtrow("ac_comment4") & "")
                    .Cells(i, 22).Value = Trim(dtrow("ac_code07") & "")
                    ' Column 23 keeps the raw ac_yuhyung code next to the name shown in column 2.
                    .Cells(i, 23).Value = Trim(dtrow("ac_yuhyung") & "")

                    i += 1
                Next dtrow
            End With
        End If
    End Sub
#End Region

#Region "코멘트전환"
    ''' <summary>
    ''' Maps a comment code to its label for categories 1–3, using the codes the comment combos
    ''' offer. Category 4, any other category, code 0 or an unknown code all return an empty string.
    ''' Val reads the code: "2" with category 1 gives "진료실", and a blank code reads as 0 and gives
    ''' "". Categories 2 and 3 share codes 1–4, and only 3 has code 5.
    ''' </summary>
    Private Function CommentConv(ByVal Gubun As Integer, ByVal Com As String) As Object
        Dim CommentString As String = ""

        Select Case Gubun
            Case 1      '비급여
                Select Case Val(Com)
                    Case 1
                        CommentString = "차트번호"
                    Case 2
                        CommentString = "진료실"
                    Case 3
                        CommentString = "진료일자"
                    Case 4
                        CommentString = "비급여코드"
                End Select
            Case 2      '수납
                Select Case Val(Com)
                    Case 1
                        CommentString = "차트번호"
                    Case 2
                        CommentString = "수진자명"
                    Case 3
                        CommentString = "시작일자"
                    Case 4
                        CommentString = "종료일자"
                End Select
            Case 3      '기이월
                Select Case Val(Com)
                    Case 1
                        CommentString = "차트번호"
                    Case 2
                        CommentString = "수진자명"
                    Case 3
                        CommentString = "시작일자"
                    Case 4
                        CommentString = "종료일자"
                    Case 5
                        CommentString = "청구유형"
                End Select

        End Select

        CommentConv = CommentString
    End Function
#End Region

#Region "비급여셋팅"
    ''' <summary>
    ''' Binds the category 1 option combos. Each combo gets its own Dictionary wrapped in a
    ''' BindingSource, so its items are key/value pairs: Value is the "code name" text shown, and
    ''' Key is the bare code read back. SelectedIndex counts items in the order they were added.
    ''' </summary>
    Private Sub bigupSetting()
        Dim dicField As New Dictionary(Of String, String)
        Dim dicCom1 As New Dictionary(Of String, String)
        Dim dicCom2 As New Dictionary(Of String, String)
        Dim dicCom3 As New Dictionary(Of String, String)
        Dim dicCom4 As New Dictionary(Of String, String)

        With cmbfield
            ' The blank " " entry sits first, so SelectedIndex 1 picks code "1", the only field
            ' this category offers.
            dicField.Add(" ", " ")
            dicField.Add("1", "1 " & "비급여코드")
            .DataSource = New BindingSource(dicField, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 1
        End With

        '2013.03.19 추가
        Call KibonSetting(1)

        ' Comment codes 0–4 match CommentConv's category 1 table, and 0 means no comment.
        With cmbcomment1
            dicCom1.Add("0", "0 " & "없음")
            dicCom1.Add("1", "1 " & "차트번호")
            dicCom1.Add("2", "2 " & "진료실")
            dicCom1.Add("3", "3 " & "진료일자")
            dicCom1.Add("4", "4 " & "비급여코드")

            .DataSource = New BindingSource(dicCom1, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            ' Index 4 is key "4", so the first comment defaults to the 비급여코드 entry while the other
            ' three default to "0".
            .SelectedIndex = 4
        End With

        With cmbcomment2
            dicCom2.Add("0", "0 " & "없음")
            dicCom2.Add("1", "1 " & "차트번호")
            dicCom2.Add("2", "2 " & "진료실")
            dicCom2.Add("3", "3 " & "진료일자")
            dicCom2.Add("4", "4 " & "비급여코드")
            .DataSource = New BindingSource(dicCom2, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With

        With cmbcomment3
            dicCom3.Add("0", "0 " & "없음")
            dicCom3.Add("1", "1 " & "차트번호")
            dicCom3.Add("2", "2 " & "진료실")
            dicCom3.Add("3", "3 " & "진료일자")
            dicCom3.Add("4", "4 " & "비급여코드")
            .DataSource = New BindingSource(dicCom3, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With

        With cmbcomment4
            dicCom4.Add("0", "0 " & "없음")
            dicCom4.Add("1", "1 " & "차트번호")
            dicCom4.Add("2", "2 " & "진료실")
            dicCom4.Add("3", "3 " & "진료일자")
            dicCom4.Add("4", "4 " & "비급여코드")
            .DataSource = New BindingSource(dicCom4, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
    End Sub
#End Region

#Region "수납셋팅"
    ''' <summary>
    ''' Binds the category 2 option combos the same way. Here every combo starts on its first item,
    ''' so cmbfield shows the blank entry until a payment type is picked, and all four comments
    ''' start at "0".
    ''' </summary>
    Private Sub snSetting()
        Dim dicField As New Dictionary(Of String, String)
        Dim dicCom1 As New Dictionary(Of String, String)
        Dim dicCom2 As New Dictionary(Of String, String)
        Dim dicCom3 As New Dictionary(Of String, String)
        Dim dicCom4 As New Dictionary(Of String, String)

        With cmbfield
            ' Field codes 1–5 match the labels AccountList writes in column 0 for category 2, so
            ' both lists must stay in step.
            dicField.Add(" ", " ")
            dicField.Add("1", "1 " & "현금")
            dicField.Add("2", "2 " & "현금영수증")
            dicField.Add("3", "3 " & "카드")
            dicField.Add("4", "4 " & "할인금액")
            dicField.Add("5", "5 " & "통장입금")
            .DataSource = New BindingSource(dicField, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With

        '2013.03.19 추가
        Call KibonSetting(2)


        With cmbcomment1
            ' Comment codes 0–4 match CommentConv's category 2 table. Adding a code here without
            ' adding it there would show an empty label in sprAcct.
            dicCom1.Add("0", "0 " & "없음")
            dicCom1.Add("1", "1 " & "차트번호")
            dicCom1.Add("2", "2 " & "수진자명")
            dicCom1.Add("3", "3 " & "시작일자")
            dicCom1.Add("4", "4 " & "종료일자")

            .DataSource = New BindingSource(dicCom1, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With

        With cmbcomment2
            dicCom2.Add("0", "0 " & "없음")
            dicCom2.Add("1", "1 " & "차트번호")
            dicCom2.Add("2", "2 " & "수진자명")
            dicCom2.Add("3", "3 " & "시작일자")
            dicCom2.Add("4", "4 " & "종료일자")
            .DataSource = New BindingSource(dicCom2, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With

        With cmbcomment3
            dicCom3.Add("0", "0 " & "없음")
            dicCom3.Add("1", "1 " & "차트번호")
            dicCom3.Add("2", "2 " & "수진자명")
            dicCom3.Add("3", "3 " & "시작일자")
            dicCom3.Add("4", "4 " & "종료일자")
            .DataSource = New BindingSource(dicCom3, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With

        With cmbcomment4
            dicCom4.Add("0", "0 " & "없음")
            dicCom4.Add("1", "1 " & "차트번호")
            dicCom4.Add("2", "2 " & "수진자명")
            dicCom4.Add("3", "3 " & "시작일자")
            dicCom4.Add("4", "4 " & "종료일자")

            .DataSource = New BindingSource(dicCom4, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
    End Sub
#End Region

End Class
