' Stand-in for the FarPoint Spread grid control: written for this project from its callers, not the vendor's code.
' The control: paints sheet 0 (headers, values, colours), scrolls by rows and columns, raises the click events
' and writes the sheet to an .xlsx file.
Imports System.ComponentModel
Imports ClosedXML.Excel
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>
        ''' The row header is a fixed 37 pixels wide here, however the sheet's RowHeader is set; the
        ''' real Spread sizes it from the widths of the row header's columns.
        ''' </summary>
        Private Const RowHeadW As Integer = 37
        Private ReadOnly _h As New HScrollBar With {.Visible = False}
        Private ReadOnly _v As New VScrollBar With {.Visible = False}
        Private _dirty As Boolean = True
        Private _drag As Integer = -1, _dragX As Integer, _dragW As Single

        Public ReadOnly Property Sheets As SheetViewCollection
        ''' <summary>
        ''' These two objects are not the scroll bars on screen, which are _h and _v. Settings made
        ''' through them change nothing that is shown, unlike on the real Spread.
        ''' </summary>
        Public ReadOnly Property HorizontalScrollBar As New FpScrollBar
        Public ReadOnly Property VerticalScrollBar As New FpScrollBar

        Public Event CellClick(sender As Object, e As CellClickEventArgs)
        Public Event CellDoubleClick(sender As Object, e As CellClickEventArgs)
        ''' <summary>The leftmost shown column changed (horizontal scroll).</summary>
        Public Event LeftChange As EventHandler
        ''' <summary>The user dragged a column border in the header.</summary>
        Public Event ColumnWidthChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = Color.White
            Sheets = New SheetViewCollection(Me)
            Controls.Add(_h)
            Controls.Add(_v)
            AddHandler _v.ValueChanged, Sub() Invalidate()
            AddHandler _h.ValueChanged, Sub()
                                            Invalidate()
                                            RaiseEvent LeftChange(Me, EventArgs.Empty)
                                        End Sub
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Only sheet 0 is painted, clicked or saved. The real Spread shows its active sheet and
        ''' can switch between sheets.
        ''' </summary>
        Private ReadOnly Property Sheet As SheetView
            Get
                Return If(Sheets.Count > 0, Sheets(0), Nothing)
            End Get
        End Property

        Friend Sub SheetChanged(layout As Boolean)
            If layout Then _dirty = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            _dirty = True
            MyBase.OnResize(e)
        End Sub

#Region "Geometry"
        Private ReadOnly Property TopRow As Integer
            Get
                Return If(_v.Visible, _v.Value, 0)
            End Get
        End Property
        Private ReadOnly Property LeftCol As Integer
            Get
                Return If(_h.Visible, _h.Value, 0)
            End Get
        End Property
        Private ReadOnly Property HeadH As Integer
            Get
                Return CInt(Sheet.ColumnHeader.Rows(0).Height)
            End Get
        End Property
        Private Function RowH(r As Integer) As Integer
            Return CInt(Sheet.Rows.HeightOf(r))
        End Function
        Private Function ColW(c As Integer) As Integer
            Dim col = Sheet.Columns(c)
            Return If(col.Visible, CInt(col.Width), 0)
        End Function
        Private ReadOnly Property ViewW As Integer
            Get
                Return ClientSize.Width - If(_v.Visible, _v.Width, 0)
            End Get
        End Property
        Private ReadOnly Property ViewH As Integer
            Get
                Return ClientSize.Height - If(_h.Visible, _h.Height, 0)
            End Get
        End Property

        ' The smallest first row/column from which the rest fits in the given space.
        Private Function MaxTop(space As Integer) As Integer
            Dim sum = 0
            For r = Sheet.RowCount - 1 To 0 Step -1
                sum += RowH(r)
                If sum > space Then Return r + 1
            Next
            Return 0
        End Function
        Private Function MaxLeft(space As Integer) As Integer
            Dim sum = 0
            For c = Sheet.ColumnCount - 1 To 0 Step -1
                sum += ColW(c)
                If sum > space Then Return c + 1
            Next
            Return 0
        End Function

        Private Sub DoLayout()
            _dirty = False
            If Sheet Is Nothing Then Return
            Dim needH = False, needV = False, mt = 0, ml = 0
            For pass = 1 To 2
                ml = MaxLeft(ClientSize.Width - RowHeadW - If(needV, _v.Width, 0))
                needH = ml > 0
                mt = MaxTop(ClientSize.Height - HeadH - If(needH, _h.Height, 0))
                needV = mt > 0
            Next
            SetBar(_v, needV, mt, Math.Max(1, (ClientSize.Height - HeadH) \ Math.Max(1, CInt(Sheet.Rows.Default.Height))))
            SetBar(_h, needH, ml, Math.Max(1, Sheet.ColumnCount \ 4))
            _v.Bounds = New Rectangle(ClientSize.Width - _v.Width, 0, _v.Width, ClientSize.Height - If(needH, _h.Height, 0))
            _h.Bounds = New Rectangle(0, ClientSize.Height - _h.Height, ClientSize.Width - If(needV, _v.Width, 0), _h.Height)
        End Sub

        Private Shared Sub SetBar(b As ScrollBar, need As Boolean, max As Integer, page As Integer)
            If Not need Then
                b.Value = 0
                b.Visible = False
                Return
            End If
            b.Minimum = 0
            b.Maximum = max + page - 1
            b.LargeChange = page
            If b.Value > max Then b.Value = max
            b.Visible = True
        End Sub

        Private Sub EnsureLayout()
            If _dirty Then DoLayout()
        End Sub

        Private Function ColX(c As Integer) As Integer
            Dim x = RowHeadW
            For i = LeftCol To c - 1
                x += ColW(i)
            Next
            For i = c To LeftCol - 1
                x -= ColW(i)
            Next
            Return x
        End Function

        ''' <summary>Where column c's header cell is, in this control's coordinates.</summary>
        Public Function GetColumnHeaderRectangle(column As Integer) As Rectangle
            If Sheet Is Nothing OrElse column < 0 OrElse column >= Sheet.ColumnCount Then Return Rectangle.Empty
            EnsureLayout()
            Return New Rectangle(ColX(column), 0, ColW(column), HeadH)
        End Function

        Private Function ColAt(x As Integer) As Integer
            If x < RowHeadW Then Return -1
            Dim x0 = RowHeadW
            For c = LeftCol To Sheet.ColumnCount - 1
                x0 += ColW(c)
                If x < x0 Then Return c
            Next
            Return -2
        End Function
        Private Function RowAt(y As Integer) As Integer
            If y < HeadH Then Return -1
            Dim y0 = HeadH
            For r = TopRow To Sheet.RowCount - 1
                y0 += RowH(r)
                If y < y0 Then Return r
                If y0 > ClientSize.Height Then Exit For
            Next
            Return -2
        End Function
        ' A column whose right border is under x in the header row, or -1.
        Private Function EdgeAt(p As Point) As Integer
            If Sheet Is Nothing OrElse p.Y >= HeadH Then Return -1
            Dim x0 = RowHeadW
            For c = LeftCol To Sheet.ColumnCount - 1
                If ColW(c) = 0 Then Continue For
                x0 += ColW(c)
                If Math.Abs(p.X - x0) <= 3 Then Return c
                If x0 > p.X + 3 Then Exit For
            Next
            Return -1
        End Function

        ''' <summary>Scrolls so that the row is shown.</summary>
        Public Sub ShowRow(row As Integer)
            If Sheet Is Nothing OrElse row < 0 OrElse row >= Sheet.RowCount Then Return
            EnsureLayout()
            If Not _v.Visible Then Return
            Dim y = HeadH
            For r = TopRow To row
                y += RowH(r)
            Next
            If row < TopRow OrElse y > ViewH Then _v.Value = Math.Min(row, _v.Maximum - _v.LargeChange + 1)
        End Sub
#End Region

#Region "Mouse"
        Private Function HitArgs(e As MouseEventArgs) As CellClickEventArgs
            If Sheet Is Nothing OrElse e.X >= ViewW OrElse e.Y >= ViewH Then Return Nothing
            Dim r = RowAt(e.Y), c = ColAt(e.X)
            If r = -1 AndAlso c >= 0 Then Return New CellClickEventArgs(e.Button, 0, c, True, False)
            If r >= 0 AndAlso c = -1 Then Return New CellClickEventArgs(e.Button, r, -1, False, True)
            If r >= 0 AndAlso c >= 0 Then Return New CellClickEventArgs(e.Button, r, c, False, False)
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If CanFocus Then Focus()
            If Sheet Is Nothing Then Return
            EnsureLayout()
            Dim edge = EdgeAt(e.Location)
            If edge >= 0 AndAlso e.Button = MouseButtons.Left Then
                _drag = edge : _dragX = e.X : _dragW = Sheet.Columns(edge).Width
                Return
            End If
            Dim a = HitArgs(e)
            If a Is Nothing Then Return
            If Not a.ColumnHeader Then Sheet.SetActiveCell(a.Row, Math.Max(0, a.Column))
            If Not a.ColumnHeader AndAlso Not a.RowHeader AndAlso e.Button = MouseButtons.Left Then
                Dim col = Sheet.Columns(a.Column)
                If TypeOf col.CellType Is CheckBoxCellType AndAlso Not col.Locked AndAlso Sheet.OperationMode <> OperationMode.SingleSelect Then
                    Sheet.Cells(a.Row, a.Column).Value = Not IsTicked(Sheet.Cells(a.Row, a.Column).Value)
                End If
            End If
            RaiseEvent CellClick(Me, a)
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            If Sheet Is Nothing OrElse EdgeAt(e.Location) >= 0 Then Return
            Dim a = HitArgs(e)
            If a IsNot Nothing Then RaiseEvent CellDoubleClick(Me, a)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _drag >= 0 Then
                Sheet.Columns(_drag).Width = Math.Max(4, _dragW + e.X - _dragX)
            ElseIf Sheet IsNot Nothing Then
                Cursor = If(EdgeAt(e.Location) >= 0, Cursors.VSplit, Cursors.Default)
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _drag < 0 Then Return
            _drag = -1
            RaiseEvent ColumnWidthChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If _v.Visible Then _v.Value = Math.Max(0, Math.Min(_v.Maximum - _v.LargeChange + 1, _v.Value - Math.Sign(e.Delta) * 3))
        End Sub

        Private Shared Function IsTicked(v As Object) As Boolean
            Return TypeOf v Is Boolean AndAlso CBool(v)
        End Function
#End Region

#Region "Painting"
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim s = Sheet
            If s Is Nothing Then Return
            EnsureLayout()
            Dim g = e.Graphics
            Dim vw = ViewW, vh = ViewH, hh = HeadH
            g.SetClip(New Rectangle(0, 0, vw, vh))
            Using grid As New Pen(Color.FromArgb(208, 215, 229)), head As New SolidBrush(Color.FromArgb(236, 240, 246))
                Dim cell = Sub(rc As Rectangle, back As Color)
                               Using b As New SolidBrush(back)
                                   g.FillRectangle(b, rc)
                               End Using
                               g.DrawLine(grid, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
                               g.DrawLine(grid, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
                           End Sub
                Dim hdr = Sub(rc As Rectangle, text As String)
                              cell(rc, head.Color)
                              TextRenderer.DrawText(g, text, Font, rc, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix)
                          End Sub
                hdr(New Rectangle(0, 0, RowHeadW, hh), "")
                Dim x = RowHeadW
                For c = LeftCol To s.ColumnCount - 1
                    If x >= vw Then Exit For
                    If ColW(c) = 0 Then Continue For
                    hdr(New Rectangle(x, 0, ColW(c), hh), s.Columns(c).Label)
                    x += ColW(c)
                Next
                Dim y = hh
                For r = TopRow To s.RowCount - 1
                    If y >= vh Then Exit For
                    Dim h = RowH(r)
                    hdr(New Rectangle(0, y, RowHeadW, h), (r + 1).ToString())
                    x = RowHeadW
                    For c = LeftCol To s.ColumnCount - 1
                        If x >= vw Then Exit For
                        Dim w = ColW(c)
                        If w = 0 Then Continue For
                        Dim rc = New Rectangle(x, y, w, h)
                        Dim back = s.GetBack(r, c)
                        cell(rc, If(back.IsEmpty, Color.White, back))
                        Dim col = s.Columns(c)
                        If TypeOf col.CellType Is CheckBoxCellType Then
                            Dim box = New Rectangle(x + (w - 13) \ 2, y + (h - 13) \ 2, 12, 12)
                            g.FillRectangle(Brushes.White, box)
                            g.DrawRectangle(Pens.DimGray, box)
                            If IsTicked(s.GetValue(r, c)) Then
                                Using p As New Pen(Color.Black, 2)
                                    g.DrawLines(p, {New Point(box.X + 2, box.Y + 6), New Point(box.X + 5, box.Y + 9), New Point(box.X + 10, box.Y + 3)})
                                End Using
                            End If
                        Else
                            Dim t = s.GetText(r, c)
                            If t <> "" Then
                                TextRenderer.DrawText(g, t, Font, New Rectangle(x + 2, y, w - 4, h), ForeColor, Align(col, s.GetValue(r, c)) Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis)
                            End If
                        End If
                        x += w
                    Next
                    If r = s.ActiveRowIndex Then
                        Using p As New Pen(Color.FromArgb(0, 84, 166), 2)
                            g.DrawRectangle(p, RowHeadW + 1, y + 1, x - RowHeadW - 2, h - 2)
                        End Using
                    End If
                    y += h
                Next
            End Using
            g.ResetClip()
            g.DrawRectangle(Pens.Gray, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
        End Sub

        Private Shared Function Align(col As Column, v As Object) As TextFormatFlags
            Select Case col.HorizontalAlignment
                Case CellHorizontalAlignment.Center : Return TextFormatFlags.HorizontalCenter
                Case CellHorizontalAlignment.Right : Return TextFormatFlags.Right
                Case CellHorizontalAlignment.Left : Return TextFormatFlags.Left
            End Select
            Return If(v IsNot Nothing AndAlso Not TypeOf v Is Boolean AndAlso IsNumeric(v), TextFormatFlags.Right, TextFormatFlags.Left)
        End Function
#End Region

        ''' <summary>Writes sheet 0 to an .xlsx file: the header texts (when asked) and the texts of the shown
        ''' columns down to the last row holding data.</summary>
        Public Function SaveExcel(fileName As String, Optional columnHeaders As Boolean = True) As Boolean
            ' Only header labels and cell texts are written, all as text, with no colours or
            ' styles, and always as .xlsx through ClosedXML. The real method also writes
            ' formatting, and by default it writes the older .xls format unless a flag asks for
            ' xlsx.
            Dim s = Sheet
            If s Is Nothing Then Return False
            Dim last = s.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            Dim top = If(columnHeaders, 1, 0)
            Using wb As New XLWorkbook()
                Dim ws = wb.Worksheets.Add(If(String.IsNullOrEmpty(s.SheetName), "Sheet1", s.SheetName))
                Dim x = 0
                For c = 0 To s.ColumnCount - 1
                    If Not s.Columns(c).Visible Then Continue For
                    x += 1
                    If columnHeaders Then ws.Cell(1, x).SetValue(s.Columns(c).Label.Trim())
                    For r = 0 To last
                        Dim t = s.GetText(r, c)
                        If t <> "" Then ws.Cell(r + 1 + top, x).SetValue(t)
                    Next
                    ws.Column(x).Width = Math.Max(2, s.Columns(c).Width / 7)
                Next
                If columnHeaders AndAlso x > 0 Then ws.Row(1).Style.Font.Bold = True
                wb.SaveAs(fileName)
            End Using
            Return True
        End Function
    End Class
End Namespace
