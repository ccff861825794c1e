' Stand-in for the DevComponents DotNetBar control library, written for this project (not the
' vendor's code): item panels with their button items, and the tab control with its tabs.
Imports System.ComponentModel
Imports DotNetBarStandIn

Namespace DevComponents.DotNetBar
    ''' <summary>
    ''' ButtonItem is shown as a standard WinForms button, and SuperTabControl is a standard
    ''' TabControl. DotNetBar's item styling, ReorderTabsEnabled, DragDropSupport, ControlBox and
    ''' the tab fonts are stored but change nothing on screen.
    ''' </summary>
    Public Class BaseItem
        Inherits Component
        Private _text As String = ""
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Overridable Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
            End Set
        End Property
    End Class

    ' Shown by its ItemPanel as a WinForms button; Click is raised with the item as sender.
    Public Class ButtonItem
        Inherits BaseItem
        Private _enabled As Boolean = True
        Private _host As Button
        Public Property ButtonStyle As eButtonStyle
        Public Property Symbol As String = ""
        Public Event Click As EventHandler

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                If _host IsNot Nothing Then _host.Text = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                If _host IsNot Nothing Then _host.Enabled = value
            End Set
        End Property

        Friend Function CreateHost() As Button
            _host = New Button With {.Text = Text, .Enabled = _enabled, .UseVisualStyleBackColor = True}
            AddHandler _host.Click, Sub(s, e) RaiseEvent Click(Me, e)
            Return _host
        End Function
    End Class

    ' Lays its button items out side by side, each an equal share of the width.
    Public Class ItemPanel
        Inherits Panel
        Public Sub New()
            BackgroundStyle = New ElementStyle(Me)
            Items = New ItemCollection(AddressOf ItemAdded)
        End Sub
        Public ReadOnly Property BackgroundStyle As ElementStyle
        Public ReadOnly Property Items As ItemCollection
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property DragDropSupport As Boolean
        Public Property LicenseKey As String = ""

        Private Sub ItemAdded(item As BaseItem)
            Dim b = TryCast(item, ButtonItem)
            If b IsNot Nothing Then Controls.Add(b.CreateHost())
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If Controls.Count = 0 Then Return
            Dim w = (ClientSize.Width - 2) \ Controls.Count
            For i = 0 To Controls.Count - 1
                Controls(i).SetBounds(i * w + 2, 3, w - 2, ClientSize.Height - 6)
            Next
        End Sub
    End Class

    Public Class SuperTabItem
        Inherits BaseItem
        Public Property AttachedControl As Control
        Public Property GlobalItem As Boolean

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                If AttachedControl IsNot Nothing Then AttachedControl.Text = value
            End Set
        End Property
    End Class

    Public Class SuperTabControlPanel
        Inherits TabPage
        Public Property TabItem As SuperTabItem
    End Class

    ''' <summary>
    ''' Carries no data, unlike DotNetBar's event arguments, which give the old and new tab. A
    ''' handler must read the control's SelectedTabIndex instead.
    ''' </summary>
    Public Class SuperTabStripSelectedTabChangedEventArgs
        Inherits EventArgs
    End Class

    ' Tab order and captions follow Tabs (resolved at EndInit); SelectedTabIndex indexes them.
    Public Class SuperTabControl
        Inherits TabControl
        Implements ISupportInitialize
        Private _initializing As Boolean
        Private _pending As Integer = -1
        Public Event SelectedTabChanged As EventHandler(Of SuperTabStripSelectedTabChangedEventArgs)
        Public ReadOnly Property ControlBox As New ControlBoxSettings
        Public ReadOnly Property Tabs As New ItemCollection(Nothing)
        Public Property ReorderTabsEnabled As Boolean
        Public Property SelectedTabFont As Font
        Public Property TabFont As Font

        Public Property SelectedTabIndex As Integer
            Get
                Return If(_initializing OrElse TabCount = 0, _pending, SelectedIndex)
            End Get
            Set(value As Integer)
                If _initializing OrElse TabCount = 0 Then _pending = value Else SelectedIndex = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Dim pages As New List(Of TabPage)
            For Each it In Tabs
                Dim p = TryCast(TryCast(it, SuperTabItem)?.AttachedControl, TabPage)
                If p IsNot Nothing AndAlso Not pages.Contains(p) Then p.Text = it.Text : pages.Add(p)
            Next
            For Each p As TabPage In TabPages
                If Not pages.Contains(p) Then pages.Add(p)
            Next
            TabPages.Clear()
            For Each p In pages
                TabPages.Add(p)
            Next
            _initializing = False
            If _pending >= 0 AndAlso _pending < TabCount Then SelectedIndex = _pending
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not _initializing Then RaiseEvent SelectedTabChanged(Me, New SuperTabStripSelectedTabChangedEventArgs())
        End Sub
    End Class
End Namespace
