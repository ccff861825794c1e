' Maintains the acctbase table, which links a site (saup), a yuhyung code and a weibgu code to a
' partner and a department. On load the form creates the table, fills the combo boxes and lists
' the rows for the selected site. Save and Delete each run one SQL statement built from the combo
' values. Both then refresh the list through AcctBaseList and reset the combos through init.
' Double-clicking a listed row copies its hidden key columns back into the combos so it can be
' edited and saved again.
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports DevComponents.DotNetBar.Controls
Imports MySql.Data.MySqlClient

Public Class frmAcctKicho
    Public MainForm As Object
    ''' <summary>
    ''' Closing the site dropdown reloads the sheet for the newly chosen site.
    ''' </summary>
    Private Sub cmbSaup_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSaup.DropDownClosed
        AcctBaseList()
    End Sub

    ''' <summary>
    ''' Escapes the value for use inside a single-quoted MySQL literal, so a quote inside a name
    ''' cannot end the literal. Nothing becomes an empty string, which gives ''.
    ''' </summary>
    Private Function SqlValue(ByVal value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        Dim Saup As String
        Dim weibgu As String
        Dim yuhyung As String
        Dim DeptCode As String

        Dim Sql As String

        Saup = cmbSaup.SelectedValue
        yuhyung = cmbYuhyung.SelectedValue
        weibgu = cmbweibgu.SelectedValue
        DeptCode = cmbdept.SelectedValue

        ' An unselected combo returns Nothing, and Nothing = "" is True in VB, so this also exits
        ' when no department is chosen.
        If DeptCode = "" Then
            Exit Sub
        End If

        ' Only saup, yuhyung and weibgu are matched, so rows with any ab_dc value under that
        ' combination are removed.
        Sql = " DELETE FROM acctbase "
        Sql = Sql & " WHERE ab_saup = '" & SqlValue(Saup) & "' "
        Sql = Sql & " AND ab_yuhyung = '" & SqlValue(yuhyung) & "' "
        Sql = Sql & " AND ab_weibgu= '" & SqlValue(weibgu) & "' "

        Call My_EXECUTE(myCon, Sql, "")
        ' The list is refreshed before init, so it still shows the site that was just edited.
        Call AcctBaseList()

        Call init()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim Saup As String
        Dim weibgu As String
        Dim yuhyung As String
        Dim TrCode As String
        Dim TrCodeName As String
        Dim DeptCode As String
        Dim DeptName As String

        Dim Sql As String

        Saup = cmbSaup.SelectedValue
        yuhyung = cmbYuhyung.SelectedValue
        weibgu = cmbweibgu.SelectedValue
        TrCode = cmbtrcode.SelectedValue
        TrCodeName = cmbtrcode.SelectedText
        DeptCode = cmbdept.SelectedValue
        DeptName = cmbdept.SelectedText

        ' SelectedText is only the highlighted part of the edit box, so it is often empty. In that
        ' case the name is taken from the shown text after its first four characters. For example,
        ' "1234 총무과" gives "총무과". The partner's name likewise follows its code.
        If Trim(DeptName) = "" Then
            DeptName = Trim(Mid(cmbdept.Text, 5))
        End If
        If Trim(TrCodeName) = "" Then TrCodeName = Trim(Mid(cmbtrcode.Text, Len(TrCode & "") + 1))

        ' As with the department check, an unselected type is caught here because Nothing equals
        ' "".
        If yuhyung = "" Then
            Call Msg("유형을 확인하세요!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If


        ' The primary key is (saup, weibgu, yuhyung, dc), and dc is always '0' here. So REPLACE
        ' overwrites an existing row for the same site, type and weibgu instead of adding one. For
        ' example, saving 04/1 twice keeps only the second partner and department.
        Sql = " REPLACE INTO acctbase (ab_saup, ab_weibgu, ab_yuhyung, ab_trcode, ab_trmyung, ab_dept, ab_deptmyung, ab_dc )"
        Sql = Sql & " VALUES ( '" & SqlValue(Saup) & "', '" & SqlValue(weibgu) & "', '" & SqlValue(yuhyung) & "', '" & SqlValue(TrCode) & "', '" & SqlValue(TrCodeName) & "', "
        Sql = Sql & " '" & SqlValue(DeptCode) & "', '" & SqlValue(DeptName) & "', '0' )"

        Call My_EXECUTE(myCon, Sql, "")
        Call AcctBaseList()

        Call init()
    End Sub

    ''' <summary>
    ''' Resets the combos to their first items and clears chkDC. Setting cmbSaup back to index 0
    ''' also switches the site for the next save.
    ''' </summary>
    Private Sub init()
        cmbSaup.SelectedIndex = 0
        cmbYuhyung.SelectedIndex = 0
        cmbweibgu.SelectedIndex = 0
        cmbdept.SelectedIndex = 0
        chkDC.Checked = False
    End Sub

    Private Sub frmAcctKicho_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    ''' <summary>
    ''' The order of steps matters. The table must exist before AcctBaseList queries it, and cmbSaup
    ''' must be filled before its value is used to find the company code.
    ''' </summary>
    Private Sub frmAcctKicho_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CoCode As String

        Dim datasource1 As New Dictionary(Of String, String)()
        Dim cmb1 As ComboBoxEx

        Dim datasource2 As New Dictionary(Of String, String)()
        Dim cmb2 As ComboBoxEx

        Call SpreadSetCursor(Me)

        Call TableCreate()

        'COMBO BOX SETTING===========================================================
        cmb1 = cmbYuhyung
        ' Each key is the code stored in ab_yuhyung, and each value is the label shown in the
        ' combo.
        datasource1.Add("04", "4 보험")
        datasource1.Add("05", "5 의료급여")
        datasource1.Add("06", "6 일반")
        datasource1.Add("07", "7 자보")
        datasource1.Add("08", "8 산재")
        datasource1.Add("09", "9 보험100")

        ' A BindingSource over a Dictionary lists KeyValuePair items, which is why DisplayMember
        ' is "Value" and ValueMember is "Key".
        Dim bs1 As New BindingSource(datasource1, Nothing)
        cmb1.DataSource = bs1
        cmb1.DisplayMember = "Value"
        cmb1.ValueMember = "Key"
        cmb1.SelectedIndex = 0


        cmb2 = cmbweibgu
        datasource2.Add("1", "1 입원")
        datasource2.Add("2", "2 외래")

        Dim bs2 As New BindingSource(datasource2, Nothing)
        cmb2.DataSource = bs2
        cmb2.DisplayMember = "Value"
        cmb2.ValueMember = "Key"
        cmb2.SelectedIndex = 0

        Call ComboSaupSet2(cmbSaup, False)

        ' The selected site value is converted with CInt and used as an index into WKSREC. The
        ' resulting code scopes both the partner and the department lists.
        CoCode = CoCdSearch(WKSREC(CInt(cmbSaup.SelectedValue)).SaupNo)
        Call TrCodeSearch(cmbtrcode, CoCode, 0)
        Call DeptCodeSearch(cmbdept, CoCode, 1)

        Call AcctBaseList()

    End Sub

    ''' <summary>
    ''' Runs on every load without first checking whether the table exists. Any exception is caught
    ''' and dropped, so loading continues.
    ''' </summary>
    Private Sub TableCreate()

        Try
            Dim Sql As String

            Sql = " CREATE TABLE acctbase ( "
            Sql = Sql & vbCrLf & " ab_saup CHAR(2) NOT NULL, "
            Sql = Sql & vbCrLf & " ab_weibgu VARCHAR(3) DEFAULT '' NOT NULL, "
            Sql = Sql & vbCrLf & " ab_yuhyung VARCHAR(2) DEFAULT '' NOT NULL, "
            Sql = Sql & vbCrLf & " ab_trcode VARCHAR(20) DEFAULT '', "
            Sql = Sql & vbCrLf & " ab_trmyung VARCHAR(255) DEFAULT '', "
            Sql = Sql & vbCrLf & " ab_dept VARCHAR(20) DEFAULT '', "
            Sql = Sql & vbCrLf & " ab_deptmyung VARCHAR(255) DEFAULT '', "
            Sql = Sql & vbCrLf & " ab_dc CHAR(1) DEFAULT '0' NOT NULL,  "
            Sql = Sql & vbCrLf & " ab_etc1 VARCHAR(255) DEFAULT '', "
            Sql = Sql & vbCrLf & " ab_etc2 VARCHAR(255) DEFAULT '', "
            Sql = Sql & vbCrLf & " ab_etc3 VARCHAR(255) DEFAULT '', "
            Sql = Sql & vbCrLf & " ab_etc4 VARCHAR(255) DEFAULT '', "
            Sql = Sql & vbCrLf & " ab_etc5 VARCHAR(255) DEFAULT '', "
            Sql = Sql & vbCrLf & " PRIMARY KEY (ab_saup, ab_weibgu, ab_yuhyung, ab_dc)) "
            Sql = Sql & vbCrLf & " COMMENT = '회계연동관련 기초' "

            Call My_EXECUTE(myCon, Sql, "")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the sheet, then binds the current site's rows, leaving out ab_dc = '1' and ordering
    ''' them by yuhyung and then weibgu.
    ''' </summary>
    Private Sub AcctBaseList()
        Dim Saup As String

        Dim Sql As String
        Dim rsData As DataTable
        Dim sTerm As String
        Dim objSheet As FarPoint.Win.Spread.SheetView

        Saup = cmbSaup.SelectedValue
        Sql = ""
        objSheet = sprAcctbase.Sheets(0)
        If objSheet.RowCount > 0 Then
            objSheet.ClearRange(0, 0, objSheet.RowCount - 1, objSheet.ColumnCount - 1, True)
        End If
        objSheet.RowCount = 0
        objSheet = Nothing

        ' Codes 04 to 08 get their own labels, and every other code, including 09, falls to the
        ' ELSE label. For weibgu, only '1' gets the first label, and anything else shows the
        ' second.
        sTerm = " SELECT CASE WHEN ab_yuhyung='04' then '보험'"
        sTerm = sTerm & vbCrLf & " WHEN ab_yuhyung = '05' then '의료급여'"
        sTerm = sTerm & vbCrLf & " WHEN ab_yuhyung = '06' then '일반'"
        sTerm = sTerm & vbCrLf & " WHEN ab_yuhyung = '07' then '자보'"
        sTerm = sTerm & vbCrLf & " WHEN ab_yuhyung ='08' then '산재'"
        sTerm = sTerm & vbCrLf & " ELSE '보험100%' END yuhyung,"
        sTerm = sTerm & vbCrLf & " CASE WHEN ab_weibgu = '1' then '입원'   "
        sTerm = sTerm & vbCrLf & "       ELSE   '외래' END weibgu, "
        ' The column order is relied on by position in sprAcctbase_CellDoubleClick: ab_trcode is
        ' 2, ab_dept is 4, ab_saup is 6, ab_yuhyung is 7, ab_weibgu is 8 and ab_dc is 9.
        sTerm = sTerm & vbCrLf & " ab_trcode, ab_trmyung, ab_dept, ab_deptmyung, "
        sTerm = sTerm & vbCrLf & " ab_saup,ab_yuhyung,ab_weibgu, ab_dc  FROM acctbase "

        Sql = Sql & sTerm & " WHERE ab_saup = '" & SqlValue(Saup) & "' "
        sTerm = " AND ab_dc <> '1' "
        sTerm = sTerm & " ORDER BY ab_yuhyung, ab_weibgu  "
        Sql = Sql & sTerm

        rsData = My_SELECT(myCon, Sql, "")

        ' With no rows, the data source is not reassigned; the sheet was already emptied above.
        If rsData.Rows.Count > 0 Then
            sprAcctbase.Sheets(0).DataSource = rsData
        End If

        rsData = Nothing
    End Sub

    Private Sub sprAcctbase_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAcctbase.CellDoubleClick
        Dim objSheet As FarPoint.Win.Spread.SheetView
        Dim val_Saup As String
        Dim val_Yuhyung As String
        Dim val_Weibgu As String
        Dim val_trcode As String
        Dim val_dept As String
        Dim val_dc As String


        objSheet = sprAcctbase.Sheets(0)

        ' These indices follow the column order of the SELECT in AcctBaseList, so adding a column
        ' before them there shifts every read here.
        val_Saup = objSheet.Cells(e.Row, 6).Value     '사업자번호
        val_Yuhyung = objSheet.Cells(e.Row, 7).Value
        val_Weibgu = objSheet.Cells(e.Row, 8).Value
        val_trcode = objSheet.Cells(e.Row, 2).Value
        val_dept = objSheet.Cells(e.Row, 4).Value
        val_dc = objSheet.Cells(e.Row, 9).Value

        ' Assigning SelectedValue selects the combo item whose key matches the stored code.
        cmbSaup.SelectedValue = val_Saup
        cmbYuhyung.SelectedValue = val_Yuhyung
        cmbweibgu.SelectedValue = val_Weibgu
        cmbtrcode.SelectedValue = val_trcode
        cmbdept.SelectedValue = val_dept

        If val_dc = "O" Then
            chkDC.Checked = True
        Else
            chkDC.Checked = False
        End If

    End Sub
End Class
