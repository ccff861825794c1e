' Stand-in for the FarPoint Spread grid control: written for this project from its callers, not the vendor's code.
' Small types: enums, styles, cell types and the designer-only settings (stored, not acted on).
Namespace FarPoint.Win
    Public Enum RenderStyle
        Normal
    End Enum

    Public Enum HorizontalAlignment
        Left
        Center
        Right
    End Enum

    Public Enum VerticalAlignment
        Top
        Center
        Bottom
    End Enum

    Public Class Picture
        ''' <summary>
        ''' Every argument is dropped and nothing is stored, so a BackgroundImage built from this
        ''' Picture holds no image in this stub, whereas Spread's Picture keeps the image it is
        ''' given for drawing.
        ''' </summary>
        Public Sub New(image As Image, style As RenderStyle, backColor As Color, tolerance As Integer, hAlign As HorizontalAlignment, vAlign As VerticalAlignment)
        End Sub
    End Class
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum
End Namespace

Namespace FarPoint.Win.Spread.CellType
    Public MustInherit Class BaseCellType
        Public Property BackgroundImage As FarPoint.Win.Picture
    End Class

    Public Class TextCellType
        Inherits BaseCellType
    End Class

    ''' <summary>Ticked cells hold True; a click on an unlocked cell toggles it.</summary>
    Public Class CheckBoxCellType
        Inherits BaseCellType
    End Class
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum NonEmptyItemFlag
        Data
    End Enum

    Public Enum OperationMode
        Normal
        RowMode
        SingleSelect
    End Enum

    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
        [Default]
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
        Bottom
        [Default]
    End Enum

    Public Class StyleInfo
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Locked As Boolean
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property Parent As String
    End Class

    ''' <summary>Column footer and filter bar: only their style is set.</summary>
    Public Class SheetPart
        Public ReadOnly Property DefaultStyle As New StyleInfo
    End Class

    Public Class SheetRowHeader
        Inherits SheetPart
        Public ReadOnly Property Columns As New ColumnCollection(Nothing)
    End Class

    Public Class SheetColumnHeader
        Inherits SheetPart
        Public ReadOnly Property Cells As HeaderCellCollection
        Public ReadOnly Property Rows As RowCollection

        Friend Sub New(sheet As SheetView)
            Cells = New HeaderCellCollection(sheet)
            Rows = New RowCollection(sheet)
        End Sub
    End Class

    ''' <summary>Header cells of row 0 share their text with Column.Label.</summary>
    Public Class HeaderCellCollection
        Private ReadOnly _s As SheetView
        Friend Sub New(s As SheetView)
            _s = s
        End Sub
        Public Function [Get](row As Integer, column As Integer) As HeaderCell
            ' The row argument is ignored, so every header row answers with the column's label in
            ' this stub; in Spread each column header row has cells of its own.
            Return New HeaderCell(_s.Columns(column))
        End Function
        Default Public ReadOnly Property Item(row As Integer, column As Integer) As HeaderCell
            Get
                Return [Get](row, column)
            End Get
        End Property
    End Class

    Public Class HeaderCell
        Private ReadOnly _c As Column
        Friend Sub New(c As Column)
            _c = c
        End Sub
        Public Property Value As Object
            Get
                Return _c.Label
            End Get
            Set(v As Object)
                _c.Label = If(v Is Nothing, "", v.ToString())
            End Set
        End Property
    End Class

    Public Class FlatScrollBarRenderer
        Public Property ArrowColor As Color
        Public Property BackColor As Color
        Public Property BorderActiveColor As Color
        Public Property TrackBarBackColor As Color
    End Class

    Public Class FpScrollBarButtonCollection
        Public Sub New(buttons As String)
        End Sub
    End Class

    ''' <summary>Designer settings of a scroll bar; the grid draws plain scroll bars.</summary>
    Public Class FpScrollBar
        Public Property Name As String
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Renderer As FlatScrollBarRenderer
    End Class

    Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean

        Public Sub New(button As MouseButtons, row As Integer, column As Integer, columnHeader As Boolean, rowHeader As Boolean)
            Me.Button = button
            Me.Row = row
            Me.Column = column
            Me.ColumnHeader = columnHeader
            Me.RowHeader = rowHeader
        End Sub
    End Class
End Namespace
