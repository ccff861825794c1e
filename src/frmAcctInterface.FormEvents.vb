' Event handlers for an account-interface form built on FarPoint Spread grids. They load, clear
' and read those grids, fill edit controls from a clicked grid row, and send checked rows of sprGi
' one by one before reloading that grid. The FormLoad flag is set only as the last step of Load,
' so the date picker's change handler does nothing until startup is finished. The form shares the
' msCon connection, which is closed when the form closes, and myCon, which is used for lookups.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Runtime.InteropServices.Marshal
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread

Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    Private Sub btnSend_chunggu_Click(sender As Object, e As EventArgs) Handles btnSend_chunggu.Click
        Dim i As Integer
        Dim recGi As GiRecord = New GiRecord
        Dim LastRw As Integer

        ' GetLastNonEmptyRow returns -1 when the sheet has no data, so an empty grid exits before
        ' the send button is disabled.
        LastRw = sprGi.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data)
        If LastRw < 0 Then Exit Sub

        ' Group 2 stays disabled while the loop runs and is enabled again only after giList has
        ' reloaded the grid.
        ButtonEnabled(2, False)

        With sprGi.Sheets(0)
            For i = 0 To LastRw
                ' Only rows whose "C" cell is not False and whose chart number is not empty are
                ' sent.
                If Not .Cells(i, .Columns("C").Index).Value = False Then
                    If Not .Cells(i, .Columns("차트번호").Index).Value = "" Then
                        ' The same recGi instance is reused for every row, and ChungYuhyung is
                        ' only ever set to "L". Clearing it before each row keeps one row's values
                        ' from carrying into the next.
                        giRecordClear(recGi)

                        recGi.Chart = .Cells(i, .Columns("차트번호").Index).Value
                        recGi.Suname = .Cells(i, .Columns("수진자명").Index).Value
                        ' Thousands separators are stripped before Val, so "1,234,500" becomes
                        ' 1234500. An empty cell gives 0, and Val stops at the first character
                        ' that is not numeric.
                        recGi.sChong = Val(Replace(.Cells(i, .Columns("수진자총액").Index).Value, ",", ""))
                        recGi.Chong = Val(Replace(.Cells(i, .Columns("요양비용총액").Index).Value, ",", ""))
                        recGi.Bon = Val(Replace(.Cells(i, .Columns("본인부담금").Index).Value, ",", ""))
                        recGi.Chung = Val(Replace(.Cells(i, .Columns("청구금액").Index).Value, ",", ""))
                        recGi.Jangkikum = Val(Replace(.Cells(i, .Columns("장애인의료비").Index).Value, ",", ""))
                        recGi.Jiwon = Val(Replace(.Cells(i, .Columns("지원금").Index).Value, ",", ""))
                        recGi.Daebul = Val(Replace(.Cells(i, .Columns("상한초과금").Index).Value, ",", ""))

                        ' This amount is read through the CellX helper by column name, not through
                        ' .Columns(...).Index like the other fields.
                        recGi.bChung = Val(Replace(CellX(sprGi.Sheets(0), i, "보훈청구액").Value, ",", ""))

                        ' Hyphens are removed, so a date in yyyy-MM-dd form is stored as yyyyMMdd.
                        ' An empty cell stays empty.
                        recGi.Ibymd = Replace(.Cells(i, .Columns("입원일자").Index).Value, "-", "")
                        recGi.Chymd = Replace(.Cells(i, .Columns("진료일자").Index).Value, "-", "")
                        recGi.Teymd = Replace(.Cells(i, .Columns("퇴원일자").Index).Value, "-", "")

                        recGi.Ilyun = .Cells(i, .Columns("일련번호").Index).Value
                        recGi.Saupkiho = .Cells(i, .Columns("사업기호").Index).Value
                        recGi.Tbl = .Cells(i, .Columns("tbl").Index).Value
                        recGi.Week = .Cells(i, .Columns("week").Index).Value
                        recGi.Section = .Cells(i, .Columns("section").Index).Value
                        recGi.Saup = .Cells(i, .Columns("saup").Index).Value
                        recGi.Yuh = .Cells(i, .Columns("yuhyung").Index).Value
                        recGi.Weibgu = .Cells(i, .Columns("weibgu").Index).Value

                        recGi.Ackgubun = .Cells(i, .Columns("ackgubun").Index).Value
                        recGi.Inymd = .Cells(i, .Columns("inymd").Index).Value
                        ' Val makes an empty dup cell 0.
                        recGi.Dup = Val(.Cells(i, .Columns("dup").Index).Value)

                        ' UCase makes "l" match as well. Any other value leaves ChungYuhyung as it
                        ' was after the clear.
                        If UCase(.Cells(i, .Columns("청구유형").Index).Value) = "L" Then recGi.ChungYuhyung = "L"
                        recGi.Gongsang = .Cells(i, .Columns("공상").Index).Value
                        ' Cym is the last six characters of Tbl. If Tbl is shorter than six
                        ' characters, Right returns the whole string.
                        recGi.Cym = Microsoft.VisualBasic.Right(recGi.Tbl, 6)

                        ' The row is sent first and then updated.
                        giRSend(recGi)
                        giUpdate(recGi)
                    End If
                End If
            Next
        End With

        ' The grid is reloaded once, after every checked row has been sent.
        giList()

        ButtonEnabled(2, True)
    End Sub

    Private Sub dtpYmd_chunggu_ValueChanged(sender As Object, e As EventArgs) Handles dtpYmd_chunggu.ValueChanged
        ' FormLoad is False until the end of frmAcctInterface_Load, so value changes made during
        ' startup do not clear sprGi. After that, every date change empties the grid.
        If FormLoad = True Then
            Call spreadInit(2)
        End If
    End Sub

    Private Sub spreadInit(ByVal Idx As Integer)

        ' Index 0, 1 and 2 select sprSn, sprBigup and sprGi. Any other index changes nothing.
        Select Case Idx
            Case 0 'sn
                With sprSn.Sheets(0)
                    If .RowCount > 1 Then
                        .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
                    End If
                    ' Setting RowCount to 0 removes every row, so the sheet ends up empty whatever
                    ' ClearRange covered.
                    .RowCount = 0
                End With
            Case 1 '빅업등록
                With sprBigup.Sheets(0)
                    If .RowCount > 1 Then
                        .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
                    End If
                    .RowCount = 0
                End With
            Case 2 '지급
                With sprGi.Sheets(0)
                    If .RowCount > 1 Then
                        .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
                    End If
                    .RowCount = 0
                End With
        End Select
    End Sub

    Private Sub frmAcctInterface_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The connection is closed and set to Nothing only when it exists and is open.
        If Not msCon Is Nothing Then
            If msCon.State = ConnectionState.Open Then
                msCon.Close()
                msCon = Nothing
            End If
        End If

        Me.Dispose()
    End Sub

    Private Sub frmAcctInterface_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call SpreadSetCursor(Me)

        ' ACCTTableCreate runs before any control is filled.
        Call ACCTTableCreate()
        lblSuname.Text = ""

        ' The result is yesterday's date. The formatted string is converted to a date for DateAdd,
        ' and the result is converted back into the string Ymd.
        Dim Ymd As String = DateAdd("D", -1, Format(Now, "yyyy-MM-dd"))
        ' Both sunap pickers start on the same day, so the default range is a single day.
        dtpSYmd_sunap.Value = Ymd
        dtpEYmd_sunap.Value = Ymd

        tabsetting.SelectedTabIndex = 0

        Call ComboSaupSet2(cmbSaup_sunap)
        ControlsLocation()

        ' The header text boxes are repositioned whenever sprBigupList is resized, scrolled
        ' sideways or has a column resized, so they stay over their columns.
        AddHandler sprBigupList.Resize, AddressOf ControlsLocation
        AddHandler sprBigupList.LeftChange, AddressOf ControlsLocation
        AddHandler sprBigupList.ColumnWidthChanged, AddressOf ControlsLocation

        ' This is set last, so handlers guarded by FormLoad ignore events raised while the form is
        ' loading.
        FormLoad = True
    End Sub

    Private Sub ControlsLocation()

        ' txtCode goes with column 0 and txtMyung with column 1, the same columns whose
        ' right-click shows them.
        SprHeader_Ctrl(sprBigupList, 0, txtCode)
        SprHeader_Ctrl(sprBigupList, 1, txtMyung)

    End Sub

    Private Sub lblBigup_Click(sender As Object, e As EventArgs) Handles lblBigup.Click
        ' cmbBigup's text is cleared before the dialog opens. btnBigup_Click opens the same dialog
        ' but leaves that text alone.
        cmbBigup.Text = ""
        Dim frm As New frmAcctBigup
        ' Each dialog is given a reference back to this form through MainForm and is shown
        ' modally.
        frm.MainForm = Me
        frm.ShowDialog()
    End Sub

    Private Sub btnBase_Click(sender As Object, e As EventArgs) Handles btnBase.Click
        Dim frm As New frmAcctKicho
        frm.MainForm = Me
        frm.ShowDialog()
    End Sub

    Private Sub btnBigup_Click(sender As Object, e As EventArgs) Handles btnBigup.Click
        Dim frm As New frmAcctBigup
        frm.MainForm = Me
        frm.ShowDialog()
    End Sub

    Private Sub sprAcct_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprAcct.CellDoubleClick
        If e.RowHeader = True Or e.ColumnHeader = True Then Exit Sub
        Dim recSet As SetRecord

        SetRecordClear(recSet)

        recSet.Gubun = cmbgubun.SelectedValue

        Dim s As String

        With sprAcct.Sheets(0)
            ' Which cell holds the field depends on the selected gubun. Gubun 1 reads a code from
            ' column 5. Gubun 2 and 3 map the text in column 0 to a cmbfield index. Gubun 4 uses
            ' column 22 directly as the selected value.
            Select Case Val(recSet.Gubun)
                Case 1
                    cmbfield.SelectedIndex = 1
                    recSet.Bigup = .Cells(e.Row, 5).Value
                    s = BigupCodeNameSearch(recSet.Bigup)
                    ' The code is padded with spaces to eight characters and followed by its name.
                    ' For example, "12345" gets three spaces before the name.
                    cmbBigup.Text = recSet.Bigup & Space(8 - Len(recSet.Bigup)) & s
                Case 2
                    recSet.Field = .Cells(e.Row, 0).Value
                    ' Text that matches no case leaves cmbfield's selection unchanged.
                    Select Case Trim(recSet.Field)
                        Case "현금" : cmbfield.SelectedIndex = 1
                        Case "현금영수증" : cmbfield.SelectedIndex = 2
                        Case "카드" : cmbfield.SelectedIndex = 3
                        Case "할인금액" : cmbfield.SelectedIndex = 4
                        Case "통장입금" : cmbfield.SelectedIndex = 5
                    End Select
                Case 3
                    recSet.Field = .Cells(e.Row, 0).Value
                    Select Case Trim(recSet.Field)
                        Case "본인부담금" : cmbfield.SelectedIndex = 1
                        Case "청구금액" : cmbfield.SelectedIndex = 2
                        Case "장애인의료비" : cmbfield.SelectedIndex = 3
                        Case "지원금" : cmbfield.SelectedIndex = 4
                        Case "지원금(희귀)" : cmbfield.SelectedIndex = 5
                        Case "상한초과금" : cmbfield.SelectedIndex = 6
                        Case "보훈청구액" : cmbfield.SelectedIndex = 7
                    End Select
                Case 4
                    recSet.Field = .Cells(e.Row, 22).Value
                    cmbfield.SelectedValue = recSet.Field
            End Select

            recSet.Weibgu = .Cells(e.Row, 1).Value
            ' Any value other than "입원", including an empty cell, selects index 1.
            If recSet.Weibgu = "입원" Then cmbweibgu.SelectedIndex = 0 Else cmbweibgu.SelectedIndex = 1

            recSet.Yuh = .Cells(e.Row, 23).Value
            cmbYuhyung.SelectedValue = recSet.Yuh

            recSet.Code = .Cells(e.Row, 3).Value
            cmbcode.SelectedValue = recSet.Code

            ' Any value other than "차변" selects index 1.
            If .Cells(e.Row, 4).Value = "차변" Then
                cmbdrcr.SelectedIndex = 0
            Else
                cmbdrcr.SelectedIndex = 1
            End If

            recSet.Num = .Cells(e.Row, 6).Value
            txtnum.Text = recSet.Num

            ' The trcode and deptcode cells are read through .Text, the displayed text, while the
            ' other cells are read through .Value.
            recSet.TrCode = .Cells(e.Row, 7).Text
            cmbtrcode.SelectedValue = recSet.TrCode

            recSet.Deptcode = .Cells(e.Row, 9).Text
            cmbdept0.SelectedValue = recSet.Deptcode

            recSet.minus = .Cells(e.Row, 11).Value
            txtminus.Text = recSet.minus

            recSet.Comment1 = .Cells(e.Row, 18).Value
            cmbcomment1.SelectedValue = recSet.Comment1
            recSet.Comment2 = .Cells(e.Row, 19).Value
            cmbcomment2.SelectedValue = recSet.Comment2
            recSet.Comment3 = .Cells(e.Row, 20).Value
            cmbcomment3.SelectedValue = recSet.Comment3
            recSet.Comment4 = .Cells(e.Row, 21).Value
            cmbcomment4.SelectedValue = recSet.Comment4
            recSet.Comment5 = .Cells(e.Row, 16).Value
            txtcomment5.Text = recSet.Comment5

            recSet.Logiccd = .Cells(e.Row, 17).Value
            cmblogic.SelectedValue = recSet.Logiccd
        End With

    End Sub

    ''' <summary>
    ''' Returns the trimmed jk_kormyung of the first yj row whose ys_code equals the given code, or
    ''' "" when nothing matches.
    ''' </summary>
    Private Function BigupCodeNameSearch(ByVal Bigup As String) As String
        Dim tbl As DataTable
        Dim SQL As String
        Dim tmp As String = ""

        SQL = " SELECT * FROM yj "
        ' Appending "" turns Nothing into an empty string before it is escaped and placed inside
        ' the quoted literal.
        SQL = SQL & " WHERE ys_code = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Bigup & "") & "' "

        tbl = My_SELECT(myCon, SQL)

        ' Appending "" also turns a DBNull column value into "" before Trim.
        If tbl.Rows.Count > 0 Then tmp = Trim(tbl.Rows(0)("jk_kormyung") & "")
        tbl = Nothing

        Return tmp
    End Function

    Private Sub sprBigupList_CellClick(sender As Object, e As CellClickEventArgs) Handles sprBigupList.CellClick
        ' A right-click on column 0 or column 1 shows a cleared search box for that column, hides
        ' the other box and blanks lblys.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.Column = 0 Then
                txtCode.Text = ""
                txtCode.Visible = True
                txtCode.Focus()
                txtMyung.Visible = False
                lblys.Text = ""
            ElseIf e.Column = 1 Then
                txtMyung.Text = ""
                txtMyung.Visible = True
                txtMyung.Focus()
                txtCode.Visible = False
                lblys.Text = ""
            End If
        End If
    End Sub

    Private Sub sprBigupList_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprBigupList.CellDoubleClick
        With sprBigupList.Sheets(0)
            Dim ysCode As String = .Cells(e.Row, 0).Value
            Dim Sname As String = .Cells(e.Row, 1).Value
            Dim Dept1 As String = .Cells(e.Row, 2).Value

            ' The code is padded to 20 characters before the name so the two parts line up in the
            ' label.
            lblys.Text = ysCode & Space(20 - Len(ysCode)) & Sname
            cmbdept1.SelectedValue = Dept1

            ' Choosing a row hides both search boxes that a right-click opened.
            txtCode.Visible = False
            txtMyung.Visible = False
        End With
    End Sub

    Private Sub sprSaupKiho_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprSaupKiho.CellDoubleClick
        With sprSaupKiho.Sheets(0)
            Dim Code1 As String = .Cells(e.Row, 0).Value
            ' The second code comes from column 2, so column 1 is not used here.
            Dim Code2 As String = .Cells(e.Row, 2).Value

            cmbCode1.SelectedValue = Code1
            cmbCode2.SelectedValue = Code2
        End With
    End Sub

    Private Sub txtChart_Enter(sender As Object, e As EventArgs) Handles txtChart.Enter
        txtChart.SelectionStart = 0
        ' The first eight characters are selected, the length of a zero-padded chart number, so
        ' typing replaces the previous number.
        txtChart.SelectionLength = 8
    End Sub

    Private Sub txtChart_KeyDown(sender As Object, e As KeyEventArgs) Handles txtChart.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Dim chart As String = Trim(txtChart.Text)

                If Trim(chart) = "" Then Exit Sub

                If IsNumeric(chart) = True Then
                    ' Numeric input is zero-padded to eight digits, so "123" becomes "00000123".
                    ' Input that is not numeric is kept as typed.
                    chart = Format(Val(chart), "00000000")
                End If

                txtChart.Text = chart
                ' When WjSeek returns False, the box is cleared.
                If WjSeek(chart) = False Then
                    txtChart.Text = ""
                End If
        End Select
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCode.KeyDown, txtMyung.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' One handler serves both search boxes and tells them apart by the upper-cased control
            ' name. Only the code box is reformatted with NumFormat before the search.
            Select Case sender.Name.ToUpper
                Case "TXTCODE"
                    txtCode.Text = NumFormat(txtCode.Text)
                    Call SpreadSeek(sprBigupList, 0, txtCode.Text)
                Case "TXTMYUNG"
                    Call SpreadSeek(sprBigupList, 1, txtMyung.Text)
            End Select
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' This ends the whole application, not only this form.
        Application.Exit()
    End Sub

    Private Sub ItemPanel4_ItemClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub sprAcct_CellClick(sender As Object, e As CellClickEventArgs) Handles sprAcct.CellClick

    End Sub
End Class
