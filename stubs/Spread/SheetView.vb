' Stand-in for the FarPoint Spread grid control: written for this project from its callers, not the vendor's code.
' The sheet model: RowCount x ColumnCount cells with a value and a back colour, columns, rows and headers.
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Public Class SheetView
        Implements System.ComponentModel.ISupportInitialize
        Private ReadOnly _val As New Dictionary(Of Long, Object)
        Private ReadOnly _back As New Dictionary(Of Long, Color)
        Private ReadOnly _cols As New List(Of Column)
        Private _rowCount As Integer
        Private _data As Object
        Friend Owner As FpSpread

        Public ReadOnly Property Cells As CellCollection
        Public ReadOnly Property Columns As ColumnCollection
        Public ReadOnly Property Rows As RowCollection
        Public ReadOnly Property ColumnHeader As SheetColumnHeader
        ''' <summary>
        ''' The row header, footer, filter bar and the styles below are only held. The painting in
        ''' FpSpread never reads them, whereas the real sheet draws them.
        ''' </summary>
        Public ReadOnly Property RowHeader As New SheetRowHeader
        Public ReadOnly Property ColumnFooter As New SheetPart
        Public ReadOnly Property FilterBar As New SheetPart
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public ReadOnly Property SheetCornerStyle As New StyleInfo
        Public ReadOnly Property FilterBarHeaderStyle As New StyleInfo
        Public ReadOnly Property ColumnFooterSheetCornerStyle As New StyleInfo
        Public Property SheetName As String = "Sheet1"
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property OperationMode As OperationMode
        Public Property Protect As Boolean
        Public Property DataAutoSizeColumns As Boolean = True
        ''' <summary>
        ''' No row is active at first here, while the real sheet starts with its active cell at (0,
        ''' 0).
        ''' </summary>
        Public Property ActiveRowIndex As Integer = -1
        Public Property ActiveColumnIndex As Integer

        Public Sub New()
            Cells = New CellCollection(Me)
            Columns = New ColumnCollection(Me)
            Rows = New RowCollection(Me)
            ColumnHeader = New SheetColumnHeader(Me)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub Reset()
            _val.Clear() : _back.Clear() : _cols.Clear() : _rowCount = 0
            Rows.DropFrom(0)
            Changed(True)
        End Sub

        Public Property RowCount As Integer
            Get
                Return _rowCount
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                If value < _rowCount Then
                    Drop(Function(r, c) r >= value, True)
                    Rows.DropFrom(value)
                    If ActiveRowIndex >= value Then ActiveRowIndex = -1
                End If
                _rowCount = value
                Changed(True)
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return _cols.Count
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                If value < _cols.Count Then
                    Drop(Function(r, c) c >= value, True)
                    _cols.RemoveRange(value, _cols.Count - value)
                End If
                While _cols.Count < value
                    _cols.Add(New Column(Me, _cols.Count))
                End While
                Changed(True)
            End Set
        End Property

        Friend Function Col(index As Integer) As Column
            Return _cols(index)
        End Function

        Private Shared Function Key(r As Integer, c As Integer) As Long
            Return CLng(r) * 65536L + c
        End Function

        Private Function InRange(r As Integer, c As Integer) As Boolean
            Return r >= 0 AndAlso r < _rowCount AndAlso c >= 0 AndAlso c < _cols.Count
        End Function

        Private Sub Drop(where As Func(Of Integer, Integer, Boolean), colours As Boolean)
            For Each k In _val.Keys.ToList()
                If where(CInt(k \ 65536L), CInt(k Mod 65536L)) Then _val.Remove(k)
            Next
            If Not colours Then Return
            For Each k In _back.Keys.ToList()
                If where(CInt(k \ 65536L), CInt(k Mod 65536L)) Then _back.Remove(k)
            Next
        End Sub

        Friend Function GetValue(r As Integer, c As Integer) As Object
            Dim v As Object = Nothing
            If InRange(r, c) Then _val.TryGetValue(Key(r, c), v)
            Return v
        End Function

        Friend Sub SetValue(r As Integer, c As Integer, v As Object)
            If Not InRange(r, c) Then Return
            If v Is Nothing OrElse TypeOf v Is DBNull Then _val.Remove(Key(r, c)) Else _val(Key(r, c)) = v
            Changed(False)
        End Sub

        Friend Function GetText(r As Integer, c As Integer) As String
            Dim v = GetValue(r, c)
            Return If(v Is Nothing, "", Convert.ToString(v))
        End Function

        Friend Function GetBack(r As Integer, c As Integer) As Color
            Dim v As Color = Color.Empty
            If InRange(r, c) Then _back.TryGetValue(Key(r, c), v)
            Return v
        End Function

        Friend Sub SetBack(r As Integer, c As Integer, v As Color)
            If Not InRange(r, c) Then Return
            If v.IsEmpty Then _back.Remove(Key(r, c)) Else _back(Key(r, c)) = v
            Changed(False)
        End Sub

        ''' <summary>Takes counts (rows, columns) from (row, column); dataOnly keeps the colours.</summary>
        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            Drop(Function(r, c) r >= row AndAlso r < row + rowCount AndAlso c >= column AndAlso c < column + columnCount, Not dataOnly)
            Changed(False)
        End Sub

        ''' <summary>The last row holding a value that is not empty text; -1 when there is none.</summary>
        Public Function GetLastNonEmptyRow(flag As NonEmptyItemFlag) As Integer
            ' The flag is ignored: only stored values count, and empty text counts as empty. The
            ' real method uses the flag to decide whether data, styles, tags or other items make a
            ' row non-empty.
            Dim last = -1
            For Each kv In _val
                Dim r = CInt(kv.Key \ 65536L)
                If r > last AndAlso Not (TypeOf kv.Value Is String AndAlso CStr(kv.Value) = "") Then last = r
            Next
            Return last
        End Function

        Public Function GetPreferredRowHeight(row As Integer) As Single
            Dim h = Rows.Default.Height
            Dim f = If(Owner IsNot Nothing, Owner.Font, Control.DefaultFont)
            For c = 0 To _cols.Count - 1
                Dim t = GetText(row, c)
                If t = "" OrElse Not _cols(c).Visible Then Continue For
                Dim sz = TextRenderer.MeasureText(t, f, New Size(Math.Max(1, CInt(_cols(c).Width) - 4), 0), TextFormatFlags.WordBreak)
                h = Math.Max(h, sz.Height + 4)
            Next
            Return h
        End Function

        Public Sub SetActiveCell(row As Integer, column As Integer)
            ActiveRowIndex = row
            ActiveColumnIndex = column
            Changed(False)
        End Sub

        ''' <summary>A DataTable's values are copied in by ordinal (DBNull becomes Nothing); labels and widths stay.</summary>
        Public Property DataSource As Object
            Get
                Return _data
            End Get
            Set(value As Object)
                ' Binding here is a one-time copy out of a DataTable, with no link back and no
                ' headings taken from its column names. Any other object is kept but leaves the
                ' cells as they were. The real sheet stays bound to its source and by default
                ' labels the columns from it.
                _data = value
                Dim t = TryCast(value, DataTable)
                If t Is Nothing Then Return
                _val.Clear() : _back.Clear() : Rows.DropFrom(0)
                If t.Columns.Count > ColumnCount Then ColumnCount = t.Columns.Count
                RowCount = t.Rows.Count
                For r = 0 To t.Rows.Count - 1
                    For c = 0 To t.Columns.Count - 1
                        SetValue(r, c, t.Rows(r)(c))
                    Next
                Next
            End Set
        End Property

        Friend Sub Changed(layout As Boolean)
            If Owner IsNot Nothing Then Owner.SheetChanged(layout)
        End Sub
    End Class

    Public Class SheetViewCollection
        Private ReadOnly _owner As FpSpread
        Private ReadOnly _list As New List(Of SheetView)
        Friend Sub New(owner As FpSpread)
            _owner = owner
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return _list(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property
        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets
                s.Owner = _owner
                _list.Add(s)
            Next
            _owner.SheetChanged(True)
        End Sub
    End Class

    ''' <summary>One cell, or the inclusive range (r1, c1)-(r2, c2): reads give the first cell, writes set them all.</summary>
    Public Class Cell
        Private ReadOnly _s As SheetView
        Private ReadOnly _r1, _c1, _r2, _c2 As Integer
        Friend Sub New(s As SheetView, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            _s = s : _r1 = r1 : _c1 = c1 : _r2 = r2 : _c2 = c2
        End Sub
        Public Property Value As Object
            Get
                Return _s.GetValue(_r1, _c1)
            End Get
            Set(v As Object)
                For r = _r1 To _r2
                    For c = _c1 To _c2
                        _s.SetValue(r, c, v)
                    Next
                Next
            End Set
        End Property
        ''' <summary>
        ''' Text is read-only here and gives the value as a string; on the real Cell it can also be
        ''' set.
        ''' </summary>
        Public ReadOnly Property Text As String
            Get
                Return _s.GetText(_r1, _c1)
            End Get
        End Property
        Public Property BackColor As Color
            Get
                Return _s.GetBack(_r1, _c1)
            End Get
            Set(v As Color)
                For r = _r1 To _r2
                    For c = _c1 To _c2
                        _s.SetBack(r, c, v)
                    Next
                Next
            End Set
        End Property
    End Class

    Public Class CellCollection
        Private ReadOnly _s As SheetView
        Friend Sub New(s As SheetView)
            _s = s
        End Sub
        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(_s, row, column, row, column)
            End Get
        End Property
        Default Public ReadOnly Property Item(row As Integer, column As Integer, row2 As Integer, column2 As Integer) As Cell
            Get
                Return New Cell(_s, row, column, row2, column2)
            End Get
        End Property
    End Class

    Public Class Column
        Private ReadOnly _s As SheetView
        ''' <summary>
        ''' A column never given a label paints an empty header here, while the real Spread shows
        ''' letters (A, B, C and on) by default.
        ''' </summary>
        Private _label As String = ""
        Private _visible As Boolean = True
        Private _width As Single = 60
        Public ReadOnly Property Index As Integer
        Public Property Tag As Object
        Public Property CellType As BaseCellType
        Public Property Locked As Boolean
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property Resizable As Boolean = True

        Friend Sub New(s As SheetView, index As Integer)
            _s = s
            Me.Index = index
        End Sub

        ''' <summary>The header text (the same as ColumnHeader.Cells(0, Index).Value).</summary>
        Public Property Label As String
            Get
                Return _label
            End Get
            Set(v As String)
                _label = If(v, "")
                Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v
                Changed()
            End Set
        End Property
        Public Property Width As Single
            Get
                Return _width
            End Get
            Set(v As Single)
                _width = Math.Max(0, v)
                Changed()
            End Set
        End Property
        Private Sub Changed()
            If _s IsNot Nothing Then _s.Changed(True)
        End Sub
    End Class

    ''' <summary>Columns by index, or by Tag: Columns("C") finds the column whose Tag is "C" (Nothing if none).</summary>
    Public Class ColumnCollection
        Private ReadOnly _s As SheetView
        Public ReadOnly Property [Default] As Column
        Friend Sub New(s As SheetView)
            _s = s
            [Default] = New Column(Nothing, -1)
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return _s.Col(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(tag As String) As Column
            Get
                For i = 0 To _s.ColumnCount - 1
                    If _s.Col(i).Tag IsNot Nothing AndAlso _s.Col(i).Tag.ToString() = tag Then Return _s.Col(i)
                Next
                Return Nothing
            End Get
        End Property
        Public Function [Get](index As Integer) As Column
            Return _s.Col(index)
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return _s.ColumnCount
            End Get
        End Property
    End Class

    Public Class Row
        Private ReadOnly _owner As RowCollection
        Private _h As Single
        Friend Sub New(owner As RowCollection, h As Single)
            _owner = owner : _h = h
        End Sub
        ''' <summary>A row never given a height takes Rows.Default.Height.</summary>
        Public Property Height As Single
            Get
                Return If(_h < 0, _owner.Default.Height, _h)
            End Get
            Set(v As Single)
                _h = Math.Max(1, v)
                _owner.Changed()
            End Set
        End Property
    End Class

    Public Class RowCollection
        Private ReadOnly _s As SheetView
        Private ReadOnly _rows As New Dictionary(Of Integer, Row)
        Public ReadOnly Property [Default] As Row
        Friend Sub New(s As SheetView)
            _s = s
            [Default] = New Row(Me, 20)
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Dim r As Row = Nothing
                If Not _rows.TryGetValue(index, r) Then
                    r = New Row(Me, -1)
                    _rows(index) = r
                End If
                Return r
            End Get
        End Property
        Public Function [Get](index As Integer) As Row
            Return Item(index)
        End Function
        Friend Function HeightOf(index As Integer) As Single
            Dim r As Row = Nothing
            Return If(_rows.TryGetValue(index, r), r.Height, [Default].Height)
        End Function
        Friend Sub DropFrom(index As Integer)
            For Each k In _rows.Keys.Where(Function(i) i >= index).ToList()
                _rows.Remove(k)
            Next
        End Sub
        Friend Sub Changed()
            If _s IsNot Nothing Then _s.Changed(True)
        End Sub
    End Class
End Namespace
