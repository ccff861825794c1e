' Stand-in for the DevComponents DotNetBar control library, written for this project (not the
' vendor's code): the style sub-objects the designers fill in. They only hold the values,
' except where noted.
Imports DevComponents.DotNetBar

Namespace DotNetBarStandIn
    ' Background, border and text-box styles. BackColor is passed on to the owner, if any.
    Public Class ElementStyle
        Private ReadOnly _owner As Control
        Private _backColor As Color
        Public Sub New(Optional owner As Control = Nothing)
            _owner = owner
        End Sub
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                If _owner IsNot Nothing Then _owner.BackColor = value
            End Set
        End Property
        Public Property BackColor2 As Color
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BorderTopColorSchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BorderTopWidth As Integer
        Public Property BorderTop As eStyleBorderType
    End Class

    Public Class ColorPart
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    ' PanelEx.Style. A single-line border becomes the panel's FixedSingle border.
    Public Class PanelStyle
        Private ReadOnly _owner As Panel
        Private _border As eBorderType
        Public Sub New(owner As Panel)
            _owner = owner
        End Sub
        Public Property Alignment As StringAlignment
        Public Property GradientAngle As Integer
        Public ReadOnly Property BackColor1 As New ColorPart
        Public ReadOnly Property BackColor2 As New ColorPart
        Public ReadOnly Property BorderColor As New ColorPart
        Public ReadOnly Property ForeColor As New ColorPart
        Public Property Border As eBorderType
            Get
                Return _border
            End Get
            Set(value As eBorderType)
                _border = value
                _owner.BorderStyle = If(value = eBorderType.SingleLine, BorderStyle.FixedSingle, BorderStyle.None)
            End Set
        End Property
    End Class

    ' DateTimeInput.ButtonDropDown and TextBoxX.ButtonCustom.
    Public Class ButtonSettings
        Public Property Shortcut As eShortcut
        Public Property Visible As Boolean
    End Class

    ' DateTimeInput.MonthCalendar.
    Public Class CalendarSettings
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property CommandsBackgroundStyle As New ElementStyle
        Public ReadOnly Property NavigationBackgroundStyle As New ElementStyle
        Public Property CalendarDimensions As Size
        Public Property ClearButtonVisible As Boolean
        Public Property TodayButtonVisible As Boolean
        Public Property DisplayMonth As Date
    End Class

    ' SuperTabControl.ControlBox.
    Public Class ControlBoxSettings
        Public Property Name As String = ""
        Public ReadOnly Property MenuBox As New BaseItem
        Public ReadOnly Property CloseBox As New BaseItem
        Public ReadOnly Property SubItems As New ItemCollection(Nothing)
    End Class

    ' Items of an ItemPanel, tabs of a SuperTabControl. The owner is told of each item added.
    Public Class ItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseItem)
        Private ReadOnly _added As Action(Of BaseItem)
        Public Sub New(added As Action(Of BaseItem))
            _added = added
        End Sub
        Public Sub AddRange(items As BaseItem())
            For Each it As BaseItem In items
                Add(it)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, item)
            If _added IsNot Nothing Then _added(item)
        End Sub
    End Class
End Namespace
