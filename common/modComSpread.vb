' The program's grid helpers, on the FarPoint Spread grid (stand-in in stubs/Spread).
Imports FarPoint.Win.Spread

Namespace pelnodexModComSpread
    Public Module modComSpread
        ''' <summary>Asks where to write the export; tests may replace it. Nothing means cancelled.</summary>
        Public AskExcelPath As Func(Of String, String) = AddressOf AskPath

        Private Function AskPath(title As String) As String
            Using dlg As New SaveFileDialog()
                dlg.Title = title
                dlg.Filter = "Excel 통합 문서 (*.xlsx)|*.xlsx"
                dlg.DefaultExt = "xlsx"
                dlg.AddExtension = True
                dlg.FileName = title & ".xlsx"
                dlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                Return If(dlg.ShowDialog() = DialogResult.OK, dlg.FileName, Nothing)
            End Using
        End Function

        ''' <summary>Exports the grid's sheet 0 to an .xlsx file that the user names (title = dialog title and default name).</summary>
        Public Function SaveExcel(title As String, spr As FpSpread, Optional columnHeaders As Boolean = True) As Boolean
            If spr Is Nothing Then Return False
            Dim path = AskExcelPath(title)
            If String.IsNullOrEmpty(path) Then Return False
            Try
                Return spr.SaveExcel(path, columnHeaders)
            Catch ex As Exception
                MessageBox.Show(ex.Message, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try
        End Function

        ''' <summary>Gives every grid on the form (at any depth) the normal arrow cursor.</summary>
        Public Sub SpreadSetCursor(parent As Control)
            For Each c As Control In parent.Controls
                If TypeOf c Is FpSpread Then c.Cursor = Cursors.Default
                SpreadSetCursor(c)
            Next
        End Sub

        ''' <summary>Lays ctl over the header cell of the grid's column (ctl and grid may have different parents).</summary>
        Public Sub SprHeader_Ctrl(spr As FpSpread, column As Integer, ctl As Control)
            If spr Is Nothing OrElse ctl Is Nothing Then Return
            Dim rc = spr.GetColumnHeaderRectangle(column)
            If rc.Width <= 0 Then Return
            Dim p As New Point(rc.X + 1, rc.Y + Math.Max(0, (rc.Height - ctl.Height) \ 2))
            If ctl.Parent Is spr Then
            ElseIf ctl.Parent Is spr.Parent Then
                p.Offset(spr.Location)
            ElseIf ctl.Parent IsNot Nothing Then
                p = ctl.Parent.PointToClient(spr.PointToScreen(p))
            End If
            ctl.SetBounds(p.X, p.Y, Math.Max(10, rc.Width - 2), ctl.Height)
            ctl.BringToFront()
        End Sub

        ''' <summary>Finds the next row (after the active one, wrapping) whose column text starts with
        ''' (column 0: the code) or contains (other columns: the name) the text; makes it active and shows it.</summary>
        Public Function SpreadSeek(spr As FpSpread, column As Integer, text As String) As Integer
            Dim s = spr.Sheets(0)
            Dim want = Trim(text).ToUpperInvariant()
            Dim last = s.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            If want = "" OrElse last < 0 Then Return -1
            For i = 1 To last + 1
                Dim r = (Math.Max(-1, Math.Min(s.ActiveRowIndex, last)) + i) Mod (last + 1)
                Dim t = Trim(s.Cells(r, column).Text).ToUpperInvariant()
                If If(column = 0, t.StartsWith(want), t.Contains(want)) Then
                    s.SetActiveCell(r, column)
                    spr.ShowRow(r)
                    Return r
                End If
            Next
            Return -1
        End Function

        ''' <summary>The cell at (row, column); a String column is found by its Tag.</summary>
        Public Function CellX(sheet As SheetView, row As Integer, column As Integer) As Cell
            Return sheet.Cells(row, column)
        End Function

        Public Function CellX(sheet As SheetView, row As Integer, tag As String) As Cell
            Return sheet.Cells(row, sheet.Columns(tag).Index)
        End Function

        ''' <summary>The inclusive range (row, column)-(row2, column2).</summary>
        Public Function CellX(sheet As SheetView, row As Integer, column As Integer, row2 As Integer, column2 As Integer) As Cell
            Return sheet.Cells(row, column, row2, column2)
        End Function
    End Module
End Namespace
