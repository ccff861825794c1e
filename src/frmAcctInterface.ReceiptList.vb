' Handles the OK buttons of three tabs on this form and builds the receipt grid. Each button
' disables its own tab's buttons while its list loads and enables them again afterward. Receipt
' loading reads one table per year, named sn followed by the four-digit year, and splits the
' chosen date range at year boundaries. Running totals are kept across rows and written as a daily
' subtotal row through SumDisplay whenever the date changes and after each year's last row. The
' totals and the previous date tymd are shared by the row loop and the subtotal step, so they are
' reset together after each subtotal.
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Imports pelnodexModCommon.modCommon

Partial Public Class frmAcctInterface
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Declared WithEvents so Handles clauses in this class can bind to their events.
    ''' </summary>
    Public WithEvents cmbSaup_setup As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents lblys As DevComponents.DotNetBar.LabelX
    Public WithEvents sprBigupList As FarPoint.Win.Spread.FpSpread

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk_chunggu.Click, btnOk_bigup.Click, btnOk_sunap.Click
        ' Tag 0 is receipts, 1 is non-covered charges and 2 is billing. The same value selects the
        ' button group in ButtonEnabled.
        ButtonEnabled(sender.tag, False)

        Select Case sender.tag
            Case 0 : SnList()
            Case 1 : BigupList()
            ' On a mismatch the buttons must be enabled again before Exit Sub, because the call
            ' after End Select is skipped and the billing tab would otherwise stay disabled.
            Case 2 : If dtpYmd_chunggu.Text <> lblcym.Text Then Msg("차수리스트와 현재 선택된 청구월이 일치 하지 않습니다." & vbCrLf & "확인하세요!", MessageBoxButtons.OK, 1, "") : ButtonEnabled(sender.tag, True) : Exit Sub

                giList()
        End Select

        ButtonEnabled(sender.tag, True)
    End Sub

    Private Sub ButtonEnabled(Idx As Integer, bEnable As Boolean)
        ' An Idx other than 0, 1 or 2 changes no button.
        Select Case Idx
            Case 0
                btnOk_sunap.Enabled = bEnable
                btnSend_sunap.Enabled = bEnable
                btnExcel_sunap.Enabled = bEnable

            Case 1
                btnOk_bigup.Enabled = bEnable
                btnSend_bigup.Enabled = bEnable
                btnExcel_bigup.Enabled = bEnable

            Case 2
                btnOk_chunggu.Enabled = bEnable
                btnSend_chunggu.Enabled = bEnable
                btnExcel_chunggu.Enabled = bEnable

        End Select

    End Sub

    Private Sub SnList()

        Dim sYmd As String
        Dim stmp As String
        Dim selSaup As String
        Dim ymd1 As String
        Dim ymd2 As String
        Dim tymd As String
        Dim eYmd As String
        Dim rowYmd As String

        Dim cash As Double
        Dim yongkumak As Double
        Dim card As Double
        Dim dckumak As Double
        Dim misukumak As Double
        Dim amt As Double
        Dim i As Integer
        Dim k As Integer

        Dim saup_jang_cash As Double

        tymd = ""

        selSaup = cmbSaup_sunap.SelectedValue

        sYmd = Replace(dtpSYmd_sunap.Text, "-", "")
        eYmd = Replace(dtpEYmd_sunap.Text, "-", "")

        ' The start year as an integer drives the loop over yearly tables.
        k = Microsoft.VisualBasic.Left(sYmd, 4)
        ymd1 = sYmd
        ymd2 = eYmd

        ' Empties the grid once before the year loop, so later years append to the rows written
        ' for earlier years.
        With sprSn.Sheets(0)
            If .RowCount > 1 Then
                .ClearRange(0, 0, .RowCount - 1, .ColumnCount - 1, True)
            End If
            .RowCount = 0
        End With

        ' Splits the range by year. For example, 20231115 to 20240210 queries sn2023 from 20231115
        ' to 20231231 and then sn2024 from 20240101 to 20240210. When both dates fall in the same
        ' year, ymd1 and ymd2 stay as the chosen start and end.
        For i = k To Microsoft.VisualBasic.Left(eYmd, 4)
            If k <> Microsoft.VisualBasic.Left(eYmd, 4) Then
                ymd1 = IIf(i = k, sYmd, i & "0101")
                ymd2 = i & "1231"

                If i = Microsoft.VisualBasic.Left(eYmd, 4) Then
                    ymd1 = Microsoft.VisualBasic.Left(eYmd, 4) & "0101"
                    ymd2 = eYmd
                End If
            End If

            stmp = " SELECT * FROM sn" & i
            stmp = stmp & " WHERE sn_saup = '" & MySqlHelper.EscapeString(selSaup & "") & "' "
            stmp = stmp & " AND sn_ymd >= '" & ymd1 & "' "
            stmp = stmp & " AND sn_ymd <= '" & ymd2 & "' "

            If chkNotSend_sunap.CheckState = CheckState.Checked Then
                stmp = stmp & " AND sn_etc12 <> 'Y' "
            End If

            stmp = stmp & " ORDER BY sn_ymd, sn_chart, sn_number "

            ' My_SELECT runs the query on myCon. Its result is read only through dt.Rows.
            Dim dt As DataTable = My_SELECT(myCon, stmp, "")

            If dt.Rows.Count > 0 Then
                ' New rows start after the last row holding data, so they follow the previous
                ' year's rows and subtotals.
                Dim row As Integer = sprSn.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                sprSn.Sheets(0).RowCount = row + dt.Rows.Count

                ' The progress bar restarts for each year's table.
                Bar.Maximum = dt.Rows.Count
                Bar.Value = 0

                With sprSn.Sheets(0)
                    For Each dr As DataRow In dt.Rows
                        ' Lets the form repaint and the bar advance during a long load.
                        Application.DoEvents()

                        rowYmd = Trim(dr("sn_ymd") & "")

                        ' A date change, apart from the first row, writes the finished day's
                        ' subtotal at the current row and moves past it before this row's values
                        ' are added.
                        If tymd <> "" And tymd <> rowYmd Then
                            SumDisplay(sprSn, "일 계", row, 8, cash, 9, yongkumak, 10, card, 11, dckumak, 12, misukumak, 13, amt, 14, saup_jang_cash, 0, 0, 0, 0)

                            row = row + 1
                            cash = 0
                            yongkumak = 0
                            card = 0
                            dckumak = 0
                            misukumak = 0
                            amt = 0
                            saup_jang_cash = 0
                        End If


                        cash = cash + Val(dr("sn_cash"))
                        yongkumak = yongkumak + Val(dr("sn_cashyongkumak"))
                        card = card + Val(dr("sn_card"))
                        dckumak = dckumak + Val(dr("sn_dckumak"))
                        misukumak = misukumak + Val(dr("sn_misukumak"))

                        ' Column 13 and its total count cash plus the cash figure in
                        ' sn_cashyongkumak, and only for rows whose sn_tongyn is "Y".
                        If Trim(dr("sn_tongyn") & "") = "Y" Then
                            amt = amt + Val(dr("sn_cash")) + Val(dr("sn_cashyongkumak"))
                        End If

                        ' Column 14 and its total take sn_jangkumak only when sn_yuhyung is "05"
                        ' and sn_jongbl is "1".
                        If Trim(dr("sn_yuhyung") & "") = "05" And Trim(dr("sn_jongbl") & "") = "1" Then
                            saup_jang_cash = saup_jang_cash + Val(dr("sn_jangkumak"))
                        End If

                        ' Every loaded row starts with its column 0 checkbox ticked.
                        .Cells(row, 0).Value = True
                        .Cells(row, 1).Value = Dtrim(Trim(dr("sn_ymd")))
                        .Cells(row, 2).Value = Trim(dr("sn_number") & "")
                        .Cells(row, 3).Value = Trim(dr("sn_chart") & "")
                        .Cells(row, 4).Value = Trim(dr("sn_yuhyung") & "")
                        .Cells(row, 5).Value = Trim(dr("sn_suname") & "")

                        .Cells(row, 6).Value = CodeMyungSeek("수납구분", Trim(dr("sn_sunapgu") & ""), False, "", False)
                        .Cells(row, 7).Value = CodeMyungSeek("마감구분", Trim(dr("sn_magamgu") & ""), False, "", False)

                        .Cells(row, 8).Value = Format(Val(dr("sn_cash")), "#,###")
                        .Cells(row, 9).Value = Format(Val(dr("sn_cashyongkumak")), "#,###")
                        .Cells(row, 10).Value = Format(Val(dr("sn_card")), "#,###")
                        .Cells(row, 11).Value = Format(Val(dr("sn_dckumak")), "#,###")
                        .Cells(row, 12).Value = Format(Val(dr("sn_misukumak")), "#,###")

                        .Cells(row, 13).Value = IIf(Trim(dr("sn_tongyn") & "") = "Y", Format(Val(Trim(dr("sn_cash") & "")) + Val(Trim(dr("sn_cashyongkumak") & "")), "#,###"), "")
                        .Cells(row, 14).Value = IIf(Trim(dr("sn_yuhyung") & "") = "05" And Trim(dr("sn_jongbl") & "") = "1", Format(Val(dr("sn_jangkumak")), "#,###"), "")

                        .Cells(row, 15).Value = Dtrim(Trim(dr("sn_fymd") & ""))
                        .Cells(row, 16).Value = Dtrim(Trim(dr("sn_lymd") & ""))

                        .Cells(row, 17).Value = selSaup
                        .Cells(row, 18).Value = Trim(dr("sn_weibgu") & "")

                        ' Column 19 keeps the row's sn_auto value as it was read.
                        .Cells(row, 19).Value = dr("sn_auto")

                        ' Rows with sn_etc12 = 'Y' appear only when the filter box is unchecked,
                        ' because the query excludes them otherwise. When they appear they are
                        ' shaded grey.
                        If chkNotSend_sunap.CheckState = CheckState.Unchecked And Trim(dr("sn_etc12") & "") = "Y" Then
                            .Cells(row, 0, row, .ColumnCount - 1).BackColor = Color.FromArgb(192, 192, 192)
                        End If

                        tymd = rowYmd
                        row = row + 1
                        Bar.Value = Bar.Value + 1
                    Next
                End With

                ' Writes the subtotal for the last date in this year's table. Clearing tymd then
                ' stops the next year's first row from writing a subtotal before its own data.
                SumDisplay(sprSn, "일 계", row, 8, cash, 9, yongkumak, 10, card, 11, dckumak, 12, misukumak, 13, amt, 14, saup_jang_cash, 0, 0, 0, 0)

                tymd = ""
                cash = 0
                yongkumak = 0
                card = 0
                dckumak = 0
                misukumak = 0
                amt = 0
                saup_jang_cash = 0
            End If

            dt = Nothing
        Next

    End Sub


End Class
