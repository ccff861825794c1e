' Answers ward-charge lookups for the accounting interface. It checks monthly tables for listed
' special codes, loads the newest food-staff settings per category, and adds automatic entries
' from a room's classification. skSpecialSeek walks month by month from a start to an end
' yyyymmdd. For each month it calls SaupDBNameSearch to pick a schema prefix, then queries that
' month's js table only if TableExist finds it. foodStaffLoad resets an swRecord through
' swRecordClear before filling it. bigupIbwonAutoAdd gets a room's codes from ByungsilSeek and
' passes a code to ysCodeAutoAdd. Every query runs on the shared myCon, with values escaped by
' MySqlHelper.EscapeString.
Option Strict Off
Option Explicit On

Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm
#Region "자동분개 코드 수정 - special 적용 "
    ''' <summary>
    ''' Returns "Y" as soon as any month in the stay has a matching row whose special code is one of
    ''' the nine listed codes, otherwise an empty string.
    ''' </summary>
    Private Function skSpecialSeek(ByVal blr As blRecord) As String
        Dim mySdr As DataTable
        Dim Query As String
        Dim InYmd As String
        Dim EnYmd As String
        Dim CurYm As String
        Dim jsTbl As String
        Dim SymdSeek As String
        Dim EymdSeek As String
        Dim SYY As Integer
        Dim SMM As Integer
        Dim jkTbl As String
        Dim ysTbl As String
        Dim sJrDb As String
        Dim Gubun As String
        Dim SCode As String
        skSpecialSeek = ""

        sJrDb = ""

        ' When Setup42 starts with "Y" (any case), the start date comes from Startymd, otherwise
        ' from Ibymd; either one falls back to Ymd when blank.
        If UCase(Microsoft.VisualBasic.Left(Trim(Setup42), 1)) = "Y" Then
            If Trim(blr.Startymd) = "" Then
                InYmd = blr.Ymd
            Else
                InYmd = blr.Startymd
            End If
        Else
            If Trim(blr.Ibymd) = "" Then
                InYmd = blr.Ymd
            Else
                InYmd = blr.Ibymd
            End If
        End If

        ' A blank end date falls back to Ymd, so a record with no dates scans only Ymd's month.
        EnYmd = blr.Endymd
        If Trim(blr.Endymd) = "" Then
            EnYmd = blr.Ymd
        End If

        Gubun = ""

        CurYm = Microsoft.VisualBasic.Left(InYmd, 6)
        SYY = Microsoft.VisualBasic.Left(CurYm, 4)
        SMM = Mid(CurYm, 5, 2)
        ' Months are compared as fixed-width yyyymm strings; if the end month sorts before the
        ' start month the loop never runs and the result is empty.
        Do While Microsoft.VisualBasic.Left(CurYm, 6) <= Microsoft.VisualBasic.Left(EnYmd, 6)
            ' Each month gets its own day range: InYmd 20230115 to EnYmd 20230310 gives
            ' 20230115-20230131, then 20230201-20230231, then 20230301-20230310. The textual "31"
            ' upper bound covers every day of shorter months.
            If Microsoft.VisualBasic.Left(CurYm, 6) = Microsoft.VisualBasic.Left(InYmd, 6) Then
                SymdSeek = InYmd
                If Microsoft.VisualBasic.Left(CurYm, 6) = Microsoft.VisualBasic.Left(EnYmd, 6) Then
                    EymdSeek = EnYmd
                Else
                    EymdSeek = Microsoft.VisualBasic.Left(CurYm, 6) & "31"
                End If
            Else
                If Microsoft.VisualBasic.Left(CurYm, 6) = Microsoft.VisualBasic.Left(EnYmd, 6) Then
                    SymdSeek = Microsoft.VisualBasic.Left(CurYm, 6) & "01"
                    EymdSeek = EnYmd
                Else
                    SymdSeek = Microsoft.VisualBasic.Left(CurYm, 6) & "01"
                    EymdSeek = Microsoft.VisualBasic.Left(CurYm, 6) & "31"
                End If
            End If

            ' Called on every pass; only sJrDb is used here, to qualify the monthly table name.
            SaupDBNameSearch(blr.Saup, ysTbl, jkTbl, sJrDb)
            jsTbl = sJrDb & blr.Saup & ".js" & Microsoft.VisualBasic.Left(CurYm, 6)

            ' Any error while querying this month is logged and resumes at NextYm, so that month
            ' is skipped and the scan continues with the handler armed again.
            On Error GoTo SkipYm
            ' A month without its js table is skipped without querying.
            If TableExist(myCon, "jinryo", sJrDb & blr.Saup, "js" & Microsoft.VisualBasic.Left(CurYm, 6), False) Then
                Query = " SELECT * FROM " & jsTbl & " "
                Query = Query & " WHERE js_saup = '" & MySqlHelper.EscapeString(blr.Saup & "") & "' "
                Query = Query & " AND js_weibgu = '1' "
                Query = Query & " AND js_chart = '" & MySqlHelper.EscapeString(blr.Chart & "") & "' "
                Query = Query & " AND js_yuhyung = '" & MySqlHelper.EscapeString(blr.Yuhyung & "") & "' "
                Query = Query & " AND js_ymd >= '" & MySqlHelper.EscapeString(SymdSeek & "") & "' "
                Query = Query & " AND js_ymd <= '" & MySqlHelper.EscapeString(EymdSeek & "") & "' "
                ' Rows with an empty special code are excluded. The ORDER BY does not change the
                ' answer, because any single match ends the search.
                Query = Query & " AND js_specialcode <> '' "
                Query = Query & " ORDER BY js_symd ASC, js_etc1 ASC, js_dup ASC "

                mySdr = My_SELECT(myCon, Query, "")
                If mySdr.Rows.Count > 0 Then
                    For Each sdrw As DataRow In mySdr.Rows
                        ' Codes are trimmed and upper-cased, so "v247 " matches "V247".
                        SCode = UCase(Trim(sdrw("js_specialcode") & ""))
                        Select Case SCode
                            Case "V247", _
                                            "V248", _
                                            "V249", _
                                            "V250", _
                                            "V251", _
                                            "V191", _
                                            "V192", _
                                            "V193", _
                                            "V194"

                                Gubun = "Y"
                                mySdr = Nothing
                                skSpecialSeek = Gubun
                                Exit Function
                        End Select
                    Next
                End If
            End If

            mySdr = Nothing

NextYm:
            ' Rolls the month forward with year carry, e.g. 2023/12 becomes 2024/01, which the
            ' next line formats as "202401".
            SMM = SMM + 1
            If SMM > 12 Then
                SYY = SYY + 1
                SMM = 1
            End If

            CurYm = Format(SYY, "0000") & Format(SMM, "00")
        Loop

        skSpecialSeek = Gubun
        Exit Function
' Reached only through the error handler; after logging, Resume continues the loop at the next
' month.
SkipYm:
        ErrLog2(Err.Description, False)
        Resume NextYm
    End Function

    ''' <summary>
    ''' Chooses table names and the database prefix from the site's kSetup11 flag, returning all
    ''' three through ByRef parameters.
    ''' </summary>
    Private Sub SaupDBNameSearch(ByVal Saup As String, ByRef ysTbl As String, ByRef jkTbl As String, ByRef JrDB As String)
        If WKSREC(Saup).kSetup11 = "Y" Then
            ysTbl = "hys"
            jkTbl = "hjk"
            JrDB = WSREC.MisDir
        Else
            ysTbl = "ys"
            jkTbl = "jk"
            JrDB = WSREC.JinryoDir
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Rows are ordered by category and then by fs_ymd descending, so the first row of each
    ''' category is the latest one on or before Ymd.
    ''' </summary>
    Private Function foodStaffLoad(ByVal Saup As String, ByVal Ymd As String) As swRecord
        Dim mydr As DataTable
        Dim Query As String

        Dim Gubun As String

        Dim Inwon As Single
        Dim Grade As Integer
        Dim Yes As String
        Dim OldCode As String = ""
        Dim StartYmd As String

        Dim swr As New swRecord

        ' Defaults are set first, so a category with no rows keeps the values from swRecordClear.
        Call swRecordClear(swr)

        Query = " SELECT fs_ymd, fs_gubun, fs_inwon, fs_grade, fs_yes FROM foodstaff "
        Query = Query & " WHERE fs_saup = '" & MySqlHelper.EscapeString(Saup & "") & "' "
        Query = Query & " AND fs_ymd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        Query = Query & " AND fs_gubun IN ( 'A', 'B', 'C', 'D' ) "
        Query = Query & " ORDER BY fs_gubun ASC, fs_ymd DESC "

        mydr = My_SELECT(myCon, Query, "")
        If mydr.Rows.Count > 0 Then
            For Each sdr As DataRow In mydr.Rows()
                StartYmd = Trim(sdr.Item("fs_ymd") & "")
                Gubun = Trim(sdr.Item("fs_gubun") & "")
                Inwon = sdr.Item("fs_inwon")
                Grade = sdr.Item("fs_grade")
                Yes = Trim(sdr.Item("fs_yes") & "")

                ' OldCode changes only at a category boundary, so only that first, latest row is
                ' copied and older rows of the same category are ignored. Example: A rows with
                ' fs_ymd 20240101 and 20230601 and Ymd 20240215 store only the 20240101 row.
                If Trim(OldCode) <> Trim(Gubun) Then
                    Select Case UCase(Gubun)
                        Case "A"
                            swr.Sw1 = Inwon
                            swr.Sw2 = Grade
                            swr.Sw3 = StartYmd
                            swr.Sw11 = Yes

                        ' Categories A and B store count, grade and start date; only A also keeps
                        ' fs_yes.
                        Case "B"
                            swr.Sw4 = Inwon
                            swr.Sw5 = Grade
                            swr.Sw6 = StartYmd

                        ' Categories C and D store only the trimmed fs_yes flag and their start
                        ' date.
                        Case "C"
                            swr.Sw7 = Trim(Yes)
                            swr.Sw8 = StartYmd

                        Case "D"
                            swr.Sw9 = Trim(Yes)
                            swr.Sw10 = StartYmd

                    End Select

                    OldCode = Trim(Gubun)
                End If
            Next
        End If

        mydr = Nothing

        foodStaffLoad = swr
    End Function

    ''' <summary>
    ''' Zeroes every numeric field and gives the four start-date fields the same fixed yyyymmdd
    ''' string.
    ''' </summary>
    Private Sub swRecordClear(ByRef Fsf As swRecord)
        Fsf.Sw1 = 0
        Fsf.Sw2 = 0
        Fsf.Sw3 = "20060601"
        Fsf.Sw4 = 0
        Fsf.Sw5 = 0
        Fsf.Sw6 = "20060601"
        Fsf.Sw7 = 0
        Fsf.Sw8 = "20060601"
        Fsf.Sw9 = 0
        Fsf.Sw10 = "20060601"
        Fsf.Sw11 = 0

        Fsf.Sw200 = 0
        Fsf.Sw201 = 0
        Fsf.Sw202 = 0
        Fsf.Sw203 = 0
        Fsf.Sw204 = 0
        Fsf.Sw205 = 0
        Fsf.Sw206 = 0
        Fsf.Sw207 = 0
        Fsf.Sw208 = 0
        Fsf.Sw209 = 0
    End Sub

    ''' <summary>
    ''' Adds an automatic entry for a room code unless jr.Toyak is "1". The target table name is
    ''' "acctjy" plus the first four characters of jr.Ymd.
    ''' </summary>
    Private Sub bigupIbwonAutoAdd(ByVal jr As jrRecord, ByVal Bscode As String)
        Dim ByGubun As String = ""
        Dim IbGubun As String = ""
        Dim ysCode As String = ""

        Dim Jakgu As String
        Dim AcctJy As String

        Dim jyr As New jyRecord

        AcctJy = "acctjy" & Microsoft.VisualBasic.Left(jr.Ymd, 4)

        If Trim(jr.Toyak) <> "1" Then
            ' Room codes are looked up as of jr.Ymd, so the classification valid on that date is
            ' used.
            Call ByungsilSeek(Bscode, ByGubun, IbGubun, ysCode, jr.Ymd)

            Jakgu = ""

            ' These are string comparisons, so one-character codes "3" to "6" pass the IbGubun
            ' test, and so would longer codes sorting between "2" and "7".
            If Trim(ByGubun) > "0" And Trim(ysCode) <> "" Then
                Jakgu = Trim(ysCode)

            ElseIf Trim(IbGubun) > "2" And Trim(IbGubun) < "7" And Trim(ysCode) <> "" Then
                Jakgu = Trim(ysCode)
            End If

            ' NumFormat runs before the emptiness check, so only a formatted non-empty code
            ' triggers ysCodeAutoAdd.
            Jakgu = NumFormat(Jakgu)

            If Trim(Jakgu) <> "" Then
                Call ysCodeAutoAdd(1, jr, Jakgu, jyr, AcctJy)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the room code from the latest bsh row for this itAuto and admission date on or
    ''' before Ymd, skipping rows with bsh_dc '1'. It returns an empty string when none exists.
    ''' </summary>
    Private Function BsSeek(ByVal Ymd As String, ByVal itAuto As Double, ByVal Ibymd As String, ByVal Jin As String) As String
        Dim Bscode As String
        Dim Query As String

        Dim mySdr As DataTable

        BsSeek = ""

        Query = " SELECT * FROM bsh "
        ' itAuto is placed into the SQL as a number, without quotes.
        Query = Query & " WHERE bsh_itauto= " & itAuto & " "
        Query = Query & " AND bsh_ibymd = '" & MySqlHelper.EscapeString(Ibymd & "") & "' "
        Query = Query & " AND bsh_ymd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        Query = Query & " AND bsh_dc <> '1' "
        Query = Query & " ORDER BY bsh_ymd DESC limit 1 "

        mySdr = My_SELECT(myCon, Query, "")

        Bscode = ""
        If mySdr.Rows.Count > 0 Then
            Bscode = Trim(mySdr.Rows(0)("bsh_bscode") & "")
        End If
        mySdr = Nothing

        BsSeek = Bscode
    End Function

    ''' <summary>
    ''' Splits the room code by position: three characters for dong, the next four for sil, then two
    ''' more. It looks up the bs row whose bs_symd-to-bs_eymd range contains Ymd.
    ''' </summary>
    Private Sub ByungsilSeek(ByVal Byungsil As String, _
                             ByRef byGubun As String, _
                             ByRef ibGubun As String, _
                             ByRef ysCode As String, _
                             Optional ByVal Ymd As String = "")

        Dim Query As String

        Dim mySdr As DataTable

        Dim dong As String = Microsoft.VisualBasic.Left(Byungsil, 3)
        Dim sil As String = Microsoft.VisualBasic.Mid(Byungsil, 4, 4)
        Dim etc As String = Microsoft.VisualBasic.Mid(Byungsil, 8, 2)

        ' Outputs are cleared first, so callers get empty strings when no row matches.
        byGubun = ""
        ibGubun = ""
        ysCode = ""

        Query = " SELECT bs_gubun, bs_yewe, bs_yscode FROM bs "
        Query = Query & " WHERE bs_dong = '" & MySqlHelper.EscapeString(dong & "") & "' "
        Query = Query & " AND bs_sil = '" & MySqlHelper.EscapeString(sil & "") & "' "
        Query = Query & " AND bs_symd <= '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        Query = Query & " AND bs_eymd >= '" & MySqlHelper.EscapeString(Ymd & "") & "' "

        mySdr = My_SELECT(myCon, Query, "")

        ' With no ORDER BY, the first returned row wins when several ranges overlap.
        If mySdr.Rows.Count > 0 Then
            byGubun = Trim(mySdr.Rows(0)("bs_gubun") & "")
            ibGubun = Trim(mySdr.Rows(0)("bs_yewe") & "")
            ysCode = Trim(mySdr.Rows(0)("bs_yscode") & "")
        End If

        mySdr = Nothing
    End Sub

End Class
