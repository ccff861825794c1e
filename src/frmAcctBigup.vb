' A lookup dialog that lists up to 1000 rows from table yj, or hyj when the kSetup11 flag of the
' setup selected on MainForm is "Y", in sprBigup. Right-clicking column 0 or 2 shows a search box,
' and Enter in it reloads the list through ListLoad. Double-clicking a row copies its code and
' name into MainForm's list and label, then disposes the form. MainForm must be assigned before
' Load, because ListLoad reads its combo box.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Public Class frmAcctBigup
    Public MainForm

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    Private Sub frmAcctBigup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmAcctBigup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SpreadSetCursor(Me)
        Application.DoEvents()
        ListLoad()
    End Sub

    Private Sub ListLoad(Optional Code As String = "", Optional Myung As String = "")
        Dim mySQL As String
        Dim dt As DataTable
        Dim tbl As String
        Dim Saup As String
        Saup = MainForm.cmbsaup_setup.SelectedValue
        If WKSREC(Saup).kSetup11 = "Y" Then
            tbl = "hyj"
            ' The EndsWith check keeps the suffix from being appended again on every reload.
            If Not shtTitle.Text.EndsWith("(한방)") Then
                shtTitle.Text = shtTitle.Text & "(한방)"
            End If
        Else
            tbl = "yj"
        End If
        mySQL = " SELECT ys_code,  jk_ycode, jk_kormyung, ys_hcode FROM " & tbl
        ' Each filter adds its own WHERE clause, so callers pass only one of Code or Myung, as the
        ' KeyDown handler does.
        If Code <> "" Then
            ' Backslashes and single quotes are doubled before embedding, so O'K becomes O''K
            ' inside the literal.
            mySQL = mySQL & vbNewLine & " WHERE ys_code = '" & Replace(Replace(Code, "\", "\\"), "'", "''") & "' "
        End If
        If Myung <> "" Then
            mySQL = mySQL & vbNewLine & " WHERE jk_kormyung like '%" & Replace(Replace(Myung, "\", "\\"), "'", "''") & "%' "
        End If
        mySQL = mySQL & " ORDER BY ys_code LIMIT 1000"
        dt = My_SELECT(myCon, mySQL, "")
        ' With no rows returned, the grid keeps its previous data source, so an empty search
        ' leaves the last results shown.
        If dt.Rows.Count > 0 Then
            Application.DoEvents()
            sprBigup.Sheets(0).DataSource = dt
        End If
        dt = Nothing
    End Sub

    Private Sub sprBigup_CellClick(sender As Object, e As CellClickEventArgs) Handles sprBigup.CellClick
        If e.Button = MouseButtons.Right Then
            If e.Column = 0 Then
                txtCode.Text = ""
                txtCode.Visible = True
                txtCode.Focus()
                txtMyung.Visible = False
            ElseIf e.Column = 2 Then
                txtMyung.Text = ""
                txtMyung.Visible = True
                txtMyung.Focus()
                txtCode.Visible = False
            End If
        End If
    End Sub

    Private Sub sprBigup_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprBigup.CellDoubleClick
        Dim ImsiCode As String
        Dim ImsiMyung As String

        With sprBigup.Sheets(0)
            ImsiCode = .Cells(e.Row, 0).Value
            ImsiMyung = .Cells(e.Row, 2).Value

            With MainForm.sprBigupList.sheets(0)
                ' The new entry goes just after the last row holding data, and RowCount grows by
                ' one to make room.
                Dim Row As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                .RowCount = .RowCount + 1
                .cells(Row, 0).value = ImsiCode
                .cells(Row, 1).value = ImsiMyung

            End With
            ' The code is padded to 20 characters before the name, so "A12" is followed by 17
            ' spaces.
            MainForm.lblys.text() = ImsiCode & Space(20 - Len(ImsiCode)) & ImsiMyung
        End With
        Me.Dispose()

    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCode.KeyDown, txtMyung.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case sender.Name.ToUpper
                Case "TXTCODE"
                    ' The typed code goes through NumFormat and is written back to the box before
                    ' searching.
                    txtCode.Text = NumFormat(txtCode.Text)
                    ListLoad(txtCode.Text)
                Case "TXTMYUNG"
                    ListLoad("", txtMyung.Text)
            End Select
        End If
    End Sub

End Class
