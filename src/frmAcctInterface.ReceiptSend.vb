' Turns checked receipt rows from the grid into accounting journal lines. btnSend_sunap_Click
' reads each checked, dated row of sprSn into one reused SnRecord and passes it to snRSend.
' snRSend splits the record by payment kind and calls snRSendSub once for each nonzero amount.
' snRSendSub reads the matching account setup rows and inserts one AcctRecord per row through
' AccountInsert. snUpdate runs only after snRSend returns True, and SnList reloads the grid once
' the loop ends.
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread
Imports pelnodexModComSpread.modComSpread
Imports MySql.Data.MySqlClient

Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm


#Region "수입파일 작성 관련 Function"

    ''' <summary>
    ''' Copies the setup screen's selections into setR, and Gubun decides which source column
    ''' Fieldname names. Gubun 1 always uses Field "1" and jy_yscode and also takes Bigup. Gubun 2
    ''' maps field 1–5 to the sn_ columns, in the same order snRSend uses for its Field codes. Gubun
    ''' 3 maps 1–7 to gi_ columns, with 4 and 5 both giving gi_jiwon. Gubun 4 uses jh_etc2. A field
    ''' value outside a listed case leaves Fieldname as setR already held it.
    ''' </summary>
    Private Sub setRecordSetting(ByRef setR As SetRecord)
        Dim Tarr() As String


        setR.Saup = cmbSaup_setup.SelectedValue
        setR.Gubun = cmbgubun.SelectedValue
        Select Case Val(setR.Gubun)
            Case 1
                setR.Field = "1"
                setR.Fieldname = "jy_yscode"
                setR.Bigup = cmbBigup.SelectedValue
                setR.Code07 = ""

            Case 2
                setR.Field = cmbfield.SelectedValue
                Select Case Val(setR.Field)
                    Case 1
                        setR.Fieldname = "sn_cash"
                    Case 2
                        setR.Fieldname = "sn_cashyongkumak"
                    Case 3
                        setR.Fieldname = "sn_card"
                    Case 4
                        setR.Fieldname = "sn_dckumak"
                    Case 5
                        setR.Fieldname = "sn_tongjang"
                End Select
                setR.Bigup = ""
                setR.Code07 = ""

            Case 3
                setR.Field = cmbfield.SelectedValue
                Select Case Val(setR.Field)
                    Case 1
                        setR.Fieldname = "gi_bon"
                    Case 2
                        setR.Fieldname = "gi_chung"
                    Case 3
                        setR.Fieldname = "gi_jangkikum"
                    Case 4
                        setR.Fieldname = "gi_jiwon"
                    Case 5
                        setR.Fieldname = "gi_jiwon"
                    Case 6
                        setR.Fieldname = "gi_daebulkum"
                    Case 7
                        setR.Fieldname = "gi_bchung"
                End Select
                setR.Bigup = ""
                setR.Code07 = ""
            Case 4
                setR.Field = cmbfield.SelectedValue
                setR.Fieldname = "jh_etc2"
                setR.Bigup = ""
                ' Mid from position 56 takes the combo text from its 56th character to the end, so
                ' text of 55 characters or fewer gives an empty Code07.
                setR.Code07 = Mid(cmbfield.Text, 56)
        End Select
        setR.Weibgu = cmbweibgu.SelectedValue
        setR.Yuh = cmbYuhyung.SelectedValue
        setR.Code = cmbcode.SelectedValue
        setR.drcr = cmbdrcr.SelectedValue
        setR.Num = Val(Trim(txtnum.Text))

        ' The combo text is read as code and name separated by three spaces, so "1001   Bank"
        ' gives TrCode "1001" and trMyung "Bank". Text without three spaces gives UBound 0, and
        ' both fields keep their earlier values.
        Tarr = Split(cmbtrcode.Text, Space(3))
        If UBound(Tarr) >= 1 Then
            setR.TrCode = Tarr(0)
            setR.trMyung = Tarr(1)
        End If

        ' Uses the same code-and-name split as the trading-partner combo, and text without three
        ' spaces leaves Deptcode and deptmyung unchanged.
        Tarr = Split(cmbdept0.Text, Space(3))
        If UBound(Tarr) >= 1 Then
            setR.Deptcode = Tarr(0)
            setR.deptmyung = Tarr(1)
        End If
        setR.Logiccd = cmblogic.SelectedValue
        setR.minus = txtminus.Text
        setR.Comment1 = cmbcomment1.SelectedValue
        setR.Comment2 = cmbcomment2.SelectedValue
        setR.Comment3 = cmbcomment3.SelectedValue
        setR.Comment4 = cmbcomment4.SelectedValue
        setR.Comment5 = Trim(txtcomment5.Text)
        ' The free comment and the five Etc fields are reset to empty on every call, whatever the
        ' controls hold.
        setR.Comment = ""
        setR.Etc1 = ""
        setR.Etc2 = ""
        setR.Etc3 = ""
        setR.Etc4 = ""
        setR.Etc5 = ""
    End Sub

    ''' <summary>
    ''' For Gubun 1, 2 or 3, passes the Gubun and each of Comment1–Comment4, converted with Val, to
    ''' CommentFieldSeek in order. Any other Gubun, including 4, makes no call.
    ''' </summary>
    Private Sub CommentMake(ByVal setR As SetRecord)
        Dim Cgubun As Double = 0

        Cgubun = Val(setR.Gubun)
        Select Case Cgubun
            Case 1
                CommentFieldSeek(Val(setR.Gubun), Val(setR.Comment1))
                CommentFieldSeek(Val(setR.Gubun), Val(setR.Comment2))
                CommentFieldSeek(Val(setR.Gubun), Val(setR.Comment3))
                CommentFieldSeek(Val(setR.Gubun), Val(setR.Comment4))
            Case 2
                CommentFieldSeek(Val(setR.Gubun), Val(setR.Comment1))
                CommentFieldSeek(Val(setR.Gubun), Val(setR.Comment2))
                CommentFieldSeek(Val(setR.Gubun), Val(setR.Comment3))
                CommentFieldSeek(Val(setR.Gubun), Val(setR.Comment4))
            Case 3
                CommentFieldSeek(Val(setR.Gubun), Val(setR.Comment1))
                CommentFieldSeek(Val(setR.Gubun), Val(setR.Comment2))
                CommentFieldSeek(Val(setR.Gubun), Val(setR.Comment3))
                CommentFieldSeek(Val(setR.Gubun), Val(setR.Comment4))
        End Select
    End Sub
    Private Function CommentFieldSeek(ByVal Gubun As Integer, ByVal Com As Integer) As String

        Select Case Gubun
            Case 1
                Select Case Com
                    Case 0
                    Case 1
                    Case 2
                    Case 3
                    Case 4
                End Select
            Case 2
                Select Case Com
                    Case 0
                    Case 1
                    Case 2
                    Case 3
                    Case 4
                End Select
            Case 3
                Select Case Com
                    Case 0
                    Case 1
                    Case 2
                    Case 3
                    Case 4
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Looks up the patient name for a chart number in wj. On a match it fills txtChart and
    ''' lblSuname from the first row and returns True. With no match it returns False and leaves
    ''' both controls untouched.
    ''' </summary>
    Private Function WjSeek(ByVal Chart As String) As Boolean
        Dim SQL As String
        Dim myTable As DataTable
        SQL = " SELECT wj_suname FROM wj "
        ' Concatenating "" turns a Nothing chart into an empty string before escaping, and
        ' EscapeString protects quotes inside the SQL literal.
        SQL = SQL + " WHERE wj_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
        myTable = My_SELECT(myCon, SQL, "")

        If myTable.Rows.Count = 0 Then
            WjSeek = False
        Else
            txtChart.Text = Trim(Chart)
            ' Appending "" turns a DBNull name into an empty string so Trim does not fail.
            lblSuname.Text = Trim(myTable.Rows(0).Item("wj_suname") & "")
            WjSeek = True
        End If
        myTable = Nothing
    End Function

#End Region


#Region "수납작업"

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        pnlChasu.Visible = False
        ButtonEnabled(2, True)
    End Sub

    ''' <summary>
    ''' Sends every checked receipt row to accounting, one row at a time, and then reloads the
    ''' receipt list.
    ''' </summary>
    Private Sub btnSend_sunap_Click(sender As Object, e As EventArgs) Handles btnSend_sunap.Click
        Dim Row As Integer
        Dim LastRow As Integer
        Dim snR As SnRecord = Nothing

        ' GetLastNonEmptyRow gives -1 for a sheet with no data, so the handler leaves before it
        ' disables any buttons.
        LastRow = sprSn.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
        If LastRow < 0 Then Exit Sub

        ButtonEnabled(0, False)
        With sprSn.Sheets(0)
            For Row = 0 To LastRow
                ' Column "C" is compared with False, so a row is sent only when that cell does not
                ' equal False.
                If Not .Cells(Row, .Columns("C").Index).Value = False Then
                    snRecordClear(snR)

                    ' The date is stored without dashes, so a "yyyy-MM-dd" cell becomes
                    ' "yyyyMMdd", the form used as Indt in the journal.
                    snR.SnYmd = Replace(.Cells(Row, .Columns("수납일자").Index).Value, "-", "")

                    ' A row whose receipt date is not a valid date is skipped without a message,
                    ' even though SnYmd was already filled.
                    If IsDate(.Cells(Row, .Columns("수납일자").Index).Value) Then
                        snR.Chart = .Cells(Row, .Columns("차트번호").Index).Value
                        snR.Yuh = .Cells(Row, .Columns("유형").Index).Value
                        snR.Suname = .Cells(Row, .Columns("성명").Index).Value
                        snR.Sunapgu = .Cells(Row, .Columns("수납구분").Index).Value
                        ' Amount cells hold thousands separators, so "1,250,000" becomes 1250000
                        ' after the commas are removed. An empty cell makes Val return 0.
                        snR.Cash = Val(Replace(.Cells(Row, .Columns("현금").Index).Value, ",", ""))
                        snR.CashYong = Val(Replace(.Cells(Row, .Columns("현금영수증").Index).Value, ",", ""))
                        snR.Card = Val(Replace(.Cells(Row, .Columns("카드").Index).Value, ",", ""))
                        snR.DC = Val(Replace(.Cells(Row, .Columns("할인").Index).Value, ",", ""))
                        snR.Tongjang = Val(Replace(.Cells(Row, .Columns("통장입금").Index).Value, ",", ""))
                        snR.Jang = Val(Replace(.Cells(Row, .Columns("생활유지비").Index).Value, ",", ""))
                        snR.Fymd = Replace(.Cells(Row, .Columns("시작일자").Index).Value, "-", "")
                        snR.Lymd = Replace(.Cells(Row, .Columns("종료일자").Index).Value, "-", "")
                        snR.Saup = .Cells(Row, .Columns("사업").Index).Value
                        snR.Weibgu = .Cells(Row, .Columns("외/입").Index).Value
                        snR.Auto = .Cells(Row, .Columns("snAuto").Index).Value
                        ' In the code shown, snRSend returns False only for a negative discount,
                        ' so snUpdate is skipped just for that record.
                        If snRSend(snR) Then
                            snUpdate(snR)
                        End If
                    End If
                End If
            Next Row
        End With
        Call SnList()
        ButtonEnabled(0, True)
    End Sub

    ''' <summary>
    ''' The same snR is reused for every grid row, so each field is reset first to keep values from
    ''' the previous row out of the next.
    ''' </summary>
    Private Sub snRecordClear(ByRef snR As SnRecord)
        snR.Auto = 0
        snR.Saup = ""
        snR.SnYmd = ""
        snR.Chart = ""
        snR.Suname = ""
        snR.Weibgu = ""
        snR.Yuh = ""
        snR.Sunapgu = ""
        snR.Cash = 0
        snR.CashYong = 0
        snR.Card = 0
        snR.DC = 0
        snR.Tongjang = 0
        snR.Jang = 0
        snR.Fymd = ""
        snR.Lymd = ""
        snR.Document = ""
    End Sub

#End Region

#Region "기타수입 전송"

    ''' <summary>
    ''' Resets every field of an other-income record to an empty string or zero.
    ''' </summary>
    Private Sub BigupRecordClear(ByRef biR As BigupRecord)
        biR.Auto = 0
        biR.Saup = ""
        biR.Ymd = ""
        biR.Chart = ""
        biR.Suname = ""
        biR.Jinchal = ""
        biR.Weibgu = ""
        biR.Yuh = ""
        biR.Code = ""
        biR.Myung = ""
        biR.Kumak = 0
        biR.Dept = ""
        biR.Document = ""
        biR.Gaesan = ""
    End Sub

    ''' <summary>
    ''' Resets every field of a GiRecord to an empty string or zero, including its date, code and
    ''' amount fields.
    ''' </summary>
    Private Sub giRecordClear(ByRef giR As GiRecord)
        giR.Saup = ""
        giR.Cym = ""
        giR.Chart = ""
        giR.Suname = ""
        giR.Weibgu = ""
        giR.Yuh = ""
        giR.sChong = 0
        giR.Chong = 0
        giR.Bon = 0
        giR.Chung = 0
        giR.Jangkikum = 0
        giR.Jiwon = 0
        giR.Daebul = 0
        giR.Inymd = ""
        giR.Ibymd = ""
        giR.Chymd = ""
        giR.Teymd = ""
        giR.Ilyun = ""
        giR.Saupkiho = ""
        giR.Myung = ""
        giR.Kumak = 0
        giR.Dept = ""
        giR.Fymd = ""
        giR.Lymd = ""
        giR.ChungYuhyung = ""
        giR.Document = ""
    End Sub
#End Region

#Region "exacSendWork "

    ''' <summary>
    ''' snRSendSub reuses one tacR for every account row. Clearing it matters most for Remark1,
    ''' which is assigned only when ac_comment5 is not empty.
    ''' </summary>
    Private Sub acRecordClear(ByRef tacR As AcctRecord)
        tacR.cocd = ""
        tacR.Indt = ""
        tacR.InSq = 0
        tacR.LnSq = 0
        tacR.divCd = ""
        tacR.drcr = ""
        tacR.Acctcd = ""
        tacR.Amount = 0
        tacR.CtAm = 0
        tacR.Remark1 = ""
        tacR.Remark2 = ""
        tacR.Ccode = ""
        tacR.Dcode = ""
        tacR.PCode = ""
        tacR.Lcode = ""
        tacR.mCode = ""
        tacR.Docu = ""
        tacR.Dept = ""
        tacR.TrNm = ""
        tacR.TrCd = ""
        tacR.LogicCd = ""
    End Sub

    ''' <summary>
    ''' Splits one receipt into journal postings by payment kind and returns True once every nonzero
    ''' kind has been passed to snRSendSub.
    ''' </summary>
    Private Function snRSend(ByVal snR As SnRecord) As Boolean
        Dim Field As String
        Dim Amt As Double
        Dim Doc As String
        Dim CoCode As String
        Dim DivCode As String
        Dim saupNo As String

        Dim Weib As String
        Dim Han As String
        Dim intI As Integer

        ' Saup is converted to an Integer and used to index WKSREC. The dashes are removed from
        ' that entry's SaupNo, so "123-45-67890" becomes "1234567890", and this number is used to
        ' look up the company and division codes.
        saupNo = Replace(WKSREC(CInt(snR.Saup)).SaupNo, "-", "")

        CoCode = CoCdSearch(saupNo)
        DivCode = DivCdSearch(saupNo)

        ' Weibgu "1" picks 입원 and any other value picks 외래. The 한방 prefix is added only when
        ' kSetup11 is "Y", and both words feed the Docu text.
        Weib = IIf(snR.Weibgu = "1", "입원", "외래")
        Han = IIf(WKSREC(CInt(snR.Saup)).kSetup11 = "Y", "한방", "")
        ' A negative discount stops this record before any of its lines is inserted or it is
        ' marked sent.
        If snR.DC < 0 Then
            Msg("할인금액을 '-'로 저장하셨습니다!" & vbCrLf & "수납내역을 수정하신후 다시 전송 하시기 바랍니다!", MessageBoxButtons.OK, 1, "")
            Return False
        End If
        ' Walks the four kinds in a fixed order: cash, cash receipt, card, discount. A zero amount
        ' skips its kind, so a receipt with only a card amount makes one call.
        For intI = 1 To 4
            Select Case intI
                Case 1
                    If snR.Cash = 0 Then Continue For
                    ' A positive Tongjang replaces the cash line with Field "5" and the transfer
                    ' amount. Case 2 does the same, so with Cash 10000, CashYong 5000 and Tongjang
                    ' 15000 both kinds post Field "5" for 15000.
                    If snR.Tongjang > 0 Then
                        Field = "5"
                        Amt = snR.Tongjang
                        Doc = "(통장)"
                    Else
                        Field = "1"
                        Amt = snR.Cash
                        Doc = "(현금)"

                        If snR.Sunapgu = CodeMyungSeek("수납구분", "5", False, "5", False) Then
                            ' Sunapgu holds the grid's name of the code; code "5" (refund) flips
                            ' the sign, so 30000 becomes -30000. This applies only to plain cash,
                            ' not to the transfer branch.
                            Amt = -Amt
                        End If
                    End If
                Case 2
                    If snR.CashYong = 0 Then Continue For
                    If snR.Tongjang > 0 Then
                        Field = "5"
                        Amt = snR.Tongjang
                        Doc = "(통장)"
                    Else
                        Field = "2"
                        Amt = snR.CashYong
                        Doc = "(현금영수증)"
                    End If

                Case 3
                    If snR.Card = 0 Then Continue For
                    Field = "3"
                    Amt = snR.Card
                    Doc = "(카드)"

                Case 4
                    ' The earlier check rejects a negative DC, so any discount that reaches this
                    ' point is positive.
                    If snR.DC = 0 Then Continue For
                    Field = "4"
                    Amt = snR.DC
                    Doc = "(할인)"
                Case 5
                    Continue For
            End Select
            If intI <> 5 Then
                snRSendSub(snR, CoCode, DivCode, Field, Weib, Han, Amt, Doc)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Posts one payment kind of a receipt as journal lines, one line for each matching setup row
    ''' in the account table.
    ''' </summary>
    Private Sub snRSendSub(ByVal tsnR As SnRecord, ByVal cocd As String, ByVal divCd As String,
                           ByVal Field As String, ByVal Weib As String, ByVal Hanbang As String, ByVal Amt As Double, ByVal Doc As String)

        Dim SQL As String
        Dim myTable As DataTable
        Dim tacR As AcctRecord
        Dim iSeq As Double
        Dim wYuh As String
        Dim dr As DataRow

        ' When SetupCheck fails for this patient type, the account lookup uses yuhyung "04"
        ' instead of the record's own Yuh.
        If SetupCheck(tsnR.Saup, "2", Field, tsnR.Weibgu, tsnR.Yuh) Then
            wYuh = tsnR.Yuh
        Else
            wYuh = "04"
        End If

        SQL = " SELECT * FROM account "
        SQL = SQL + " WHERE ac_saup = '" & MySqlHelper.EscapeString(tsnR.Saup & "") & "' "
        SQL = SQL + " AND ac_gubun = '2' "
        SQL = SQL + " AND ac_field = '" & MySqlHelper.EscapeString(Field & "") & "' "
        SQL = SQL + " AND ac_weibgu = '" & MySqlHelper.EscapeString(tsnR.Weibgu & "") & "' "
        SQL = SQL + " AND ac_yuhyung = '" & MySqlHelper.EscapeString(wYuh & "") & "' "
        ' Setup rows with ac_dc set to '1' are excluded. The ordering puts the inserted lines in
        ' ac_num order, with debit and credit sorted inside each number.
        SQL = SQL + " AND ac_dc <> '1' "
        SQL = SQL + " ORDER BY ac_num, ac_drcr "
        myTable = My_SELECT(myCon, SQL, "")

        If myTable.Rows.Count > 0 Then
            ' The sequence number is fetched once before the loop, so every line inserted by this
            ' call shares InSq and differs only by LnSq, taken from ac_num.
            iSeq = MaxSeqSeek(cocd, tsnR.SnYmd)

            For Each dr In myTable.Rows
                ' Lets the form handle pending events between inserts. The caller has already
                ' disabled the buttons for the whole send.
                System.Windows.Forms.Application.DoEvents()
                acRecordClear(tacR)
                tacR.cocd = cocd
                tacR.Indt = tsnR.SnYmd
                tacR.InSq = iSeq
                tacR.LnSq = dr("ac_num")
                tacR.divCd = divCd
                tacR.drcr = Trim(dr("ac_drcr") & "")
                tacR.Acctcd = Trim(dr("ac_code") & "")
                ' ac_minus "-" flips the amount's sign, so 15000 gives -15000 and a refund's -30000
                ' gives 30000. Any other prefix keeps Amt as it is, and CtAm copies the result.
                tacR.Amount = IIf(Trim(dr("ac_minus") & "") = "-", -Amt, Amt)
                tacR.CtAm = tacR.Amount

                ' An empty ac_trcode makes the patient the trading partner by chart and name. A
                ' set code is used instead, with an empty name.
                If Trim(dr("ac_trcode") & "") = "" Then
                    tacR.TrCd = tsnR.Chart
                    tacR.TrNm = tsnR.Suname
                Else
                    tacR.TrCd = Trim(dr("ac_trcode") & "")
                    tacR.TrNm = ""

                End If

                ' Remark1 starts from ac_comment5 when that column is set, and snRemarkMake is
                ' then called four times with comment codes 1–4 and the receipt record.
                If Trim(dr("ac_comment5") & "") <> "" Then
                    tacR.Remark1 = Trim(dr("ac_comment5") & "")
                End If

                snRemarkMake(Trim(dr("ac_comment1") & ""), tacR.Remark1, tsnR)
                snRemarkMake(Trim(dr("ac_comment2") & ""), tacR.Remark1, tsnR)
                snRemarkMake(Trim(dr("ac_comment3") & ""), tacR.Remark1, tsnR)
                snRemarkMake(Trim(dr("ac_comment4") & ""), tacR.Remark1, tsnR)

                tacR.Remark2 = ""

                '해당기관의 처리
                Call KitaCodeSearch(cocd, tacR.Acctcd, tacR.Ccode, tacR.Dcode, tacR.PCode, tacR.Lcode, tacR.mCode)

                '적요
                tacR.Docu = Hanbang & Weib & " 수납" & Doc

                '부서코드
                tacR.Dept = IIf(Trim(dr("ac_dept") & "") = "A", YuhyungDeptSearch(tsnR.Saup, 2, Field, tsnR.Weibgu, tsnR.Yuh, tacR.drcr, tacR.LnSq), Trim(dr("ac_dept") & ""))
                ' Field "6" replaces the department with ChungguDept, looked up from the company
                ' code and the record's start date Fymd.
                If CDbl(Field) = 6 Then
                    tacR.Dept = ChungguDept(cocd, tsnR.Fymd)
                End If

                ' LogicCd is always "1" for these lines, whatever logic code the setup screen
                ' shows.
                tacR.LogicCd = "1"

                AccountInsert(tacR)
            Next dr

        End If
        myTable = Nothing
    End Sub

#End Region

End Class
