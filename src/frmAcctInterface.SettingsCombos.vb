' Fills the form's lookup combo boxes and grids, and handles two buttons. Each fixed list is built
' as a key-to-label Dictionary and bound through its own BindingSource, with Key as the value and
' Value as the display text. KibonSetting loads the company code once, then feeds it to the
' account, department and trading-partner lookups. btnSend_bigup_Click reads the ticked rows of
' sprBigup into a BigupRecord and sends each in turn. btnChasu_Click loads the claim list only
' when the month has changed or the list is empty.
Option Explicit On

Imports pelnodexModCommon.modCommon

Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Builds the field list and four identical comment-slot lists, and runs KibonSetting with a
    ''' mode other than 1. Each combo gets its own dictionary and BindingSource because controls
    ''' bound to one shared BindingSource share its current position, so picking an entry in one
    ''' slot would move the others.
    ''' </summary>
    Private Sub giSetting()
        Dim dicField As New Dictionary(Of String, String)
        Dim dicCom1 As New Dictionary(Of String, String)
        Dim dicCom2 As New Dictionary(Of String, String)
        Dim dicCom3 As New Dictionary(Of String, String)
        Dim dicCom4 As New Dictionary(Of String, String)
        With Me.cmbfield
            ' A blank first entry means SelectedIndex 0 leaves no field chosen.
            dicField.Add(" ", " ")
            dicField.Add("1", "1 본인부담금")
            dicField.Add("2", "2 청구금액")
            dicField.Add("3", "3 장애인의료비")
            dicField.Add("4", "4 지원금")
            dicField.Add("5", "5 지원금(희귀)")
            dicField.Add("6", "6 상한초과금")
            dicField.Add("7", "7 보훈청구액")
            .DataSource = New BindingSource(dicField, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
        ' Because Gubun is 3 here, KibonSetting hides the lblBigup/cmbBigup pair and enables the
        ' in/out and trading-partner combos.
        Call KibonSetting(3)

        With Me.cmbcomment1
            dicCom1.Add("0", "0 없음")
            dicCom1.Add("1", "1 차트번호") : dicCom1.Add("2", "2 수진자명")
            dicCom1.Add("3", "3 시작일자") : dicCom1.Add("4", "4 종료일자")
            dicCom1.Add("5", "5 청구유형")
            .DataSource = New BindingSource(dicCom1, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
        With Me.cmbcomment2
            dicCom2.Add("0", "0 없음")
            dicCom2.Add("1", "1 차트번호") : dicCom2.Add("2", "2 수진자명")
            dicCom2.Add("3", "3 시작일자") : dicCom2.Add("4", "4 종료일자")
            dicCom2.Add("5", "5 청구유형")
            .DataSource = New BindingSource(dicCom2, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
        With Me.cmbcomment3
            dicCom3.Add("0", "0 없음")
            dicCom3.Add("1", "1 차트번호") : dicCom3.Add("2", "2 수진자명")
            dicCom3.Add("3", "3 시작일자") : dicCom3.Add("4", "4 종료일자")
            dicCom3.Add("5", "5 청구유형")
            .DataSource = New BindingSource(dicCom3, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With
        With Me.cmbcomment4
            dicCom4.Add("0", "0 없음")
            dicCom4.Add("1", "1 차트번호") : dicCom4.Add("2", "2 수진자명")
            dicCom4.Add("3", "3 시작일자") : dicCom4.Add("4", "4 종료일자")
            dicCom4.Add("5", "5 청구유형")
            .DataSource = New BindingSource(dicCom4, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With

    End Sub

    ''' <summary>
    ''' Reloads sprSaupKiho from jh rows of type 07 or 08 and rebinds cmbCode1 to the same codes. If
    ''' the query returns no rows, the grid stays empty and cmbCode1 keeps its previous list.
    ''' </summary>
    Private Sub SaupkihoSetting()
        Dim strSQL As String
        Dim myDT As DataTable

        Dim mylen As Integer
        Dim nRow As Integer
        Dim i As Integer
        Dim kCode As String

        Dim myCodeJabo As New Dictionary(Of String, String)

        With Me.sprSaupKiho.Sheets(0)

            ' ClearRange runs only when rows exist, because RowCount - 1 would be -1 on an empty
            ' sheet.
            If .RowCount > 0 Then
                .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
            End If

            .RowCount = 0
        End With

        strSQL = " SELECT * FROm jh "
        strSQL = strSQL & " WHERE jh_yuhyung in ('07','08') "
        strSQL = strSQL & " ORDER BY jh_yuhyung, jh_saupkiho "
        nRow = 0
        myDT = My_SELECT(myCon, strSQL, "")
        If myDT.Rows.Count > 0 Then

            ' Sizes the sheet once up front, so nRow can index rows 0 to Count - 1 directly.
            Me.sprSaupKiho.Sheets(0).RowCount = myDT.Rows.Count

            For Each MyRow As DataRow In myDT.Rows

                Application.DoEvents()

                mylen = Len(Trim(MyRow("jh_saupkiho") & ""))

                ' Pads the code to 13 characters so names line up in the combo; an 11-character
                ' code gets 2 spaces. A code longer than 13 makes Space throw, and a code repeated
                ' under both 07 and 08 makes Add throw on the duplicate key.
                myCodeJabo.Add(Trim(MyRow("jh_saupkiho") & ""), Trim(MyRow("jh_saupkiho") & "") & Space(13 - mylen) & Trim(MyRow("jh_saupmyung") & ""))

                With Me.sprSaupKiho.Sheets(0)

                    .Cells(nRow, 0).Value = Trim(MyRow("jh_saupkiho") & "")            'ComCode

                    .Cells(nRow, 1).Value = Trim(MyRow("jh_saupmyung") & "")           '사업장명

                    .Cells(nRow, 2).Value = Trim(MyRow("jh_etc2") & "")                'KCode
                    ' Column 3 shows the cmbCode2 label whose Key equals jh_etc2. It stays blank
                    ' when nothing matches, including when cmbCode2 has no items yet.
                    kCode = ""
                    For i = 0 To Me.cmbCode2.Items.Count - 1
                        If Trim(MyRow("jh_etc2") & "") = Me.cmbCode2.Items.Item(i).Key Then
                            kCode = Me.cmbCode2.Items.Item(i).Value
                            Exit For
                        End If
                    Next

                    .Cells(nRow, 3).Value = kCode

                    .Cells(nRow, 4).Value = Trim(MyRow("jh_yuhyung") & "")

                End With

                nRow = nRow + 1
            Next MyRow

            Me.cmbCode1.DataSource = New BindingSource(myCodeJabo, Nothing)
            Me.cmbCode1.DisplayMember = "Value"
            Me.cmbCode1.ValueMember = "Key"
            Me.cmbCode1.SelectedIndex = 0
        End If
        myDT = Nothing
    End Sub

    ''' <summary>
    ''' Replaces whatever list cmbfield holds, including the fixed list from giSetting, with br
    ''' entries whose code starts with 09. MID(br_code, 3) drops that two-character prefix, so the
    ''' key is the code from its third character on.
    ''' </summary>
    Private Sub JabokihoSetting()
        Dim strSQL As String
        Dim myDT As DataTable
        Dim mylen As Integer


        Dim myCodeJabo As New Dictionary(Of String, String)

        strSQL = " SELECT MID(br_code, 3) AS site, br_myung FROM br "
        strSQL = strSQL & " WHERE LEFT(br_code, 2) = '09' "
        strSQL = strSQL & " ORDER BY br_code ASC "
        myDT = My_SELECT(myCon, strSQL, "")
        If myDT.Rows.Count > 0 Then

            For Each MyRow As DataRow In myDT.Rows

                Application.DoEvents()
                mylen = Len(Trim(MyRow("Site") & ""))
                ' Same 13-character padding as in SaupkihoSetting, with the same throw on longer
                ' or duplicate codes.
                myCodeJabo.Add(Trim(MyRow("Site") & ""), Trim(MyRow("Site") & "") & Space(13 - mylen) & Trim(MyRow("br_myung") & ""))
            Next MyRow

            Me.cmbfield.DataSource = New BindingSource(myCodeJabo, Nothing)
            Me.cmbfield.DisplayMember = "Value"
            Me.cmbfield.ValueMember = "Key"
            Me.cmbfield.SelectedIndex = 0
        End If
        myDT = Nothing

    End Sub

    ''' <summary>
    ''' Gubun 1 locks the in/out combo and clears and disables the trading-partner combo. Any other
    ''' value hides the lblBigup/cmbBigup pair and enables and loads both. In mode 1 the pair's
    ''' visibility is left as it was.
    ''' </summary>
    Private Sub KibonSetting(ByVal Gubun As Integer)
        Dim strCOCD As String
        Dim weibgu As New Dictionary(Of String, String)
        Dim drcr As New Dictionary(Of String, String)
        Dim logic As New Dictionary(Of String, String)

        With Me.cmbweibgu
            weibgu.Add("1", "1 입원")
            weibgu.Add("2", "2 외래")

            .DataSource = New BindingSource(weibgu, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With

        If Gubun = 1 Then
            Me.cmbweibgu.Enabled = False
        Else
            Me.lblBigup.Visible = False
            Me.cmbBigup.Visible = False
            Me.cmbweibgu.Enabled = True
        End If


        ' The selected business's number, with dashes removed, is resolved to a company code. The
        ' account, department and trading-partner lookups all use that code, so it must be found
        ' before they run.
        strCOCD = CoCdSearch(Replace(WKSREC(Me.cmbSaup_setup.SelectedValue).SaupNo, "-", ""))
        Call AcctCodeSearch(strCOCD)

        With Me.cmbdrcr
            drcr.Add("3", "3 차변")
            drcr.Add("4", "4 대변")

            .DataSource = New BindingSource(drcr, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With

        ' Clears the leftover number and memo text so a new setup starts empty.
        Me.txtnum.Text = ""

        Call DeptCodeSearch(Me.cmbdept0, strCOCD, 0)

        If Gubun = 1 Then
            Me.cmbtrcode.DataSource = Nothing
            Me.cmbtrcode.Enabled = False
        Else
            Me.cmbtrcode.Enabled = True
            Call TrCodeSearch(Me.cmbtrcode, strCOCD, 0)
        End If


        With Me.cmblogic
            logic.Add("1", "1 일반")
            logic.Add("2", "2 매입")
            logic.Add("3", "3 매출")
            logic.Add("4", "4 수금")
            logic.Add("5", "5 반제")
            logic.Add("6", "6 수정")
            logic.Add("7", "7 본지점")
            logic.Add("8", "8 결산")
            .DataSource = New BindingSource(logic, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
            .SelectedIndex = 0
        End With

        Me.txtcomment5.Text = ""
    End Sub

    ''' <summary>
    ''' Fills cmbcode from the MSSQL connection (msCon), not myCon. Single quotes in the company
    ''' code are doubled before it is placed in the SQL literal. With no rows, cmbcode keeps its
    ''' previous list.
    ''' </summary>
    Private Sub AcctCodeSearch(cocd As String)
        Dim strSQL As String
        Dim myDT As DataTable

        Dim codeID As New Dictionary(Of String, String)
        Dim strCode As String
        Dim mylen As Integer

        strSQL = " SELECT * FROM za_acct_daikin "
        strSQL = strSQL & " WHERE co_cd = '" & Replace(cocd & "", "'", "''") & "' "
        strSQL = strSQL & " ORDER BY acct_cd "

        myDT = MSSQL_SELECT(msCon, strSQL, "")

        If myDT.Rows.Count > 0 Then

            codeID.Add(" ", " ")

            For Each MyRow As DataRow In myDT.Rows

                Application.DoEvents()

                strCode = Trim(MyRow("acct_cd") & "")
                mylen = Len(strCode)
                ' Pads account codes to 8 characters; for example "1110" gets 4 spaces before the
                ' account name.
                codeID.Add(strCode, strCode & Space(8 - mylen) & Trim(MyRow("acct_nm") & ""))

            Next MyRow

            With Me.cmbcode
                .DataSource = New BindingSource(codeID, Nothing)
                .DisplayMember = "Value"
                .ValueMember = "Key"
                .SelectedIndex = 0
            End With
        End If
        myDT = Nothing
    End Sub

    ''' <summary>
    ''' Walks sprBigup down to its last row holding data; GetLastNonEmptyRow gives a negative value
    ''' when the sheet is empty, so nothing runs. Only rows ticked in column C that also have a
    ''' chart number are sent. Button group 1 stays disabled for the whole loop.
    ''' </summary>
    Private Sub btnSend_bigup_Click(sender As Object, e As EventArgs) Handles btnSend_bigup.Click
        Dim nRow As Integer
        Dim biR As BigupRecord
        Dim LastRow As Integer
        biR = Nothing
        LastRow = Me.sprBigup.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
        If LastRow >= 0 Then
            Call ButtonEnabled(1, False)

            With Me.sprBigup.Sheets(0)
                For nRow = 0 To LastRow
                    If .Cells(nRow, .Columns("C").Index).Value = False Then

                    Else
                        If .Cells(nRow, .Columns("chart").Index).Value = "" Then

                        Else

                            ' biR is reused across rows, so it is cleared first to keep the
                            ' previous row's fields from carrying over.
                            Call BigupRecordClear(biR)

                            biR.Auto = .Cells(nRow, .Columns("auto").Index).Value
                            biR.Saup = .Cells(nRow, .Columns("saup").Index).Value
                            biR.Ymd = Replace(.Cells(nRow, .Columns("ymd").Index).Value, "-", "")
                            biR.Chart = .Cells(nRow, .Columns("chart").Index).Value
                            biR.Suname = .Cells(nRow, .Columns("suname").Index).Value
                            biR.Weibgu = .Cells(nRow, .Columns("weibgu").Index).Value
                            biR.Yuh = .Cells(nRow, .Columns("yuhyung").Index).Value
                            biR.Jinchal = .Cells(nRow, .Columns("jinchal").Index).Value
                            biR.Code = .Cells(nRow, .Columns("코드").Index).Value
                            biR.Myung = .Cells(nRow, .Columns("명칭").Index).Value
                            ' Removes thousands separators before Val, so "1,234,500" becomes
                            ' 1234500.
                            biR.Kumak = Val(Replace(.Cells(nRow, .Columns("금액").Index).Value, ",", ""))
                            biR.Dept = .Cells(nRow, .Columns("부서코드").Index).Value
                            biR.Gaesan = .Cells(nRow, .Columns("gaesan").Index).Value

                            ' The record is sent first, then bigupUpdate runs on the same record.
                            Call biRSend(biR)

                            Call bigupUpdate(biR)

                        End If
                    End If
                Next
            End With

            ' Reloads the list after the loop so rows just handled show their new state.
            Call BigupList()
            Call ButtonEnabled(1, True)
        End If
    End Sub

    ''' <summary>
    ''' lblcym holds the date text of the last load. The list is reloaded only when the grid is
    ''' empty or the chosen date differs from it; otherwise the existing list is shown again.
    ''' </summary>
    Private Sub btnChasu_Click(sender As Object, e As EventArgs) Handles btnChasu.Click
        Dim strCym As String
        Dim LastRow As Integer

        Call ButtonEnabled(2, False)

        LastRow = Me.sprList.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)

        If LastRow < 0 Or (LastRow >= 0 And Replace(Me.dtpYmd_chunggu.Text, "-", "") <> Replace(Me.lblcym.Text, "-", "")) Then
            ' Takes the first six digits after removing dashes, so text like YYYY-MM-DD gives
            ' YYYYMM. The title uses the first four digits as the year and digits 5 and 6 as the
            ' month.
            strCym = Microsoft.VisualBasic.Left(Replace(Me.dtpYmd_chunggu.Text, "-", ""), 6)

            Me.lblTitle.Text = Microsoft.VisualBasic.Left(strCym, 4) & "년 " & Microsoft.VisualBasic.Mid(strCym, 5) & "월 청구리스트"
            ' lblcym is set before ListLoad runs, so it holds the requested date even when loading
            ' fails and the panel stays hidden.
            Me.lblcym.Text = Me.dtpYmd_chunggu.Text

            If ListLoad() = True Then
                Me.pnlChasu.Visible = True
            End If
        Else
            Me.pnlChasu.Visible = True
        End If

    End Sub


End Class
