Option Strict Off
Option Explicit On

Imports pelnodexModCommon.modCommon

Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Reads only the visit columns the non-covered path uses; every other field keeps the value
    ''' set by jrRecordClear.
    ''' </summary>
    Private Function jrReadFromRs(ByVal dR As DataRow) As jrRecord
        Dim jrR As New jrRecord
        Call jrRecordClear(jrR)
        With jrR
            .Auto = CDbl(dR.Item("jr_auto"))
            .Saup = Trim(dR.Item("jr_saup") & "")
            .Weibgu = Trim(dR.Item("jr_weibgu") & "")
            .Chart = Trim(dR.Item("jr_chart") & "")
            .Yuhyung = Trim(dR.Item("jr_yuhyung") & "")
            .Jinchal = Trim(dR.Item("jr_jinchal") & "")
            .Ymd = Trim(dR.Item("jr_ymd") & "")
            .Toyak = Trim(dR.Item("jr_toyak") & "")
        End With
        Return jrR
    End Function

    ''' <summary>
    ''' Finds the stay of this chart and type that covers Ymd (the latest-started one, as in
    ''' ibwonSeek) and returns its route and bed on Ymd, its segment start date, the type-change
    ''' date (the segment start when it differs from the admission date, else "") and ch_jabo,
    ''' which the caller tests with the same "< 1" rule as ibwonSeek. No stay leaves all outputs "".
    ''' </summary>
    Private Sub Itread(ByVal Chart As String, ByVal Yuhyung As String, ByVal Ymd As String, ByRef ItJinchal As String, ByRef ItYuhyung As String,
                       ByRef Bscode As String, ByRef ItChkYmd As String, ByRef ItGaehyungYmd As String, ByRef ItJabo As String)
        Dim Ibymd As String
        ItJinchal = "" : ItYuhyung = "" : Bscode = "" : ItChkYmd = "" : ItGaehyungYmd = "" : ItJabo = ""

        Dim RS As DataTable = Query(myCon, " SELECT * FROM ich WHERE ch_chart = @p0 AND ch_yuhyung = @p1 AND ch_startymd <= @p2 " &
                                          " AND ( ch_endymd = '' OR ch_endymd >= @p2 ) ORDER BY ch_startymd DESC LIMIT 1 ", "", Chart, Yuhyung, Ymd)
        If RS.Rows.Count = 0 Then Exit Sub
        With RS.Rows(0)
            Ibymd = Trim(.Item("ch_ibymd") & "")
            ItYuhyung = Trim(.Item("ch_yuhyung") & "")
            ItChkYmd = Trim(.Item("ch_startymd") & "")
            If ItChkYmd <> Ibymd Then ItGaehyungYmd = ItChkYmd
            ItJabo = Trim(.Item("ch_jabo") & "")
            ' The route and the bed are both read from the bed history as of Ymd.
            ItJinchal = ibwonJinchalSeek(Chart, Ibymd, Ymd)
            Bscode = BsSeek(Ymd, CDbl(.Item("ch_auto")), Ibymd, ItJinchal)
        End With
    End Sub

    ''' <summary>
    ''' Builds the meal lines of one inpatient visit day in the scratch table, one foodToTmp call
    ''' per ordered meal (breakfast, lunch, dinner, snack: a non-empty Gubun that is not cancelled),
    ''' then copies them into acctjy(yyyy) once with FoodAdd. Meal rows whose stay does not match
    ''' the visit's type and route are skipped.
    ''' </summary>
    Private Sub eatToTmp(ByVal jrR As jrRecord)
        Dim RS As DataTable = Query(myCon, " SELECT * FROM bl WHERE bl_saup = @p0 AND bl_chart = @p1 AND bl_ymd = @p2 ORDER BY bl_auto ", "",
                                          jrR.Saup, jrR.Chart, jrR.Ymd)
        If RS.Rows.Count = 0 Then Exit Sub

        Dim Fsf As swRecord = foodStaffLoad(jrR.Saup, jrR.Ymd)
        For Each R As DataRow In RS.Rows
            Dim blr As blRecord = blReadFromRs(R)
            If Not ibwonSeek(blr, jrR.Jinchal, jrR.Yuhyung) Then Continue For
            ' A stay with one of the special codes gets no therapist code (Z0020).
            Dim onChiryo As Boolean = (skSpecialSeek(blr) = "Y")
            Dim Slots(,) As String = {{blr.b_Gubun, blr.b_Cancel}, {blr.l_Gubun, blr.l_Cancel}, {blr.d_Gubun, blr.d_Cancel}, {blr.k_Gubun, blr.k_Cancel}}
            For i As Integer = 0 To 3
                If Slots(i, 0) <> "" And Slots(i, 1) = "" Then Call foodToTmp(blr, Fsf, Slots(i, 0), jrR, "", onChiryo)
            Next
        Next
        Call FoodAdd(jrR, "test.acctjy" & COMNAME)
    End Sub

    ''' <summary>
    ''' Shows the visit's lines that the program added itself (ward charge and meals) from
    ''' acctjy(yyyy), with the same filters as BigupList's item query, tagged "G" so that sending
    ''' flags them in that table. TopRow and InKumak carry on for the caller; LastKey returns the last
    ''' key shown, or "" when nothing was shown.
    ''' </summary>
    Private Sub JyAutoaddsearch(ByVal jrR As jrRecord, ByVal aKey As String, ByVal bKey As String, ByRef LastKey As String,
                                ByRef TopRow As Integer, ByRef InKumak As Double, ByVal ysTbl As String)
        Dim SQL As String
        LastKey = ""
        SQL = " SELECT a.*, b.ys_hmcode, b.ys_acctdept, b.ys_acctmyung, b.ys_yakgu, b.ys_amp, " &
              If(ysTbl = "hys", "b.ys_notjumsu AS ys_etc4", "b.ys_etc4") & ", Mid(b.ys_etc3, 5, 1) as formula "
        SQL = SQL & " FROM acctjy" & Strings.Left(jrR.Ymd, 4) & " a, " & ysTbl & " b "
        SQL = SQL & " WHERE a.jy_yscode = b.ys_code AND a.jy_jrauto = @p0 AND a.jy_saup = @p1 AND a.jy_ymd = @p2 AND a.jy_chart = @p3 "
        SQL = SQL & " AND a.jy_gu in (1,2,3) AND NOT(Left(b.ys_hmcode,2) in ('03','04') AND b.ys_yakgu > 2 AND a.jy_wecode = '') "
        If chkNotSend_bigup.CheckState = CheckState.Checked Then SQL = SQL & " AND a.jy_etc14 <> 'Y' "
        SQL = SQL & " AND a.jy_dc <> '1' ORDER BY a.jy_auto "

        For Each R As DataRow In Query(myCon, SQL, "", jrR.Auto, jrR.Saup, jrR.Ymd, jrR.Chart).Rows
            Application.DoEvents()
            Dim jyR As jyRecord = jyReadFromRs(R)
            bKey = jyR.Ymd & jyR.Chart
            ' Same daily subtotal rule as BigupList.
            If aKey <> "" And Strings.Left(aKey, 8) <> Strings.Left(bKey, 8) Then
                Call SumDisplay(sprBigup, "일 계", TopRow, 9, InKumak)
                TopRow += 1 : InKumak = 0
            End If
            Call JyDisplay(jyR, aKey, bKey, TopRow, InKumak, "G")
            aKey = bKey : LastKey = bKey
            TopRow += 1
        Next
    End Sub

    ''' <summary>
    ''' Sets the line's amount: the fee row's price on the date (the stored price when there is
    ''' none), times the supported ilto and chongto, plus the class surcharge unless the item is
    ''' marked not-point (notJumsu "1"). The grid shows this amount and sending posts it.
    ''' </summary>
    Private Sub KumakGaesan(ByRef jyR As jyRecord)
        Dim ysTbl As String = "", jkTbl As String = ""
        Call SaupDBNameSearch(jyR.Saup, ysTbl, jkTbl, "")
        Dim Danga As Double = DangaRead(jyR.ysCode, jyR.Ymd, jyR.Yuhyung, jyR.Gu, jkTbl)
        If Danga <> 0 Then jyR.Danga = Danga
        jyR.Ilto = JiwonIltoSeek(jyR.Saup, jyR.Weibgu, jyR.Chart, jyR.Yuhyung, jyR.Jinchal, jyR.Ymd, jyR.ysCode, jyR.Ilto)
        jyR.Kumak = jyR.Ilto * jyR.Chongto * jyR.Danga
        If Trim(jyR.notJumsu) <> "1" Then jyR.Kumak = JongblGasan(jyR.Saup, jyR.Ymd, jyR.Yuhyung, jyR.Kumak)
    End Sub

    ''' <summary>
    ''' Lists the codes that have an accounting department (category 0): code, name, department
    ''' code and name. The name comes from yj, or hyj for kSetup11 sites, as in the code picker.
    ''' </summary>
    Private Sub BigupListLoad()
        Dim Saup As String = cmbSaup_setup.SelectedValue
        Dim SQL As String = " SELECT ys_code, jk_kormyung, ys_acctdept, ys_acctmyung FROM " & If(WKSREC(Saup).kSetup11 = "Y", "hyj", "yj") &
                            " WHERE ys_acctdept <> '' ORDER BY ys_code "
        Dim RS As DataTable = My_SELECT(myCon, SQL, "")
        With sprBigupList.Sheets(0)
            If .RowCount > 0 Then
                .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
            End If
            .RowCount = RS.Rows.Count
            For Row As Integer = 0 To RS.Rows.Count - 1
                .Cells(Row, 0).Value = Trim(RS.Rows(Row).Item("ys_code") & "")
                .Cells(Row, 1).Value = Trim(RS.Rows(Row).Item("jk_kormyung") & "")
                .Cells(Row, 2).Value = Trim(RS.Rows(Row).Item("ys_acctdept") & "")
                .Cells(Row, 3).Value = Trim(RS.Rows(Row).Item("ys_acctmyung") & "")
            Next
        End With
    End Sub
End Class
