' Lets the user view, check and store the accounting database connection settings. setupLoad fills
' the five text boxes, and Save or Test then re-read and validate them in the same field order.
' Save writes the values into clsBaseList under the "ACCT" section and closes the form. Test only
' tries a SQL Server connection and reports whether it opened.
Imports System.Data.SqlClient
Imports pelnodexModCommon
Public Class frmAcctSetup

    ''' <summary>
    ''' Loads the fields and always returns True, so the result does not show whether any stored
    ''' setting was found.
    ''' </summary>
    Public Function firstSetting() As Boolean
        setupLoad()
        Return True
    End Function


    Private Sub setupLoad()

        ' These defaults go to acctBaseListCheck first, and the text boxes show whatever the
        ' variables hold after that call.
        Dim iStrIP As String = "203.0.113.10"
        Dim iStrPort As String = "1433"
        Dim iStrDbName As String = "DZICUBE"
        Dim iStrID As String = sUser
        Dim iStrPassword As String = sPw

        acctBaseListCheck(iStrIP, iStrPort, iStrDbName, iStrID, iStrPassword)

        txtIP.Text = iStrIP
        txtPort.Text = iStrPort
        txtDbName.Text = iStrDbName
        txtID.Text = iStrID
        txtPassword.Text = iStrPassword

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Closes the form without writing anything to clsBaseList.
        Me.Dispose()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim cStrIP As String = Trim(txtIP.Text)
        If cStrIP = "" OrElse IsNumeric(Replace(cStrIP, ".", "")) = False OrElse UBound(Split(cStrIP, ".")) <> 3 Then
            MsgBox("회계서버 IP를 확인하세요.!!", MsgBoxStyle.Information, "예제회사")
            Exit Sub
        End If

        Dim cStrPort As String = Trim(txtPort.Text)
        If cStrPort = "" OrElse IsNumeric(cStrPort) = False Then
            MsgBox("회계서버 Port를 확인하세요.!!", MsgBoxStyle.Information, "예제회사")
            Exit Sub
        End If
        Dim cStrDbName As String = Trim(txtDbName.Text)
        If cStrDbName = "" Then
            MsgBox("DB 이름을 확인하세요.!!", MsgBoxStyle.Information, "예제회사")
            Exit Sub
        End If
        Dim cStrID As String = Trim(txtID.Text)
        If cStrID = "" Then
            MsgBox("아이디를 확인하세요.!!", MsgBoxStyle.Information, "예제회사")
            Exit Sub
        End If
        Dim cStrPassword As String = Trim(txtPassword.Text)
        If cStrPassword = "" Then
            MsgBox("패스워드를 확인하세요.!!", MsgBoxStyle.Information, "예제회사")
            Exit Sub
        End If

        ' Each value is stored under the "ACCT" section with its own key, and only after all five
        ' checks pass.
        clsBaseList.Replace("ACCT", "IP", cStrIP)
        clsBaseList.Replace("ACCT", "PORT", cStrPort)
        clsBaseList.Replace("ACCT", "DBNAME", cStrDbName)
        clsBaseList.Replace("ACCT", "ID", cStrID)
        clsBaseList.Replace("ACCT", "PASSWORD", cStrPassword)

        Me.Dispose()

    End Sub

    Private Sub btnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
        ' These are the same checks as in Save, so any setting that can be tested would also be
        ' accepted for saving.
        Dim cStrIP As String = Trim(txtIP.Text)
        If cStrIP = "" OrElse IsNumeric(Replace(cStrIP, ".", "")) = False OrElse UBound(Split(cStrIP, ".")) <> 3 Then
            MsgBox("회계서버 IP를 확인하세요.!!", MsgBoxStyle.Information, "예제회사")
            Exit Sub
        End If

        Dim cStrPort As String = Trim(txtPort.Text)
        If cStrPort = "" OrElse IsNumeric(cStrPort) = False Then
            MsgBox("회계서버 Port를 확인하세요.!!", MsgBoxStyle.Information, "예제회사")
            Exit Sub
        End If
        Dim cStrDbName As String = Trim(txtDbName.Text)
        If cStrDbName = "" Then
            MsgBox("DB 이름을 확인하세요.!!", MsgBoxStyle.Information, "예제회사")
            Exit Sub
        End If
        Dim cStrID As String = Trim(txtID.Text)
        If cStrID = "" Then
            MsgBox("아이디를 확인하세요.!!", MsgBoxStyle.Information, "예제회사")
            Exit Sub
        End If
        Dim cStrPassword As String = Trim(txtPassword.Text)
        If cStrPassword = "" Then
            MsgBox("패스워드를 확인하세요.!!", MsgBoxStyle.Information, "예제회사")
            Exit Sub
        End If

        Dim cConnAcct As SqlConnection = Nothing

        ' Arguments go in the order IP, DB name, port. The connection is closed and released only
        ' when it opened.
        If MSSQLConnection(cConnAcct, cStrIP, cStrDbName, cStrPort, cStrID, cStrPassword) = True Then
            Msg("연결성공11", MessageBoxButtons.OK, 1, "")
            cConnAcct.Close()
            cConnAcct.Dispose()
            cConnAcct = Nothing
        Else
            Msg("연결실패!!", MessageBoxButtons.OK, 1, "")
        End If

    End Sub

End Class
