' The accounting-server setup dialog (frmAcctSetup), started by setupShow as the program's one-argument
' start does; its values are the base list group ACCT (tests/fixture/10-receipts.sql restores them).
Public Class SetupDialogTests

    ''' <summary>
    ''' These are the fixture's saved values, in the same order as Fields and Saved.
    ''' </summary>
    Private Shared ReadOnly Good As String() = {"127.0.0.1", "14330", "dzicube", "dzicube", "YOUR_DB_PASSWORD"}

    Private Shared Function Fields(d As frmAcctSetup) As TextBox()
        Return {d.txtIP, d.txtPort, d.txtDbName, d.txtID, d.txtPassword}
    End Function

    ''' <summary>The saved values in the order IP, PORT, DBNAME, ID, PASSWORD.</summary>
    Private Shared Function Saved() As String()
        ' ToDictionary fails on a repeated code. A missing code yields Nothing, so a deleted value
        ' shows in the result as Nothing rather than as an empty string.
        Dim t = Rows("SELECT bl_code, bl_myung FROM baselist WHERE bl_group = 'ACCT'").Cast(Of DataRow).ToDictionary(Function(r) CStr(r(0)), Function(r) CStr(r(1)))
        Return {"IP", "PORT", "DBNAME", "ID", "PASSWORD"}.Select(Function(k) If(t.ContainsKey(k), t(k), Nothing)).ToArray()
    End Function

    ''' <summary>Runs setupShow, handing its dialog to drive; returns setupShow's result and the messages.</summary>
    Private Shared Function Show(drive As Action(Of frmAcctSetup), ByRef said As List(Of String)) As Boolean
        Dim result As Boolean
        ' setupShow runs inside Run's first delegate, so its result is carried out through the
        ' local variable.
        said = Run(Sub() result = modAcctInterface.setupShow(), Sub(d) drive(DirectCast(d, frmAcctSetup)))
        Return result
    End Function

    <Fact>
    Public Sub SetupShowsTheSavedValuesConnectsWithThemAndSavesThem()
        LoadFixture()
        Dim shown As String() = Nothing, said As List(Of String) = Nothing
        Dim ok = Show(Sub(d)
                          shown = Fields(d).Select(Function(t) t.Text).ToArray()
                          d.btnTest.PerformClick()
                          d.btnSave.PerformClick()
                      End Sub, said)
        Assert.Equal(Good, shown)
        ' Test and save together show a single message, so a successful save adds none.
        Assert.Equal({"연결성공11"}, said)
        Assert.Equal(Good, Saved())
        Assert.True(ok)
        ' After the save the connection in msCon is left open.
        Assert.Equal(ConnectionState.Open, modAcctInterface.msCon.State)
    End Sub

    <Fact>
    Public Sub SetupRefusesEachMissingOrMalformedValueOnTestAndOnSave()
        LoadFixture()
        ' Each pair gives the field index and the bad text, while the other fields keep their good
        ' values. An address with three parts, a non-numeric address, a port with a letter, and
        ' names made only of spaces are all refused.
        Dim bad = {(0, "127.0.0"), (0, "a.b.c.d"), (1, "14a30"), (2, " "), (3, ""), (4, " ")}
        Dim said As List(Of String) = Nothing
        Show(Sub(d)
                 For Each b In bad
                     For i = 0 To 4
                         Fields(d)(i).Text = If(i = b.Item1, b.Item2, Good(i))
                     Next
                     d.btnTest.PerformClick()
                     d.btnSave.PerformClick()
                 Next
                 d.btnExit.PerformClick()
             End Sub, said)
        Dim ip = "회계서버 IP를 확인하세요.!!", port = "회계서버 Port를 확인하세요.!!"
        ' Both Test and Save refuse each case, giving two messages per case: six cases make
        ' twelve, four of them for the two address cases.
        Assert.Equal({ip, ip, ip, ip, port, port, "DB 이름을 확인하세요.!!", "DB 이름을 확인하세요.!!",
                      "아이디를 확인하세요.!!", "아이디를 확인하세요.!!", "패스워드를 확인하세요.!!", "패스워드를 확인하세요.!!"}, said)
        ' No refused save changed the stored values.
        Assert.Equal(Good, Saved())
    End Sub

    <Fact>
    Public Sub SetupWithoutSavedValuesShowsTheDefaultsAndAWrongPasswordFailsTheTestAndTheConnection()
        LoadFixture()
        ' With the ACCT group gone, the dialog falls back to its own default values.
        Support.Rows("DELETE FROM baselist WHERE bl_group = 'ACCT'")
        Dim shown As String() = Nothing, said As List(Of String) = Nothing
        Try
            Dim ok = Show(Sub(d)
                              shown = Fields(d).Select(Function(t) t.Text).ToArray()
                              For i = 0 To 4
                                  Fields(d)(i).Text = If(i = 4, "wrong", Good(i))
                              Next
                              d.btnTest.PerformClick()
                              d.btnSave.PerformClick()
                          End Sub, said)
            Assert.Equal({"203.0.113.10", "1433", "DZICUBE", "dzicube", "YOUR_DB_PASSWORD"}, shown)
            Assert.Equal({"연결실패!!"}, said)
            ' The save stores the values even though the connection test failed, and setupShow
            ' still returns False.
            Assert.Equal({"127.0.0.1", "14330", "dzicube", "dzicube", "wrong"}, Saved())
            Assert.False(ok)
        Finally
            ' REPLACE restores the group whether or not the save left rows behind, and the Finally
            ' block runs it even when an assertion fails.
            Support.Rows("REPLACE INTO baselist VALUES ('ACCT', 'IP', '127.0.0.1'), ('ACCT', 'PORT', '14330'), ('ACCT', 'DBNAME', 'dzicube'), ('ACCT', 'ID', 'dzicube'), ('ACCT', 'PASSWORD', 'YOUR_DB_PASSWORD')")
        End Try
    End Sub

End Class
